<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMbnMedienSuch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnMedienSuch))
        Me.cmdLeer = New System.Windows.Forms.Button()
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.frmSonst = New System.Windows.Forms.GroupBox()
        Me.chkAnnot = New System.Windows.Forms.CheckBox()
        Me.txtSonst = New System.Windows.Forms.TextBox()
        Me.chkBeilag = New System.Windows.Forms.CheckBox()
        Me.chkSchlw = New System.Windows.Forms.CheckBox()
        Me.chkBem = New System.Windows.Forms.CheckBox()
        Me.lstErgebnis = New System.Windows.Forms.ListBox()
        Me.frmIsbn = New System.Windows.Forms.GroupBox()
        Me.txtIsbn = New System.Windows.Forms.TextBox()
        Me.frmTitel = New System.Windows.Forms.GroupBox()
        Me.txtTitel = New System.Windows.Forms.TextBox()
        Me.lbbTitel = New System.Windows.Forms.Label()
        Me.cmdSuch = New System.Windows.Forms.Button()
        Me.frmAutor = New System.Windows.Forms.GroupBox()
        Me.chkPerson = New System.Windows.Forms.CheckBox()
        Me.chkVerfasser = New System.Windows.Forms.CheckBox()
        Me.chkAutor = New System.Windows.Forms.CheckBox()
        Me.txtAutor = New System.Windows.Forms.TextBox()
        Me.lblGefunden = New System.Windows.Forms.Label()
        Me.lbbGefunden = New System.Windows.Forms.Label()
        Me.frmSonst.SuspendLayout()
        Me.frmIsbn.SuspendLayout()
        Me.frmTitel.SuspendLayout()
        Me.frmAutor.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdLeer
        '
        Me.cmdLeer.BackColor = System.Drawing.Color.Silver
        Me.cmdLeer.CausesValidation = False
        Me.cmdLeer.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLeer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLeer.ForeColor = System.Drawing.Color.Black
        Me.cmdLeer.Location = New System.Drawing.Point(556, 57)
        Me.cmdLeer.Name = "cmdLeer"
        Me.cmdLeer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLeer.Size = New System.Drawing.Size(85, 25)
        Me.cmdLeer.TabIndex = 12
        Me.cmdLeer.Text = "Neue Eingabe"
        Me.cmdLeer.UseVisualStyleBackColor = False
        '
        'cmdRet
        '
        Me.cmdRet.BackColor = System.Drawing.Color.Silver
        Me.cmdRet.CausesValidation = False
        Me.cmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRet.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRet.ForeColor = System.Drawing.Color.Black
        Me.cmdRet.Location = New System.Drawing.Point(556, 93)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(85, 25)
        Me.cmdRet.TabIndex = 13
        Me.cmdRet.Text = "zurück"
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'frmSonst
        '
        Me.frmSonst.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.frmSonst.Controls.Add(Me.chkAnnot)
        Me.frmSonst.Controls.Add(Me.txtSonst)
        Me.frmSonst.Controls.Add(Me.chkBeilag)
        Me.frmSonst.Controls.Add(Me.chkSchlw)
        Me.frmSonst.Controls.Add(Me.chkBem)
        Me.frmSonst.ForeColor = System.Drawing.Color.Black
        Me.frmSonst.Location = New System.Drawing.Point(324, 9)
        Me.frmSonst.Name = "frmSonst"
        Me.frmSonst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmSonst.Size = New System.Drawing.Size(135, 113)
        Me.frmSonst.TabIndex = 23
        Me.frmSonst.TabStop = False
        Me.frmSonst.Text = " Sonstiges "
        '
        'chkAnnot
        '
        Me.chkAnnot.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.chkAnnot.CausesValidation = False
        Me.chkAnnot.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAnnot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAnnot.ForeColor = System.Drawing.Color.Black
        Me.chkAnnot.Location = New System.Drawing.Point(12, 88)
        Me.chkAnnot.Name = "chkAnnot"
        Me.chkAnnot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAnnot.Size = New System.Drawing.Size(117, 17)
        Me.chkAnnot.TabIndex = 10
        Me.chkAnnot.Text = "Annotation"
        Me.chkAnnot.UseVisualStyleBackColor = False
        '
        'txtSonst
        '
        Me.txtSonst.AcceptsReturn = True
        Me.txtSonst.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSonst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSonst.CausesValidation = False
        Me.txtSonst.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSonst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSonst.ForeColor = System.Drawing.Color.Black
        Me.txtSonst.Location = New System.Drawing.Point(8, 16)
        Me.txtSonst.MaxLength = 0
        Me.txtSonst.Name = "txtSonst"
        Me.txtSonst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSonst.Size = New System.Drawing.Size(117, 20)
        Me.txtSonst.TabIndex = 6
        Me.txtSonst.Text = "Suchtext"
        '
        'chkBeilag
        '
        Me.chkBeilag.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.chkBeilag.CausesValidation = False
        Me.chkBeilag.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBeilag.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkBeilag.ForeColor = System.Drawing.Color.Black
        Me.chkBeilag.Location = New System.Drawing.Point(12, 40)
        Me.chkBeilag.Name = "chkBeilag"
        Me.chkBeilag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBeilag.Size = New System.Drawing.Size(97, 17)
        Me.chkBeilag.TabIndex = 7
        Me.chkBeilag.Text = "Beilagen"
        Me.chkBeilag.UseVisualStyleBackColor = False
        '
        'chkSchlw
        '
        Me.chkSchlw.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.chkSchlw.CausesValidation = False
        Me.chkSchlw.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSchlw.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkSchlw.ForeColor = System.Drawing.Color.Black
        Me.chkSchlw.Location = New System.Drawing.Point(12, 72)
        Me.chkSchlw.Name = "chkSchlw"
        Me.chkSchlw.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSchlw.Size = New System.Drawing.Size(117, 17)
        Me.chkSchlw.TabIndex = 9
        Me.chkSchlw.Text = "Schlagworte"
        Me.chkSchlw.UseVisualStyleBackColor = False
        '
        'chkBem
        '
        Me.chkBem.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.chkBem.CausesValidation = False
        Me.chkBem.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkBem.ForeColor = System.Drawing.Color.Black
        Me.chkBem.Location = New System.Drawing.Point(12, 56)
        Me.chkBem.Name = "chkBem"
        Me.chkBem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBem.Size = New System.Drawing.Size(109, 17)
        Me.chkBem.TabIndex = 8
        Me.chkBem.Text = "Bemerkungen"
        Me.chkBem.UseVisualStyleBackColor = False
        '
        'lstErgebnis
        '
        Me.lstErgebnis.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lstErgebnis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstErgebnis.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstErgebnis.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstErgebnis.ForeColor = System.Drawing.Color.Black
        Me.lstErgebnis.ItemHeight = 14
        Me.lstErgebnis.Location = New System.Drawing.Point(12, 133)
        Me.lstErgebnis.Name = "lstErgebnis"
        Me.lstErgebnis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstErgebnis.Size = New System.Drawing.Size(629, 282)
        Me.lstErgebnis.TabIndex = 14
        '
        'frmIsbn
        '
        Me.frmIsbn.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.frmIsbn.Controls.Add(Me.txtIsbn)
        Me.frmIsbn.ForeColor = System.Drawing.Color.Black
        Me.frmIsbn.Location = New System.Drawing.Point(160, 77)
        Me.frmIsbn.Name = "frmIsbn"
        Me.frmIsbn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmIsbn.Size = New System.Drawing.Size(158, 49)
        Me.frmIsbn.TabIndex = 22
        Me.frmIsbn.TabStop = False
        Me.frmIsbn.Text = " EAN / ISBN "
        '
        'txtIsbn
        '
        Me.txtIsbn.AcceptsReturn = True
        Me.txtIsbn.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtIsbn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIsbn.CausesValidation = False
        Me.txtIsbn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIsbn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIsbn.ForeColor = System.Drawing.Color.Black
        Me.txtIsbn.Location = New System.Drawing.Point(8, 16)
        Me.txtIsbn.MaxLength = 0
        Me.txtIsbn.Name = "txtIsbn"
        Me.txtIsbn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIsbn.Size = New System.Drawing.Size(117, 20)
        Me.txtIsbn.TabIndex = 5
        Me.txtIsbn.Text = "ISBN"
        '
        'frmTitel
        '
        Me.frmTitel.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.frmTitel.Controls.Add(Me.txtTitel)
        Me.frmTitel.Controls.Add(Me.lbbTitel)
        Me.frmTitel.ForeColor = System.Drawing.Color.Black
        Me.frmTitel.Location = New System.Drawing.Point(160, 9)
        Me.frmTitel.Name = "frmTitel"
        Me.frmTitel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmTitel.Size = New System.Drawing.Size(158, 61)
        Me.frmTitel.TabIndex = 21
        Me.frmTitel.TabStop = False
        Me.frmTitel.Text = " Titel "
        '
        'txtTitel
        '
        Me.txtTitel.AcceptsReturn = True
        Me.txtTitel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTitel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTitel.CausesValidation = False
        Me.txtTitel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitel.ForeColor = System.Drawing.Color.Black
        Me.txtTitel.Location = New System.Drawing.Point(10, 16)
        Me.txtTitel.MaxLength = 0
        Me.txtTitel.Name = "txtTitel"
        Me.txtTitel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTitel.Size = New System.Drawing.Size(133, 20)
        Me.txtTitel.TabIndex = 4
        Me.txtTitel.Text = "Titel"
        '
        'lbbTitel
        '
        Me.lbbTitel.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.lbbTitel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbTitel.ForeColor = System.Drawing.Color.Black
        Me.lbbTitel.Location = New System.Drawing.Point(8, 36)
        Me.lbbTitel.Name = "lbbTitel"
        Me.lbbTitel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbTitel.Size = New System.Drawing.Size(144, 17)
        Me.lbbTitel.TabIndex = 8
        Me.lbbTitel.Text = "Titel 1 u. 2, Reihe, Unt.Reih."
        '
        'cmdSuch
        '
        Me.cmdSuch.BackColor = System.Drawing.Color.Silver
        Me.cmdSuch.CausesValidation = False
        Me.cmdSuch.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSuch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSuch.ForeColor = System.Drawing.Color.Black
        Me.cmdSuch.Location = New System.Drawing.Point(465, 57)
        Me.cmdSuch.Name = "cmdSuch"
        Me.cmdSuch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSuch.Size = New System.Drawing.Size(85, 25)
        Me.cmdSuch.TabIndex = 11
        Me.cmdSuch.Text = "suchen"
        Me.cmdSuch.UseVisualStyleBackColor = False
        '
        'frmAutor
        '
        Me.frmAutor.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.frmAutor.Controls.Add(Me.chkPerson)
        Me.frmAutor.Controls.Add(Me.chkVerfasser)
        Me.frmAutor.Controls.Add(Me.chkAutor)
        Me.frmAutor.Controls.Add(Me.txtAutor)
        Me.frmAutor.ForeColor = System.Drawing.Color.Black
        Me.frmAutor.Location = New System.Drawing.Point(12, 9)
        Me.frmAutor.Name = "frmAutor"
        Me.frmAutor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmAutor.Size = New System.Drawing.Size(141, 104)
        Me.frmAutor.TabIndex = 20
        Me.frmAutor.TabStop = False
        Me.frmAutor.Text = " Autor "
        '
        'chkPerson
        '
        Me.chkPerson.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.chkPerson.CausesValidation = False
        Me.chkPerson.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPerson.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkPerson.ForeColor = System.Drawing.Color.Black
        Me.chkPerson.Location = New System.Drawing.Point(12, 56)
        Me.chkPerson.Name = "chkPerson"
        Me.chkPerson.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPerson.Size = New System.Drawing.Size(109, 17)
        Me.chkPerson.TabIndex = 2
        Me.chkPerson.Text = "Person 1 bis 3"
        Me.chkPerson.UseVisualStyleBackColor = False
        '
        'chkVerfasser
        '
        Me.chkVerfasser.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.chkVerfasser.CausesValidation = False
        Me.chkVerfasser.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkVerfasser.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkVerfasser.ForeColor = System.Drawing.Color.Black
        Me.chkVerfasser.Location = New System.Drawing.Point(12, 72)
        Me.chkVerfasser.Name = "chkVerfasser"
        Me.chkVerfasser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkVerfasser.Size = New System.Drawing.Size(117, 17)
        Me.chkVerfasser.TabIndex = 3
        Me.chkVerfasser.Text = "Verfasserangabe"
        Me.chkVerfasser.UseVisualStyleBackColor = False
        '
        'chkAutor
        '
        Me.chkAutor.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.chkAutor.CausesValidation = False
        Me.chkAutor.Checked = True
        Me.chkAutor.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutor.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAutor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkAutor.ForeColor = System.Drawing.Color.Black
        Me.chkAutor.Location = New System.Drawing.Point(12, 40)
        Me.chkAutor.Name = "chkAutor"
        Me.chkAutor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAutor.Size = New System.Drawing.Size(97, 17)
        Me.chkAutor.TabIndex = 1
        Me.chkAutor.Text = "Autor 1 bis 3"
        Me.chkAutor.UseVisualStyleBackColor = False
        '
        'txtAutor
        '
        Me.txtAutor.AcceptsReturn = True
        Me.txtAutor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtAutor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAutor.CausesValidation = False
        Me.txtAutor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAutor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAutor.ForeColor = System.Drawing.Color.Black
        Me.txtAutor.Location = New System.Drawing.Point(8, 16)
        Me.txtAutor.MaxLength = 0
        Me.txtAutor.Name = "txtAutor"
        Me.txtAutor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAutor.Size = New System.Drawing.Size(117, 20)
        Me.txtAutor.TabIndex = 0
        Me.txtAutor.Text = "Name"
        '
        'lblGefunden
        '
        Me.lblGefunden.BackColor = System.Drawing.Color.Transparent
        Me.lblGefunden.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblGefunden.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblGefunden.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGefunden.ForeColor = System.Drawing.Color.Black
        Me.lblGefunden.Location = New System.Drawing.Point(561, 29)
        Me.lblGefunden.Name = "lblGefunden"
        Me.lblGefunden.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblGefunden.Size = New System.Drawing.Size(80, 17)
        Me.lblGefunden.TabIndex = 25
        Me.lblGefunden.Text = "999.999"
        Me.lblGefunden.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbbGefunden
        '
        Me.lbbGefunden.BackColor = System.Drawing.Color.Transparent
        Me.lbbGefunden.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbGefunden.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbGefunden.ForeColor = System.Drawing.Color.Black
        Me.lbbGefunden.Location = New System.Drawing.Point(491, 29)
        Me.lbbGefunden.Name = "lbbGefunden"
        Me.lbbGefunden.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbGefunden.Size = New System.Drawing.Size(64, 17)
        Me.lbbGefunden.TabIndex = 24
        Me.lbbGefunden.Text = "gefunden:"
        Me.lbbGefunden.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'fMbnMedienSuch
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(657, 434)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdLeer)
        Me.Controls.Add(Me.cmdRet)
        Me.Controls.Add(Me.frmSonst)
        Me.Controls.Add(Me.lstErgebnis)
        Me.Controls.Add(Me.frmIsbn)
        Me.Controls.Add(Me.frmTitel)
        Me.Controls.Add(Me.cmdSuch)
        Me.Controls.Add(Me.frmAutor)
        Me.Controls.Add(Me.lblGefunden)
        Me.Controls.Add(Me.lbbGefunden)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fMbnMedienSuch"
        Me.Text = "Erweiterte Suchfunktionen zu Medien"
        Me.frmSonst.ResumeLayout(False)
        Me.frmSonst.PerformLayout()
        Me.frmIsbn.ResumeLayout(False)
        Me.frmIsbn.PerformLayout()
        Me.frmTitel.ResumeLayout(False)
        Me.frmTitel.PerformLayout()
        Me.frmAutor.ResumeLayout(False)
        Me.frmAutor.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cmdLeer As System.Windows.Forms.Button
    Public WithEvents cmdRet As System.Windows.Forms.Button
    Public WithEvents frmSonst As System.Windows.Forms.GroupBox
    Public WithEvents chkAnnot As System.Windows.Forms.CheckBox
    Public WithEvents txtSonst As System.Windows.Forms.TextBox
    Public WithEvents chkBeilag As System.Windows.Forms.CheckBox
    Public WithEvents chkSchlw As System.Windows.Forms.CheckBox
    Public WithEvents chkBem As System.Windows.Forms.CheckBox
    Public WithEvents lstErgebnis As System.Windows.Forms.ListBox
    Public WithEvents frmIsbn As System.Windows.Forms.GroupBox
    Public WithEvents txtIsbn As System.Windows.Forms.TextBox
    Public WithEvents frmTitel As System.Windows.Forms.GroupBox
    Public WithEvents txtTitel As System.Windows.Forms.TextBox
    Public WithEvents lbbTitel As System.Windows.Forms.Label
    Public WithEvents cmdSuch As System.Windows.Forms.Button
    Public WithEvents frmAutor As System.Windows.Forms.GroupBox
    Public WithEvents chkPerson As System.Windows.Forms.CheckBox
    Public WithEvents chkVerfasser As System.Windows.Forms.CheckBox
    Public WithEvents chkAutor As System.Windows.Forms.CheckBox
    Public WithEvents txtAutor As System.Windows.Forms.TextBox
    Public WithEvents lblGefunden As System.Windows.Forms.Label
    Public WithEvents lbbGefunden As System.Windows.Forms.Label
End Class
