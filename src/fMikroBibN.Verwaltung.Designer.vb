Partial Public Class fMikroBibN
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        '
        'txtAktAnf
        '
        Me.txtAktAnf.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtAktEnd
        '
        Me.txtAktEnd.AcceptsReturn = True
        Me.txtAktEnd.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.txtAktEnd.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAktEnd.CausesValidation = False
        Me.txtAktEnd.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAktEnd.ForeColor = System.Drawing.Color.Black
        Me.txtAktEnd.Location = New System.Drawing.Point(283, 51)
        Me.txtAktEnd.MaxLength = 0
        Me.txtAktEnd.Name = "txtAktEnd"
        Me.txtAktEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAktEnd.Size = New System.Drawing.Size(101, 21)
        Me.txtAktEnd.TabIndex = 2
        Me.txtAktEnd.Text = "12.12.2006"
        Me.txtAktEnd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdAktSav
        '
        Me.cmdAktSav.BackColor = System.Drawing.Color.Silver
        Me.cmdAktSav.CausesValidation = False
        Me.cmdAktSav.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAktSav.ForeColor = System.Drawing.Color.Black
        Me.cmdAktSav.Location = New System.Drawing.Point(408, 15)
        Me.cmdAktSav.Name = "cmdAktSav"
        Me.cmdAktSav.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAktSav.Size = New System.Drawing.Size(128, 29)
        Me.cmdAktSav.TabIndex = 3
        Me.cmdAktSav.Text = "Aktion speichern"
        Me.cmdAktSav.UseVisualStyleBackColor = False
        '
        'cmdAktEnd
        '
        Me.cmdAktEnd.BackColor = System.Drawing.Color.Silver
        Me.cmdAktEnd.CausesValidation = False
        Me.cmdAktEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAktEnd.ForeColor = System.Drawing.Color.Black
        Me.cmdAktEnd.Location = New System.Drawing.Point(408, 49)
        Me.cmdAktEnd.Name = "cmdAktEnd"
        Me.cmdAktEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAktEnd.Size = New System.Drawing.Size(128, 29)
        Me.cmdAktEnd.TabIndex = 4
        Me.cmdAktEnd.Text = "Aktion beenden"
        Me.cmdAktEnd.UseVisualStyleBackColor = False
        '
        'lbbAktAnfG
        '
        Me.lbbAktAnfG.AutoSize = True
        Me.lbbAktAnfG.BackColor = System.Drawing.Color.Transparent
        Me.lbbAktAnfG.CausesValidation = False
        Me.lbbAktAnfG.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAktAnfG.ForeColor = System.Drawing.Color.Black
        Me.lbbAktAnfG.Location = New System.Drawing.Point(227, 20)
        Me.lbbAktAnfG.Name = "lbbAktAnfG"
        Me.lbbAktAnfG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAktAnfG.Size = New System.Drawing.Size(45, 15)
        Me.lbbAktAnfG.TabIndex = 5
        Me.lbbAktAnfG.Text = "Anfang"
        '
        'lbbAktEndG
        '
        Me.lbbAktEndG.AutoSize = True
        Me.lbbAktEndG.BackColor = System.Drawing.Color.Transparent
        Me.lbbAktEndG.CausesValidation = False
        Me.lbbAktEndG.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAktEndG.ForeColor = System.Drawing.Color.Black
        Me.lbbAktEndG.Location = New System.Drawing.Point(239, 54)
        Me.lbbAktEndG.Name = "lbbAktEndG"
        Me.lbbAktEndG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAktEndG.Size = New System.Drawing.Size(36, 15)
        Me.lbbAktEndG.TabIndex = 6
        Me.lbbAktEndG.Text = "Ende"
        '
        'lblAkt
        '
        Me.lblAkt.BackColor = System.Drawing.Color.Red
        Me.lblAkt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAkt.CausesValidation = False
        Me.lblAkt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAkt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAkt.ForeColor = System.Drawing.Color.Black
        Me.lblAkt.Location = New System.Drawing.Point(16, 51)
        Me.lblAkt.Name = "lblAkt"
        Me.lblAkt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAkt.Size = New System.Drawing.Size(205, 24)
        Me.lblAkt.TabIndex = 7
        Me.lblAkt.Text = "Aktion aktiv"
        Me.lblAkt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdOgrMa
        '
        Me.cmdOgrMa.BackColor = System.Drawing.Color.Silver
        Me.cmdOgrMa.CausesValidation = False
        Me.cmdOgrMa.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOgrMa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOgrMa.ForeColor = System.Drawing.Color.Black
        Me.cmdOgrMa.Location = New System.Drawing.Point(739, 62)
        Me.cmdOgrMa.Name = "cmdOgrMa"
        Me.cmdOgrMa.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOgrMa.Size = New System.Drawing.Size(276, 29)
        Me.cmdOgrMa.TabIndex = 2
        Me.cmdOgrMa.Text = "Obergruppen und Medieart bearbeiten" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.cmdOgrMa.UseVisualStyleBackColor = False
        '
        'lbbInfo1G
        '
        Me.lbbInfo1G.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbbInfo1G.AutoSize = True
        Me.lbbInfo1G.BackColor = System.Drawing.Color.Transparent
        Me.lbbInfo1G.CausesValidation = False
        Me.lbbInfo1G.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbInfo1G.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbInfo1G.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbbInfo1G.Location = New System.Drawing.Point(20, 470)
        Me.lbbInfo1G.Name = "lbbInfo1G"
        Me.lbbInfo1G.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbInfo1G.Size = New System.Drawing.Size(148, 15)
        Me.lbbInfo1G.TabIndex = 7
        Me.lbbInfo1G.Text = "Mahnzeitraum in Wochen"
        '
        'cmdSysGeb
        '
        Me.cmdSysGeb.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdSysGeb.BackColor = System.Drawing.Color.Silver
        Me.cmdSysGeb.CausesValidation = False
        Me.cmdSysGeb.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSysGeb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSysGeb.ForeColor = System.Drawing.Color.Black
        Me.cmdSysGeb.Location = New System.Drawing.Point(195, 463)
        Me.cmdSysGeb.Name = "cmdSysGeb"
        Me.cmdSysGeb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSysGeb.Size = New System.Drawing.Size(343, 29)
        Me.cmdSysGeb.TabIndex = 3
        Me.cmdSysGeb.Text = "Systematik und Gebühren bearbeiten und drucken"
        Me.cmdSysGeb.UseVisualStyleBackColor = False
        '
        'cmdJKG
        '
        Me.cmdJKG.BackColor = System.Drawing.Color.Silver
        Me.cmdJKG.CausesValidation = False
        Me.cmdJKG.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdJKG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJKG.ForeColor = System.Drawing.Color.Black
        Me.cmdJKG.Location = New System.Drawing.Point(739, 28)
        Me.cmdJKG.Name = "cmdJKG"
        Me.cmdJKG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdJKG.Size = New System.Drawing.Size(276, 29)
        Me.cmdJKG.TabIndex = 1
        Me.cmdJKG.Text = "Zeitkarte bezahlen"
        Me.cmdJKG.UseVisualStyleBackColor = False
        '
        'frmGebBasisG
        '
        Me.frmGebBasisG.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.frmGebBasisG.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.frmGebBasisG.CausesValidation = False
        Me.frmGebBasisG.Controls.Add(Me.txtGebZr1)
        Me.frmGebBasisG.Controls.Add(Me.lbbGebZr1)
        Me.frmGebBasisG.Controls.Add(Me.cmdDruckGebBasis)
        Me.frmGebBasisG.Controls.Add(Me.cmdSavGebBasis)
        Me.frmGebBasisG.Controls.Add(Me.chkNoEuro)
        Me.frmGebBasisG.Controls.Add(Me.chkVoraus)
        Me.frmGebBasisG.Controls.Add(Me.txtJkGeb)
        Me.frmGebBasisG.Controls.Add(Me.txtKulanz)
        Me.frmGebBasisG.Controls.Add(Me.txtEinGeb)
        Me.frmGebBasisG.Controls.Add(Me.lbbEingebG)
        Me.frmGebBasisG.Controls.Add(Me.lbbKulanzG)
        Me.frmGebBasisG.Controls.Add(Me.lbbJkGebG)
        Me.frmGebBasisG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmGebBasisG.ForeColor = System.Drawing.Color.Black
        Me.frmGebBasisG.Location = New System.Drawing.Point(78, 503)
        Me.frmGebBasisG.Name = "frmGebBasisG"
        Me.frmGebBasisG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmGebBasisG.Size = New System.Drawing.Size(875, 90)
        Me.frmGebBasisG.TabIndex = 5
        Me.frmGebBasisG.TabStop = False
        Me.frmGebBasisG.Text = " Gebühren Grundeinstellungen "
        '
        'txtGebZr1
        '
        Me.txtGebZr1.AcceptsReturn = True
        Me.txtGebZr1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.txtGebZr1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGebZr1.CausesValidation = False
        Me.txtGebZr1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGebZr1.ForeColor = System.Drawing.Color.Black
        Me.txtGebZr1.Location = New System.Drawing.Point(512, 48)
        Me.txtGebZr1.MaxLength = 0
        Me.txtGebZr1.Name = "txtGebZr1"
        Me.txtGebZr1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGebZr1.Size = New System.Drawing.Size(52, 21)
        Me.txtGebZr1.TabIndex = 5
        Me.txtGebZr1.Text = "888"
        Me.txtGebZr1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbGebZr1
        '
        Me.lbbGebZr1.AutoSize = True
        Me.lbbGebZr1.BackColor = System.Drawing.Color.Transparent
        Me.lbbGebZr1.CausesValidation = False
        Me.lbbGebZr1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbGebZr1.ForeColor = System.Drawing.Color.Black
        Me.lbbGebZr1.Location = New System.Drawing.Point(571, 51)
        Me.lbbGebZr1.Name = "lbbGebZr1"
        Me.lbbGebZr1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbGebZr1.Size = New System.Drawing.Size(120, 15)
        Me.lbbGebZr1.TabIndex = 11
        Me.lbbGebZr1.Text = "Gebührenzeitraum 1"
        '
        'cmdDruckGebBasis
        '
        Me.cmdDruckGebBasis.BackColor = System.Drawing.Color.Silver
        Me.cmdDruckGebBasis.CausesValidation = False
        Me.cmdDruckGebBasis.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDruckGebBasis.ForeColor = System.Drawing.Color.Black
        Me.cmdDruckGebBasis.Location = New System.Drawing.Point(741, 46)
        Me.cmdDruckGebBasis.Name = "cmdDruckGebBasis"
        Me.cmdDruckGebBasis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDruckGebBasis.Size = New System.Drawing.Size(108, 29)
        Me.cmdDruckGebBasis.TabIndex = 7
        Me.cmdDruckGebBasis.Text = "Drucken"
        Me.cmdDruckGebBasis.UseVisualStyleBackColor = False
        '
        'cmdSavGebBasis
        '
        Me.cmdSavGebBasis.BackColor = System.Drawing.Color.Silver
        Me.cmdSavGebBasis.CausesValidation = False
        Me.cmdSavGebBasis.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSavGebBasis.ForeColor = System.Drawing.Color.Black
        Me.cmdSavGebBasis.Location = New System.Drawing.Point(741, 16)
        Me.cmdSavGebBasis.Name = "cmdSavGebBasis"
        Me.cmdSavGebBasis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSavGebBasis.Size = New System.Drawing.Size(108, 29)
        Me.cmdSavGebBasis.TabIndex = 6
        Me.cmdSavGebBasis.Text = "Speichern"
        Me.cmdSavGebBasis.UseVisualStyleBackColor = False
        '
        'chkNoEuro
        '
        Me.chkNoEuro.AutoSize = True
        Me.chkNoEuro.BackColor = System.Drawing.Color.Transparent
        Me.chkNoEuro.CausesValidation = False
        Me.chkNoEuro.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkNoEuro.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.chkNoEuro.Location = New System.Drawing.Point(9, 49)
        Me.chkNoEuro.Name = "chkNoEuro"
        Me.chkNoEuro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkNoEuro.Size = New System.Drawing.Size(178, 19)
        Me.chkNoEuro.TabIndex = 1
        Me.chkNoEuro.Text = "keine Gebühren verrechnen"
        Me.chkNoEuro.UseVisualStyleBackColor = False
        '
        'chkVoraus
        '
        Me.chkVoraus.AutoSize = True
        Me.chkVoraus.BackColor = System.Drawing.Color.Transparent
        Me.chkVoraus.CausesValidation = False
        Me.chkVoraus.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkVoraus.ForeColor = System.Drawing.Color.Black
        Me.chkVoraus.Location = New System.Drawing.Point(9, 19)
        Me.chkVoraus.Name = "chkVoraus"
        Me.chkVoraus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkVoraus.Size = New System.Drawing.Size(202, 19)
        Me.chkVoraus.TabIndex = 0
        Me.chkVoraus.Text = "1. Gebühr im Voraus verrechnen"
        Me.chkVoraus.UseVisualStyleBackColor = False
        '
        'txtJkGeb
        '
        Me.txtJkGeb.AcceptsReturn = True
        Me.txtJkGeb.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.txtJkGeb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJkGeb.CausesValidation = False
        Me.txtJkGeb.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtJkGeb.ForeColor = System.Drawing.Color.Black
        Me.txtJkGeb.Location = New System.Drawing.Point(268, 48)
        Me.txtJkGeb.MaxLength = 0
        Me.txtJkGeb.Name = "txtJkGeb"
        Me.txtJkGeb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtJkGeb.Size = New System.Drawing.Size(52, 21)
        Me.txtJkGeb.TabIndex = 3
        Me.txtJkGeb.Text = "777,00"
        Me.txtJkGeb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtKulanz
        '
        Me.txtKulanz.AcceptsReturn = True
        Me.txtKulanz.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.txtKulanz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKulanz.CausesValidation = False
        Me.txtKulanz.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtKulanz.ForeColor = System.Drawing.Color.Black
        Me.txtKulanz.Location = New System.Drawing.Point(512, 18)
        Me.txtKulanz.MaxLength = 0
        Me.txtKulanz.Name = "txtKulanz"
        Me.txtKulanz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtKulanz.Size = New System.Drawing.Size(52, 21)
        Me.txtKulanz.TabIndex = 4
        Me.txtKulanz.Text = "666"
        Me.txtKulanz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEinGeb
        '
        Me.txtEinGeb.AcceptsReturn = True
        Me.txtEinGeb.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.txtEinGeb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEinGeb.CausesValidation = False
        Me.txtEinGeb.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEinGeb.ForeColor = System.Drawing.Color.Black
        Me.txtEinGeb.Location = New System.Drawing.Point(268, 18)
        Me.txtEinGeb.MaxLength = 0
        Me.txtEinGeb.Name = "txtEinGeb"
        Me.txtEinGeb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEinGeb.Size = New System.Drawing.Size(52, 21)
        Me.txtEinGeb.TabIndex = 2
        Me.txtEinGeb.Text = "555,00"
        Me.txtEinGeb.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbEingebG
        '
        Me.lbbEingebG.AutoSize = True
        Me.lbbEingebG.BackColor = System.Drawing.Color.Transparent
        Me.lbbEingebG.CausesValidation = False
        Me.lbbEingebG.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbEingebG.ForeColor = System.Drawing.Color.Black
        Me.lbbEingebG.Location = New System.Drawing.Point(327, 21)
        Me.lbbEingebG.Name = "lbbEingebG"
        Me.lbbEingebG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbEingebG.Size = New System.Drawing.Size(104, 15)
        Me.lbbEingebG.TabIndex = 8
        Me.lbbEingebG.Text = "Einschreibgebühr"
        '
        'lbbKulanzG
        '
        Me.lbbKulanzG.AutoSize = True
        Me.lbbKulanzG.BackColor = System.Drawing.Color.Transparent
        Me.lbbKulanzG.CausesValidation = False
        Me.lbbKulanzG.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbKulanzG.ForeColor = System.Drawing.Color.Black
        Me.lbbKulanzG.Location = New System.Drawing.Point(571, 21)
        Me.lbbKulanzG.Name = "lbbKulanzG"
        Me.lbbKulanzG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbKulanzG.Size = New System.Drawing.Size(115, 15)
        Me.lbbKulanzG.TabIndex = 10
        Me.lbbKulanzG.Text = "Kulanzzeit in Tagen"
        '
        'lbbJkGebG
        '
        Me.lbbJkGebG.AutoSize = True
        Me.lbbJkGebG.BackColor = System.Drawing.Color.Transparent
        Me.lbbJkGebG.CausesValidation = False
        Me.lbbJkGebG.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbJkGebG.ForeColor = System.Drawing.Color.Black
        Me.lbbJkGebG.Location = New System.Drawing.Point(327, 51)
        Me.lbbJkGebG.Name = "lbbJkGebG"
        Me.lbbJkGebG.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbJkGebG.Size = New System.Drawing.Size(115, 15)
        Me.lbbJkGebG.TabIndex = 9
        Me.lbbJkGebG.Text = "Gebühr für Zeitkarte"
        '
        'grdSysGeb
        '
        Me.grdSysGeb.AllowUserToAddRows = False
        Me.grdSysGeb.AllowUserToDeleteRows = False
        Me.grdSysGeb.AllowUserToResizeColumns = False
        Me.grdSysGeb.AllowUserToResizeRows = False
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(232, Byte), Integer))
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.Black
        Me.grdSysGeb.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle21
        Me.grdSysGeb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdSysGeb.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdSysGeb.CausesValidation = False
        DataGridViewCellStyle22.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle22.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle22.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle22.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle22.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdSysGeb.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle22
        Me.grdSysGeb.ColumnHeadersHeight = 28
        Me.grdSysGeb.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdSysGeb.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SysG, Me.SysBemG, Me.OgrG, Me.ArtG, Me.Mahn1G, Me.Mahn2G, Me.JKG, Me.B1NG, Me.B2NG, Me.B1AG, Me.B2AG})
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(232, Byte), Integer))
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle23.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdSysGeb.DefaultCellStyle = DataGridViewCellStyle23
        Me.grdSysGeb.GridColor = System.Drawing.Color.DarkGray
        Me.grdSysGeb.Location = New System.Drawing.Point(23, 117)
        Me.grdSysGeb.MultiSelect = False
        Me.grdSysGeb.Name = "grdSysGeb"
        Me.grdSysGeb.ReadOnly = True
        Me.grdSysGeb.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdSysGeb.RowTemplate.Height = 24
        Me.grdSysGeb.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdSysGeb.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSysGeb.ShowCellToolTips = False
        Me.grdSysGeb.Size = New System.Drawing.Size(992, 335)
        Me.grdSysGeb.TabIndex = 6
        '
        'SysG
        '
        Me.SysG.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SysG.DataPropertyName = "SYS"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.Format = "N0"
        DataGridViewCellStyle24.NullValue = "0"
        DataGridViewCellStyle24.Padding = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.SysG.DefaultCellStyle = DataGridViewCellStyle24
        Me.SysG.HeaderText = "Systematik"
        Me.SysG.MaxInputLength = 25
        Me.SysG.MinimumWidth = 40
        Me.SysG.Name = "SysG"
        Me.SysG.ReadOnly = True
        Me.SysG.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SysG.Width = 90
        '
        'SysBemG
        '
        Me.SysBemG.DataPropertyName = "SYSBEM"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.NullValue = "- - -"
        DataGridViewCellStyle25.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.SysBemG.DefaultCellStyle = DataGridViewCellStyle25
        Me.SysBemG.HeaderText = "Beschreibung"
        Me.SysBemG.MaxInputLength = 80
        Me.SysBemG.MinimumWidth = 100
        Me.SysBemG.Name = "SysBemG"
        Me.SysBemG.ReadOnly = True
        Me.SysBemG.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SysBemG.Width = 170
        '
        'OgrG
        '
        Me.OgrG.DataPropertyName = "OGR"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OgrG.DefaultCellStyle = DataGridViewCellStyle26
        Me.OgrG.HeaderText = "Ob.Grp."
        Me.OgrG.MinimumWidth = 40
        Me.OgrG.Name = "OgrG"
        Me.OgrG.ReadOnly = True
        Me.OgrG.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OgrG.Width = 70
        '
        'ArtG
        '
        Me.ArtG.DataPropertyName = "MART"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ArtG.DefaultCellStyle = DataGridViewCellStyle27
        Me.ArtG.HeaderText = "Medienart"
        Me.ArtG.MinimumWidth = 30
        Me.ArtG.Name = "ArtG"
        Me.ArtG.ReadOnly = True
        Me.ArtG.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ArtG.Width = 80
        '
        'Mahn1G
        '
        Me.Mahn1G.DataPropertyName = "MAHN1"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.Format = "N0"
        DataGridViewCellStyle28.NullValue = Nothing
        Me.Mahn1G.DefaultCellStyle = DataGridViewCellStyle28
        Me.Mahn1G.HeaderText = "Mahn1"
        Me.Mahn1G.MinimumWidth = 30
        Me.Mahn1G.Name = "Mahn1G"
        Me.Mahn1G.ReadOnly = True
        Me.Mahn1G.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Mahn1G.Width = 60
        '
        'Mahn2G
        '
        Me.Mahn2G.DataPropertyName = "MAHN2"
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle29.Format = "N0"
        DataGridViewCellStyle29.NullValue = Nothing
        Me.Mahn2G.DefaultCellStyle = DataGridViewCellStyle29
        Me.Mahn2G.HeaderText = "Mahn2"
        Me.Mahn2G.Name = "Mahn2G"
        Me.Mahn2G.ReadOnly = True
        Me.Mahn2G.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Mahn2G.Width = 70
        '
        'JKG
        '
        Me.JKG.DataPropertyName = "SYSJK"
        Me.JKG.HeaderText = "JK"
        Me.JKG.Name = "JKG"
        Me.JKG.ReadOnly = True
        Me.JKG.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.JKG.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.JKG.Width = 30
        '
        'B1NG
        '
        Me.B1NG.DataPropertyName = "BEZB1N"
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.Format = "N2"
        DataGridViewCellStyle30.NullValue = Nothing
        Me.B1NG.DefaultCellStyle = DataGridViewCellStyle30
        Me.B1NG.HeaderText = "Geb.1 N"
        Me.B1NG.MinimumWidth = 50
        Me.B1NG.Name = "B1NG"
        Me.B1NG.ReadOnly = True
        Me.B1NG.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.B1NG.Width = 90
        '
        'B2NG
        '
        Me.B2NG.DataPropertyName = "BEZB2N"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle31.Format = "N2"
        DataGridViewCellStyle31.NullValue = Nothing
        Me.B2NG.DefaultCellStyle = DataGridViewCellStyle31
        Me.B2NG.HeaderText = "Geb.2 N"
        Me.B2NG.MinimumWidth = 50
        Me.B2NG.Name = "B2NG"
        Me.B2NG.ReadOnly = True
        Me.B2NG.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.B2NG.Width = 90
        '
        'B1AG
        '
        Me.B1AG.DataPropertyName = "BEZB1A"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.Format = "N2"
        DataGridViewCellStyle32.NullValue = Nothing
        Me.B1AG.DefaultCellStyle = DataGridViewCellStyle32
        Me.B1AG.HeaderText = "Geb.1 A"
        Me.B1AG.MinimumWidth = 50
        Me.B1AG.Name = "B1AG"
        Me.B1AG.ReadOnly = True
        Me.B1AG.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.B1AG.Width = 90
        '
        'B2AG
        '
        Me.B2AG.DataPropertyName = "BEZB2A"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle33.Format = "N2"
        DataGridViewCellStyle33.NullValue = Nothing
        Me.B2AG.DefaultCellStyle = DataGridViewCellStyle33
        Me.B2AG.HeaderText = "Geb.2 A"
        Me.B2AG.MinimumWidth = 50
        Me.B2AG.Name = "B2AG"
        Me.B2AG.ReadOnly = True
        Me.B2AG.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.B2AG.Width = 90
        '
        'tbVerwLgr
        '
        Me.tbVerwLgr.BackColor = System.Drawing.Color.Gainsboro
        Me.tbVerwLgr.CausesValidation = False
        Me.tbVerwLgr.Controls.Add(Me.cmdEBook)
        Me.tbVerwLgr.Controls.Add(Me.cmdExcel)
        Me.tbVerwLgr.Controls.Add(Me.cmdExport)
        Me.tbVerwLgr.Controls.Add(Me.cmdAuslagern)
        Me.tbVerwLgr.Controls.Add(Me.cmdJkEnd)
        Me.tbVerwLgr.Controls.Add(Me.cmdInventur)
        Me.tbVerwLgr.Controls.Add(Me.cmdAutorenListe)
        Me.tbVerwLgr.Controls.Add(Me.cmdLgrOrt)
        Me.tbVerwLgr.Controls.Add(Me.frmPW)
        Me.tbVerwLgr.Controls.Add(Me.frmFreieNummern)
        Me.tbVerwLgr.Controls.Add(Me.cmdJahrAb)
        Me.tbVerwLgr.Controls.Add(Me.frmReservierung)
        Me.tbVerwLgr.Controls.Add(Me.frmBibliothek)
        Me.tbVerwLgr.ForeColor = System.Drawing.Color.Black
        Me.tbVerwLgr.Location = New System.Drawing.Point(4, 44)
        Me.tbVerwLgr.Name = "tbVerwLgr"
        Me.tbVerwLgr.Size = New System.Drawing.Size(1038, 612)
        Me.tbVerwLgr.TabIndex = 5
        Me.tbVerwLgr.Text = "Verwaltung, Les.Grp."
        '
        'cmdEBook
        '
        Me.cmdEBook.BackColor = System.Drawing.Color.Silver
        Me.cmdEBook.CausesValidation = False
        Me.cmdEBook.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEBook.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEBook.ForeColor = System.Drawing.Color.Black
        Me.cmdEBook.Location = New System.Drawing.Point(560, 182)
        Me.cmdEBook.Name = "cmdEBook"
        Me.cmdEBook.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEBook.Size = New System.Drawing.Size(184, 33)
        Me.cmdEBook.TabIndex = 10
        Me.cmdEBook.Text = "E-Book Leser"
        Me.cmdEBook.UseVisualStyleBackColor = False
        '
        'cmdExcel
        '
        Me.cmdExcel.BackColor = System.Drawing.Color.Silver
        Me.cmdExcel.CausesValidation = False
        Me.cmdExcel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExcel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExcel.ForeColor = System.Drawing.Color.Black
        Me.cmdExcel.Location = New System.Drawing.Point(418, 182)
        Me.cmdExcel.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdExcel.Name = "cmdExcel"
        Me.cmdExcel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExcel.Size = New System.Drawing.Size(116, 33)
        Me.cmdExcel.TabIndex = 9
        Me.cmdExcel.Text = "Excel Export"
        Me.cmdExcel.UseVisualStyleBackColor = False
        '
        'cmdExport
        '
        Me.cmdExport.BackColor = System.Drawing.Color.Silver
        Me.cmdExport.CausesValidation = False
        Me.cmdExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExport.ForeColor = System.Drawing.Color.Black
        Me.cmdExport.Location = New System.Drawing.Point(418, 142)
        Me.cmdExport.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExport.Size = New System.Drawing.Size(116, 33)
        Me.cmdExport.TabIndex = 5
        Me.cmdExport.Text = "Datenexport"
        Me.cmdExport.UseVisualStyleBackColor = False
        '
        'cmdAuslagern
        '
        Me.cmdAuslagern.BackColor = System.Drawing.Color.Silver
        Me.cmdAuslagern.CausesValidation = False
        Me.cmdAuslagern.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAuslagern.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAuslagern.ForeColor = System.Drawing.Color.Black
        Me.cmdAuslagern.Location = New System.Drawing.Point(228, 142)
        Me.cmdAuslagern.Name = "cmdAuslagern"
        Me.cmdAuslagern.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAuslagern.Size = New System.Drawing.Size(164, 33)
        Me.cmdAuslagern.TabIndex = 4
        Me.cmdAuslagern.Text = "Medien auslagern"
        Me.cmdAuslagern.UseVisualStyleBackColor = False
        '
        'cmdJkEnd
        '
        Me.cmdJkEnd.BackColor = System.Drawing.Color.Silver
        Me.cmdJkEnd.CausesValidation = False
        Me.cmdJkEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdJkEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJkEnd.ForeColor = System.Drawing.Color.Black
        Me.cmdJkEnd.Location = New System.Drawing.Point(770, 142)
        Me.cmdJkEnd.Name = "cmdJkEnd"
        Me.cmdJkEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdJkEnd.Size = New System.Drawing.Size(228, 33)
        Me.cmdJkEnd.TabIndex = 11
        Me.cmdJkEnd.Text = "Zeitkarten und E-Book Leser"
        Me.cmdJkEnd.UseVisualStyleBackColor = False
        '
        'cmdInventur
        '
        Me.cmdInventur.BackColor = System.Drawing.Color.Silver
        Me.cmdInventur.CausesValidation = False
        Me.cmdInventur.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdInventur.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInventur.ForeColor = System.Drawing.Color.Black
        Me.cmdInventur.Location = New System.Drawing.Point(38, 182)
        Me.cmdInventur.Name = "cmdInventur"
        Me.cmdInventur.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdInventur.Size = New System.Drawing.Size(164, 33)
        Me.cmdInventur.TabIndex = 7
        Me.cmdInventur.Text = "Inventur"
        Me.cmdInventur.UseVisualStyleBackColor = False
        '
        'cmdAutorenListe
        '
        Me.cmdAutorenListe.BackColor = System.Drawing.Color.Silver
        Me.cmdAutorenListe.CausesValidation = False
        Me.cmdAutorenListe.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAutorenListe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAutorenListe.ForeColor = System.Drawing.Color.Black
        Me.cmdAutorenListe.Location = New System.Drawing.Point(228, 182)
        Me.cmdAutorenListe.Name = "cmdAutorenListe"
        Me.cmdAutorenListe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAutorenListe.Size = New System.Drawing.Size(164, 33)
        Me.cmdAutorenListe.TabIndex = 8
        Me.cmdAutorenListe.Text = "Autorenliste bearbeiten"
        Me.cmdAutorenListe.UseVisualStyleBackColor = False
        '
        'cmdLgrOrt
        '
        Me.cmdLgrOrt.BackColor = System.Drawing.Color.Silver
        Me.cmdLgrOrt.CausesValidation = False
        Me.cmdLgrOrt.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLgrOrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLgrOrt.ForeColor = System.Drawing.Color.Black
        Me.cmdLgrOrt.Location = New System.Drawing.Point(560, 142)
        Me.cmdLgrOrt.Name = "cmdLgrOrt"
        Me.cmdLgrOrt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLgrOrt.Size = New System.Drawing.Size(184, 33)
        Me.cmdLgrOrt.TabIndex = 6
        Me.cmdLgrOrt.Text = "Lesergruppen und Orte"
        Me.cmdLgrOrt.UseVisualStyleBackColor = False
        '
        'frmPW
        '
        Me.frmPW.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.frmPW.CausesValidation = False
        Me.frmPW.Controls.Add(Me.cmdPwA)
        Me.frmPW.Controls.Add(Me.cmdPwU)
        Me.frmPW.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmPW.ForeColor = System.Drawing.Color.Black
        Me.frmPW.Location = New System.Drawing.Point(693, 23)
        Me.frmPW.Name = "frmPW"
        Me.frmPW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmPW.Size = New System.Drawing.Size(305, 89)
        Me.frmPW.TabIndex = 2
        Me.frmPW.TabStop = False
        Me.frmPW.Text = " Passwort ändern "
        '
        'cmdPwA
        '
        Me.cmdPwA.BackColor = System.Drawing.Color.Silver
        Me.cmdPwA.CausesValidation = False
        Me.cmdPwA.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPwA.ForeColor = System.Drawing.Color.Black
        Me.cmdPwA.Location = New System.Drawing.Point(160, 34)
        Me.cmdPwA.Name = "cmdPwA"
        Me.cmdPwA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPwA.Size = New System.Drawing.Size(122, 33)
        Me.cmdPwA.TabIndex = 1
        Me.cmdPwA.Text = "für Leiter"
        Me.cmdPwA.UseVisualStyleBackColor = False
        '
        'cmdPwU
        '
        Me.cmdPwU.BackColor = System.Drawing.Color.Silver
        Me.cmdPwU.CausesValidation = False
        Me.cmdPwU.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPwU.ForeColor = System.Drawing.Color.Black
        Me.cmdPwU.Location = New System.Drawing.Point(21, 34)
        Me.cmdPwU.Name = "cmdPwU"
        Me.cmdPwU.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPwU.Size = New System.Drawing.Size(122, 33)
        Me.cmdPwU.TabIndex = 0
        Me.cmdPwU.Text = "für Mitarbeiter"
        Me.cmdPwU.UseVisualStyleBackColor = False
        '
        'frmFreieNummern
        '
        Me.frmFreieNummern.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.frmFreieNummern.CausesValidation = False
        Me.frmFreieNummern.Controls.Add(Me.txtBisFN)
        Me.frmFreieNummern.Controls.Add(Me.txtVonFN)
        Me.frmFreieNummern.Controls.Add(Me.rbtFreieMedien)
        Me.frmFreieNummern.Controls.Add(Me.rbtFreieBenutzer)
        Me.frmFreieNummern.Controls.Add(Me.cmdFreieNummern)
        Me.frmFreieNummern.Controls.Add(Me.lbbBis)
        Me.frmFreieNummern.Controls.Add(Me.lbbVon)
        Me.frmFreieNummern.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmFreieNummern.ForeColor = System.Drawing.Color.Black
        Me.frmFreieNummern.Location = New System.Drawing.Point(309, 23)
        Me.frmFreieNummern.Name = "frmFreieNummern"
        Me.frmFreieNummern.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmFreieNummern.Size = New System.Drawing.Size(345, 89)
        Me.frmFreieNummern.TabIndex = 1
        Me.frmFreieNummern.TabStop = False
        Me.frmFreieNummern.Text = " Unbesetzte Nummern "
        '
        'txtBisFN
        '
        Me.txtBisFN.AcceptsReturn = True
        Me.txtBisFN.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.txtBisFN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBisFN.CausesValidation = False
        Me.txtBisFN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBisFN.ForeColor = System.Drawing.Color.Black
        Me.txtBisFN.Location = New System.Drawing.Point(175, 50)
        Me.txtBisFN.MaxLength = 0
        Me.txtBisFN.Name = "txtBisFN"
        Me.txtBisFN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBisFN.Size = New System.Drawing.Size(47, 21)
        Me.txtBisFN.TabIndex = 6
        Me.txtBisFN.Text = "500"
        Me.txtBisFN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVonFN
        '
        Me.txtVonFN.AcceptsReturn = True
        Me.txtVonFN.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.txtVonFN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVonFN.CausesValidation = False
        Me.txtVonFN.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVonFN.ForeColor = System.Drawing.Color.Black
        Me.txtVonFN.Location = New System.Drawing.Point(175, 24)
        Me.txtVonFN.MaxLength = 0
        Me.txtVonFN.Name = "txtVonFN"
        Me.txtVonFN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVonFN.Size = New System.Drawing.Size(47, 21)
        Me.txtVonFN.TabIndex = 5
        Me.txtVonFN.Text = "1"
        Me.txtVonFN.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rbtFreieMedien
        '
        Me.rbtFreieMedien.AutoSize = True
        Me.rbtFreieMedien.BackColor = System.Drawing.Color.Transparent
        Me.rbtFreieMedien.CausesValidation = False
        Me.rbtFreieMedien.Checked = True
        Me.rbtFreieMedien.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtFreieMedien.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtFreieMedien.ForeColor = System.Drawing.Color.Black
        Me.rbtFreieMedien.Location = New System.Drawing.Point(19, 25)
        Me.rbtFreieMedien.Name = "rbtFreieMedien"
        Me.rbtFreieMedien.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtFreieMedien.Size = New System.Drawing.Size(87, 19)
        Me.rbtFreieMedien.TabIndex = 0
        Me.rbtFreieMedien.TabStop = True
        Me.rbtFreieMedien.Text = "bei Medien"
        Me.rbtFreieMedien.UseVisualStyleBackColor = False
        '
        'rbtFreieBenutzer
        '
        Me.rbtFreieBenutzer.AutoSize = True
        Me.rbtFreieBenutzer.BackColor = System.Drawing.Color.Transparent
        Me.rbtFreieBenutzer.CausesValidation = False
        Me.rbtFreieBenutzer.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtFreieBenutzer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtFreieBenutzer.ForeColor = System.Drawing.Color.Black
        Me.rbtFreieBenutzer.Location = New System.Drawing.Point(19, 51)
        Me.rbtFreieBenutzer.Name = "rbtFreieBenutzer"
        Me.rbtFreieBenutzer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtFreieBenutzer.Size = New System.Drawing.Size(101, 19)
        Me.rbtFreieBenutzer.TabIndex = 1
        Me.rbtFreieBenutzer.TabStop = True
        Me.rbtFreieBenutzer.Text = "bei Benutzern"
        Me.rbtFreieBenutzer.UseVisualStyleBackColor = False
        '
        'cmdFreieNummern
        '
        Me.cmdFreieNummern.BackColor = System.Drawing.Color.Silver
        Me.cmdFreieNummern.CausesValidation = False
        Me.cmdFreieNummern.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdFreieNummern.ForeColor = System.Drawing.Color.Black
        Me.cmdFreieNummern.Location = New System.Drawing.Point(237, 34)
        Me.cmdFreieNummern.Name = "cmdFreieNummern"
        Me.cmdFreieNummern.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdFreieNummern.Size = New System.Drawing.Size(90, 33)
        Me.cmdFreieNummern.TabIndex = 4
        Me.cmdFreieNummern.Text = "Anzeigen"
        Me.cmdFreieNummern.UseVisualStyleBackColor = False
        '
        'lbbBis
        '
        Me.lbbBis.AutoSize = True
        Me.lbbBis.BackColor = System.Drawing.Color.Transparent
        Me.lbbBis.CausesValidation = False
        Me.lbbBis.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbBis.ForeColor = System.Drawing.Color.Black
        Me.lbbBis.Location = New System.Drawing.Point(146, 53)
        Me.lbbBis.Name = "lbbBis"
        Me.lbbBis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbBis.Size = New System.Drawing.Size(23, 15)
        Me.lbbBis.TabIndex = 3
        Me.lbbBis.Text = "bis"
        Me.lbbBis.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbbVon
        '
        Me.lbbVon.AutoSize = True
        Me.lbbVon.BackColor = System.Drawing.Color.Transparent
        Me.lbbVon.CausesValidation = False
        Me.lbbVon.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbVon.ForeColor = System.Drawing.Color.Black
        Me.lbbVon.Location = New System.Drawing.Point(143, 27)
        Me.lbbVon.Name = "lbbVon"
        Me.lbbVon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbVon.Size = New System.Drawing.Size(26, 15)
        Me.lbbVon.TabIndex = 2
        Me.lbbVon.Text = "von"
        Me.lbbVon.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdJahrAb
        '
        Me.cmdJahrAb.BackColor = System.Drawing.Color.Silver
        Me.cmdJahrAb.CausesValidation = False
        Me.cmdJahrAb.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdJahrAb.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJahrAb.ForeColor = System.Drawing.Color.Black
        Me.cmdJahrAb.Location = New System.Drawing.Point(38, 142)
        Me.cmdJahrAb.Name = "cmdJahrAb"
        Me.cmdJahrAb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdJahrAb.Size = New System.Drawing.Size(164, 33)
        Me.cmdJahrAb.TabIndex = 3
        Me.cmdJahrAb.Text = "Jahresabschluss"
        Me.cmdJahrAb.UseVisualStyleBackColor = False
        '
        'frmReservierung
        '
        Me.frmReservierung.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.frmReservierung.CausesValidation = False
        Me.frmReservierung.Controls.Add(Me.cmdRes)
        Me.frmReservierung.Controls.Add(Me.rbtResAlle)
        Me.frmReservierung.Controls.Add(Me.rbtRes)
        Me.frmReservierung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmReservierung.ForeColor = System.Drawing.Color.Black
        Me.frmReservierung.Location = New System.Drawing.Point(38, 23)
        Me.frmReservierung.Name = "frmReservierung"
        Me.frmReservierung.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmReservierung.Size = New System.Drawing.Size(232, 89)
        Me.frmReservierung.TabIndex = 0
        Me.frmReservierung.TabStop = False
        Me.frmReservierung.Text = " Reservierungen "
        '
        'cmdRes
        '
        Me.cmdRes.BackColor = System.Drawing.Color.Silver
        Me.cmdRes.CausesValidation = False
        Me.cmdRes.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRes.ForeColor = System.Drawing.Color.Black
        Me.cmdRes.Location = New System.Drawing.Point(122, 34)
        Me.cmdRes.Name = "cmdRes"
        Me.cmdRes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRes.Size = New System.Drawing.Size(90, 33)
        Me.cmdRes.TabIndex = 2
        Me.cmdRes.Text = "Anzeigen"
        Me.cmdRes.UseVisualStyleBackColor = False
        '
        'rbtResAlle
        '
        Me.rbtResAlle.AutoSize = True
        Me.rbtResAlle.BackColor = System.Drawing.Color.Transparent
        Me.rbtResAlle.CausesValidation = False
        Me.rbtResAlle.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtResAlle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtResAlle.ForeColor = System.Drawing.Color.Black
        Me.rbtResAlle.Location = New System.Drawing.Point(17, 51)
        Me.rbtResAlle.Name = "rbtResAlle"
        Me.rbtResAlle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtResAlle.Size = New System.Drawing.Size(45, 19)
        Me.rbtResAlle.TabIndex = 1
        Me.rbtResAlle.TabStop = True
        Me.rbtResAlle.Text = "Alle"
        Me.rbtResAlle.UseVisualStyleBackColor = False
        '
        'rbtRes
        '
        Me.rbtRes.AutoSize = True
        Me.rbtRes.BackColor = System.Drawing.Color.Transparent
        Me.rbtRes.CausesValidation = False
        Me.rbtRes.Checked = True
        Me.rbtRes.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtRes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtRes.ForeColor = System.Drawing.Color.Black
        Me.rbtRes.Location = New System.Drawing.Point(17, 25)
        Me.rbtRes.Name = "rbtRes"
        Me.rbtRes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtRes.Size = New System.Drawing.Size(85, 19)
        Me.rbtRes.TabIndex = 0
        Me.rbtRes.TabStop = True
        Me.rbtRes.Text = "Verfügbare"
        Me.rbtRes.UseVisualStyleBackColor = False
        '
        'frmBibliothek
        '
        Me.frmBibliothek.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.frmBibliothek.CausesValidation = False
        Me.frmBibliothek.Controls.Add(Me.txtEBookKenn)
        Me.frmBibliothek.Controls.Add(Me.lbbEBookKenn)
        Me.frmBibliothek.Controls.Add(Me.chkDruckV)
        Me.frmBibliothek.Controls.Add(Me.chkDruck)
        Me.frmBibliothek.Controls.Add(Me.chkInet)
        Me.frmBibliothek.Controls.Add(Me.txtBibBem)
        Me.frmBibliothek.Controls.Add(Me.txtTraeger)
        Me.frmBibliothek.Controls.Add(Me.txtBkz)
        Me.frmBibliothek.Controls.Add(Me.txtTma)
        Me.frmBibliothek.Controls.Add(Me.txtBibWeb)
        Me.frmBibliothek.Controls.Add(Me.cmdBibDruck)
        Me.frmBibliothek.Controls.Add(Me.txtBibTel2)
        Me.frmBibliothek.Controls.Add(Me.txtBibMail)
        Me.frmBibliothek.Controls.Add(Me.txtBibAdr)
        Me.frmBibliothek.Controls.Add(Me.txtBibTel1)
        Me.frmBibliothek.Controls.Add(Me.cmdBibSav)
        Me.frmBibliothek.Controls.Add(Me.txtBibOrt)
        Me.frmBibliothek.Controls.Add(Me.txtBibBez)
        Me.frmBibliothek.Controls.Add(Me.lblVersDat)
        Me.frmBibliothek.Controls.Add(Me.lblVersion)
        Me.frmBibliothek.Controls.Add(Me.lblInst)
        Me.frmBibliothek.Controls.Add(Me.lbbInstV)
        Me.frmBibliothek.Controls.Add(Me.lbbVomV)
        Me.frmBibliothek.Controls.Add(Me.lbbVersionV)
        Me.frmBibliothek.Controls.Add(Me.lbbBibBemV)
        Me.frmBibliothek.Controls.Add(Me.lbbTraegerV)
        Me.frmBibliothek.Controls.Add(Me.lbbBkzV)
        Me.frmBibliothek.Controls.Add(Me.lbbTmaV)
        Me.frmBibliothek.Controls.Add(Me.lbbBibWebv)
        Me.frmBibliothek.Controls.Add(Me.lbbBibTel2V)
        Me.frmBibliothek.Controls.Add(Me.lbbBibMailV)
        Me.frmBibliothek.Controls.Add(Me.lbbBibAdrV)
        Me.frmBibliothek.Controls.Add(Me.lbbBibTelV)
        Me.frmBibliothek.Controls.Add(Me.lbbBibOrtV)
        Me.frmBibliothek.Controls.Add(Me.lbbBibBezV)
        Me.frmBibliothek.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmBibliothek.ForeColor = System.Drawing.Color.Black
        Me.frmBibliothek.Location = New System.Drawing.Point(38, 245)
        Me.frmBibliothek.Name = "frmBibliothek"
        Me.frmBibliothek.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmBibliothek.Size = New System.Drawing.Size(960, 330)
        Me.frmBibliothek.TabIndex = 12
        Me.frmBibliothek.TabStop = False
        Me.frmBibliothek.Text = " Bibliotheksdaten "
        '
        'txtEBookKenn
        '
        Me.txtEBookKenn.AcceptsReturn = True
        Me.txtEBookKenn.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.txtEBookKenn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEBookKenn.CausesValidation = False
        Me.txtEBookKenn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEBookKenn.ForeColor = System.Drawing.Color.Black
        Me.txtEBookKenn.Location = New System.Drawing.Point(404, 184)
        Me.txtEBookKenn.MaxLength = 0
        Me.txtEBookKenn.Name = "txtEBookKenn"
        Me.txtEBookKenn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEBookKenn.Size = New System.Drawing.Size(66, 21)
        Me.txtEBookKenn.TabIndex = 10
        Me.txtEBookKenn.Text = "*11050*"
        Me.txtEBookKenn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbEBookKenn
        '
        Me.lbbEBookKenn.BackColor = System.Drawing.Color.Transparent
        Me.lbbEBookKenn.CausesValidation = False
        Me.lbbEBookKenn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbEBookKenn.ForeColor = System.Drawing.Color.Black
        Me.lbbEBookKenn.Location = New System.Drawing.Point(274, 187)
        Me.lbbEBookKenn.Name = "lbbEBookKenn"
        Me.lbbEBookKenn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbEBookKenn.Size = New System.Drawing.Size(124, 15)
        Me.lbbEBookKenn.TabIndex = 9
        Me.lbbEBookKenn.Text = "E-Med. Kennung"
        Me.lbbEBookKenn.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDruckV
        '
        Me.chkDruckV.BackColor = System.Drawing.Color.Transparent
        Me.chkDruckV.CausesValidation = False
        Me.chkDruckV.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDruckV.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDruckV.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkDruckV.ForeColor = System.Drawing.Color.Black
        Me.chkDruckV.Location = New System.Drawing.Point(500, 183)
        Me.chkDruckV.Name = "chkDruckV"
        Me.chkDruckV.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.chkDruckV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDruckV.Size = New System.Drawing.Size(206, 22)
        Me.chkDruckV.TabIndex = 11
        Me.chkDruckV.Text = "Drucken im Tab 'Verleih' erlaubt"
        Me.chkDruckV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDruckV.UseVisualStyleBackColor = False
        '
        'chkDruck
        '
        Me.chkDruck.BackColor = System.Drawing.Color.Transparent
        Me.chkDruck.CausesValidation = False
        Me.chkDruck.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDruck.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDruck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkDruck.ForeColor = System.Drawing.Color.Black
        Me.chkDruck.Location = New System.Drawing.Point(574, 156)
        Me.chkDruck.Name = "chkDruck"
        Me.chkDruck.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.chkDruck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDruck.Size = New System.Drawing.Size(132, 22)
        Me.chkDruck.TabIndex = 9
        Me.chkDruck.Text = "Drucken erlaubt"
        Me.chkDruck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkDruck.UseVisualStyleBackColor = False
        '
        'chkInet
        '
        Me.chkInet.BackColor = System.Drawing.Color.Transparent
        Me.chkInet.CausesValidation = False
        Me.chkInet.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkInet.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkInet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkInet.ForeColor = System.Drawing.Color.Black
        Me.chkInet.Location = New System.Drawing.Point(719, 156)
        Me.chkInet.Name = "chkInet"
        Me.chkInet.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.chkInet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkInet.Size = New System.Drawing.Size(200, 22)
        Me.chkInet.TabIndex = 12
        Me.chkInet.Text = "Internetzugang vorhanden"
        Me.chkInet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkInet.UseVisualStyleBackColor = False
        '
        'txtBibBem
        '
        Me.txtBibBem.AcceptsReturn = True
        Me.txtBibBem.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.txtBibBem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBibBem.CausesValidation = False
        Me.txtBibBem.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBibBem.ForeColor = System.Drawing.Color.Black
        Me.txtBibBem.Location = New System.Drawing.Point(104, 248)
        Me.txtBibBem.MaxLength = 0
        Me.txtBibBem.Name = "txtBibBem"
        Me.txtBibBem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBibBem.Size = New System.Drawing.Size(640, 21)
        Me.txtBibBem.TabIndex = 14
        Me.txtBibBem.Text = "Bemerkungen und Notitzen *****"
        '
        'txtTraeger
        '
        Me.txtTraeger.AcceptsReturn = True
        Me.txtTraeger.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.txtTraeger.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTraeger.CausesValidation = False
        Me.txtTraeger.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTraeger.ForeColor = System.Drawing.Color.Black
        Me.txtTraeger.Location = New System.Drawing.Point(104, 218)
        Me.txtTraeger.MaxLength = 0
        Me.txtTraeger.Name = "txtTraeger"
        Me.txtTraeger.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTraeger.Size = New System.Drawing.Size(640, 21)
        Me.txtTraeger.TabIndex = 13
        Me.txtTraeger.Text = "Pfarre Nirgendwo"
        '
        'txtBkz
        '
        Me.txtBkz.AcceptsReturn = True
        Me.txtBkz.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.txtBkz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBkz.CausesValidation = False
        Me.txtBkz.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBkz.ForeColor = System.Drawing.Color.Black
    End Sub

End Class
