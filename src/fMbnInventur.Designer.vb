<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMbnInventur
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnInventur))
        Me.lbbMedium = New System.Windows.Forms.Label()
        Me.txtMedium = New System.Windows.Forms.TextBox()
        Me.cmdInvNeu = New System.Windows.Forms.Button()
        Me.frmZuletzt = New System.Windows.Forms.GroupBox()
        Me.lblPlatz = New System.Windows.Forms.Label()
        Me.lblSys = New System.Windows.Forms.Label()
        Me.lblAutor = New System.Windows.Forms.Label()
        Me.lblBNr = New System.Windows.Forms.Label()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.lbbPlatzZ = New System.Windows.Forms.Label()
        Me.lbbSysZ = New System.Windows.Forms.Label()
        Me.lbbAutorZ = New System.Windows.Forms.Label()
        Me.lbbTitelZ = New System.Windows.Forms.Label()
        Me.lbbBNrZ = New System.Windows.Forms.Label()
        Me.lbbAlle = New System.Windows.Forms.Label()
        Me.lblAlle = New System.Windows.Forms.Label()
        Me.lblAnzIV = New System.Windows.Forms.Label()
        Me.lbbAnzM = New System.Windows.Forms.Label()
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.frmSuch = New System.Windows.Forms.GroupBox()
        Me.rbtNI = New System.Windows.Forms.RadioButton()
        Me.rbtIV = New System.Windows.Forms.RadioButton()
        Me.lblAnz = New System.Windows.Forms.Label()
        Me.cmdDruck = New System.Windows.Forms.Button()
        Me.txtBisNr = New System.Windows.Forms.TextBox()
        Me.cmdAlle = New System.Windows.Forms.Button()
        Me.cmdSuch = New System.Windows.Forms.Button()
        Me.txtVonNr = New System.Windows.Forms.TextBox()
        Me.txtTitel = New System.Windows.Forms.TextBox()
        Me.txtAutor = New System.Windows.Forms.TextBox()
        Me.txtSys = New System.Windows.Forms.TextBox()
        Me.txtPlatzS = New System.Windows.Forms.TextBox()
        Me.lbbAnz = New System.Windows.Forms.Label()
        Me.lbbVonNr = New System.Windows.Forms.Label()
        Me.lbbBisNr = New System.Windows.Forms.Label()
        Me.lbbNr = New System.Windows.Forms.Label()
        Me.lbbTitel = New System.Windows.Forms.Label()
        Me.lbbAutor = New System.Windows.Forms.Label()
        Me.lbbSys = New System.Windows.Forms.Label()
        Me.lbbPlatzS = New System.Windows.Forms.Label()
        Me.grdInv = New System.Windows.Forms.DataGridView()
        Me.BNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Titel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Autot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Sys = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Platz = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Inv = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.lblRot = New System.Windows.Forms.Label()
        Me.frmZuletzt.SuspendLayout()
        Me.frmSuch.SuspendLayout()
        CType(Me.grdInv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbbMedium
        '
        Me.lbbMedium.BackColor = System.Drawing.Color.Transparent
        Me.lbbMedium.CausesValidation = False
        Me.lbbMedium.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbMedium.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbMedium.ForeColor = System.Drawing.Color.Black
        Me.lbbMedium.Location = New System.Drawing.Point(12, 22)
        Me.lbbMedium.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbbMedium.Name = "lbbMedium"
        Me.lbbMedium.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbMedium.Size = New System.Drawing.Size(88, 15)
        Me.lbbMedium.TabIndex = 6
        Me.lbbMedium.Text = "Zur Inventur"
        Me.lbbMedium.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtMedium
        '
        Me.txtMedium.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtMedium.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMedium.CausesValidation = False
        Me.txtMedium.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMedium.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMedium.ForeColor = System.Drawing.Color.Black
        Me.txtMedium.Location = New System.Drawing.Point(113, 19)
        Me.txtMedium.Margin = New System.Windows.Forms.Padding(4)
        Me.txtMedium.MaxLength = 0
        Me.txtMedium.Name = "txtMedium"
        Me.txtMedium.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMedium.Size = New System.Drawing.Size(84, 21)
        Me.txtMedium.TabIndex = 0
        Me.txtMedium.Text = "9876543"
        Me.txtMedium.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdInvNeu
        '
        Me.cmdInvNeu.BackColor = System.Drawing.Color.Silver
        Me.cmdInvNeu.CausesValidation = False
        Me.cmdInvNeu.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdInvNeu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdInvNeu.ForeColor = System.Drawing.Color.Black
        Me.cmdInvNeu.Location = New System.Drawing.Point(726, 11)
        Me.cmdInvNeu.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdInvNeu.Name = "cmdInvNeu"
        Me.cmdInvNeu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdInvNeu.Size = New System.Drawing.Size(163, 36)
        Me.cmdInvNeu.TabIndex = 3
        Me.cmdInvNeu.Text = "Inventur neu starten"
        Me.cmdInvNeu.UseVisualStyleBackColor = False
        '
        'frmZuletzt
        '
        Me.frmZuletzt.BackColor = System.Drawing.Color.Gainsboro
        Me.frmZuletzt.CausesValidation = False
        Me.frmZuletzt.Controls.Add(Me.lblPlatz)
        Me.frmZuletzt.Controls.Add(Me.lblSys)
        Me.frmZuletzt.Controls.Add(Me.lblAutor)
        Me.frmZuletzt.Controls.Add(Me.lblBNr)
        Me.frmZuletzt.Controls.Add(Me.lblTitel)
        Me.frmZuletzt.Controls.Add(Me.lbbPlatzZ)
        Me.frmZuletzt.Controls.Add(Me.lbbSysZ)
        Me.frmZuletzt.Controls.Add(Me.lbbAutorZ)
        Me.frmZuletzt.Controls.Add(Me.lbbTitelZ)
        Me.frmZuletzt.Controls.Add(Me.lbbBNrZ)
        Me.frmZuletzt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmZuletzt.ForeColor = System.Drawing.Color.Black
        Me.frmZuletzt.Location = New System.Drawing.Point(12, 55)
        Me.frmZuletzt.Margin = New System.Windows.Forms.Padding(4)
        Me.frmZuletzt.Name = "frmZuletzt"
        Me.frmZuletzt.Padding = New System.Windows.Forms.Padding(4)
        Me.frmZuletzt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmZuletzt.Size = New System.Drawing.Size(992, 67)
        Me.frmZuletzt.TabIndex = 5
        Me.frmZuletzt.TabStop = False
        Me.frmZuletzt.Text = " Zuletzt inventarisiertes Medium "
        '
        'lblPlatz
        '
        Me.lblPlatz.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblPlatz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblPlatz.CausesValidation = False
        Me.lblPlatz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPlatz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlatz.ForeColor = System.Drawing.Color.Black
        Me.lblPlatz.Location = New System.Drawing.Point(904, 24)
        Me.lblPlatz.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblPlatz.Name = "lblPlatz"
        Me.lblPlatz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPlatz.Size = New System.Drawing.Size(70, 27)
        Me.lblPlatz.TabIndex = 4
        Me.lblPlatz.Text = "PD23"
        Me.lblPlatz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSys
        '
        Me.lblSys.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblSys.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSys.CausesValidation = False
        Me.lblSys.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSys.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSys.ForeColor = System.Drawing.Color.Black
        Me.lblSys.Location = New System.Drawing.Point(782, 24)
        Me.lblSys.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSys.Name = "lblSys"
        Me.lblSys.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSys.Size = New System.Drawing.Size(70, 27)
        Me.lblSys.TabIndex = 3
        Me.lblSys.Text = "DIDB"
        Me.lblSys.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAutor
        '
        Me.lblAutor.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblAutor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAutor.CausesValidation = False
        Me.lblAutor.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAutor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutor.ForeColor = System.Drawing.Color.Black
        Me.lblAutor.Location = New System.Drawing.Point(525, 24)
        Me.lblAutor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAutor.Name = "lblAutor"
        Me.lblAutor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAutor.Size = New System.Drawing.Size(205, 27)
        Me.lblAutor.TabIndex = 2
        Me.lblAutor.Text = "Frischmuth Barbara"
        Me.lblAutor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBNr
        '
        Me.lblBNr.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblBNr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBNr.CausesValidation = False
        Me.lblBNr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBNr.ForeColor = System.Drawing.Color.Black
        Me.lblBNr.Location = New System.Drawing.Point(46, 24)
        Me.lblBNr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblBNr.Name = "lblBNr"
        Me.lblBNr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBNr.Size = New System.Drawing.Size(71, 27)
        Me.lblBNr.TabIndex = 0
        Me.lblBNr.Text = "99555"
        Me.lblBNr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitel
        '
        Me.lblTitel.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTitel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTitel.CausesValidation = False
        Me.lblTitel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitel.ForeColor = System.Drawing.Color.Black
        Me.lblTitel.Location = New System.Drawing.Point(166, 24)
        Me.lblTitel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitel.Name = "lblTitel"
        Me.lblTitel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitel.Size = New System.Drawing.Size(290, 27)
        Me.lblTitel.TabIndex = 1
        Me.lblTitel.Text = "Tom Turbo: Abenteuer im Wald"
        Me.lblTitel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbbPlatzZ
        '
        Me.lbbPlatzZ.AutoSize = True
        Me.lbbPlatzZ.BackColor = System.Drawing.Color.Transparent
        Me.lbbPlatzZ.CausesValidation = False
        Me.lbbPlatzZ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbPlatzZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbPlatzZ.ForeColor = System.Drawing.Color.Black
        Me.lbbPlatzZ.Location = New System.Drawing.Point(862, 29)
        Me.lbbPlatzZ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbbPlatzZ.Name = "lbbPlatzZ"
        Me.lbbPlatzZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbPlatzZ.Size = New System.Drawing.Size(30, 13)
        Me.lbbPlatzZ.TabIndex = 9
        Me.lbbPlatzZ.Text = "Platz"
        '
        'lbbSysZ
        '
        Me.lbbSysZ.AutoSize = True
        Me.lbbSysZ.BackColor = System.Drawing.Color.Transparent
        Me.lbbSysZ.CausesValidation = False
        Me.lbbSysZ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbSysZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbSysZ.ForeColor = System.Drawing.Color.Black
        Me.lbbSysZ.Location = New System.Drawing.Point(743, 29)
        Me.lbbSysZ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbbSysZ.Name = "lbbSysZ"
        Me.lbbSysZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbSysZ.Size = New System.Drawing.Size(27, 13)
        Me.lbbSysZ.TabIndex = 8
        Me.lbbSysZ.Text = "Syst"
        '
        'lbbAutorZ
        '
        Me.lbbAutorZ.AutoSize = True
        Me.lbbAutorZ.BackColor = System.Drawing.Color.Transparent
        Me.lbbAutorZ.CausesValidation = False
        Me.lbbAutorZ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAutorZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAutorZ.ForeColor = System.Drawing.Color.Black
        Me.lbbAutorZ.Location = New System.Drawing.Point(482, 29)
        Me.lbbAutorZ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbbAutorZ.Name = "lbbAutorZ"
        Me.lbbAutorZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAutorZ.Size = New System.Drawing.Size(32, 13)
        Me.lbbAutorZ.TabIndex = 7
        Me.lbbAutorZ.Text = "Autor"
        '
        'lbbTitelZ
        '
        Me.lbbTitelZ.AutoSize = True
        Me.lbbTitelZ.BackColor = System.Drawing.Color.Transparent
        Me.lbbTitelZ.CausesValidation = False
        Me.lbbTitelZ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbTitelZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbTitelZ.ForeColor = System.Drawing.Color.Black
        Me.lbbTitelZ.Location = New System.Drawing.Point(129, 29)
        Me.lbbTitelZ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbbTitelZ.Name = "lbbTitelZ"
        Me.lbbTitelZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbTitelZ.Size = New System.Drawing.Size(27, 13)
        Me.lbbTitelZ.TabIndex = 6
        Me.lbbTitelZ.Text = "Titel"
        '
        'lbbBNrZ
        '
        Me.lbbBNrZ.AutoSize = True
        Me.lbbBNrZ.BackColor = System.Drawing.Color.Transparent
        Me.lbbBNrZ.CausesValidation = False
        Me.lbbBNrZ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbBNrZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbBNrZ.ForeColor = System.Drawing.Color.Black
        Me.lbbBNrZ.Location = New System.Drawing.Point(17, 29)
        Me.lbbBNrZ.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbbBNrZ.Name = "lbbBNrZ"
        Me.lbbBNrZ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbBNrZ.Size = New System.Drawing.Size(21, 13)
        Me.lbbBNrZ.TabIndex = 5
        Me.lbbBNrZ.Text = "Nr."
        '
        'lbbAlle
        '
        Me.lbbAlle.BackColor = System.Drawing.Color.Transparent
        Me.lbbAlle.CausesValidation = False
        Me.lbbAlle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAlle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAlle.ForeColor = System.Drawing.Color.Black
        Me.lbbAlle.Location = New System.Drawing.Point(484, 23)
        Me.lbbAlle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbbAlle.Name = "lbbAlle"
        Me.lbbAlle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAlle.Size = New System.Drawing.Size(124, 13)
        Me.lbbAlle.TabIndex = 10
        Me.lbbAlle.Text = "Medien insgesamt"
        Me.lbbAlle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAlle
        '
        Me.lblAlle.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAlle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAlle.CausesValidation = False
        Me.lblAlle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAlle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlle.ForeColor = System.Drawing.Color.Black
        Me.lblAlle.Location = New System.Drawing.Point(610, 16)
        Me.lblAlle.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAlle.Name = "lblAlle"
        Me.lblAlle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAlle.Size = New System.Drawing.Size(51, 27)
        Me.lblAlle.TabIndex = 9
        Me.lblAlle.Text = "12345"
        Me.lblAlle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAnzIV
        '
        Me.lblAnzIV.BackColor = System.Drawing.Color.Yellow
        Me.lblAnzIV.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAnzIV.CausesValidation = False
        Me.lblAnzIV.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAnzIV.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnzIV.ForeColor = System.Drawing.Color.Black
        Me.lblAnzIV.Location = New System.Drawing.Point(396, 16)
        Me.lblAnzIV.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAnzIV.Name = "lblAnzIV"
        Me.lblAnzIV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAnzIV.Size = New System.Drawing.Size(60, 27)
        Me.lblAnzIV.TabIndex = 7
        Me.lblAnzIV.Text = "98765"
        Me.lblAnzIV.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbbAnzM
        '
        Me.lbbAnzM.BackColor = System.Drawing.Color.Transparent
        Me.lbbAnzM.CausesValidation = False
        Me.lbbAnzM.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAnzM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAnzM.ForeColor = System.Drawing.Color.Black
        Me.lbbAnzM.Location = New System.Drawing.Point(250, 23)
        Me.lbbAnzM.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbbAnzM.Name = "lbbAnzM"
        Me.lbbAnzM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAnzM.Size = New System.Drawing.Size(144, 13)
        Me.lbbAnzM.TabIndex = 8
        Me.lbbAnzM.Text = "bis jetzt inventarisiert"
        Me.lbbAnzM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdRet
        '
        Me.cmdRet.BackColor = System.Drawing.Color.Silver
        Me.cmdRet.CausesValidation = False
        Me.cmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRet.ForeColor = System.Drawing.Color.Black
        Me.cmdRet.Location = New System.Drawing.Point(897, 11)
        Me.cmdRet.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(108, 36)
        Me.cmdRet.TabIndex = 2
        Me.cmdRet.Text = "Zurück"
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'frmSuch
        '
        Me.frmSuch.BackColor = System.Drawing.Color.Gainsboro
        Me.frmSuch.CausesValidation = False
        Me.frmSuch.Controls.Add(Me.rbtNI)
        Me.frmSuch.Controls.Add(Me.rbtIV)
        Me.frmSuch.Controls.Add(Me.lblAnz)
        Me.frmSuch.Controls.Add(Me.cmdDruck)
        Me.frmSuch.Controls.Add(Me.txtBisNr)
        Me.frmSuch.Controls.Add(Me.cmdAlle)
        Me.frmSuch.Controls.Add(Me.cmdSuch)
        Me.frmSuch.Controls.Add(Me.txtVonNr)
        Me.frmSuch.Controls.Add(Me.txtTitel)
        Me.frmSuch.Controls.Add(Me.txtAutor)
        Me.frmSuch.Controls.Add(Me.txtSys)
        Me.frmSuch.Controls.Add(Me.txtPlatzS)
        Me.frmSuch.Controls.Add(Me.lbbAnz)
        Me.frmSuch.Controls.Add(Me.lbbVonNr)
        Me.frmSuch.Controls.Add(Me.lbbBisNr)
        Me.frmSuch.Controls.Add(Me.lbbNr)
        Me.frmSuch.Controls.Add(Me.lbbTitel)
        Me.frmSuch.Controls.Add(Me.lbbAutor)
        Me.frmSuch.Controls.Add(Me.lbbSys)
        Me.frmSuch.Controls.Add(Me.lbbPlatzS)
        Me.frmSuch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmSuch.ForeColor = System.Drawing.Color.Black
        Me.frmSuch.Location = New System.Drawing.Point(12, 130)
        Me.frmSuch.Margin = New System.Windows.Forms.Padding(4)
        Me.frmSuch.Name = "frmSuch"
        Me.frmSuch.Padding = New System.Windows.Forms.Padding(4)
        Me.frmSuch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmSuch.Size = New System.Drawing.Size(992, 122)
        Me.frmSuch.TabIndex = 1
        Me.frmSuch.TabStop = False
        Me.frmSuch.Text = " Medien Suchen "
        '
        'rbtNI
        '
        Me.rbtNI.AutoSize = True
        Me.rbtNI.BackColor = System.Drawing.Color.Transparent
        Me.rbtNI.CausesValidation = False
        Me.rbtNI.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtNI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtNI.ForeColor = System.Drawing.Color.Black
        Me.rbtNI.Location = New System.Drawing.Point(791, 40)
        Me.rbtNI.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtNI.Name = "rbtNI"
        Me.rbtNI.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtNI.Size = New System.Drawing.Size(153, 19)
        Me.rbtNI.TabIndex = 1
        Me.rbtNI.TabStop = True
        Me.rbtNI.Text = "noch nicht inventarisiert"
        Me.rbtNI.UseVisualStyleBackColor = False
        '
        'rbtIV
        '
        Me.rbtIV.AutoSize = True
        Me.rbtIV.BackColor = System.Drawing.Color.Transparent
        Me.rbtIV.CausesValidation = False
        Me.rbtIV.Checked = True
        Me.rbtIV.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtIV.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtIV.ForeColor = System.Drawing.Color.Black
        Me.rbtIV.Location = New System.Drawing.Point(791, 16)
        Me.rbtIV.Margin = New System.Windows.Forms.Padding(4)
        Me.rbtIV.Name = "rbtIV"
        Me.rbtIV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtIV.Size = New System.Drawing.Size(134, 19)
        Me.rbtIV.TabIndex = 0
        Me.rbtIV.TabStop = True
        Me.rbtIV.Text = "bereits inventarisiert"
        Me.rbtIV.UseVisualStyleBackColor = False
        '
        'lblAnz
        '
        Me.lblAnz.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblAnz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAnz.CausesValidation = False
        Me.lblAnz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAnz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnz.ForeColor = System.Drawing.Color.Black
        Me.lblAnz.Location = New System.Drawing.Point(880, 81)
        Me.lblAnz.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblAnz.Name = "lblAnz"
        Me.lblAnz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAnz.Size = New System.Drawing.Size(70, 27)
        Me.lblAnz.TabIndex = 19
        Me.lblAnz.Text = "98765"
        Me.lblAnz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdDruck
        '
        Me.cmdDruck.BackColor = System.Drawing.Color.Silver
        Me.cmdDruck.CausesValidation = False
        Me.cmdDruck.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDruck.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDruck.ForeColor = System.Drawing.Color.Black
        Me.cmdDruck.Location = New System.Drawing.Point(620, 76)
        Me.cmdDruck.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdDruck.Name = "cmdDruck"
        Me.cmdDruck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDruck.Size = New System.Drawing.Size(157, 36)
        Me.cmdDruck.TabIndex = 10
        Me.cmdDruck.Text = "Drucken"
        Me.cmdDruck.UseVisualStyleBackColor = False
        '
        'txtBisNr
        '
        Me.txtBisNr.AcceptsReturn = True
        Me.txtBisNr.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtBisNr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBisNr.CausesValidation = False
        Me.txtBisNr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBisNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBisNr.ForeColor = System.Drawing.Color.Black
        Me.txtBisNr.Location = New System.Drawing.Point(60, 72)
        Me.txtBisNr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtBisNr.MaxLength = 0
        Me.txtBisNr.Name = "txtBisNr"
        Me.txtBisNr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBisNr.Size = New System.Drawing.Size(57, 20)
        Me.txtBisNr.TabIndex = 3
        Me.txtBisNr.Text = "40876"
        Me.txtBisNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdAlle
        '
        Me.cmdAlle.BackColor = System.Drawing.Color.Silver
        Me.cmdAlle.CausesValidation = False
        Me.cmdAlle.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAlle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAlle.ForeColor = System.Drawing.Color.Black
        Me.cmdAlle.Location = New System.Drawing.Point(298, 76)
        Me.cmdAlle.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdAlle.Name = "cmdAlle"
        Me.cmdAlle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAlle.Size = New System.Drawing.Size(158, 36)
        Me.cmdAlle.TabIndex = 9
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
        Me.cmdSuch.Location = New System.Drawing.Point(132, 76)
        Me.cmdSuch.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdSuch.Name = "cmdSuch"
        Me.cmdSuch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSuch.Size = New System.Drawing.Size(158, 36)
        Me.cmdSuch.TabIndex = 8
        Me.cmdSuch.Text = "suchen"
        Me.cmdSuch.UseVisualStyleBackColor = False
        '
        'txtVonNr
        '
        Me.txtVonNr.AcceptsReturn = True
        Me.txtVonNr.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtVonNr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVonNr.CausesValidation = False
        Me.txtVonNr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVonNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVonNr.ForeColor = System.Drawing.Color.Black
        Me.txtVonNr.Location = New System.Drawing.Point(60, 40)
        Me.txtVonNr.Margin = New System.Windows.Forms.Padding(4)
        Me.txtVonNr.MaxLength = 0
        Me.txtVonNr.Name = "txtVonNr"
        Me.txtVonNr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVonNr.Size = New System.Drawing.Size(57, 20)
        Me.txtVonNr.TabIndex = 2
        Me.txtVonNr.Text = "876"
        Me.txtVonNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTitel
        '
        Me.txtTitel.AcceptsReturn = True
        Me.txtTitel.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtTitel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTitel.CausesValidation = False
        Me.txtTitel.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitel.ForeColor = System.Drawing.Color.Black
        Me.txtTitel.Location = New System.Drawing.Point(127, 40)
        Me.txtTitel.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTitel.MaxLength = 0
        Me.txtTitel.Name = "txtTitel"
        Me.txtTitel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTitel.Size = New System.Drawing.Size(299, 20)
        Me.txtTitel.TabIndex = 4
        Me.txtTitel.Text = "Tom Turbo: Abenteuer im Wald"
        '
        'txtAutor
        '
        Me.txtAutor.AcceptsReturn = True
        Me.txtAutor.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtAutor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAutor.CausesValidation = False
        Me.txtAutor.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAutor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAutor.ForeColor = System.Drawing.Color.Black
        Me.txtAutor.Location = New System.Drawing.Point(438, 40)
        Me.txtAutor.Margin = New System.Windows.Forms.Padding(4)
        Me.txtAutor.MaxLength = 0
        Me.txtAutor.Name = "txtAutor"
        Me.txtAutor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAutor.Size = New System.Drawing.Size(173, 20)
        Me.txtAutor.TabIndex = 5
        Me.txtAutor.Text = "Frischmuth Barbara"
        '
        'txtSys
        '
        Me.txtSys.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtSys.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSys.CausesValidation = False
        Me.txtSys.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSys.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSys.ForeColor = System.Drawing.Color.Black
        Me.txtSys.Location = New System.Drawing.Point(620, 40)
        Me.txtSys.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSys.MaxLength = 0
        Me.txtSys.Name = "txtSys"
        Me.txtSys.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSys.Size = New System.Drawing.Size(77, 20)
        Me.txtSys.TabIndex = 6
        Me.txtSys.Text = "DRXX"
        Me.txtSys.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPlatzS
        '
        Me.txtPlatzS.AcceptsReturn = True
        Me.txtPlatzS.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtPlatzS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPlatzS.CausesValidation = False
        Me.txtPlatzS.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPlatzS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlatzS.ForeColor = System.Drawing.Color.Black
        Me.txtPlatzS.Location = New System.Drawing.Point(713, 40)
        Me.txtPlatzS.Margin = New System.Windows.Forms.Padding(4)
        Me.txtPlatzS.MaxLength = 0
        Me.txtPlatzS.Name = "txtPlatzS"
        Me.txtPlatzS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPlatzS.Size = New System.Drawing.Size(64, 20)
        Me.txtPlatzS.TabIndex = 7
        Me.txtPlatzS.Text = "D4YY"
        Me.txtPlatzS.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbAnz
        '
        Me.lbbAnz.AutoSize = True
        Me.lbbAnz.BackColor = System.Drawing.Color.Transparent
        Me.lbbAnz.CausesValidation = False
        Me.lbbAnz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAnz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAnz.ForeColor = System.Drawing.Color.Black
        Me.lbbAnz.Location = New System.Drawing.Point(826, 86)
        Me.lbbAnz.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbbAnz.Name = "lbbAnz"
        Me.lbbAnz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAnz.Size = New System.Drawing.Size(39, 13)
        Me.lbbAnz.TabIndex = 18
        Me.lbbAnz.Text = "Anzahl"
        Me.lbbAnz.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbbVonNr
        '
        Me.lbbVonNr.AutoSize = True
        Me.lbbVonNr.BackColor = System.Drawing.Color.Transparent
        Me.lbbVonNr.CausesValidation = False
        Me.lbbVonNr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbVonNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbVonNr.ForeColor = System.Drawing.Color.Black
        Me.lbbVonNr.Location = New System.Drawing.Point(24, 43)
        Me.lbbVonNr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbbVonNr.Name = "lbbVonNr"
        Me.lbbVonNr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbVonNr.Size = New System.Drawing.Size(25, 13)
        Me.lbbVonNr.TabIndex = 12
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
        Me.lbbBisNr.Location = New System.Drawing.Point(28, 75)
        Me.lbbBisNr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbbBisNr.Name = "lbbBisNr"
        Me.lbbBisNr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbBisNr.Size = New System.Drawing.Size(20, 13)
        Me.lbbBisNr.TabIndex = 13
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
        Me.lbbNr.Location = New System.Drawing.Point(73, 18)
        Me.lbbNr.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbbNr.Name = "lbbNr"
        Me.lbbNr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbNr.Size = New System.Drawing.Size(21, 13)
        Me.lbbNr.TabIndex = 11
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
        Me.lbbTitel.Location = New System.Drawing.Point(127, 18)
        Me.lbbTitel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbbTitel.Name = "lbbTitel"
        Me.lbbTitel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbTitel.Size = New System.Drawing.Size(27, 13)
        Me.lbbTitel.TabIndex = 14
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
        Me.lbbAutor.Location = New System.Drawing.Point(438, 18)
        Me.lbbAutor.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbbAutor.Name = "lbbAutor"
        Me.lbbAutor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAutor.Size = New System.Drawing.Size(32, 13)
        Me.lbbAutor.TabIndex = 15
        Me.lbbAutor.Text = "Autor"
        '
        'lbbSys
        '
        Me.lbbSys.AutoSize = True
        Me.lbbSys.BackColor = System.Drawing.Color.Transparent
        Me.lbbSys.CausesValidation = False
        Me.lbbSys.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbSys.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbSys.ForeColor = System.Drawing.Color.Black
        Me.lbbSys.Location = New System.Drawing.Point(640, 18)
        Me.lbbSys.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbbSys.Name = "lbbSys"
        Me.lbbSys.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbSys.Size = New System.Drawing.Size(27, 13)
        Me.lbbSys.TabIndex = 16
        Me.lbbSys.Text = "Sys."
        '
        'lbbPlatzS
        '
        Me.lbbPlatzS.AutoSize = True
        Me.lbbPlatzS.BackColor = System.Drawing.Color.Transparent
        Me.lbbPlatzS.CausesValidation = False
        Me.lbbPlatzS.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbPlatzS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbPlatzS.ForeColor = System.Drawing.Color.Black
        Me.lbbPlatzS.Location = New System.Drawing.Point(734, 18)
        Me.lbbPlatzS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbbPlatzS.Name = "lbbPlatzS"
        Me.lbbPlatzS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbPlatzS.Size = New System.Drawing.Size(30, 13)
        Me.lbbPlatzS.TabIndex = 17
        Me.lbbPlatzS.Text = "Platz"
        '
        'grdInv
        '
        Me.grdInv.AllowUserToAddRows = False
        Me.grdInv.AllowUserToDeleteRows = False
        Me.grdInv.AllowUserToResizeColumns = False
        Me.grdInv.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdInv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdInv.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grdInv.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.grdInv.CausesValidation = False
        Me.grdInv.ColumnHeadersHeight = 28
        Me.grdInv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdInv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BNr, Me.Titel, Me.Autot, Me.Sys, Me.Platz, Me.Inv})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(144, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.Yellow
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdInv.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdInv.GridColor = System.Drawing.Color.DarkGray
        Me.grdInv.Location = New System.Drawing.Point(12, 269)
        Me.grdInv.Margin = New System.Windows.Forms.Padding(4)
        Me.grdInv.MultiSelect = False
        Me.grdInv.Name = "grdInv"
        Me.grdInv.ReadOnly = True
        Me.grdInv.RowTemplate.Height = 24
        Me.grdInv.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdInv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdInv.Size = New System.Drawing.Size(992, 373)
        Me.grdInv.TabIndex = 4
        '
        'BNr
        '
        Me.BNr.DataPropertyName = "BUCHNR"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BNr.DefaultCellStyle = DataGridViewCellStyle3
        Me.BNr.HeaderText = "Nr."
        Me.BNr.Name = "BNr"
        Me.BNr.ReadOnly = True
        Me.BNr.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.BNr.Width = 70
        '
        'Titel
        '
        Me.Titel.DataPropertyName = "TITEL"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Titel.DefaultCellStyle = DataGridViewCellStyle4
        Me.Titel.HeaderText = "Titel"
        Me.Titel.Name = "Titel"
        Me.Titel.ReadOnly = True
        Me.Titel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Titel.Width = 300
        '
        'Autot
        '
        Me.Autot.DataPropertyName = "AUTOR"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Autot.DefaultCellStyle = DataGridViewCellStyle5
        Me.Autot.HeaderText = "Autor"
        Me.Autot.Name = "Autot"
        Me.Autot.ReadOnly = True
        Me.Autot.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Autot.Width = 230
        '
        'Sys
        '
        Me.Sys.DataPropertyName = "SYS"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Sys.DefaultCellStyle = DataGridViewCellStyle6
        Me.Sys.HeaderText = "Syst."
        Me.Sys.Name = "Sys"
        Me.Sys.ReadOnly = True
        Me.Sys.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Sys.Width = 120
        '
        'Platz
        '
        Me.Platz.DataPropertyName = "PLATZ"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Platz.DefaultCellStyle = DataGridViewCellStyle7
        Me.Platz.HeaderText = "Platz"
        Me.Platz.Name = "Platz"
        Me.Platz.ReadOnly = True
        Me.Platz.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Platz.Width = 90
        '
        'Inv
        '
        Me.Inv.DataPropertyName = "INVENT"
        Me.Inv.HeaderText = "Inventarisiert"
        Me.Inv.Name = "Inv"
        Me.Inv.ReadOnly = True
        Me.Inv.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Inv.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Inv.Width = 120
        '
        'lblRot
        '
        Me.lblRot.BackColor = System.Drawing.Color.Red
        Me.lblRot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRot.CausesValidation = False
        Me.lblRot.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRot.ForeColor = System.Drawing.Color.Black
        Me.lblRot.Location = New System.Drawing.Point(106, 8)
        Me.lblRot.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRot.Name = "lblRot"
        Me.lblRot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRot.Size = New System.Drawing.Size(100, 42)
        Me.lblRot.TabIndex = 11
        Me.lblRot.Text = "555"
        Me.lblRot.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblRot.Visible = False
        '
        'fMbnInventur
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(1024, 655)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbbAlle)
        Me.Controls.Add(Me.lbbAnzM)
        Me.Controls.Add(Me.lbbMedium)
        Me.Controls.Add(Me.txtMedium)
        Me.Controls.Add(Me.lblRot)
        Me.Controls.Add(Me.grdInv)
        Me.Controls.Add(Me.cmdInvNeu)
        Me.Controls.Add(Me.frmZuletzt)
        Me.Controls.Add(Me.lblAlle)
        Me.Controls.Add(Me.lblAnzIV)
        Me.Controls.Add(Me.cmdRet)
        Me.Controls.Add(Me.frmSuch)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "fMbnInventur"
        Me.Text = "MikroBibN - Inventur"
        Me.frmZuletzt.ResumeLayout(False)
        Me.frmZuletzt.PerformLayout()
        Me.frmSuch.ResumeLayout(False)
        Me.frmSuch.PerformLayout()
        CType(Me.grdInv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents lbbMedium As System.Windows.Forms.Label
    Public WithEvents txtMedium As System.Windows.Forms.TextBox
    Public WithEvents cmdInvNeu As System.Windows.Forms.Button
    Public WithEvents frmZuletzt As System.Windows.Forms.GroupBox
    Public WithEvents lblPlatz As System.Windows.Forms.Label
    Public WithEvents lblSys As System.Windows.Forms.Label
    Public WithEvents lblAutor As System.Windows.Forms.Label
    Public WithEvents lblBNr As System.Windows.Forms.Label
    Public WithEvents lblTitel As System.Windows.Forms.Label
    Public WithEvents lbbPlatzZ As System.Windows.Forms.Label
    Public WithEvents lbbSysZ As System.Windows.Forms.Label
    Public WithEvents lbbAutorZ As System.Windows.Forms.Label
    Public WithEvents lbbTitelZ As System.Windows.Forms.Label
    Public WithEvents lbbBNrZ As System.Windows.Forms.Label
    Public WithEvents lbbAlle As System.Windows.Forms.Label
    Public WithEvents lblAlle As System.Windows.Forms.Label
    Public WithEvents lblAnzIV As System.Windows.Forms.Label
    Public WithEvents lbbAnzM As System.Windows.Forms.Label
    Public WithEvents cmdRet As System.Windows.Forms.Button
    Public WithEvents frmSuch As System.Windows.Forms.GroupBox
    Public WithEvents rbtNI As System.Windows.Forms.RadioButton
    Public WithEvents rbtIV As System.Windows.Forms.RadioButton
    Public WithEvents lblAnz As System.Windows.Forms.Label
    Public WithEvents cmdDruck As System.Windows.Forms.Button
    Public WithEvents txtBisNr As System.Windows.Forms.TextBox
    Public WithEvents cmdAlle As System.Windows.Forms.Button
    Public WithEvents cmdSuch As System.Windows.Forms.Button
    Public WithEvents txtVonNr As System.Windows.Forms.TextBox
    Public WithEvents txtTitel As System.Windows.Forms.TextBox
    Public WithEvents txtAutor As System.Windows.Forms.TextBox
    Public WithEvents txtSys As System.Windows.Forms.TextBox
    Public WithEvents txtPlatzS As System.Windows.Forms.TextBox
    Public WithEvents lbbAnz As System.Windows.Forms.Label
    Public WithEvents lbbVonNr As System.Windows.Forms.Label
    Public WithEvents lbbBisNr As System.Windows.Forms.Label
    Public WithEvents lbbNr As System.Windows.Forms.Label
    Public WithEvents lbbTitel As System.Windows.Forms.Label
    Public WithEvents lbbAutor As System.Windows.Forms.Label
    Public WithEvents lbbSys As System.Windows.Forms.Label
    Public WithEvents lbbPlatzS As System.Windows.Forms.Label
    Friend WithEvents grdInv As System.Windows.Forms.DataGridView
    Public WithEvents lblRot As System.Windows.Forms.Label
    Friend WithEvents BNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Titel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Autot As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sys As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Platz As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Inv As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
