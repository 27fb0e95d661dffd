<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMbnLgrOrt
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnLgrOrt))
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.frmLgr = New System.Windows.Forms.GroupBox()
        Me.cmdResetLgr = New System.Windows.Forms.Button()
        Me.frmLgrNeu = New System.Windows.Forms.GroupBox()
        Me.txtLgrBem = New System.Windows.Forms.TextBox()
        Me.lbbLgrBem = New System.Windows.Forms.Label()
        Me.txtAktMp = New System.Windows.Forms.TextBox()
        Me.lbbAktMp = New System.Windows.Forms.Label()
        Me.cmdLgrNeu = New System.Windows.Forms.Button()
        Me.txtLgr = New System.Windows.Forms.TextBox()
        Me.txtBezMp = New System.Windows.Forms.TextBox()
        Me.lbbLgr = New System.Windows.Forms.Label()
        Me.lbbBezMp = New System.Windows.Forms.Label()
        Me.grdLGr = New System.Windows.Forms.DataGridView()
        Me.Lgr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LgrBem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BezMp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AktMp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdLgrSav = New System.Windows.Forms.Button()
        Me.cmdLgrKill = New System.Windows.Forms.Button()
        Me.frmPlz = New System.Windows.Forms.GroupBox()
        Me.cmdResetPlz = New System.Windows.Forms.Button()
        Me.frmPlzNeu = New System.Windows.Forms.GroupBox()
        Me.txtOrt = New System.Windows.Forms.TextBox()
        Me.txtGemeinde = New System.Windows.Forms.TextBox()
        Me.lbbOrt = New System.Windows.Forms.Label()
        Me.cmdPlzNeu = New System.Windows.Forms.Button()
        Me.lbbGemeine = New System.Windows.Forms.Label()
        Me.txtPlz = New System.Windows.Forms.TextBox()
        Me.lbbPz = New System.Windows.Forms.Label()
        Me.cmdPlzSav = New System.Windows.Forms.Button()
        Me.cmdPlzKill = New System.Windows.Forms.Button()
        Me.grdPlz = New System.Windows.Forms.DataGridView()
        Me.Ort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Plz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Gemeinde = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdDruck = New System.Windows.Forms.Button()
        Me.frmLgr.SuspendLayout()
        Me.frmLgrNeu.SuspendLayout()
        CType(Me.grdLGr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmPlz.SuspendLayout()
        Me.frmPlzNeu.SuspendLayout()
        CType(Me.grdPlz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdRet
        '
        Me.cmdRet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRet.BackColor = System.Drawing.Color.Silver
        Me.cmdRet.CausesValidation = False
        Me.cmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRet.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRet.Location = New System.Drawing.Point(884, 587)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(123, 26)
        Me.cmdRet.TabIndex = 0
        Me.cmdRet.Text = "Zurück"
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'frmLgr
        '
        Me.frmLgr.CausesValidation = False
        Me.frmLgr.Controls.Add(Me.cmdResetLgr)
        Me.frmLgr.Controls.Add(Me.frmLgrNeu)
        Me.frmLgr.Controls.Add(Me.grdLGr)
        Me.frmLgr.Controls.Add(Me.cmdLgrSav)
        Me.frmLgr.Controls.Add(Me.cmdLgrKill)
        Me.frmLgr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmLgr.Location = New System.Drawing.Point(22, 12)
        Me.frmLgr.Name = "frmLgr"
        Me.frmLgr.Size = New System.Drawing.Size(985, 266)
        Me.frmLgr.TabIndex = 2
        Me.frmLgr.TabStop = False
        Me.frmLgr.Text = " Lesergruppen "
        '
        'cmdResetLgr
        '
        Me.cmdResetLgr.BackColor = System.Drawing.Color.Silver
        Me.cmdResetLgr.CausesValidation = False
        Me.cmdResetLgr.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdResetLgr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdResetLgr.ForeColor = System.Drawing.Color.Black
        Me.cmdResetLgr.Location = New System.Drawing.Point(596, 174)
        Me.cmdResetLgr.Name = "cmdResetLgr"
        Me.cmdResetLgr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdResetLgr.Size = New System.Drawing.Size(204, 28)
        Me.cmdResetLgr.TabIndex = 241
        Me.cmdResetLgr.Text = "Änderungen zurücknehmen"
        Me.cmdResetLgr.UseVisualStyleBackColor = False
        '
        'frmLgrNeu
        '
        Me.frmLgrNeu.Controls.Add(Me.txtLgrBem)
        Me.frmLgrNeu.Controls.Add(Me.lbbLgrBem)
        Me.frmLgrNeu.Controls.Add(Me.txtAktMp)
        Me.frmLgrNeu.Controls.Add(Me.lbbAktMp)
        Me.frmLgrNeu.Controls.Add(Me.cmdLgrNeu)
        Me.frmLgrNeu.Controls.Add(Me.txtLgr)
        Me.frmLgrNeu.Controls.Add(Me.txtBezMp)
        Me.frmLgrNeu.Controls.Add(Me.lbbLgr)
        Me.frmLgrNeu.Controls.Add(Me.lbbBezMp)
        Me.frmLgrNeu.Location = New System.Drawing.Point(596, 24)
        Me.frmLgrNeu.Name = "frmLgrNeu"
        Me.frmLgrNeu.Size = New System.Drawing.Size(370, 133)
        Me.frmLgrNeu.TabIndex = 12
        Me.frmLgrNeu.TabStop = False
        Me.frmLgrNeu.Text = " Neue Lesergruppe anlegen "
        '
        'txtLgrBem
        '
        Me.txtLgrBem.AcceptsReturn = True
        Me.txtLgrBem.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtLgrBem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLgrBem.CausesValidation = False
        Me.txtLgrBem.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLgrBem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLgrBem.ForeColor = System.Drawing.Color.Black
        Me.txtLgrBem.Location = New System.Drawing.Point(78, 40)
        Me.txtLgrBem.MaxLength = 0
        Me.txtLgrBem.Name = "txtLgrBem"
        Me.txtLgrBem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLgrBem.Size = New System.Drawing.Size(156, 21)
        Me.txtLgrBem.TabIndex = 2
        Me.txtLgrBem.Text = "Leser (bezahlt)**"
        '
        'lbbLgrBem
        '
        Me.lbbLgrBem.AutoSize = True
        Me.lbbLgrBem.BackColor = System.Drawing.Color.Transparent
        Me.lbbLgrBem.CausesValidation = False
        Me.lbbLgrBem.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbLgrBem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbLgrBem.ForeColor = System.Drawing.Color.Black
        Me.lbbLgrBem.Location = New System.Drawing.Point(78, 20)
        Me.lbbLgrBem.Name = "lbbLgrBem"
        Me.lbbLgrBem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbLgrBem.Size = New System.Drawing.Size(83, 15)
        Me.lbbLgrBem.TabIndex = 9
        Me.lbbLgrBem.Text = "Beschreibung"
        '
        'txtAktMp
        '
        Me.txtAktMp.AcceptsReturn = True
        Me.txtAktMp.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAktMp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAktMp.CausesValidation = False
        Me.txtAktMp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAktMp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAktMp.ForeColor = System.Drawing.Color.Black
        Me.txtAktMp.Location = New System.Drawing.Point(134, 88)
        Me.txtAktMp.MaxLength = 0
        Me.txtAktMp.Name = "txtAktMp"
        Me.txtAktMp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAktMp.Size = New System.Drawing.Size(100, 21)
        Me.txtAktMp.TabIndex = 4
        Me.txtAktMp.Text = "0.0 *"
        Me.txtAktMp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbAktMp
        '
        Me.lbbAktMp.AutoSize = True
        Me.lbbAktMp.BackColor = System.Drawing.Color.Transparent
        Me.lbbAktMp.CausesValidation = False
        Me.lbbAktMp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAktMp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAktMp.ForeColor = System.Drawing.Color.Black
        Me.lbbAktMp.Location = New System.Drawing.Point(140, 68)
        Me.lbbAktMp.Name = "lbbAktMp"
        Me.lbbAktMp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAktMp.Size = New System.Drawing.Size(79, 15)
        Me.lbbAktMp.TabIndex = 11
        Me.lbbAktMp.Text = "Mult.Fakt.Akt." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lbbAktMp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdLgrNeu
        '
        Me.cmdLgrNeu.BackColor = System.Drawing.Color.Silver
        Me.cmdLgrNeu.CausesValidation = False
        Me.cmdLgrNeu.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLgrNeu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLgrNeu.ForeColor = System.Drawing.Color.Black
        Me.cmdLgrNeu.Location = New System.Drawing.Point(254, 40)
        Me.cmdLgrNeu.Name = "cmdLgrNeu"
        Me.cmdLgrNeu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLgrNeu.Size = New System.Drawing.Size(98, 69)
        Me.cmdLgrNeu.TabIndex = 0
        Me.cmdLgrNeu.Text = "Neue Lesergruppe speichern"
        Me.cmdLgrNeu.UseVisualStyleBackColor = False
        '
        'txtLgr
        '
        Me.txtLgr.AcceptsReturn = True
        Me.txtLgr.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtLgr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLgr.CausesValidation = False
        Me.txtLgr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLgr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLgr.ForeColor = System.Drawing.Color.Black
        Me.txtLgr.Location = New System.Drawing.Point(20, 40)
        Me.txtLgr.MaxLength = 0
        Me.txtLgr.Name = "txtLgr"
        Me.txtLgr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLgr.Size = New System.Drawing.Size(52, 21)
        Me.txtLgr.TabIndex = 1
        Me.txtLgr.Text = "LE**"
        Me.txtLgr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBezMp
        '
        Me.txtBezMp.AcceptsReturn = True
        Me.txtBezMp.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtBezMp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBezMp.CausesValidation = False
        Me.txtBezMp.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBezMp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBezMp.ForeColor = System.Drawing.Color.Black
        Me.txtBezMp.Location = New System.Drawing.Point(19, 88)
        Me.txtBezMp.MaxLength = 0
        Me.txtBezMp.Name = "txtBezMp"
        Me.txtBezMp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBezMp.Size = New System.Drawing.Size(100, 21)
        Me.txtBezMp.TabIndex = 3
        Me.txtBezMp.Text = "1.0 *"
        Me.txtBezMp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbLgr
        '
        Me.lbbLgr.AutoSize = True
        Me.lbbLgr.BackColor = System.Drawing.Color.Transparent
        Me.lbbLgr.CausesValidation = False
        Me.lbbLgr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbLgr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbLgr.ForeColor = System.Drawing.Color.Black
        Me.lbbLgr.Location = New System.Drawing.Point(22, 20)
        Me.lbbLgr.Name = "lbbLgr"
        Me.lbbLgr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbLgr.Size = New System.Drawing.Size(52, 15)
        Me.lbbLgr.TabIndex = 8
        Me.lbbLgr.Text = "Lesergr."
        Me.lbbLgr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbbBezMp
        '
        Me.lbbBezMp.AutoSize = True
        Me.lbbBezMp.BackColor = System.Drawing.Color.Transparent
        Me.lbbBezMp.CausesValidation = False
        Me.lbbBezMp.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbBezMp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbBezMp.ForeColor = System.Drawing.Color.Black
        Me.lbbBezMp.Location = New System.Drawing.Point(23, 68)
        Me.lbbBezMp.Name = "lbbBezMp"
        Me.lbbBezMp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbBezMp.Size = New System.Drawing.Size(94, 15)
        Me.lbbBezMp.TabIndex = 10
        Me.lbbBezMp.Text = "Mult.Fakt.Norm."
        Me.lbbBezMp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdLGr
        '
        Me.grdLGr.AllowUserToAddRows = False
        Me.grdLGr.AllowUserToDeleteRows = False
        Me.grdLGr.AllowUserToResizeColumns = False
        Me.grdLGr.AllowUserToResizeRows = False
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(244, Byte), Integer))
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(212, Byte), Integer))
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLGr.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle13
        Me.grdLGr.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grdLGr.CausesValidation = False
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(212, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLGr.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.grdLGr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLGr.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Lgr, Me.LgrBem, Me.BezMp, Me.AktMp})
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(212, Byte), Integer))
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdLGr.DefaultCellStyle = DataGridViewCellStyle11
        Me.grdLGr.Location = New System.Drawing.Point(16, 24)
        Me.grdLGr.MultiSelect = False
        Me.grdLGr.Name = "grdLGr"
        Me.grdLGr.RowTemplate.Height = 24
        Me.grdLGr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdLGr.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLGr.Size = New System.Drawing.Size(557, 214)
        Me.grdLGr.TabIndex = 7
        '
        'Lgr
        '
        Me.Lgr.DataPropertyName = "LGR"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.Lgr.DefaultCellStyle = DataGridViewCellStyle12
        Me.Lgr.HeaderText = "L.Gr"
        Me.Lgr.Name = "Lgr"
        Me.Lgr.ReadOnly = True
        Me.Lgr.Width = 45
        '
        'LgrBem
        '
        Me.LgrBem.DataPropertyName = "LGRBEM"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LgrBem.DefaultCellStyle = DataGridViewCellStyle4
        Me.LgrBem.HeaderText = "Lesergruppe"
        Me.LgrBem.MinimumWidth = 150
        Me.LgrBem.Name = "LgrBem"
        Me.LgrBem.Width = 230
        '
        'BezMp
        '
        Me.BezMp.DataPropertyName = "BEZMP"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.BezMp.DefaultCellStyle = DataGridViewCellStyle1
        Me.BezMp.HeaderText = "MF.Normal"
        Me.BezMp.MinimumWidth = 50
        Me.BezMp.Name = "BezMp"
        Me.BezMp.Width = 120
        '
        'AktMp
        '
        Me.AktMp.DataPropertyName = "AKTMP"
        Me.AktMp.HeaderText = "MF.Aktion"
        Me.AktMp.MinimumWidth = 50
        Me.AktMp.Name = "AktMp"
        Me.AktMp.Width = 120
        '
        'cmdLgrSav
        '
        Me.cmdLgrSav.BackColor = System.Drawing.Color.Silver
        Me.cmdLgrSav.CausesValidation = False
        Me.cmdLgrSav.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLgrSav.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLgrSav.ForeColor = System.Drawing.Color.Black
        Me.cmdLgrSav.Location = New System.Drawing.Point(596, 210)
        Me.cmdLgrSav.Name = "cmdLgrSav"
        Me.cmdLgrSav.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLgrSav.Size = New System.Drawing.Size(177, 28)
        Me.cmdLgrSav.TabIndex = 5
        Me.cmdLgrSav.Text = "Änderungen Speichern"
        Me.cmdLgrSav.UseVisualStyleBackColor = False
        '
        'cmdLgrKill
        '
        Me.cmdLgrKill.BackColor = System.Drawing.Color.Silver
        Me.cmdLgrKill.CausesValidation = False
        Me.cmdLgrKill.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLgrKill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLgrKill.ForeColor = System.Drawing.Color.Black
        Me.cmdLgrKill.Location = New System.Drawing.Point(796, 210)
        Me.cmdLgrKill.Name = "cmdLgrKill"
        Me.cmdLgrKill.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLgrKill.Size = New System.Drawing.Size(177, 28)
        Me.cmdLgrKill.TabIndex = 6
        Me.cmdLgrKill.Text = "Markierte Zeile Löschen"
        Me.cmdLgrKill.UseVisualStyleBackColor = False
        '
        'frmPlz
        '
        Me.frmPlz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.frmPlz.CausesValidation = False
        Me.frmPlz.Controls.Add(Me.cmdResetPlz)
        Me.frmPlz.Controls.Add(Me.frmPlzNeu)
        Me.frmPlz.Controls.Add(Me.cmdPlzSav)
        Me.frmPlz.Controls.Add(Me.cmdPlzKill)
        Me.frmPlz.Controls.Add(Me.grdPlz)
        Me.frmPlz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmPlz.Location = New System.Drawing.Point(22, 284)
        Me.frmPlz.Name = "frmPlz"
        Me.frmPlz.Size = New System.Drawing.Size(985, 288)
        Me.frmPlz.TabIndex = 3
        Me.frmPlz.TabStop = False
        Me.frmPlz.Text = " Ortsnamen und Postleitzahlen "
        '
        'cmdResetPlz
        '
        Me.cmdResetPlz.BackColor = System.Drawing.Color.Silver
        Me.cmdResetPlz.CausesValidation = False
        Me.cmdResetPlz.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdResetPlz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdResetPlz.ForeColor = System.Drawing.Color.Black
        Me.cmdResetPlz.Location = New System.Drawing.Point(596, 206)
        Me.cmdResetPlz.Name = "cmdResetPlz"
        Me.cmdResetPlz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdResetPlz.Size = New System.Drawing.Size(204, 28)
        Me.cmdResetPlz.TabIndex = 242
        Me.cmdResetPlz.Text = "Änderungen zurücknehmen"
        Me.cmdResetPlz.UseVisualStyleBackColor = False
        '
        'frmPlzNeu
        '
        Me.frmPlzNeu.Controls.Add(Me.txtOrt)
        Me.frmPlzNeu.Controls.Add(Me.txtGemeinde)
        Me.frmPlzNeu.Controls.Add(Me.lbbOrt)
        Me.frmPlzNeu.Controls.Add(Me.cmdPlzNeu)
        Me.frmPlzNeu.Controls.Add(Me.lbbGemeine)
        Me.frmPlzNeu.Controls.Add(Me.txtPlz)
        Me.frmPlzNeu.Controls.Add(Me.lbbPz)
        Me.frmPlzNeu.Location = New System.Drawing.Point(596, 24)
        Me.frmPlzNeu.Name = "frmPlzNeu"
        Me.frmPlzNeu.Size = New System.Drawing.Size(370, 162)
        Me.frmPlzNeu.TabIndex = 10
        Me.frmPlzNeu.TabStop = False
        Me.frmPlzNeu.Text = " Neue Postleizahl anlegen "
        '
        'txtOrt
        '
        Me.txtOrt.AcceptsReturn = True
        Me.txtOrt.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOrt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOrt.CausesValidation = False
        Me.txtOrt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrt.ForeColor = System.Drawing.Color.Black
        Me.txtOrt.Location = New System.Drawing.Point(20, 40)
        Me.txtOrt.MaxLength = 0
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOrt.Size = New System.Drawing.Size(167, 21)
        Me.txtOrt.TabIndex = 1
        Me.txtOrt.Text = "Irgendwodorf **"
        '
        'txtGemeinde
        '
        Me.txtGemeinde.AcceptsReturn = True
        Me.txtGemeinde.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtGemeinde.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGemeinde.CausesValidation = False
        Me.txtGemeinde.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGemeinde.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGemeinde.ForeColor = System.Drawing.Color.Black
        Me.txtGemeinde.Location = New System.Drawing.Point(20, 88)
        Me.txtGemeinde.MaxLength = 0
        Me.txtGemeinde.Name = "txtGemeinde"
        Me.txtGemeinde.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGemeinde.Size = New System.Drawing.Size(232, 21)
        Me.txtGemeinde.TabIndex = 3
        Me.txtGemeinde.Text = "Nirgendwo a.d. Nixing"
        '
        'lbbOrt
        '
        Me.lbbOrt.AutoSize = True
        Me.lbbOrt.BackColor = System.Drawing.Color.Transparent
        Me.lbbOrt.CausesValidation = False
        Me.lbbOrt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbOrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbOrt.ForeColor = System.Drawing.Color.Black
        Me.lbbOrt.Location = New System.Drawing.Point(20, 20)
        Me.lbbOrt.Name = "lbbOrt"
        Me.lbbOrt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbOrt.Size = New System.Drawing.Size(23, 15)
        Me.lbbOrt.TabIndex = 7
        Me.lbbOrt.Text = "Ort"
        '
        'cmdPlzNeu
        '
        Me.cmdPlzNeu.BackColor = System.Drawing.Color.Silver
        Me.cmdPlzNeu.CausesValidation = False
        Me.cmdPlzNeu.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPlzNeu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlzNeu.ForeColor = System.Drawing.Color.Black
        Me.cmdPlzNeu.Location = New System.Drawing.Point(19, 120)
        Me.cmdPlzNeu.Name = "cmdPlzNeu"
        Me.cmdPlzNeu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPlzNeu.Size = New System.Drawing.Size(177, 28)
        Me.cmdPlzNeu.TabIndex = 0
        Me.cmdPlzNeu.Text = "Neuen Ort speichern"
        Me.cmdPlzNeu.UseVisualStyleBackColor = False
        '
        'lbbGemeine
        '
        Me.lbbGemeine.AutoSize = True
        Me.lbbGemeine.BackColor = System.Drawing.Color.Transparent
        Me.lbbGemeine.CausesValidation = False
        Me.lbbGemeine.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbGemeine.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbGemeine.ForeColor = System.Drawing.Color.Black
        Me.lbbGemeine.Location = New System.Drawing.Point(20, 68)
        Me.lbbGemeine.Name = "lbbGemeine"
        Me.lbbGemeine.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbGemeine.Size = New System.Drawing.Size(65, 15)
        Me.lbbGemeine.TabIndex = 9
        Me.lbbGemeine.Text = "Gemeinde"
        Me.lbbGemeine.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPlz
        '
        Me.txtPlz.AcceptsReturn = True
        Me.txtPlz.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtPlz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPlz.CausesValidation = False
        Me.txtPlz.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPlz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlz.ForeColor = System.Drawing.Color.Black
        Me.txtPlz.Location = New System.Drawing.Point(200, 40)
        Me.txtPlz.MaxLength = 0
        Me.txtPlz.Name = "txtPlz"
        Me.txtPlz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPlz.Size = New System.Drawing.Size(52, 21)
        Me.txtPlz.TabIndex = 2
        Me.txtPlz.Text = "1234*"
        Me.txtPlz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbPz
        '
        Me.lbbPz.AutoSize = True
        Me.lbbPz.BackColor = System.Drawing.Color.Transparent
        Me.lbbPz.CausesValidation = False
        Me.lbbPz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbPz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbPz.ForeColor = System.Drawing.Color.Black
        Me.lbbPz.Location = New System.Drawing.Point(212, 20)
        Me.lbbPz.Name = "lbbPz"
        Me.lbbPz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbPz.Size = New System.Drawing.Size(29, 15)
        Me.lbbPz.TabIndex = 8
        Me.lbbPz.Text = "PLZ"
        Me.lbbPz.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdPlzSav
        '
        Me.cmdPlzSav.BackColor = System.Drawing.Color.Silver
        Me.cmdPlzSav.CausesValidation = False
        Me.cmdPlzSav.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPlzSav.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlzSav.ForeColor = System.Drawing.Color.Black
        Me.cmdPlzSav.Location = New System.Drawing.Point(596, 242)
        Me.cmdPlzSav.Name = "cmdPlzSav"
        Me.cmdPlzSav.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPlzSav.Size = New System.Drawing.Size(177, 28)
        Me.cmdPlzSav.TabIndex = 4
        Me.cmdPlzSav.Text = "Änderungen Speichern"
        Me.cmdPlzSav.UseVisualStyleBackColor = False
        '
        'cmdPlzKill
        '
        Me.cmdPlzKill.BackColor = System.Drawing.Color.Silver
        Me.cmdPlzKill.CausesValidation = False
        Me.cmdPlzKill.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPlzKill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlzKill.ForeColor = System.Drawing.Color.Black
        Me.cmdPlzKill.Location = New System.Drawing.Point(796, 242)
        Me.cmdPlzKill.Name = "cmdPlzKill"
        Me.cmdPlzKill.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPlzKill.Size = New System.Drawing.Size(177, 28)
        Me.cmdPlzKill.TabIndex = 5
        Me.cmdPlzKill.Text = "Markierte Zeile Löschen"
        Me.cmdPlzKill.UseVisualStyleBackColor = False
        '
        'grdPlz
        '
        Me.grdPlz.AllowUserToAddRows = False
        Me.grdPlz.AllowUserToDeleteRows = False
        Me.grdPlz.AllowUserToResizeColumns = False
        Me.grdPlz.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(244, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(212, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.grdPlz.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdPlz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdPlz.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grdPlz.CausesValidation = False
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdPlz.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdPlz.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPlz.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Ort, Me.Plz, Me.Gemeinde})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(212, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdPlz.DefaultCellStyle = DataGridViewCellStyle5
        Me.grdPlz.Location = New System.Drawing.Point(16, 24)
        Me.grdPlz.MultiSelect = False
        Me.grdPlz.Name = "grdPlz"
        Me.grdPlz.RowTemplate.Height = 24
        Me.grdPlz.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdPlz.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPlz.Size = New System.Drawing.Size(557, 246)
        Me.grdPlz.TabIndex = 6
        '
        'Ort
        '
        Me.Ort.DataPropertyName = "ORT"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Ort.DefaultCellStyle = DataGridViewCellStyle6
        Me.Ort.HeaderText = "Ort"
        Me.Ort.MinimumWidth = 150
        Me.Ort.Name = "Ort"
        Me.Ort.ReadOnly = True
        Me.Ort.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Ort.Width = 225
        '
        'Plz
        '
        Me.Plz.DataPropertyName = "PLZ"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.Plz.DefaultCellStyle = DataGridViewCellStyle2
        Me.Plz.HeaderText = "PLZ"
        Me.Plz.Name = "Plz"
        Me.Plz.Width = 90
        '
        'Gemeinde
        '
        Me.Gemeinde.DataPropertyName = "GEMEINDE"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Gemeinde.DefaultCellStyle = DataGridViewCellStyle3
        Me.Gemeinde.HeaderText = "Gemeinde"
        Me.Gemeinde.MinimumWidth = 150
        Me.Gemeinde.Name = "Gemeinde"
        Me.Gemeinde.Width = 200
        '
        'cmdDruck
        '
        Me.cmdDruck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDruck.BackColor = System.Drawing.Color.Silver
        Me.cmdDruck.CausesValidation = False
        Me.cmdDruck.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDruck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDruck.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDruck.Location = New System.Drawing.Point(22, 587)
        Me.cmdDruck.Name = "cmdDruck"
        Me.cmdDruck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDruck.Size = New System.Drawing.Size(123, 26)
        Me.cmdDruck.TabIndex = 1
        Me.cmdDruck.Text = "Drucken"
        Me.cmdDruck.UseVisualStyleBackColor = False
        '
        'fMbnLgrOrt
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.CancelButton = Me.cmdRet
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1032, 625)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdRet)
        Me.Controls.Add(Me.frmLgr)
        Me.Controls.Add(Me.frmPlz)
        Me.Controls.Add(Me.cmdDruck)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fMbnLgrOrt"
        Me.Text = "Lesergruppen und Ortsnamen"
        Me.frmLgr.ResumeLayout(False)
        Me.frmLgrNeu.ResumeLayout(False)
        Me.frmLgrNeu.PerformLayout()
        CType(Me.grdLGr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmPlz.ResumeLayout(False)
        Me.frmPlzNeu.ResumeLayout(False)
        Me.frmPlzNeu.PerformLayout()
        CType(Me.grdPlz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cmdRet As System.Windows.Forms.Button
    Friend WithEvents frmLgr As System.Windows.Forms.GroupBox
    Public WithEvents cmdLgrSav As System.Windows.Forms.Button
    Public WithEvents cmdLgrKill As System.Windows.Forms.Button
    Public WithEvents cmdLgrNeu As System.Windows.Forms.Button
    Public WithEvents lbbLgrBem As System.Windows.Forms.Label
    Friend WithEvents frmPlz As System.Windows.Forms.GroupBox
    Friend WithEvents grdPlz As System.Windows.Forms.DataGridView
    Public WithEvents cmdDruck As System.Windows.Forms.Button
    Public WithEvents txtAktMp As System.Windows.Forms.TextBox
    Public WithEvents lbbAktMp As System.Windows.Forms.Label
    Public WithEvents txtBezMp As System.Windows.Forms.TextBox
    Public WithEvents lbbBezMp As System.Windows.Forms.Label
    Public WithEvents txtLgrBem As System.Windows.Forms.TextBox
    Public WithEvents lbbLgr As System.Windows.Forms.Label
    Public WithEvents txtLgr As System.Windows.Forms.TextBox
    Public WithEvents cmdPlzSav As System.Windows.Forms.Button
    Public WithEvents cmdPlzKill As System.Windows.Forms.Button
    Public WithEvents cmdPlzNeu As System.Windows.Forms.Button
    Public WithEvents txtGemeinde As System.Windows.Forms.TextBox
    Public WithEvents lbbGemeine As System.Windows.Forms.Label
    Public WithEvents txtOrt As System.Windows.Forms.TextBox
    Public WithEvents lbbPz As System.Windows.Forms.Label
    Public WithEvents txtPlz As System.Windows.Forms.TextBox
    Public WithEvents lbbOrt As System.Windows.Forms.Label
    Friend WithEvents grdLGr As System.Windows.Forms.DataGridView
    Friend WithEvents frmLgrNeu As System.Windows.Forms.GroupBox
    Friend WithEvents frmPlzNeu As System.Windows.Forms.GroupBox
    Public WithEvents cmdResetLgr As System.Windows.Forms.Button
    Public WithEvents cmdResetPlz As System.Windows.Forms.Button
    Friend WithEvents Lgr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LgrBem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BezMp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AktMp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Plz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Gemeinde As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
