<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMbnMahn
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents cmdMZplus As System.Windows.Forms.Button
	Public WithEvents cmdRet As System.Windows.Forms.Button
	Public WithEvents cmdDruck As System.Windows.Forms.Button
	Public WithEvents lstMahn As System.Windows.Forms.ListBox
	Public WithEvents lbbAnz As System.Windows.Forms.Label
	Friend WithEvents lblAnz As System.Windows.Forms.Label
    Public WithEvents cmdMahnKill As System.Windows.Forms.Button
    Public WithEvents cmdDruckZettel As System.Windows.Forms.Button
    Public WithEvents cmdDateiExport As System.Windows.Forms.Button
    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnMahn))
        Me.cmdMZplus = New System.Windows.Forms.Button()
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.cmdDruck = New System.Windows.Forms.Button()
        Me.lstMahn = New System.Windows.Forms.ListBox()
        Me.lbbAnz = New System.Windows.Forms.Label()
        Me.lblAnz = New System.Windows.Forms.Label()
        Me.cmdMahnKill = New System.Windows.Forms.Button()
        Me.cmdDruckZettel = New System.Windows.Forms.Button()
        Me.cmdDateiExport = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cmdMZplus
        '
        Me.cmdMZplus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdMZplus.BackColor = System.Drawing.Color.Silver
        Me.cmdMZplus.CausesValidation = False
        Me.cmdMZplus.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMZplus.ForeColor = System.Drawing.Color.Black
        Me.cmdMZplus.Location = New System.Drawing.Point(179, 445)
        Me.cmdMZplus.Name = "cmdMZplus"
        Me.cmdMZplus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMZplus.Size = New System.Drawing.Size(166, 25)
        Me.cmdMZplus.TabIndex = 2
        Me.cmdMZplus.Text = "Mahnzähler hochzählen"
        Me.cmdMZplus.UseVisualStyleBackColor = False
        '
        'cmdRet
        '
        Me.cmdRet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRet.BackColor = System.Drawing.Color.Silver
        Me.cmdRet.CausesValidation = False
        Me.cmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRet.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdRet.ForeColor = System.Drawing.Color.Black
        Me.cmdRet.Location = New System.Drawing.Point(565, 445)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(84, 25)
        Me.cmdRet.TabIndex = 0
        Me.cmdRet.Text = "Zurück"
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'cmdDruck
        '
        Me.cmdDruck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDruck.BackColor = System.Drawing.Color.Silver
        Me.cmdDruck.CausesValidation = False
        Me.cmdDruck.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDruck.ForeColor = System.Drawing.Color.Black
        Me.cmdDruck.Location = New System.Drawing.Point(372, 414)
        Me.cmdDruck.Name = "cmdDruck"
        Me.cmdDruck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDruck.Size = New System.Drawing.Size(166, 25)
        Me.cmdDruck.TabIndex = 1
        Me.cmdDruck.Text = "Mahnliste drucken"
        Me.cmdDruck.UseVisualStyleBackColor = False
        '
        'lstMahn
        '
        Me.lstMahn.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstMahn.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lstMahn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstMahn.CausesValidation = False
        Me.lstMahn.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstMahn.Font = New System.Drawing.Font("Courier New", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstMahn.ForeColor = System.Drawing.Color.Black
        Me.lstMahn.ItemHeight = 17
        Me.lstMahn.Location = New System.Drawing.Point(12, 12)
        Me.lstMahn.Name = "lstMahn"
        Me.lstMahn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstMahn.Size = New System.Drawing.Size(637, 376)
        Me.lstMahn.TabIndex = 3
        '
        'lbbAnz
        '
        Me.lbbAnz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbbAnz.AutoSize = True
        Me.lbbAnz.BackColor = System.Drawing.Color.Transparent
        Me.lbbAnz.CausesValidation = False
        Me.lbbAnz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAnz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAnz.ForeColor = System.Drawing.Color.Black
        Me.lbbAnz.Location = New System.Drawing.Point(27, 418)
        Me.lbbAnz.Name = "lbbAnz"
        Me.lbbAnz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAnz.Size = New System.Drawing.Size(135, 15)
        Me.lbbAnz.TabIndex = 12
        Me.lbbAnz.Text = "Anzahl der Mahnungen"
        Me.lbbAnz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAnz
        '
        Me.lblAnz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAnz.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAnz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAnz.CausesValidation = False
        Me.lblAnz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnz.ForeColor = System.Drawing.Color.Black
        Me.lblAnz.Location = New System.Drawing.Point(60, 444)
        Me.lblAnz.Name = "lblAnz"
        Me.lblAnz.Size = New System.Drawing.Size(36, 25)
        Me.lblAnz.TabIndex = 16
        Me.lblAnz.Text = "1234*"
        Me.lblAnz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdMahnKill
        '
        Me.cmdMahnKill.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdMahnKill.BackColor = System.Drawing.Color.Silver
        Me.cmdMahnKill.CausesValidation = False
        Me.cmdMahnKill.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMahnKill.ForeColor = System.Drawing.Color.Black
        Me.cmdMahnKill.Location = New System.Drawing.Point(179, 414)
        Me.cmdMahnKill.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdMahnKill.Name = "cmdMahnKill"
        Me.cmdMahnKill.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMahnKill.Size = New System.Drawing.Size(166, 25)
        Me.cmdMahnKill.TabIndex = 21
        Me.cmdMahnKill.Text = "Alle Mahnzähler löschen"
        Me.cmdMahnKill.UseVisualStyleBackColor = False
        '
        'cmdDruckZettel
        '
        Me.cmdDruckZettel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDruckZettel.BackColor = System.Drawing.Color.Silver
        Me.cmdDruckZettel.CausesValidation = False
        Me.cmdDruckZettel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDruckZettel.ForeColor = System.Drawing.Color.Black
        Me.cmdDruckZettel.Location = New System.Drawing.Point(372, 445)
        Me.cmdDruckZettel.Name = "cmdDruckZettel"
        Me.cmdDruckZettel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDruckZettel.Size = New System.Drawing.Size(166, 25)
        Me.cmdDruckZettel.TabIndex = 22
        Me.cmdDruckZettel.Text = "Mahnzettel drucken"
        Me.cmdDruckZettel.UseVisualStyleBackColor = False
        '
        'cmdDateiExport
        '
        Me.cmdDateiExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDateiExport.BackColor = System.Drawing.Color.Silver
        Me.cmdDateiExport.CausesValidation = False
        Me.cmdDateiExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDateiExport.ForeColor = System.Drawing.Color.Black
        Me.cmdDateiExport.Location = New System.Drawing.Point(565, 414)
        Me.cmdDateiExport.Name = "cmdDateiExport"
        Me.cmdDateiExport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDateiExport.Size = New System.Drawing.Size(84, 25)
        Me.cmdDateiExport.TabIndex = 23
        Me.cmdDateiExport.Text = "Datei-Export"
        Me.cmdDateiExport.UseVisualStyleBackColor = False
        '
        'fMbnMahn
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.cmdRet
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(662, 486)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdDateiExport)
        Me.Controls.Add(Me.cmdDruckZettel)
        Me.Controls.Add(Me.cmdMahnKill)
        Me.Controls.Add(Me.lblAnz)
        Me.Controls.Add(Me.cmdMZplus)
        Me.Controls.Add(Me.cmdRet)
        Me.Controls.Add(Me.cmdDruck)
        Me.Controls.Add(Me.lstMahn)
        Me.Controls.Add(Me.lbbAnz)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fMbnMahn"
        Me.Text = "Mahnliste"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
