<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMbnAkGebSp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnAkGebSp))
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.cmdExImp = New System.Windows.Forms.Button()
        Me.txtDateiName = New System.Windows.Forms.TextBox()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.lblInfo2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdRet
        '
        Me.cmdRet.BackColor = System.Drawing.Color.Silver
        Me.cmdRet.CausesValidation = False
        Me.cmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRet.ForeColor = System.Drawing.Color.Black
        Me.cmdRet.Location = New System.Drawing.Point(476, 100)
        Me.cmdRet.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(146, 37)
        Me.cmdRet.TabIndex = 2
        Me.cmdRet.Text = "Abbrechen"
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'cmdExImp
        '
        Me.cmdExImp.BackColor = System.Drawing.Color.Silver
        Me.cmdExImp.CausesValidation = False
        Me.cmdExImp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExImp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExImp.ForeColor = System.Drawing.Color.Black
        Me.cmdExImp.Location = New System.Drawing.Point(20, 100)
        Me.cmdExImp.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdExImp.Name = "cmdExImp"
        Me.cmdExImp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExImp.Size = New System.Drawing.Size(146, 37)
        Me.cmdExImp.TabIndex = 1
        Me.cmdExImp.Text = "Importieren"
        Me.cmdExImp.UseVisualStyleBackColor = False
        '
        'txtDateiName
        '
        Me.txtDateiName.AcceptsReturn = True
        Me.txtDateiName.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.txtDateiName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDateiName.CausesValidation = False
        Me.txtDateiName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDateiName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDateiName.ForeColor = System.Drawing.Color.Black
        Me.txtDateiName.Location = New System.Drawing.Point(20, 66)
        Me.txtDateiName.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDateiName.MaxLength = 0
        Me.txtDateiName.Name = "txtDateiName"
        Me.txtDateiName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDateiName.Size = New System.Drawing.Size(602, 22)
        Me.txtDateiName.TabIndex = 0
        Me.txtDateiName.Text = "Dateiname"
        '
        'lblInfo
        '
        Me.lblInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblInfo.CausesValidation = False
        Me.lblInfo.Location = New System.Drawing.Point(20, 9)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.lblInfo.Size = New System.Drawing.Size(414, 53)
        Me.lblInfo.TabIndex = 3
        Me.lblInfo.Text = "Was zu tun ist" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "2-zeilig"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInfo2
        '
        Me.lblInfo2.BackColor = System.Drawing.Color.Transparent
        Me.lblInfo2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblInfo2.CausesValidation = False
        Me.lblInfo2.ForeColor = System.Drawing.Color.DarkGreen
        Me.lblInfo2.Location = New System.Drawing.Point(182, 100)
        Me.lblInfo2.Name = "lblInfo2"
        Me.lblInfo2.Padding = New System.Windows.Forms.Padding(3)
        Me.lblInfo2.Size = New System.Drawing.Size(270, 53)
        Me.lblInfo2.TabIndex = 4
        Me.lblInfo2.Text = "Die Änderungen werden erst nach" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " einem Neustart von M" &
    "ikroBibN wirksam!"
        Me.lblInfo2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fMbnAkGebSp
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(635, 170)
        Me.Controls.Add(Me.lblInfo2)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.txtDateiName)
        Me.Controls.Add(Me.cmdExImp)
        Me.Controls.Add(Me.cmdRet)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "fMbnAkGebSp"
        Me.Text = "Aktionsgebühren Ex- und Importieren"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents cmdRet As Button
    Public WithEvents cmdExImp As Button
    Public WithEvents txtDateiName As TextBox
    Friend WithEvents lblInfo As Label
    Friend WithEvents lblInfo2 As Label
End Class
