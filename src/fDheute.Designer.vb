<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fDheute
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fDheute))
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.frmDatum = New System.Windows.Forms.GroupBox()
        Me.rbtMZ8w = New System.Windows.Forms.RadioButton()
        Me.rbtMZ4w = New System.Windows.Forms.RadioButton()
        Me.rbzMZ6w = New System.Windows.Forms.RadioButton()
        Me.rbtSoDo = New System.Windows.Forms.RadioButton()
        Me.rbtSoDoplus = New System.Windows.Forms.RadioButton()
        Me.rbtDoSo = New System.Windows.Forms.RadioButton()
        Me.rbtSoSoDo = New System.Windows.Forms.RadioButton()
        Me.rbtDoDoSo = New System.Windows.Forms.RadioButton()
        Me.rbt1W = New System.Windows.Forms.RadioButton()
        Me.rbt4W = New System.Windows.Forms.RadioButton()
        Me.rbt3W = New System.Windows.Forms.RadioButton()
        Me.lbbDatum = New System.Windows.Forms.Label()
        Me.rbt1Wminus = New System.Windows.Forms.RadioButton()
        Me.rbt1Wplus = New System.Windows.Forms.RadioButton()
        Me.txtDHeute = New System.Windows.Forms.TextBox()
        Me.lblHeute = New System.Windows.Forms.Label()
        Me.lbbHeute = New System.Windows.Forms.Label()
        Me.cmdSetDHeute = New System.Windows.Forms.Button()
        Me.frmDatum.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdRet
        '
        Me.cmdRet.BackColor = System.Drawing.Color.Silver
        Me.cmdRet.CausesValidation = False
        Me.cmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRet.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRet.ForeColor = System.Drawing.Color.Black
        Me.cmdRet.Location = New System.Drawing.Point(436, 36)
        Me.cmdRet.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(117, 33)
        Me.cmdRet.TabIndex = 7
        Me.cmdRet.Text = "Zurück"
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'frmDatum
        '
        Me.frmDatum.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.frmDatum.CausesValidation = False
        Me.frmDatum.Controls.Add(Me.rbtMZ8w)
        Me.frmDatum.Controls.Add(Me.rbtMZ4w)
        Me.frmDatum.Controls.Add(Me.rbzMZ6w)
        Me.frmDatum.Controls.Add(Me.rbtSoDo)
        Me.frmDatum.Controls.Add(Me.rbtSoDoplus)
        Me.frmDatum.Controls.Add(Me.rbtDoSo)
        Me.frmDatum.Controls.Add(Me.rbtSoSoDo)
        Me.frmDatum.Controls.Add(Me.rbtDoDoSo)
        Me.frmDatum.Controls.Add(Me.rbt1W)
        Me.frmDatum.Controls.Add(Me.rbt4W)
        Me.frmDatum.Controls.Add(Me.rbt3W)
        Me.frmDatum.Controls.Add(Me.lbbDatum)
        Me.frmDatum.Controls.Add(Me.rbt1Wminus)
        Me.frmDatum.Controls.Add(Me.rbt1Wplus)
        Me.frmDatum.Controls.Add(Me.txtDHeute)
        Me.frmDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmDatum.ForeColor = System.Drawing.Color.Black
        Me.frmDatum.Location = New System.Drawing.Point(33, 91)
        Me.frmDatum.Name = "frmDatum"
        Me.frmDatum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmDatum.Size = New System.Drawing.Size(520, 224)
        Me.frmDatum.TabIndex = 8
        Me.frmDatum.TabStop = False
        Me.frmDatum.Text = " Entlehnzeitraum "
        '
        'rbtMZ8w
        '
        Me.rbtMZ8w.AutoSize = True
        Me.rbtMZ8w.BackColor = System.Drawing.Color.Transparent
        Me.rbtMZ8w.CausesValidation = False
        Me.rbtMZ8w.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtMZ8w.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtMZ8w.ForeColor = System.Drawing.Color.Black
        Me.rbtMZ8w.Location = New System.Drawing.Point(361, 188)
        Me.rbtMZ8w.Name = "rbtMZ8w"
        Me.rbtMZ8w.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtMZ8w.Size = New System.Drawing.Size(120, 19)
        Me.rbtMZ8w.TabIndex = 464
        Me.rbtMZ8w.Text = "-8 Wochen (MZ2)"
        Me.rbtMZ8w.UseVisualStyleBackColor = False
        '
        'rbtMZ4w
        '
        Me.rbtMZ4w.AutoSize = True
        Me.rbtMZ4w.BackColor = System.Drawing.Color.Transparent
        Me.rbtMZ4w.CausesValidation = False
        Me.rbtMZ4w.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtMZ4w.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtMZ4w.ForeColor = System.Drawing.Color.Black
        Me.rbtMZ4w.Location = New System.Drawing.Point(181, 166)
        Me.rbtMZ4w.Name = "rbtMZ4w"
        Me.rbtMZ4w.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtMZ4w.Size = New System.Drawing.Size(120, 19)
        Me.rbtMZ4w.TabIndex = 462
        Me.rbtMZ4w.Text = "-4 Wochen (MZ1)"
        Me.rbtMZ4w.UseVisualStyleBackColor = False
        '
        'rbzMZ6w
        '
        Me.rbzMZ6w.AutoSize = True
        Me.rbzMZ6w.BackColor = System.Drawing.Color.Transparent
        Me.rbzMZ6w.CausesValidation = False
        Me.rbzMZ6w.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbzMZ6w.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbzMZ6w.ForeColor = System.Drawing.Color.Black
        Me.rbzMZ6w.Location = New System.Drawing.Point(181, 188)
        Me.rbzMZ6w.Name = "rbzMZ6w"
        Me.rbzMZ6w.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbzMZ6w.Size = New System.Drawing.Size(120, 19)
        Me.rbzMZ6w.TabIndex = 463
        Me.rbzMZ6w.Text = "-6 Wochen (MZ2)"
        Me.rbzMZ6w.UseVisualStyleBackColor = False
        '
        'rbtSoDo
        '
        Me.rbtSoDo.AutoSize = True
        Me.rbtSoDo.BackColor = System.Drawing.Color.Transparent
        Me.rbtSoDo.CausesValidation = False
        Me.rbtSoDo.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtSoDo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtSoDo.ForeColor = System.Drawing.Color.Black
        Me.rbtSoDo.Location = New System.Drawing.Point(361, 33)
        Me.rbtSoDo.Name = "rbtSoDo"
        Me.rbtSoDo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtSoDo.Size = New System.Drawing.Size(66, 19)
        Me.rbtSoDo.TabIndex = 457
        Me.rbtSoDo.Text = "So - Do"
        Me.rbtSoDo.UseVisualStyleBackColor = False
        '
        'rbtSoDoplus
        '
        Me.rbtSoDoplus.AutoSize = True
        Me.rbtSoDoplus.BackColor = System.Drawing.Color.Transparent
        Me.rbtSoDoplus.CausesValidation = False
        Me.rbtSoDoplus.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtSoDoplus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtSoDoplus.ForeColor = System.Drawing.Color.Black
        Me.rbtSoDoplus.Location = New System.Drawing.Point(361, 121)
        Me.rbtSoDoplus.Name = "rbtSoDoplus"
        Me.rbtSoDoplus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtSoDoplus.Size = New System.Drawing.Size(110, 19)
        Me.rbtSoDoplus.TabIndex = 461
        Me.rbtSoDoplus.Text = "So - Do + 1 Tag"
        Me.rbtSoDoplus.UseVisualStyleBackColor = False
        '
        'rbtDoSo
        '
        Me.rbtDoSo.AutoSize = True
        Me.rbtDoSo.BackColor = System.Drawing.Color.Transparent
        Me.rbtDoSo.CausesValidation = False
        Me.rbtDoSo.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtDoSo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtDoSo.ForeColor = System.Drawing.Color.Black
        Me.rbtDoSo.Location = New System.Drawing.Point(361, 55)
        Me.rbtDoSo.Name = "rbtDoSo"
        Me.rbtDoSo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtDoSo.Size = New System.Drawing.Size(66, 19)
        Me.rbtDoSo.TabIndex = 458
        Me.rbtDoSo.Text = "Do - So"
        Me.rbtDoSo.UseVisualStyleBackColor = False
        '
        'rbtSoSoDo
        '
        Me.rbtSoSoDo.AutoSize = True
        Me.rbtSoSoDo.BackColor = System.Drawing.Color.Transparent
        Me.rbtSoSoDo.CausesValidation = False
        Me.rbtSoSoDo.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtSoSoDo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtSoSoDo.ForeColor = System.Drawing.Color.Black
        Me.rbtSoSoDo.Location = New System.Drawing.Point(361, 77)
        Me.rbtSoSoDo.Name = "rbtSoSoDo"
        Me.rbtSoSoDo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtSoSoDo.Size = New System.Drawing.Size(91, 19)
        Me.rbtSoSoDo.TabIndex = 459
        Me.rbtSoSoDo.Text = "So - So - Do"
        Me.rbtSoSoDo.UseVisualStyleBackColor = False
        '
        'rbtDoDoSo
        '
        Me.rbtDoDoSo.AutoSize = True
        Me.rbtDoDoSo.BackColor = System.Drawing.Color.Transparent
        Me.rbtDoDoSo.CausesValidation = False
        Me.rbtDoDoSo.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtDoDoSo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtDoDoSo.ForeColor = System.Drawing.Color.Black
        Me.rbtDoDoSo.Location = New System.Drawing.Point(361, 99)
        Me.rbtDoDoSo.Name = "rbtDoDoSo"
        Me.rbtDoDoSo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtDoDoSo.Size = New System.Drawing.Size(92, 19)
        Me.rbtDoDoSo.TabIndex = 460
        Me.rbtDoDoSo.Text = "Do - Do - So"
        Me.rbtDoDoSo.UseVisualStyleBackColor = False
        '
        'rbt1W
        '
        Me.rbt1W.AutoSize = True
        Me.rbt1W.BackColor = System.Drawing.Color.Transparent
        Me.rbt1W.CausesValidation = False
        Me.rbt1W.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbt1W.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbt1W.ForeColor = System.Drawing.Color.Black
        Me.rbt1W.Location = New System.Drawing.Point(181, 33)
        Me.rbt1W.Name = "rbt1W"
        Me.rbt1W.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbt1W.Size = New System.Drawing.Size(124, 19)
        Me.rbt1W.TabIndex = 410
        Me.rbt1W.Text = "1 Woche (So - So)"
        Me.rbt1W.UseVisualStyleBackColor = False
        '
        'rbt4W
        '
        Me.rbt4W.AutoSize = True
        Me.rbt4W.BackColor = System.Drawing.Color.Transparent
        Me.rbt4W.CausesValidation = False
        Me.rbt4W.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbt4W.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbt4W.ForeColor = System.Drawing.Color.Black
        Me.rbt4W.Location = New System.Drawing.Point(181, 121)
        Me.rbt4W.Name = "rbt4W"
        Me.rbt4W.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbt4W.Size = New System.Drawing.Size(131, 19)
        Me.rbt4W.TabIndex = 415
        Me.rbt4W.Text = "4 Wochen (So - So)"
        Me.rbt4W.UseVisualStyleBackColor = False
        '
        'rbt3W
        '
        Me.rbt3W.AutoSize = True
        Me.rbt3W.BackColor = System.Drawing.Color.Transparent
        Me.rbt3W.CausesValidation = False
        Me.rbt3W.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbt3W.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbt3W.ForeColor = System.Drawing.Color.Black
        Me.rbt3W.Location = New System.Drawing.Point(181, 55)
        Me.rbt3W.Name = "rbt3W"
        Me.rbt3W.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbt3W.Size = New System.Drawing.Size(131, 19)
        Me.rbt3W.TabIndex = 411
        Me.rbt3W.Text = "3 Wochen (S0 - So)"
        Me.rbt3W.UseVisualStyleBackColor = False
        '
        'lbbDatum
        '
        Me.lbbDatum.AutoSize = True
        Me.lbbDatum.BackColor = System.Drawing.Color.Transparent
        Me.lbbDatum.CausesValidation = False
        Me.lbbDatum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbDatum.ForeColor = System.Drawing.Color.Black
        Me.lbbDatum.Location = New System.Drawing.Point(18, 35)
        Me.lbbDatum.Name = "lbbDatum"
        Me.lbbDatum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbDatum.Size = New System.Drawing.Size(47, 15)
        Me.lbbDatum.TabIndex = 451
        Me.lbbDatum.Text = "dHeute"
        Me.lbbDatum.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'rbt1Wminus
        '
        Me.rbt1Wminus.AutoSize = True
        Me.rbt1Wminus.BackColor = System.Drawing.Color.Transparent
        Me.rbt1Wminus.CausesValidation = False
        Me.rbt1Wminus.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbt1Wminus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbt1Wminus.ForeColor = System.Drawing.Color.Black
        Me.rbt1Wminus.Location = New System.Drawing.Point(181, 77)
        Me.rbt1Wminus.Name = "rbt1Wminus"
        Me.rbt1Wminus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbt1Wminus.Size = New System.Drawing.Size(111, 19)
        Me.rbt1Wminus.TabIndex = 412
        Me.rbt1Wminus.Text = "1 Woche - 1Tag"
        Me.rbt1Wminus.UseVisualStyleBackColor = False
        '
        'rbt1Wplus
        '
        Me.rbt1Wplus.AutoSize = True
        Me.rbt1Wplus.BackColor = System.Drawing.Color.Transparent
        Me.rbt1Wplus.CausesValidation = False
        Me.rbt1Wplus.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbt1Wplus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbt1Wplus.ForeColor = System.Drawing.Color.Black
        Me.rbt1Wplus.Location = New System.Drawing.Point(181, 99)
        Me.rbt1Wplus.Name = "rbt1Wplus"
        Me.rbt1Wplus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbt1Wplus.Size = New System.Drawing.Size(114, 19)
        Me.rbt1Wplus.TabIndex = 413
        Me.rbt1Wplus.Text = "1 Woche +1 Tag"
        Me.rbt1Wplus.UseVisualStyleBackColor = False
        '
        'txtDHeute
        '
        Me.txtDHeute.AcceptsReturn = True
        Me.txtDHeute.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDHeute.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDHeute.CausesValidation = False
        Me.txtDHeute.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDHeute.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDHeute.ForeColor = System.Drawing.Color.Black
        Me.txtDHeute.Location = New System.Drawing.Point(79, 33)
        Me.txtDHeute.MaxLength = 0
        Me.txtDHeute.Name = "txtDHeute"
        Me.txtDHeute.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDHeute.Size = New System.Drawing.Size(85, 21)
        Me.txtDHeute.TabIndex = 409
        Me.txtDHeute.Text = "12.12.2000"
        Me.txtDHeute.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblHeute
        '
        Me.lblHeute.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.lblHeute.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblHeute.CausesValidation = False
        Me.lblHeute.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblHeute.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeute.ForeColor = System.Drawing.Color.Black
        Me.lblHeute.Location = New System.Drawing.Point(91, 36)
        Me.lblHeute.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeute.Name = "lblHeute"
        Me.lblHeute.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblHeute.Size = New System.Drawing.Size(124, 32)
        Me.lblHeute.TabIndex = 37
        Me.lblHeute.Text = "1.1.2000"
        Me.lblHeute.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbbHeute
        '
        Me.lbbHeute.AutoSize = True
        Me.lbbHeute.BackColor = System.Drawing.Color.Transparent
        Me.lbbHeute.CausesValidation = False
        Me.lbbHeute.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbHeute.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbHeute.ForeColor = System.Drawing.Color.Black
        Me.lbbHeute.Location = New System.Drawing.Point(29, 42)
        Me.lbbHeute.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbbHeute.Name = "lbbHeute"
        Me.lbbHeute.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbHeute.Size = New System.Drawing.Size(44, 16)
        Me.lbbHeute.TabIndex = 36
        Me.lbbHeute.Text = "Heute"
        Me.lbbHeute.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdSetDHeute
        '
        Me.cmdSetDHeute.BackColor = System.Drawing.Color.Silver
        Me.cmdSetDHeute.ForeColor = System.Drawing.Color.Black
        Me.cmdSetDHeute.Location = New System.Drawing.Point(222, 39)
        Me.cmdSetDHeute.Name = "cmdSetDHeute"
        Me.cmdSetDHeute.Size = New System.Drawing.Size(162, 27)
        Me.cmdSetDHeute.TabIndex = 39
        Me.cmdSetDHeute.Text = "dHeute = Heute"
        Me.cmdSetDHeute.UseVisualStyleBackColor = False
        '
        'fDheute
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(591, 338)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdSetDHeute)
        Me.Controls.Add(Me.lblHeute)
        Me.Controls.Add(Me.lbbHeute)
        Me.Controls.Add(Me.frmDatum)
        Me.Controls.Add(Me.cmdRet)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fDheute"
        Me.Text = "dHeute für Gebührentest umstellen - normalerweise nicht sichtbar"
        Me.frmDatum.ResumeLayout(False)
        Me.frmDatum.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents cmdRet As Button
    Public WithEvents frmDatum As GroupBox
    Public WithEvents rbt1W As RadioButton
    Public WithEvents rbt4W As RadioButton
    Public WithEvents rbt3W As RadioButton
    Public WithEvents lbbDatum As Label
    Public WithEvents rbt1Wminus As RadioButton
    Public WithEvents rbt1Wplus As RadioButton
    Public WithEvents txtDHeute As TextBox
    Public WithEvents lblHeute As Label
    Public WithEvents lbbHeute As Label
    Public WithEvents rbtSoDo As RadioButton
    Public WithEvents rbtSoDoplus As RadioButton
    Public WithEvents rbtDoSo As RadioButton
    Public WithEvents rbtSoSoDo As RadioButton
    Public WithEvents rbtDoDoSo As RadioButton
    Friend WithEvents cmdSetDHeute As Button
    Public WithEvents rbtMZ8w As RadioButton
    Public WithEvents rbtMZ4w As RadioButton
    Public WithEvents rbzMZ6w As RadioButton
End Class
