<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMbnDruck
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnDruck))
        Me.rbtDrLang = New System.Windows.Forms.RadioButton()
        Me.rbtDrKurz = New System.Windows.Forms.RadioButton()
        Me.txtSeitenMaximal = New System.Windows.Forms.TextBox()
        Me.lstDru = New System.Windows.Forms.ComboBox()
        Me.cmdDruck = New System.Windows.Forms.Button()
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.lbbSeiten = New System.Windows.Forms.Label()
        Me.lbbMaximal = New System.Windows.Forms.Label()
        Me.frmForm = New System.Windows.Forms.GroupBox()
        Me.lblKopfPapier = New System.Windows.Forms.Label()
        Me.frmDruck = New System.Windows.Forms.GroupBox()
        Me.frmForm.SuspendLayout()
        Me.frmDruck.SuspendLayout()
        Me.SuspendLayout()
        '
        'rbtDrLang
        '
        Me.rbtDrLang.AutoSize = True
        Me.rbtDrLang.BackColor = System.Drawing.Color.Transparent
        Me.rbtDrLang.CausesValidation = False
        Me.rbtDrLang.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtDrLang.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtDrLang.ForeColor = System.Drawing.Color.Black
        Me.rbtDrLang.Location = New System.Drawing.Point(18, 39)
        Me.rbtDrLang.Name = "rbtDrLang"
        Me.rbtDrLang.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtDrLang.Size = New System.Drawing.Size(78, 19)
        Me.rbtDrLang.TabIndex = 1
        Me.rbtDrLang.TabStop = True
        Me.rbtDrLang.Text = "Langform"
        Me.rbtDrLang.UseVisualStyleBackColor = False
        '
        'rbtDrKurz
        '
        Me.rbtDrKurz.AutoSize = True
        Me.rbtDrKurz.BackColor = System.Drawing.Color.Transparent
        Me.rbtDrKurz.CausesValidation = False
        Me.rbtDrKurz.Checked = True
        Me.rbtDrKurz.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtDrKurz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtDrKurz.ForeColor = System.Drawing.Color.Black
        Me.rbtDrKurz.Location = New System.Drawing.Point(18, 19)
        Me.rbtDrKurz.Name = "rbtDrKurz"
        Me.rbtDrKurz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtDrKurz.Size = New System.Drawing.Size(75, 19)
        Me.rbtDrKurz.TabIndex = 0
        Me.rbtDrKurz.TabStop = True
        Me.rbtDrKurz.Text = "Kurzform"
        Me.rbtDrKurz.UseVisualStyleBackColor = False
        '
        'txtSeitenMaximal
        '
        Me.txtSeitenMaximal.AcceptsReturn = True
        Me.txtSeitenMaximal.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.txtSeitenMaximal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSeitenMaximal.CausesValidation = False
        Me.txtSeitenMaximal.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSeitenMaximal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSeitenMaximal.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSeitenMaximal.Location = New System.Drawing.Point(330, 22)
        Me.txtSeitenMaximal.MaxLength = 0
        Me.txtSeitenMaximal.Name = "txtSeitenMaximal"
        Me.txtSeitenMaximal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSeitenMaximal.Size = New System.Drawing.Size(39, 21)
        Me.txtSeitenMaximal.TabIndex = 2
        Me.txtSeitenMaximal.Text = "9999"
        Me.txtSeitenMaximal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lstDru
        '
        Me.lstDru.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lstDru.CausesValidation = False
        Me.lstDru.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstDru.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.lstDru.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lstDru.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDru.ForeColor = System.Drawing.Color.Black
        Me.lstDru.Location = New System.Drawing.Point(6, 20)
        Me.lstDru.Name = "lstDru"
        Me.lstDru.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstDru.Size = New System.Drawing.Size(233, 195)
        Me.lstDru.TabIndex = 0
        Me.lstDru.Text = "Printer"
        '
        'cmdDruck
        '
        Me.cmdDruck.BackColor = System.Drawing.Color.Silver
        Me.cmdDruck.CausesValidation = False
        Me.cmdDruck.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDruck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDruck.ForeColor = System.Drawing.Color.Black
        Me.cmdDruck.Location = New System.Drawing.Point(293, 161)
        Me.cmdDruck.Name = "cmdDruck"
        Me.cmdDruck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDruck.Size = New System.Drawing.Size(125, 25)
        Me.cmdDruck.TabIndex = 1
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
        Me.cmdRet.Location = New System.Drawing.Point(293, 192)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(125, 25)
        Me.cmdRet.TabIndex = 4
        Me.cmdRet.Text = "Abbrechen"
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'lbbSeiten
        '
        Me.lbbSeiten.AutoSize = True
        Me.lbbSeiten.BackColor = System.Drawing.Color.Transparent
        Me.lbbSeiten.CausesValidation = False
        Me.lbbSeiten.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbSeiten.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbSeiten.ForeColor = System.Drawing.Color.Black
        Me.lbbSeiten.Location = New System.Drawing.Point(370, 24)
        Me.lbbSeiten.Name = "lbbSeiten"
        Me.lbbSeiten.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbSeiten.Size = New System.Drawing.Size(97, 15)
        Me.lbbSeiten.TabIndex = 6
        Me.lbbSeiten.Text = "Seite(n) drucken"
        '
        'lbbMaximal
        '
        Me.lbbMaximal.AutoSize = True
        Me.lbbMaximal.BackColor = System.Drawing.Color.Transparent
        Me.lbbMaximal.CausesValidation = False
        Me.lbbMaximal.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbMaximal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbMaximal.ForeColor = System.Drawing.Color.Black
        Me.lbbMaximal.Location = New System.Drawing.Point(274, 24)
        Me.lbbMaximal.Name = "lbbMaximal"
        Me.lbbMaximal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbMaximal.Size = New System.Drawing.Size(55, 15)
        Me.lbbMaximal.TabIndex = 5
        Me.lbbMaximal.Text = "Maximal"
        '
        'frmForm
        '
        Me.frmForm.BackColor = System.Drawing.Color.Transparent
        Me.frmForm.CausesValidation = False
        Me.frmForm.Controls.Add(Me.rbtDrKurz)
        Me.frmForm.Controls.Add(Me.rbtDrLang)
        Me.frmForm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmForm.ForeColor = System.Drawing.Color.Black
        Me.frmForm.Location = New System.Drawing.Point(293, 49)
        Me.frmForm.Name = "frmForm"
        Me.frmForm.Size = New System.Drawing.Size(125, 74)
        Me.frmForm.TabIndex = 3
        Me.frmForm.TabStop = False
        Me.frmForm.Text = " Art des Audruckes "
        '
        'lblKopfPapier
        '
        Me.lblKopfPapier.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblKopfPapier.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblKopfPapier.CausesValidation = False
        Me.lblKopfPapier.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKopfPapier.Location = New System.Drawing.Point(346, 99)
        Me.lblKopfPapier.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblKopfPapier.Name = "lblKopfPapier"
        Me.lblKopfPapier.Size = New System.Drawing.Size(126, 59)
        Me.lblKopfPapier.TabIndex = 7
        Me.lblKopfPapier.Text = "Kopfpapier einlegen!"
        Me.lblKopfPapier.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblKopfPapier.Visible = False
        '
        'frmDruck
        '
        Me.frmDruck.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.frmDruck.CausesValidation = False
        Me.frmDruck.Controls.Add(Me.lstDru)
        Me.frmDruck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmDruck.ForeColor = System.Drawing.Color.Black
        Me.frmDruck.Location = New System.Drawing.Point(12, 15)
        Me.frmDruck.Name = "frmDruck"
        Me.frmDruck.Size = New System.Drawing.Size(245, 215)
        Me.frmDruck.TabIndex = 0
        Me.frmDruck.TabStop = False
        Me.frmDruck.Text = " Drucker Auswahl "
        '
        'fDruck
        '
        Me.AcceptButton = Me.cmdDruck
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CancelButton = Me.cmdRet
        Me.ClientSize = New System.Drawing.Size(481, 242)
        Me.ControlBox = False
        Me.Controls.Add(Me.frmDruck)
        Me.Controls.Add(Me.frmForm)
        Me.Controls.Add(Me.lblKopfPapier)
        Me.Controls.Add(Me.txtSeitenMaximal)
        Me.Controls.Add(Me.cmdDruck)
        Me.Controls.Add(Me.cmdRet)
        Me.Controls.Add(Me.lbbSeiten)
        Me.Controls.Add(Me.lbbMaximal)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fMbnDruck"
        Me.Text = "Drucken"
        Me.frmForm.ResumeLayout(False)
        Me.frmForm.PerformLayout()
        Me.frmDruck.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents rbtDrLang As System.Windows.Forms.RadioButton
	Public WithEvents rbtDrKurz As System.Windows.Forms.RadioButton
	Public WithEvents txtSeitenMaximal As System.Windows.Forms.TextBox
	Public WithEvents lstDru As System.Windows.Forms.ComboBox
	Public WithEvents cmdDruck As System.Windows.Forms.Button
	Public WithEvents cmdRet As System.Windows.Forms.Button
	Public WithEvents lbbSeiten As System.Windows.Forms.Label
	Public WithEvents lbbMaximal As System.Windows.Forms.Label
	Friend WithEvents frmForm As System.Windows.Forms.GroupBox
	Friend WithEvents frmDruck As System.Windows.Forms.GroupBox
    Friend WithEvents lblKopfPapier As System.Windows.Forms.Label
#End Region
End Class
