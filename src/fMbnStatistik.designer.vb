<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMbnStatistik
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnStatistik))
        Me.lstStat = New System.Windows.Forms.ListBox()
        Me.cmdDruck = New System.Windows.Forms.Button()
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.lblDat = New System.Windows.Forms.Label()
        Me.lblStat = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lstStat
        '
        Me.lstStat.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstStat.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lstStat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstStat.CausesValidation = False
        Me.lstStat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstStat.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstStat.ForeColor = System.Drawing.Color.Black
        Me.lstStat.ItemHeight = 15
        Me.lstStat.Location = New System.Drawing.Point(12, 82)
        Me.lstStat.Name = "lstStat"
        Me.lstStat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstStat.Size = New System.Drawing.Size(492, 377)
        Me.lstStat.TabIndex = 7
        '
        'cmdDruck
        '
        Me.cmdDruck.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDruck.BackColor = System.Drawing.Color.Silver
        Me.cmdDruck.CausesValidation = False
        Me.cmdDruck.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDruck.ForeColor = System.Drawing.Color.Black
        Me.cmdDruck.Location = New System.Drawing.Point(440, 7)
        Me.cmdDruck.Name = "cmdDruck"
        Me.cmdDruck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDruck.Size = New System.Drawing.Size(64, 25)
        Me.cmdDruck.TabIndex = 6
        Me.cmdDruck.Text = "Drucken"
        Me.cmdDruck.UseVisualStyleBackColor = False
        '
        'cmdRet
        '
        Me.cmdRet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdRet.BackColor = System.Drawing.Color.Silver
        Me.cmdRet.CausesValidation = False
        Me.cmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRet.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdRet.ForeColor = System.Drawing.Color.Black
        Me.cmdRet.Location = New System.Drawing.Point(440, 38)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(64, 25)
        Me.cmdRet.TabIndex = 5
        Me.cmdRet.Text = "Zurück"
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'lblDat
        '
        Me.lblDat.BackColor = System.Drawing.Color.Transparent
        Me.lblDat.CausesValidation = False
        Me.lblDat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDat.ForeColor = System.Drawing.Color.Black
        Me.lblDat.Location = New System.Drawing.Point(9, 37)
        Me.lblDat.Name = "lblDat"
        Me.lblDat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDat.Size = New System.Drawing.Size(409, 25)
        Me.lblDat.TabIndex = 9
        Me.lblDat.Text = "für die Zeit von... bis..."
        Me.lblDat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStat
        '
        Me.lblStat.BackColor = System.Drawing.Color.Transparent
        Me.lblStat.CausesValidation = False
        Me.lblStat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStat.ForeColor = System.Drawing.Color.Black
        Me.lblStat.Location = New System.Drawing.Point(12, 12)
        Me.lblStat.Name = "lblStat"
        Me.lblStat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStat.Size = New System.Drawing.Size(406, 25)
        Me.lblStat.TabIndex = 8
        Me.lblStat.Text = "Entlehnstatistik für irgendetwas"
        Me.lblStat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'fMbnStatistik
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.CancelButton = Me.cmdRet
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(518, 492)
        Me.ControlBox = False
        Me.Controls.Add(Me.lstStat)
        Me.Controls.Add(Me.cmdDruck)
        Me.Controls.Add(Me.cmdRet)
        Me.Controls.Add(Me.lblStat)
        Me.Controls.Add(Me.lblDat)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fMbnStatistik"
        Me.Text = "Statistik"
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents lstStat As System.Windows.Forms.ListBox
    Public WithEvents cmdDruck As System.Windows.Forms.Button
    Public WithEvents cmdRet As System.Windows.Forms.Button
    Public WithEvents lblDat As System.Windows.Forms.Label
    Public WithEvents lblStat As System.Windows.Forms.Label
End Class
