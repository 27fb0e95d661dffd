Partial Class fMikroBibN
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor kann zu Fehlern führen.

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()

        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim lbbEntlB As System.Windows.Forms.Label
        Dim lbbAnzB As System.Windows.Forms.Label
        Dim lbbResB As System.Windows.Forms.Label
        Dim lbbEBook As System.Windows.Forms.Label
        lbbEntlB = New System.Windows.Forms.Label()
        lbbAnzB = New System.Windows.Forms.Label()
        lbbResB = New System.Windows.Forms.Label()
        lbbEBook = New System.Windows.Forms.Label()
        '
        'lbbEntlB
        '
        lbbEntlB.AutoSize = True
        lbbEntlB.BackColor = System.Drawing.Color.Transparent
        lbbEntlB.CausesValidation = False
        lbbEntlB.Cursor = System.Windows.Forms.Cursors.Default
        lbbEntlB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        lbbEntlB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbbEntlB.ForeColor = System.Drawing.Color.Black
        lbbEntlB.Location = New System.Drawing.Point(593, 12)
        lbbEntlB.Name = "lbbEntlB"
        lbbEntlB.RightToLeft = System.Windows.Forms.RightToLeft.No
        lbbEntlB.Size = New System.Drawing.Size(95, 13)
        lbbEntlB.TabIndex = 14
        lbbEntlB.Text = "Entliehene Medien"
        lbbEntlB.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbbAnzB
        '
        lbbAnzB.AutoSize = True
        lbbAnzB.BackColor = System.Drawing.Color.Transparent
        lbbAnzB.CausesValidation = False
        lbbAnzB.Cursor = System.Windows.Forms.Cursors.Default
        lbbAnzB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        lbbAnzB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbbAnzB.ForeColor = System.Drawing.Color.Black
        lbbAnzB.Location = New System.Drawing.Point(536, 12)
        lbbAnzB.Name = "lbbAnzB"
        lbbAnzB.RightToLeft = System.Windows.Forms.RightToLeft.No
        lbbAnzB.Size = New System.Drawing.Size(39, 13)
        lbbAnzB.TabIndex = 13
        lbbAnzB.Text = "Anzahl"
        lbbAnzB.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbbResB
        '
        lbbResB.AutoSize = True
        lbbResB.BackColor = System.Drawing.Color.Transparent
        lbbResB.CausesValidation = False
        lbbResB.Cursor = System.Windows.Forms.Cursors.Default
        lbbResB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        lbbResB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbbResB.ForeColor = System.Drawing.Color.Black
        lbbResB.Location = New System.Drawing.Point(889, 12)
        lbbResB.Name = "lbbResB"
        lbbResB.RightToLeft = System.Windows.Forms.RightToLeft.No
        lbbResB.Size = New System.Drawing.Size(99, 13)
        lbbResB.TabIndex = 16
        lbbResB.Text = "Reservierte Medien"
        lbbResB.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbbEBook
        '
        lbbEBook.AutoSize = True
        lbbEBook.BackColor = System.Drawing.Color.Transparent
        lbbEBook.CausesValidation = False
        lbbEBook.Cursor = System.Windows.Forms.Cursors.Default
        lbbEBook.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        lbbEBook.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lbbEBook.ForeColor = System.Drawing.Color.Black
        lbbEBook.Location = New System.Drawing.Point(844, 99)
        lbbEBook.Name = "lbbEBook"
        lbbEBook.RightToLeft = System.Windows.Forms.RightToLeft.No
        lbbEBook.Size = New System.Drawing.Size(58, 13)
        lbbEBook.TabIndex = 36
        lbbEBook.Text = "E-Book bis"
        lbbEBook.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tbMbN
        '
        Me.tbMbN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tbMbN.CausesValidation = False
        Me.tbMbN.Controls.Add(Me.tbVerl)
        Me.tbMbN.Controls.Add(Me.tbBen)
        Me.tbMbN.Controls.Add(Me.tbMed)
        Me.tbMbN.Controls.Add(Me.tbMahnStat)
        Me.tbMbN.Controls.Add(Me.tbSysGeb)
        Me.tbMbN.Controls.Add(Me.tbVerwLgr)
        Me.tbMbN.Controls.Add(Me.tbEnd)
        Me.tbMbN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbMbN.ItemSize = New System.Drawing.Size(148, 40)
        Me.tbMbN.Location = New System.Drawing.Point(11, 12)
        Me.tbMbN.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tbMbN.Multiline = True
        Me.tbMbN.Name = "tbMbN"
        Me.tbMbN.SelectedIndex = 0
        Me.tbMbN.Size = New System.Drawing.Size(1046, 660)
        Me.tbMbN.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tbMbN.TabIndex = 0
        '
        'tbVerl
        '
        Me.tbVerl.BackColor = System.Drawing.Color.Gainsboro
        Me.tbVerl.CausesValidation = False
        Me.tbVerl.Controls.Add(Me.lbbEBookE)
        Me.tbVerl.Controls.Add(Me.lblEBookE)
        Me.tbVerl.Controls.Add(Me.cmdResNeuE)
        Me.tbVerl.Controls.Add(Me.cmdHeute)
        Me.tbVerl.Controls.Add(Me.grdEntl)
        Me.tbVerl.Controls.Add(Me.cmdGelesenE)
        Me.tbVerl.Controls.Add(Me.lbbResInfoE)
        Me.tbVerl.Controls.Add(Me.lbbInfoEsc)
        Me.tbVerl.Controls.Add(Me.lbbInfoOk)
        Me.tbVerl.Controls.Add(Me.lstNameE)
        Me.tbVerl.Controls.Add(Me.lblLgrE)
        Me.tbVerl.Controls.Add(Me.lbbLNrE)
        Me.tbVerl.Controls.Add(Me.lbbLgrE)
        Me.tbVerl.Controls.Add(Me.lbbSaldoE)
        Me.tbVerl.Controls.Add(Me.lbbZuletztE)
        Me.tbVerl.Controls.Add(Me.lbbMitleserE)
        Me.tbVerl.Controls.Add(Me.lbbMediumE)
        Me.tbVerl.Controls.Add(Me.lblZuletztE)
        Me.tbVerl.Controls.Add(Me.lblMitLeserE)
        Me.tbVerl.Controls.Add(Me.lblEntlAnzE)
        Me.tbVerl.Controls.Add(Me.lbbEntlAnzE)
        Me.tbVerl.Controls.Add(Me.lblEntlJE)
        Me.tbVerl.Controls.Add(Me.lbbEntlHeuerE)
        Me.tbVerl.Controls.Add(Me.lblResDaE)
        Me.tbVerl.Controls.Add(Me.lblResE)
        Me.tbVerl.Controls.Add(Me.lbbResE)
        Me.tbVerl.Controls.Add(Me.lblSaldoE)
        Me.tbVerl.Controls.Add(Me.lbbJKE)
        Me.tbVerl.Controls.Add(Me.lblJKE)
        Me.tbVerl.Controls.Add(Me.txtMediumE)
        Me.tbVerl.Controls.Add(Me.txtLNrE)
        Me.tbVerl.Controls.Add(Me.cmdResE)
        Me.tbVerl.Controls.Add(Me.cmdDruckE)
        Me.tbVerl.Controls.Add(Me.cmdBemE)
        Me.tbVerl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbVerl.ForeColor = System.Drawing.Color.Black
        Me.tbVerl.Location = New System.Drawing.Point(4, 44)
        Me.tbVerl.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tbVerl.Name = "tbVerl"
        Me.tbVerl.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tbVerl.Size = New System.Drawing.Size(1038, 612)
        Me.tbVerl.TabIndex = 0
        Me.tbVerl.Text = "Verleih"
        '
        'lbbEBookE
        '
        Me.lbbEBookE.AutoSize = True
        Me.lbbEBookE.BackColor = System.Drawing.Color.Transparent
        Me.lbbEBookE.CausesValidation = False
        Me.lbbEBookE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbEBookE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbEBookE.ForeColor = System.Drawing.Color.Black
        Me.lbbEBookE.Location = New System.Drawing.Point(878, 56)
        Me.lbbEBookE.Name = "lbbEBookE"
        Me.lbbEBookE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbEBookE.Size = New System.Drawing.Size(47, 15)
        Me.lbbEBookE.TabIndex = 43
        Me.lbbEBookE.Text = "E-Book"
        Me.lbbEBookE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEBookE
        '
        Me.lblEBookE.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblEBookE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEBookE.CausesValidation = False
        Me.lblEBookE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEBookE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEBookE.ForeColor = System.Drawing.Color.Black
        Me.lblEBookE.Location = New System.Drawing.Point(939, 51)
        Me.lblEBookE.Name = "lblEBookE"
        Me.lblEBookE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEBookE.Size = New System.Drawing.Size(81, 24)
        Me.lblEBookE.TabIndex = 42
        Me.lblEBookE.Text = "12.12.2000**"
        Me.lblEBookE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdResNeuE
        '
        Me.cmdResNeuE.BackColor = System.Drawing.Color.Silver
        Me.cmdResNeuE.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdResNeuE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdResNeuE.ForeColor = System.Drawing.Color.Black
        Me.cmdResNeuE.Location = New System.Drawing.Point(717, 87)
        Me.cmdResNeuE.Name = "cmdResNeuE"
        Me.cmdResNeuE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdResNeuE.Size = New System.Drawing.Size(148, 28)
        Me.cmdResNeuE.TabIndex = 41
        Me.cmdResNeuE.Text = "Medium reservieren"
        Me.cmdResNeuE.UseVisualStyleBackColor = False
        '
        'cmdHeute
        '
        Me.cmdHeute.BackColor = System.Drawing.Color.Red
        Me.cmdHeute.CausesValidation = False
        Me.cmdHeute.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHeute.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHeute.ForeColor = System.Drawing.Color.Black
        Me.cmdHeute.Location = New System.Drawing.Point(491, 155)
        Me.cmdHeute.Name = "cmdHeute"
        Me.cmdHeute.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHeute.Size = New System.Drawing.Size(276, 28)
        Me.cmdHeute.TabIndex = 40
        Me.cmdHeute.Text = "dHeute (! nur zum Testen !)"
        Me.cmdHeute.UseVisualStyleBackColor = False
        Me.cmdHeute.Visible = False
        '
        'grdEntl
        '
        Me.grdEntl.AllowUserToAddRows = False
        Me.grdEntl.AllowUserToDeleteRows = False
        Me.grdEntl.AllowUserToResizeColumns = False
        Me.grdEntl.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdEntl.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdEntl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdEntl.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.grdEntl.CausesValidation = False
        Me.grdEntl.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdEntl.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdEntl.ColumnHeadersHeight = 28
        Me.grdEntl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdEntl.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BuchNr, Me.Titel, Me.Sys, Me.Umfang, Me.Beilagen, Me.Reihe, Me.Datum})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdEntl.DefaultCellStyle = DataGridViewCellStyle11
        Me.grdEntl.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdEntl.GridColor = System.Drawing.Color.DarkGray
        Me.grdEntl.Location = New System.Drawing.Point(16, 196)
        Me.grdEntl.MultiSelect = False
        Me.grdEntl.Name = "grdEntl"
        Me.grdEntl.ReadOnly = True
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdEntl.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.grdEntl.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdEntl.RowTemplate.Height = 24
        Me.grdEntl.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdEntl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdEntl.ShowCellToolTips = False
        Me.grdEntl.ShowEditingIcon = False
        Me.grdEntl.Size = New System.Drawing.Size(1004, 396)
        Me.grdEntl.TabIndex = 7
        '
        'BuchNr
        '
        Me.BuchNr.DataPropertyName = "BUCHNR"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BuchNr.DefaultCellStyle = DataGridViewCellStyle13
        Me.BuchNr.HeaderText = "Nr:"
        Me.BuchNr.Name = "BuchNr"
        Me.BuchNr.ReadOnly = True
        Me.BuchNr.Width = 65
        '
        'Titel
        '
        Me.Titel.DataPropertyName = "TITEL"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Titel.DefaultCellStyle = DataGridViewCellStyle14
        Me.Titel.HeaderText = "Titel"
        Me.Titel.Name = "Titel"
        Me.Titel.ReadOnly = True
        Me.Titel.Width = 220
        '
        'Sys
        '
        Me.Sys.DataPropertyName = "SYS"
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Sys.DefaultCellStyle = DataGridViewCellStyle15
        Me.Sys.HeaderText = "Systematik"
        Me.Sys.Name = "Sys"
        Me.Sys.ReadOnly = True
        Me.Sys.Width = 90
        '
        'Umfang
        '
        Me.Umfang.DataPropertyName = "UMFANG"
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Umfang.DefaultCellStyle = DataGridViewCellStyle16
        Me.Umfang.HeaderText = "Umfang"
        Me.Umfang.Name = "Umfang"
        Me.Umfang.ReadOnly = True
        Me.Umfang.Width = 80
        '
        'Beilagen
        '
        Me.Beilagen.DataPropertyName = "BEILAG"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Beilagen.DefaultCellStyle = DataGridViewCellStyle17
        Me.Beilagen.HeaderText = "Beilagen"
        Me.Beilagen.Name = "Beilagen"
        Me.Beilagen.ReadOnly = True
        Me.Beilagen.Width = 180
        '
        'Reihe
        '
        Me.Reihe.DataPropertyName = "ReiheBd"
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Reihe.DefaultCellStyle = DataGridViewCellStyle18
        Me.Reihe.HeaderText = "Reihe, Band"
        Me.Reihe.Name = "Reihe"
        Me.Reihe.ReadOnly = True
        Me.Reihe.Width = 215
        '
        'Datum
        '
        Me.Datum.DataPropertyName = "VERLDAT"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Datum.DefaultCellStyle = DataGridViewCellStyle19
        Me.Datum.HeaderText = "Datum"
        Me.Datum.Name = "Datum"
        Me.Datum.ReadOnly = True
        Me.Datum.Width = 90
        '
        'cmdGelesenE
        '
        Me.cmdGelesenE.BackColor = System.Drawing.Color.Silver
        Me.cmdGelesenE.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdGelesenE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdGelesenE.ForeColor = System.Drawing.Color.Black
        Me.cmdGelesenE.Location = New System.Drawing.Point(872, 121)
        Me.cmdGelesenE.Name = "cmdGelesenE"
        Me.cmdGelesenE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdGelesenE.Size = New System.Drawing.Size(148, 28)
        Me.cmdGelesenE.TabIndex = 6
        Me.cmdGelesenE.Text = "Schon gelesen? "
        Me.cmdGelesenE.UseVisualStyleBackColor = False
        '
        'lbbResInfoE
        '
        Me.lbbResInfoE.AutoSize = True
        Me.lbbResInfoE.BackColor = System.Drawing.Color.Transparent
        Me.lbbResInfoE.CausesValidation = False
        Me.lbbResInfoE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbResInfoE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbResInfoE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbbResInfoE.Location = New System.Drawing.Point(16, 158)
        Me.lbbResInfoE.Name = "lbbResInfoE"
        Me.lbbResInfoE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbResInfoE.Size = New System.Drawing.Size(396, 15)
        Me.lbbResInfoE.TabIndex = 31
        Me.lbbResInfoE.Text = "Zum Reservieren:  Lesernummer eingeben und dann die Buchnummer"
        '
        'lbbInfoEsc
        '
        Me.lbbInfoEsc.AutoSize = True
        Me.lbbInfoEsc.BackColor = System.Drawing.Color.Transparent
        Me.lbbInfoEsc.CausesValidation = False
        Me.lbbInfoEsc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbInfoEsc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbInfoEsc.ForeColor = System.Drawing.Color.Blue
        Me.lbbInfoEsc.Location = New System.Drawing.Point(184, 94)
        Me.lbbInfoEsc.Name = "lbbInfoEsc"
        Me.lbbInfoEsc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbInfoEsc.Size = New System.Drawing.Size(131, 15)
        Me.lbbInfoEsc.TabIndex = 26
        Me.lbbInfoEsc.Text = "Beenden mit <Esc>"
        '
        'lbbInfoOk
        '
        Me.lbbInfoOk.AutoSize = True
        Me.lbbInfoOk.BackColor = System.Drawing.Color.Transparent
        Me.lbbInfoOk.CausesValidation = False
        Me.lbbInfoOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbInfoOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbInfoOk.ForeColor = System.Drawing.Color.Blue
        Me.lbbInfoOk.Location = New System.Drawing.Point(184, 56)
        Me.lbbInfoOk.Name = "lbbInfoOk"
        Me.lbbInfoOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbInfoOk.Size = New System.Drawing.Size(168, 15)
        Me.lbbInfoOk.TabIndex = 20
        Me.lbbInfoOk.Text = "Übernehmen mit <Enter>"
        '
        'lstNameE
        '
        Me.lstNameE.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.lstNameE.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.lstNameE.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.lstNameE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstNameE.ForeColor = System.Drawing.Color.Black
        Me.lstNameE.FormattingEnabled = True
        Me.lstNameE.Location = New System.Drawing.Point(187, 16)
        Me.lstNameE.Name = "lstNameE"
        Me.lstNameE.Size = New System.Drawing.Size(534, 23)
        Me.lstNameE.TabIndex = 1
        '
        'lblLgrE
        '
        Me.lblLgrE.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblLgrE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLgrE.CausesValidation = False
        Me.lblLgrE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLgrE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLgrE.ForeColor = System.Drawing.Color.Black
        Me.lblLgrE.Location = New System.Drawing.Point(956, 15)
        Me.lblLgrE.Name = "lblLgrE"
        Me.lblLgrE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLgrE.Size = New System.Drawing.Size(64, 24)
        Me.lblLgrE.TabIndex = 9
        Me.lblLgrE.Text = "LEXX4"
        Me.lblLgrE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbbLNrE
        '
        Me.lbbLNrE.AutoSize = True
        Me.lbbLNrE.BackColor = System.Drawing.Color.Transparent
        Me.lbbLNrE.CausesValidation = False
        Me.lbbLNrE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbLNrE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbLNrE.ForeColor = System.Drawing.Color.Black
        Me.lbbLNrE.Location = New System.Drawing.Point(21, 20)
        Me.lbbLNrE.Name = "lbbLNrE"
        Me.lbbLNrE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbLNrE.Size = New System.Drawing.Size(56, 15)
        Me.lbbLNrE.TabIndex = 16
        Me.lbbLNrE.Text = "Benutzer"
        Me.lbbLNrE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbbLgrE
        '
        Me.lbbLgrE.AutoSize = True
        Me.lbbLgrE.BackColor = System.Drawing.Color.Transparent
        Me.lbbLgrE.CausesValidation = False
        Me.lbbLgrE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbLgrE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbLgrE.ForeColor = System.Drawing.Color.Black
        Me.lbbLgrE.Location = New System.Drawing.Point(896, 20)
        Me.lbbLgrE.Name = "lbbLgrE"
        Me.lbbLgrE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbLgrE.Size = New System.Drawing.Size(48, 15)
        Me.lbbLgrE.TabIndex = 18
        Me.lbbLgrE.Text = "Gruppe"
        Me.lbbLgrE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbbSaldoE
        '
        Me.lbbSaldoE.AutoSize = True
        Me.lbbSaldoE.BackColor = System.Drawing.Color.Transparent
        Me.lbbSaldoE.CausesValidation = False
        Me.lbbSaldoE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbSaldoE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbSaldoE.ForeColor = System.Drawing.Color.Black
        Me.lbbSaldoE.Location = New System.Drawing.Point(42, 94)
        Me.lbbSaldoE.Name = "lbbSaldoE"
        Me.lbbSaldoE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbSaldoE.Size = New System.Drawing.Size(39, 15)
        Me.lbbSaldoE.TabIndex = 25
        Me.lbbSaldoE.Text = "Saldo"
        Me.lbbSaldoE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbbZuletztE
        '
        Me.lbbZuletztE.AutoSize = True
        Me.lbbZuletztE.BackColor = System.Drawing.Color.Transparent
        Me.lbbZuletztE.CausesValidation = False
        Me.lbbZuletztE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbZuletztE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbZuletztE.ForeColor = System.Drawing.Color.Black
        Me.lbbZuletztE.Location = New System.Drawing.Point(732, 20)
        Me.lbbZuletztE.Name = "lbbZuletztE"
        Me.lbbZuletztE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbZuletztE.Size = New System.Drawing.Size(43, 15)
        Me.lbbZuletztE.TabIndex = 17
        Me.lbbZuletztE.Text = "Zuletzt"
        Me.lbbZuletztE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbbMitleserE
        '
        Me.lbbMitleserE.AutoSize = True
        Me.lbbMitleserE.BackColor = System.Drawing.Color.Transparent
        Me.lbbMitleserE.CausesValidation = False
        Me.lbbMitleserE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbMitleserE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbMitleserE.ForeColor = System.Drawing.Color.Black
        Me.lbbMitleserE.Location = New System.Drawing.Point(581, 56)
        Me.lbbMitleserE.Name = "lbbMitleserE"
        Me.lbbMitleserE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbMitleserE.Size = New System.Drawing.Size(51, 15)
        Me.lbbMitleserE.TabIndex = 22
        Me.lbbMitleserE.Text = "Mitleser"
        Me.lbbMitleserE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbbMediumE
        '
        Me.lbbMediumE.AutoSize = True
        Me.lbbMediumE.BackColor = System.Drawing.Color.Transparent
        Me.lbbMediumE.CausesValidation = False
        Me.lbbMediumE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbMediumE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbMediumE.ForeColor = System.Drawing.Color.Black
        Me.lbbMediumE.Location = New System.Drawing.Point(27, 56)
        Me.lbbMediumE.Name = "lbbMediumE"
        Me.lbbMediumE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbMediumE.Size = New System.Drawing.Size(53, 15)
        Me.lbbMediumE.TabIndex = 19
        Me.lbbMediumE.Text = "Medium"
        Me.lbbMediumE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblZuletztE
        '
        Me.lblZuletztE.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblZuletztE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZuletztE.CausesValidation = False
        Me.lblZuletztE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZuletztE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZuletztE.ForeColor = System.Drawing.Color.Black
        Me.lblZuletztE.Location = New System.Drawing.Point(786, 15)
        Me.lblZuletztE.Name = "lblZuletztE"
        Me.lblZuletztE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZuletztE.Size = New System.Drawing.Size(85, 24)
        Me.lblZuletztE.TabIndex = 8
        Me.lblZuletztE.Text = "14.03.2006"
        Me.lblZuletztE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblMitLeserE
        '
        Me.lblMitLeserE.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblMitLeserE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMitLeserE.CausesValidation = False
        Me.lblMitLeserE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMitLeserE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMitLeserE.ForeColor = System.Drawing.Color.Black
        Me.lblMitLeserE.Location = New System.Drawing.Point(649, 51)
        Me.lblMitLeserE.Name = "lblMitLeserE"
        Me.lblMitLeserE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMitLeserE.Size = New System.Drawing.Size(39, 24)
        Me.lblMitLeserE.TabIndex = 14
        Me.lblMitLeserE.Text = "22"
        Me.lblMitLeserE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEntlAnzE
        '
        Me.lblEntlAnzE.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.lblEntlAnzE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEntlAnzE.CausesValidation = False
        Me.lblEntlAnzE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEntlAnzE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntlAnzE.ForeColor = System.Drawing.Color.Black
        Me.lblEntlAnzE.Location = New System.Drawing.Point(500, 51)
        Me.lblEntlAnzE.Name = "lblEntlAnzE"
        Me.lblEntlAnzE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEntlAnzE.Size = New System.Drawing.Size(48, 24)
        Me.lblEntlAnzE.TabIndex = 13
        Me.lblEntlAnzE.Text = "555"
        Me.lblEntlAnzE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbbEntlAnzE
        '
        Me.lbbEntlAnzE.AutoSize = True
        Me.lbbEntlAnzE.BackColor = System.Drawing.Color.Transparent
        Me.lbbEntlAnzE.CausesValidation = False
        Me.lbbEntlAnzE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbEntlAnzE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbEntlAnzE.ForeColor = System.Drawing.Color.Black
        Me.lbbEntlAnzE.Location = New System.Drawing.Point(425, 56)
        Me.lbbEntlAnzE.Name = "lbbEntlAnzE"
        Me.lbbEntlAnzE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbEntlAnzE.Size = New System.Drawing.Size(59, 15)
        Me.lbbEntlAnzE.TabIndex = 21
        Me.lbbEntlAnzE.Text = "Entliehen"
        Me.lbbEntlAnzE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEntlJE
        '
        Me.lblEntlJE.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblEntlJE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEntlJE.CausesValidation = False
        Me.lblEntlJE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEntlJE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntlJE.ForeColor = System.Drawing.Color.Black
        Me.lblEntlJE.Location = New System.Drawing.Point(977, 89)
        Me.lblEntlJE.Name = "lblEntlJE"
        Me.lblEntlJE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEntlJE.Size = New System.Drawing.Size(43, 24)
        Me.lblEntlJE.TabIndex = 11
        Me.lblEntlJE.Text = "678"
        Me.lblEntlJE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbbEntlHeuerE
        '
        Me.lbbEntlHeuerE.AutoSize = True
        Me.lbbEntlHeuerE.BackColor = System.Drawing.Color.Transparent
        Me.lbbEntlHeuerE.CausesValidation = False
        Me.lbbEntlHeuerE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbEntlHeuerE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbEntlHeuerE.ForeColor = System.Drawing.Color.Black
        Me.lbbEntlHeuerE.Location = New System.Drawing.Point(897, 94)
        Me.lbbEntlHeuerE.Name = "lbbEntlHeuerE"
        Me.lbbEntlHeuerE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbEntlHeuerE.Size = New System.Drawing.Size(65, 15)
        Me.lbbEntlHeuerE.TabIndex = 24
        Me.lbbEntlHeuerE.Text = "Entl.Heuer"
        Me.lbbEntlHeuerE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblResDaE
        '
        Me.lblResDaE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblResDaE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblResDaE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResDaE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResDaE.ForeColor = System.Drawing.Color.Black
        Me.lblResDaE.Location = New System.Drawing.Point(90, 124)
        Me.lblResDaE.Name = "lblResDaE"
        Me.lblResDaE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResDaE.Size = New System.Drawing.Size(274, 23)
        Me.lblResDaE.TabIndex = 29
        Me.lblResDaE.Text = " 88.256, 54.327"
        Me.lblResDaE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblResE
        '
        Me.lblResE.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblResE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblResE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblResE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResE.ForeColor = System.Drawing.Color.Black
        Me.lblResE.Location = New System.Drawing.Point(382, 124)
        Me.lblResE.Name = "lblResE"
        Me.lblResE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblResE.Size = New System.Drawing.Size(329, 23)
        Me.lblResE.TabIndex = 30
        Me.lblResE.Text = "12.768, 44.327"
        Me.lblResE.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbbResE
        '
        Me.lbbResE.AutoSize = True
        Me.lbbResE.BackColor = System.Drawing.Color.Transparent
        Me.lbbResE.CausesValidation = False
        Me.lbbResE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbResE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbResE.ForeColor = System.Drawing.Color.Black
        Me.lbbResE.Location = New System.Drawing.Point(13, 128)
        Me.lbbResE.Name = "lbbResE"
        Me.lbbResE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbResE.Size = New System.Drawing.Size(62, 15)
        Me.lbbResE.TabIndex = 28
        Me.lbbResE.Text = "Reserviert"
        Me.lbbResE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSaldoE
        '
        Me.lblSaldoE.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblSaldoE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSaldoE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSaldoE.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSaldoE.ForeColor = System.Drawing.Color.Black
        Me.lblSaldoE.Location = New System.Drawing.Point(90, 88)
        Me.lblSaldoE.Name = "lblSaldoE"
        Me.lblSaldoE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSaldoE.Size = New System.Drawing.Size(85, 27)
        Me.lblSaldoE.TabIndex = 12
        Me.lblSaldoE.Text = "12.46"
        Me.lblSaldoE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbbJKE
        '
        Me.lbbJKE.AutoSize = True
        Me.lbbJKE.BackColor = System.Drawing.Color.Transparent
        Me.lbbJKE.CausesValidation = False
        Me.lbbJKE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbJKE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbJKE.ForeColor = System.Drawing.Color.Black
        Me.lbbJKE.Location = New System.Drawing.Point(721, 56)
        Me.lbbJKE.Name = "lbbJKE"
        Me.lbbJKE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbJKE.Size = New System.Drawing.Size(54, 15)
        Me.lbbJKE.TabIndex = 23
        Me.lbbJKE.Text = "Zeitkarte"
        Me.lbbJKE.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblJKE
        '
        Me.lblJKE.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblJKE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJKE.CausesValidation = False
        Me.lblJKE.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJKE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJKE.ForeColor = System.Drawing.Color.Black
        Me.lblJKE.Location = New System.Drawing.Point(786, 51)
        Me.lblJKE.Name = "lblJKE"
        Me.lblJKE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJKE.Size = New System.Drawing.Size(85, 24)
        Me.lblJKE.TabIndex = 10
        Me.lblJKE.Text = "12.12.2000**"
        Me.lblJKE.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMediumE
        '
        Me.txtMediumE.AcceptsReturn = True
        Me.txtMediumE.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.txtMediumE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMediumE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMediumE.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMediumE.ForeColor = System.Drawing.Color.Black
        Me.txtMediumE.Location = New System.Drawing.Point(90, 52)
        Me.txtMediumE.MaxLength = 0
        Me.txtMediumE.Name = "txtMediumE"
        Me.txtMediumE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMediumE.Size = New System.Drawing.Size(85, 23)
        Me.txtMediumE.TabIndex = 2
        Me.txtMediumE.Text = "912.456"
        Me.txtMediumE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLNrE
        '
        Me.txtLNrE.AcceptsReturn = True
        Me.txtLNrE.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.txtLNrE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLNrE.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLNrE.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLNrE.ForeColor = System.Drawing.Color.Black
        Me.txtLNrE.Location = New System.Drawing.Point(90, 16)
        Me.txtLNrE.MaxLength = 0
        Me.txtLNrE.Name = "txtLNrE"
        Me.txtLNrE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLNrE.Size = New System.Drawing.Size(85, 23)
        Me.txtLNrE.TabIndex = 0
        Me.txtLNrE.Text = "987"
        Me.txtLNrE.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdResE
        '
        Me.cmdResE.BackColor = System.Drawing.Color.Silver
        Me.cmdResE.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdResE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdResE.ForeColor = System.Drawing.Color.Black
        Me.cmdResE.Location = New System.Drawing.Point(717, 121)
        Me.cmdResE.Name = "cmdResE"
        Me.cmdResE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdResE.Size = New System.Drawing.Size(148, 28)
        Me.cmdResE.TabIndex = 5
        Me.cmdResE.Text = "Zeige Reservierung"
        Me.cmdResE.UseVisualStyleBackColor = False
        '
        'cmdDruckE
        '
        Me.cmdDruckE.BackColor = System.Drawing.Color.Silver
        Me.cmdDruckE.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDruckE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDruckE.ForeColor = System.Drawing.Color.Black
        Me.cmdDruckE.Location = New System.Drawing.Point(594, 87)
        Me.cmdDruckE.Name = "cmdDruckE"
        Me.cmdDruckE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDruckE.Size = New System.Drawing.Size(94, 28)
        Me.cmdDruckE.TabIndex = 4
        Me.cmdDruckE.Text = "Drucken"
        Me.cmdDruckE.UseVisualStyleBackColor = False
        '
        'cmdBemE
        '
        Me.cmdBemE.BackColor = System.Drawing.Color.Silver
        Me.cmdBemE.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdBemE.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdBemE.ForeColor = System.Drawing.Color.Black
        Me.cmdBemE.Location = New System.Drawing.Point(382, 87)
        Me.cmdBemE.Name = "cmdBemE"
        Me.cmdBemE.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdBemE.Size = New System.Drawing.Size(166, 28)
        Me.cmdBemE.TabIndex = 3
        Me.cmdBemE.Text = "Bemerkung eintragen"
        Me.cmdBemE.UseVisualStyleBackColor = False
        '
        'tbBen
        '
        Me.tbBen.BackColor = System.Drawing.Color.Gainsboro
        Me.tbBen.CausesValidation = False
        Me.tbBen.Controls.Add(Me.lblEBookB)
        Me.tbBen.Controls.Add(lbbEBook)
        Me.tbBen.Controls.Add(Me.lblBemB)
        Me.tbBen.Controls.Add(Me.lblJKB)
        Me.tbBen.Controls.Add(Me.frmKillB)
        Me.tbBen.Controls.Add(Me.cmdNeuB)
        Me.tbBen.Controls.Add(Me.cmdZeigB)
        Me.tbBen.Controls.Add(Me.cmdDruckB)
        Me.tbBen.Controls.Add(Me.cmdExportB)
        Me.tbBen.Controls.Add(Me.cmdAlleMarkB)
        Me.tbBen.Controls.Add(Me.cmdDemarkB)
        Me.tbBen.Controls.Add(Me.grdBen)
        Me.tbBen.Controls.Add(Me.lblAnzB)
        Me.tbBen.Controls.Add(Me.lblResB)
        Me.tbBen.Controls.Add(Me.lblEntlB)
        Me.tbBen.Controls.Add(lbbEntlB)
        Me.tbBen.Controls.Add(Me.cmdJKB)
        Me.tbBen.Controls.Add(Me.cmdBemB)
        Me.tbBen.Controls.Add(lbbAnzB)
        Me.tbBen.Controls.Add(lbbResB)
        Me.tbBen.Controls.Add(Me.frmSuchB)
        Me.tbBen.ForeColor = System.Drawing.Color.Black
        Me.tbBen.Location = New System.Drawing.Point(4, 44)
        Me.tbBen.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tbBen.Name = "tbBen"
        Me.tbBen.Padding = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.tbBen.Size = New System.Drawing.Size(1038, 612)
        Me.tbBen.TabIndex = 1
        Me.tbBen.Text = "Benutzer"
        '
        'lblEBookB
        '
        Me.lblEBookB.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblEBookB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEBookB.CausesValidation = False
        Me.lblEBookB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEBookB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEBookB.ForeColor = System.Drawing.Color.Black
        Me.lblEBookB.Location = New System.Drawing.Point(918, 94)
        Me.lblEBookB.Name = "lblEBookB"
        Me.lblEBookB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEBookB.Size = New System.Drawing.Size(80, 23)
        Me.lblEBookB.TabIndex = 37
        Me.lblEBookB.Text = "12.12.20**"
        Me.lblEBookB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBemB
        '
        Me.lblBemB.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblBemB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBemB.CausesValidation = False
        Me.lblBemB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBemB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBemB.ForeColor = System.Drawing.Color.Black
        Me.lblBemB.Location = New System.Drawing.Point(696, 59)
        Me.lblBemB.Name = "lblBemB"
        Me.lblBemB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBemB.Size = New System.Drawing.Size(324, 23)
        Me.lblBemB.TabIndex = 35
        Me.lblBemB.Text = "Bemerkungen zu einem Benutzer***"
        Me.lblBemB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblJKB
        '
        Me.lblJKB.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblJKB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblJKB.CausesValidation = False
        Me.lblJKB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblJKB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJKB.ForeColor = System.Drawing.Color.Black
        Me.lblJKB.Location = New System.Drawing.Point(696, 94)
        Me.lblJKB.Name = "lblJKB"
        Me.lblJKB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblJKB.Size = New System.Drawing.Size(80, 23)
        Me.lblJKB.TabIndex = 34
        Me.lblJKB.Text = "12.12.20**"
        Me.lblJKB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmKillB
        '
        Me.frmKillB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.frmKillB.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.frmKillB.CausesValidation = False
        Me.frmKillB.Controls.Add(Me.cmdKilOldB)
        Me.frmKillB.Controls.Add(Me.cmdKillB)
        Me.frmKillB.Controls.Add(Me.cmdKillListB)
        Me.frmKillB.ForeColor = System.Drawing.Color.Black
        Me.frmKillB.Location = New System.Drawing.Point(236, 526)
        Me.frmKillB.Name = "frmKillB"
        Me.frmKillB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmKillB.Size = New System.Drawing.Size(413, 70)
        Me.frmKillB.TabIndex = 5
        Me.frmKillB.TabStop = False
        Me.frmKillB.Text = " Benutzer Löschen "
        '
        'cmdKilOldB
        '
        Me.cmdKilOldB.BackColor = System.Drawing.Color.Silver
        Me.cmdKilOldB.CausesValidation = False
        Me.cmdKilOldB.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdKilOldB.ForeColor = System.Drawing.Color.Black
        Me.cmdKilOldB.Location = New System.Drawing.Point(273, 19)
        Me.cmdKilOldB.Name = "cmdKilOldB"
        Me.cmdKilOldB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdKilOldB.Size = New System.Drawing.Size(126, 45)
        Me.cmdKilOldB.TabIndex = 2
        Me.cmdKilOldB.Text = "Alle inaktiven Benutzer"
        Me.cmdKilOldB.UseVisualStyleBackColor = False
        '
        'cmdKillB
        '
        Me.cmdKillB.BackColor = System.Drawing.Color.Silver
        Me.cmdKillB.CausesValidation = False
        Me.cmdKillB.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdKillB.ForeColor = System.Drawing.Color.Black
        Me.cmdKillB.Location = New System.Drawing.Point(9, 18)
        Me.cmdKillB.Name = "cmdKillB"
        Me.cmdKillB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdKillB.Size = New System.Drawing.Size(126, 45)
        Me.cmdKillB.TabIndex = 0
        Me.cmdKillB.Text = "Hervorgehobene Zeile"
        Me.cmdKillB.UseVisualStyleBackColor = False
        '
        'cmdKillListB
        '
        Me.cmdKillListB.BackColor = System.Drawing.Color.Silver
        Me.cmdKillListB.CausesValidation = False
        Me.cmdKillListB.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdKillListB.ForeColor = System.Drawing.Color.Black
        Me.cmdKillListB.Location = New System.Drawing.Point(141, 18)
        Me.cmdKillListB.Name = "cmdKillListB"
        Me.cmdKillListB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdKillListB.Size = New System.Drawing.Size(126, 45)
        Me.cmdKillListB.TabIndex = 1
        Me.cmdKillListB.Text = "Alle in M markierten"
        Me.cmdKillListB.UseVisualStyleBackColor = False
        '
        'cmdNeuB
        '
        Me.cmdNeuB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdNeuB.BackColor = System.Drawing.Color.Silver
        Me.cmdNeuB.CausesValidation = False
        Me.cmdNeuB.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNeuB.ForeColor = System.Drawing.Color.Black
        Me.cmdNeuB.Location = New System.Drawing.Point(126, 545)
        Me.cmdNeuB.Name = "cmdNeuB"
        Me.cmdNeuB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNeuB.Size = New System.Drawing.Size(98, 33)
        Me.cmdNeuB.TabIndex = 4
        Me.cmdNeuB.Text = "Neu"
        Me.cmdNeuB.UseVisualStyleBackColor = False
        '
        'cmdZeigB
        '
        Me.cmdZeigB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdZeigB.BackColor = System.Drawing.Color.Silver
        Me.cmdZeigB.CausesValidation = False
        Me.cmdZeigB.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdZeigB.ForeColor = System.Drawing.Color.Black
        Me.cmdZeigB.Location = New System.Drawing.Point(16, 545)
        Me.cmdZeigB.Name = "cmdZeigB"
        Me.cmdZeigB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdZeigB.Size = New System.Drawing.Size(98, 33)
        Me.cmdZeigB.TabIndex = 3
        Me.cmdZeigB.Text = "Bearbeiten"
        Me.cmdZeigB.UseVisualStyleBackColor = False
        '
        'cmdDruckB
        '
        Me.cmdDruckB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDruckB.BackColor = System.Drawing.Color.Silver
        Me.cmdDruckB.CausesValidation = False
        Me.cmdDruckB.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDruckB.ForeColor = System.Drawing.Color.Black
        Me.cmdDruckB.Location = New System.Drawing.Point(827, 545)
        Me.cmdDruckB.Name = "cmdDruckB"
        Me.cmdDruckB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDruckB.Size = New System.Drawing.Size(93, 33)
        Me.cmdDruckB.TabIndex = 8
        Me.cmdDruckB.Text = "Drucken"
        Me.cmdDruckB.UseVisualStyleBackColor = False
        '
        'cmdExportB
        '
        Me.cmdExportB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdExportB.BackColor = System.Drawing.Color.Silver
        Me.cmdExportB.CausesValidation = False
        Me.cmdExportB.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExportB.ForeColor = System.Drawing.Color.Black
        Me.cmdExportB.Location = New System.Drawing.Point(927, 545)
        Me.cmdExportB.Name = "cmdExportB"
        Me.cmdExportB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExportB.Size = New System.Drawing.Size(93, 33)
        Me.cmdExportB.TabIndex = 9
        Me.cmdExportB.Text = "Export"
        Me.cmdExportB.UseVisualStyleBackColor = False
        '
        'cmdAlleMarkB
        '
        Me.cmdAlleMarkB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAlleMarkB.BackColor = System.Drawing.Color.Silver
        Me.cmdAlleMarkB.CausesValidation = False
        Me.cmdAlleMarkB.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAlleMarkB.ForeColor = System.Drawing.Color.Black
        Me.cmdAlleMarkB.Location = New System.Drawing.Point(669, 532)
        Me.cmdAlleMarkB.Name = "cmdAlleMarkB"
        Me.cmdAlleMarkB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAlleMarkB.Size = New System.Drawing.Size(138, 29)
        Me.cmdAlleMarkB.TabIndex = 6
        Me.cmdAlleMarkB.Text = "Alle markieren"
        Me.cmdAlleMarkB.UseVisualStyleBackColor = False
        '
        'cmdDemarkB
        '
        Me.cmdDemarkB.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDemarkB.BackColor = System.Drawing.Color.Silver
        Me.cmdDemarkB.CausesValidation = False
        Me.cmdDemarkB.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDemarkB.ForeColor = System.Drawing.Color.Black
        Me.cmdDemarkB.Location = New System.Drawing.Point(669, 567)
        Me.cmdDemarkB.Name = "cmdDemarkB"
        Me.cmdDemarkB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDemarkB.Size = New System.Drawing.Size(138, 29)
        Me.cmdDemarkB.TabIndex = 7
        Me.cmdDemarkB.Text = "Alle demarkieren"
        Me.cmdDemarkB.UseVisualStyleBackColor = False
        '
        'grdBen
        '
        Me.grdBen.AllowUserToAddRows = False
        Me.grdBen.AllowUserToDeleteRows = False
        Me.grdBen.AllowUserToResizeColumns = False
        Me.grdBen.AllowUserToResizeRows = False
        DataGridViewCellStyle20.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.Color.Black
        Me.grdBen.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle20
        Me.grdBen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdBen.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grdBen.CausesValidation = False
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdBen.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grdBen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdBen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LNr, Me.NameB, Me.AdresseB, Me.MitleserB, Me.LGrB, Me.SaldoB, Me.ZuletztB, Me.JKDatum, Me.EntlJB, Me.LMarkB})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdBen.DefaultCellStyle = DataGridViewCellStyle4
        Me.grdBen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.grdBen.GridColor = System.Drawing.Color.DarkGray
        Me.grdBen.Location = New System.Drawing.Point(16, 132)
        Me.grdBen.MultiSelect = False
        Me.grdBen.Name = "grdBen"
        Me.grdBen.RowTemplate.Height = 24
        Me.grdBen.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdBen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBen.Size = New System.Drawing.Size(1004, 382)
        Me.grdBen.TabIndex = 17
        '
        'LNr
        '
        Me.LNr.DataPropertyName = "LNR"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N0"
        DataGridViewCellStyle5.NullValue = "0"
        DataGridViewCellStyle5.Padding = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.LNr.DefaultCellStyle = DataGridViewCellStyle5
        Me.LNr.HeaderText = "Nr."
        Me.LNr.Name = "LNr"
        Me.LNr.ReadOnly = True
        Me.LNr.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.LNr.Width = 50
        '
        'NameB
        '
        Me.NameB.DataPropertyName = "LName"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.NameB.DefaultCellStyle = DataGridViewCellStyle6
    End Sub

End Class
