Partial Class fMikroBibN
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        'NameB
        '
        Me.NameB.HeaderText = "Name"
        Me.NameB.Name = "NameB"
        Me.NameB.ReadOnly = True
        Me.NameB.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.NameB.Width = 180
        '
        'AdresseB
        '
        Me.AdresseB.DataPropertyName = "LAdr"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.AdresseB.DefaultCellStyle = DataGridViewCellStyle7
        Me.AdresseB.HeaderText = "Adresse"
        Me.AdresseB.Name = "AdresseB"
        Me.AdresseB.ReadOnly = True
        Me.AdresseB.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AdresseB.Width = 260
        '
        'MitleserB
        '
        Me.MitleserB.DataPropertyName = "MITLESER"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.MitleserB.DefaultCellStyle = DataGridViewCellStyle8
        Me.MitleserB.HeaderText = "Mitleser"
        Me.MitleserB.Name = "MitleserB"
        Me.MitleserB.ReadOnly = True
        Me.MitleserB.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MitleserB.Width = 65
        '
        'LGrB
        '
        Me.LGrB.DataPropertyName = "LGR"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LGrB.DefaultCellStyle = DataGridViewCellStyle9
        Me.LGrB.HeaderText = "Gruppe"
        Me.LGrB.Name = "LGrB"
        Me.LGrB.ReadOnly = True
        Me.LGrB.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.LGrB.Width = 60
        '
        'SaldoB
        '
        Me.SaldoB.DataPropertyName = "SALDO"
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle10.Format = "0.00"
        Me.SaldoB.DefaultCellStyle = DataGridViewCellStyle10
        Me.SaldoB.HeaderText = "Saldo"
        Me.SaldoB.Name = "SaldoB"
        Me.SaldoB.ReadOnly = True
        Me.SaldoB.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SaldoB.Width = 60
        '
        'ZuletztB
        '
        Me.ZuletztB.DataPropertyName = "ZULETZT"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.Format = "d"
        DataGridViewCellStyle11.NullValue = Nothing
        Me.ZuletztB.DefaultCellStyle = DataGridViewCellStyle11
        Me.ZuletztB.HeaderText = "Zuletzt"
        Me.ZuletztB.Name = "ZuletztB"
        Me.ZuletztB.ReadOnly = True
        Me.ZuletztB.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ZuletztB.Width = 90
        '
        'JKDatum
        '
        Me.JKDatum.DataPropertyName = "JK"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle15.Format = "d"
        DataGridViewCellStyle15.NullValue = Nothing
        Me.JKDatum.DefaultCellStyle = DataGridViewCellStyle15
        Me.JKDatum.HeaderText = "Jahreskarte"
        Me.JKDatum.Name = "JKDatum"
        Me.JKDatum.ReadOnly = True
        Me.JKDatum.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.JKDatum.Width = 90
        '
        'EntlJB
        '
        Me.EntlJB.DataPropertyName = "LENTLA"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.EntlJB.DefaultCellStyle = DataGridViewCellStyle12
        Me.EntlJB.HeaderText = "Entl.A"
        Me.EntlJB.Name = "EntlJB"
        Me.EntlJB.ReadOnly = True
        Me.EntlJB.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.EntlJB.Width = 50
        '
        'LMarkB
        '
        Me.LMarkB.DataPropertyName = "LMARK"
        Me.LMarkB.HeaderText = "M"
        Me.LMarkB.Name = "LMarkB"
        Me.LMarkB.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.LMarkB.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.LMarkB.Width = 40
        '
        'lblAnzB
        '
        Me.lblAnzB.BackColor = System.Drawing.Color.Blue
        Me.lblAnzB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAnzB.CausesValidation = False
        Me.lblAnzB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAnzB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnzB.ForeColor = System.Drawing.Color.White
        Me.lblAnzB.Location = New System.Drawing.Point(536, 28)
        Me.lblAnzB.Name = "lblAnzB"
        Me.lblAnzB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAnzB.Size = New System.Drawing.Size(50, 19)
        Me.lblAnzB.TabIndex = 10
        Me.lblAnzB.Text = "555"
        Me.lblAnzB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblResB
        '
        Me.lblResB.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblResB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblResB.CausesValidation = False
        Me.lblResB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResB.ForeColor = System.Drawing.Color.Black
        Me.lblResB.Location = New System.Drawing.Point(889, 27)
        Me.lblResB.Name = "lblResB"
        Me.lblResB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResB.Size = New System.Drawing.Size(131, 20)
        Me.lblResB.TabIndex = 15
        Me.lblResB.Text = "678"
        Me.lblResB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEntlB
        '
        Me.lblEntlB.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblEntlB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEntlB.CausesValidation = False
        Me.lblEntlB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEntlB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntlB.ForeColor = System.Drawing.Color.Black
        Me.lblEntlB.Location = New System.Drawing.Point(593, 28)
        Me.lblEntlB.Name = "lblEntlB"
        Me.lblEntlB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEntlB.Size = New System.Drawing.Size(290, 19)
        Me.lblEntlB.TabIndex = 11
        Me.lblEntlB.Text = "678"
        Me.lblEntlB.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdJKB
        '
        Me.cmdJKB.BackColor = System.Drawing.Color.Silver
        Me.cmdJKB.CausesValidation = False
        Me.cmdJKB.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdJKB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJKB.ForeColor = System.Drawing.Color.Black
        Me.cmdJKB.Location = New System.Drawing.Point(536, 90)
        Me.cmdJKB.Name = "cmdJKB"
        Me.cmdJKB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdJKB.Size = New System.Drawing.Size(154, 30)
        Me.cmdJKB.TabIndex = 2
        Me.cmdJKB.Text = "Zeitkarte ???"
        Me.cmdJKB.UseVisualStyleBackColor = False
        '
        'cmdBemB
        '
        Me.cmdBemB.BackColor = System.Drawing.Color.Silver
        Me.cmdBemB.CausesValidation = False
        Me.cmdBemB.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBemB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBemB.ForeColor = System.Drawing.Color.Black
        Me.cmdBemB.Location = New System.Drawing.Point(536, 55)
        Me.cmdBemB.Name = "cmdBemB"
        Me.cmdBemB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBemB.Size = New System.Drawing.Size(154, 30)
        Me.cmdBemB.TabIndex = 1
        Me.cmdBemB.Text = "Bemerkung ???"
        Me.cmdBemB.UseVisualStyleBackColor = False
        '
        'frmSuchB
        '
        Me.frmSuchB.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.frmSuchB.CausesValidation = False
        Me.frmSuchB.Controls.Add(Me.cmdMarkB)
        Me.frmSuchB.Controls.Add(Me.txtBisNrB)
        Me.frmSuchB.Controls.Add(Me.cmdSuchB)
        Me.frmSuchB.Controls.Add(Me.cmdAlleB)
        Me.frmSuchB.Controls.Add(Me.txtStrB)
        Me.frmSuchB.Controls.Add(Me.txtOrtB)
        Me.frmSuchB.Controls.Add(Me.txtVNameB)
        Me.frmSuchB.Controls.Add(Me.txtNameB)
        Me.frmSuchB.Controls.Add(Me.txtVonNrB)
        Me.frmSuchB.Controls.Add(Me.lbbSortBisB)
        Me.frmSuchB.Controls.Add(Me.lbbSortVonB)
        Me.frmSuchB.Controls.Add(Me.lbbWoStrB)
        Me.frmSuchB.Controls.Add(Me.lbbWoOrtB)
        Me.frmSuchB.Controls.Add(Me.lbbWoVNameB)
        Me.frmSuchB.Controls.Add(Me.lbbWoFNameB)
        Me.frmSuchB.Controls.Add(Me.lbbWoNrB)
        Me.frmSuchB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.frmSuchB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmSuchB.ForeColor = System.Drawing.Color.Black
        Me.frmSuchB.Location = New System.Drawing.Point(16, 14)
        Me.frmSuchB.Name = "frmSuchB"
        Me.frmSuchB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmSuchB.Size = New System.Drawing.Size(505, 103)
        Me.frmSuchB.TabIndex = 0
        Me.frmSuchB.TabStop = False
        Me.frmSuchB.Text = " Suchen "
        '
        'cmdMarkB
        '
        Me.cmdMarkB.BackColor = System.Drawing.Color.Silver
        Me.cmdMarkB.CausesValidation = False
        Me.cmdMarkB.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMarkB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMarkB.ForeColor = System.Drawing.Color.Black
        Me.cmdMarkB.Location = New System.Drawing.Point(341, 63)
        Me.cmdMarkB.Name = "cmdMarkB"
        Me.cmdMarkB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMarkB.Size = New System.Drawing.Size(133, 29)
        Me.cmdMarkB.TabIndex = 8
        Me.cmdMarkB.Text = "markierte zeigen"
        Me.cmdMarkB.UseVisualStyleBackColor = False
        '
        'txtBisNrB
        '
        Me.txtBisNrB.AcceptsReturn = True
        Me.txtBisNrB.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtBisNrB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBisNrB.CausesValidation = False
        Me.txtBisNrB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBisNrB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBisNrB.ForeColor = System.Drawing.Color.Black
        Me.txtBisNrB.Location = New System.Drawing.Point(46, 59)
        Me.txtBisNrB.MaxLength = 0
        Me.txtBisNrB.Name = "txtBisNrB"
        Me.txtBisNrB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBisNrB.Size = New System.Drawing.Size(52, 20)
        Me.txtBisNrB.TabIndex = 1
        Me.txtBisNrB.Text = "876"
        Me.txtBisNrB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdSuchB
        '
        Me.cmdSuchB.BackColor = System.Drawing.Color.Silver
        Me.cmdSuchB.CausesValidation = False
        Me.cmdSuchB.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSuchB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSuchB.ForeColor = System.Drawing.Color.Black
        Me.cmdSuchB.Location = New System.Drawing.Point(119, 63)
        Me.cmdSuchB.Name = "cmdSuchB"
        Me.cmdSuchB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSuchB.Size = New System.Drawing.Size(104, 29)
        Me.cmdSuchB.TabIndex = 6
        Me.cmdSuchB.Text = "suchen"
        Me.cmdSuchB.UseVisualStyleBackColor = False
        '
        'cmdAlleB
        '
        Me.cmdAlleB.BackColor = System.Drawing.Color.Silver
        Me.cmdAlleB.CausesValidation = False
        Me.cmdAlleB.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAlleB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlleB.ForeColor = System.Drawing.Color.Black
        Me.cmdAlleB.Location = New System.Drawing.Point(230, 63)
        Me.cmdAlleB.Name = "cmdAlleB"
        Me.cmdAlleB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAlleB.Size = New System.Drawing.Size(104, 29)
        Me.cmdAlleB.TabIndex = 7
        Me.cmdAlleB.Text = "alle anzeigen"
        Me.cmdAlleB.UseVisualStyleBackColor = False
        '
        'txtStrB
        '
        Me.txtStrB.AcceptsReturn = True
        Me.txtStrB.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtStrB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStrB.CausesValidation = False
        Me.txtStrB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStrB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStrB.ForeColor = System.Drawing.Color.Black
        Me.txtStrB.Location = New System.Drawing.Point(395, 32)
        Me.txtStrB.MaxLength = 0
        Me.txtStrB.Name = "txtStrB"
        Me.txtStrB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStrB.Size = New System.Drawing.Size(104, 20)
        Me.txtStrB.TabIndex = 5
        Me.txtStrB.Text = "Musterweg"
        '
        'txtOrtB
        '
        Me.txtOrtB.AcceptsReturn = True
        Me.txtOrtB.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOrtB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrtB.CausesValidation = False
        Me.txtOrtB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOrtB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrtB.ForeColor = System.Drawing.Color.Black
        Me.txtOrtB.Location = New System.Drawing.Point(294, 32)
        Me.txtOrtB.MaxLength = 0
        Me.txtOrtB.Name = "txtOrtB"
        Me.txtOrtB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOrtB.Size = New System.Drawing.Size(95, 20)
        Me.txtOrtB.TabIndex = 4
        Me.txtOrtB.Text = "Beispieldorf"
        '
        'txtVNameB
        '
        Me.txtVNameB.AcceptsReturn = True
        Me.txtVNameB.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtVNameB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVNameB.CausesValidation = False
        Me.txtVNameB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVNameB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVNameB.ForeColor = System.Drawing.Color.Black
        Me.txtVNameB.Location = New System.Drawing.Point(203, 32)
        Me.txtVNameB.MaxLength = 0
        Me.txtVNameB.Name = "txtVNameB"
        Me.txtVNameB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVNameB.Size = New System.Drawing.Size(85, 20)
        Me.txtVNameB.TabIndex = 3
        Me.txtVNameB.Text = "Erika"
        '
        'txtNameB
        '
        Me.txtNameB.AcceptsReturn = True
        Me.txtNameB.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtNameB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNameB.CausesValidation = False
        Me.txtNameB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameB.ForeColor = System.Drawing.Color.Black
        Me.txtNameB.Location = New System.Drawing.Point(105, 32)
        Me.txtNameB.MaxLength = 0
        Me.txtNameB.Name = "txtNameB"
        Me.txtNameB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameB.Size = New System.Drawing.Size(94, 20)
        Me.txtNameB.TabIndex = 2
        Me.txtNameB.Text = "Musterfrau"
        '
        'txtVonNrB
        '
        Me.txtVonNrB.AcceptsReturn = True
        Me.txtVonNrB.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtVonNrB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVonNrB.CausesValidation = False
        Me.txtVonNrB.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVonNrB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVonNrB.ForeColor = System.Drawing.Color.Black
        Me.txtVonNrB.Location = New System.Drawing.Point(46, 32)
        Me.txtVonNrB.MaxLength = 0
        Me.txtVonNrB.Name = "txtVonNrB"
        Me.txtVonNrB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVonNrB.Size = New System.Drawing.Size(52, 20)
        Me.txtVonNrB.TabIndex = 0
        Me.txtVonNrB.Text = "876"
        Me.txtVonNrB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbSortBisB
        '
        Me.lbbSortBisB.AutoSize = True
        Me.lbbSortBisB.BackColor = System.Drawing.Color.Transparent
        Me.lbbSortBisB.CausesValidation = False
        Me.lbbSortBisB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbSortBisB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbSortBisB.ForeColor = System.Drawing.Color.Black
        Me.lbbSortBisB.Location = New System.Drawing.Point(15, 62)
        Me.lbbSortBisB.Name = "lbbSortBisB"
        Me.lbbSortBisB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbSortBisB.Size = New System.Drawing.Size(20, 13)
        Me.lbbSortBisB.TabIndex = 10
        Me.lbbSortBisB.Text = "bis"
        Me.lbbSortBisB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbbSortVonB
        '
        Me.lbbSortVonB.AutoSize = True
        Me.lbbSortVonB.BackColor = System.Drawing.Color.Transparent
        Me.lbbSortVonB.CausesValidation = False
        Me.lbbSortVonB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbSortVonB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbSortVonB.ForeColor = System.Drawing.Color.Black
        Me.lbbSortVonB.Location = New System.Drawing.Point(15, 35)
        Me.lbbSortVonB.Name = "lbbSortVonB"
        Me.lbbSortVonB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbSortVonB.Size = New System.Drawing.Size(25, 13)
        Me.lbbSortVonB.TabIndex = 9
        Me.lbbSortVonB.Text = "von"
        Me.lbbSortVonB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbbWoStrB
        '
        Me.lbbWoStrB.AutoSize = True
        Me.lbbWoStrB.BackColor = System.Drawing.Color.Transparent
        Me.lbbWoStrB.CausesValidation = False
        Me.lbbWoStrB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbWoStrB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbWoStrB.ForeColor = System.Drawing.Color.Black
        Me.lbbWoStrB.Location = New System.Drawing.Point(395, 15)
        Me.lbbWoStrB.Name = "lbbWoStrB"
        Me.lbbWoStrB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbWoStrB.Size = New System.Drawing.Size(38, 13)
        Me.lbbWoStrB.TabIndex = 15
        Me.lbbWoStrB.Text = "Straße"
        '
        'lbbWoOrtB
        '
        Me.lbbWoOrtB.AutoSize = True
        Me.lbbWoOrtB.BackColor = System.Drawing.Color.Transparent
        Me.lbbWoOrtB.CausesValidation = False
        Me.lbbWoOrtB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbWoOrtB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbWoOrtB.ForeColor = System.Drawing.Color.Black
        Me.lbbWoOrtB.Location = New System.Drawing.Point(294, 15)
        Me.lbbWoOrtB.Name = "lbbWoOrtB"
        Me.lbbWoOrtB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbWoOrtB.Size = New System.Drawing.Size(21, 13)
        Me.lbbWoOrtB.TabIndex = 14
        Me.lbbWoOrtB.Text = "Ort"
        '
        'lbbWoVNameB
        '
        Me.lbbWoVNameB.AutoSize = True
        Me.lbbWoVNameB.BackColor = System.Drawing.Color.Transparent
        Me.lbbWoVNameB.CausesValidation = False
        Me.lbbWoVNameB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbWoVNameB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbWoVNameB.ForeColor = System.Drawing.Color.Black
        Me.lbbWoVNameB.Location = New System.Drawing.Point(203, 15)
        Me.lbbWoVNameB.Name = "lbbWoVNameB"
        Me.lbbWoVNameB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbWoVNameB.Size = New System.Drawing.Size(49, 13)
        Me.lbbWoVNameB.TabIndex = 13
        Me.lbbWoVNameB.Text = "Vorname"
        '
        'lbbWoFNameB
        '
        Me.lbbWoFNameB.AutoSize = True
        Me.lbbWoFNameB.BackColor = System.Drawing.Color.Transparent
        Me.lbbWoFNameB.CausesValidation = False
        Me.lbbWoFNameB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbWoFNameB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbWoFNameB.ForeColor = System.Drawing.Color.Black
        Me.lbbWoFNameB.Location = New System.Drawing.Point(105, 15)
        Me.lbbWoFNameB.Name = "lbbWoFNameB"
        Me.lbbWoFNameB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbWoFNameB.Size = New System.Drawing.Size(71, 13)
        Me.lbbWoFNameB.TabIndex = 12
        Me.lbbWoFNameB.Text = "Familienname"
        '
        'lbbWoNrB
        '
        Me.lbbWoNrB.AutoSize = True
        Me.lbbWoNrB.BackColor = System.Drawing.Color.Transparent
        Me.lbbWoNrB.CausesValidation = False
        Me.lbbWoNrB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbWoNrB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbWoNrB.ForeColor = System.Drawing.Color.Black
        Me.lbbWoNrB.Location = New System.Drawing.Point(59, 15)
        Me.lbbWoNrB.Name = "lbbWoNrB"
        Me.lbbWoNrB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbWoNrB.Size = New System.Drawing.Size(21, 13)
        Me.lbbWoNrB.TabIndex = 11
        Me.lbbWoNrB.Text = "Nr."
        '
        'tbMed
        '
        Me.tbMed.BackColor = System.Drawing.Color.Gainsboro
        Me.tbMed.CausesValidation = False
        Me.tbMed.Controls.Add(Me.cmdMedNrNeuM)
        Me.tbMed.Controls.Add(Me.cmdAusM)
        Me.tbMed.Controls.Add(Me.grdMed)
        Me.tbMed.Controls.Add(Me.lbbResM)
        Me.tbMed.Controls.Add(Me.lblLeserM)
        Me.tbMed.Controls.Add(Me.lblAnzM)
        Me.tbMed.Controls.Add(Me.lbbAnzM)
        Me.tbMed.Controls.Add(Me.lblResM)
        Me.tbMed.Controls.Add(Me.cmdResM)
        Me.tbMed.Controls.Add(Me.lbbLeserNrM)
        Me.tbMed.Controls.Add(Me.frmSuchM)
        Me.tbMed.Controls.Add(Me.cmdExportM)
        Me.tbMed.Controls.Add(Me.cmdImportM)
        Me.tbMed.Controls.Add(Me.cmdDruckM)
        Me.tbMed.Controls.Add(Me.cmdDemarkM)
        Me.tbMed.Controls.Add(Me.cmdAlleMarkM)
        Me.tbMed.Controls.Add(Me.frmKillM)
        Me.tbMed.Controls.Add(Me.cmdZeigM)
        Me.tbMed.Controls.Add(Me.cmdNeuM)
        Me.tbMed.ForeColor = System.Drawing.Color.Black
        Me.tbMed.Location = New System.Drawing.Point(4, 44)
        Me.tbMed.Name = "tbMed"
        Me.tbMed.Size = New System.Drawing.Size(1038, 612)
        Me.tbMed.TabIndex = 2
        Me.tbMed.Text = "Medien"
        '
        'cmdMedNrNeuM
        '
        Me.cmdMedNrNeuM.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdMedNrNeuM.BackColor = System.Drawing.Color.Silver
        Me.cmdMedNrNeuM.CausesValidation = False
        Me.cmdMedNrNeuM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMedNrNeuM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMedNrNeuM.ForeColor = System.Drawing.Color.Black
        Me.cmdMedNrNeuM.Location = New System.Drawing.Point(47, 565)
        Me.cmdMedNrNeuM.Name = "cmdMedNrNeuM"
        Me.cmdMedNrNeuM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMedNrNeuM.Size = New System.Drawing.Size(132, 29)
        Me.cmdMedNrNeuM.TabIndex = 18
        Me.cmdMedNrNeuM.Text = "Nummer tauschen"
        Me.cmdMedNrNeuM.UseVisualStyleBackColor = False
        '
        'cmdAusM
        '
        Me.cmdAusM.BackColor = System.Drawing.Color.Silver
        Me.cmdAusM.CausesValidation = False
        Me.cmdAusM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAusM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAusM.ForeColor = System.Drawing.Color.Black
        Me.cmdAusM.Location = New System.Drawing.Point(782, 94)
        Me.cmdAusM.Name = "cmdAusM"
        Me.cmdAusM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAusM.Size = New System.Drawing.Size(242, 29)
        Me.cmdAusM.TabIndex = 17
        Me.cmdAusM.Text = "Markierte Medien auslagern"
        Me.cmdAusM.UseVisualStyleBackColor = False
        '
        'grdMed
        '
        Me.grdMed.AllowUserToAddRows = False
        Me.grdMed.AllowUserToDeleteRows = False
        Me.grdMed.AllowUserToResizeColumns = False
        Me.grdMed.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        Me.grdMed.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.grdMed.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdMed.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.grdMed.CausesValidation = False
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdMed.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.grdMed.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMed.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BNr, Me.BTitel, Me.BAutor, Me.BSys, Me.Platz, Me.Verldat, Me.EntlA, Me.LesNr, Me.ErgBib, Me.BM})
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdMed.DefaultCellStyle = DataGridViewCellStyle16
        Me.grdMed.GridColor = System.Drawing.Color.DarkGray
        Me.grdMed.Location = New System.Drawing.Point(16, 140)
        Me.grdMed.MultiSelect = False
        Me.grdMed.Name = "grdMed"
        Me.grdMed.RowTemplate.Height = 24
        Me.grdMed.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdMed.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMed.Size = New System.Drawing.Size(1008, 374)
        Me.grdMed.TabIndex = 16
        '
        'BNr
        '
        Me.BNr.DataPropertyName = "BUCHNR"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N0"
        DataGridViewCellStyle17.NullValue = "0"
        DataGridViewCellStyle17.Padding = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.BNr.DefaultCellStyle = DataGridViewCellStyle17
        Me.BNr.HeaderText = "Nr."
        Me.BNr.Name = "BNr"
        Me.BNr.ReadOnly = True
        Me.BNr.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BNr.Width = 70
        '
        'BTitel
        '
        Me.BTitel.DataPropertyName = "TitRe"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle20.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.BTitel.DefaultCellStyle = DataGridViewCellStyle20
        Me.BTitel.HeaderText = "Titel"
        Me.BTitel.Name = "BTitel"
        Me.BTitel.ReadOnly = True
        Me.BTitel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BTitel.Width = 270
        '
        'BAutor
        '
        Me.BAutor.DataPropertyName = "AUTOR"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.BAutor.DefaultCellStyle = DataGridViewCellStyle18
        Me.BAutor.HeaderText = "Autor"
        Me.BAutor.Name = "BAutor"
        Me.BAutor.ReadOnly = True
        Me.BAutor.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BAutor.Width = 160
        '
        'BSys
        '
        Me.BSys.DataPropertyName = "SYS"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BSys.DefaultCellStyle = DataGridViewCellStyle19
        Me.BSys.HeaderText = "Syst."
        Me.BSys.Name = "BSys"
        Me.BSys.ReadOnly = True
        Me.BSys.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BSys.Width = 60
        '
        'Platz
        '
        Me.Platz.DataPropertyName = "PLATZ"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle21.Format = "0.00"
        Me.Platz.DefaultCellStyle = DataGridViewCellStyle21
        Me.Platz.HeaderText = "Platz"
        Me.Platz.Name = "Platz"
        Me.Platz.ReadOnly = True
        Me.Platz.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Platz.Width = 55
        '
        'Verldat
        '
        Me.Verldat.DataPropertyName = "VERLDAT"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle22.Format = "d"
        DataGridViewCellStyle22.NullValue = Nothing
        Me.Verldat.DefaultCellStyle = DataGridViewCellStyle22
        Me.Verldat.HeaderText = "Zuletzt"
        Me.Verldat.Name = "Verldat"
        Me.Verldat.ReadOnly = True
        Me.Verldat.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Verldat.Width = 90
        '
        'EntlA
        '
        Me.EntlA.DataPropertyName = "ENTLA"
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle23.Format = "d"
        DataGridViewCellStyle23.NullValue = Nothing
        Me.EntlA.DefaultCellStyle = DataGridViewCellStyle23
        Me.EntlA.HeaderText = "Entl.A"
        Me.EntlA.Name = "EntlA"
        Me.EntlA.ReadOnly = True
        Me.EntlA.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.EntlA.Width = 50
        '
        'LesNr
        '
        Me.LesNr.DataPropertyName = "LNR"
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LesNr.DefaultCellStyle = DataGridViewCellStyle24
        Me.LesNr.HeaderText = "Leser"
        Me.LesNr.Name = "LesNr"
        Me.LesNr.ReadOnly = True
        Me.LesNr.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.LesNr.Width = 50
        '
        'ErgBib
        '
        Me.ErgBib.DataPropertyName = "WABU"
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.ErgBib.DefaultCellStyle = DataGridViewCellStyle25
        Me.ErgBib.HeaderText = "Erg.Bib."
        Me.ErgBib.Name = "ErgBib"
        Me.ErgBib.Width = 90
        '
        'BM
        '
        Me.BM.DataPropertyName = "BMARK"
        Me.BM.HeaderText = "M"
        Me.BM.Name = "BM"
        Me.BM.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.BM.Width = 30
        '
        'lbbResM
        '
        Me.lbbResM.AutoSize = True
        Me.lbbResM.BackColor = System.Drawing.Color.Transparent
        Me.lbbResM.CausesValidation = False
        Me.lbbResM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbResM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbResM.ForeColor = System.Drawing.Color.Black
        Me.lbbResM.Location = New System.Drawing.Point(944, 14)
        Me.lbbResM.Name = "lbbResM"
        Me.lbbResM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbResM.Size = New System.Drawing.Size(70, 13)
        Me.lbbResM.TabIndex = 15
        Me.lbbResM.Text = "Reserviert für"
        Me.lbbResM.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblLeserM
        '
        Me.lblLeserM.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblLeserM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLeserM.CausesValidation = False
        Me.lblLeserM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLeserM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLeserM.ForeColor = System.Drawing.Color.Black
        Me.lblLeserM.Location = New System.Drawing.Point(863, 32)
        Me.lblLeserM.Name = "lblLeserM"
        Me.lblLeserM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLeserM.Size = New System.Drawing.Size(67, 19)
        Me.lblLeserM.TabIndex = 11
        Me.lblLeserM.Text = "555"
        Me.lblLeserM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAnzM
        '
        Me.lblAnzM.BackColor = System.Drawing.Color.Yellow
        Me.lblAnzM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAnzM.CausesValidation = False
        Me.lblAnzM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAnzM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnzM.ForeColor = System.Drawing.Color.Black
        Me.lblAnzM.Location = New System.Drawing.Point(781, 32)
        Me.lblAnzM.Name = "lblAnzM"
        Me.lblAnzM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAnzM.Size = New System.Drawing.Size(67, 19)
        Me.lblAnzM.TabIndex = 10
        Me.lblAnzM.Text = "7777"
        Me.lblAnzM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbbAnzM
        '
        Me.lbbAnzM.AutoSize = True
        Me.lbbAnzM.BackColor = System.Drawing.Color.Transparent
        Me.lbbAnzM.CausesValidation = False
        Me.lbbAnzM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAnzM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAnzM.ForeColor = System.Drawing.Color.Black
        Me.lbbAnzM.Location = New System.Drawing.Point(795, 14)
        Me.lbbAnzM.Name = "lbbAnzM"
        Me.lbbAnzM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAnzM.Size = New System.Drawing.Size(39, 13)
        Me.lbbAnzM.TabIndex = 13
        Me.lbbAnzM.Text = "Anzahl"
        Me.lbbAnzM.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblResM
        '
        Me.lblResM.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblResM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblResM.CausesValidation = False
        Me.lblResM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResM.ForeColor = System.Drawing.Color.Black
        Me.lblResM.Location = New System.Drawing.Point(946, 32)
        Me.lblResM.Name = "lblResM"
        Me.lblResM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResM.Size = New System.Drawing.Size(67, 19)
        Me.lblResM.TabIndex = 12
        Me.lblResM.Text = "666"
        Me.lblResM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdResM
        '
        Me.cmdResM.BackColor = System.Drawing.Color.Silver
        Me.cmdResM.CausesValidation = False
        Me.cmdResM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdResM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdResM.ForeColor = System.Drawing.Color.Black
        Me.cmdResM.Location = New System.Drawing.Point(781, 58)
        Me.cmdResM.Name = "cmdResM"
        Me.cmdResM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdResM.Size = New System.Drawing.Size(243, 29)
        Me.cmdResM.TabIndex = 1
        Me.cmdResM.Text = "Ausgewähltes Medium reservieren"
        Me.cmdResM.UseVisualStyleBackColor = False
        '
        'lbbLeserNrM
        '
        Me.lbbLeserNrM.AutoSize = True
        Me.lbbLeserNrM.BackColor = System.Drawing.Color.Transparent
        Me.lbbLeserNrM.CausesValidation = False
        Me.lbbLeserNrM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbLeserNrM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbLeserNrM.ForeColor = System.Drawing.Color.Black
        Me.lbbLeserNrM.Location = New System.Drawing.Point(863, 14)
        Me.lbbLeserNrM.Name = "lbbLeserNrM"
        Me.lbbLeserNrM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbLeserNrM.Size = New System.Drawing.Size(67, 13)
        Me.lbbLeserNrM.TabIndex = 14
        Me.lbbLeserNrM.Text = "Entlehnt von"
        Me.lbbLeserNrM.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmSuchM
        '
        Me.frmSuchM.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.frmSuchM.CausesValidation = False
        Me.frmSuchM.Controls.Add(Me.txtArt)
        Me.frmSuchM.Controls.Add(Me.lbbArt)
        Me.frmSuchM.Controls.Add(Me.txtWabuM)
        Me.frmSuchM.Controls.Add(Me.lbbWabuM)
        Me.frmSuchM.Controls.Add(Me.txtLNrM)
        Me.frmSuchM.Controls.Add(Me.cmdMarkM)
        Me.frmSuchM.Controls.Add(Me.cmdSuchDetailM)
        Me.frmSuchM.Controls.Add(Me.txtBisNrM)
        Me.frmSuchM.Controls.Add(Me.cmdAlleM)
        Me.frmSuchM.Controls.Add(Me.cmdSuchM)
        Me.frmSuchM.Controls.Add(Me.txtVonNrM)
        Me.frmSuchM.Controls.Add(Me.txtTitelM)
        Me.frmSuchM.Controls.Add(Me.txtAutorM)
        Me.frmSuchM.Controls.Add(Me.txtSysM)
        Me.frmSuchM.Controls.Add(Me.txtPlatzM)
        Me.frmSuchM.Controls.Add(Me.lblWoLNrM)
        Me.frmSuchM.Controls.Add(Me.lbbVonNrM)
        Me.frmSuchM.Controls.Add(Me.lbbBisNrM)
        Me.frmSuchM.Controls.Add(Me.lbbWoNrM)
        Me.frmSuchM.Controls.Add(Me.lbbWoTitelM)
        Me.frmSuchM.Controls.Add(Me.lbbWoAutorM)
        Me.frmSuchM.Controls.Add(Me.lbbWoSysM)
        Me.frmSuchM.Controls.Add(Me.lbbWoPlatzM)
        Me.frmSuchM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmSuchM.ForeColor = System.Drawing.Color.Black
        Me.frmSuchM.Location = New System.Drawing.Point(16, 16)
        Me.frmSuchM.Name = "frmSuchM"
        Me.frmSuchM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmSuchM.Size = New System.Drawing.Size(759, 107)
        Me.frmSuchM.TabIndex = 0
        Me.frmSuchM.TabStop = False
        Me.frmSuchM.Text = " Suchen "
        '
        'txtArt
        '
        Me.txtArt.AcceptsReturn = True
        Me.txtArt.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtArt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtArt.CausesValidation = False
        Me.txtArt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtArt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArt.ForeColor = System.Drawing.Color.Black
        Me.txtArt.Location = New System.Drawing.Point(608, 36)
        Me.txtArt.MaxLength = 0
        Me.txtArt.Name = "txtArt"
        Me.txtArt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtArt.Size = New System.Drawing.Size(74, 20)
        Me.txtArt.TabIndex = 21
        Me.txtArt.Text = "Zeitschrift"
        Me.txtArt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbArt
        '
        Me.lbbArt.AutoSize = True
        Me.lbbArt.BackColor = System.Drawing.Color.Transparent
        Me.lbbArt.CausesValidation = False
        Me.lbbArt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbArt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbArt.ForeColor = System.Drawing.Color.Black
        Me.lbbArt.Location = New System.Drawing.Point(618, 18)
        Me.lbbArt.Name = "lbbArt"
        Me.lbbArt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbArt.Size = New System.Drawing.Size(54, 13)
        Me.lbbArt.TabIndex = 22
        Me.lbbArt.Text = "Medienart"
        '
        'txtWabuM
        '
        Me.txtWabuM.AcceptsReturn = True
        Me.txtWabuM.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtWabuM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWabuM.CausesValidation = False
        Me.txtWabuM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWabuM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWabuM.ForeColor = System.Drawing.Color.Black
        Me.txtWabuM.Location = New System.Drawing.Point(538, 36)
        Me.txtWabuM.MaxLength = 0
        Me.txtWabuM.Name = "txtWabuM"
        Me.txtWabuM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWabuM.Size = New System.Drawing.Size(64, 20)
        Me.txtWabuM.TabIndex = 6
        Me.txtWabuM.Text = "KiBi 56"
        '
        'lbbWabuM
        '
        Me.lbbWabuM.AutoSize = True
        Me.lbbWabuM.BackColor = System.Drawing.Color.Transparent
        Me.lbbWabuM.CausesValidation = False
        Me.lbbWabuM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbWabuM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbWabuM.ForeColor = System.Drawing.Color.Black
        Me.lbbWabuM.Location = New System.Drawing.Point(538, 18)
        Me.lbbWabuM.Name = "lbbWabuM"
        Me.lbbWabuM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbWabuM.Size = New System.Drawing.Size(64, 13)
        Me.lbbWabuM.TabIndex = 19
        Me.lbbWabuM.Text = "Ergänz. Bib."
        '
        'txtLNrM
        '
        Me.txtLNrM.AcceptsReturn = True
        Me.txtLNrM.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtLNrM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLNrM.CausesValidation = False
        Me.txtLNrM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLNrM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLNrM.ForeColor = System.Drawing.Color.Black
        Me.txtLNrM.Location = New System.Drawing.Point(688, 36)
        Me.txtLNrM.MaxLength = 0
        Me.txtLNrM.Name = "txtLNrM"
        Me.txtLNrM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLNrM.Size = New System.Drawing.Size(50, 20)
        Me.txtLNrM.TabIndex = 7
        Me.txtLNrM.Text = "876"
        Me.txtLNrM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdMarkM
        '
        Me.cmdMarkM.BackColor = System.Drawing.Color.Silver
        Me.cmdMarkM.CausesValidation = False
        Me.cmdMarkM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMarkM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMarkM.ForeColor = System.Drawing.Color.Black
        Me.cmdMarkM.Location = New System.Drawing.Point(411, 67)
        Me.cmdMarkM.Name = "cmdMarkM"
        Me.cmdMarkM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMarkM.Size = New System.Drawing.Size(141, 29)
        Me.cmdMarkM.TabIndex = 10
        Me.cmdMarkM.Text = "markierte zeigen"
        Me.cmdMarkM.UseVisualStyleBackColor = False
        '
        'cmdSuchDetailM
        '
        Me.cmdSuchDetailM.BackColor = System.Drawing.Color.Silver
        Me.cmdSuchDetailM.CausesValidation = False
        Me.cmdSuchDetailM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSuchDetailM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSuchDetailM.ForeColor = System.Drawing.Color.Black
        Me.cmdSuchDetailM.Location = New System.Drawing.Point(597, 67)
        Me.cmdSuchDetailM.Name = "cmdSuchDetailM"
        Me.cmdSuchDetailM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSuchDetailM.Size = New System.Drawing.Size(141, 29)
        Me.cmdSuchDetailM.TabIndex = 11
        Me.cmdSuchDetailM.Text = "Detailsuche"
        Me.cmdSuchDetailM.UseVisualStyleBackColor = False
        '
        'txtBisNrM
        '
        Me.txtBisNrM.AcceptsReturn = True
        Me.txtBisNrM.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtBisNrM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBisNrM.CausesValidation = False
        Me.txtBisNrM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBisNrM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBisNrM.ForeColor = System.Drawing.Color.Black
        Me.txtBisNrM.Location = New System.Drawing.Point(40, 62)
        Me.txtBisNrM.MaxLength = 0
        Me.txtBisNrM.Name = "txtBisNrM"
        Me.txtBisNrM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBisNrM.Size = New System.Drawing.Size(61, 20)
        Me.txtBisNrM.TabIndex = 1
        Me.txtBisNrM.Text = "876"
        Me.txtBisNrM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdAlleM
        '
        Me.cmdAlleM.BackColor = System.Drawing.Color.Silver
        Me.cmdAlleM.CausesValidation = False
        Me.cmdAlleM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAlleM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlleM.ForeColor = System.Drawing.Color.Black
        Me.cmdAlleM.Location = New System.Drawing.Point(261, 67)
        Me.cmdAlleM.Name = "cmdAlleM"
        Me.cmdAlleM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAlleM.Size = New System.Drawing.Size(141, 29)
        Me.cmdAlleM.TabIndex = 9
        Me.cmdAlleM.Text = "alle anzeigen"
        Me.cmdAlleM.UseVisualStyleBackColor = False
        '
        'cmdSuchM
        '
        Me.cmdSuchM.BackColor = System.Drawing.Color.Silver
        Me.cmdSuchM.CausesValidation = False
        Me.cmdSuchM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSuchM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSuchM.ForeColor = System.Drawing.Color.Black
        Me.cmdSuchM.Location = New System.Drawing.Point(111, 67)
        Me.cmdSuchM.Name = "cmdSuchM"
        Me.cmdSuchM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSuchM.Size = New System.Drawing.Size(141, 29)
        Me.cmdSuchM.TabIndex = 8
        Me.cmdSuchM.Text = "suchen"
        Me.cmdSuchM.UseVisualStyleBackColor = False
        '
        'txtVonNrM
        '
        Me.txtVonNrM.AcceptsReturn = True
        Me.txtVonNrM.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtVonNrM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVonNrM.CausesValidation = False
        Me.txtVonNrM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVonNrM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVonNrM.ForeColor = System.Drawing.Color.Black
        Me.txtVonNrM.Location = New System.Drawing.Point(40, 36)
        Me.txtVonNrM.MaxLength = 0
        Me.txtVonNrM.Name = "txtVonNrM"
        Me.txtVonNrM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVonNrM.Size = New System.Drawing.Size(61, 20)
        Me.txtVonNrM.TabIndex = 0
        Me.txtVonNrM.Text = "876"
        Me.txtVonNrM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTitelM
        '
        Me.txtTitelM.AcceptsReturn = True
        Me.txtTitelM.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtTitelM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTitelM.CausesValidation = False
        Me.txtTitelM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTitelM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitelM.ForeColor = System.Drawing.Color.Black
        Me.txtTitelM.Location = New System.Drawing.Point(108, 36)
        Me.txtTitelM.MaxLength = 0
        Me.txtTitelM.Name = "txtTitelM"
        Me.txtTitelM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTitelM.Size = New System.Drawing.Size(191, 20)
        Me.txtTitelM.TabIndex = 2
        Me.txtTitelM.Text = "Tom Turbo: Abenteuer"
        '
        'txtAutorM
        '
        Me.txtAutorM.AcceptsReturn = True
        Me.txtAutorM.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtAutorM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAutorM.CausesValidation = False
        Me.txtAutorM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAutorM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAutorM.ForeColor = System.Drawing.Color.Black
        Me.txtAutorM.Location = New System.Drawing.Point(305, 36)
        Me.txtAutorM.MaxLength = 0
        Me.txtAutorM.Name = "txtAutorM"
        Me.txtAutorM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAutorM.Size = New System.Drawing.Size(107, 20)
        Me.txtAutorM.TabIndex = 3
        Me.txtAutorM.Text = "Brezina"
        '
        'txtSysM
        '
        Me.txtSysM.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtSysM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSysM.CausesValidation = False
        Me.txtSysM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSysM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSysM.ForeColor = System.Drawing.Color.Black
        Me.txtSysM.Location = New System.Drawing.Point(418, 36)
        Me.txtSysM.MaxLength = 0
        Me.txtSysM.Name = "txtSysM"
        Me.txtSysM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSysM.Size = New System.Drawing.Size(59, 20)
        Me.txtSysM.TabIndex = 4
        Me.txtSysM.Text = "DR"
        Me.txtSysM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPlatzM
        '
        Me.txtPlatzM.AcceptsReturn = True
        Me.txtPlatzM.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtPlatzM.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPlatzM.CausesValidation = False
        Me.txtPlatzM.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPlatzM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlatzM.ForeColor = System.Drawing.Color.Black
        Me.txtPlatzM.Location = New System.Drawing.Point(483, 36)
        Me.txtPlatzM.MaxLength = 0
        Me.txtPlatzM.Name = "txtPlatzM"
        Me.txtPlatzM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPlatzM.Size = New System.Drawing.Size(49, 20)
        Me.txtPlatzM.TabIndex = 5
        Me.txtPlatzM.Text = "D4"
        Me.txtPlatzM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblWoLNrM
        '
        Me.lblWoLNrM.AutoSize = True
        Me.lblWoLNrM.BackColor = System.Drawing.Color.Transparent
        Me.lblWoLNrM.CausesValidation = False
        Me.lblWoLNrM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblWoLNrM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWoLNrM.ForeColor = System.Drawing.Color.Black
        Me.lblWoLNrM.Location = New System.Drawing.Point(688, 18)
        Me.lblWoLNrM.Name = "lblWoLNrM"
        Me.lblWoLNrM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblWoLNrM.Size = New System.Drawing.Size(50, 13)
        Me.lblWoLNrM.TabIndex = 20
        Me.lblWoLNrM.Text = "Leser Nr."
        Me.lblWoLNrM.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbbVonNrM
        '
        Me.lbbVonNrM.AutoSize = True
        Me.lbbVonNrM.BackColor = System.Drawing.Color.Transparent
        Me.lbbVonNrM.CausesValidation = False
        Me.lbbVonNrM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbVonNrM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbVonNrM.ForeColor = System.Drawing.Color.Black
        Me.lbbVonNrM.Location = New System.Drawing.Point(12, 38)
        Me.lbbVonNrM.Name = "lbbVonNrM"
        Me.lbbVonNrM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbVonNrM.Size = New System.Drawing.Size(25, 13)
        Me.lbbVonNrM.TabIndex = 13
        Me.lbbVonNrM.Text = "von"
        Me.lbbVonNrM.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbbBisNrM
        '
        Me.lbbBisNrM.AutoSize = True
        Me.lbbBisNrM.BackColor = System.Drawing.Color.Transparent
        Me.lbbBisNrM.CausesValidation = False
        Me.lbbBisNrM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbBisNrM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbBisNrM.ForeColor = System.Drawing.Color.Black
        Me.lbbBisNrM.Location = New System.Drawing.Point(12, 65)
    End Sub

End Class
