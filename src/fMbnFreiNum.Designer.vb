<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class fMbnFreiNum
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnFreiNum))
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.cmdDruck = New System.Windows.Forms.Button()
        Me.lstNr = New System.Windows.Forms.ListBox()
        Me.lblSeiten = New System.Windows.Forms.Label()
        Me.lbbSeiten = New System.Windows.Forms.Label()
        Me.lblAnz = New System.Windows.Forms.Label()
        Me.lbbAnz = New System.Windows.Forms.Label()
        Me.lbbInfo = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cmdRet
        '
        Me.cmdRet.BackColor = System.Drawing.Color.Silver
        Me.cmdRet.CausesValidation = False
        Me.cmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRet.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdRet.ForeColor = System.Drawing.Color.Black
        Me.cmdRet.Location = New System.Drawing.Point(549, 24)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(65, 25)
        Me.cmdRet.TabIndex = 0
        Me.cmdRet.Text = "Zurück"
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'cmdDruck
        '
        Me.cmdDruck.BackColor = System.Drawing.Color.Silver
        Me.cmdDruck.CausesValidation = False
        Me.cmdDruck.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDruck.ForeColor = System.Drawing.Color.Black
        Me.cmdDruck.Location = New System.Drawing.Point(549, 56)
        Me.cmdDruck.Name = "cmdDruck"
        Me.cmdDruck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDruck.Size = New System.Drawing.Size(65, 25)
        Me.cmdDruck.TabIndex = 1
        Me.cmdDruck.Text = "Drucken"
        Me.cmdDruck.UseVisualStyleBackColor = False
        '
        'lstNr
        '
        Me.lstNr.BackColor = System.Drawing.Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lstNr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstNr.CausesValidation = False
        Me.lstNr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstNr.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstNr.ForeColor = System.Drawing.Color.Black
        Me.lstNr.ItemHeight = 15
        Me.lstNr.Location = New System.Drawing.Point(12, 12)
        Me.lstNr.Name = "lstNr"
        Me.lstNr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstNr.Size = New System.Drawing.Size(517, 527)
        Me.lstNr.TabIndex = 2
        '
        'lblSeiten
        '
        Me.lblSeiten.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSeiten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSeiten.CausesValidation = False
        Me.lblSeiten.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSeiten.ForeColor = System.Drawing.Color.Black
        Me.lblSeiten.Location = New System.Drawing.Point(549, 158)
        Me.lblSeiten.Name = "lblSeiten"
        Me.lblSeiten.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSeiten.Size = New System.Drawing.Size(65, 17)
        Me.lblSeiten.TabIndex = 4
        Me.lblSeiten.Text = "444"
        Me.lblSeiten.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbbSeiten
        '
        Me.lbbSeiten.BackColor = System.Drawing.Color.Transparent
        Me.lbbSeiten.CausesValidation = False
        Me.lbbSeiten.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbSeiten.ForeColor = System.Drawing.Color.Black
        Me.lbbSeiten.Location = New System.Drawing.Point(549, 142)
        Me.lbbSeiten.Name = "lbbSeiten"
        Me.lbbSeiten.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbSeiten.Size = New System.Drawing.Size(65, 13)
        Me.lbbSeiten.TabIndex = 6
        Me.lbbSeiten.Text = "Seiten"
        Me.lbbSeiten.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblAnz
        '
        Me.lblAnz.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAnz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAnz.CausesValidation = False
        Me.lblAnz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAnz.ForeColor = System.Drawing.Color.Black
        Me.lblAnz.Location = New System.Drawing.Point(549, 111)
        Me.lblAnz.Name = "lblAnz"
        Me.lblAnz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAnz.Size = New System.Drawing.Size(65, 17)
        Me.lblAnz.TabIndex = 3
        Me.lblAnz.Text = "444"
        Me.lblAnz.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbbAnz
        '
        Me.lbbAnz.BackColor = System.Drawing.Color.Transparent
        Me.lbbAnz.CausesValidation = False
        Me.lbbAnz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAnz.ForeColor = System.Drawing.Color.Black
        Me.lbbAnz.Location = New System.Drawing.Point(549, 95)
        Me.lbbAnz.Name = "lbbAnz"
        Me.lbbAnz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAnz.Size = New System.Drawing.Size(65, 13)
        Me.lbbAnz.TabIndex = 5
        Me.lbbAnz.Text = "Anzahl"
        Me.lbbAnz.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbbInfo
        '
        Me.lbbInfo.BackColor = System.Drawing.Color.Transparent
        Me.lbbInfo.CausesValidation = False
        Me.lbbInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbInfo.ForeColor = System.Drawing.Color.Blue
        Me.lbbInfo.Location = New System.Drawing.Point(546, 185)
        Me.lbbInfo.Name = "lbbInfo"
        Me.lbbInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbInfo.Size = New System.Drawing.Size(92, 50)
        Me.lbbInfo.TabIndex = 7
        Me.lbbInfo.Text = "Es werden höchstens 3 Seiten  gedruckt !"
        '
        'fMbnFreiNum
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.CancelButton = Me.cmdRet
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(647, 554)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmdRet)
        Me.Controls.Add(Me.cmdDruck)
        Me.Controls.Add(Me.lstNr)
        Me.Controls.Add(Me.lblSeiten)
        Me.Controls.Add(Me.lbbSeiten)
        Me.Controls.Add(Me.lblAnz)
        Me.Controls.Add(Me.lbbAnz)
        Me.Controls.Add(Me.lbbInfo)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fMbnFreiNum"
        Me.Text = "Freie Nummern"
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents cmdRet As Button
    Public WithEvents cmdDruck As Button
    Public WithEvents lstNr As ListBox
    Public WithEvents lblSeiten As Label
    Public WithEvents lbbSeiten As Label
    Public WithEvents lblAnz As Label
    Public WithEvents lbbAnz As Label
    Public WithEvents lbbInfo As Label
End Class
