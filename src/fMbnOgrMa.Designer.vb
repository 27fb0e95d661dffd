<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMbnOgrMa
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
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnOgrMa))
        Me.frmMa = New System.Windows.Forms.GroupBox()
        Me.frmMedArtNeu = New System.Windows.Forms.GroupBox()
        Me.txtMArt = New System.Windows.Forms.TextBox()
        Me.lbbMArt = New System.Windows.Forms.Label()
        Me.cmdMaNeu = New System.Windows.Forms.Button()
        Me.cmdMaKill = New System.Windows.Forms.Button()
        Me.grdMArt = New System.Windows.Forms.DataGridView()
        Me.MedArt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.frmOgr = New System.Windows.Forms.GroupBox()
        Me.frmOgrNeu = New System.Windows.Forms.GroupBox()
        Me.txtResD = New System.Windows.Forms.TextBox()
        Me.lbbResD = New System.Windows.Forms.Label()
        Me.txtOgr = New System.Windows.Forms.TextBox()
        Me.lbbOgr = New System.Windows.Forms.Label()
        Me.cmdOgrNeu = New System.Windows.Forms.Button()
        Me.txtOgrBem = New System.Windows.Forms.TextBox()
        Me.lbbOgrBem = New System.Windows.Forms.Label()
        Me.cmdResetOgr = New System.Windows.Forms.Button()
        Me.cmdOgrSav = New System.Windows.Forms.Button()
        Me.cmdOgrKill = New System.Windows.Forms.Button()
        Me.grdOgr = New System.Windows.Forms.DataGridView()
        Me.Ogr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OgrBem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResD = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdDruck = New System.Windows.Forms.Button()
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.lbbWirksam = New System.Windows.Forms.Label()
        Me.frmMa.SuspendLayout()
        Me.frmMedArtNeu.SuspendLayout()
        CType(Me.grdMArt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmOgr.SuspendLayout()
        Me.frmOgrNeu.SuspendLayout()
        CType(Me.grdOgr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'frmMa
        '
        Me.frmMa.BackColor = System.Drawing.Color.Gainsboro
        Me.frmMa.CausesValidation = False
        Me.frmMa.Controls.Add(Me.frmMedArtNeu)
        Me.frmMa.Controls.Add(Me.cmdMaKill)
        Me.frmMa.Controls.Add(Me.grdMArt)
        Me.frmMa.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.frmMa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmMa.Location = New System.Drawing.Point(13, 360)
        Me.frmMa.Margin = New System.Windows.Forms.Padding(4)
        Me.frmMa.Name = "frmMa"
        Me.frmMa.Padding = New System.Windows.Forms.Padding(4)
        Me.frmMa.Size = New System.Drawing.Size(583, 241)
        Me.frmMa.TabIndex = 2
        Me.frmMa.TabStop = False
        Me.frmMa.Text = " Medienart "
        '
        'frmMedArtNeu
        '
        Me.frmMedArtNeu.Controls.Add(Me.txtMArt)
        Me.frmMedArtNeu.Controls.Add(Me.lbbMArt)
        Me.frmMedArtNeu.Controls.Add(Me.cmdMaNeu)
        Me.frmMedArtNeu.Location = New System.Drawing.Point(292, 28)
        Me.frmMedArtNeu.Name = "frmMedArtNeu"
        Me.frmMedArtNeu.Size = New System.Drawing.Size(244, 100)
        Me.frmMedArtNeu.TabIndex = 0
        Me.frmMedArtNeu.TabStop = False
        Me.frmMedArtNeu.Text = " Neue Medienart anlegen "
        '
        'txtMArt
        '
        Me.txtMArt.AcceptsReturn = True
        Me.txtMArt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMArt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMArt.CausesValidation = False
        Me.txtMArt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMArt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMArt.ForeColor = System.Drawing.Color.Black
        Me.txtMArt.Location = New System.Drawing.Point(128, 24)
        Me.txtMArt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMArt.MaxLength = 0
        Me.txtMArt.Name = "txtMArt"
        Me.txtMArt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMArt.Size = New System.Drawing.Size(95, 21)
        Me.txtMArt.TabIndex = 0
        Me.txtMArt.Text = "Buch"
        Me.txtMArt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbMArt
        '
        Me.lbbMArt.AutoSize = True
        Me.lbbMArt.BackColor = System.Drawing.Color.Transparent
        Me.lbbMArt.CausesValidation = False
        Me.lbbMArt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbMArt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbMArt.ForeColor = System.Drawing.Color.Black
        Me.lbbMArt.Location = New System.Drawing.Point(16, 27)
        Me.lbbMArt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbbMArt.Name = "lbbMArt"
        Me.lbbMArt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbMArt.Size = New System.Drawing.Size(97, 15)
        Me.lbbMArt.TabIndex = 2
        Me.lbbMArt.Text = "Medienart (Neu)"
        '
        'cmdMaNeu
        '
        Me.cmdMaNeu.BackColor = System.Drawing.Color.Silver
        Me.cmdMaNeu.CausesValidation = False
        Me.cmdMaNeu.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMaNeu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMaNeu.ForeColor = System.Drawing.Color.Black
        Me.cmdMaNeu.Location = New System.Drawing.Point(16, 57)
        Me.cmdMaNeu.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdMaNeu.Name = "cmdMaNeu"
        Me.cmdMaNeu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMaNeu.Size = New System.Drawing.Size(207, 28)
        Me.cmdMaNeu.TabIndex = 1
        Me.cmdMaNeu.Text = "Neue Medienart speichern"
        Me.cmdMaNeu.UseVisualStyleBackColor = False
        '
        'cmdMaKill
        '
        Me.cmdMaKill.BackColor = System.Drawing.Color.Silver
        Me.cmdMaKill.CausesValidation = False
        Me.cmdMaKill.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMaKill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMaKill.ForeColor = System.Drawing.Color.Black
        Me.cmdMaKill.Location = New System.Drawing.Point(292, 145)
        Me.cmdMaKill.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdMaKill.Name = "cmdMaKill"
        Me.cmdMaKill.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMaKill.Size = New System.Drawing.Size(184, 28)
        Me.cmdMaKill.TabIndex = 1
        Me.cmdMaKill.Text = "Markierte Zeile löschen"
        Me.cmdMaKill.UseVisualStyleBackColor = False
        '
        'grdMArt
        '
        Me.grdMArt.AllowUserToAddRows = False
        Me.grdMArt.AllowUserToDeleteRows = False
        Me.grdMArt.AllowUserToResizeColumns = False
        Me.grdMArt.AllowUserToResizeRows = False
        DataGridViewCellStyle19.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(232, Byte), Integer))
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
        Me.grdMArt.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle19
        Me.grdMArt.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdMArt.CausesValidation = False
        DataGridViewCellStyle20.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle20.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle20.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle20.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle20.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdMArt.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle20
        Me.grdMArt.ColumnHeadersHeight = 28
        Me.grdMArt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdMArt.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.MedArt})
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle21.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle21.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(232, Byte), Integer))
        DataGridViewCellStyle21.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle21.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdMArt.DefaultCellStyle = DataGridViewCellStyle21
        Me.grdMArt.Location = New System.Drawing.Point(20, 28)
        Me.grdMArt.Margin = New System.Windows.Forms.Padding(4)
        Me.grdMArt.MultiSelect = False
        Me.grdMArt.Name = "grdMArt"
        Me.grdMArt.ReadOnly = True
        Me.grdMArt.RowTemplate.Height = 24
        Me.grdMArt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdMArt.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMArt.Size = New System.Drawing.Size(243, 191)
        Me.grdMArt.TabIndex = 2
        '
        'MedArt
        '
        Me.MedArt.DataPropertyName = "MART"
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle22.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.MedArt.DefaultCellStyle = DataGridViewCellStyle22
        Me.MedArt.HeaderText = "Medienart"
        Me.MedArt.Name = "MedArt"
        Me.MedArt.ReadOnly = True
        Me.MedArt.Width = 180
        '
        'frmOgr
        '
        Me.frmOgr.BackColor = System.Drawing.Color.Gainsboro
        Me.frmOgr.CausesValidation = False
        Me.frmOgr.Controls.Add(Me.frmOgrNeu)
        Me.frmOgr.Controls.Add(Me.cmdResetOgr)
        Me.frmOgr.Controls.Add(Me.cmdOgrSav)
        Me.frmOgr.Controls.Add(Me.cmdOgrKill)
        Me.frmOgr.Controls.Add(Me.grdOgr)
        Me.frmOgr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmOgr.Location = New System.Drawing.Point(13, 26)
        Me.frmOgr.Margin = New System.Windows.Forms.Padding(4)
        Me.frmOgr.Name = "frmOgr"
        Me.frmOgr.Padding = New System.Windows.Forms.Padding(4)
        Me.frmOgr.Size = New System.Drawing.Size(887, 316)
        Me.frmOgr.TabIndex = 1
        Me.frmOgr.TabStop = False
        Me.frmOgr.Text = " Obergruppen "
        '
        'frmOgrNeu
        '
        Me.frmOgrNeu.Controls.Add(Me.txtResD)
        Me.frmOgrNeu.Controls.Add(Me.lbbResD)
        Me.frmOgrNeu.Controls.Add(Me.txtOgr)
        Me.frmOgrNeu.Controls.Add(Me.lbbOgr)
        Me.frmOgrNeu.Controls.Add(Me.cmdOgrNeu)
        Me.frmOgrNeu.Controls.Add(Me.txtOgrBem)
        Me.frmOgrNeu.Controls.Add(Me.lbbOgrBem)
        Me.frmOgrNeu.Location = New System.Drawing.Point(520, 28)
        Me.frmOgrNeu.Name = "frmOgrNeu"
        Me.frmOgrNeu.Size = New System.Drawing.Size(293, 174)
        Me.frmOgrNeu.TabIndex = 4
        Me.frmOgrNeu.TabStop = False
        Me.frmOgrNeu.Text = " Neue Obergruppe anlegen "
        '
        'txtResD
        '
        Me.txtResD.AcceptsReturn = True
        Me.txtResD.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtResD.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtResD.CausesValidation = False
        Me.txtResD.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtResD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResD.ForeColor = System.Drawing.Color.Black
        Me.txtResD.Location = New System.Drawing.Point(200, 88)
        Me.txtResD.Margin = New System.Windows.Forms.Padding(4)
        Me.txtResD.MaxLength = 0
        Me.txtResD.Multiline = True
        Me.txtResD.Name = "txtResD"
        Me.txtResD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtResD.Size = New System.Drawing.Size(67, 21)
        Me.txtResD.TabIndex = 2
        Me.txtResD.Text = "3"
        Me.txtResD.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbResD
        '
        Me.lbbResD.AutoSize = True
        Me.lbbResD.BackColor = System.Drawing.Color.Transparent
        Me.lbbResD.CausesValidation = False
        Me.lbbResD.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbResD.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbResD.ForeColor = System.Drawing.Color.Black
        Me.lbbResD.Location = New System.Drawing.Point(16, 91)
        Me.lbbResD.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbbResD.Name = "lbbResD"
        Me.lbbResD.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbResD.Size = New System.Drawing.Size(174, 15)
        Me.lbbResD.TabIndex = 6
        Me.lbbResD.Text = "Reservierungsdauer (Wochen)"
        '
        'txtOgr
        '
        Me.txtOgr.AcceptsReturn = True
        Me.txtOgr.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOgr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOgr.CausesValidation = False
        Me.txtOgr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOgr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOgr.ForeColor = System.Drawing.Color.Black
        Me.txtOgr.Location = New System.Drawing.Point(107, 24)
        Me.txtOgr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOgr.MaxLength = 0
        Me.txtOgr.Name = "txtOgr"
        Me.txtOgr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOgr.Size = New System.Drawing.Size(160, 21)
        Me.txtOgr.TabIndex = 0
        Me.txtOgr.Text = "AV"
        Me.txtOgr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbOgr
        '
        Me.lbbOgr.AutoSize = True
        Me.lbbOgr.BackColor = System.Drawing.Color.Transparent
        Me.lbbOgr.CausesValidation = False
        Me.lbbOgr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbOgr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbOgr.ForeColor = System.Drawing.Color.Black
        Me.lbbOgr.Location = New System.Drawing.Point(16, 27)
        Me.lbbOgr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbbOgr.Name = "lbbOgr"
        Me.lbbOgr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbOgr.Size = New System.Drawing.Size(73, 15)
        Me.lbbOgr.TabIndex = 4
        Me.lbbOgr.Text = "Obergruppe"
        '
        'cmdOgrNeu
        '
        Me.cmdOgrNeu.BackColor = System.Drawing.Color.Silver
        Me.cmdOgrNeu.CausesValidation = False
        Me.cmdOgrNeu.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOgrNeu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOgrNeu.ForeColor = System.Drawing.Color.Black
        Me.cmdOgrNeu.Location = New System.Drawing.Point(16, 129)
        Me.cmdOgrNeu.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdOgrNeu.Name = "cmdOgrNeu"
        Me.cmdOgrNeu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOgrNeu.Size = New System.Drawing.Size(204, 28)
        Me.cmdOgrNeu.TabIndex = 3
        Me.cmdOgrNeu.Text = "Neue Obergruppe speichern"
        Me.cmdOgrNeu.UseVisualStyleBackColor = False
        '
        'txtOgrBem
        '
        Me.txtOgrBem.AcceptsReturn = True
        Me.txtOgrBem.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtOgrBem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtOgrBem.CausesValidation = False
        Me.txtOgrBem.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOgrBem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOgrBem.ForeColor = System.Drawing.Color.Black
        Me.txtOgrBem.Location = New System.Drawing.Point(107, 56)
        Me.txtOgrBem.Margin = New System.Windows.Forms.Padding(4)
        Me.txtOgrBem.MaxLength = 0
        Me.txtOgrBem.Name = "txtOgrBem"
        Me.txtOgrBem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOgrBem.Size = New System.Drawing.Size(160, 21)
        Me.txtOgrBem.TabIndex = 1
        Me.txtOgrBem.Text = "AV- Medien"
        '
        'lbbOgrBem
        '
        Me.lbbOgrBem.AutoSize = True
        Me.lbbOgrBem.BackColor = System.Drawing.Color.Transparent
        Me.lbbOgrBem.CausesValidation = False
        Me.lbbOgrBem.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbOgrBem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbOgrBem.ForeColor = System.Drawing.Color.Black
        Me.lbbOgrBem.Location = New System.Drawing.Point(16, 59)
        Me.lbbOgrBem.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbbOgrBem.Name = "lbbOgrBem"
        Me.lbbOgrBem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbOgrBem.Size = New System.Drawing.Size(83, 15)
        Me.lbbOgrBem.TabIndex = 5
        Me.lbbOgrBem.Text = "Beschreibung"
        '
        'cmdResetOgr
        '
        Me.cmdResetOgr.BackColor = System.Drawing.Color.Silver
        Me.cmdResetOgr.CausesValidation = False
        Me.cmdResetOgr.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdResetOgr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdResetOgr.ForeColor = System.Drawing.Color.Black
        Me.cmdResetOgr.Location = New System.Drawing.Point(695, 228)
        Me.cmdResetOgr.Name = "cmdResetOgr"
        Me.cmdResetOgr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdResetOgr.Size = New System.Drawing.Size(177, 28)
        Me.cmdResetOgr.TabIndex = 2
        Me.cmdResetOgr.Text = "Änderungen zurücknehmen"
        Me.cmdResetOgr.UseVisualStyleBackColor = False
        '
        'cmdOgrSav
        '
        Me.cmdOgrSav.BackColor = System.Drawing.Color.Silver
        Me.cmdOgrSav.CausesValidation = False
        Me.cmdOgrSav.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOgrSav.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOgrSav.ForeColor = System.Drawing.Color.Black
        Me.cmdOgrSav.Location = New System.Drawing.Point(520, 228)
        Me.cmdOgrSav.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdOgrSav.Name = "cmdOgrSav"
        Me.cmdOgrSav.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOgrSav.Size = New System.Drawing.Size(163, 28)
        Me.cmdOgrSav.TabIndex = 1
        Me.cmdOgrSav.Text = "Änderungen speichern"
        Me.cmdOgrSav.UseVisualStyleBackColor = False
        '
        'cmdOgrKill
        '
        Me.cmdOgrKill.BackColor = System.Drawing.Color.Silver
        Me.cmdOgrKill.CausesValidation = False
        Me.cmdOgrKill.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOgrKill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOgrKill.ForeColor = System.Drawing.Color.Black
        Me.cmdOgrKill.Location = New System.Drawing.Point(520, 264)
        Me.cmdOgrKill.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdOgrKill.Name = "cmdOgrKill"
        Me.cmdOgrKill.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOgrKill.Size = New System.Drawing.Size(163, 28)
        Me.cmdOgrKill.TabIndex = 3
        Me.cmdOgrKill.Text = "Markierte Zeile löschen"
        Me.cmdOgrKill.UseVisualStyleBackColor = False
        '
        'grdOgr
        '
        Me.grdOgr.AllowUserToAddRows = False
        Me.grdOgr.AllowUserToDeleteRows = False
        Me.grdOgr.AllowUserToResizeColumns = False
        Me.grdOgr.AllowUserToResizeRows = False
        DataGridViewCellStyle23.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        DataGridViewCellStyle23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle23.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle23.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(232, Byte), Integer))
        DataGridViewCellStyle23.SelectionForeColor = System.Drawing.Color.Black
        Me.grdOgr.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle23
        Me.grdOgr.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdOgr.CausesValidation = False
        DataGridViewCellStyle24.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle24.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle24.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(212, Byte), Integer))
        DataGridViewCellStyle24.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle24.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdOgr.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle24
        Me.grdOgr.ColumnHeadersHeight = 28
        Me.grdOgr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdOgr.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Ogr, Me.OgrBem, Me.ResD})
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(212, Byte), Integer))
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdOgr.DefaultCellStyle = DataGridViewCellStyle25
        Me.grdOgr.Location = New System.Drawing.Point(20, 28)
        Me.grdOgr.Margin = New System.Windows.Forms.Padding(4)
        Me.grdOgr.MultiSelect = False
        Me.grdOgr.Name = "grdOgr"
        Me.grdOgr.RowTemplate.Height = 24
        Me.grdOgr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdOgr.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdOgr.Size = New System.Drawing.Size(475, 264)
        Me.grdOgr.TabIndex = 0
        '
        'Ogr
        '
        Me.Ogr.DataPropertyName = "OGR"
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle26.Format = "N0"
        DataGridViewCellStyle26.NullValue = "0"
        DataGridViewCellStyle26.Padding = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.Ogr.DefaultCellStyle = DataGridViewCellStyle26
        Me.Ogr.HeaderText = "Ob.Grp."
        Me.Ogr.Name = "Ogr"
        Me.Ogr.ReadOnly = True
        Me.Ogr.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Ogr.Width = 80
        '
        'OgrBem
        '
        Me.OgrBem.DataPropertyName = "OGRBEM"
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle27.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.OgrBem.DefaultCellStyle = DataGridViewCellStyle27
        Me.OgrBem.HeaderText = "Beschreibung"
        Me.OgrBem.Name = "OgrBem"
        Me.OgrBem.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.OgrBem.Width = 200
        '
        'ResD
        '
        Me.ResD.DataPropertyName = "RESD"
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ResD.DefaultCellStyle = DataGridViewCellStyle28
        Me.ResD.HeaderText = "Res. Dauer"
        Me.ResD.Name = "ResD"
        Me.ResD.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.ResD.Width = 130
        '
        'cmdDruck
        '
        Me.cmdDruck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDruck.BackColor = System.Drawing.Color.Silver
        Me.cmdDruck.CausesValidation = False
        Me.cmdDruck.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDruck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDruck.ForeColor = System.Drawing.Color.Black
        Me.cmdDruck.Location = New System.Drawing.Point(782, 505)
        Me.cmdDruck.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDruck.Name = "cmdDruck"
        Me.cmdDruck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDruck.Size = New System.Drawing.Size(118, 28)
        Me.cmdDruck.TabIndex = 3
        Me.cmdDruck.Text = "Drucken"
        Me.cmdDruck.UseVisualStyleBackColor = False
        '
        'cmdRet
        '
        Me.cmdRet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRet.BackColor = System.Drawing.Color.Silver
        Me.cmdRet.CausesValidation = False
        Me.cmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRet.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRet.ForeColor = System.Drawing.Color.Black
        Me.cmdRet.Location = New System.Drawing.Point(782, 551)
        Me.cmdRet.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(118, 28)
        Me.cmdRet.TabIndex = 0
        Me.cmdRet.Text = "Zurück"
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'lbbWirksam
        '
        Me.lbbWirksam.AutoSize = True
        Me.lbbWirksam.BackColor = System.Drawing.Color.Transparent
        Me.lbbWirksam.CausesValidation = False
        Me.lbbWirksam.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbWirksam.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbWirksam.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbbWirksam.Location = New System.Drawing.Point(732, 380)
        Me.lbbWirksam.Name = "lbbWirksam"
        Me.lbbWirksam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbWirksam.Size = New System.Drawing.Size(168, 45)
        Me.lbbWirksam.TabIndex = 4
        Me.lbbWirksam.Text = "Die Änderungen werden" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "erst nach einem Neustart" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "von MikroBibN wirksam" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.lbbWirksam.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fMbnOgrMa
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(921, 615)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbbWirksam)
        Me.Controls.Add(Me.cmdRet)
        Me.Controls.Add(Me.frmOgr)
        Me.Controls.Add(Me.frmMa)
        Me.Controls.Add(Me.cmdDruck)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "fMbnOgrMa"
        Me.Text = "Obergruppen und Medienart"
        Me.frmMa.ResumeLayout(False)
        Me.frmMedArtNeu.ResumeLayout(False)
        Me.frmMedArtNeu.PerformLayout()
        CType(Me.grdMArt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmOgr.ResumeLayout(False)
        Me.frmOgrNeu.ResumeLayout(False)
        Me.frmOgrNeu.PerformLayout()
        CType(Me.grdOgr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents frmMa As System.Windows.Forms.GroupBox
    Friend WithEvents grdMArt As System.Windows.Forms.DataGridView
    Friend WithEvents frmOgr As System.Windows.Forms.GroupBox
    Friend WithEvents grdOgr As System.Windows.Forms.DataGridView
    Public WithEvents cmdDruck As System.Windows.Forms.Button
    Public WithEvents cmdRet As System.Windows.Forms.Button
    Public WithEvents txtOgrBem As System.Windows.Forms.TextBox
    Public WithEvents txtResD As System.Windows.Forms.TextBox
    Public WithEvents txtOgr As System.Windows.Forms.TextBox
    Public WithEvents lbbResD As System.Windows.Forms.Label
    Public WithEvents lbbOgr As System.Windows.Forms.Label
    Public WithEvents lbbOgrBem As System.Windows.Forms.Label
    Public WithEvents txtMArt As System.Windows.Forms.TextBox
    Public WithEvents lbbMArt As System.Windows.Forms.Label
    Public WithEvents cmdMaKill As System.Windows.Forms.Button
    Public WithEvents cmdOgrKill As System.Windows.Forms.Button
    Public WithEvents cmdOgrNeu As System.Windows.Forms.Button
    Public WithEvents cmdOgrSav As System.Windows.Forms.Button
    Public WithEvents cmdMaNeu As System.Windows.Forms.Button
    Friend WithEvents MedArt As System.Windows.Forms.DataGridViewTextBoxColumn
    Public WithEvents lbbWirksam As System.Windows.Forms.Label
    Public WithEvents cmdResetOgr As System.Windows.Forms.Button
    Friend WithEvents frmOgrNeu As System.Windows.Forms.GroupBox
    Friend WithEvents frmMedArtNeu As System.Windows.Forms.GroupBox
    Friend WithEvents Ogr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OgrBem As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ResD As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
