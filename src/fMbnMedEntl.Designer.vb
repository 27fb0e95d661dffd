<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMbnMedEntl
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
	Public WithEvents cmdReservierung As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents lbbInfo3 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents lbbInfo2 As System.Windows.Forms.Label
    Public WithEvents lbbInfo1 As System.Windows.Forms.Label
    Public WithEvents lblBenutzer As System.Windows.Forms.Label
	Public WithEvents lbbBenutzer As System.Windows.Forms.Label
	Public WithEvents lblMedium As System.Windows.Forms.Label
	Public WithEvents lblTitel As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnMedEntl))
        Me.cmdReservierung = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.lbbInfo3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbbInfo2 = New System.Windows.Forms.Label()
        Me.lbbInfo1 = New System.Windows.Forms.Label()
        Me.lblBenutzer = New System.Windows.Forms.Label()
        Me.lbbBenutzer = New System.Windows.Forms.Label()
        Me.lblMedium = New System.Windows.Forms.Label()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdReservierung
        '
        Me.cmdReservierung.BackColor = System.Drawing.Color.Silver
        Me.cmdReservierung.CausesValidation = False
        Me.cmdReservierung.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReservierung.ForeColor = System.Drawing.Color.Black
        Me.cmdReservierung.Location = New System.Drawing.Point(218, 71)
        Me.cmdReservierung.Name = "cmdReservierung"
        Me.cmdReservierung.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReservierung.Size = New System.Drawing.Size(101, 25)
        Me.cmdReservierung.TabIndex = 1
        Me.cmdReservierung.Text = "Reservieren"
        Me.cmdReservierung.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.Color.Silver
        Me.cmdOK.CausesValidation = False
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.ForeColor = System.Drawing.Color.Black
        Me.cmdOK.Location = New System.Drawing.Point(218, 169)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(101, 25)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'lbbInfo3
        '
        Me.lbbInfo3.AutoSize = True
        Me.lbbInfo3.BackColor = System.Drawing.Color.Transparent
        Me.lbbInfo3.CausesValidation = False
        Me.lbbInfo3.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbInfo3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbInfo3.ForeColor = System.Drawing.Color.Black
        Me.lbbInfo3.Location = New System.Drawing.Point(16, 145)
        Me.lbbInfo3.Name = "lbbInfo3"
        Me.lbbInfo3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbInfo3.Size = New System.Drawing.Size(173, 16)
        Me.lbbInfo3.TabIndex = 9
        Me.lbbInfo3.Text = "und bei diesem verrechnen!"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.CausesValidation = False
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(16, 129)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(406, 16)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "dieses Medium zuerst beim oben genannten Benutzer zurückgeben"
        '
        'lbbInfo2
        '
        Me.lbbInfo2.AutoSize = True
        Me.lbbInfo2.BackColor = System.Drawing.Color.Transparent
        Me.lbbInfo2.CausesValidation = False
        Me.lbbInfo2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbInfo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbInfo2.ForeColor = System.Drawing.Color.Black
        Me.lbbInfo2.Location = New System.Drawing.Point(16, 113)
        Me.lbbInfo2.Name = "lbbInfo2"
        Me.lbbInfo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbInfo2.Size = New System.Drawing.Size(397, 16)
        Me.lbbInfo2.TabIndex = 7
        Me.lbbInfo2.Text = "Sollten Sie das Medium dennoch verleihen wollen, so müssen Sie"
        '
        'lbbInfo1
        '
        Me.lbbInfo1.AutoSize = True
        Me.lbbInfo1.BackColor = System.Drawing.Color.Transparent
        Me.lbbInfo1.CausesValidation = False
        Me.lbbInfo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbInfo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbInfo1.ForeColor = System.Drawing.Color.Black
        Me.lbbInfo1.Location = New System.Drawing.Point(16, 75)
        Me.lbbInfo1.Name = "lbbInfo1"
        Me.lbbInfo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbInfo1.Size = New System.Drawing.Size(196, 16)
        Me.lbbInfo1.TabIndex = 6
        Me.lbbInfo1.Text = "Sie können dieses Medium jetzt"
        '
        'lblBenutzer
        '
        Me.lblBenutzer.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblBenutzer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBenutzer.CausesValidation = False
        Me.lblBenutzer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBenutzer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBenutzer.ForeColor = System.Drawing.Color.Black
        Me.lblBenutzer.Location = New System.Drawing.Point(168, 37)
        Me.lblBenutzer.Name = "lblBenutzer"
        Me.lblBenutzer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBenutzer.Size = New System.Drawing.Size(253, 21)
        Me.lblBenutzer.TabIndex = 2
        Me.lblBenutzer.Text = "Familienname Vorname (LeserNr)"
        '
        'lbbBenutzer
        '
        Me.lbbBenutzer.AutoSize = True
        Me.lbbBenutzer.BackColor = System.Drawing.Color.Transparent
        Me.lbbBenutzer.CausesValidation = False
        Me.lbbBenutzer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbBenutzer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbBenutzer.ForeColor = System.Drawing.Color.Black
        Me.lbbBenutzer.Location = New System.Drawing.Point(64, 37)
        Me.lbbBenutzer.Name = "lbbBenutzer"
        Me.lbbBenutzer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbBenutzer.Size = New System.Drawing.Size(98, 15)
        Me.lbbBenutzer.TabIndex = 5
        Me.lbbBenutzer.Text = "ist entliehen von:"
        '
        'lblMedium
        '
        Me.lblMedium.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblMedium.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMedium.CausesValidation = False
        Me.lblMedium.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMedium.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMedium.ForeColor = System.Drawing.Color.Black
        Me.lblMedium.Location = New System.Drawing.Point(168, 9)
        Me.lblMedium.Name = "lblMedium"
        Me.lblMedium.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMedium.Size = New System.Drawing.Size(253, 21)
        Me.lblMedium.TabIndex = 3
        Me.lblMedium.Text = "Titel (Buch Nr.)"
        '
        'lblTitel
        '
        Me.lblTitel.AutoSize = True
        Me.lblTitel.BackColor = System.Drawing.Color.Transparent
        Me.lblTitel.CausesValidation = False
        Me.lblTitel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitel.ForeColor = System.Drawing.Color.Black
        Me.lblTitel.Location = New System.Drawing.Point(8, 9)
        Me.lblTitel.Name = "lblTitel"
        Me.lblTitel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitel.Size = New System.Drawing.Size(154, 15)
        Me.lblTitel.TabIndex = 4
        Me.lblTitel.Text = "Das angegebene Medium:"
        '
        'fMbnMedEntl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(442, 215)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdReservierung)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.lbbInfo3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lbbInfo2)
        Me.Controls.Add(Me.lbbInfo1)
        Me.Controls.Add(Me.lblBenutzer)
        Me.Controls.Add(Me.lbbBenutzer)
        Me.Controls.Add(Me.lblMedium)
        Me.Controls.Add(Me.lblTitel)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fMbnMedEntl"
        Me.Text = "ACHTUNG! Das Medium ist noch entliehen!"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region 
End Class
