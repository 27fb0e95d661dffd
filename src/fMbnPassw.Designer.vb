<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMbnPassw
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnPassw))
        Me.pnlPW = New System.Windows.Forms.Panel()
        Me.cmdEnd = New System.Windows.Forms.Button()
        Me.chkPW = New System.Windows.Forms.CheckBox()
        Me.lbbInfo = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.txtPW2 = New System.Windows.Forms.TextBox()
        Me.lbbPW2 = New System.Windows.Forms.Label()
        Me.txtPW1 = New System.Windows.Forms.TextBox()
        Me.lbbPW1 = New System.Windows.Forms.Label()
        Me.pnlPW.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlPW
        '
        Me.pnlPW.BackColor = System.Drawing.SystemColors.Control
        Me.pnlPW.CausesValidation = False
        Me.pnlPW.Controls.Add(Me.cmdEnd)
        Me.pnlPW.Controls.Add(Me.chkPW)
        Me.pnlPW.Controls.Add(Me.lbbInfo)
        Me.pnlPW.Controls.Add(Me.cmdOK)
        Me.pnlPW.Controls.Add(Me.txtPW2)
        Me.pnlPW.Controls.Add(Me.lbbPW2)
        Me.pnlPW.Controls.Add(Me.txtPW1)
        Me.pnlPW.Controls.Add(Me.lbbPW1)
        Me.pnlPW.Location = New System.Drawing.Point(9, 10)
        Me.pnlPW.Margin = New System.Windows.Forms.Padding(2)
        Me.pnlPW.Name = "pnlPW"
        Me.pnlPW.Size = New System.Drawing.Size(435, 160)
        Me.pnlPW.TabIndex = 761
        '
        'cmdEnd
        '
        Me.cmdEnd.BackColor = System.Drawing.Color.Silver
        Me.cmdEnd.CausesValidation = False
        Me.cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEnd.ForeColor = System.Drawing.Color.Black
        Me.cmdEnd.Location = New System.Drawing.Point(321, 97)
        Me.cmdEnd.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdEnd.Name = "cmdEnd"
        Me.cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEnd.Size = New System.Drawing.Size(85, 27)
        Me.cmdEnd.TabIndex = 768
        Me.cmdEnd.Text = "Abbrechen"
        Me.cmdEnd.UseVisualStyleBackColor = False
        '
        'chkPW
        '
        Me.chkPW.AutoSize = True
        Me.chkPW.BackColor = System.Drawing.Color.Transparent
        Me.chkPW.CausesValidation = False
        Me.chkPW.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkPW.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPW.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkPW.ForeColor = System.Drawing.Color.Black
        Me.chkPW.Location = New System.Drawing.Point(19, 68)
        Me.chkPW.Margin = New System.Windows.Forms.Padding(2)
        Me.chkPW.Name = "chkPW"
        Me.chkPW.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.chkPW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPW.Size = New System.Drawing.Size(12, 13)
        Me.chkPW.TabIndex = 767
        Me.chkPW.UseVisualStyleBackColor = False
        Me.chkPW.Visible = False
        '
        'lbbInfo
        '
        Me.lbbInfo.AutoSize = True
        Me.lbbInfo.BackColor = System.Drawing.SystemColors.Control
        Me.lbbInfo.CausesValidation = False
        Me.lbbInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbInfo.ForeColor = System.Drawing.Color.Black
        Me.lbbInfo.Location = New System.Drawing.Point(16, 23)
        Me.lbbInfo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbbInfo.Name = "lbbInfo"
        Me.lbbInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbInfo.Size = New System.Drawing.Size(405, 17)
        Me.lbbInfo.TabIndex = 766
        Me.lbbInfo.Text = "Um das Passwort zu löschen, lassen Sie die Eingabefelder leer"
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.Color.Silver
        Me.cmdOK.CausesValidation = False
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.Color.Black
        Me.cmdOK.Location = New System.Drawing.Point(321, 61)
        Me.cmdOK.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(85, 27)
        Me.cmdOK.TabIndex = 765
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'txtPW2
        '
        Me.txtPW2.AcceptsReturn = True
        Me.txtPW2.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtPW2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPW2.CausesValidation = False
        Me.txtPW2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPW2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPW2.ForeColor = System.Drawing.Color.Black
        Me.txtPW2.Location = New System.Drawing.Point(160, 99)
        Me.txtPW2.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPW2.MaxLength = 0
        Me.txtPW2.Name = "txtPW2"
        Me.txtPW2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPW2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPW2.Size = New System.Drawing.Size(144, 23)
        Me.txtPW2.TabIndex = 763
        '
        'lbbPW2
        '
        Me.lbbPW2.AutoSize = True
        Me.lbbPW2.BackColor = System.Drawing.SystemColors.Control
        Me.lbbPW2.CausesValidation = False
        Me.lbbPW2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbPW2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbPW2.ForeColor = System.Drawing.Color.Black
        Me.lbbPW2.Location = New System.Drawing.Point(16, 102)
        Me.lbbPW2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbbPW2.Name = "lbbPW2"
        Me.lbbPW2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbPW2.Size = New System.Drawing.Size(145, 17)
        Me.lbbPW2.TabIndex = 764
        Me.lbbPW2.Text = "Passwort wiederholen"
        '
        'txtPW1
        '
        Me.txtPW1.AcceptsReturn = True
        Me.txtPW1.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.txtPW1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPW1.CausesValidation = False
        Me.txtPW1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPW1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPW1.ForeColor = System.Drawing.Color.Black
        Me.txtPW1.Location = New System.Drawing.Point(160, 63)
        Me.txtPW1.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPW1.MaxLength = 0
        Me.txtPW1.Name = "txtPW1"
        Me.txtPW1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPW1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPW1.Size = New System.Drawing.Size(144, 23)
        Me.txtPW1.TabIndex = 761
        '
        'lbbPW1
        '
        Me.lbbPW1.AutoSize = True
        Me.lbbPW1.BackColor = System.Drawing.SystemColors.Control
        Me.lbbPW1.CausesValidation = False
        Me.lbbPW1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbPW1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbPW1.ForeColor = System.Drawing.Color.Black
        Me.lbbPW1.Location = New System.Drawing.Point(46, 66)
        Me.lbbPW1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbbPW1.Name = "lbbPW1"
        Me.lbbPW1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbPW1.Size = New System.Drawing.Size(110, 17)
        Me.lbbPW1.TabIndex = 762
        Me.lbbPW1.Text = "Neues Passwort"
        '
        'fMbnPassw
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Yellow
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(457, 180)
        Me.Controls.Add(Me.pnlPW)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "fMbnPassw"
        Me.Text = "Neues Passwort"
        Me.pnlPW.ResumeLayout(False)
        Me.pnlPW.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlPW As System.Windows.Forms.Panel
    Public WithEvents chkPW As System.Windows.Forms.CheckBox
    Public WithEvents lbbInfo As System.Windows.Forms.Label
    Public WithEvents cmdOK As System.Windows.Forms.Button
    Public WithEvents txtPW2 As System.Windows.Forms.TextBox
    Public WithEvents lbbPW2 As System.Windows.Forms.Label
    Public WithEvents txtPW1 As System.Windows.Forms.TextBox
    Public WithEvents lbbPW1 As System.Windows.Forms.Label
    Public WithEvents cmdEnd As System.Windows.Forms.Button
End Class
