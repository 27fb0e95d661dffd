<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMbnJahrEnd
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnJahrEnd))
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.cmdEntlHeuer0 = New System.Windows.Forms.Button()
        Me.cmdJM = New System.Windows.Forms.Button()
        Me.frmAlteBenutzer = New System.Windows.Forms.GroupBox()
        Me.lbbNichtsEJ = New System.Windows.Forms.Label()
        Me.cmd1JahresLeser = New System.Windows.Forms.Button()
        Me.txtLeserJahr = New System.Windows.Forms.TextBox()
        Me.lbbSeitJ = New System.Windows.Forms.Label()
        Me.txtVorJahr = New System.Windows.Forms.TextBox()
        Me.cmdStatKill = New System.Windows.Forms.Button()
        Me.lbbStat2S = New System.Windows.Forms.Label()
        Me.lbbStat1S = New System.Windows.Forms.Label()
        Me.frmAlteBenutzer.SuspendLayout()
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
        Me.cmdRet.Location = New System.Drawing.Point(498, 216)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(89, 29)
        Me.cmdRet.TabIndex = 13
        Me.cmdRet.Text = "zurück"
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'cmdEntlHeuer0
        '
        Me.cmdEntlHeuer0.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.cmdEntlHeuer0.CausesValidation = False
        Me.cmdEntlHeuer0.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEntlHeuer0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEntlHeuer0.ForeColor = System.Drawing.Color.Black
        Me.cmdEntlHeuer0.Location = New System.Drawing.Point(12, 88)
        Me.cmdEntlHeuer0.Name = "cmdEntlHeuer0"
        Me.cmdEntlHeuer0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEntlHeuer0.Size = New System.Drawing.Size(575, 29)
        Me.cmdEntlHeuer0.TabIndex = 9
        Me.cmdEntlHeuer0.Text = "'Entlehnungen heuer' in den Medien- und Benutzerdaten auf 0 stellen"
        Me.cmdEntlHeuer0.UseVisualStyleBackColor = False
        '
        'cmdJM
        '
        Me.cmdJM.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.cmdJM.CausesValidation = False
        Me.cmdJM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdJM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdJM.ForeColor = System.Drawing.Color.Black
        Me.cmdJM.Location = New System.Drawing.Point(12, 12)
        Me.cmdJM.Name = "cmdJM"
        Me.cmdJM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdJM.Size = New System.Drawing.Size(317, 29)
        Me.cmdJM.TabIndex = 7
        Me.cmdJM.Text = "Statistik für die Jahresmeldung erstellen"
        Me.cmdJM.UseVisualStyleBackColor = False
        '
        'frmAlteBenutzer
        '
        Me.frmAlteBenutzer.CausesValidation = False
        Me.frmAlteBenutzer.Controls.Add(Me.lbbNichtsEJ)
        Me.frmAlteBenutzer.Controls.Add(Me.cmd1JahresLeser)
        Me.frmAlteBenutzer.Controls.Add(Me.txtLeserJahr)
        Me.frmAlteBenutzer.Controls.Add(Me.lbbSeitJ)
        Me.frmAlteBenutzer.ForeColor = System.Drawing.Color.Black
        Me.frmAlteBenutzer.Location = New System.Drawing.Point(12, 132)
        Me.frmAlteBenutzer.Name = "frmAlteBenutzer"
        Me.frmAlteBenutzer.Size = New System.Drawing.Size(575, 67)
        Me.frmAlteBenutzer.TabIndex = 14
        Me.frmAlteBenutzer.TabStop = False
        Me.frmAlteBenutzer.Text = " Inaktive Benutzer löschen "
        '
        'lbbNichtsEJ
        '
        Me.lbbNichtsEJ.AutoSize = True
        Me.lbbNichtsEJ.BackColor = System.Drawing.Color.Transparent
        Me.lbbNichtsEJ.CausesValidation = False
        Me.lbbNichtsEJ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbNichtsEJ.ForeColor = System.Drawing.Color.Black
        Me.lbbNichtsEJ.Location = New System.Drawing.Point(256, 30)
        Me.lbbNichtsEJ.Name = "lbbNichtsEJ"
        Me.lbbNichtsEJ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbNichtsEJ.Size = New System.Drawing.Size(163, 15)
        Me.lbbNichtsEJ.TabIndex = 460
        Me.lbbNichtsEJ.Text = "nichts meher entlehnt haben"
        Me.lbbNichtsEJ.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmd1JahresLeser
        '
        Me.cmd1JahresLeser.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.cmd1JahresLeser.CausesValidation = False
        Me.cmd1JahresLeser.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmd1JahresLeser.ForeColor = System.Drawing.Color.Black
        Me.cmd1JahresLeser.Location = New System.Drawing.Point(450, 25)
        Me.cmd1JahresLeser.Name = "cmd1JahresLeser"
        Me.cmd1JahresLeser.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmd1JahresLeser.Size = New System.Drawing.Size(104, 29)
        Me.cmd1JahresLeser.TabIndex = 458
        Me.cmd1JahresLeser.Text = "löschen"
        Me.cmd1JahresLeser.UseVisualStyleBackColor = False
        '
        'txtLeserJahr
        '
        Me.txtLeserJahr.AcceptsReturn = True
        Me.txtLeserJahr.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.txtLeserJahr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtLeserJahr.CausesValidation = False
        Me.txtLeserJahr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLeserJahr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLeserJahr.ForeColor = System.Drawing.Color.Black
        Me.txtLeserJahr.Location = New System.Drawing.Point(194, 27)
        Me.txtLeserJahr.MaxLength = 0
        Me.txtLeserJahr.Name = "txtLeserJahr"
        Me.txtLeserJahr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLeserJahr.Size = New System.Drawing.Size(57, 21)
        Me.txtLeserJahr.TabIndex = 457
        Me.txtLeserJahr.Text = "2000"
        Me.txtLeserJahr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbSeitJ
        '
        Me.lbbSeitJ.AutoSize = True
        Me.lbbSeitJ.BackColor = System.Drawing.Color.Transparent
        Me.lbbSeitJ.CausesValidation = False
        Me.lbbSeitJ.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbSeitJ.ForeColor = System.Drawing.Color.Black
        Me.lbbSeitJ.Location = New System.Drawing.Point(11, 30)
        Me.lbbSeitJ.Name = "lbbSeitJ"
        Me.lbbSeitJ.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbSeitJ.Size = New System.Drawing.Size(153, 15)
        Me.lbbSeitJ.TabIndex = 459
        Me.lbbSeitJ.Text = "Benutzer die seit dem Jahr"
        Me.lbbSeitJ.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        Me.txtVorJahr.Location = New System.Drawing.Point(165, 55)
        Me.txtVorJahr.MaxLength = 0
        Me.txtVorJahr.Name = "txtVorJahr"
        Me.txtVorJahr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVorJahr.Size = New System.Drawing.Size(57, 21)
        Me.txtVorJahr.TabIndex = 455
        Me.txtVorJahr.Text = "2000"
        Me.txtVorJahr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdStatKill
        '
        Me.cmdStatKill.BackColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.cmdStatKill.CausesValidation = False
        Me.cmdStatKill.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStatKill.ForeColor = System.Drawing.Color.Black
        Me.cmdStatKill.Location = New System.Drawing.Point(365, 53)
        Me.cmdStatKill.Name = "cmdStatKill"
        Me.cmdStatKill.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStatKill.Size = New System.Drawing.Size(222, 29)
        Me.cmdStatKill.TabIndex = 456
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
        Me.lbbStat2S.Location = New System.Drawing.Point(223, 58)
        Me.lbbStat2S.Name = "lbbStat2S"
        Me.lbbStat2S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbStat2S.Size = New System.Drawing.Size(115, 15)
        Me.lbbStat2S.TabIndex = 458
        Me.lbbStat2S.Text = "und die Jahre davor"
        Me.lbbStat2S.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbbStat1S
        '
        Me.lbbStat1S.AutoSize = True
        Me.lbbStat1S.BackColor = System.Drawing.Color.Transparent
        Me.lbbStat1S.CausesValidation = False
        Me.lbbStat1S.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbStat1S.ForeColor = System.Drawing.Color.Black
        Me.lbbStat1S.Location = New System.Drawing.Point(20, 58)
        Me.lbbStat1S.Name = "lbbStat1S"
        Me.lbbStat1S.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbStat1S.Size = New System.Drawing.Size(116, 15)
        Me.lbbStat1S.TabIndex = 457
        Me.lbbStat1S.Text = "Statistik für das Jahr"
        Me.lbbStat1S.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'fMbnJahrEnd
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.CancelButton = Me.cmdRet
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(616, 260)
        Me.ControlBox = False
        Me.Controls.Add(Me.txtVorJahr)
        Me.Controls.Add(Me.cmdStatKill)
        Me.Controls.Add(Me.lbbStat2S)
        Me.Controls.Add(Me.lbbStat1S)
        Me.Controls.Add(Me.frmAlteBenutzer)
        Me.Controls.Add(Me.cmdRet)
        Me.Controls.Add(Me.cmdEntlHeuer0)
        Me.Controls.Add(Me.cmdJM)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fMbnJahrEnd"
        Me.Text = "Jahresabschluss"
        Me.frmAlteBenutzer.ResumeLayout(False)
        Me.frmAlteBenutzer.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents cmdRet As Button
    Public WithEvents cmdEntlHeuer0 As Button
    Public WithEvents cmdJM As Button
    Friend WithEvents frmAlteBenutzer As GroupBox
    Public WithEvents lbbNichtsEJ As Label
    Public WithEvents cmd1JahresLeser As Button
    Public WithEvents txtLeserJahr As TextBox
    Public WithEvents lbbSeitJ As Label
    Public WithEvents txtVorJahr As TextBox
    Public WithEvents cmdStatKill As Button
    Public WithEvents lbbStat2S As Label
    Public WithEvents lbbStat1S As Label
End Class
