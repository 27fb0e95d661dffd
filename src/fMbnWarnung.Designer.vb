<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMbnWarnung
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnWarnung))
        Me.pnlWarn = New System.Windows.Forms.Panel()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.lblWarn = New System.Windows.Forms.Label()
        Me.pnlWarn.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlWarn
        '
        Me.pnlWarn.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.pnlWarn.CausesValidation = False
        Me.pnlWarn.Controls.Add(Me.cmdEnd)
        Me.pnlWarn.Controls.Add(Me.lblWarn)
        Me.pnlWarn.Location = New System.Drawing.Point(11, 11)
        Me.pnlWarn.Name = "pnlWarn"
        Me.pnlWarn.Size = New System.Drawing.Size(381, 144)
        Me.pnlWarn.TabIndex = 2
        '
        'cmdEnd
        '
        Me.cmdEnd.BackColor = System.Drawing.Color.Silver
        Me.cmdEnd.CausesValidation = False
        Me.cmdEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEnd.Location = New System.Drawing.Point(139, 103)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.Size = New System.Drawing.Size(102, 32)
        Me.cmdEnd.TabIndex = 0
        Me.cmdEnd.Text = "OK"
        Me.cmdEnd.UseVisualStyleBackColor = False
        '
        'lblWarn
        '
        Me.lblWarn.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWarn.CausesValidation = False
        Me.lblWarn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarn.Location = New System.Drawing.Point(11, 10)
        Me.lblWarn.Name = "lblWarn"
        Me.lblWarn.Size = New System.Drawing.Size(359, 84)
        Me.lblWarn.TabIndex = 1
        Me.lblWarn.Text = "Warnmeldung"
        Me.lblWarn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fMbnWarnung
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Red
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(403, 167)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlWarn)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fMbnWarnung"
        Me.Text = "Die Eingabe wurde nicht angenommen"
        Me.pnlWarn.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlWarn As System.Windows.Forms.Panel
    Friend WithEvents lblWarn As System.Windows.Forms.Label
    Friend WithEvents cmdEnd As System.Windows.Forms.Button
End Class
