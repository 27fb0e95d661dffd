<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMbnExport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnExport))
        Me.lstExport = New System.Windows.Forms.ListBox()
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.frmFormat = New System.Windows.Forms.GroupBox()
        Me.txtWabu = New System.Windows.Forms.TextBox()
        Me.lbbWabu = New System.Windows.Forms.Label()
        Me.cmdExport = New System.Windows.Forms.Button()
        Me.rbtMAB = New System.Windows.Forms.RadioButton()
        Me.rbtStrPkt = New System.Windows.Forms.RadioButton()
        Me.rbtTab = New System.Windows.Forms.RadioButton()
        Me.cmdDruck = New System.Windows.Forms.Button()
        Me.lbbExpFilter = New System.Windows.Forms.Label()
        Me.lblExpFilter = New System.Windows.Forms.Label()
        Me.lbbAnz = New System.Windows.Forms.Label()
        Me.lblAnz = New System.Windows.Forms.Label()
        Me.frmFormat.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstExport
        '
        Me.lstExport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstExport.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lstExport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstExport.CausesValidation = False
        Me.lstExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstExport.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstExport.ForeColor = System.Drawing.Color.Black
        Me.lstExport.ItemHeight = 15
        Me.lstExport.Location = New System.Drawing.Point(255, 16)
        Me.lstExport.Name = "lstExport"
        Me.lstExport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstExport.Size = New System.Drawing.Size(248, 317)
        Me.lstExport.TabIndex = 21
        '
        'cmdRet
        '
        Me.cmdRet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdRet.BackColor = System.Drawing.Color.Silver
        Me.cmdRet.CausesValidation = False
        Me.cmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRet.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRet.ForeColor = System.Drawing.Color.Black
        Me.cmdRet.Location = New System.Drawing.Point(12, 301)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(98, 32)
        Me.cmdRet.TabIndex = 11
        Me.cmdRet.Text = "Zurück"
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'frmFormat
        '
        Me.frmFormat.CausesValidation = False
        Me.frmFormat.Controls.Add(Me.txtWabu)
        Me.frmFormat.Controls.Add(Me.lbbWabu)
        Me.frmFormat.Controls.Add(Me.cmdExport)
        Me.frmFormat.Controls.Add(Me.rbtMAB)
        Me.frmFormat.Controls.Add(Me.rbtStrPkt)
        Me.frmFormat.Controls.Add(Me.rbtTab)
        Me.frmFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmFormat.ForeColor = System.Drawing.Color.Black
        Me.frmFormat.Location = New System.Drawing.Point(12, 16)
        Me.frmFormat.Name = "frmFormat"
        Me.frmFormat.Size = New System.Drawing.Size(230, 173)
        Me.frmFormat.TabIndex = 24
        Me.frmFormat.TabStop = False
        Me.frmFormat.Text = " Format "
        '
        'txtWabu
        '
        Me.txtWabu.AcceptsReturn = True
        Me.txtWabu.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer))
        Me.txtWabu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWabu.CausesValidation = False
        Me.txtWabu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWabu.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWabu.ForeColor = System.Drawing.Color.Black
        Me.txtWabu.Location = New System.Drawing.Point(15, 101)
        Me.txtWabu.Margin = New System.Windows.Forms.Padding(2)
        Me.txtWabu.MaxLength = 0
        Me.txtWabu.Name = "txtWabu"
        Me.txtWabu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWabu.Size = New System.Drawing.Size(198, 23)
        Me.txtWabu.TabIndex = 28
        Me.txtWabu.Text = "Test1"
        Me.txtWabu.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbWabu
        '
        Me.lbbWabu.AutoSize = True
        Me.lbbWabu.BackColor = System.Drawing.Color.Transparent
        Me.lbbWabu.CausesValidation = False
        Me.lbbWabu.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbWabu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbWabu.ForeColor = System.Drawing.Color.Black
        Me.lbbWabu.Location = New System.Drawing.Point(19, 84)
        Me.lbbWabu.Name = "lbbWabu"
        Me.lbbWabu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbWabu.Size = New System.Drawing.Size(191, 15)
        Me.lbbWabu.TabIndex = 27
        Me.lbbWabu.Text = "Kennung für Ergänzungsbücherei"
        '
        'cmdExport
        '
        Me.cmdExport.BackColor = System.Drawing.Color.Silver
        Me.cmdExport.CausesValidation = False
        Me.cmdExport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExport.ForeColor = System.Drawing.Color.Black
        Me.cmdExport.Location = New System.Drawing.Point(15, 128)
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExport.Size = New System.Drawing.Size(191, 33)
        Me.cmdExport.TabIndex = 0
        Me.cmdExport.Text = "Exportieren"
        Me.cmdExport.UseVisualStyleBackColor = False
        '
        'rbtMAB
        '
        Me.rbtMAB.AutoSize = True
        Me.rbtMAB.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.rbtMAB.CausesValidation = False
        Me.rbtMAB.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtMAB.ForeColor = System.Drawing.Color.Black
        Me.rbtMAB.Location = New System.Drawing.Point(15, 60)
        Me.rbtMAB.Name = "rbtMAB"
        Me.rbtMAB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtMAB.Size = New System.Drawing.Size(104, 19)
        Me.rbtMAB.TabIndex = 3
        Me.rbtMAB.Text = "MAB-2 Format"
        Me.rbtMAB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtMAB.UseVisualStyleBackColor = False
        '
        'rbtStrPkt
        '
        Me.rbtStrPkt.AutoSize = True
        Me.rbtStrPkt.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.rbtStrPkt.CausesValidation = False
        Me.rbtStrPkt.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtStrPkt.ForeColor = System.Drawing.Color.Black
        Me.rbtStrPkt.Location = New System.Drawing.Point(15, 40)
        Me.rbtStrPkt.Name = "rbtStrPkt"
        Me.rbtStrPkt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtStrPkt.Size = New System.Drawing.Size(189, 19)
        Me.rbtStrPkt.TabIndex = 2
        Me.rbtStrPkt.Text = "ASCII, Strichpunkt ( ; ) getrennt"
        Me.rbtStrPkt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtStrPkt.UseVisualStyleBackColor = False
        '
        'rbtTab
        '
        Me.rbtTab.AutoSize = True
        Me.rbtTab.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.rbtTab.CausesValidation = False
        Me.rbtTab.Checked = True
        Me.rbtTab.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtTab.ForeColor = System.Drawing.Color.Black
        Me.rbtTab.Location = New System.Drawing.Point(15, 20)
        Me.rbtTab.Name = "rbtTab"
        Me.rbtTab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtTab.Size = New System.Drawing.Size(143, 19)
        Me.rbtTab.TabIndex = 1
        Me.rbtTab.TabStop = True
        Me.rbtTab.Text = "ASCII, <Tab> getrennt"
        Me.rbtTab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.rbtTab.UseVisualStyleBackColor = False
        '
        'cmdDruck
        '
        Me.cmdDruck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDruck.BackColor = System.Drawing.Color.Silver
        Me.cmdDruck.CausesValidation = False
        Me.cmdDruck.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDruck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDruck.ForeColor = System.Drawing.Color.Black
        Me.cmdDruck.Location = New System.Drawing.Point(144, 301)
        Me.cmdDruck.Name = "cmdDruck"
        Me.cmdDruck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDruck.Size = New System.Drawing.Size(98, 32)
        Me.cmdDruck.TabIndex = 10
        Me.cmdDruck.Text = "Drucken"
        Me.cmdDruck.UseVisualStyleBackColor = False
        '
        'lbbExpFilter
        '
        Me.lbbExpFilter.AutoSize = True
        Me.lbbExpFilter.BackColor = System.Drawing.Color.Transparent
        Me.lbbExpFilter.CausesValidation = False
        Me.lbbExpFilter.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbExpFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbExpFilter.ForeColor = System.Drawing.Color.Black
        Me.lbbExpFilter.Location = New System.Drawing.Point(12, 198)
        Me.lbbExpFilter.Name = "lbbExpFilter"
        Me.lbbExpFilter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbExpFilter.Size = New System.Drawing.Size(65, 15)
        Me.lbbExpFilter.TabIndex = 25
        Me.lbbExpFilter.Text = "Exportfilter"
        '
        'lblExpFilter
        '
        Me.lblExpFilter.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblExpFilter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblExpFilter.CausesValidation = False
        Me.lblExpFilter.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblExpFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpFilter.ForeColor = System.Drawing.Color.Black
        Me.lblExpFilter.Location = New System.Drawing.Point(12, 216)
        Me.lblExpFilter.Name = "lblExpFilter"
        Me.lblExpFilter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblExpFilter.Size = New System.Drawing.Size(231, 24)
        Me.lblExpFilter.TabIndex = 26
        Me.lblExpFilter.Text = "Exportfilter"
        Me.lblExpFilter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbbAnz
        '
        Me.lbbAnz.AutoSize = True
        Me.lbbAnz.BackColor = System.Drawing.Color.Transparent
        Me.lbbAnz.CausesValidation = False
        Me.lbbAnz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAnz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAnz.ForeColor = System.Drawing.Color.Black
        Me.lbbAnz.Location = New System.Drawing.Point(10, 258)
        Me.lbbAnz.Name = "lbbAnz"
        Me.lbbAnz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAnz.Size = New System.Drawing.Size(44, 15)
        Me.lbbAnz.TabIndex = 27
        Me.lbbAnz.Text = "Anzahl"
        '
        'lblAnz
        '
        Me.lblAnz.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblAnz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAnz.CausesValidation = False
        Me.lblAnz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAnz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnz.ForeColor = System.Drawing.Color.Black
        Me.lblAnz.Location = New System.Drawing.Point(60, 255)
        Me.lblAnz.Name = "lblAnz"
        Me.lblAnz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAnz.Size = New System.Drawing.Size(56, 20)
        Me.lblAnz.TabIndex = 32
        Me.lblAnz.Text = "898"
        Me.lblAnz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fMbnExport
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.CancelButton = Me.cmdRet
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(521, 354)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblAnz)
        Me.Controls.Add(Me.lbbAnz)
        Me.Controls.Add(Me.lblExpFilter)
        Me.Controls.Add(Me.lbbExpFilter)
        Me.Controls.Add(Me.cmdDruck)
        Me.Controls.Add(Me.frmFormat)
        Me.Controls.Add(Me.lstExport)
        Me.Controls.Add(Me.cmdRet)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fMbnExport"
        Me.Text = "Daten Export"
        Me.frmFormat.ResumeLayout(False)
        Me.frmFormat.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents lstExport As System.Windows.Forms.ListBox
    Public WithEvents cmdRet As System.Windows.Forms.Button
    Friend WithEvents frmFormat As System.Windows.Forms.GroupBox
    Public WithEvents rbtMAB As System.Windows.Forms.RadioButton
    Public WithEvents rbtStrPkt As System.Windows.Forms.RadioButton
    Public WithEvents rbtTab As System.Windows.Forms.RadioButton
    Public WithEvents cmdExport As System.Windows.Forms.Button
    Public WithEvents cmdDruck As System.Windows.Forms.Button
    Public WithEvents lbbExpFilter As System.Windows.Forms.Label
    Public WithEvents lblExpFilter As System.Windows.Forms.Label
    Public WithEvents lbbWabu As System.Windows.Forms.Label
    Public WithEvents txtWabu As System.Windows.Forms.TextBox
    Public WithEvents lbbAnz As System.Windows.Forms.Label
    Public WithEvents lblAnz As System.Windows.Forms.Label
End Class
