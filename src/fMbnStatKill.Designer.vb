<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMbnStatKill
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnStatKill))
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.txtVorJahr = New System.Windows.Forms.TextBox()
        Me.cmdStatKill = New System.Windows.Forms.Button()
        Me.lbbStat2S = New System.Windows.Forms.Label()
        Me.lbbStat1S = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdRet
        '
        Me.cmdRet.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.cmdRet.CausesValidation = False
        Me.cmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRet.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRet.ForeColor = System.Drawing.Color.Black
        Me.cmdRet.Location = New System.Drawing.Point(199, 48)
        Me.cmdRet.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(77, 24)
        Me.cmdRet.TabIndex = 14
        Me.cmdRet.Text = "zurück"
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'txtVorJahr
        '
        Me.txtVorJahr.AcceptsReturn = True
        Me.txtVorJahr.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.txtVorJahr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVorJahr.CausesValidation = False
        Me.txtVorJahr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVorJahr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVorJahr.ForeColor = System.Drawing.Color.Black
        Me.txtVorJahr.Location = New System.Drawing.Point(124, 21)
        Me.txtVorJahr.Margin = New System.Windows.Forms.Padding(2)
        Me.txtVorJahr.MaxLength = 0
        Me.txtVorJahr.Name = "txtVorJahr"
        Me.txtVorJahr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVorJahr.Size = New System.Drawing.Size(43, 21)
        Me.txtVorJahr.TabIndex = 459
        Me.txtVorJahr.Text = "2000"
        Me.txtVorJahr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdStatKill
        '
        Me.cmdStatKill.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.cmdStatKill.CausesValidation = False
        Me.cmdStatKill.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStatKill.ForeColor = System.Drawing.Color.Black
        Me.cmdStatKill.Location = New System.Drawing.Point(12, 48)
        Me.cmdStatKill.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdStatKill.Name = "cmdStatKill"
        Me.cmdStatKill.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStatKill.Size = New System.Drawing.Size(77, 24)
        Me.cmdStatKill.TabIndex = 460
        Me.cmdStatKill.Text = "löschen"
        Me.cmdStatKill.UseVisualStyleBackColor = False
        '
        'lbbStat2S
        '
        Me.lbbStat2S.AutoSize = True
        Me.lbbStat2S.BackColor = System.Drawing.Color.Transparent
        Me.lbbStat2S.CausesValidation = False
        Me.lbbStat2S.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbStat2S.ForeColor = System.Drawing.Color.Black
        Me.lbbStat2S.Location = New System.Drawing.Point(175, 24)
        Me.lbbStat2S.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbbStat2S.Name = "lbbStat2S"
        Me.lbbStat2S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbStat2S.Size = New System.Drawing.Size(101, 13)
        Me.lbbStat2S.TabIndex = 462
        Me.lbbStat2S.Text = "und die Jahre davor"
        Me.lbbStat2S.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbbStat1S
        '
        Me.lbbStat1S.BackColor = System.Drawing.Color.Transparent
        Me.lbbStat1S.CausesValidation = False
        Me.lbbStat1S.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbStat1S.ForeColor = System.Drawing.Color.Black
        Me.lbbStat1S.Location = New System.Drawing.Point(9, 24)
        Me.lbbStat1S.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbbStat1S.Name = "lbbStat1S"
        Me.lbbStat1S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbStat1S.Size = New System.Drawing.Size(107, 14)
        Me.lbbStat1S.TabIndex = 461
        Me.lbbStat1S.Text = "Statistik für das Jahr"
        Me.lbbStat1S.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'fMbnStatKill
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(304, 93)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtVorJahr)
        Me.Controls.Add(Me.cmdStatKill)
        Me.Controls.Add(Me.lbbStat2S)
        Me.Controls.Add(Me.lbbStat1S)
        Me.Controls.Add(Me.cmdRet)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "fMbnStatKill"
        Me.Text = "Alte Statistikdaten löschen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents cmdRet As System.Windows.Forms.Button
    Public WithEvents txtVorJahr As System.Windows.Forms.TextBox
    Public WithEvents cmdStatKill As System.Windows.Forms.Button
    Public WithEvents lbbStat2S As System.Windows.Forms.Label
    Public WithEvents lbbStat1S As System.Windows.Forms.Label
End Class
