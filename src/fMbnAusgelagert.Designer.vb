<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMbnAusgelagert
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnAusgelagert))
        Me.grdMed = New System.Windows.Forms.DataGridView()
        Me.BNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BTitel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BAutor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BSys = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Platz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Verldat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BM = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.lblAnz = New System.Windows.Forms.Label()
        Me.lbbAnz = New System.Windows.Forms.Label()
        Me.frmSuchM = New System.Windows.Forms.GroupBox()
        Me.txtBisDat = New System.Windows.Forms.TextBox()
        Me.txtVonDat = New System.Windows.Forms.TextBox()
        Me.lbbAusVon = New System.Windows.Forms.Label()
        Me.lbbAusBis = New System.Windows.Forms.Label()
        Me.lbbAus = New System.Windows.Forms.Label()
        Me.cmdMark = New System.Windows.Forms.Button()
        Me.txtBisNr = New System.Windows.Forms.TextBox()
        Me.cmdAlle = New System.Windows.Forms.Button()
        Me.cmdSuch = New System.Windows.Forms.Button()
        Me.txtVonNr = New System.Windows.Forms.TextBox()
        Me.txtTitel = New System.Windows.Forms.TextBox()
        Me.txtAutor = New System.Windows.Forms.TextBox()
        Me.txtPlatz = New System.Windows.Forms.TextBox()
        Me.lbbVonNr = New System.Windows.Forms.Label()
        Me.lbbBisNr = New System.Windows.Forms.Label()
        Me.lbbNr = New System.Windows.Forms.Label()
        Me.lbbTitel = New System.Windows.Forms.Label()
        Me.lbbAutor = New System.Windows.Forms.Label()
        Me.lbbWoPlatzM = New System.Windows.Forms.Label()
        Me.cmdExport = New System.Windows.Forms.Button()
        Me.cmdDruck = New System.Windows.Forms.Button()
        Me.cmdDemark = New System.Windows.Forms.Button()
        Me.cmdAlleMark = New System.Windows.Forms.Button()
        Me.frmKill = New System.Windows.Forms.GroupBox()
        Me.cmdKillM = New System.Windows.Forms.Button()
        Me.cmdKill = New System.Windows.Forms.Button()
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.frmMedium = New System.Windows.Forms.GroupBox()
        Me.txtAPlatz = New System.Windows.Forms.TextBox()
        Me.txtADat = New System.Windows.Forms.TextBox()
        Me.lbbADat = New System.Windows.Forms.Label()
        Me.lbbAPlatz = New System.Windows.Forms.Label()
        Me.lblMeld = New System.Windows.Forms.Label()
        Me.rbtAus = New System.Windows.Forms.RadioButton()
        Me.rbtEin = New System.Windows.Forms.RadioButton()
        Me.txtMedium = New System.Windows.Forms.TextBox()
        Me.cmdAuslagerung = New System.Windows.Forms.Button()
        Me.lblZuletzt = New System.Windows.Forms.Label()
        Me.lbbZuletzt = New System.Windows.Forms.Label()
        CType(Me.grdMed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmSuchM.SuspendLayout()
        Me.frmKill.SuspendLayout()
        Me.frmMedium.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdMed
        '
        Me.grdMed.AllowUserToAddRows = False
        Me.grdMed.AllowUserToDeleteRows = False
        Me.grdMed.AllowUserToResizeColumns = False
        Me.grdMed.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.grdMed.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdMed.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdMed.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.grdMed.CausesValidation = False
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdMed.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdMed.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdMed.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BNr, Me.BTitel, Me.BAutor, Me.BSys, Me.Platz, Me.Verldat, Me.BM})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdMed.DefaultCellStyle = DataGridViewCellStyle5
        Me.grdMed.GridColor = System.Drawing.Color.DarkGray
        Me.grdMed.Location = New System.Drawing.Point(9, 246)
        Me.grdMed.Margin = New System.Windows.Forms.Padding(2)
        Me.grdMed.MultiSelect = False
        Me.grdMed.Name = "grdMed"
        Me.grdMed.RowTemplate.Height = 24
        Me.grdMed.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdMed.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMed.Size = New System.Drawing.Size(873, 290)
        Me.grdMed.TabIndex = 2
        '
        'BNr
        '
        Me.BNr.DataPropertyName = "BUCHNR"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle6.Format = "N0"
        DataGridViewCellStyle6.NullValue = "0"
        DataGridViewCellStyle6.Padding = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.BNr.DefaultCellStyle = DataGridViewCellStyle6
        Me.BNr.HeaderText = "Nr."
        Me.BNr.Name = "BNr"
        Me.BNr.ReadOnly = True
        Me.BNr.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BNr.Width = 70
        '
        'BTitel
        '
        Me.BTitel.DataPropertyName = "TITEL"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.BTitel.DefaultCellStyle = DataGridViewCellStyle2
        Me.BTitel.HeaderText = "Titel"
        Me.BTitel.Name = "BTitel"
        Me.BTitel.ReadOnly = True
        Me.BTitel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BTitel.Width = 230
        '
        'BAutor
        '
        Me.BAutor.DataPropertyName = "AUTOR"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.BAutor.DefaultCellStyle = DataGridViewCellStyle3
        Me.BAutor.HeaderText = "Autor"
        Me.BAutor.Name = "BAutor"
        Me.BAutor.ReadOnly = True
        Me.BAutor.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BAutor.Width = 160
        '
        'BSys
        '
        Me.BSys.DataPropertyName = "SYS"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BSys.DefaultCellStyle = DataGridViewCellStyle11
        Me.BSys.HeaderText = "Syst."
        Me.BSys.Name = "BSys"
        Me.BSys.ReadOnly = True
        Me.BSys.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BSys.Width = 60
        '
        'Platz
        '
        Me.Platz.DataPropertyName = "PLATZEXT"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.Format = "0.00"
        Me.Platz.DefaultCellStyle = DataGridViewCellStyle7
        Me.Platz.HeaderText = "Auslg.Platz"
        Me.Platz.Name = "Platz"
        Me.Platz.ReadOnly = True
        Me.Platz.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Platz.Width = 120
        '
        'Verldat
        '
        Me.Verldat.DataPropertyName = "AUSDAT"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.Format = "d"
        DataGridViewCellStyle9.NullValue = Nothing
        Me.Verldat.DefaultCellStyle = DataGridViewCellStyle9
        Me.Verldat.HeaderText = "Ausgelagert am"
        Me.Verldat.Name = "Verldat"
        Me.Verldat.ReadOnly = True
        Me.Verldat.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Verldat.Width = 140
        '
        'BM
        '
        Me.BM.DataPropertyName = "BMARK"
        Me.BM.HeaderText = "M"
        Me.BM.Name = "BM"
        Me.BM.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.BM.Width = 32
        '
        'lblAnz
        '
        Me.lblAnz.BackColor = System.Drawing.Color.Yellow
        Me.lblAnz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAnz.CausesValidation = False
        Me.lblAnz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAnz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnz.ForeColor = System.Drawing.Color.Black
        Me.lblAnz.Location = New System.Drawing.Point(829, 216)
        Me.lblAnz.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAnz.Name = "lblAnz"
        Me.lblAnz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAnz.Size = New System.Drawing.Size(53, 16)
        Me.lblAnz.TabIndex = 9
        Me.lblAnz.Text = "7777"
        Me.lblAnz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbbAnz
        '
        Me.lbbAnz.BackColor = System.Drawing.Color.Transparent
        Me.lbbAnz.CausesValidation = False
        Me.lbbAnz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAnz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAnz.ForeColor = System.Drawing.Color.Black
        Me.lbbAnz.Location = New System.Drawing.Point(775, 218)
        Me.lbbAnz.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbbAnz.Name = "lbbAnz"
        Me.lbbAnz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAnz.Size = New System.Drawing.Size(39, 13)
        Me.lbbAnz.TabIndex = 10
        Me.lbbAnz.Text = "Anzahl"
        Me.lbbAnz.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'frmSuchM
        '
        Me.frmSuchM.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.frmSuchM.CausesValidation = False
        Me.frmSuchM.Controls.Add(Me.txtBisDat)
        Me.frmSuchM.Controls.Add(Me.txtVonDat)
        Me.frmSuchM.Controls.Add(Me.lbbAusVon)
        Me.frmSuchM.Controls.Add(Me.lbbAusBis)
        Me.frmSuchM.Controls.Add(Me.lbbAus)
        Me.frmSuchM.Controls.Add(Me.cmdMark)
        Me.frmSuchM.Controls.Add(Me.txtBisNr)
        Me.frmSuchM.Controls.Add(Me.cmdAlle)
        Me.frmSuchM.Controls.Add(Me.cmdSuch)
        Me.frmSuchM.Controls.Add(Me.txtVonNr)
        Me.frmSuchM.Controls.Add(Me.txtTitel)
        Me.frmSuchM.Controls.Add(Me.txtAutor)
        Me.frmSuchM.Controls.Add(Me.txtPlatz)
        Me.frmSuchM.Controls.Add(Me.lbbVonNr)
        Me.frmSuchM.Controls.Add(Me.lbbBisNr)
        Me.frmSuchM.Controls.Add(Me.lbbNr)
        Me.frmSuchM.Controls.Add(Me.lbbTitel)
        Me.frmSuchM.Controls.Add(Me.lbbAutor)
        Me.frmSuchM.Controls.Add(Me.lbbWoPlatzM)
        Me.frmSuchM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmSuchM.ForeColor = System.Drawing.Color.Black
        Me.frmSuchM.Location = New System.Drawing.Point(9, 145)
        Me.frmSuchM.Margin = New System.Windows.Forms.Padding(2)
        Me.frmSuchM.Name = "frmSuchM"
        Me.frmSuchM.Padding = New System.Windows.Forms.Padding(2)
        Me.frmSuchM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmSuchM.Size = New System.Drawing.Size(521, 87)
        Me.frmSuchM.TabIndex = 1
        Me.frmSuchM.TabStop = False
        Me.frmSuchM.Text = " Suchen "
        '
        'txtBisDat
        '
        Me.txtBisDat.AcceptsReturn = True
        Me.txtBisDat.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtBisDat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBisDat.CausesValidation = False
        Me.txtBisDat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBisDat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBisDat.ForeColor = System.Drawing.Color.Black
        Me.txtBisDat.Location = New System.Drawing.Point(427, 50)
        Me.txtBisDat.Margin = New System.Windows.Forms.Padding(2)
        Me.txtBisDat.MaxLength = 0
        Me.txtBisDat.Name = "txtBisDat"
        Me.txtBisDat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBisDat.Size = New System.Drawing.Size(77, 20)
        Me.txtBisDat.TabIndex = 6
        Me.txtBisDat.Text = "15.11.1999"
        Me.txtBisDat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtVonDat
        '
        Me.txtVonDat.AcceptsReturn = True
        Me.txtVonDat.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtVonDat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVonDat.CausesValidation = False
        Me.txtVonDat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVonDat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVonDat.ForeColor = System.Drawing.Color.Black
        Me.txtVonDat.Location = New System.Drawing.Point(427, 29)
        Me.txtVonDat.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVonDat.MaxLength = 0
        Me.txtVonDat.Name = "txtVonDat"
        Me.txtVonDat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVonDat.Size = New System.Drawing.Size(77, 20)
        Me.txtVonDat.TabIndex = 5
        Me.txtVonDat.Text = "12.12.1888"
        Me.txtVonDat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbAusVon
        '
        Me.lbbAusVon.AutoSize = True
        Me.lbbAusVon.BackColor = System.Drawing.Color.Transparent
        Me.lbbAusVon.CausesValidation = False
        Me.lbbAusVon.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAusVon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAusVon.ForeColor = System.Drawing.Color.Black
        Me.lbbAusVon.Location = New System.Drawing.Point(402, 31)
        Me.lbbAusVon.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbbAusVon.Name = "lbbAusVon"
        Me.lbbAusVon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAusVon.Size = New System.Drawing.Size(25, 13)
        Me.lbbAusVon.TabIndex = 17
        Me.lbbAusVon.Text = "von"
        Me.lbbAusVon.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbbAusBis
        '
        Me.lbbAusBis.AutoSize = True
        Me.lbbAusBis.BackColor = System.Drawing.Color.Transparent
        Me.lbbAusBis.CausesValidation = False
        Me.lbbAusBis.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAusBis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAusBis.ForeColor = System.Drawing.Color.Black
        Me.lbbAusBis.Location = New System.Drawing.Point(406, 53)
        Me.lbbAusBis.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbbAusBis.Name = "lbbAusBis"
        Me.lbbAusBis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAusBis.Size = New System.Drawing.Size(20, 13)
        Me.lbbAusBis.TabIndex = 18
        Me.lbbAusBis.Text = "bis"
        Me.lbbAusBis.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbbAus
        '
        Me.lbbAus.AutoSize = True
        Me.lbbAus.BackColor = System.Drawing.Color.Transparent
        Me.lbbAus.CausesValidation = False
        Me.lbbAus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAus.ForeColor = System.Drawing.Color.Black
        Me.lbbAus.Location = New System.Drawing.Point(432, 15)
        Me.lbbAus.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbbAus.Name = "lbbAus"
        Me.lbbAus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAus.Size = New System.Drawing.Size(66, 13)
        Me.lbbAus.TabIndex = 16
        Me.lbbAus.Text = "Auslagerung"
        '
        'cmdMark
        '
        Me.cmdMark.BackColor = System.Drawing.Color.Silver
        Me.cmdMark.CausesValidation = False
        Me.cmdMark.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMark.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMark.ForeColor = System.Drawing.Color.Black
        Me.cmdMark.Location = New System.Drawing.Point(293, 54)
        Me.cmdMark.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdMark.Name = "cmdMark"
        Me.cmdMark.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMark.Size = New System.Drawing.Size(91, 24)
        Me.cmdMark.TabIndex = 9
        Me.cmdMark.Text = "markierte zeigen"
        Me.cmdMark.UseVisualStyleBackColor = False
        '
        'txtBisNr
        '
        Me.txtBisNr.AcceptsReturn = True
        Me.txtBisNr.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtBisNr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBisNr.CausesValidation = False
        Me.txtBisNr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBisNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBisNr.ForeColor = System.Drawing.Color.Black
        Me.txtBisNr.Location = New System.Drawing.Point(30, 50)
        Me.txtBisNr.Margin = New System.Windows.Forms.Padding(2)
        Me.txtBisNr.MaxLength = 0
        Me.txtBisNr.Name = "txtBisNr"
        Me.txtBisNr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBisNr.Size = New System.Drawing.Size(46, 20)
        Me.txtBisNr.TabIndex = 1
        Me.txtBisNr.Text = "876"
        Me.txtBisNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdAlle
        '
        Me.cmdAlle.BackColor = System.Drawing.Color.Silver
        Me.cmdAlle.CausesValidation = False
        Me.cmdAlle.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAlle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlle.ForeColor = System.Drawing.Color.Black
        Me.cmdAlle.Location = New System.Drawing.Point(198, 54)
        Me.cmdAlle.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAlle.Name = "cmdAlle"
        Me.cmdAlle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAlle.Size = New System.Drawing.Size(91, 24)
        Me.cmdAlle.TabIndex = 8
        Me.cmdAlle.Text = "alle anzeigen"
        Me.cmdAlle.UseVisualStyleBackColor = False
        '
        'cmdSuch
        '
        Me.cmdSuch.BackColor = System.Drawing.Color.Silver
        Me.cmdSuch.CausesValidation = False
        Me.cmdSuch.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSuch.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSuch.ForeColor = System.Drawing.Color.Black
        Me.cmdSuch.Location = New System.Drawing.Point(103, 54)
        Me.cmdSuch.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdSuch.Name = "cmdSuch"
        Me.cmdSuch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSuch.Size = New System.Drawing.Size(91, 24)
        Me.cmdSuch.TabIndex = 7
        Me.cmdSuch.Text = "suchen"
        Me.cmdSuch.UseVisualStyleBackColor = False
        '
        'txtVonNr
        '
        Me.txtVonNr.AcceptsReturn = True
        Me.txtVonNr.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtVonNr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVonNr.CausesValidation = False
        Me.txtVonNr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVonNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVonNr.ForeColor = System.Drawing.Color.Black
        Me.txtVonNr.Location = New System.Drawing.Point(30, 29)
        Me.txtVonNr.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVonNr.MaxLength = 0
        Me.txtVonNr.Name = "txtVonNr"
        Me.txtVonNr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVonNr.Size = New System.Drawing.Size(46, 20)
        Me.txtVonNr.TabIndex = 0
        Me.txtVonNr.Text = "876"
        Me.txtVonNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTitel
        '
        Me.txtTitel.AcceptsReturn = True
        Me.txtTitel.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtTitel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTitel.CausesValidation = False
        Me.txtTitel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitel.ForeColor = System.Drawing.Color.Black
        Me.txtTitel.Location = New System.Drawing.Point(81, 29)
        Me.txtTitel.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTitel.MaxLength = 0
        Me.txtTitel.Name = "txtTitel"
        Me.txtTitel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTitel.Size = New System.Drawing.Size(144, 20)
        Me.txtTitel.TabIndex = 2
        Me.txtTitel.Text = "Tom Turbo: Abenteuer"
        '
        'txtAutor
        '
        Me.txtAutor.AcceptsReturn = True
        Me.txtAutor.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtAutor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAutor.CausesValidation = False
        Me.txtAutor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAutor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAutor.ForeColor = System.Drawing.Color.Black
        Me.txtAutor.Location = New System.Drawing.Point(229, 29)
        Me.txtAutor.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAutor.MaxLength = 0
        Me.txtAutor.Name = "txtAutor"
        Me.txtAutor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAutor.Size = New System.Drawing.Size(81, 20)
        Me.txtAutor.TabIndex = 3
        Me.txtAutor.Text = "Brezina"
        '
        'txtPlatz
        '
        Me.txtPlatz.AcceptsReturn = True
        Me.txtPlatz.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtPlatz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPlatz.CausesValidation = False
        Me.txtPlatz.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPlatz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlatz.ForeColor = System.Drawing.Color.Black
        Me.txtPlatz.Location = New System.Drawing.Point(314, 29)
        Me.txtPlatz.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPlatz.MaxLength = 0
        Me.txtPlatz.Name = "txtPlatz"
        Me.txtPlatz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPlatz.Size = New System.Drawing.Size(79, 20)
        Me.txtPlatz.TabIndex = 4
        Me.txtPlatz.Text = "D4"
        Me.txtPlatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbVonNr
        '
        Me.lbbVonNr.AutoSize = True
        Me.lbbVonNr.BackColor = System.Drawing.Color.Transparent
        Me.lbbVonNr.CausesValidation = False
        Me.lbbVonNr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbVonNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbVonNr.ForeColor = System.Drawing.Color.Black
        Me.lbbVonNr.Location = New System.Drawing.Point(4, 31)
        Me.lbbVonNr.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbbVonNr.Name = "lbbVonNr"
        Me.lbbVonNr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbVonNr.Size = New System.Drawing.Size(25, 13)
        Me.lbbVonNr.TabIndex = 11
        Me.lbbVonNr.Text = "von"
        Me.lbbVonNr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbbBisNr
        '
        Me.lbbBisNr.AutoSize = True
        Me.lbbBisNr.BackColor = System.Drawing.Color.Transparent
        Me.lbbBisNr.CausesValidation = False
        Me.lbbBisNr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbBisNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbBisNr.ForeColor = System.Drawing.Color.Black
        Me.lbbBisNr.Location = New System.Drawing.Point(9, 53)
        Me.lbbBisNr.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbbBisNr.Name = "lbbBisNr"
        Me.lbbBisNr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbBisNr.Size = New System.Drawing.Size(20, 13)
        Me.lbbBisNr.TabIndex = 12
        Me.lbbBisNr.Text = "bis"
        Me.lbbBisNr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbbNr
        '
        Me.lbbNr.AutoSize = True
        Me.lbbNr.BackColor = System.Drawing.Color.Transparent
        Me.lbbNr.CausesValidation = False
        Me.lbbNr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbNr.ForeColor = System.Drawing.Color.Black
        Me.lbbNr.Location = New System.Drawing.Point(43, 15)
        Me.lbbNr.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbbNr.Name = "lbbNr"
        Me.lbbNr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbNr.Size = New System.Drawing.Size(21, 13)
        Me.lbbNr.TabIndex = 10
        Me.lbbNr.Text = "Nr."
        '
        'lbbTitel
        '
        Me.lbbTitel.AutoSize = True
        Me.lbbTitel.BackColor = System.Drawing.Color.Transparent
        Me.lbbTitel.CausesValidation = False
        Me.lbbTitel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbTitel.ForeColor = System.Drawing.Color.Black
        Me.lbbTitel.Location = New System.Drawing.Point(81, 15)
        Me.lbbTitel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbbTitel.Name = "lbbTitel"
        Me.lbbTitel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbTitel.Size = New System.Drawing.Size(27, 13)
        Me.lbbTitel.TabIndex = 13
        Me.lbbTitel.Text = "Titel"
        '
        'lbbAutor
        '
        Me.lbbAutor.AutoSize = True
        Me.lbbAutor.BackColor = System.Drawing.Color.Transparent
        Me.lbbAutor.CausesValidation = False
        Me.lbbAutor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAutor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAutor.ForeColor = System.Drawing.Color.Black
        Me.lbbAutor.Location = New System.Drawing.Point(229, 15)
        Me.lbbAutor.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbbAutor.Name = "lbbAutor"
        Me.lbbAutor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAutor.Size = New System.Drawing.Size(32, 13)
        Me.lbbAutor.TabIndex = 14
        Me.lbbAutor.Text = "Autor"
        '
        'lbbWoPlatzM
        '
        Me.lbbWoPlatzM.AutoSize = True
        Me.lbbWoPlatzM.BackColor = System.Drawing.Color.Transparent
        Me.lbbWoPlatzM.CausesValidation = False
        Me.lbbWoPlatzM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbWoPlatzM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbWoPlatzM.ForeColor = System.Drawing.Color.Black
        Me.lbbWoPlatzM.Location = New System.Drawing.Point(325, 15)
        Me.lbbWoPlatzM.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbbWoPlatzM.Name = "lbbWoPlatzM"
        Me.lbbWoPlatzM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbWoPlatzM.Size = New System.Drawing.Size(56, 13)
        Me.lbbWoPlatzM.TabIndex = 15
        Me.lbbWoPlatzM.Text = "Lagerplatz"
        '
        'cmdExport
        '
        Me.cmdExport.BackColor = System.Drawing.Color.Silver
        Me.cmdExport.CausesValidation = False
        Me.cmdExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExport.ForeColor = System.Drawing.Color.Black
        Me.cmdExport.Location = New System.Drawing.Point(791, 85)
        Me.cmdExport.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExport.Size = New System.Drawing.Size(91, 24)
        Me.cmdExport.TabIndex = 8
        Me.cmdExport.Text = "Export"
        Me.cmdExport.UseVisualStyleBackColor = False
        '
        'cmdDruck
        '
        Me.cmdDruck.BackColor = System.Drawing.Color.Silver
        Me.cmdDruck.CausesValidation = False
        Me.cmdDruck.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDruck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDruck.ForeColor = System.Drawing.Color.Black
        Me.cmdDruck.Location = New System.Drawing.Point(791, 121)
        Me.cmdDruck.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDruck.Name = "cmdDruck"
        Me.cmdDruck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDruck.Size = New System.Drawing.Size(91, 24)
        Me.cmdDruck.TabIndex = 7
        Me.cmdDruck.Text = "Drucken"
        Me.cmdDruck.UseVisualStyleBackColor = False
        '
        'cmdDemark
        '
        Me.cmdDemark.BackColor = System.Drawing.Color.Silver
        Me.cmdDemark.CausesValidation = False
        Me.cmdDemark.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDemark.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDemark.ForeColor = System.Drawing.Color.Black
        Me.cmdDemark.Location = New System.Drawing.Point(560, 208)
        Me.cmdDemark.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdDemark.Name = "cmdDemark"
        Me.cmdDemark.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDemark.Size = New System.Drawing.Size(160, 24)
        Me.cmdDemark.TabIndex = 4
        Me.cmdDemark.Text = "Alle demarkieren"
        Me.cmdDemark.UseVisualStyleBackColor = False
        '
        'cmdAlleMark
        '
        Me.cmdAlleMark.BackColor = System.Drawing.Color.Silver
        Me.cmdAlleMark.CausesValidation = False
        Me.cmdAlleMark.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAlleMark.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlleMark.ForeColor = System.Drawing.Color.Black
        Me.cmdAlleMark.Location = New System.Drawing.Point(560, 176)
        Me.cmdAlleMark.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAlleMark.Name = "cmdAlleMark"
        Me.cmdAlleMark.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAlleMark.Size = New System.Drawing.Size(164, 24)
        Me.cmdAlleMark.TabIndex = 3
        Me.cmdAlleMark.Text = "Alle markieren"
        Me.cmdAlleMark.UseVisualStyleBackColor = False
        '
        'frmKill
        '
        Me.frmKill.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.frmKill.CausesValidation = False
        Me.frmKill.Controls.Add(Me.cmdKillM)
        Me.frmKill.Controls.Add(Me.cmdKill)
        Me.frmKill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmKill.ForeColor = System.Drawing.Color.Black
        Me.frmKill.Location = New System.Drawing.Point(556, 16)
        Me.frmKill.Margin = New System.Windows.Forms.Padding(2)
        Me.frmKill.Name = "frmKill"
        Me.frmKill.Padding = New System.Windows.Forms.Padding(2)
        Me.frmKill.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmKill.Size = New System.Drawing.Size(193, 93)
        Me.frmKill.TabIndex = 5
        Me.frmKill.TabStop = False
        Me.frmKill.Text = " Ausgel. Medien löschen "
        '
        'cmdKillM
        '
        Me.cmdKillM.BackColor = System.Drawing.Color.Silver
        Me.cmdKillM.CausesValidation = False
        Me.cmdKillM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdKillM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdKillM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdKillM.Location = New System.Drawing.Point(8, 54)
        Me.cmdKillM.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdKillM.Name = "cmdKillM"
        Me.cmdKillM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdKillM.Size = New System.Drawing.Size(175, 24)
        Me.cmdKillM.TabIndex = 1
        Me.cmdKillM.Text = "Alle in M markierten"
        Me.cmdKillM.UseVisualStyleBackColor = False
        '
        'cmdKill
        '
        Me.cmdKill.BackColor = System.Drawing.Color.Silver
        Me.cmdKill.CausesValidation = False
        Me.cmdKill.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdKill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdKill.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdKill.Location = New System.Drawing.Point(8, 24)
        Me.cmdKill.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdKill.Name = "cmdKill"
        Me.cmdKill.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdKill.Size = New System.Drawing.Size(175, 24)
        Me.cmdKill.TabIndex = 0
        Me.cmdKill.Text = "Hervorgehobene Zeile"
        Me.cmdKill.UseVisualStyleBackColor = False
        '
        'cmdRet
        '
        Me.cmdRet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRet.BackColor = System.Drawing.Color.Silver
        Me.cmdRet.CausesValidation = False
        Me.cmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRet.ForeColor = System.Drawing.Color.Black
        Me.cmdRet.Location = New System.Drawing.Point(791, 35)
        Me.cmdRet.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(91, 34)
        Me.cmdRet.TabIndex = 6
        Me.cmdRet.Text = "Zurück"
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'frmMedium
        '
        Me.frmMedium.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.frmMedium.CausesValidation = False
        Me.frmMedium.Controls.Add(Me.txtAPlatz)
        Me.frmMedium.Controls.Add(Me.txtADat)
        Me.frmMedium.Controls.Add(Me.lbbADat)
        Me.frmMedium.Controls.Add(Me.lbbAPlatz)
        Me.frmMedium.Controls.Add(Me.lblMeld)
        Me.frmMedium.Controls.Add(Me.rbtAus)
        Me.frmMedium.Controls.Add(Me.rbtEin)
        Me.frmMedium.Controls.Add(Me.txtMedium)
        Me.frmMedium.Controls.Add(Me.cmdAuslagerung)
        Me.frmMedium.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmMedium.ForeColor = System.Drawing.Color.Black
        Me.frmMedium.Location = New System.Drawing.Point(9, 16)
        Me.frmMedium.Margin = New System.Windows.Forms.Padding(2)
        Me.frmMedium.Name = "frmMedium"
        Me.frmMedium.Padding = New System.Windows.Forms.Padding(2)
        Me.frmMedium.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmMedium.Size = New System.Drawing.Size(521, 93)
        Me.frmMedium.TabIndex = 0
        Me.frmMedium.TabStop = False
        Me.frmMedium.Text = " Medium auslagern "
        '
        'txtAPlatz
        '
        Me.txtAPlatz.AcceptsReturn = True
        Me.txtAPlatz.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.txtAPlatz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAPlatz.CausesValidation = False
        Me.txtAPlatz.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAPlatz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAPlatz.ForeColor = System.Drawing.Color.Black
        Me.txtAPlatz.Location = New System.Drawing.Point(380, 61)
        Me.txtAPlatz.Margin = New System.Windows.Forms.Padding(2)
        Me.txtAPlatz.MaxLength = 0
        Me.txtAPlatz.Name = "txtAPlatz"
        Me.txtAPlatz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAPlatz.Size = New System.Drawing.Size(124, 21)
        Me.txtAPlatz.TabIndex = 8
        Me.txtAPlatz.Text = "**Lager **"
        Me.txtAPlatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtADat
        '
        Me.txtADat.AcceptsReturn = True
        Me.txtADat.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.txtADat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtADat.CausesValidation = False
        Me.txtADat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtADat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtADat.ForeColor = System.Drawing.Color.Black
        Me.txtADat.Location = New System.Drawing.Point(147, 60)
        Me.txtADat.Margin = New System.Windows.Forms.Padding(2)
        Me.txtADat.MaxLength = 0
        Me.txtADat.Name = "txtADat"
        Me.txtADat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtADat.Size = New System.Drawing.Size(72, 21)
        Me.txtADat.TabIndex = 6
        Me.txtADat.Text = "12.12.2012"
        Me.txtADat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbADat
        '
        Me.lbbADat.BackColor = System.Drawing.Color.Transparent
        Me.lbbADat.CausesValidation = False
        Me.lbbADat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbADat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbADat.ForeColor = System.Drawing.Color.Black
        Me.lbbADat.Location = New System.Drawing.Point(26, 63)
        Me.lbbADat.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbbADat.Name = "lbbADat"
        Me.lbbADat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbADat.Size = New System.Drawing.Size(117, 15)
        Me.lbbADat.TabIndex = 5
        Me.lbbADat.Text = "Auslagerungsdatum"
        Me.lbbADat.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbbAPlatz
        '
        Me.lbbAPlatz.BackColor = System.Drawing.Color.Transparent
        Me.lbbAPlatz.CausesValidation = False
        Me.lbbAPlatz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAPlatz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAPlatz.ForeColor = System.Drawing.Color.Black
        Me.lbbAPlatz.Location = New System.Drawing.Point(277, 63)
        Me.lbbAPlatz.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbbAPlatz.Name = "lbbAPlatz"
        Me.lbbAPlatz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAPlatz.Size = New System.Drawing.Size(96, 15)
        Me.lbbAPlatz.TabIndex = 7
        Me.lbbAPlatz.Text = "Auslagerungsort"
        Me.lbbAPlatz.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblMeld
        '
        Me.lblMeld.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblMeld.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMeld.CausesValidation = False
        Me.lblMeld.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMeld.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMeld.ForeColor = System.Drawing.Color.Black
        Me.lblMeld.Location = New System.Drawing.Point(380, 21)
        Me.lblMeld.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblMeld.Name = "lblMeld"
        Me.lblMeld.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMeld.Size = New System.Drawing.Size(124, 33)
        Me.lblMeld.TabIndex = 4
        Me.lblMeld.Text = "Zurückbuchen"
        Me.lblMeld.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rbtAus
        '
        Me.rbtAus.AutoSize = True
        Me.rbtAus.BackColor = System.Drawing.Color.Transparent
        Me.rbtAus.CausesValidation = False
        Me.rbtAus.Checked = True
        Me.rbtAus.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtAus.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtAus.ForeColor = System.Drawing.Color.Black
        Me.rbtAus.Location = New System.Drawing.Point(252, 18)
        Me.rbtAus.Margin = New System.Windows.Forms.Padding(2)
        Me.rbtAus.Name = "rbtAus"
        Me.rbtAus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtAus.Size = New System.Drawing.Size(90, 21)
        Me.rbtAus.TabIndex = 2
        Me.rbtAus.TabStop = True
        Me.rbtAus.Text = "Auslagern"
        Me.rbtAus.UseVisualStyleBackColor = False
        '
        'rbtEin
        '
        Me.rbtEin.AutoSize = True
        Me.rbtEin.BackColor = System.Drawing.Color.Transparent
        Me.rbtEin.CausesValidation = False
        Me.rbtEin.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtEin.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtEin.ForeColor = System.Drawing.Color.Black
        Me.rbtEin.Location = New System.Drawing.Point(252, 40)
        Me.rbtEin.Margin = New System.Windows.Forms.Padding(2)
        Me.rbtEin.Name = "rbtEin"
        Me.rbtEin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtEin.Size = New System.Drawing.Size(117, 21)
        Me.rbtEin.TabIndex = 3
        Me.rbtEin.Text = "Zurückbuchen"
        Me.rbtEin.UseVisualStyleBackColor = False
        '
        'txtMedium
        '
        Me.txtMedium.AcceptsReturn = True
        Me.txtMedium.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtMedium.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMedium.CausesValidation = False
        Me.txtMedium.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMedium.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMedium.ForeColor = System.Drawing.Color.Black
        Me.txtMedium.Location = New System.Drawing.Point(11, 26)
        Me.txtMedium.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMedium.MaxLength = 0
        Me.txtMedium.Name = "txtMedium"
        Me.txtMedium.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMedium.Size = New System.Drawing.Size(78, 24)
        Me.txtMedium.TabIndex = 0
        Me.txtMedium.Text = "912.456"
        Me.txtMedium.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdAuslagerung
        '
        Me.cmdAuslagerung.BackColor = System.Drawing.Color.Silver
        Me.cmdAuslagerung.CausesValidation = False
        Me.cmdAuslagerung.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAuslagerung.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAuslagerung.ForeColor = System.Drawing.Color.Black
        Me.cmdAuslagerung.Location = New System.Drawing.Point(103, 27)
        Me.cmdAuslagerung.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdAuslagerung.Name = "cmdAuslagerung"
        Me.cmdAuslagerung.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAuslagerung.Size = New System.Drawing.Size(116, 23)
        Me.cmdAuslagerung.TabIndex = 1
        Me.cmdAuslagerung.Text = "übernehmen"
        Me.cmdAuslagerung.UseVisualStyleBackColor = False
        '
        'lblZuletzt
        '
        Me.lblZuletzt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lblZuletzt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZuletzt.CausesValidation = False
        Me.lblZuletzt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZuletzt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZuletzt.ForeColor = System.Drawing.Color.Black
        Me.lblZuletzt.Location = New System.Drawing.Point(50, 117)
        Me.lblZuletzt.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblZuletzt.Name = "lblZuletzt"
        Me.lblZuletzt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZuletzt.Size = New System.Drawing.Size(480, 20)
        Me.lblZuletzt.TabIndex = 12
        Me.lblZuletzt.Text = "12345: Im Tal der goldenen Kirschen"
        Me.lblZuletzt.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbbZuletzt
        '
        Me.lbbZuletzt.AutoSize = True
        Me.lbbZuletzt.BackColor = System.Drawing.Color.Transparent
        Me.lbbZuletzt.CausesValidation = False
        Me.lbbZuletzt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbZuletzt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbZuletzt.ForeColor = System.Drawing.Color.Black
        Me.lbbZuletzt.Location = New System.Drawing.Point(7, 121)
        Me.lbbZuletzt.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbbZuletzt.Name = "lbbZuletzt"
        Me.lbbZuletzt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbZuletzt.Size = New System.Drawing.Size(39, 13)
        Me.lbbZuletzt.TabIndex = 11
        Me.lbbZuletzt.Text = "Zuletzt"
        Me.lbbZuletzt.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'fMbnAusgelagert
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(900, 546)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblZuletzt)
        Me.Controls.Add(Me.lbbZuletzt)
        Me.Controls.Add(Me.frmMedium)
        Me.Controls.Add(Me.grdMed)
        Me.Controls.Add(Me.lblAnz)
        Me.Controls.Add(Me.lbbAnz)
        Me.Controls.Add(Me.frmSuchM)
        Me.Controls.Add(Me.cmdExport)
        Me.Controls.Add(Me.cmdDruck)
        Me.Controls.Add(Me.cmdDemark)
        Me.Controls.Add(Me.cmdAlleMark)
        Me.Controls.Add(Me.frmKill)
        Me.Controls.Add(Me.cmdRet)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "fMbnAusgelagert"
        Me.Text = " Auslagerung und Rückführung von Medien"
        CType(Me.grdMed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmSuchM.ResumeLayout(False)
        Me.frmSuchM.PerformLayout()
        Me.frmKill.ResumeLayout(False)
        Me.frmMedium.ResumeLayout(False)
        Me.frmMedium.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdMed As System.Windows.Forms.DataGridView
    Public WithEvents lblAnz As System.Windows.Forms.Label
    Public WithEvents lbbAnz As System.Windows.Forms.Label
    Public WithEvents frmSuchM As System.Windows.Forms.GroupBox
    Public WithEvents txtBisDat As System.Windows.Forms.TextBox
    Public WithEvents txtVonDat As System.Windows.Forms.TextBox
    Public WithEvents lbbAusVon As System.Windows.Forms.Label
    Public WithEvents lbbAusBis As System.Windows.Forms.Label
    Public WithEvents lbbAus As System.Windows.Forms.Label
    Public WithEvents cmdMark As System.Windows.Forms.Button
    Public WithEvents txtBisNr As System.Windows.Forms.TextBox
    Public WithEvents cmdAlle As System.Windows.Forms.Button
    Public WithEvents cmdSuch As System.Windows.Forms.Button
    Public WithEvents txtVonNr As System.Windows.Forms.TextBox
    Public WithEvents txtTitel As System.Windows.Forms.TextBox
    Public WithEvents txtAutor As System.Windows.Forms.TextBox
    Public WithEvents txtPlatz As System.Windows.Forms.TextBox
    Public WithEvents lbbVonNr As System.Windows.Forms.Label
    Public WithEvents lbbBisNr As System.Windows.Forms.Label
    Public WithEvents lbbNr As System.Windows.Forms.Label
    Public WithEvents lbbTitel As System.Windows.Forms.Label
    Public WithEvents lbbAutor As System.Windows.Forms.Label
    Public WithEvents lbbWoPlatzM As System.Windows.Forms.Label
    Public WithEvents cmdExport As System.Windows.Forms.Button
    Public WithEvents cmdDruck As System.Windows.Forms.Button
    Public WithEvents cmdDemark As System.Windows.Forms.Button
    Public WithEvents cmdAlleMark As System.Windows.Forms.Button
    Public WithEvents frmKill As System.Windows.Forms.GroupBox
    Public WithEvents cmdKillM As System.Windows.Forms.Button
    Public WithEvents cmdKill As System.Windows.Forms.Button
    Public WithEvents cmdRet As System.Windows.Forms.Button
    Public WithEvents frmMedium As System.Windows.Forms.GroupBox
    Public WithEvents cmdAuslagerung As System.Windows.Forms.Button
    Public WithEvents txtMedium As System.Windows.Forms.TextBox
    Public WithEvents rbtAus As System.Windows.Forms.RadioButton
    Public WithEvents rbtEin As System.Windows.Forms.RadioButton
    Public WithEvents lblMeld As System.Windows.Forms.Label
    Friend WithEvents BNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BTitel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BAutor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BSys As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Platz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Verldat As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BM As System.Windows.Forms.DataGridViewCheckBoxColumn
    Public WithEvents txtAPlatz As System.Windows.Forms.TextBox
    Public WithEvents txtADat As System.Windows.Forms.TextBox
    Public WithEvents lbbADat As System.Windows.Forms.Label
    Public WithEvents lbbAPlatz As System.Windows.Forms.Label
    Public WithEvents lblZuletzt As System.Windows.Forms.Label
    Public WithEvents lbbZuletzt As System.Windows.Forms.Label
End Class
