<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMbnLeser
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			Static bBeendet As Boolean
			If Not bBeendet Then
				bBeendet = True
			End If
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
    Public WithEvents chkWEntl As System.Windows.Forms.CheckBox
    Public WithEvents txtJK As System.Windows.Forms.TextBox
    Public WithEvents cmdSav As System.Windows.Forms.Button
    Public WithEvents lstRes As System.Windows.Forms.ListBox
    Public WithEvents lstEntl As System.Windows.Forms.ListBox
    Public WithEvents txtFName As System.Windows.Forms.TextBox
    Public WithEvents txtAnrede As System.Windows.Forms.TextBox
    Public WithEvents txtStrasse As System.Windows.Forms.TextBox
    Public WithEvents txtTel As System.Windows.Forms.TextBox
    Public WithEvents txtVName As System.Windows.Forms.TextBox
    Public WithEvents txtGebDat As System.Windows.Forms.TextBox
    Public WithEvents txtMitleser As System.Windows.Forms.TextBox
    Public WithEvents txtLBem As System.Windows.Forms.TextBox
    Public WithEvents txtSaldo As System.Windows.Forms.TextBox
    Public WithEvents txtEmail As System.Windows.Forms.TextBox
    Public WithEvents lstLgr As System.Windows.Forms.ComboBox
    Public WithEvents chkLMark As System.Windows.Forms.CheckBox
    Public WithEvents lstOrt As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lbbOrt As System.Windows.Forms.Label
    Public WithEvents lbbInfo2 As System.Windows.Forms.Label
    Public WithEvents lbbFName As System.Windows.Forms.Label
    Public WithEvents lbbAnrede As System.Windows.Forms.Label
    Public WithEvents lbbStrasse As System.Windows.Forms.Label
    Public WithEvents lbbTel As System.Windows.Forms.Label
    Public WithEvents lbbVName As System.Windows.Forms.Label
    Public WithEvents lbbGebDat As System.Windows.Forms.Label
    Public WithEvents lbbMitleser As System.Windows.Forms.Label
    Public WithEvents lbbLBemB As System.Windows.Forms.Label
    Public WithEvents lbbMahn As System.Windows.Forms.Label
    Public WithEvents lbbLEntlA As System.Windows.Forms.Label
    Public WithEvents lbbSaldo As System.Windows.Forms.Label
    Public WithEvents lbbEmail As System.Windows.Forms.Label
    Public WithEvents lbbLgr As System.Windows.Forms.Label
    Public WithEvents lbbJk As System.Windows.Forms.Label
    Public WithEvents lbbAnDat As System.Windows.Forms.Label
    Public WithEvents lbbZuletzt As System.Windows.Forms.Label
    Public WithEvents lblMahn As System.Windows.Forms.Label
    Public WithEvents lblLEntlJ As System.Windows.Forms.Label
    Public WithEvents lblLEntlA As System.Windows.Forms.Label
    Public WithEvents lblZuletzt As System.Windows.Forms.Label
    Public WithEvents lbbEntlJ As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnLeser))
        Me.chkWEntl = New System.Windows.Forms.CheckBox()
        Me.txtJK = New System.Windows.Forms.TextBox()
        Me.cmdSav = New System.Windows.Forms.Button()
        Me.lstRes = New System.Windows.Forms.ListBox()
        Me.lstEntl = New System.Windows.Forms.ListBox()
        Me.txtFName = New System.Windows.Forms.TextBox()
        Me.txtAnrede = New System.Windows.Forms.TextBox()
        Me.txtStrasse = New System.Windows.Forms.TextBox()
        Me.txtTel = New System.Windows.Forms.TextBox()
        Me.txtVName = New System.Windows.Forms.TextBox()
        Me.txtGebDat = New System.Windows.Forms.TextBox()
        Me.txtMitleser = New System.Windows.Forms.TextBox()
        Me.txtLBem = New System.Windows.Forms.TextBox()
        Me.txtSaldo = New System.Windows.Forms.TextBox()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lstLgr = New System.Windows.Forms.ComboBox()
        Me.chkLMark = New System.Windows.Forms.CheckBox()
        Me.lstOrt = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbbOrt = New System.Windows.Forms.Label()
        Me.lbbInfo2 = New System.Windows.Forms.Label()
        Me.lbbFName = New System.Windows.Forms.Label()
        Me.lbbAnrede = New System.Windows.Forms.Label()
        Me.lbbStrasse = New System.Windows.Forms.Label()
        Me.lbbTel = New System.Windows.Forms.Label()
        Me.lbbVName = New System.Windows.Forms.Label()
        Me.lbbGebDat = New System.Windows.Forms.Label()
        Me.lbbMitleser = New System.Windows.Forms.Label()
        Me.lbbLBemB = New System.Windows.Forms.Label()
        Me.lbbMahn = New System.Windows.Forms.Label()
        Me.lbbLEntlA = New System.Windows.Forms.Label()
        Me.lbbSaldo = New System.Windows.Forms.Label()
        Me.lbbEmail = New System.Windows.Forms.Label()
        Me.lbbLgr = New System.Windows.Forms.Label()
        Me.lbbJk = New System.Windows.Forms.Label()
        Me.lbbAnDat = New System.Windows.Forms.Label()
        Me.lbbZuletzt = New System.Windows.Forms.Label()
        Me.lblMahn = New System.Windows.Forms.Label()
        Me.lblLEntlJ = New System.Windows.Forms.Label()
        Me.lblLEntlA = New System.Windows.Forms.Label()
        Me.lblZuletzt = New System.Windows.Forms.Label()
        Me.lbbEntlJ = New System.Windows.Forms.Label()
        Me.frmLeser = New System.Windows.Forms.GroupBox()
        Me.cmdLast = New System.Windows.Forms.Button()
        Me.txtLNr = New System.Windows.Forms.TextBox()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.cmdOrtNeu = New System.Windows.Forms.Button()
        Me.txtAnDat = New System.Windows.Forms.TextBox()
        Me.cmdRetB = New System.Windows.Forms.Button()
        Me.txtEMED = New System.Windows.Forms.TextBox()
        Me.lbbEMED = New System.Windows.Forms.Label()
        Me.txtEMNr = New System.Windows.Forms.TextBox()
        Me.lbbEMNr = New System.Windows.Forms.Label()
        Me.frmLeser.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkWEntl
        '
        Me.chkWEntl.AutoSize = True
        Me.chkWEntl.BackColor = System.Drawing.Color.Transparent
        Me.chkWEntl.CausesValidation = False
        Me.chkWEntl.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkWEntl.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWEntl.FlatAppearance.CheckedBackColor = System.Drawing.Color.Blue
        Me.chkWEntl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkWEntl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWEntl.ForeColor = System.Drawing.Color.Black
        Me.chkWEntl.Location = New System.Drawing.Point(229, 200)
        Me.chkWEntl.Name = "chkWEntl"
        Me.chkWEntl.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.chkWEntl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkWEntl.Size = New System.Drawing.Size(166, 33)
        Me.chkWEntl.TabIndex = 16
        Me.chkWEntl.Text = "Wiederentlehnung anzeigen"
        Me.chkWEntl.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chkWEntl.UseVisualStyleBackColor = False
        '
        'txtJK
        '
        Me.txtJK.AcceptsReturn = True
        Me.txtJK.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtJK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtJK.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtJK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJK.ForeColor = System.Drawing.Color.Black
        Me.txtJK.Location = New System.Drawing.Point(170, 167)
        Me.txtJK.MaxLength = 12
        Me.txtJK.Name = "txtJK"
        Me.txtJK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtJK.Size = New System.Drawing.Size(100, 21)
        Me.txtJK.TabIndex = 12
        Me.txtJK.Text = "*01.01.1999*"
        Me.txtJK.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdSav
        '
        Me.cmdSav.BackColor = System.Drawing.Color.Silver
        Me.cmdSav.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSav.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSav.ForeColor = System.Drawing.Color.Black
        Me.cmdSav.Location = New System.Drawing.Point(10, 376)
        Me.cmdSav.Name = "cmdSav"
        Me.cmdSav.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSav.Size = New System.Drawing.Size(148, 33)
        Me.cmdSav.TabIndex = 19
        Me.cmdSav.Text = "Speichern und zurück"
        Me.cmdSav.UseVisualStyleBackColor = False
        '
        'lstRes
        '
        Me.lstRes.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lstRes.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstRes.Font = New System.Drawing.Font("Courier New", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstRes.ForeColor = System.Drawing.Color.Black
        Me.lstRes.ItemHeight = 17
        Me.lstRes.Location = New System.Drawing.Point(487, 255)
        Me.lstRes.Name = "lstRes"
        Me.lstRes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstRes.Size = New System.Drawing.Size(240, 106)
        Me.lstRes.TabIndex = 45
        Me.lstRes.TabStop = False
        '
        'lstEntl
        '
        Me.lstEntl.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lstEntl.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstEntl.Font = New System.Drawing.Font("Courier New", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstEntl.ForeColor = System.Drawing.Color.Black
        Me.lstEntl.ItemHeight = 17
        Me.lstEntl.Location = New System.Drawing.Point(227, 255)
        Me.lstEntl.Name = "lstEntl"
        Me.lstEntl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstEntl.Size = New System.Drawing.Size(240, 106)
        Me.lstEntl.TabIndex = 44
        Me.lstEntl.TabStop = False
        '
        'txtFName
        '
        Me.txtFName.AcceptsReturn = True
        Me.txtFName.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtFName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFName.ForeColor = System.Drawing.Color.Black
        Me.txtFName.Location = New System.Drawing.Point(91, 86)
        Me.txtFName.MaxLength = 30
        Me.txtFName.Name = "txtFName"
        Me.txtFName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFName.Size = New System.Drawing.Size(137, 21)
        Me.txtFName.TabIndex = 2
        Me.txtFName.Text = "Mustermann Beispiel**"
        '
        'txtAnrede
        '
        Me.txtAnrede.AcceptsReturn = True
        Me.txtAnrede.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtAnrede.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAnrede.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAnrede.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnrede.ForeColor = System.Drawing.Color.Black
        Me.txtAnrede.Location = New System.Drawing.Point(10, 86)
        Me.txtAnrede.MaxLength = 20
        Me.txtAnrede.Name = "txtAnrede"
        Me.txtAnrede.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAnrede.Size = New System.Drawing.Size(76, 21)
        Me.txtAnrede.TabIndex = 1
        Me.txtAnrede.Text = "Hr. Ostr. Dr.**"
        '
        'txtStrasse
        '
        Me.txtStrasse.AcceptsReturn = True
        Me.txtStrasse.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtStrasse.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtStrasse.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtStrasse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStrasse.ForeColor = System.Drawing.Color.Black
        Me.txtStrasse.Location = New System.Drawing.Point(348, 86)
        Me.txtStrasse.MaxLength = 40
        Me.txtStrasse.Name = "txtStrasse"
        Me.txtStrasse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStrasse.Size = New System.Drawing.Size(186, 21)
        Me.txtStrasse.TabIndex = 4
        Me.txtStrasse.Text = "Musterstraße 12 **"
        '
        'txtTel
        '
        Me.txtTel.AcceptsReturn = True
        Me.txtTel.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtTel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTel.ForeColor = System.Drawing.Color.Black
        Me.txtTel.Location = New System.Drawing.Point(202, 128)
        Me.txtTel.MaxLength = 80
        Me.txtTel.Name = "txtTel"
        Me.txtTel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTel.Size = New System.Drawing.Size(262, 21)
        Me.txtTel.TabIndex = 8
        Me.txtTel.Text = "0000  1234 56 7890***"
        '
        'txtVName
        '
        Me.txtVName.AcceptsReturn = True
        Me.txtVName.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtVName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVName.ForeColor = System.Drawing.Color.Black
        Me.txtVName.Location = New System.Drawing.Point(233, 86)
        Me.txtVName.MaxLength = 20
        Me.txtVName.Name = "txtVName"
        Me.txtVName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVName.Size = New System.Drawing.Size(100, 21)
        Me.txtVName.TabIndex = 3
        Me.txtVName.Text = "Erika**"
        '
        'txtGebDat
        '
        Me.txtGebDat.AcceptsReturn = True
        Me.txtGebDat.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtGebDat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGebDat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtGebDat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGebDat.ForeColor = System.Drawing.Color.Black
        Me.txtGebDat.Location = New System.Drawing.Point(10, 167)
        Me.txtGebDat.MaxLength = 12
        Me.txtGebDat.Name = "txtGebDat"
        Me.txtGebDat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtGebDat.Size = New System.Drawing.Size(81, 21)
        Me.txtGebDat.TabIndex = 10
        Me.txtGebDat.Text = "12.12.1912**"
        Me.txtGebDat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMitleser
        '
        Me.txtMitleser.AcceptsReturn = True
        Me.txtMitleser.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtMitleser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMitleser.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMitleser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMitleser.ForeColor = System.Drawing.Color.Black
        Me.txtMitleser.Location = New System.Drawing.Point(96, 167)
        Me.txtMitleser.MaxLength = 20
        Me.txtMitleser.Name = "txtMitleser"
        Me.txtMitleser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMitleser.Size = New System.Drawing.Size(49, 21)
        Me.txtMitleser.TabIndex = 11
        Me.txtMitleser.Text = "44*"
        Me.txtMitleser.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLBem
        '
        Me.txtLBem.AcceptsReturn = True
        Me.txtLBem.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtLBem.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLBem.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLBem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLBem.ForeColor = System.Drawing.Color.Black
        Me.txtLBem.Location = New System.Drawing.Point(10, 219)
        Me.txtLBem.MaxLength = 0
        Me.txtLBem.Multiline = True
        Me.txtLBem.Name = "txtLBem"
        Me.txtLBem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLBem.Size = New System.Drawing.Size(197, 142)
        Me.txtLBem.TabIndex = 18
        Me.txtLBem.Text = "Bemerkungen zum Leser" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "**"
        '
        'txtSaldo
        '
        Me.txtSaldo.AcceptsReturn = True
        Me.txtSaldo.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSaldo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSaldo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSaldo.ForeColor = System.Drawing.Color.Black
        Me.txtSaldo.Location = New System.Drawing.Point(621, 167)
        Me.txtSaldo.MaxLength = 12
        Me.txtSaldo.Name = "txtSaldo"
        Me.txtSaldo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSaldo.Size = New System.Drawing.Size(49, 21)
        Me.txtSaldo.TabIndex = 15
        Me.txtSaldo.Text = "987,12*"
        Me.txtSaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtEmail
        '
        Me.txtEmail.AcceptsReturn = True
        Me.txtEmail.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.ForeColor = System.Drawing.Color.Black
        Me.txtEmail.Location = New System.Drawing.Point(470, 128)
        Me.txtEmail.MaxLength = 50
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEmail.Size = New System.Drawing.Size(255, 21)
        Me.txtEmail.TabIndex = 9
        Me.txtEmail.Text = "erika.mustermann@mail.example***"
        '
        'lstLgr
        '
        Me.lstLgr.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.lstLgr.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.lstLgr.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lstLgr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstLgr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstLgr.ForeColor = System.Drawing.Color.Black
        Me.lstLgr.Location = New System.Drawing.Point(10, 128)
        Me.lstLgr.Name = "lstLgr"
        Me.lstLgr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstLgr.Size = New System.Drawing.Size(188, 23)
        Me.lstLgr.TabIndex = 7
        Me.lstLgr.Text = "lstLgrUnd**"
        '
        'chkLMark
        '
        Me.chkLMark.AutoSize = True
        Me.chkLMark.BackColor = System.Drawing.Color.Transparent
        Me.chkLMark.CausesValidation = False
        Me.chkLMark.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.chkLMark.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkLMark.FlatAppearance.CheckedBackColor = System.Drawing.Color.Blue
        Me.chkLMark.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkLMark.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkLMark.ForeColor = System.Drawing.Color.Black
        Me.chkLMark.Location = New System.Drawing.Point(487, 200)
        Me.chkLMark.Name = "chkLMark"
        Me.chkLMark.Padding = New System.Windows.Forms.Padding(0, 0, 0, 3)
        Me.chkLMark.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkLMark.Size = New System.Drawing.Size(74, 33)
        Me.chkLMark.TabIndex = 17
        Me.chkLMark.Text = "Markierung"
        Me.chkLMark.UseVisualStyleBackColor = False
        Me.chkLMark.Visible = False
        '
        'lstOrt
        '
        Me.lstOrt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.lstOrt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.lstOrt.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lstOrt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstOrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstOrt.ForeColor = System.Drawing.Color.Black
        Me.lstOrt.Location = New System.Drawing.Point(551, 85)
        Me.lstOrt.Name = "lstOrt"
        Me.lstOrt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstOrt.Size = New System.Drawing.Size(174, 23)
        Me.lstOrt.TabIndex = 5
        Me.lstOrt.Text = "Unter-Musterdorf**"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(487, 238)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(152, 15)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "zur Zeit reservierte Medien"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(227, 238)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(146, 15)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "zur Zeit entlehnte Medien"
        '
        'lbbOrt
        '
        Me.lbbOrt.AutoSize = True
        Me.lbbOrt.BackColor = System.Drawing.Color.Transparent
        Me.lbbOrt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbOrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbOrt.ForeColor = System.Drawing.Color.Black
        Me.lbbOrt.Location = New System.Drawing.Point(551, 70)
        Me.lbbOrt.Name = "lbbOrt"
        Me.lbbOrt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbOrt.Size = New System.Drawing.Size(26, 15)
        Me.lbbOrt.TabIndex = 30
        Me.lbbOrt.Text = "Ort"
        '
        'lbbInfo2
        '
        Me.lbbInfo2.AutoSize = True
        Me.lbbInfo2.BackColor = System.Drawing.Color.Transparent
        Me.lbbInfo2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbInfo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbInfo2.ForeColor = System.Drawing.Color.Black
        Me.lbbInfo2.Location = New System.Drawing.Point(483, 29)
        Me.lbbInfo2.Name = "lbbInfo2"
        Me.lbbInfo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbInfo2.Size = New System.Drawing.Size(244, 15)
        Me.lbbInfo2.TabIndex = 25
        Me.lbbInfo2.Text = "Pflichtfelder sind fett gekennzeichnet"
        '
        'lbbFName
        '
        Me.lbbFName.AutoSize = True
        Me.lbbFName.BackColor = System.Drawing.Color.Transparent
        Me.lbbFName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbFName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbFName.ForeColor = System.Drawing.Color.Black
        Me.lbbFName.Location = New System.Drawing.Point(91, 70)
        Me.lbbFName.Name = "lbbFName"
        Me.lbbFName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbFName.Size = New System.Drawing.Size(99, 15)
        Me.lbbFName.TabIndex = 27
        Me.lbbFName.Text = "Familienname"
        '
        'lbbAnrede
        '
        Me.lbbAnrede.AutoSize = True
        Me.lbbAnrede.BackColor = System.Drawing.Color.Transparent
        Me.lbbAnrede.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAnrede.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAnrede.ForeColor = System.Drawing.Color.Black
        Me.lbbAnrede.Location = New System.Drawing.Point(10, 70)
        Me.lbbAnrede.Name = "lbbAnrede"
        Me.lbbAnrede.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAnrede.Size = New System.Drawing.Size(46, 15)
        Me.lbbAnrede.TabIndex = 26
        Me.lbbAnrede.Text = "Anrede"
        '
        'lbbStrasse
        '
        Me.lbbStrasse.AutoSize = True
        Me.lbbStrasse.BackColor = System.Drawing.Color.Transparent
        Me.lbbStrasse.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbStrasse.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbStrasse.ForeColor = System.Drawing.Color.Black
        Me.lbbStrasse.Location = New System.Drawing.Point(348, 70)
        Me.lbbStrasse.Name = "lbbStrasse"
        Me.lbbStrasse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbStrasse.Size = New System.Drawing.Size(51, 15)
        Me.lbbStrasse.TabIndex = 29
        Me.lbbStrasse.Text = "Adresse"
        '
        'lbbTel
        '
        Me.lbbTel.AutoSize = True
        Me.lbbTel.BackColor = System.Drawing.Color.Transparent
        Me.lbbTel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbTel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbTel.ForeColor = System.Drawing.Color.Black
        Me.lbbTel.Location = New System.Drawing.Point(202, 110)
        Me.lbbTel.Name = "lbbTel"
        Me.lbbTel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbTel.Size = New System.Drawing.Size(58, 15)
        Me.lbbTel.TabIndex = 32
        Me.lbbTel.Text = "Telefon 1"
        '
        'lbbVName
        '
        Me.lbbVName.AutoSize = True
        Me.lbbVName.BackColor = System.Drawing.Color.Transparent
        Me.lbbVName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbVName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbVName.ForeColor = System.Drawing.Color.Black
        Me.lbbVName.Location = New System.Drawing.Point(233, 70)
        Me.lbbVName.Name = "lbbVName"
        Me.lbbVName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbVName.Size = New System.Drawing.Size(57, 15)
        Me.lbbVName.TabIndex = 28
        Me.lbbVName.Text = "Vorname"
        '
        'lbbGebDat
        '
        Me.lbbGebDat.AutoSize = True
        Me.lbbGebDat.BackColor = System.Drawing.Color.Transparent
        Me.lbbGebDat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbGebDat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbGebDat.ForeColor = System.Drawing.Color.Black
        Me.lbbGebDat.Location = New System.Drawing.Point(10, 151)
        Me.lbbGebDat.Name = "lbbGebDat"
        Me.lbbGebDat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbGebDat.Size = New System.Drawing.Size(85, 15)
        Me.lbbGebDat.TabIndex = 34
        Me.lbbGebDat.Text = "Geburtsdatum"
        '
        'lbbMitleser
        '
        Me.lbbMitleser.AutoSize = True
        Me.lbbMitleser.BackColor = System.Drawing.Color.Transparent
        Me.lbbMitleser.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbMitleser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbMitleser.ForeColor = System.Drawing.Color.Black
        Me.lbbMitleser.Location = New System.Drawing.Point(94, 151)
        Me.lbbMitleser.Name = "lbbMitleser"
        Me.lbbMitleser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbMitleser.Size = New System.Drawing.Size(51, 15)
        Me.lbbMitleser.TabIndex = 35
        Me.lbbMitleser.Text = "Mitleser"
        '
        'lbbLBemB
        '
        Me.lbbLBemB.AutoSize = True
        Me.lbbLBemB.BackColor = System.Drawing.Color.Transparent
        Me.lbbLBemB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbLBemB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbLBemB.ForeColor = System.Drawing.Color.Black
        Me.lbbLBemB.Location = New System.Drawing.Point(10, 202)
        Me.lbbLBemB.Name = "lbbLBemB"
        Me.lbbLBemB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbLBemB.Size = New System.Drawing.Size(85, 15)
        Me.lbbLBemB.TabIndex = 41
        Me.lbbLBemB.Text = "Bemerkungen"
        '
        'lbbMahn
        '
        Me.lbbMahn.AutoSize = True
        Me.lbbMahn.BackColor = System.Drawing.Color.Transparent
        Me.lbbMahn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbMahn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbMahn.ForeColor = System.Drawing.Color.Black
        Me.lbbMahn.Location = New System.Drawing.Point(458, 368)
        Me.lbbMahn.Name = "lbbMahn"
        Me.lbbMahn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbMahn.Size = New System.Drawing.Size(74, 15)
        Me.lbbMahn.TabIndex = 49
        Me.lbbMahn.Text = "Mahnungen"
        '
        'lbbLEntlA
        '
        Me.lbbLEntlA.AutoSize = True
        Me.lbbLEntlA.BackColor = System.Drawing.Color.Transparent
        Me.lbbLEntlA.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbLEntlA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbLEntlA.ForeColor = System.Drawing.Color.Black
        Me.lbbLEntlA.Location = New System.Drawing.Point(398, 368)
        Me.lbbLEntlA.Name = "lbbLEntlA"
        Me.lbbLEntlA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbLEntlA.Size = New System.Drawing.Size(59, 15)
        Me.lbbLEntlA.TabIndex = 48
        Me.lbbLEntlA.Text = "Entl. Ges."
        Me.lbbLEntlA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbbSaldo
        '
        Me.lbbSaldo.AutoSize = True
        Me.lbbSaldo.BackColor = System.Drawing.Color.Transparent
        Me.lbbSaldo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbSaldo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbSaldo.ForeColor = System.Drawing.Color.Black
        Me.lbbSaldo.Location = New System.Drawing.Point(626, 151)
        Me.lbbSaldo.Name = "lbbSaldo"
        Me.lbbSaldo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbSaldo.Size = New System.Drawing.Size(39, 15)
        Me.lbbSaldo.TabIndex = 40
        Me.lbbSaldo.Text = "Saldo"
        '
        'lbbEmail
        '
        Me.lbbEmail.AutoSize = True
        Me.lbbEmail.BackColor = System.Drawing.Color.Transparent
        Me.lbbEmail.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbEmail.ForeColor = System.Drawing.Color.Black
        Me.lbbEmail.Location = New System.Drawing.Point(470, 110)
        Me.lbbEmail.Name = "lbbEmail"
        Me.lbbEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbEmail.Size = New System.Drawing.Size(43, 15)
        Me.lbbEmail.TabIndex = 33
        Me.lbbEmail.Text = "E-Mail"
        '
        'lbbLgr
        '
        Me.lbbLgr.AutoSize = True
        Me.lbbLgr.BackColor = System.Drawing.Color.Transparent
        Me.lbbLgr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbLgr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbLgr.ForeColor = System.Drawing.Color.Black
        Me.lbbLgr.Location = New System.Drawing.Point(10, 110)
        Me.lbbLgr.Name = "lbbLgr"
        Me.lbbLgr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbLgr.Size = New System.Drawing.Size(88, 15)
        Me.lbbLgr.TabIndex = 31
        Me.lbbLgr.Text = "Lesergruppe"
        '
        'lbbJk
        '
        Me.lbbJk.AutoSize = True
        Me.lbbJk.BackColor = System.Drawing.Color.Transparent
        Me.lbbJk.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbJk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbJk.ForeColor = System.Drawing.Color.Black
        Me.lbbJk.Location = New System.Drawing.Point(162, 151)
        Me.lbbJk.Name = "lbbJk"
        Me.lbbJk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbJk.Size = New System.Drawing.Size(116, 15)
        Me.lbbJk.TabIndex = 36
        Me.lbbJk.Text = "Zeitkarte bezahlt bis"
        '
        'lbbAnDat
        '
        Me.lbbAnDat.AutoSize = True
        Me.lbbAnDat.BackColor = System.Drawing.Color.Transparent
        Me.lbbAnDat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAnDat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAnDat.ForeColor = System.Drawing.Color.Black
        Me.lbbAnDat.Location = New System.Drawing.Point(525, 151)
        Me.lbbAnDat.Name = "lbbAnDat"
        Me.lbbAnDat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAnDat.Size = New System.Drawing.Size(70, 15)
        Me.lbbAnDat.TabIndex = 39
        Me.lbbAnDat.Text = "Anmeldung"
        '
        'lbbZuletzt
        '
        Me.lbbZuletzt.AutoSize = True
        Me.lbbZuletzt.BackColor = System.Drawing.Color.Transparent
        Me.lbbZuletzt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbZuletzt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbZuletzt.ForeColor = System.Drawing.Color.Black
        Me.lbbZuletzt.Location = New System.Drawing.Point(226, 368)
        Me.lbbZuletzt.Name = "lbbZuletzt"
        Me.lbbZuletzt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbZuletzt.Size = New System.Drawing.Size(84, 15)
        Me.lbbZuletzt.TabIndex = 46
        Me.lbbZuletzt.Text = "letzter Besuch"
        '
        'lblMahn
        '
        Me.lblMahn.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblMahn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMahn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMahn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMahn.ForeColor = System.Drawing.Color.Black
        Me.lblMahn.Location = New System.Drawing.Point(473, 384)
        Me.lblMahn.Name = "lblMahn"
        Me.lblMahn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMahn.Size = New System.Drawing.Size(33, 21)
        Me.lblMahn.TabIndex = 24
        Me.lblMahn.Text = "99**"
        Me.lblMahn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblLEntlJ
        '
        Me.lblLEntlJ.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblLEntlJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLEntlJ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLEntlJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLEntlJ.ForeColor = System.Drawing.Color.Black
        Me.lblLEntlJ.Location = New System.Drawing.Point(322, 384)
        Me.lblLEntlJ.Name = "lblLEntlJ"
        Me.lblLEntlJ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLEntlJ.Size = New System.Drawing.Size(57, 21)
        Me.lblLEntlJ.TabIndex = 22
        Me.lblLEntlJ.Text = "1234**"
        Me.lblLEntlJ.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblLEntlA
        '
        Me.lblLEntlA.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblLEntlA.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLEntlA.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblLEntlA.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLEntlA.ForeColor = System.Drawing.Color.Black
        Me.lblLEntlA.Location = New System.Drawing.Point(398, 384)
        Me.lblLEntlA.Name = "lblLEntlA"
        Me.lblLEntlA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblLEntlA.Size = New System.Drawing.Size(57, 21)
        Me.lblLEntlA.TabIndex = 23
        Me.lblLEntlA.Text = "9876**"
        Me.lblLEntlA.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblZuletzt
        '
        Me.lblZuletzt.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblZuletzt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblZuletzt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblZuletzt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZuletzt.ForeColor = System.Drawing.Color.Black
        Me.lblZuletzt.Location = New System.Drawing.Point(226, 384)
        Me.lblZuletzt.Name = "lblZuletzt"
        Me.lblZuletzt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblZuletzt.Size = New System.Drawing.Size(77, 21)
        Me.lblZuletzt.TabIndex = 21
        Me.lblZuletzt.Text = "12.12.1912**"
        Me.lblZuletzt.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbbEntlJ
        '
        Me.lbbEntlJ.AutoSize = True
        Me.lbbEntlJ.BackColor = System.Drawing.Color.Transparent
        Me.lbbEntlJ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbEntlJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbEntlJ.ForeColor = System.Drawing.Color.Black
        Me.lbbEntlJ.Location = New System.Drawing.Point(320, 368)
        Me.lbbEntlJ.Name = "lbbEntlJ"
        Me.lbbEntlJ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbEntlJ.Size = New System.Drawing.Size(68, 15)
        Me.lbbEntlJ.TabIndex = 47
        Me.lbbEntlJ.Text = "Entl. Heuer"
        '
        'frmLeser
        '
        Me.frmLeser.Controls.Add(Me.cmdLast)
        Me.frmLeser.Controls.Add(Me.txtLNr)
        Me.frmLeser.Controls.Add(Me.cmdNext)
        Me.frmLeser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmLeser.ForeColor = System.Drawing.Color.Black
        Me.frmLeser.Location = New System.Drawing.Point(10, 11)
        Me.frmLeser.Name = "frmLeser"
        Me.frmLeser.Size = New System.Drawing.Size(425, 51)
        Me.frmLeser.TabIndex = 0
        Me.frmLeser.TabStop = False
        Me.frmLeser.Text = " Benutzer Nummer "
        '
        'cmdLast
        '
        Me.cmdLast.BackColor = System.Drawing.Color.Silver
        Me.cmdLast.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdLast.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLast.ForeColor = System.Drawing.Color.Black
        Me.cmdLast.Location = New System.Drawing.Point(248, 16)
        Me.cmdLast.Name = "cmdLast"
        Me.cmdLast.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLast.Size = New System.Drawing.Size(169, 26)
        Me.cmdLast.TabIndex = 2
        Me.cmdLast.Text = "Nummer hinten anfügen"
        Me.cmdLast.UseVisualStyleBackColor = False
        '
        'txtLNr
        '
        Me.txtLNr.AcceptsReturn = True
        Me.txtLNr.BackColor = System.Drawing.Color.Blue
        Me.txtLNr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLNr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLNr.ForeColor = System.Drawing.Color.White
        Me.txtLNr.Location = New System.Drawing.Point(18, 20)
        Me.txtLNr.MaxLength = 12
        Me.txtLNr.Name = "txtLNr"
        Me.txtLNr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLNr.Size = New System.Drawing.Size(49, 21)
        Me.txtLNr.TabIndex = 0
        Me.txtLNr.Text = "876"
        Me.txtLNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdNext
        '
        Me.cmdNext.BackColor = System.Drawing.Color.Silver
        Me.cmdNext.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNext.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext.ForeColor = System.Drawing.Color.Black
        Me.cmdNext.Location = New System.Drawing.Point(74, 16)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNext.Size = New System.Drawing.Size(169, 26)
        Me.cmdNext.TabIndex = 1
        Me.cmdNext.Text = "nächste freie Nummer"
        Me.cmdNext.UseVisualStyleBackColor = False
        '
        'cmdOrtNeu
        '
        Me.cmdOrtNeu.BackColor = System.Drawing.Color.Silver
        Me.cmdOrtNeu.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOrtNeu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOrtNeu.ForeColor = System.Drawing.Color.Black
        Me.cmdOrtNeu.Location = New System.Drawing.Point(621, 61)
        Me.cmdOrtNeu.Name = "cmdOrtNeu"
        Me.cmdOrtNeu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOrtNeu.Size = New System.Drawing.Size(104, 23)
        Me.cmdOrtNeu.TabIndex = 6
        Me.cmdOrtNeu.Text = "Ort neu anlegen"
        Me.cmdOrtNeu.UseVisualStyleBackColor = False
        '
        'txtAnDat
        '
        Me.txtAnDat.AcceptsReturn = True
        Me.txtAnDat.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.txtAnDat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAnDat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAnDat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAnDat.ForeColor = System.Drawing.Color.Black
        Me.txtAnDat.Location = New System.Drawing.Point(520, 167)
        Me.txtAnDat.MaxLength = 12
        Me.txtAnDat.Name = "txtAnDat"
        Me.txtAnDat.ReadOnly = True
        Me.txtAnDat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAnDat.Size = New System.Drawing.Size(81, 21)
        Me.txtAnDat.TabIndex = 20
        Me.txtAnDat.Text = "12.12.1912**"
        Me.txtAnDat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdRetB
        '
        Me.cmdRetB.BackColor = System.Drawing.Color.Silver
        Me.cmdRetB.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRetB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRetB.ForeColor = System.Drawing.Color.Black
        Me.cmdRetB.Location = New System.Drawing.Point(577, 376)
        Me.cmdRetB.Name = "cmdRetB"
        Me.cmdRetB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRetB.Size = New System.Drawing.Size(148, 33)
        Me.cmdRetB.TabIndex = 20
        Me.cmdRetB.Text = "Zurück"
        Me.cmdRetB.UseVisualStyleBackColor = False
        '
        'txtEMED
        '
        Me.txtEMED.AcceptsReturn = True
        Me.txtEMED.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtEMED.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEMED.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEMED.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEMED.ForeColor = System.Drawing.Color.Black
        Me.txtEMED.Location = New System.Drawing.Point(288, 167)
        Me.txtEMED.MaxLength = 12
        Me.txtEMED.Name = "txtEMED"
        Me.txtEMED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEMED.Size = New System.Drawing.Size(100, 21)
        Me.txtEMED.TabIndex = 13
        Me.txtEMED.Text = "*11.11.2014*"
        Me.txtEMED.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbEMED
        '
        Me.lbbEMED.AutoSize = True
        Me.lbbEMED.BackColor = System.Drawing.Color.Transparent
        Me.lbbEMED.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbEMED.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbEMED.ForeColor = System.Drawing.Color.Black
        Me.lbbEMED.Location = New System.Drawing.Point(305, 151)
        Me.lbbEMED.Name = "lbbEMED"
        Me.lbbEMED.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbEMED.Size = New System.Drawing.Size(66, 15)
        Me.lbbEMED.TabIndex = 37
        Me.lbbEMED.Text = "E-Book bis"
        '
        'txtEMNr
        '
        Me.txtEMNr.AcceptsReturn = True
        Me.txtEMNr.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtEMNr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEMNr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEMNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEMNr.ForeColor = System.Drawing.Color.Black
        Me.txtEMNr.Location = New System.Drawing.Point(398, 167)
        Me.txtEMNr.MaxLength = 12
        Me.txtEMNr.Name = "txtEMNr"
        Me.txtEMNr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEMNr.Size = New System.Drawing.Size(100, 21)
        Me.txtEMNr.TabIndex = 14
        Me.txtEMNr.Text = "01.01.1999**"
        Me.txtEMNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbEMNr
        '
        Me.lbbEMNr.AutoSize = True
        Me.lbbEMNr.BackColor = System.Drawing.Color.Transparent
        Me.lbbEMNr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbEMNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbEMNr.ForeColor = System.Drawing.Color.Black
        Me.lbbEMNr.Location = New System.Drawing.Point(415, 151)
        Me.lbbEMNr.Name = "lbbEMNr"
        Me.lbbEMNr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbEMNr.Size = New System.Drawing.Size(66, 15)
        Me.lbbEMNr.TabIndex = 38
        Me.lbbEMNr.Text = "E-Book Nr."
        '
        'fMbnLeser
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(737, 449)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtEMNr)
        Me.Controls.Add(Me.lbbEMNr)
        Me.Controls.Add(Me.txtEMED)
        Me.Controls.Add(Me.lbbEMED)
        Me.Controls.Add(Me.cmdRetB)
        Me.Controls.Add(Me.txtAnDat)
        Me.Controls.Add(Me.cmdOrtNeu)
        Me.Controls.Add(Me.frmLeser)
        Me.Controls.Add(Me.chkWEntl)
        Me.Controls.Add(Me.txtJK)
        Me.Controls.Add(Me.cmdSav)
        Me.Controls.Add(Me.lstRes)
        Me.Controls.Add(Me.lstEntl)
        Me.Controls.Add(Me.txtFName)
        Me.Controls.Add(Me.txtAnrede)
        Me.Controls.Add(Me.txtStrasse)
        Me.Controls.Add(Me.txtTel)
        Me.Controls.Add(Me.txtVName)
        Me.Controls.Add(Me.txtGebDat)
        Me.Controls.Add(Me.txtMitleser)
        Me.Controls.Add(Me.txtLBem)
        Me.Controls.Add(Me.txtSaldo)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lstLgr)
        Me.Controls.Add(Me.chkLMark)
        Me.Controls.Add(Me.lstOrt)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbbOrt)
        Me.Controls.Add(Me.lbbInfo2)
        Me.Controls.Add(Me.lbbFName)
        Me.Controls.Add(Me.lbbAnrede)
        Me.Controls.Add(Me.lbbStrasse)
        Me.Controls.Add(Me.lbbTel)
        Me.Controls.Add(Me.lbbVName)
        Me.Controls.Add(Me.lbbGebDat)
        Me.Controls.Add(Me.lbbMitleser)
        Me.Controls.Add(Me.lbbLBemB)
        Me.Controls.Add(Me.lbbMahn)
        Me.Controls.Add(Me.lbbLEntlA)
        Me.Controls.Add(Me.lbbSaldo)
        Me.Controls.Add(Me.lbbEmail)
        Me.Controls.Add(Me.lbbLgr)
        Me.Controls.Add(Me.lbbJk)
        Me.Controls.Add(Me.lbbAnDat)
        Me.Controls.Add(Me.lbbZuletzt)
        Me.Controls.Add(Me.lblMahn)
        Me.Controls.Add(Me.lblLEntlJ)
        Me.Controls.Add(Me.lblLEntlA)
        Me.Controls.Add(Me.lblZuletzt)
        Me.Controls.Add(Me.lbbEntlJ)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(3, 22)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fMbnLeser"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Benutzerdaten anzeigen und bearbeiten"
        Me.frmLeser.ResumeLayout(False)
        Me.frmLeser.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents frmLeser As System.Windows.Forms.GroupBox
    Public WithEvents txtLNr As System.Windows.Forms.TextBox
    Public WithEvents cmdNext As System.Windows.Forms.Button
    Public WithEvents cmdLast As System.Windows.Forms.Button
    Public WithEvents cmdOrtNeu As System.Windows.Forms.Button
    Public WithEvents txtAnDat As System.Windows.Forms.TextBox
    Public WithEvents cmdRetB As System.Windows.Forms.Button
    Public WithEvents txtEMED As System.Windows.Forms.TextBox
    Public WithEvents lbbEMED As System.Windows.Forms.Label
    Public WithEvents txtEMNr As System.Windows.Forms.TextBox
    Public WithEvents lbbEMNr As System.Windows.Forms.Label
#End Region
End Class
