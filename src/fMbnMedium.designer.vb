Partial Class fMbnMedium
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnMedium))
        Me.frmNummer = New System.Windows.Forms.GroupBox()
        Me.txtBNr = New System.Windows.Forms.TextBox()
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.lstMedArt = New System.Windows.Forms.ComboBox()
        Me.txtZudat = New System.Windows.Forms.TextBox()
        Me.lbbZudat = New System.Windows.Forms.Label()
        Me.lbbMedArt = New System.Windows.Forms.Label()
        Me.lbbInfo1 = New System.Windows.Forms.Label()
        Me.cmdSav = New System.Windows.Forms.Button()
        Me.frmVerlag = New System.Windows.Forms.GroupBox()
        Me.cmdVLW = New System.Windows.Forms.Button()
        Me.lstVerlag = New System.Windows.Forms.ComboBox()
        Me.txtEJahr = New System.Windows.Forms.TextBox()
        Me.txtAufl = New System.Windows.Forms.TextBox()
        Me.txtBeilag = New System.Windows.Forms.TextBox()
        Me.txtUmfang = New System.Windows.Forms.TextBox()
        Me.lbbEJahr = New System.Windows.Forms.Label()
        Me.lbbAufl = New System.Windows.Forms.Label()
        Me.lbbVerlag = New System.Windows.Forms.Label()
        Me.lbbBeilag = New System.Windows.Forms.Label()
        Me.lbbAnzahl = New System.Windows.Forms.Label()
        Me.frmTitel = New System.Windows.Forms.GroupBox()
        Me.cmdWRhe = New System.Windows.Forms.Button()
        Me.cmdAW2 = New System.Windows.Forms.Button()
        Me.cmdAW3 = New System.Windows.Forms.Button()
        Me.cmdAW1 = New System.Windows.Forms.Button()
        Me.cmdVA = New System.Windows.Forms.Button()
        Me.txtVerf = New System.Windows.Forms.TextBox()
        Me.txtPers3 = New System.Windows.Forms.TextBox()
        Me.txtPers2 = New System.Windows.Forms.TextBox()
        Me.txtPers1 = New System.Windows.Forms.TextBox()
        Me.lstAutor3 = New System.Windows.Forms.ComboBox()
        Me.lstAutor = New System.Windows.Forms.ComboBox()
        Me.lstAutor2 = New System.Windows.Forms.ComboBox()
        Me.txtReihe = New System.Windows.Forms.TextBox()
        Me.txtUReihe = New System.Windows.Forms.TextBox()
        Me.txtBand = New System.Windows.Forms.TextBox()
        Me.txtTitel2 = New System.Windows.Forms.TextBox()
        Me.txtTitel = New System.Windows.Forms.TextBox()
        Me.lbbVerfasser = New System.Windows.Forms.Label()
        Me.lbbPers = New System.Windows.Forms.Label()
        Me.lbbAutor3 = New System.Windows.Forms.Label()
        Me.lbbAutor = New System.Windows.Forms.Label()
        Me.lbbAutor2 = New System.Windows.Forms.Label()
        Me.lbbReihe = New System.Windows.Forms.Label()
        Me.lbbUReihe = New System.Windows.Forms.Label()
        Me.lbbBand = New System.Windows.Forms.Label()
        Me.lbbTitel2 = New System.Windows.Forms.Label()
        Me.lbbTitel = New System.Windows.Forms.Label()
        Me.txtWabu = New System.Windows.Forms.TextBox()
        Me.lbbRes = New System.Windows.Forms.Label()
        Me.lblRes = New System.Windows.Forms.Label()
        Me.lbbLeser = New System.Windows.Forms.Label()
        Me.lblLeser = New System.Windows.Forms.Label()
        Me.txtPlatz = New System.Windows.Forms.TextBox()
        Me.lbbWabu = New System.Windows.Forms.Label()
        Me.lbbPlatz = New System.Windows.Forms.Label()
        Me.chkInv = New System.Windows.Forms.CheckBox()
        Me.chkMark = New System.Windows.Forms.CheckBox()
        Me.cmdINet = New System.Windows.Forms.Button()
        Me.txtIsbn = New System.Windows.Forms.TextBox()
        Me.lstSys = New System.Windows.Forms.ComboBox()
        Me.lblEdat = New System.Windows.Forms.Label()
        Me.lbbEntlJ = New System.Windows.Forms.Label()
        Me.lblEntlJ = New System.Windows.Forms.Label()
        Me.lblEntlA = New System.Windows.Forms.Label()
        Me.lbbEntlA = New System.Windows.Forms.Label()
        Me.lbbEdat = New System.Windows.Forms.Label()
        Me.lbbIsbn = New System.Windows.Forms.Label()
        Me.lbbSys = New System.Windows.Forms.Label()
        Me.txtBem = New System.Windows.Forms.TextBox()
        Me.lbbBem = New System.Windows.Forms.Label()
        Me.lbbSchlW = New System.Windows.Forms.Label()
        Me.txtSchlW = New System.Windows.Forms.TextBox()
        Me.lbbAnot = New System.Windows.Forms.Label()
        Me.txtAnot = New System.Windows.Forms.TextBox()
        Me.cmdRetM = New System.Windows.Forms.Button()
        Me.frmInetWahl = New System.Windows.Forms.GroupBox()
        Me.rbtZACK = New System.Windows.Forms.RadioButton()
        Me.rbtOBW = New System.Windows.Forms.RadioButton()
        Me.cmdInetTest = New System.Windows.Forms.Button()
        Me.frmNummer.SuspendLayout()
        Me.frmVerlag.SuspendLayout()
        Me.frmTitel.SuspendLayout()
        Me.frmInetWahl.SuspendLayout()
        Me.SuspendLayout()
        '
        'frmNummer
        '
        Me.frmNummer.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.frmNummer.CausesValidation = False
        Me.frmNummer.Controls.Add(Me.txtBNr)
        Me.frmNummer.Controls.Add(Me.cmdLast)
        Me.frmNummer.Controls.Add(Me.cmdNext)
        Me.frmNummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmNummer.ForeColor = System.Drawing.Color.Black
        Me.frmNummer.Location = New System.Drawing.Point(12, 12)
        Me.frmNummer.Name = "frmNummer"
        Me.frmNummer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmNummer.Size = New System.Drawing.Size(406, 53)
        Me.frmNummer.TabIndex = 1
        Me.frmNummer.TabStop = False
        Me.frmNummer.Text = " Mediennummer "
        '
        'txtBNr
        '
        Me.txtBNr.AcceptsReturn = True
        Me.txtBNr.BackColor = System.Drawing.Color.Yellow
        Me.txtBNr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBNr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBNr.ForeColor = System.Drawing.Color.Black
        Me.txtBNr.Location = New System.Drawing.Point(11, 19)
        Me.txtBNr.MaxLength = 20
        Me.txtBNr.Name = "txtBNr"
        Me.txtBNr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBNr.Size = New System.Drawing.Size(77, 21)
        Me.txtBNr.TabIndex = 0
        Me.txtBNr.Text = "9.999.999"
        Me.txtBNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdLast
        '
        Me.cmdLast.BackColor = System.Drawing.SystemColors.Control
        Me.cmdLast.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLast.ForeColor = System.Drawing.Color.Black
        Me.cmdLast.Location = New System.Drawing.Point(246, 16)
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLast.Size = New System.Drawing.Size(141, 26)
        Me.cmdLast.TabIndex = 2
        Me.cmdLast.Text = "Nummer hinten anfügen"
        Me.cmdLast.UseVisualStyleBackColor = False
        '
        'cmdNext
        '
        Me.cmdNext.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNext.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext.ForeColor = System.Drawing.Color.Black
        Me.cmdNext.Location = New System.Drawing.Point(98, 16)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNext.Size = New System.Drawing.Size(141, 26)
        Me.cmdNext.TabIndex = 1
        Me.cmdNext.Text = "nächste freie Nummer"
        Me.cmdNext.UseVisualStyleBackColor = False
        '
        'lstMedArt
        '
        Me.lstMedArt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.lstMedArt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.lstMedArt.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.lstMedArt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstMedArt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMedArt.ForeColor = System.Drawing.Color.Black
        Me.lstMedArt.FormattingEnabled = True
        Me.lstMedArt.Location = New System.Drawing.Point(435, 30)
        Me.lstMedArt.Name = "lstMedArt"
        Me.lstMedArt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstMedArt.Size = New System.Drawing.Size(97, 23)
        Me.lstMedArt.TabIndex = 2
        Me.lstMedArt.Text = "lstMedArt"
        '
        'txtZudat
        '
        Me.txtZudat.AcceptsReturn = True
        Me.txtZudat.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtZudat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtZudat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtZudat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZudat.ForeColor = System.Drawing.Color.Black
        Me.txtZudat.Location = New System.Drawing.Point(548, 31)
        Me.txtZudat.MaxLength = 12
        Me.txtZudat.Name = "txtZudat"
        Me.txtZudat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtZudat.Size = New System.Drawing.Size(89, 21)
        Me.txtZudat.TabIndex = 16
        Me.txtZudat.Text = "11.12.2006"
        Me.txtZudat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbZudat
        '
        Me.lbbZudat.AutoSize = True
        Me.lbbZudat.BackColor = System.Drawing.Color.Transparent
        Me.lbbZudat.CausesValidation = False
        Me.lbbZudat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbZudat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbZudat.ForeColor = System.Drawing.Color.Black
        Me.lbbZudat.Location = New System.Drawing.Point(548, 15)
        Me.lbbZudat.Name = "lbbZudat"
        Me.lbbZudat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbZudat.Size = New System.Drawing.Size(44, 15)
        Me.lbbZudat.TabIndex = 23
        Me.lbbZudat.Text = "Ankauf"
        '
        'lbbMedArt
        '
        Me.lbbMedArt.AutoSize = True
        Me.lbbMedArt.BackColor = System.Drawing.Color.Transparent
        Me.lbbMedArt.CausesValidation = False
        Me.lbbMedArt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbMedArt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbMedArt.ForeColor = System.Drawing.Color.Black
        Me.lbbMedArt.Location = New System.Drawing.Point(435, 15)
        Me.lbbMedArt.Name = "lbbMedArt"
        Me.lbbMedArt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbMedArt.Size = New System.Drawing.Size(72, 15)
        Me.lbbMedArt.TabIndex = 22
        Me.lbbMedArt.Text = "Medienart"
        '
        'lbbInfo1
        '
        Me.lbbInfo1.BackColor = System.Drawing.Color.Transparent
        Me.lbbInfo1.CausesValidation = False
        Me.lbbInfo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbInfo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbInfo1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbbInfo1.Location = New System.Drawing.Point(672, 70)
        Me.lbbInfo1.Name = "lbbInfo1"
        Me.lbbInfo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbInfo1.Size = New System.Drawing.Size(138, 36)
        Me.lbbInfo1.TabIndex = 28
        Me.lbbInfo1.Text = "Pflichtfelder sind fett gekennzeichnet"
        '
        'cmdSav
        '
        Me.cmdSav.BackColor = System.Drawing.Color.Silver
        Me.cmdSav.CausesValidation = False
        Me.cmdSav.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSav.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSav.ForeColor = System.Drawing.Color.Black
        Me.cmdSav.Location = New System.Drawing.Point(733, 488)
        Me.cmdSav.Name = "cmdSav"
        Me.cmdSav.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSav.Size = New System.Drawing.Size(83, 33)
        Me.cmdSav.TabIndex = 13
        Me.cmdSav.Text = "Speichern"
        Me.cmdSav.UseVisualStyleBackColor = False
        '
        'frmVerlag
        '
        Me.frmVerlag.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.frmVerlag.CausesValidation = False
        Me.frmVerlag.Controls.Add(Me.cmdVLW)
        Me.frmVerlag.Controls.Add(Me.lstVerlag)
        Me.frmVerlag.Controls.Add(Me.txtEJahr)
        Me.frmVerlag.Controls.Add(Me.txtAufl)
        Me.frmVerlag.Controls.Add(Me.txtBeilag)
        Me.frmVerlag.Controls.Add(Me.txtUmfang)
        Me.frmVerlag.Controls.Add(Me.lbbEJahr)
        Me.frmVerlag.Controls.Add(Me.lbbAufl)
        Me.frmVerlag.Controls.Add(Me.lbbVerlag)
        Me.frmVerlag.Controls.Add(Me.lbbBeilag)
        Me.frmVerlag.Controls.Add(Me.lbbAnzahl)
        Me.frmVerlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmVerlag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmVerlag.Location = New System.Drawing.Point(12, 343)
        Me.frmVerlag.Name = "frmVerlag"
        Me.frmVerlag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmVerlag.Size = New System.Drawing.Size(705, 97)
        Me.frmVerlag.TabIndex = 9
        Me.frmVerlag.TabStop = False
        '
        'cmdVLW
        '
        Me.cmdVLW.BackColor = System.Drawing.SystemColors.Control
        Me.cmdVLW.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdVLW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVLW.ForeColor = System.Drawing.Color.Black
        Me.cmdVLW.Location = New System.Drawing.Point(667, 25)
        Me.cmdVLW.Name = "cmdVLW"
        Me.cmdVLW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdVLW.Size = New System.Drawing.Size(29, 21)
        Me.cmdVLW.TabIndex = 13
        Me.cmdVLW.Text = "W"
        Me.cmdVLW.UseVisualStyleBackColor = False
        '
        'lstVerlag
        '
        Me.lstVerlag.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.lstVerlag.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.lstVerlag.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.lstVerlag.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstVerlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstVerlag.ForeColor = System.Drawing.Color.Black
        Me.lstVerlag.FormattingEnabled = True
        Me.lstVerlag.Location = New System.Drawing.Point(356, 24)
        Me.lstVerlag.Name = "lstVerlag"
        Me.lstVerlag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstVerlag.Size = New System.Drawing.Size(305, 23)
        Me.lstVerlag.TabIndex = 12
        Me.lstVerlag.Text = "Verlag"
        '
        'txtEJahr
        '
        Me.txtEJahr.AcceptsReturn = True
        Me.txtEJahr.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtEJahr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEJahr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEJahr.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEJahr.ForeColor = System.Drawing.Color.Black
        Me.txtEJahr.Location = New System.Drawing.Point(633, 64)
        Me.txtEJahr.MaxLength = 4
        Me.txtEJahr.Name = "txtEJahr"
        Me.txtEJahr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEJahr.Size = New System.Drawing.Size(61, 22)
        Me.txtEJahr.TabIndex = 5
        Me.txtEJahr.Text = "2004"
        Me.txtEJahr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAufl
        '
        Me.txtAufl.AcceptsReturn = True
        Me.txtAufl.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtAufl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAufl.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAufl.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAufl.ForeColor = System.Drawing.Color.Black
        Me.txtAufl.Location = New System.Drawing.Point(572, 64)
        Me.txtAufl.MaxLength = 20
        Me.txtAufl.Name = "txtAufl"
        Me.txtAufl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAufl.Size = New System.Drawing.Size(53, 22)
        Me.txtAufl.TabIndex = 4
        Me.txtAufl.Text = "1"
        Me.txtAufl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBeilag
        '
        Me.txtBeilag.AcceptsReturn = True
        Me.txtBeilag.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBeilag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBeilag.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBeilag.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBeilag.ForeColor = System.Drawing.Color.Black
        Me.txtBeilag.Location = New System.Drawing.Point(8, 64)
        Me.txtBeilag.MaxLength = 0
        Me.txtBeilag.Name = "txtBeilag"
        Me.txtBeilag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBeilag.Size = New System.Drawing.Size(553, 22)
        Me.txtBeilag.TabIndex = 3
        Me.txtBeilag.Text = "CD-ROM : Access 2003 -Das Handbuch"
        '
        'txtUmfang
        '
        Me.txtUmfang.AcceptsReturn = True
        Me.txtUmfang.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtUmfang.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUmfang.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUmfang.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUmfang.ForeColor = System.Drawing.Color.Black
        Me.txtUmfang.Location = New System.Drawing.Point(8, 24)
        Me.txtUmfang.MaxLength = 40
        Me.txtUmfang.Name = "txtUmfang"
        Me.txtUmfang.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUmfang.Size = New System.Drawing.Size(337, 22)
        Me.txtUmfang.TabIndex = 0
        Me.txtUmfang.Text = "823 S"
        '
        'lbbEJahr
        '
        Me.lbbEJahr.AutoSize = True
        Me.lbbEJahr.BackColor = System.Drawing.Color.Transparent
        Me.lbbEJahr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbEJahr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbEJahr.ForeColor = System.Drawing.Color.Black
        Me.lbbEJahr.Location = New System.Drawing.Point(629, 48)
        Me.lbbEJahr.Name = "lbbEJahr"
        Me.lbbEJahr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbEJahr.Size = New System.Drawing.Size(68, 15)
        Me.lbbEJahr.TabIndex = 11
        Me.lbbEJahr.Text = "Ersch. Jahr"
        '
        'lbbAufl
        '
        Me.lbbAufl.AutoSize = True
        Me.lbbAufl.BackColor = System.Drawing.Color.Transparent
        Me.lbbAufl.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAufl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAufl.ForeColor = System.Drawing.Color.Black
        Me.lbbAufl.Location = New System.Drawing.Point(574, 48)
        Me.lbbAufl.Name = "lbbAufl"
        Me.lbbAufl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAufl.Size = New System.Drawing.Size(48, 15)
        Me.lbbAufl.TabIndex = 10
        Me.lbbAufl.Text = "Auflage"
        '
        'lbbVerlag
        '
        Me.lbbVerlag.AutoSize = True
        Me.lbbVerlag.BackColor = System.Drawing.Color.Transparent
        Me.lbbVerlag.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbVerlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbVerlag.ForeColor = System.Drawing.Color.Black
        Me.lbbVerlag.Location = New System.Drawing.Point(356, 8)
        Me.lbbVerlag.Name = "lbbVerlag"
        Me.lbbVerlag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbVerlag.Size = New System.Drawing.Size(257, 15)
        Me.lbbVerlag.TabIndex = 7
        Me.lbbVerlag.Text = "Verlag; Verlagsort (getrennt durch Strichpunkt)"
        '
        'lbbBeilag
        '
        Me.lbbBeilag.AutoSize = True
        Me.lbbBeilag.BackColor = System.Drawing.Color.Transparent
        Me.lbbBeilag.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbBeilag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbBeilag.ForeColor = System.Drawing.Color.Black
        Me.lbbBeilag.Location = New System.Drawing.Point(8, 48)
        Me.lbbBeilag.Name = "lbbBeilag"
        Me.lbbBeilag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbBeilag.Size = New System.Drawing.Size(56, 15)
        Me.lbbBeilag.TabIndex = 9
        Me.lbbBeilag.Text = "Beilagen"
        '
        'lbbAnzahl
        '
        Me.lbbAnzahl.AutoSize = True
        Me.lbbAnzahl.BackColor = System.Drawing.Color.Transparent
        Me.lbbAnzahl.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAnzahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAnzahl.ForeColor = System.Drawing.Color.Black
        Me.lbbAnzahl.Location = New System.Drawing.Point(8, 8)
        Me.lbbAnzahl.Name = "lbbAnzahl"
        Me.lbbAnzahl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAnzahl.Size = New System.Drawing.Size(178, 15)
        Me.lbbAnzahl.TabIndex = 6
        Me.lbbAnzahl.Text = "Umfang / Anzahl der CD (ROM)"
        '
        'frmTitel
        '
        Me.frmTitel.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.frmTitel.CausesValidation = False
        Me.frmTitel.Controls.Add(Me.cmdWRhe)
        Me.frmTitel.Controls.Add(Me.cmdAW2)
        Me.frmTitel.Controls.Add(Me.cmdAW3)
        Me.frmTitel.Controls.Add(Me.cmdAW1)
        Me.frmTitel.Controls.Add(Me.cmdVA)
        Me.frmTitel.Controls.Add(Me.txtVerf)
        Me.frmTitel.Controls.Add(Me.txtPers3)
        Me.frmTitel.Controls.Add(Me.txtPers2)
        Me.frmTitel.Controls.Add(Me.txtPers1)
        Me.frmTitel.Controls.Add(Me.lstAutor3)
        Me.frmTitel.Controls.Add(Me.lstAutor)
        Me.frmTitel.Controls.Add(Me.lstAutor2)
        Me.frmTitel.Controls.Add(Me.txtReihe)
        Me.frmTitel.Controls.Add(Me.txtUReihe)
        Me.frmTitel.Controls.Add(Me.txtBand)
        Me.frmTitel.Controls.Add(Me.txtTitel2)
        Me.frmTitel.Controls.Add(Me.txtTitel)
        Me.frmTitel.Controls.Add(Me.lbbVerfasser)
        Me.frmTitel.Controls.Add(Me.lbbPers)
        Me.frmTitel.Controls.Add(Me.lbbAutor3)
        Me.frmTitel.Controls.Add(Me.lbbAutor)
        Me.frmTitel.Controls.Add(Me.lbbAutor2)
        Me.frmTitel.Controls.Add(Me.lbbReihe)
        Me.frmTitel.Controls.Add(Me.lbbUReihe)
        Me.frmTitel.Controls.Add(Me.lbbBand)
        Me.frmTitel.Controls.Add(Me.lbbTitel2)
        Me.frmTitel.Controls.Add(Me.lbbTitel)
        Me.frmTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmTitel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmTitel.Location = New System.Drawing.Point(12, 112)
        Me.frmTitel.Name = "frmTitel"
        Me.frmTitel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmTitel.Size = New System.Drawing.Size(705, 225)
        Me.frmTitel.TabIndex = 8
        Me.frmTitel.TabStop = False
        '
        'cmdWRhe
        '
        Me.cmdWRhe.BackColor = System.Drawing.SystemColors.Control
        Me.cmdWRhe.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWRhe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWRhe.ForeColor = System.Drawing.Color.Black
        Me.cmdWRhe.Location = New System.Drawing.Point(316, 63)
        Me.cmdWRhe.Name = "cmdWRhe"
        Me.cmdWRhe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWRhe.Size = New System.Drawing.Size(29, 21)
        Me.cmdWRhe.TabIndex = 26
        Me.cmdWRhe.Text = "W"
        Me.cmdWRhe.UseVisualStyleBackColor = False
        '
        'cmdAW2
        '
        Me.cmdAW2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAW2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAW2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAW2.ForeColor = System.Drawing.Color.Black
        Me.cmdAW2.Location = New System.Drawing.Point(435, 104)
        Me.cmdAW2.Name = "cmdAW2"
        Me.cmdAW2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAW2.Size = New System.Drawing.Size(29, 21)
        Me.cmdAW2.TabIndex = 8
        Me.cmdAW2.Text = "W"
        Me.cmdAW2.UseVisualStyleBackColor = False
        '
        'cmdAW3
        '
        Me.cmdAW3.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAW3.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAW3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAW3.ForeColor = System.Drawing.Color.Black
        Me.cmdAW3.Location = New System.Drawing.Point(667, 104)
        Me.cmdAW3.Name = "cmdAW3"
        Me.cmdAW3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAW3.Size = New System.Drawing.Size(29, 21)
        Me.cmdAW3.TabIndex = 10
        Me.cmdAW3.Text = "W"
        Me.cmdAW3.UseVisualStyleBackColor = False
        '
        'cmdAW1
        '
        Me.cmdAW1.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAW1.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAW1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAW1.ForeColor = System.Drawing.Color.Black
        Me.cmdAW1.Location = New System.Drawing.Point(203, 104)
        Me.cmdAW1.Name = "cmdAW1"
        Me.cmdAW1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAW1.Size = New System.Drawing.Size(29, 21)
        Me.cmdAW1.TabIndex = 6
        Me.cmdAW1.Text = "W"
        Me.cmdAW1.UseVisualStyleBackColor = False
        '
        'cmdVA
        '
        Me.cmdVA.BackColor = System.Drawing.SystemColors.Control
        Me.cmdVA.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdVA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdVA.ForeColor = System.Drawing.Color.Black
        Me.cmdVA.Location = New System.Drawing.Point(668, 192)
        Me.cmdVA.Name = "cmdVA"
        Me.cmdVA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdVA.Size = New System.Drawing.Size(29, 21)
        Me.cmdVA.TabIndex = 15
        Me.cmdVA.Text = "V"
        Me.cmdVA.UseVisualStyleBackColor = False
        '
        'txtVerf
        '
        Me.txtVerf.AcceptsReturn = True
        Me.txtVerf.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtVerf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVerf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVerf.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVerf.ForeColor = System.Drawing.Color.Black
        Me.txtVerf.Location = New System.Drawing.Point(8, 192)
        Me.txtVerf.MaxLength = 0
        Me.txtVerf.Name = "txtVerf"
        Me.txtVerf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVerf.Size = New System.Drawing.Size(653, 22)
        Me.txtVerf.TabIndex = 14
        Me.txtVerf.Text = "Max Berger, Anna Keller, JonasWolf, Paul Huber, Lena Maier, Otto " &
    "Brandt"
        '
        'txtPers3
        '
        Me.txtPers3.AcceptsReturn = True
        Me.txtPers3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPers3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPers3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPers3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPers3.ForeColor = System.Drawing.Color.Black
        Me.txtPers3.Location = New System.Drawing.Point(472, 148)
        Me.txtPers3.MaxLength = 40
        Me.txtPers3.Name = "txtPers3"
        Me.txtPers3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPers3.Size = New System.Drawing.Size(225, 22)
        Me.txtPers3.TabIndex = 13
        Me.txtPers3.Text = "Brandt Otto"
        '
        'txtPers2
        '
        Me.txtPers2.AcceptsReturn = True
        Me.txtPers2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPers2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPers2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPers2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPers2.ForeColor = System.Drawing.Color.Black
        Me.txtPers2.Location = New System.Drawing.Point(240, 148)
        Me.txtPers2.MaxLength = 40
        Me.txtPers2.Name = "txtPers2"
        Me.txtPers2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPers2.Size = New System.Drawing.Size(225, 22)
        Me.txtPers2.TabIndex = 12
        Me.txtPers2.Text = "Maier Lena"
        '
        'txtPers1
        '
        Me.txtPers1.AcceptsReturn = True
        Me.txtPers1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtPers1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPers1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPers1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPers1.ForeColor = System.Drawing.Color.Black
        Me.txtPers1.Location = New System.Drawing.Point(8, 148)
        Me.txtPers1.MaxLength = 40
        Me.txtPers1.Name = "txtPers1"
        Me.txtPers1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPers1.Size = New System.Drawing.Size(225, 22)
        Me.txtPers1.TabIndex = 11
        Me.txtPers1.Text = "Huber Paul"
        '
        'lstAutor3
        '
        Me.lstAutor3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.lstAutor3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.lstAutor3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lstAutor3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstAutor3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstAutor3.ForeColor = System.Drawing.Color.Black
        Me.lstAutor3.Location = New System.Drawing.Point(472, 104)
        Me.lstAutor3.Name = "lstAutor3"
        Me.lstAutor3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstAutor3.Size = New System.Drawing.Size(193, 22)
        Me.lstAutor3.TabIndex = 9
        Me.lstAutor3.Text = "Wolf Jonas"
        '
        'lstAutor
        '
        Me.lstAutor.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.lstAutor.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.lstAutor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lstAutor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstAutor.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstAutor.ForeColor = System.Drawing.Color.Black
        Me.lstAutor.FormattingEnabled = True
        Me.lstAutor.Location = New System.Drawing.Point(8, 104)
        Me.lstAutor.Name = "lstAutor"
        Me.lstAutor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstAutor.Size = New System.Drawing.Size(193, 22)
        Me.lstAutor.TabIndex = 5
        Me.lstAutor.Text = "Berger Max"
        '
        'lstAutor2
        '
        Me.lstAutor2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.lstAutor2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.lstAutor2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lstAutor2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstAutor2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstAutor2.ForeColor = System.Drawing.Color.Black
        Me.lstAutor2.Location = New System.Drawing.Point(240, 104)
        Me.lstAutor2.Name = "lstAutor2"
        Me.lstAutor2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstAutor2.Size = New System.Drawing.Size(193, 22)
        Me.lstAutor2.TabIndex = 7
        Me.lstAutor2.Text = "Keller Anna"
        '
        'txtReihe
        '
        Me.txtReihe.AcceptsReturn = True
        Me.txtReihe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtReihe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtReihe.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtReihe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtReihe.ForeColor = System.Drawing.Color.Black
        Me.txtReihe.Location = New System.Drawing.Point(8, 64)
        Me.txtReihe.MaxLength = 50
        Me.txtReihe.Name = "txtReihe"
        Me.txtReihe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtReihe.Size = New System.Drawing.Size(302, 22)
        Me.txtReihe.TabIndex = 2
        Me.txtReihe.Text = "Microsoft Access 2003 - Das Handbuch"
        '
        'txtUReihe
        '
        Me.txtUReihe.AcceptsReturn = True
        Me.txtUReihe.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtUReihe.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtUReihe.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtUReihe.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUReihe.ForeColor = System.Drawing.Color.Black
        Me.txtUReihe.Location = New System.Drawing.Point(467, 64)
        Me.txtUReihe.MaxLength = 50
        Me.txtUReihe.Name = "txtUReihe"
        Me.txtUReihe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtUReihe.Size = New System.Drawing.Size(230, 22)
        Me.txtUReihe.TabIndex = 4
        Me.txtUReihe.Text = "Insiderwissen - praxisnah, kompetent"
        '
        'txtBand
        '
        Me.txtBand.AcceptsReturn = True
        Me.txtBand.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBand.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBand.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBand.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBand.ForeColor = System.Drawing.Color.Black
        Me.txtBand.Location = New System.Drawing.Point(356, 64)
        Me.txtBand.MaxLength = 10
        Me.txtBand.Name = "txtBand"
        Me.txtBand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBand.Size = New System.Drawing.Size(102, 22)
        Me.txtBand.TabIndex = 3
        Me.txtBand.Text = "123"
        Me.txtBand.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTitel2
        '
        Me.txtTitel2.AcceptsReturn = True
        Me.txtTitel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtTitel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTitel2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTitel2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitel2.ForeColor = System.Drawing.Color.Black
        Me.txtTitel2.Location = New System.Drawing.Point(356, 24)
        Me.txtTitel2.MaxLength = 80
        Me.txtTitel2.Name = "txtTitel2"
        Me.txtTitel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTitel2.Size = New System.Drawing.Size(341, 22)
        Me.txtTitel2.TabIndex = 1
        Me.txtTitel2.Text = "Das Handbuch für Programmierer"
        '
        'txtTitel
        '
        Me.txtTitel.AcceptsReturn = True
        Me.txtTitel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtTitel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTitel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTitel.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitel.ForeColor = System.Drawing.Color.Black
        Me.txtTitel.Location = New System.Drawing.Point(8, 24)
        Me.txtTitel.MaxLength = 80
        Me.txtTitel.Name = "txtTitel"
        Me.txtTitel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTitel.Size = New System.Drawing.Size(337, 22)
        Me.txtTitel.TabIndex = 0
        Me.txtTitel.Text = "Access 2003"
        '
        'lbbVerfasser
        '
        Me.lbbVerfasser.AutoSize = True
        Me.lbbVerfasser.BackColor = System.Drawing.Color.Transparent
        Me.lbbVerfasser.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbVerfasser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbVerfasser.ForeColor = System.Drawing.Color.Black
        Me.lbbVerfasser.Location = New System.Drawing.Point(8, 176)
        Me.lbbVerfasser.Name = "lbbVerfasser"
        Me.lbbVerfasser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbVerfasser.Size = New System.Drawing.Size(100, 15)
        Me.lbbVerfasser.TabIndex = 25
        Me.lbbVerfasser.Text = "Verfasserangabe"
        '
        'lbbPers
        '
        Me.lbbPers.AutoSize = True
        Me.lbbPers.BackColor = System.Drawing.Color.Transparent
        Me.lbbPers.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbPers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbPers.ForeColor = System.Drawing.Color.Black
        Me.lbbPers.Location = New System.Drawing.Point(8, 132)
        Me.lbbPers.Name = "lbbPers"
        Me.lbbPers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbPers.Size = New System.Drawing.Size(344, 15)
        Me.lbbPers.TabIndex = 24
        Me.lbbPers.Text = "Beteiligte Personen (Herausgebr, Illustratoren, Übersetzer, ... )"
        '
        'lbbAutor3
        '
        Me.lbbAutor3.AutoSize = True
        Me.lbbAutor3.BackColor = System.Drawing.Color.Transparent
        Me.lbbAutor3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAutor3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAutor3.ForeColor = System.Drawing.Color.Black
        Me.lbbAutor3.Location = New System.Drawing.Point(472, 88)
        Me.lbbAutor3.Name = "lbbAutor3"
        Me.lbbAutor3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAutor3.Size = New System.Drawing.Size(110, 15)
        Me.lbbAutor3.TabIndex = 23
        Me.lbbAutor3.Text = "Autor, Verfasser (3)"
        '
        'lbbAutor
        '
        Me.lbbAutor.AutoSize = True
        Me.lbbAutor.BackColor = System.Drawing.Color.Transparent
        Me.lbbAutor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAutor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAutor.ForeColor = System.Drawing.Color.Black
        Me.lbbAutor.Location = New System.Drawing.Point(8, 88)
        Me.lbbAutor.Name = "lbbAutor"
        Me.lbbAutor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAutor.Size = New System.Drawing.Size(113, 15)
        Me.lbbAutor.TabIndex = 21
        Me.lbbAutor.Text = "Autor / Verfasser (1)"
        '
        'lbbAutor2
        '
        Me.lbbAutor2.AutoSize = True
        Me.lbbAutor2.BackColor = System.Drawing.Color.Transparent
        Me.lbbAutor2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAutor2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAutor2.ForeColor = System.Drawing.Color.Black
        Me.lbbAutor2.Location = New System.Drawing.Point(240, 88)
        Me.lbbAutor2.Name = "lbbAutor2"
        Me.lbbAutor2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAutor2.Size = New System.Drawing.Size(110, 15)
        Me.lbbAutor2.TabIndex = 22
        Me.lbbAutor2.Text = "Autor, Verfasser (2)"
        '
        'lbbReihe
        '
        Me.lbbReihe.AutoSize = True
        Me.lbbReihe.BackColor = System.Drawing.Color.Transparent
        Me.lbbReihe.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbReihe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbReihe.ForeColor = System.Drawing.Color.Black
        Me.lbbReihe.Location = New System.Drawing.Point(8, 48)
        Me.lbbReihe.Name = "lbbReihe"
        Me.lbbReihe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbReihe.Size = New System.Drawing.Size(111, 15)
        Me.lbbReihe.TabIndex = 18
        Me.lbbReihe.Text = "Reihe / Gesamttitel"
        '
        'lbbUReihe
        '
        Me.lbbUReihe.AutoSize = True
        Me.lbbUReihe.BackColor = System.Drawing.Color.Transparent
        Me.lbbUReihe.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbUReihe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbUReihe.ForeColor = System.Drawing.Color.Black
        Me.lbbUReihe.Location = New System.Drawing.Point(464, 48)
        Me.lbbUReihe.Name = "lbbUReihe"
        Me.lbbUReihe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbUReihe.Size = New System.Drawing.Size(65, 15)
        Me.lbbUReihe.TabIndex = 20
        Me.lbbUReihe.Text = "Unterreihe"
        '
        'lbbBand
        '
        Me.lbbBand.AutoSize = True
        Me.lbbBand.BackColor = System.Drawing.Color.Transparent
        Me.lbbBand.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbBand.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbBand.ForeColor = System.Drawing.Color.Black
        Me.lbbBand.Location = New System.Drawing.Point(356, 48)
        Me.lbbBand.Name = "lbbBand"
        Me.lbbBand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbBand.Size = New System.Drawing.Size(96, 15)
        Me.lbbBand.TabIndex = 19
        Me.lbbBand.Text = "Nummer (Band)"
        '
        'lbbTitel2
        '
        Me.lbbTitel2.AutoSize = True
        Me.lbbTitel2.BackColor = System.Drawing.Color.Transparent
        Me.lbbTitel2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbTitel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbTitel2.ForeColor = System.Drawing.Color.Black
        Me.lbbTitel2.Location = New System.Drawing.Point(356, 8)
        Me.lbbTitel2.Name = "lbbTitel2"
        Me.lbbTitel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbTitel2.Size = New System.Drawing.Size(123, 15)
        Me.lbbTitel2.TabIndex = 17
        Me.lbbTitel2.Text = "Untertitel / Titelzusatz"
        '
        'lbbTitel
        '
        Me.lbbTitel.AutoSize = True
        Me.lbbTitel.BackColor = System.Drawing.Color.Transparent
        Me.lbbTitel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbTitel.ForeColor = System.Drawing.Color.Black
        Me.lbbTitel.Location = New System.Drawing.Point(8, 8)
        Me.lbbTitel.Name = "lbbTitel"
        Me.lbbTitel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbTitel.Size = New System.Drawing.Size(35, 15)
        Me.lbbTitel.TabIndex = 16
        Me.lbbTitel.Text = "Titel"
        '
        'txtWabu
        '
        Me.txtWabu.AcceptsReturn = True
        Me.txtWabu.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtWabu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWabu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWabu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWabu.ForeColor = System.Drawing.Color.Black
        Me.txtWabu.Location = New System.Drawing.Point(548, 84)
        Me.txtWabu.MaxLength = 30
        Me.txtWabu.Name = "txtWabu"
        Me.txtWabu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWabu.Size = New System.Drawing.Size(89, 21)
        Me.txtWabu.TabIndex = 7
        Me.txtWabu.Text = "WABU -MPS"
        Me.txtWabu.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbRes
        '
        Me.lbbRes.AutoSize = True
        Me.lbbRes.BackColor = System.Drawing.Color.Transparent
        Me.lbbRes.CausesValidation = False
        Me.lbbRes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbRes.ForeColor = System.Drawing.Color.Black
        Me.lbbRes.Location = New System.Drawing.Point(737, 15)
        Me.lbbRes.Name = "lbbRes"
        Me.lbbRes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbRes.Size = New System.Drawing.Size(79, 15)
        Me.lbbRes.TabIndex = 25
        Me.lbbRes.Text = "Reserviert für"
        Me.lbbRes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRes
        '
        Me.lblRes.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblRes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRes.CausesValidation = False
        Me.lblRes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRes.ForeColor = System.Drawing.Color.Black
        Me.lblRes.Location = New System.Drawing.Point(756, 32)
        Me.lblRes.Name = "lblRes"
        Me.lblRes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRes.Size = New System.Drawing.Size(41, 19)
        Me.lblRes.TabIndex = 18
        Me.lblRes.Text = "999"
        Me.lblRes.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbbLeser
        '
        Me.lbbLeser.AutoSize = True
        Me.lbbLeser.BackColor = System.Drawing.Color.Transparent
        Me.lbbLeser.CausesValidation = False
        Me.lbbLeser.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbLeser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbLeser.ForeColor = System.Drawing.Color.Black
        Me.lbbLeser.Location = New System.Drawing.Point(654, 15)
        Me.lbbLeser.Name = "lbbLeser"
        Me.lbbLeser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbLeser.Size = New System.Drawing.Size(74, 15)
        Me.lbbLeser.TabIndex = 24
        Me.lbbLeser.Text = "Entlehnt von"
        Me.lbbLeser.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblLeser
        '
        Me.lblLeser.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblLeser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLeser.CausesValidation = False
        Me.lblLeser.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLeser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeser.ForeColor = System.Drawing.Color.Black
        Me.lblLeser.Location = New System.Drawing.Point(670, 32)
        Me.lblLeser.Name = "lblLeser"
        Me.lblLeser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLeser.Size = New System.Drawing.Size(42, 19)
        Me.lblLeser.TabIndex = 17
        Me.lblLeser.Text = "888"
        Me.lblLeser.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txtPlatz
        '
        Me.txtPlatz.AcceptsReturn = True
        Me.txtPlatz.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtPlatz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPlatz.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPlatz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlatz.ForeColor = System.Drawing.Color.Black
        Me.txtPlatz.Location = New System.Drawing.Point(435, 83)
        Me.txtPlatz.MaxLength = 12
        Me.txtPlatz.Name = "txtPlatz"
        Me.txtPlatz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPlatz.Size = New System.Drawing.Size(97, 21)
        Me.txtPlatz.TabIndex = 6
        Me.txtPlatz.Text = "D11"
        Me.txtPlatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbWabu
        '
        Me.lbbWabu.AutoSize = True
        Me.lbbWabu.BackColor = System.Drawing.Color.Transparent
        Me.lbbWabu.CausesValidation = False
        Me.lbbWabu.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbWabu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbWabu.ForeColor = System.Drawing.Color.Black
        Me.lbbWabu.Location = New System.Drawing.Point(548, 69)
        Me.lbbWabu.Name = "lbbWabu"
        Me.lbbWabu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbWabu.Size = New System.Drawing.Size(81, 15)
        Me.lbbWabu.TabIndex = 27
        Me.lbbWabu.Text = "Erg. Bücherei"
        '
        'lbbPlatz
        '
        Me.lbbPlatz.AutoSize = True
        Me.lbbPlatz.BackColor = System.Drawing.Color.Transparent
        Me.lbbPlatz.CausesValidation = False
        Me.lbbPlatz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbPlatz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbPlatz.ForeColor = System.Drawing.Color.Black
        Me.lbbPlatz.Location = New System.Drawing.Point(435, 68)
        Me.lbbPlatz.Name = "lbbPlatz"
        Me.lbbPlatz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbPlatz.Size = New System.Drawing.Size(89, 15)
        Me.lbbPlatz.TabIndex = 26
        Me.lbbPlatz.Text = "Standort / Platz"
        '
        'chkInv
        '
        Me.chkInv.AutoSize = True
        Me.chkInv.BackColor = System.Drawing.Color.Transparent
        Me.chkInv.CausesValidation = False
        Me.chkInv.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkInv.Checked = True
        Me.chkInv.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInv.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkInv.Enabled = False
        Me.chkInv.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkInv.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInv.ForeColor = System.Drawing.Color.Black
        Me.chkInv.Location = New System.Drawing.Point(744, 396)
        Me.chkInv.Name = "chkInv"
        Me.chkInv.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.chkInv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkInv.Size = New System.Drawing.Size(54, 33)
        Me.chkInv.TabIndex = 15
        Me.chkInv.Text = "Inventur"
        Me.chkInv.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkInv.UseVisualStyleBackColor = False
        '
        'chkMark
        '
        Me.chkMark.AutoSize = True
        Me.chkMark.BackColor = System.Drawing.Color.Transparent
        Me.chkMark.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.chkMark.CausesValidation = False
        Me.chkMark.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkMark.Checked = True
        Me.chkMark.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMark.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMark.Enabled = False
        Me.chkMark.FlatAppearance.CheckedBackColor = System.Drawing.Color.Lime
        Me.chkMark.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkMark.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMark.ForeColor = System.Drawing.Color.Black
        Me.chkMark.Location = New System.Drawing.Point(734, 357)
        Me.chkMark.Name = "chkMark"
        Me.chkMark.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.chkMark.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMark.Size = New System.Drawing.Size(74, 33)
        Me.chkMark.TabIndex = 14
        Me.chkMark.Text = "Markierung"
        Me.chkMark.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkMark.UseVisualStyleBackColor = False
        Me.chkMark.Visible = False
        '
        'cmdINet
        '
        Me.cmdINet.BackColor = System.Drawing.SystemColors.Control
        Me.cmdINet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdINet.Enabled = False
        Me.cmdINet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdINet.ForeColor = System.Drawing.Color.Black
        Me.cmdINet.Location = New System.Drawing.Point(134, 81)
        Me.cmdINet.Name = "cmdINet"
        Me.cmdINet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdINet.Size = New System.Drawing.Size(65, 27)
        Me.cmdINet.TabIndex = 4
        Me.cmdINet.Text = "Internet"
        Me.cmdINet.UseVisualStyleBackColor = False
        '
        'txtIsbn
        '
        Me.txtIsbn.AcceptsReturn = True
        Me.txtIsbn.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtIsbn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtIsbn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIsbn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIsbn.ForeColor = System.Drawing.Color.Black
        Me.txtIsbn.Location = New System.Drawing.Point(12, 84)
        Me.txtIsbn.MaxLength = 20
        Me.txtIsbn.Name = "txtIsbn"
        Me.txtIsbn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtIsbn.Size = New System.Drawing.Size(117, 21)
        Me.txtIsbn.TabIndex = 3
        Me.txtIsbn.Text = "978-38606-3176-8"
        Me.txtIsbn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lstSys
        '
        Me.lstSys.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.lstSys.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.lstSys.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.lstSys.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstSys.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstSys.ForeColor = System.Drawing.Color.Black
        Me.lstSys.FormattingEnabled = True
        Me.lstSys.Location = New System.Drawing.Point(205, 83)
        Me.lstSys.Name = "lstSys"
        Me.lstSys.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstSys.Size = New System.Drawing.Size(213, 23)
        Me.lstSys.TabIndex = 5
        Me.lstSys.Text = "lstSys"
        '
        'lblEdat
        '
        Me.lblEdat.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblEdat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEdat.CausesValidation = False
        Me.lblEdat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEdat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEdat.ForeColor = System.Drawing.Color.Black
        Me.lblEdat.Location = New System.Drawing.Point(733, 233)
        Me.lblEdat.Name = "lblEdat"
        Me.lblEdat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEdat.Size = New System.Drawing.Size(77, 23)
        Me.lblEdat.TabIndex = 19
        Me.lblEdat.Text = "25.12.2006"
        Me.lblEdat.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbbEntlJ
        '
        Me.lbbEntlJ.AutoSize = True
        Me.lbbEntlJ.BackColor = System.Drawing.Color.Transparent
        Me.lbbEntlJ.CausesValidation = False
        Me.lbbEntlJ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbEntlJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbEntlJ.ForeColor = System.Drawing.Color.Black
        Me.lbbEntlJ.Location = New System.Drawing.Point(741, 257)
        Me.lbbEntlJ.Name = "lbbEntlJ"
        Me.lbbEntlJ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbEntlJ.Size = New System.Drawing.Size(68, 15)
        Me.lbbEntlJ.TabIndex = 35
        Me.lbbEntlJ.Text = "Entl. Heuer"
        '
        'lblEntlJ
        '
        Me.lblEntlJ.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblEntlJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEntlJ.CausesValidation = False
        Me.lblEntlJ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEntlJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntlJ.ForeColor = System.Drawing.Color.Black
        Me.lblEntlJ.Location = New System.Drawing.Point(733, 273)
        Me.lblEntlJ.Name = "lblEntlJ"
        Me.lblEntlJ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEntlJ.Size = New System.Drawing.Size(77, 23)
        Me.lblEntlJ.TabIndex = 20
        Me.lblEntlJ.Text = "1234"
        Me.lblEntlJ.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblEntlA
        '
        Me.lblEntlA.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblEntlA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEntlA.CausesValidation = False
        Me.lblEntlA.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEntlA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntlA.ForeColor = System.Drawing.Color.Black
        Me.lblEntlA.Location = New System.Drawing.Point(733, 314)
        Me.lblEntlA.Name = "lblEntlA"
        Me.lblEntlA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEntlA.Size = New System.Drawing.Size(77, 23)
        Me.lblEntlA.TabIndex = 21
        Me.lblEntlA.Text = "2345"
        Me.lblEntlA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbbEntlA
        '
        Me.lbbEntlA.AutoSize = True
        Me.lbbEntlA.BackColor = System.Drawing.Color.Transparent
        Me.lbbEntlA.CausesValidation = False
        Me.lbbEntlA.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbEntlA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbEntlA.ForeColor = System.Drawing.Color.Black
        Me.lbbEntlA.Location = New System.Drawing.Point(744, 298)
        Me.lbbEntlA.Name = "lbbEntlA"
        Me.lbbEntlA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbEntlA.Size = New System.Drawing.Size(59, 15)
        Me.lbbEntlA.TabIndex = 36
        Me.lbbEntlA.Text = "Entl. Ges."
        '
        'lbbEdat
        '
        Me.lbbEdat.AutoSize = True
        Me.lbbEdat.BackColor = System.Drawing.Color.Transparent
        Me.lbbEdat.CausesValidation = False
        Me.lbbEdat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbEdat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbEdat.ForeColor = System.Drawing.Color.Black
        Me.lbbEdat.Location = New System.Drawing.Point(734, 217)
        Me.lbbEdat.Name = "lbbEdat"
        Me.lbbEdat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbEdat.Size = New System.Drawing.Size(84, 15)
        Me.lbbEdat.TabIndex = 34
        Me.lbbEdat.Text = "letzte Entlehn."
        '
        'lbbIsbn
        '
        Me.lbbIsbn.AutoSize = True
        Me.lbbIsbn.BackColor = System.Drawing.Color.Transparent
        Me.lbbIsbn.CausesValidation = False
        Me.lbbIsbn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbIsbn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbIsbn.ForeColor = System.Drawing.Color.Black
        Me.lbbIsbn.Location = New System.Drawing.Point(12, 68)
        Me.lbbIsbn.Name = "lbbIsbn"
        Me.lbbIsbn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbIsbn.Size = New System.Drawing.Size(68, 15)
        Me.lbbIsbn.TabIndex = 32
        Me.lbbIsbn.Text = "EAN / ISBN"
        '
        'lbbSys
        '
        Me.lbbSys.AutoSize = True
        Me.lbbSys.BackColor = System.Drawing.Color.Transparent
        Me.lbbSys.CausesValidation = False
        Me.lbbSys.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbSys.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbSys.ForeColor = System.Drawing.Color.Black
        Me.lbbSys.Location = New System.Drawing.Point(205, 68)
        Me.lbbSys.Name = "lbbSys"
        Me.lbbSys.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbSys.Size = New System.Drawing.Size(76, 15)
        Me.lbbSys.TabIndex = 33
        Me.lbbSys.Text = "Systematik"
        '
        'txtBem
        '
        Me.txtBem.AcceptsReturn = True
        Me.txtBem.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtBem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBem.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBem.ForeColor = System.Drawing.Color.Black
        Me.txtBem.Location = New System.Drawing.Point(12, 462)
        Me.txtBem.MaxLength = 0
        Me.txtBem.Multiline = True
        Me.txtBem.Name = "txtBem"
        Me.txtBem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBem.Size = New System.Drawing.Size(228, 99)
        Me.txtBem.TabIndex = 10
        Me.txtBem.Text = "Bemerkungen zum Medium"
        '
        'lbbBem
        '
        Me.lbbBem.AutoSize = True
        Me.lbbBem.BackColor = System.Drawing.Color.Transparent
        Me.lbbBem.CausesValidation = False
        Me.lbbBem.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbBem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbBem.ForeColor = System.Drawing.Color.Black
        Me.lbbBem.Location = New System.Drawing.Point(12, 443)
        Me.lbbBem.Name = "lbbBem"
        Me.lbbBem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbBem.Size = New System.Drawing.Size(85, 15)
        Me.lbbBem.TabIndex = 29
        Me.lbbBem.Text = "Bemerkungen"
        '
        'lbbSchlW
        '
        Me.lbbSchlW.AutoSize = True
        Me.lbbSchlW.BackColor = System.Drawing.Color.Transparent
        Me.lbbSchlW.CausesValidation = False
        Me.lbbSchlW.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbSchlW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbSchlW.ForeColor = System.Drawing.Color.Black
        Me.lbbSchlW.Location = New System.Drawing.Point(255, 443)
        Me.lbbSchlW.Name = "lbbSchlW"
        Me.lbbSchlW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbSchlW.Size = New System.Drawing.Size(141, 15)
        Me.lbbSchlW.TabIndex = 30
        Me.lbbSchlW.Text = "Stichworte / Schlagworte"
        '
        'txtSchlW
        '
        Me.txtSchlW.AcceptsReturn = True
        Me.txtSchlW.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtSchlW.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSchlW.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSchlW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSchlW.ForeColor = System.Drawing.Color.Black
        Me.txtSchlW.Location = New System.Drawing.Point(255, 461)
        Me.txtSchlW.MaxLength = 0
        Me.txtSchlW.Multiline = True
        Me.txtSchlW.Name = "txtSchlW"
        Me.txtSchlW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSchlW.Size = New System.Drawing.Size(228, 99)
        Me.txtSchlW.TabIndex = 11
        Me.txtSchlW.Text = "Schlagworte"
        '
        'lbbAnot
        '
        Me.lbbAnot.AutoSize = True
        Me.lbbAnot.BackColor = System.Drawing.Color.Transparent
        Me.lbbAnot.CausesValidation = False
        Me.lbbAnot.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAnot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAnot.ForeColor = System.Drawing.Color.Black
        Me.lbbAnot.Location = New System.Drawing.Point(492, 442)
        Me.lbbAnot.Name = "lbbAnot"
        Me.lbbAnot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAnot.Size = New System.Drawing.Size(65, 15)
        Me.lbbAnot.TabIndex = 31
        Me.lbbAnot.Text = "Annotation"
        '
        'txtAnot
        '
        Me.txtAnot.AcceptsReturn = True
        Me.txtAnot.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtAnot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAnot.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAnot.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnot.ForeColor = System.Drawing.Color.Black
        Me.txtAnot.Location = New System.Drawing.Point(492, 462)
        Me.txtAnot.MaxLength = 0
        Me.txtAnot.Multiline = True
        Me.txtAnot.Name = "txtAnot"
        Me.txtAnot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAnot.Size = New System.Drawing.Size(228, 99)
        Me.txtAnot.TabIndex = 12
        Me.txtAnot.Text = "Annotation"
        '
        'cmdRetM
        '
        Me.cmdRetM.BackColor = System.Drawing.Color.Silver
        Me.cmdRetM.CausesValidation = False
        Me.cmdRetM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRetM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRetM.ForeColor = System.Drawing.Color.Black
        Me.cmdRetM.Location = New System.Drawing.Point(733, 528)
        Me.cmdRetM.Name = "cmdRetM"
        Me.cmdRetM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRetM.Size = New System.Drawing.Size(83, 33)
        Me.cmdRetM.TabIndex = 37
        Me.cmdRetM.Text = "Zurück"
        Me.cmdRetM.UseVisualStyleBackColor = False
        '
        'frmInetWahl
        '
        Me.frmInetWahl.Controls.Add(Me.rbtZACK)
        Me.frmInetWahl.Controls.Add(Me.rbtOBW)
        Me.frmInetWahl.ForeColor = System.Drawing.Color.Black
        Me.frmInetWahl.Location = New System.Drawing.Point(726, 112)
        Me.frmInetWahl.Name = "frmInetWahl"
        Me.frmInetWahl.Size = New System.Drawing.Size(83, 70)
        Me.frmInetWahl.TabIndex = 38
        Me.frmInetWahl.TabStop = False
        Me.frmInetWahl.Text = " Internet "
        '
        'rbtZACK
        '
        Me.rbtZACK.AutoSize = True
        Me.rbtZACK.Location = New System.Drawing.Point(14, 44)
        Me.rbtZACK.Name = "rbtZACK"
        Me.rbtZACK.Size = New System.Drawing.Size(53, 17)
        Me.rbtZACK.TabIndex = 1
        Me.rbtZACK.Text = "ZACK"
        Me.rbtZACK.UseVisualStyleBackColor = True
        '
        'rbtOBW
        '
        Me.rbtOBW.AutoSize = True
        Me.rbtOBW.ForeColor = System.Drawing.Color.Black
        Me.rbtOBW.Location = New System.Drawing.Point(14, 21)
        Me.rbtOBW.Name = "rbtOBW"
        Me.rbtOBW.Size = New System.Drawing.Size(51, 17)
        Me.rbtOBW.TabIndex = 0
        Me.rbtOBW.Text = "ÖBW"
        Me.rbtOBW.UseVisualStyleBackColor = True
        '
        'cmdInetTest
        '
        Me.cmdInetTest.BackColor = System.Drawing.SystemColors.Control
        Me.cmdInetTest.CausesValidation = False
        Me.cmdInetTest.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdInetTest.Enabled = False
        Me.cmdInetTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInetTest.ForeColor = System.Drawing.Color.Black
        Me.cmdInetTest.Location = New System.Drawing.Point(731, 188)
        Me.cmdInetTest.Name = "cmdInetTest"
        Me.cmdInetTest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdInetTest.Size = New System.Drawing.Size(30, 27)
        Me.cmdInetTest.TabIndex = 40
        Me.cmdInetTest.Text = "IT"
        Me.cmdInetTest.UseVisualStyleBackColor = False
        Me.cmdInetTest.Visible = False
        '
        'fMbnMedium
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(834, 572)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdInetTest)
        Me.Controls.Add(Me.frmInetWahl)
        Me.Controls.Add(Me.cmdRetM)
        Me.Controls.Add(Me.lbbAnot)
        Me.Controls.Add(Me.txtAnot)
        Me.Controls.Add(Me.lbbSchlW)
        Me.Controls.Add(Me.txtSchlW)
        Me.Controls.Add(Me.lbbBem)
        Me.Controls.Add(Me.txtBem)
        Me.Controls.Add(Me.cmdINet)
        Me.Controls.Add(Me.txtIsbn)
        Me.Controls.Add(Me.lstSys)
        Me.Controls.Add(Me.lblEdat)
        Me.Controls.Add(Me.lbbEntlJ)
        Me.Controls.Add(Me.lblEntlJ)
        Me.Controls.Add(Me.lblEntlA)
        Me.Controls.Add(Me.lbbEntlA)
        Me.Controls.Add(Me.lbbEdat)
        Me.Controls.Add(Me.lbbIsbn)
        Me.Controls.Add(Me.lbbSys)
        Me.Controls.Add(Me.chkInv)
        Me.Controls.Add(Me.chkMark)
        Me.Controls.Add(Me.txtWabu)
        Me.Controls.Add(Me.lbbRes)
        Me.Controls.Add(Me.lblRes)
        Me.Controls.Add(Me.lbbLeser)
        Me.Controls.Add(Me.lblLeser)
        Me.Controls.Add(Me.txtPlatz)
        Me.Controls.Add(Me.lbbWabu)
        Me.Controls.Add(Me.lbbPlatz)
        Me.Controls.Add(Me.frmTitel)
        Me.Controls.Add(Me.frmVerlag)
        Me.Controls.Add(Me.cmdSav)
        Me.Controls.Add(Me.frmNummer)
        Me.Controls.Add(Me.lstMedArt)
        Me.Controls.Add(Me.txtZudat)
        Me.Controls.Add(Me.lbbZudat)
        Me.Controls.Add(Me.lbbMedArt)
        Me.Controls.Add(Me.lbbInfo1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fMbnMedium"
        Me.Text = "fMbnMedium"
        Me.frmNummer.ResumeLayout(False)
        Me.frmNummer.PerformLayout()
        Me.frmVerlag.ResumeLayout(False)
        Me.frmVerlag.PerformLayout()
        Me.frmTitel.ResumeLayout(False)
        Me.frmTitel.PerformLayout()
        Me.frmInetWahl.ResumeLayout(False)
        Me.frmInetWahl.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
