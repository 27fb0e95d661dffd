Partial Class fMikroBibN
    Inherits System.Windows.Forms.Form

#Region "Vom Windows Form-Designer generierter Code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMikroBibN))
        '
        'txtBkz
        '
        Me.txtBkz.Location = New System.Drawing.Point(180, 157)
        Me.txtBkz.MaxLength = 0
        Me.txtBkz.Name = "txtBkz"
        Me.txtBkz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBkz.Size = New System.Drawing.Size(86, 21)
        Me.txtBkz.TabIndex = 7
        Me.txtBkz.Text = "8888-999 "
        Me.txtBkz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTma
        '
        Me.txtTma.AcceptsReturn = True
        Me.txtTma.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.txtTma.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTma.CausesValidation = False
        Me.txtTma.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTma.ForeColor = System.Drawing.Color.Black
        Me.txtTma.Location = New System.Drawing.Point(180, 184)
        Me.txtTma.MaxLength = 0
        Me.txtTma.Name = "txtTma"
        Me.txtTma.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTma.Size = New System.Drawing.Size(47, 21)
        Me.txtTma.TabIndex = 8
        Me.txtTma.Text = "777"
        Me.txtTma.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBibWeb
        '
        Me.txtBibWeb.AcceptsReturn = True
        Me.txtBibWeb.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.txtBibWeb.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBibWeb.CausesValidation = False
        Me.txtBibWeb.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBibWeb.ForeColor = System.Drawing.Color.Black
        Me.txtBibWeb.Location = New System.Drawing.Point(508, 126)
        Me.txtBibWeb.MaxLength = 0
        Me.txtBibWeb.Name = "txtBibWeb"
        Me.txtBibWeb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBibWeb.Size = New System.Drawing.Size(291, 21)
        Me.txtBibWeb.TabIndex = 6
        Me.txtBibWeb.Text = "http://www.bibliothek.nirgendwo.a"
        '
        'cmdBibDruck
        '
        Me.cmdBibDruck.BackColor = System.Drawing.Color.Silver
        Me.cmdBibDruck.CausesValidation = False
        Me.cmdBibDruck.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBibDruck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBibDruck.ForeColor = System.Drawing.Color.Black
        Me.cmdBibDruck.Location = New System.Drawing.Point(783, 249)
        Me.cmdBibDruck.Name = "cmdBibDruck"
        Me.cmdBibDruck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBibDruck.Size = New System.Drawing.Size(136, 29)
        Me.cmdBibDruck.TabIndex = 16
        Me.cmdBibDruck.Text = "Drucken"
        Me.cmdBibDruck.UseVisualStyleBackColor = False
        '
        'txtBibTel2
        '
        Me.txtBibTel2.AcceptsReturn = True
        Me.txtBibTel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.txtBibTel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBibTel2.CausesValidation = False
        Me.txtBibTel2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBibTel2.ForeColor = System.Drawing.Color.Black
        Me.txtBibTel2.Location = New System.Drawing.Point(508, 94)
        Me.txtBibTel2.MaxLength = 0
        Me.txtBibTel2.Name = "txtBibTel2"
        Me.txtBibTel2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBibTel2.Size = New System.Drawing.Size(291, 21)
        Me.txtBibTel2.TabIndex = 4
        Me.txtBibTel2.Text = "0222 / 999 888 777"
        '
        'txtBibMail
        '
        Me.txtBibMail.AcceptsReturn = True
        Me.txtBibMail.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.txtBibMail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBibMail.CausesValidation = False
        Me.txtBibMail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBibMail.ForeColor = System.Drawing.Color.Black
        Me.txtBibMail.Location = New System.Drawing.Point(104, 126)
        Me.txtBibMail.MaxLength = 0
        Me.txtBibMail.Name = "txtBibMail"
        Me.txtBibMail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBibMail.Size = New System.Drawing.Size(289, 21)
        Me.txtBibMail.TabIndex = 5
        Me.txtBibMail.Text = "bibliothek@nirgendwo.at"
        '
        'txtBibAdr
        '
        Me.txtBibAdr.AcceptsReturn = True
        Me.txtBibAdr.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.txtBibAdr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBibAdr.CausesValidation = False
        Me.txtBibAdr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBibAdr.ForeColor = System.Drawing.Color.Black
        Me.txtBibAdr.Location = New System.Drawing.Point(508, 63)
        Me.txtBibAdr.MaxLength = 0
        Me.txtBibAdr.Name = "txtBibAdr"
        Me.txtBibAdr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBibAdr.Size = New System.Drawing.Size(291, 21)
        Me.txtBibAdr.TabIndex = 2
        Me.txtBibAdr.Text = "In der Gasse 55"
        '
        'txtBibTel1
        '
        Me.txtBibTel1.AcceptsReturn = True
        Me.txtBibTel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.txtBibTel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBibTel1.CausesValidation = False
        Me.txtBibTel1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBibTel1.ForeColor = System.Drawing.Color.Black
        Me.txtBibTel1.Location = New System.Drawing.Point(104, 94)
        Me.txtBibTel1.MaxLength = 0
        Me.txtBibTel1.Name = "txtBibTel1"
        Me.txtBibTel1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBibTel1.Size = New System.Drawing.Size(289, 21)
        Me.txtBibTel1.TabIndex = 3
        Me.txtBibTel1.Text = "0111 / 333 444 555"
        '
        'cmdBibSav
        '
        Me.cmdBibSav.BackColor = System.Drawing.Color.Silver
        Me.cmdBibSav.CausesValidation = False
        Me.cmdBibSav.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBibSav.ForeColor = System.Drawing.Color.Black
        Me.cmdBibSav.Location = New System.Drawing.Point(783, 214)
        Me.cmdBibSav.Name = "cmdBibSav"
        Me.cmdBibSav.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBibSav.Size = New System.Drawing.Size(136, 29)
        Me.cmdBibSav.TabIndex = 15
        Me.cmdBibSav.Text = "Speichern"
        Me.cmdBibSav.UseVisualStyleBackColor = False
        '
        'txtBibOrt
        '
        Me.txtBibOrt.AcceptsReturn = True
        Me.txtBibOrt.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.txtBibOrt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBibOrt.CausesValidation = False
        Me.txtBibOrt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBibOrt.ForeColor = System.Drawing.Color.Black
        Me.txtBibOrt.Location = New System.Drawing.Point(104, 63)
        Me.txtBibOrt.MaxLength = 0
        Me.txtBibOrt.Name = "txtBibOrt"
        Me.txtBibOrt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBibOrt.Size = New System.Drawing.Size(289, 21)
        Me.txtBibOrt.TabIndex = 1
        Me.txtBibOrt.Text = "9999 Irgendwo"
        '
        'txtBibBez
        '
        Me.txtBibBez.AcceptsReturn = True
        Me.txtBibBez.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.txtBibBez.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBibBez.CausesValidation = False
        Me.txtBibBez.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBibBez.ForeColor = System.Drawing.Color.Black
        Me.txtBibBez.Location = New System.Drawing.Point(242, 35)
        Me.txtBibBez.MaxLength = 0
        Me.txtBibBez.Name = "txtBibBez"
        Me.txtBibBez.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBibBez.Size = New System.Drawing.Size(589, 21)
        Me.txtBibBez.TabIndex = 0
        Me.txtBibBez.Text = "Öffntliche Biliothek der Pfarre Irgendwo"
        '
        'lblVersDat
        '
        Me.lblVersDat.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblVersDat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVersDat.CausesValidation = False
        Me.lblVersDat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVersDat.ForeColor = System.Drawing.Color.Black
        Me.lblVersDat.Location = New System.Drawing.Point(260, 289)
        Me.lblVersDat.Name = "lblVersDat"
        Me.lblVersDat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVersDat.Size = New System.Drawing.Size(94, 22)
        Me.lblVersDat.TabIndex = 30
        Me.lblVersDat.Text = "22.12.2022"
        Me.lblVersDat.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblVersion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblVersion.CausesValidation = False
        Me.lblVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVersion.ForeColor = System.Drawing.Color.Black
        Me.lblVersion.Location = New System.Drawing.Point(122, 289)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVersion.Size = New System.Drawing.Size(70, 22)
        Me.lblVersion.TabIndex = 28
        Me.lblVersion.Text = "9.99"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblInst
        '
        Me.lblInst.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblInst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInst.CausesValidation = False
        Me.lblInst.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInst.ForeColor = System.Drawing.Color.Black
        Me.lblInst.Location = New System.Drawing.Point(550, 289)
        Me.lblInst.Name = "lblInst"
        Me.lblInst.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInst.Size = New System.Drawing.Size(94, 22)
        Me.lblInst.TabIndex = 32
        Me.lblInst.Text = "23.11.2011"
        Me.lblInst.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbbInstV
        '
        Me.lbbInstV.BackColor = System.Drawing.Color.Transparent
        Me.lbbInstV.CausesValidation = False
        Me.lbbInstV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbInstV.ForeColor = System.Drawing.Color.Black
        Me.lbbInstV.Location = New System.Drawing.Point(424, 293)
        Me.lbbInstV.Name = "lbbInstV"
        Me.lbbInstV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbInstV.Size = New System.Drawing.Size(120, 15)
        Me.lbbInstV.TabIndex = 31
        Me.lbbInstV.Text = "Datenbank vom"
        Me.lbbInstV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbbVomV
        '
        Me.lbbVomV.BackColor = System.Drawing.Color.Transparent
        Me.lbbVomV.CausesValidation = False
        Me.lbbVomV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbVomV.ForeColor = System.Drawing.Color.Black
        Me.lbbVomV.Location = New System.Drawing.Point(217, 293)
        Me.lbbVomV.Name = "lbbVomV"
        Me.lbbVomV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbVomV.Size = New System.Drawing.Size(42, 15)
        Me.lbbVomV.TabIndex = 29
        Me.lbbVomV.Text = "vom"
        Me.lbbVomV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbbVersionV
        '
        Me.lbbVersionV.BackColor = System.Drawing.Color.Transparent
        Me.lbbVersionV.CausesValidation = False
        Me.lbbVersionV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbVersionV.ForeColor = System.Drawing.Color.Black
        Me.lbbVersionV.Location = New System.Drawing.Point(54, 293)
        Me.lbbVersionV.Name = "lbbVersionV"
        Me.lbbVersionV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbVersionV.Size = New System.Drawing.Size(64, 15)
        Me.lbbVersionV.TabIndex = 27
        Me.lbbVersionV.Text = "Version"
        Me.lbbVersionV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbbBibBemV
        '
        Me.lbbBibBemV.BackColor = System.Drawing.Color.Transparent
        Me.lbbBibBemV.CausesValidation = False
        Me.lbbBibBemV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbBibBemV.ForeColor = System.Drawing.Color.Black
        Me.lbbBibBemV.Location = New System.Drawing.Point(49, 251)
        Me.lbbBibBemV.Name = "lbbBibBemV"
        Me.lbbBibBemV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbBibBemV.Size = New System.Drawing.Size(48, 15)
        Me.lbbBibBemV.TabIndex = 26
        Me.lbbBibBemV.Text = "Bem."
        Me.lbbBibBemV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbbTraegerV
        '
        Me.lbbTraegerV.BackColor = System.Drawing.Color.Transparent
        Me.lbbTraegerV.CausesValidation = False
        Me.lbbTraegerV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbTraegerV.ForeColor = System.Drawing.Color.Black
        Me.lbbTraegerV.Location = New System.Drawing.Point(43, 221)
        Me.lbbTraegerV.Name = "lbbTraegerV"
        Me.lbbTraegerV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbTraegerV.Size = New System.Drawing.Size(54, 15)
        Me.lbbTraegerV.TabIndex = 25
        Me.lbbTraegerV.Text = "Träger"
        Me.lbbTraegerV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbbBkzV
        '
        Me.lbbBkzV.BackColor = System.Drawing.Color.Transparent
        Me.lbbBkzV.CausesValidation = False
        Me.lbbBkzV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbBkzV.ForeColor = System.Drawing.Color.Black
        Me.lbbBkzV.Location = New System.Drawing.Point(48, 160)
        Me.lbbBkzV.Name = "lbbBkzV"
        Me.lbbBkzV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbBkzV.Size = New System.Drawing.Size(126, 15)
        Me.lbbBkzV.TabIndex = 23
        Me.lbbBkzV.Text = "BKZ = ROZ+LZL"
        Me.lbbBkzV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbbTmaV
        '
        Me.lbbTmaV.BackColor = System.Drawing.Color.Transparent
        Me.lbbTmaV.CausesValidation = False
        Me.lbbTmaV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbTmaV.ForeColor = System.Drawing.Color.Black
        Me.lbbTmaV.Location = New System.Drawing.Point(134, 187)
        Me.lbbTmaV.Name = "lbbTmaV"
        Me.lbbTmaV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbTmaV.Size = New System.Drawing.Size(40, 15)
        Me.lbbTmaV.TabIndex = 24
        Me.lbbTmaV.Text = "TMA"
        Me.lbbTmaV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbbBibWebv
        '
        Me.lbbBibWebv.BackColor = System.Drawing.Color.Transparent
        Me.lbbBibWebv.CausesValidation = False
        Me.lbbBibWebv.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbBibWebv.ForeColor = System.Drawing.Color.Black
        Me.lbbBibWebv.Location = New System.Drawing.Point(443, 129)
        Me.lbbBibWebv.Name = "lbbBibWebv"
        Me.lbbBibWebv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbBibWebv.Size = New System.Drawing.Size(60, 15)
        Me.lbbBibWebv.TabIndex = 22
        Me.lbbBibWebv.Text = "Web"
        Me.lbbBibWebv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbbBibTel2V
        '
        Me.lbbBibTel2V.BackColor = System.Drawing.Color.Transparent
        Me.lbbBibTel2V.CausesValidation = False
        Me.lbbBibTel2V.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbBibTel2V.ForeColor = System.Drawing.Color.Black
        Me.lbbBibTel2V.Location = New System.Drawing.Point(431, 97)
        Me.lbbBibTel2V.Name = "lbbBibTel2V"
        Me.lbbBibTel2V.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbBibTel2V.Size = New System.Drawing.Size(72, 15)
        Me.lbbBibTel2V.TabIndex = 20
        Me.lbbBibTel2V.Text = "Telefon 2"
        Me.lbbBibTel2V.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbbBibMailV
        '
        Me.lbbBibMailV.BackColor = System.Drawing.Color.Transparent
        Me.lbbBibMailV.CausesValidation = False
        Me.lbbBibMailV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbBibMailV.ForeColor = System.Drawing.Color.Black
        Me.lbbBibMailV.Location = New System.Drawing.Point(45, 129)
        Me.lbbBibMailV.Name = "lbbBibMailV"
        Me.lbbBibMailV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbBibMailV.Size = New System.Drawing.Size(52, 15)
        Me.lbbBibMailV.TabIndex = 21
        Me.lbbBibMailV.Text = "Mail"
        Me.lbbBibMailV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbbBibAdrV
        '
        Me.lbbBibAdrV.BackColor = System.Drawing.Color.Transparent
        Me.lbbBibAdrV.CausesValidation = False
        Me.lbbBibAdrV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbBibAdrV.ForeColor = System.Drawing.Color.Black
        Me.lbbBibAdrV.Location = New System.Drawing.Point(435, 66)
        Me.lbbBibAdrV.Name = "lbbBibAdrV"
        Me.lbbBibAdrV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbBibAdrV.Size = New System.Drawing.Size(68, 15)
        Me.lbbBibAdrV.TabIndex = 18
        Me.lbbBibAdrV.Text = "Adresse"
        Me.lbbBibAdrV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbbBibTelV
        '
        Me.lbbBibTelV.BackColor = System.Drawing.Color.Transparent
        Me.lbbBibTelV.CausesValidation = False
        Me.lbbBibTelV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbBibTelV.ForeColor = System.Drawing.Color.Black
        Me.lbbBibTelV.Location = New System.Drawing.Point(33, 97)
        Me.lbbBibTelV.Name = "lbbBibTelV"
        Me.lbbBibTelV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbBibTelV.Size = New System.Drawing.Size(64, 15)
        Me.lbbBibTelV.TabIndex = 19
        Me.lbbBibTelV.Text = "Telefon"
        Me.lbbBibTelV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbbBibOrtV
        '
        Me.lbbBibOrtV.BackColor = System.Drawing.Color.Transparent
        Me.lbbBibOrtV.CausesValidation = False
        Me.lbbBibOrtV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbBibOrtV.ForeColor = System.Drawing.Color.Black
        Me.lbbBibOrtV.Location = New System.Drawing.Point(65, 66)
        Me.lbbBibOrtV.Name = "lbbBibOrtV"
        Me.lbbBibOrtV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbBibOrtV.Size = New System.Drawing.Size(32, 15)
        Me.lbbBibOrtV.TabIndex = 17
        Me.lbbBibOrtV.Text = "Ort"
        Me.lbbBibOrtV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbbBibBezV
        '
        Me.lbbBibBezV.BackColor = System.Drawing.Color.Transparent
        Me.lbbBibBezV.CausesValidation = False
        Me.lbbBibBezV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbBibBezV.ForeColor = System.Drawing.Color.Black
        Me.lbbBibBezV.Location = New System.Drawing.Point(36, 37)
        Me.lbbBibBezV.Name = "lbbBibBezV"
        Me.lbbBibBezV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbBibBezV.Size = New System.Drawing.Size(200, 15)
        Me.lbbBibBezV.TabIndex = 16
        Me.lbbBibBezV.Text = "Bezeichnung der Bibliothek"
        Me.lbbBibBezV.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbEnd
        '
        Me.tbEnd.BackColor = System.Drawing.Color.Gainsboro
        Me.tbEnd.CausesValidation = False
        Me.tbEnd.Controls.Add(Me.chkDbFil)
        Me.tbEnd.Controls.Add(Me.Label21)
        Me.tbEnd.Controls.Add(Me.lbbDatenbank)
        Me.tbEnd.Controls.Add(Me.lblDatenbank)
        Me.tbEnd.Controls.Add(Me.cmdKompakt)
        Me.tbEnd.Controls.Add(Me.cmdSichernNeu)
        Me.tbEnd.Controls.Add(Me.cmdEnde)
        Me.tbEnd.Controls.Add(Me.cmdSichern)
        Me.tbEnd.Controls.Add(Me.lblSav)
        Me.tbEnd.Controls.Add(Me.lbbSav)
        Me.tbEnd.ForeColor = System.Drawing.Color.Black
        Me.tbEnd.Location = New System.Drawing.Point(4, 44)
        Me.tbEnd.Name = "tbEnd"
        Me.tbEnd.Size = New System.Drawing.Size(1038, 612)
        Me.tbEnd.TabIndex = 6
        Me.tbEnd.Text = "Ende"
        '
        'chkDbFil
        '
        Me.chkDbFil.BackColor = System.Drawing.Color.Transparent
        Me.chkDbFil.CausesValidation = False
        Me.chkDbFil.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDbFil.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkDbFil.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDbFil.ForeColor = System.Drawing.Color.Black
        Me.chkDbFil.Location = New System.Drawing.Point(225, 343)
        Me.chkDbFil.Name = "chkDbFil"
        Me.chkDbFil.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.chkDbFil.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDbFil.Size = New System.Drawing.Size(588, 28)
        Me.chkDbFil.TabIndex = 28
        Me.chkDbFil.Text = "sDbFil = """" --- Zum Testen von verschiedenen Datenbanken"
        Me.chkDbFil.UseVisualStyleBackColor = False
        Me.chkDbFil.Visible = False
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.CausesValidation = False
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(159, 13)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(0, 15)
        Me.Label21.TabIndex = 27
        '
        'lbbDatenbank
        '
        Me.lbbDatenbank.AutoSize = True
        Me.lbbDatenbank.BackColor = System.Drawing.Color.Transparent
        Me.lbbDatenbank.CausesValidation = False
        Me.lbbDatenbank.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbDatenbank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbDatenbank.ForeColor = System.Drawing.Color.Black
        Me.lbbDatenbank.Location = New System.Drawing.Point(225, 63)
        Me.lbbDatenbank.Name = "lbbDatenbank"
        Me.lbbDatenbank.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbDatenbank.Size = New System.Drawing.Size(67, 15)
        Me.lbbDatenbank.TabIndex = 6
        Me.lbbDatenbank.Text = "Datenbank"
        '
        'lblDatenbank
        '
        Me.lblDatenbank.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblDatenbank.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDatenbank.CausesValidation = False
        Me.lblDatenbank.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDatenbank.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDatenbank.ForeColor = System.Drawing.Color.Black
        Me.lblDatenbank.Location = New System.Drawing.Point(225, 84)
        Me.lblDatenbank.Name = "lblDatenbank"
        Me.lblDatenbank.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDatenbank.Size = New System.Drawing.Size(588, 24)
        Me.lblDatenbank.TabIndex = 4
        Me.lblDatenbank.Text = "***E:\Bibliothek\0423Mikrobib.mdb***"
        Me.lblDatenbank.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'cmdKompakt
        '
        Me.cmdKompakt.BackColor = System.Drawing.Color.Silver
        Me.cmdKompakt.CausesValidation = False
        Me.cmdKompakt.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdKompakt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdKompakt.ForeColor = System.Drawing.Color.Black
        Me.cmdKompakt.Location = New System.Drawing.Point(316, 216)
        Me.cmdKompakt.Name = "cmdKompakt"
        Me.cmdKompakt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdKompakt.Size = New System.Drawing.Size(398, 29)
        Me.cmdKompakt.TabIndex = 3
        Me.cmdKompakt.Text = "Datenbank vor dem Sichern bereinigen"
        Me.cmdKompakt.UseVisualStyleBackColor = False
        '
        'cmdSichernNeu
        '
        Me.cmdSichernNeu.BackColor = System.Drawing.Color.Silver
        Me.cmdSichernNeu.CausesValidation = False
        Me.cmdSichernNeu.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSichernNeu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSichernNeu.ForeColor = System.Drawing.Color.Black
        Me.cmdSichernNeu.Location = New System.Drawing.Point(316, 181)
        Me.cmdSichernNeu.Name = "cmdSichernNeu"
        Me.cmdSichernNeu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSichernNeu.Size = New System.Drawing.Size(398, 29)
        Me.cmdSichernNeu.TabIndex = 2
        Me.cmdSichernNeu.Text = "Anderen Ordner zur Datensicherung wählen"
        Me.cmdSichernNeu.UseVisualStyleBackColor = False
        '
        'cmdEnde
        '
        Me.cmdEnde.BackColor = System.Drawing.Color.Silver
        Me.cmdEnde.CausesValidation = False
        Me.cmdEnde.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEnde.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEnde.ForeColor = System.Drawing.Color.Black
        Me.cmdEnde.Location = New System.Drawing.Point(618, 262)
        Me.cmdEnde.Name = "cmdEnde"
        Me.cmdEnde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEnde.Size = New System.Drawing.Size(195, 38)
        Me.cmdEnde.TabIndex = 1
        Me.cmdEnde.Text = "Ende ohne Sicherung"
        Me.cmdEnde.UseVisualStyleBackColor = False
        '
        'cmdSichern
        '
        Me.cmdSichern.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdSichern.CausesValidation = False
        Me.cmdSichern.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSichern.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSichern.ForeColor = System.Drawing.Color.Black
        Me.cmdSichern.Location = New System.Drawing.Point(225, 262)
        Me.cmdSichern.Name = "cmdSichern"
        Me.cmdSichern.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSichern.Size = New System.Drawing.Size(195, 38)
        Me.cmdSichern.TabIndex = 0
        Me.cmdSichern.Text = "Sichern && beenden"
        Me.cmdSichern.UseVisualStyleBackColor = False
        '
        'lblSav
        '
        Me.lblSav.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSav.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSav.CausesValidation = False
        Me.lblSav.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSav.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSav.ForeColor = System.Drawing.Color.Black
        Me.lblSav.Location = New System.Drawing.Point(225, 143)
        Me.lblSav.Name = "lblSav"
        Me.lblSav.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSav.Size = New System.Drawing.Size(588, 24)
        Me.lblSav.TabIndex = 5
        Me.lblSav.Text = "***E:\Bibliothek\0423Mikrobib.mdb***"
        Me.lblSav.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbbSav
        '
        Me.lbbSav.AutoSize = True
        Me.lbbSav.BackColor = System.Drawing.Color.Transparent
        Me.lbbSav.CausesValidation = False
        Me.lbbSav.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbSav.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbSav.ForeColor = System.Drawing.Color.Black
        Me.lbbSav.Location = New System.Drawing.Point(225, 124)
        Me.lbbSav.Name = "lbbSav"
        Me.lbbSav.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbSav.Size = New System.Drawing.Size(155, 15)
        Me.lbbSav.TabIndex = 7
        Me.lbbSav.Text = "Ordner zur Datensicherung"
        '
        'cmdAktWeiter
        '
        Me.cmdAktWeiter.BackColor = System.Drawing.Color.Silver
        Me.cmdAktWeiter.CausesValidation = False
        Me.cmdAktWeiter.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAktWeiter.ForeColor = System.Drawing.Color.Black
        Me.cmdAktWeiter.Location = New System.Drawing.Point(545, 17)
        Me.cmdAktWeiter.Name = "cmdAktWeiter"
        Me.cmdAktWeiter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAktWeiter.Size = New System.Drawing.Size(128, 29)
        Me.cmdAktWeiter.TabIndex = 8
        Me.cmdAktWeiter.Text = "Aktion verlängern"
        Me.cmdAktWeiter.UseVisualStyleBackColor = False
        '
        'fMikroBibN
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1070, 683)
        Me.Controls.Add(Me.tbMbN)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Name = "fMikroBibN"
        Me.Text = "Hauptformular"
        Me.tbMbN.ResumeLayout(False)
        Me.tbVerl.ResumeLayout(False)
        Me.tbVerl.PerformLayout()
        CType(Me.grdEntl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbBen.ResumeLayout(False)
        Me.tbBen.PerformLayout()
        Me.frmKillB.ResumeLayout(False)
        CType(Me.grdBen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmSuchB.ResumeLayout(False)
        Me.frmSuchB.PerformLayout()
        Me.tbMed.ResumeLayout(False)
        Me.tbMed.PerformLayout()
        CType(Me.grdMed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmSuchM.ResumeLayout(False)
        Me.frmSuchM.PerformLayout()
        Me.frmKillM.ResumeLayout(False)
        Me.tbMahnStat.ResumeLayout(False)
        Me.tbMahnStat.PerformLayout()
        Me.frmNeu.ResumeLayout(False)
        Me.frmNeu.PerformLayout()
        Me.frmHitS.ResumeLayout(False)
        Me.frmHitS.PerformLayout()
        Me.frmEntlS.ResumeLayout(False)
        Me.frmEntlS.PerformLayout()
        Me.frmMedienS.ResumeLayout(False)
        Me.frmMedienS.PerformLayout()
        Me.frmLangZeitS.ResumeLayout(False)
        Me.frmLangZeitS.PerformLayout()
        Me.frmMahnS.ResumeLayout(False)
        Me.frmMahnS.PerformLayout()
        Me.frmStatistikS.ResumeLayout(False)
        Me.frmStatistikS.PerformLayout()
        Me.tbSysGeb.ResumeLayout(False)
        Me.tbSysGeb.PerformLayout()
        Me.frmAktionG.ResumeLayout(False)
        Me.frmAktionG.PerformLayout()
        Me.frmGebBasisG.ResumeLayout(False)
        Me.frmGebBasisG.PerformLayout()
        CType(Me.grdSysGeb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbVerwLgr.ResumeLayout(False)
        Me.frmPW.ResumeLayout(False)
        Me.frmFreieNummern.ResumeLayout(False)
        Me.frmFreieNummern.PerformLayout()
        Me.frmReservierung.ResumeLayout(False)
        Me.frmReservierung.PerformLayout()
        Me.frmBibliothek.ResumeLayout(False)
        Me.frmBibliothek.PerformLayout()
        Me.tbEnd.ResumeLayout(False)
        Me.tbEnd.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
