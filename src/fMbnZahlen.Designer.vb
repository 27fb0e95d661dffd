<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class fMbnZahlen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnZahlen))
        Me.txtSaldo = New System.Windows.Forms.TextBox()
        Me.cmdNichtZahlen = New System.Windows.Forms.Button()
        Me.cmdZahlen = New System.Windows.Forms.Button()
        Me.lbbTitel = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtSaldo
        '
        Me.txtSaldo.AcceptsReturn = True
        Me.txtSaldo.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.txtSaldo.CausesValidation = False
        Me.txtSaldo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSaldo.ForeColor = System.Drawing.Color.Black
        Me.txtSaldo.Location = New System.Drawing.Point(188, 9)
        Me.txtSaldo.MaxLength = 0
        Me.txtSaldo.Name = "txtSaldo"
        Me.txtSaldo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSaldo.Size = New System.Drawing.Size(89, 20)
        Me.txtSaldo.TabIndex = 2
        Me.txtSaldo.Text = "12,56"
        Me.txtSaldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdNichtZahlen
        '
        Me.cmdNichtZahlen.BackColor = System.Drawing.SystemColors.Control
        Me.cmdNichtZahlen.CausesValidation = False
        Me.cmdNichtZahlen.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNichtZahlen.ForeColor = System.Drawing.Color.Black
        Me.cmdNichtZahlen.Location = New System.Drawing.Point(12, 37)
        Me.cmdNichtZahlen.Name = "cmdNichtZahlen"
        Me.cmdNichtZahlen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNichtZahlen.Size = New System.Drawing.Size(129, 25)
        Me.cmdNichtZahlen.TabIndex = 1
        Me.cmdNichtZahlen.Text = "nicht bezahlt"
        Me.cmdNichtZahlen.UseVisualStyleBackColor = False
        '
        'cmdZahlen
        '
        Me.cmdZahlen.BackColor = System.Drawing.SystemColors.Control
        Me.cmdZahlen.CausesValidation = False
        Me.cmdZahlen.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdZahlen.ForeColor = System.Drawing.Color.Black
        Me.cmdZahlen.Location = New System.Drawing.Point(148, 37)
        Me.cmdZahlen.Name = "cmdZahlen"
        Me.cmdZahlen.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdZahlen.Size = New System.Drawing.Size(129, 25)
        Me.cmdZahlen.TabIndex = 0
        Me.cmdZahlen.Text = "bezahlt"
        Me.cmdZahlen.UseVisualStyleBackColor = False
        '
        'lbbTitel
        '
        Me.lbbTitel.BackColor = System.Drawing.Color.Transparent
        Me.lbbTitel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbTitel.ForeColor = System.Drawing.Color.Black
        Me.lbbTitel.Location = New System.Drawing.Point(12, 9)
        Me.lbbTitel.Name = "lbbTitel"
        Me.lbbTitel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbTitel.Size = New System.Drawing.Size(169, 18)
        Me.lbbTitel.TabIndex = 6
        Me.lbbTitel.Text = "Zu bezahlender Betrag"
        '
        'fMbnZahlen
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(297, 82)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtSaldo)
        Me.Controls.Add(Me.cmdNichtZahlen)
        Me.Controls.Add(Me.cmdZahlen)
        Me.Controls.Add(Me.lbbTitel)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fMbnZahlen"
        Me.Text = "fMbnZahlen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents txtSaldo As TextBox
    Public WithEvents cmdNichtZahlen As Button
    Public WithEvents cmdZahlen As Button
    Public WithEvents lbbTitel As Label
End Class
