<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class fMbnSys
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle33 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle34 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnSys))
        Me.cmdAllMahn = New System.Windows.Forms.Button()
        Me.cmdAllGeb = New System.Windows.Forms.Button()
        Me.lblAnz = New System.Windows.Forms.Label()
        Me.lbbAnz = New System.Windows.Forms.Label()
        Me.lbbInfo1 = New System.Windows.Forms.Label()
        Me.grdSys = New System.Windows.Forms.DataGridView()
        Me.Sys = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SysBem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ogr = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Art = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mahn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Mahn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.JK = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Geb1N = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Geb2N = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Geb1A = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Geb2A = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdKill = New System.Windows.Forms.Button()
        Me.cmdDruck = New System.Windows.Forms.Button()
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.cmdSavTab = New System.Windows.Forms.Button()
        Me.cmdResetTab = New System.Windows.Forms.Button()
        Me.frmSysNeu = New System.Windows.Forms.GroupBox()
        Me.chkJK = New System.Windows.Forms.CheckBox()
        Me.frmGebA = New System.Windows.Forms.GroupBox()
        Me.txtB1A = New System.Windows.Forms.TextBox()
        Me.txtB2A = New System.Windows.Forms.TextBox()
        Me.lbbG1A = New System.Windows.Forms.Label()
        Me.lbbG2A = New System.Windows.Forms.Label()
        Me.frmGebN = New System.Windows.Forms.GroupBox()
        Me.txtB2N = New System.Windows.Forms.TextBox()
        Me.txtB1N = New System.Windows.Forms.TextBox()
        Me.lbbG2N = New System.Windows.Forms.Label()
        Me.lbbG1N = New System.Windows.Forms.Label()
        Me.frmMahn = New System.Windows.Forms.GroupBox()
        Me.txtMahn2 = New System.Windows.Forms.TextBox()
        Me.txtMahn1 = New System.Windows.Forms.TextBox()
        Me.lbbMahn2 = New System.Windows.Forms.Label()
        Me.lbbMahn1 = New System.Windows.Forms.Label()
        Me.lstOgr = New System.Windows.Forms.ComboBox()
        Me.lbbOgr = New System.Windows.Forms.Label()
        Me.cmdSav = New System.Windows.Forms.Button()
        Me.lstMedArt = New System.Windows.Forms.ComboBox()
        Me.lbbMedArt = New System.Windows.Forms.Label()
        Me.txtSysBem = New System.Windows.Forms.TextBox()
        Me.lbbSysBem = New System.Windows.Forms.Label()
        Me.txtSys = New System.Windows.Forms.TextBox()
        Me.lbbSys = New System.Windows.Forms.Label()
        CType(Me.grdSys, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmSysNeu.SuspendLayout()
        Me.frmGebA.SuspendLayout()
        Me.frmGebN.SuspendLayout()
        Me.frmMahn.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdAllMahn
        '
        Me.cmdAllMahn.BackColor = System.Drawing.Color.Silver
        Me.cmdAllMahn.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAllMahn.ForeColor = System.Drawing.Color.Black
        Me.cmdAllMahn.Location = New System.Drawing.Point(746, 51)
        Me.cmdAllMahn.Name = "cmdAllMahn"
        Me.cmdAllMahn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAllMahn.Size = New System.Drawing.Size(127, 25)
        Me.cmdAllMahn.TabIndex = 7
        Me.cmdAllMahn.Text = "Alle Mahnfristen gleich"
        Me.cmdAllMahn.UseVisualStyleBackColor = False
        '
        'cmdAllGeb
        '
        Me.cmdAllGeb.BackColor = System.Drawing.Color.Silver
        Me.cmdAllGeb.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAllGeb.ForeColor = System.Drawing.Color.Black
        Me.cmdAllGeb.Location = New System.Drawing.Point(746, 92)
        Me.cmdAllGeb.Name = "cmdAllGeb"
        Me.cmdAllGeb.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAllGeb.Size = New System.Drawing.Size(127, 25)
        Me.cmdAllGeb.TabIndex = 8
        Me.cmdAllGeb.Text = "Alle Gebühren gleich"
        Me.cmdAllGeb.UseVisualStyleBackColor = False
        '
        'lblAnz
        '
        Me.lblAnz.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblAnz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAnz.CausesValidation = False
        Me.lblAnz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnz.ForeColor = System.Drawing.Color.Black
        Me.lblAnz.Location = New System.Drawing.Point(956, 153)
        Me.lblAnz.Name = "lblAnz"
        Me.lblAnz.Size = New System.Drawing.Size(45, 21)
        Me.lblAnz.TabIndex = 9
        Me.lblAnz.Text = "123"
        Me.lblAnz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbbAnz
        '
        Me.lbbAnz.AutoSize = True
        Me.lbbAnz.BackColor = System.Drawing.Color.Transparent
        Me.lbbAnz.CausesValidation = False
        Me.lbbAnz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAnz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAnz.ForeColor = System.Drawing.Color.Black
        Me.lbbAnz.Location = New System.Drawing.Point(956, 128)
        Me.lbbAnz.Name = "lbbAnz"
        Me.lbbAnz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAnz.Size = New System.Drawing.Size(44, 15)
        Me.lbbAnz.TabIndex = 10
        Me.lbbAnz.Text = "Anzahl"
        '
        'lbbInfo1
        '
        Me.lbbInfo1.AutoSize = True
        Me.lbbInfo1.BackColor = System.Drawing.Color.Transparent
        Me.lbbInfo1.CausesValidation = False
        Me.lbbInfo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbInfo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbInfo1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbbInfo1.Location = New System.Drawing.Point(925, 28)
        Me.lbbInfo1.Name = "lbbInfo1"
        Me.lbbInfo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbInfo1.Size = New System.Drawing.Size(86, 75)
        Me.lbbInfo1.TabIndex = 11
        Me.lbbInfo1.Text = "Änderungen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "werden erst " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "nach einem" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Neustart" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "wirksam"
        '
        'grdSys
        '
        Me.grdSys.AllowUserToAddRows = False
        Me.grdSys.AllowUserToDeleteRows = False
        Me.grdSys.AllowUserToResizeColumns = False
        Me.grdSys.AllowUserToResizeRows = False
        DataGridViewCellStyle28.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle28.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle28.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(232, Byte), Integer))
        DataGridViewCellStyle28.SelectionForeColor = System.Drawing.Color.Black
        Me.grdSys.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle28
        Me.grdSys.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdSys.CausesValidation = False
        DataGridViewCellStyle29.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle29.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle29.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle29.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle29.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdSys.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle29
        Me.grdSys.ColumnHeadersHeight = 28
        Me.grdSys.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdSys.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Sys, Me.SysBem, Me.Ogr, Me.Art, Me.Mahn1, Me.Mahn2, Me.JK, Me.Geb1N, Me.Geb2N, Me.Geb1A, Me.Geb2A})
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle30.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle30.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(232, Byte), Integer))
        DataGridViewCellStyle30.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle30.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdSys.DefaultCellStyle = DataGridViewCellStyle30
        Me.grdSys.GridColor = System.Drawing.Color.DarkGray
        Me.grdSys.Location = New System.Drawing.Point(11, 189)
        Me.grdSys.Margin = New System.Windows.Forms.Padding(2)
        Me.grdSys.MultiSelect = False
        Me.grdSys.Name = "grdSys"
        Me.grdSys.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdSys.RowTemplate.Height = 24
        Me.grdSys.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdSys.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSys.ShowCellToolTips = False
        Me.grdSys.Size = New System.Drawing.Size(1000, 341)
        Me.grdSys.TabIndex = 1
        '
        'Sys
        '
        Me.Sys.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Sys.DataPropertyName = "SYS"
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle41.Format = "N0"
        DataGridViewCellStyle41.NullValue = "0"
        DataGridViewCellStyle41.Padding = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.Sys.DefaultCellStyle = DataGridViewCellStyle41
        Me.Sys.HeaderText = "Systematik"
        Me.Sys.MaxInputLength = 25
        Me.Sys.MinimumWidth = 40
        Me.Sys.Name = "Sys"
        Me.Sys.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Sys.Width = 90
        '
        'SysBem
        '
        Me.SysBem.DataPropertyName = "SYSBEM"
        DataGridViewCellStyle31.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.NullValue = "- - -"
        DataGridViewCellStyle31.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.SysBem.DefaultCellStyle = DataGridViewCellStyle31
        Me.SysBem.HeaderText = "Beschreibung"
        Me.SysBem.MaxInputLength = 80
        Me.SysBem.MinimumWidth = 100
        Me.SysBem.Name = "SysBem"
        Me.SysBem.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.SysBem.Width = 190
        '
        'Ogr
        '
        Me.Ogr.DataPropertyName = "OGR"
        DataGridViewCellStyle32.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ogr.DefaultCellStyle = DataGridViewCellStyle32
        Me.Ogr.HeaderText = "Ob.Grp."
        Me.Ogr.MinimumWidth = 40
        Me.Ogr.Name = "Ogr"
        Me.Ogr.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Ogr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Ogr.Width = 80
        '
        'Art
        '
        Me.Art.DataPropertyName = "MART"
        DataGridViewCellStyle33.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Art.DefaultCellStyle = DataGridViewCellStyle33
        Me.Art.HeaderText = "Medienart"
        Me.Art.MinimumWidth = 30
        Me.Art.Name = "Art"
        Me.Art.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Art.Width = 80
        '
        'Mahn1
        '
        Me.Mahn1.DataPropertyName = "MAHN1"
        DataGridViewCellStyle34.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle34.Format = "N0"
        DataGridViewCellStyle34.NullValue = Nothing
        Me.Mahn1.DefaultCellStyle = DataGridViewCellStyle34
        Me.Mahn1.HeaderText = "Mahn1"
        Me.Mahn1.MinimumWidth = 30
        Me.Mahn1.Name = "Mahn1"
        Me.Mahn1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Mahn1.Width = 55
        '
        'Mahn2
        '
        Me.Mahn2.DataPropertyName = "MAHN2"
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.Format = "N0"
        DataGridViewCellStyle35.NullValue = Nothing
        Me.Mahn2.DefaultCellStyle = DataGridViewCellStyle35
        Me.Mahn2.HeaderText = "Mahn2"
        Me.Mahn2.Name = "Mahn2"
        Me.Mahn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Mahn2.Width = 55
        '
        'JK
        '
        Me.JK.DataPropertyName = "SYSJK"
        Me.JK.HeaderText = "JK"
        Me.JK.Name = "JK"
        Me.JK.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.JK.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.JK.Width = 30
        '
        'Geb1N
        '
        Me.Geb1N.DataPropertyName = "BEZB1N"
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle36.Format = "N2"
        DataGridViewCellStyle36.NullValue = Nothing
        Me.Geb1N.DefaultCellStyle = DataGridViewCellStyle36
        Me.Geb1N.HeaderText = "Geb.1 N"
        Me.Geb1N.MinimumWidth = 50
        Me.Geb1N.Name = "Geb1N"
        Me.Geb1N.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Geb1N.Width = 85
        '
        'Geb2N
        '
        Me.Geb2N.DataPropertyName = "BEZB2N"
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.Format = "N2"
        DataGridViewCellStyle37.NullValue = Nothing
        Me.Geb2N.DefaultCellStyle = DataGridViewCellStyle37
        Me.Geb2N.HeaderText = "Geb.2 N"
        Me.Geb2N.MinimumWidth = 50
        Me.Geb2N.Name = "Geb2N"
        Me.Geb2N.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Geb2N.Width = 85
        '
        'Geb1A
        '
        Me.Geb1A.DataPropertyName = "BEZB1A"
        DataGridViewCellStyle38.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle38.Format = "N2"
        DataGridViewCellStyle38.NullValue = Nothing
        Me.Geb1A.DefaultCellStyle = DataGridViewCellStyle38
        Me.Geb1A.HeaderText = "Geb.1 A"
        Me.Geb1A.MinimumWidth = 50
        Me.Geb1A.Name = "Geb1A"
        Me.Geb1A.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Geb1A.Width = 85
        '
        'Geb2A
        '
        Me.Geb2A.DataPropertyName = "BEZB2A"
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.Format = "N2"
        DataGridViewCellStyle39.NullValue = Nothing
        Me.Geb2A.DefaultCellStyle = DataGridViewCellStyle39
        Me.Geb2A.HeaderText = "Geb.2 A"
        Me.Geb2A.MinimumWidth = 50
        Me.Geb2A.Name = "Geb2A"
        Me.Geb2A.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Geb2A.Width = 85
        '
        'cmdKill
        '
        Me.cmdKill.BackColor = System.Drawing.Color.Silver
        Me.cmdKill.CausesValidation = False
        Me.cmdKill.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdKill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdKill.ForeColor = System.Drawing.Color.Black
        Me.cmdKill.Location = New System.Drawing.Point(456, 548)
        Me.cmdKill.Name = "cmdKill"
        Me.cmdKill.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdKill.Size = New System.Drawing.Size(192, 34)
        Me.cmdKill.TabIndex = 4
        Me.cmdKill.Text = "markierte Zeile löschen"
        Me.cmdKill.UseVisualStyleBackColor = False
        '
        'cmdDruck
        '
        Me.cmdDruck.BackColor = System.Drawing.Color.Silver
        Me.cmdDruck.CausesValidation = False
        Me.cmdDruck.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDruck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDruck.ForeColor = System.Drawing.Color.Black
        Me.cmdDruck.Location = New System.Drawing.Point(749, 548)
        Me.cmdDruck.Name = "cmdDruck"
        Me.cmdDruck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDruck.Size = New System.Drawing.Size(112, 34)
        Me.cmdDruck.TabIndex = 5
        Me.cmdDruck.Text = "Drucken"
        Me.cmdDruck.UseVisualStyleBackColor = False
        '
        'cmdRet
        '
        Me.cmdRet.BackColor = System.Drawing.Color.Silver
        Me.cmdRet.CausesValidation = False
        Me.cmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRet.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRet.ForeColor = System.Drawing.Color.Black
        Me.cmdRet.Location = New System.Drawing.Point(908, 548)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(103, 34)
        Me.cmdRet.TabIndex = 0
        Me.cmdRet.Text = "Zurück"
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'cmdSavTab
        '
        Me.cmdSavTab.BackColor = System.Drawing.Color.Silver
        Me.cmdSavTab.CausesValidation = False
        Me.cmdSavTab.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSavTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSavTab.ForeColor = System.Drawing.Color.Black
        Me.cmdSavTab.Location = New System.Drawing.Point(12, 548)
        Me.cmdSavTab.Name = "cmdSavTab"
        Me.cmdSavTab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSavTab.Size = New System.Drawing.Size(192, 34)
        Me.cmdSavTab.TabIndex = 2
        Me.cmdSavTab.Text = "Änderungen speichern"
        Me.cmdSavTab.UseVisualStyleBackColor = False
        '
        'cmdResetTab
        '
        Me.cmdResetTab.BackColor = System.Drawing.Color.Silver
        Me.cmdResetTab.CausesValidation = False
        Me.cmdResetTab.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdResetTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdResetTab.ForeColor = System.Drawing.Color.Black
        Me.cmdResetTab.Location = New System.Drawing.Point(234, 548)
        Me.cmdResetTab.Name = "cmdResetTab"
        Me.cmdResetTab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdResetTab.Size = New System.Drawing.Size(192, 34)
        Me.cmdResetTab.TabIndex = 3
        Me.cmdResetTab.Text = "Änderungen zurücknehmen"
        Me.cmdResetTab.UseVisualStyleBackColor = False
        '
        'frmSysNeu
        '
        Me.frmSysNeu.BackColor = System.Drawing.Color.AliceBlue
        Me.frmSysNeu.Controls.Add(Me.chkJK)
        Me.frmSysNeu.Controls.Add(Me.frmGebA)
        Me.frmSysNeu.Controls.Add(Me.frmGebN)
        Me.frmSysNeu.Controls.Add(Me.frmMahn)
        Me.frmSysNeu.Controls.Add(Me.lstOgr)
        Me.frmSysNeu.Controls.Add(Me.lbbOgr)
        Me.frmSysNeu.Controls.Add(Me.cmdSav)
        Me.frmSysNeu.Controls.Add(Me.cmdAllGeb)
        Me.frmSysNeu.Controls.Add(Me.cmdAllMahn)
        Me.frmSysNeu.Controls.Add(Me.lstMedArt)
        Me.frmSysNeu.Controls.Add(Me.lbbMedArt)
        Me.frmSysNeu.Controls.Add(Me.txtSysBem)
        Me.frmSysNeu.Controls.Add(Me.lbbSysBem)
        Me.frmSysNeu.Controls.Add(Me.txtSys)
        Me.frmSysNeu.Controls.Add(Me.lbbSys)
        Me.frmSysNeu.ForeColor = System.Drawing.Color.Black
        Me.frmSysNeu.Location = New System.Drawing.Point(12, 12)
        Me.frmSysNeu.Name = "frmSysNeu"
        Me.frmSysNeu.Size = New System.Drawing.Size(892, 162)
        Me.frmSysNeu.TabIndex = 6
        Me.frmSysNeu.TabStop = False
        Me.frmSysNeu.Text = " Neue Systematik anlegen "
        '
        'chkJK
        '
        Me.chkJK.AutoSize = True
        Me.chkJK.BackColor = System.Drawing.Color.Transparent
        Me.chkJK.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkJK.Checked = True
        Me.chkJK.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkJK.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkJK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkJK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkJK.ForeColor = System.Drawing.Color.Black
        Me.chkJK.Location = New System.Drawing.Point(533, 72)
        Me.chkJK.Name = "chkJK"
        Me.chkJK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkJK.Size = New System.Drawing.Size(196, 30)
        Me.chkJK.TabIndex = 7
        Me.chkJK.Text = "Trotz Zeitkarte Gebühr verrechnen"
        Me.chkJK.UseVisualStyleBackColor = False
        '
        'frmGebA
        '
        Me.frmGebA.BackColor = System.Drawing.Color.Gainsboro
        Me.frmGebA.CausesValidation = False
        Me.frmGebA.Controls.Add(Me.txtB1A)
        Me.frmGebA.Controls.Add(Me.txtB2A)
        Me.frmGebA.Controls.Add(Me.lbbG1A)
        Me.frmGebA.Controls.Add(Me.lbbG2A)
        Me.frmGebA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmGebA.ForeColor = System.Drawing.Color.Black
        Me.frmGebA.Location = New System.Drawing.Point(363, 72)
        Me.frmGebA.Name = "frmGebA"
        Me.frmGebA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmGebA.Size = New System.Drawing.Size(156, 70)
        Me.frmGebA.TabIndex = 6
        Me.frmGebA.TabStop = False
        Me.frmGebA.Text = " Aktions Gebühren "
        '
        'txtB1A
        '
        Me.txtB1A.AcceptsReturn = True
        Me.txtB1A.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtB1A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtB1A.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtB1A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB1A.ForeColor = System.Drawing.Color.Black
        Me.txtB1A.Location = New System.Drawing.Point(9, 36)
        Me.txtB1A.MaxLength = 0
        Me.txtB1A.Name = "txtB1A"
        Me.txtB1A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtB1A.Size = New System.Drawing.Size(65, 21)
        Me.txtB1A.TabIndex = 0
        Me.txtB1A.Text = "61"
        Me.txtB1A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtB2A
        '
        Me.txtB2A.AcceptsReturn = True
        Me.txtB2A.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtB2A.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtB2A.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtB2A.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB2A.ForeColor = System.Drawing.Color.Black
        Me.txtB2A.Location = New System.Drawing.Point(81, 36)
        Me.txtB2A.MaxLength = 0
        Me.txtB2A.Name = "txtB2A"
        Me.txtB2A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtB2A.Size = New System.Drawing.Size(65, 21)
        Me.txtB2A.TabIndex = 1
        Me.txtB2A.Text = "62"
        Me.txtB2A.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbG1A
        '
        Me.lbbG1A.AutoSize = True
        Me.lbbG1A.BackColor = System.Drawing.Color.Transparent
        Me.lbbG1A.CausesValidation = False
        Me.lbbG1A.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbG1A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbG1A.ForeColor = System.Drawing.Color.Black
        Me.lbbG1A.Location = New System.Drawing.Point(16, 20)
        Me.lbbG1A.Name = "lbbG1A"
        Me.lbbG1A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbG1A.Size = New System.Drawing.Size(51, 13)
        Me.lbbG1A.TabIndex = 2
        Me.lbbG1A.Text = "Gebühr 1"
        '
        'lbbG2A
        '
        Me.lbbG2A.AutoSize = True
        Me.lbbG2A.BackColor = System.Drawing.Color.Transparent
        Me.lbbG2A.CausesValidation = False
        Me.lbbG2A.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbG2A.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbG2A.ForeColor = System.Drawing.Color.Black
        Me.lbbG2A.Location = New System.Drawing.Point(88, 20)
        Me.lbbG2A.Name = "lbbG2A"
        Me.lbbG2A.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbG2A.Size = New System.Drawing.Size(51, 13)
        Me.lbbG2A.TabIndex = 3
        Me.lbbG2A.Text = "Gebühr 2"
        '
        'frmGebN
        '
        Me.frmGebN.BackColor = System.Drawing.Color.Gainsboro
        Me.frmGebN.CausesValidation = False
        Me.frmGebN.Controls.Add(Me.txtB2N)
        Me.frmGebN.Controls.Add(Me.txtB1N)
        Me.frmGebN.Controls.Add(Me.lbbG2N)
        Me.frmGebN.Controls.Add(Me.lbbG1N)
        Me.frmGebN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmGebN.ForeColor = System.Drawing.Color.Black
        Me.frmGebN.Location = New System.Drawing.Point(191, 72)
        Me.frmGebN.Name = "frmGebN"
        Me.frmGebN.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmGebN.Size = New System.Drawing.Size(156, 70)
        Me.frmGebN.TabIndex = 5
        Me.frmGebN.TabStop = False
        Me.frmGebN.Text = " Normale Gebühren "
        '
        'txtB2N
        '
        Me.txtB2N.AcceptsReturn = True
        Me.txtB2N.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtB2N.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtB2N.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtB2N.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB2N.ForeColor = System.Drawing.Color.Black
        Me.txtB2N.Location = New System.Drawing.Point(81, 36)
        Me.txtB2N.MaxLength = 0
        Me.txtB2N.Name = "txtB2N"
        Me.txtB2N.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtB2N.Size = New System.Drawing.Size(65, 21)
        Me.txtB2N.TabIndex = 1
        Me.txtB2N.Text = "52"
        Me.txtB2N.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtB1N
        '
        Me.txtB1N.AcceptsReturn = True
        Me.txtB1N.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtB1N.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtB1N.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtB1N.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtB1N.ForeColor = System.Drawing.Color.Black
        Me.txtB1N.Location = New System.Drawing.Point(9, 36)
        Me.txtB1N.MaxLength = 0
        Me.txtB1N.Name = "txtB1N"
        Me.txtB1N.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtB1N.Size = New System.Drawing.Size(65, 21)
        Me.txtB1N.TabIndex = 0
        Me.txtB1N.Text = "51"
        Me.txtB1N.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbG2N
        '
        Me.lbbG2N.AutoSize = True
        Me.lbbG2N.BackColor = System.Drawing.Color.Transparent
        Me.lbbG2N.CausesValidation = False
        Me.lbbG2N.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbG2N.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbG2N.ForeColor = System.Drawing.Color.Black
        Me.lbbG2N.Location = New System.Drawing.Point(88, 20)
        Me.lbbG2N.Name = "lbbG2N"
        Me.lbbG2N.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbG2N.Size = New System.Drawing.Size(51, 13)
        Me.lbbG2N.TabIndex = 3
        Me.lbbG2N.Text = "Gebühr 2"
        '
        'lbbG1N
        '
        Me.lbbG1N.AutoSize = True
        Me.lbbG1N.BackColor = System.Drawing.Color.Transparent
        Me.lbbG1N.CausesValidation = False
        Me.lbbG1N.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbG1N.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbG1N.ForeColor = System.Drawing.Color.Black
        Me.lbbG1N.Location = New System.Drawing.Point(16, 20)
        Me.lbbG1N.Name = "lbbG1N"
        Me.lbbG1N.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbG1N.Size = New System.Drawing.Size(51, 13)
        Me.lbbG1N.TabIndex = 2
        Me.lbbG1N.Text = "Gebühr 1"
        '
        'frmMahn
        '
        Me.frmMahn.BackColor = System.Drawing.Color.Gainsboro
        Me.frmMahn.CausesValidation = False
        Me.frmMahn.Controls.Add(Me.txtMahn2)
        Me.frmMahn.Controls.Add(Me.txtMahn1)
        Me.frmMahn.Controls.Add(Me.lbbMahn2)
        Me.frmMahn.Controls.Add(Me.lbbMahn1)
        Me.frmMahn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmMahn.ForeColor = System.Drawing.Color.Black
        Me.frmMahn.Location = New System.Drawing.Point(12, 72)
        Me.frmMahn.Name = "frmMahn"
        Me.frmMahn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmMahn.Size = New System.Drawing.Size(156, 70)
        Me.frmMahn.TabIndex = 4
        Me.frmMahn.TabStop = False
        Me.frmMahn.Text = " Mahnzeit in Wochen "
        '
        'txtMahn2
        '
        Me.txtMahn2.AcceptsReturn = True
        Me.txtMahn2.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtMahn2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMahn2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMahn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMahn2.ForeColor = System.Drawing.Color.Black
        Me.txtMahn2.Location = New System.Drawing.Point(81, 36)
        Me.txtMahn2.MaxLength = 0
        Me.txtMahn2.Name = "txtMahn2"
        Me.txtMahn2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMahn2.Size = New System.Drawing.Size(65, 21)
        Me.txtMahn2.TabIndex = 1
        Me.txtMahn2.Text = "88"
        Me.txtMahn2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMahn1
        '
        Me.txtMahn1.AcceptsReturn = True
        Me.txtMahn1.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtMahn1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMahn1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMahn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMahn1.ForeColor = System.Drawing.Color.Black
        Me.txtMahn1.Location = New System.Drawing.Point(9, 36)
        Me.txtMahn1.MaxLength = 0
        Me.txtMahn1.Name = "txtMahn1"
        Me.txtMahn1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMahn1.Size = New System.Drawing.Size(65, 21)
        Me.txtMahn1.TabIndex = 0
        Me.txtMahn1.Text = "44"
        Me.txtMahn1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbMahn2
        '
        Me.lbbMahn2.AutoSize = True
        Me.lbbMahn2.BackColor = System.Drawing.Color.Transparent
        Me.lbbMahn2.CausesValidation = False
        Me.lbbMahn2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbMahn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbMahn2.ForeColor = System.Drawing.Color.Black
        Me.lbbMahn2.Location = New System.Drawing.Point(82, 20)
        Me.lbbMahn2.Name = "lbbMahn2"
        Me.lbbMahn2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbMahn2.Size = New System.Drawing.Size(64, 13)
        Me.lbbMahn2.TabIndex = 3
        Me.lbbMahn2.Text = "2. Mahnung"
        '
        'lbbMahn1
        '
        Me.lbbMahn1.AutoSize = True
        Me.lbbMahn1.BackColor = System.Drawing.Color.Transparent
        Me.lbbMahn1.CausesValidation = False
        Me.lbbMahn1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbMahn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbMahn1.ForeColor = System.Drawing.Color.Black
        Me.lbbMahn1.Location = New System.Drawing.Point(10, 20)
        Me.lbbMahn1.Name = "lbbMahn1"
        Me.lbbMahn1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbMahn1.Size = New System.Drawing.Size(64, 13)
        Me.lbbMahn1.TabIndex = 2
        Me.lbbMahn1.Text = "1. Mahnung"
        '
        'lstOgr
        '
        Me.lstOgr.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.lstOgr.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.lstOgr.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lstOgr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstOgr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstOgr.ForeColor = System.Drawing.Color.Black
        Me.lstOgr.Location = New System.Drawing.Point(533, 35)
        Me.lstOgr.Name = "lstOgr"
        Me.lstOgr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstOgr.Size = New System.Drawing.Size(197, 23)
        Me.lstOgr.TabIndex = 3
        '
        'lbbOgr
        '
        Me.lbbOgr.AutoSize = True
        Me.lbbOgr.BackColor = System.Drawing.Color.Transparent
        Me.lbbOgr.CausesValidation = False
        Me.lbbOgr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbOgr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbOgr.ForeColor = System.Drawing.Color.Black
        Me.lbbOgr.Location = New System.Drawing.Point(533, 16)
        Me.lbbOgr.Name = "lbbOgr"
        Me.lbbOgr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbOgr.Size = New System.Drawing.Size(73, 15)
        Me.lbbOgr.TabIndex = 12
        Me.lbbOgr.Text = "Obergruppe"
        '
        'cmdSav
        '
        Me.cmdSav.BackColor = System.Drawing.Color.Silver
        Me.cmdSav.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSav.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSav.ForeColor = System.Drawing.Color.Black
        Me.cmdSav.Location = New System.Drawing.Point(536, 114)
        Me.cmdSav.Name = "cmdSav"
        Me.cmdSav.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSav.Size = New System.Drawing.Size(193, 28)
        Me.cmdSav.TabIndex = 8
        Me.cmdSav.Text = "Neue Systematik speichern"
        Me.cmdSav.UseVisualStyleBackColor = False
        '
        'lstMedArt
        '
        Me.lstMedArt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.lstMedArt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.lstMedArt.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lstMedArt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstMedArt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMedArt.ForeColor = System.Drawing.Color.Black
        Me.lstMedArt.Location = New System.Drawing.Point(363, 35)
        Me.lstMedArt.Name = "lstMedArt"
        Me.lstMedArt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstMedArt.Size = New System.Drawing.Size(157, 23)
        Me.lstMedArt.TabIndex = 2
        '
        'lbbMedArt
        '
        Me.lbbMedArt.AutoSize = True
        Me.lbbMedArt.BackColor = System.Drawing.Color.Transparent
        Me.lbbMedArt.CausesValidation = False
        Me.lbbMedArt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbMedArt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbMedArt.ForeColor = System.Drawing.Color.Black
        Me.lbbMedArt.Location = New System.Drawing.Point(363, 16)
        Me.lbbMedArt.Name = "lbbMedArt"
        Me.lbbMedArt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbMedArt.Size = New System.Drawing.Size(63, 15)
        Me.lbbMedArt.TabIndex = 11
        Me.lbbMedArt.Text = "Medienart"
        '
        'txtSysBem
        '
        Me.txtSysBem.AcceptsReturn = True
        Me.txtSysBem.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.txtSysBem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSysBem.CausesValidation = False
        Me.txtSysBem.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSysBem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSysBem.ForeColor = System.Drawing.Color.Black
        Me.txtSysBem.Location = New System.Drawing.Point(94, 36)
        Me.txtSysBem.MaxLength = 0
        Me.txtSysBem.Name = "txtSysBem"
        Me.txtSysBem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSysBem.Size = New System.Drawing.Size(253, 21)
        Me.txtSysBem.TabIndex = 1
        Me.txtSysBem.Text = "Eine Neue Systematikgruppe"
        '
        'lbbSysBem
        '
        Me.lbbSysBem.AutoSize = True
        Me.lbbSysBem.BackColor = System.Drawing.Color.Transparent
        Me.lbbSysBem.CausesValidation = False
        Me.lbbSysBem.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbSysBem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbSysBem.ForeColor = System.Drawing.Color.Black
        Me.lbbSysBem.Location = New System.Drawing.Point(94, 16)
        Me.lbbSysBem.Name = "lbbSysBem"
        Me.lbbSysBem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbSysBem.Size = New System.Drawing.Size(83, 15)
        Me.lbbSysBem.TabIndex = 10
        Me.lbbSysBem.Text = "Beschreibung"
        '
        'txtSys
        '
        Me.txtSys.AcceptsReturn = True
        Me.txtSys.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.txtSys.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSys.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSys.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSys.ForeColor = System.Drawing.Color.Black
        Me.txtSys.Location = New System.Drawing.Point(12, 36)
        Me.txtSys.MaxLength = 0
        Me.txtSys.Name = "txtSys"
        Me.txtSys.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSys.Size = New System.Drawing.Size(65, 21)
        Me.txtSys.TabIndex = 0
        Me.txtSys.Text = "SYSXX"
        Me.txtSys.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbSys
        '
        Me.lbbSys.AutoSize = True
        Me.lbbSys.BackColor = System.Drawing.Color.Transparent
        Me.lbbSys.CausesValidation = False
        Me.lbbSys.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbSys.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbSys.ForeColor = System.Drawing.Color.Black
        Me.lbbSys.Location = New System.Drawing.Point(12, 16)
        Me.lbbSys.Name = "lbbSys"
        Me.lbbSys.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbSys.Size = New System.Drawing.Size(66, 15)
        Me.lbbSys.TabIndex = 9
        Me.lbbSys.Text = "Systematik"
        '
        'fMbnSys
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1026, 605)
        Me.Controls.Add(Me.frmSysNeu)
        Me.Controls.Add(Me.cmdResetTab)
        Me.Controls.Add(Me.cmdSavTab)
        Me.Controls.Add(Me.cmdKill)
        Me.Controls.Add(Me.cmdDruck)
        Me.Controls.Add(Me.cmdRet)
        Me.Controls.Add(Me.grdSys)
        Me.Controls.Add(Me.lblAnz)
        Me.Controls.Add(Me.lbbAnz)
        Me.Controls.Add(Me.lbbInfo1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "fMbnSys"
        Me.Text = "MikroBibn: Systematik  und Gebühren"
        CType(Me.grdSys, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmSysNeu.ResumeLayout(False)
        Me.frmSysNeu.PerformLayout()
        Me.frmGebA.ResumeLayout(False)
        Me.frmGebA.PerformLayout()
        Me.frmGebN.ResumeLayout(False)
        Me.frmGebN.PerformLayout()
        Me.frmMahn.ResumeLayout(False)
        Me.frmMahn.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents cmdAllMahn As Button
    Public WithEvents cmdAllGeb As Button
    Friend WithEvents lblAnz As Label
    Public WithEvents lbbAnz As Label
    Public WithEvents lbbInfo1 As Label
    Friend WithEvents grdSys As DataGridView
    Public WithEvents cmdKill As Button
    Public WithEvents cmdDruck As Button
    Public WithEvents cmdRet As Button
    Public WithEvents cmdSavTab As Button
    Public WithEvents cmdResetTab As Button
    Friend WithEvents frmSysNeu As GroupBox
    Public WithEvents chkJK As CheckBox
    Public WithEvents frmGebA As GroupBox
    Public WithEvents txtB1A As TextBox
    Public WithEvents txtB2A As TextBox
    Public WithEvents lbbG1A As Label
    Public WithEvents lbbG2A As Label
    Public WithEvents frmGebN As GroupBox
    Public WithEvents txtB2N As TextBox
    Public WithEvents txtB1N As TextBox
    Public WithEvents lbbG2N As Label
    Public WithEvents lbbG1N As Label
    Public WithEvents frmMahn As GroupBox
    Public WithEvents txtMahn2 As TextBox
    Public WithEvents txtMahn1 As TextBox
    Public WithEvents lbbMahn2 As Label
    Public WithEvents lbbMahn1 As Label
    Public WithEvents lstOgr As ComboBox
    Public WithEvents lbbOgr As Label
    Public WithEvents cmdSav As Button
    Public WithEvents lstMedArt As ComboBox
    Public WithEvents lbbMedArt As Label
    Public WithEvents txtSysBem As TextBox
    Public WithEvents lbbSysBem As Label
    Public WithEvents txtSys As TextBox
    Public WithEvents lbbSys As Label
    Friend WithEvents Sys As DataGridViewTextBoxColumn
    Friend WithEvents SysBem As DataGridViewTextBoxColumn
    Friend WithEvents Ogr As DataGridViewComboBoxColumn
    Friend WithEvents Art As DataGridViewTextBoxColumn
    Friend WithEvents Mahn1 As DataGridViewTextBoxColumn
    Friend WithEvents Mahn2 As DataGridViewTextBoxColumn
    Friend WithEvents JK As DataGridViewCheckBoxColumn
    Friend WithEvents Geb1N As DataGridViewTextBoxColumn
    Friend WithEvents Geb2N As DataGridViewTextBoxColumn
    Friend WithEvents Geb1A As DataGridViewTextBoxColumn
    Friend WithEvents Geb2A As DataGridViewTextBoxColumn
End Class
