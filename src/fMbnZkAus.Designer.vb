<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMbnZkAus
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnZkAus))
        Me.lbbInfo = New System.Windows.Forms.Label()
        Me.cmdZeitKBald = New System.Windows.Forms.Button()
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.cmdEBookAus = New System.Windows.Forms.Button()
        Me.cmdZeitKAus = New System.Windows.Forms.Button()
        Me.cmdEBookBald = New System.Windows.Forms.Button()
        Me.lstZeit = New System.Windows.Forms.ComboBox()
        Me.lbbZK1 = New System.Windows.Forms.Label()
        Me.lbbEBook1 = New System.Windows.Forms.Label()
        Me.lbbEbook2 = New System.Windows.Forms.Label()
        Me.lblZKzeit = New System.Windows.Forms.Label()
        Me.lblEBzeit = New System.Windows.Forms.Label()
        Me.frmVwzNeu = New System.Windows.Forms.GroupBox()
        Me.lbbJKwz = New System.Windows.Forms.Label()
        Me.lbbEBwz = New System.Windows.Forms.Label()
        Me.txtEBwz = New System.Windows.Forms.TextBox()
        Me.txtJKwz = New System.Windows.Forms.TextBox()
        Me.cmdVwzOK = New System.Windows.Forms.Button()
        Me.cmdZeitAktiv = New System.Windows.Forms.Button()
        Me.cmdEBookAktiv = New System.Windows.Forms.Button()
        Me.frmVwzNeu.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbbInfo
        '
        Me.lbbInfo.BackColor = System.Drawing.Color.Transparent
        Me.lbbInfo.CausesValidation = False
        Me.lbbInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbInfo.ForeColor = System.Drawing.Color.Black
        Me.lbbInfo.Location = New System.Drawing.Point(20, 20)
        Me.lbbInfo.Name = "lbbInfo"
        Me.lbbInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbInfo.Size = New System.Drawing.Size(431, 46)
        Me.lbbInfo.TabIndex = 418
        Me.lbbInfo.Text = "Ein Warnfenster wird bei der Entlehnung angezeigt, dass Zeitkarten bzw. E-Books " &
    "nach der eingegebenen Zeit (in Wochen) ablaufen. "
        '
        'cmdZeitKBald
        '
        Me.cmdZeitKBald.BackColor = System.Drawing.Color.Silver
        Me.cmdZeitKBald.ForeColor = System.Drawing.Color.Black
        Me.cmdZeitKBald.Location = New System.Drawing.Point(256, 128)
        Me.cmdZeitKBald.Name = "cmdZeitKBald"
        Me.cmdZeitKBald.Size = New System.Drawing.Size(176, 32)
        Me.cmdZeitKBald.TabIndex = 417
        Me.cmdZeitKBald.Text = "auslaufende Zeitkarten"
        Me.cmdZeitKBald.UseVisualStyleBackColor = False
        '
        'cmdRet
        '
        Me.cmdRet.BackColor = System.Drawing.Color.Silver
        Me.cmdRet.CausesValidation = False
        Me.cmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRet.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRet.ForeColor = System.Drawing.Color.Black
        Me.cmdRet.Location = New System.Drawing.Point(636, 320)
        Me.cmdRet.Margin = New System.Windows.Forms.Padding(5)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(136, 32)
        Me.cmdRet.TabIndex = 416
        Me.cmdRet.Text = "Zurück"
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'cmdEBookAus
        '
        Me.cmdEBookAus.BackColor = System.Drawing.Color.Silver
        Me.cmdEBookAus.ForeColor = System.Drawing.Color.Black
        Me.cmdEBookAus.Location = New System.Drawing.Point(256, 224)
        Me.cmdEBookAus.Name = "cmdEBookAus"
        Me.cmdEBookAus.Size = New System.Drawing.Size(176, 32)
        Me.cmdEBookAus.TabIndex = 419
        Me.cmdEBookAus.Text = "abgelaufene E-Books"
        Me.cmdEBookAus.UseVisualStyleBackColor = False
        '
        'cmdZeitKAus
        '
        Me.cmdZeitKAus.BackColor = System.Drawing.Color.Silver
        Me.cmdZeitKAus.ForeColor = System.Drawing.Color.Black
        Me.cmdZeitKAus.Location = New System.Drawing.Point(256, 80)
        Me.cmdZeitKAus.Name = "cmdZeitKAus"
        Me.cmdZeitKAus.Size = New System.Drawing.Size(176, 32)
        Me.cmdZeitKAus.TabIndex = 420
        Me.cmdZeitKAus.Text = "abgelaufene Zeitkarten"
        Me.cmdZeitKAus.UseVisualStyleBackColor = False
        '
        'cmdEBookBald
        '
        Me.cmdEBookBald.BackColor = System.Drawing.Color.Silver
        Me.cmdEBookBald.ForeColor = System.Drawing.Color.Black
        Me.cmdEBookBald.Location = New System.Drawing.Point(256, 272)
        Me.cmdEBookBald.Name = "cmdEBookBald"
        Me.cmdEBookBald.Size = New System.Drawing.Size(176, 32)
        Me.cmdEBookBald.TabIndex = 421
        Me.cmdEBookBald.Text = "auslaufende E-Books"
        Me.cmdEBookBald.UseVisualStyleBackColor = False
        '
        'lstZeit
        '
        Me.lstZeit.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.lstZeit.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.lstZeit.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.lstZeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstZeit.ForeColor = System.Drawing.Color.Black
        Me.lstZeit.FormattingEnabled = True
        Me.lstZeit.Items.AddRange(New Object() {"  Im letzten Jahr", "  Im letzten Monat", "  In den letzten 14 Tagen", "  In der letzten Woche"})
        Me.lstZeit.Location = New System.Drawing.Point(20, 84)
        Me.lstZeit.Name = "lstZeit"
        Me.lstZeit.Size = New System.Drawing.Size(220, 23)
        Me.lstZeit.TabIndex = 422
        Me.lstZeit.Text = "  In den letzten 14 Tagen"
        '
        'lbbZK1
        '
        Me.lbbZK1.BackColor = System.Drawing.Color.Transparent
        Me.lbbZK1.CausesValidation = False
        Me.lbbZK1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbZK1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbZK1.ForeColor = System.Drawing.Color.Black
        Me.lbbZK1.Location = New System.Drawing.Point(20, 136)
        Me.lbbZK1.Name = "lbbZK1"
        Me.lbbZK1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbZK1.Size = New System.Drawing.Size(112, 23)
        Me.lbbZK1.TabIndex = 424
        Me.lbbZK1.Text = "Demnächst  in "
        Me.lbbZK1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbbEBook1
        '
        Me.lbbEBook1.BackColor = System.Drawing.Color.Transparent
        Me.lbbEBook1.CausesValidation = False
        Me.lbbEBook1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbEBook1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbEBook1.ForeColor = System.Drawing.Color.Black
        Me.lbbEBook1.Location = New System.Drawing.Point(20, 277)
        Me.lbbEBook1.Name = "lbbEBook1"
        Me.lbbEBook1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbEBook1.Size = New System.Drawing.Size(112, 23)
        Me.lbbEBook1.TabIndex = 425
        Me.lbbEBook1.Text = "Demnächst  in "
        Me.lbbEBook1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbbEbook2
        '
        Me.lbbEbook2.BackColor = System.Drawing.Color.Transparent
        Me.lbbEbook2.CausesValidation = False
        Me.lbbEbook2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbEbook2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbEbook2.ForeColor = System.Drawing.Color.Black
        Me.lbbEbook2.Location = New System.Drawing.Point(128, 229)
        Me.lbbEbook2.Name = "lbbEbook2"
        Me.lbbEbook2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbEbook2.Size = New System.Drawing.Size(112, 23)
        Me.lbbEbook2.TabIndex = 426
        Me.lbbEbook2.Text = "Bereits"
        Me.lbbEbook2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZKzeit
        '
        Me.lblZKzeit.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblZKzeit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZKzeit.CausesValidation = False
        Me.lblZKzeit.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZKzeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZKzeit.ForeColor = System.Drawing.Color.Black
        Me.lblZKzeit.Location = New System.Drawing.Point(144, 136)
        Me.lblZKzeit.Name = "lblZKzeit"
        Me.lblZKzeit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZKzeit.Size = New System.Drawing.Size(96, 23)
        Me.lblZKzeit.TabIndex = 427
        Me.lblZKzeit.Text = "44 Wochen"
        Me.lblZKzeit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEBzeit
        '
        Me.lblEBzeit.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblEBzeit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEBzeit.CausesValidation = False
        Me.lblEBzeit.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEBzeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEBzeit.ForeColor = System.Drawing.Color.Black
        Me.lblEBzeit.Location = New System.Drawing.Point(144, 277)
        Me.lblEBzeit.Name = "lblEBzeit"
        Me.lblEBzeit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEBzeit.Size = New System.Drawing.Size(96, 23)
        Me.lblEBzeit.TabIndex = 428
        Me.lblEBzeit.Text = "44 Wochen"
        Me.lblEBzeit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmVwzNeu
        '
        Me.frmVwzNeu.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.frmVwzNeu.Controls.Add(Me.lbbJKwz)
        Me.frmVwzNeu.Controls.Add(Me.lbbEBwz)
        Me.frmVwzNeu.Controls.Add(Me.txtEBwz)
        Me.frmVwzNeu.Controls.Add(Me.txtJKwz)
        Me.frmVwzNeu.Controls.Add(Me.cmdVwzOK)
        Me.frmVwzNeu.Location = New System.Drawing.Point(457, 36)
        Me.frmVwzNeu.Name = "frmVwzNeu"
        Me.frmVwzNeu.Size = New System.Drawing.Size(315, 160)
        Me.frmVwzNeu.TabIndex = 430
        Me.frmVwzNeu.TabStop = False
        Me.frmVwzNeu.Text = " Warnzeit für Zeitkarten und E-Book Leser einstellen "
        '
        'lbbJKwz
        '
        Me.lbbJKwz.BackColor = System.Drawing.Color.Transparent
        Me.lbbJKwz.CausesValidation = False
        Me.lbbJKwz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbJKwz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbJKwz.ForeColor = System.Drawing.Color.Black
        Me.lbbJKwz.Location = New System.Drawing.Point(19, 36)
        Me.lbbJKwz.Name = "lbbJKwz"
        Me.lbbJKwz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbJKwz.Size = New System.Drawing.Size(199, 18)
        Me.lbbJKwz.TabIndex = 419
        Me.lbbJKwz.Text = "Für Zeitkarten (Jahreskarten)"
        Me.lbbJKwz.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbbEBwz
        '
        Me.lbbEBwz.BackColor = System.Drawing.Color.Transparent
        Me.lbbEBwz.CausesValidation = False
        Me.lbbEBwz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbEBwz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbEBwz.ForeColor = System.Drawing.Color.Black
        Me.lbbEBwz.Location = New System.Drawing.Point(88, 72)
        Me.lbbEBwz.Name = "lbbEBwz"
        Me.lbbEBwz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbEBwz.Size = New System.Drawing.Size(130, 18)
        Me.lbbEBwz.TabIndex = 418
        Me.lbbEBwz.Text = "Für E-Book Leser"
        Me.lbbEBwz.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtEBwz
        '
        Me.txtEBwz.AcceptsReturn = True
        Me.txtEBwz.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtEBwz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEBwz.CausesValidation = False
        Me.txtEBwz.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEBwz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEBwz.ForeColor = System.Drawing.Color.Black
        Me.txtEBwz.Location = New System.Drawing.Point(225, 71)
        Me.txtEBwz.MaxLength = 0
        Me.txtEBwz.Name = "txtEBwz"
        Me.txtEBwz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEBwz.Size = New System.Drawing.Size(66, 21)
        Me.txtEBwz.TabIndex = 417
        Me.txtEBwz.Text = "6"
        Me.txtEBwz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtJKwz
        '
        Me.txtJKwz.AcceptsReturn = True
        Me.txtJKwz.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtJKwz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJKwz.CausesValidation = False
        Me.txtJKwz.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtJKwz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJKwz.ForeColor = System.Drawing.Color.Black
        Me.txtJKwz.Location = New System.Drawing.Point(225, 35)
        Me.txtJKwz.MaxLength = 0
        Me.txtJKwz.Name = "txtJKwz"
        Me.txtJKwz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtJKwz.Size = New System.Drawing.Size(66, 21)
        Me.txtJKwz.TabIndex = 416
        Me.txtJKwz.Text = "4"
        Me.txtJKwz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdVwzOK
        '
        Me.cmdVwzOK.BackColor = System.Drawing.Color.Silver
        Me.cmdVwzOK.ForeColor = System.Drawing.Color.Black
        Me.cmdVwzOK.Location = New System.Drawing.Point(22, 112)
        Me.cmdVwzOK.Name = "cmdVwzOK"
        Me.cmdVwzOK.Size = New System.Drawing.Size(269, 32)
        Me.cmdVwzOK.TabIndex = 415
        Me.cmdVwzOK.Text = "Beide Zeiten übernehmen"
        Me.cmdVwzOK.UseVisualStyleBackColor = False
        '
        'cmdZeitAktiv
        '
        Me.cmdZeitAktiv.BackColor = System.Drawing.Color.Silver
        Me.cmdZeitAktiv.ForeColor = System.Drawing.Color.Black
        Me.cmdZeitAktiv.Location = New System.Drawing.Point(256, 176)
        Me.cmdZeitAktiv.Name = "cmdZeitAktiv"
        Me.cmdZeitAktiv.Size = New System.Drawing.Size(176, 32)
        Me.cmdZeitAktiv.TabIndex = 432
        Me.cmdZeitAktiv.Text = "gültige Zeitkarten"
        Me.cmdZeitAktiv.UseVisualStyleBackColor = False
        '
        'cmdEBookAktiv
        '
        Me.cmdEBookAktiv.BackColor = System.Drawing.Color.Silver
        Me.cmdEBookAktiv.ForeColor = System.Drawing.Color.Black
        Me.cmdEBookAktiv.Location = New System.Drawing.Point(256, 320)
        Me.cmdEBookAktiv.Name = "cmdEBookAktiv"
        Me.cmdEBookAktiv.Size = New System.Drawing.Size(176, 32)
        Me.cmdEBookAktiv.TabIndex = 433
        Me.cmdEBookAktiv.Text = "aktive E-Book Leser"
        Me.cmdEBookAktiv.UseVisualStyleBackColor = False
        '
        'fMbnZkAus
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(797, 379)
        Me.Controls.Add(Me.cmdEBookAktiv)
        Me.Controls.Add(Me.cmdZeitAktiv)
        Me.Controls.Add(Me.frmVwzNeu)
        Me.Controls.Add(Me.lblEBzeit)
        Me.Controls.Add(Me.lblZKzeit)
        Me.Controls.Add(Me.lbbEbook2)
        Me.Controls.Add(Me.lbbEBook1)
        Me.Controls.Add(Me.lbbZK1)
        Me.Controls.Add(Me.lstZeit)
        Me.Controls.Add(Me.cmdEBookBald)
        Me.Controls.Add(Me.cmdZeitKAus)
        Me.Controls.Add(Me.cmdEBookAus)
        Me.Controls.Add(Me.lbbInfo)
        Me.Controls.Add(Me.cmdZeitKBald)
        Me.Controls.Add(Me.cmdRet)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fMbnZkAus"
        Me.Text = "Zeitkarten und E-Books verwalten"
        Me.frmVwzNeu.ResumeLayout(False)
        Me.frmVwzNeu.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents lbbInfo As Label
    Friend WithEvents cmdZeitKBald As Button
    Public WithEvents cmdRet As Button
    Friend WithEvents cmdEBookAus As Button
    Friend WithEvents cmdZeitKAus As Button
    Friend WithEvents cmdEBookBald As Button
    Friend WithEvents lstZeit As ComboBox
    Public WithEvents lbbZK1 As Label
    Public WithEvents lbbEBook1 As Label
    Public WithEvents lbbEbook2 As Label
    Public WithEvents lblZKzeit As Label
    Public WithEvents lblEBzeit As Label
    Friend WithEvents frmVwzNeu As GroupBox
    Public WithEvents lbbJKwz As Label
    Public WithEvents lbbEBwz As Label
    Public WithEvents txtEBwz As TextBox
    Public WithEvents txtJKwz As TextBox
    Friend WithEvents cmdVwzOK As Button
    Friend WithEvents cmdZeitAktiv As Button
    Friend WithEvents cmdEBookAktiv As Button
End Class
