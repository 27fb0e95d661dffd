<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMbnJKEB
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnJKEB))
        Me.grdAnz = New System.Windows.Forms.DataGridView()
        Me.Lnr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Tel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BisDatum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.lblInfo1 = New System.Windows.Forms.Label()
        Me.cmdDruck = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grdLGr = New System.Windows.Forms.DataGridView()
        Me.lblAnz = New System.Windows.Forms.Label()
        CType(Me.grdAnz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdLGr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdAnz
        '
        Me.grdAnz.AllowUserToAddRows = False
        Me.grdAnz.AllowUserToDeleteRows = False
        Me.grdAnz.AllowUserToResizeColumns = False
        Me.grdAnz.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(244, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(212, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAnz.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdAnz.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grdAnz.CausesValidation = False
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(212, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAnz.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdAnz.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAnz.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Lnr, Me.LName, Me.Ort, Me.Tel, Me.BisDatum})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(212, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdAnz.DefaultCellStyle = DataGridViewCellStyle3
        Me.grdAnz.Location = New System.Drawing.Point(24, 52)
        Me.grdAnz.MultiSelect = False
        Me.grdAnz.Name = "grdAnz"
        Me.grdAnz.RowTemplate.Height = 24
        Me.grdAnz.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdAnz.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAnz.Size = New System.Drawing.Size(736, 315)
        Me.grdAnz.TabIndex = 417
        '
        'Lnr
        '
        Me.Lnr.DataPropertyName = "LNR"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.Padding = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.Lnr.DefaultCellStyle = DataGridViewCellStyle4
        Me.Lnr.HeaderText = "Leser Nr."
        Me.Lnr.Name = "Lnr"
        Me.Lnr.ReadOnly = True
        Me.Lnr.Width = 80
        '
        'LName
        '
        Me.LName.DataPropertyName = "LName"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LName.DefaultCellStyle = DataGridViewCellStyle5
        Me.LName.HeaderText = "Lesername"
        Me.LName.MinimumWidth = 150
        Me.LName.Name = "LName"
        Me.LName.Width = 170
        '
        'Ort
        '
        Me.Ort.DataPropertyName = "LOrt"
        Me.Ort.HeaderText = "Ort"
        Me.Ort.Name = "Ort"
        Me.Ort.Width = 230
        '
        'Tel
        '
        Me.Tel.DataPropertyName = "TEL"
        Me.Tel.HeaderText = "Telefon"
        Me.Tel.Name = "Tel"
        '
        'BisDatum
        '
        Me.BisDatum.DataPropertyName = "bisDatum"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BisDatum.DefaultCellStyle = DataGridViewCellStyle6
        Me.BisDatum.HeaderText = "bis Datum"
        Me.BisDatum.MinimumWidth = 50
        Me.BisDatum.Name = "BisDatum"
        Me.BisDatum.Width = 90
        '
        'cmdRet
        '
        Me.cmdRet.BackColor = System.Drawing.Color.Silver
        Me.cmdRet.CausesValidation = False
        Me.cmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRet.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRet.ForeColor = System.Drawing.Color.Black
        Me.cmdRet.Location = New System.Drawing.Point(662, 384)
        Me.cmdRet.Margin = New System.Windows.Forms.Padding(4)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(98, 32)
        Me.cmdRet.TabIndex = 418
        Me.cmdRet.Text = "Zurück"
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'lblInfo1
        '
        Me.lblInfo1.BackColor = System.Drawing.Color.Transparent
        Me.lblInfo1.CausesValidation = False
        Me.lblInfo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblInfo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo1.ForeColor = System.Drawing.Color.Black
        Me.lblInfo1.Location = New System.Drawing.Point(24, 20)
        Me.lblInfo1.Name = "lblInfo1"
        Me.lblInfo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblInfo1.Size = New System.Drawing.Size(627, 18)
        Me.lblInfo1.TabIndex = 424
        Me.lblInfo1.Text = "*** lblInfo1***"
        Me.lblInfo1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmdDruck
        '
        Me.cmdDruck.BackColor = System.Drawing.Color.Silver
        Me.cmdDruck.CausesValidation = False
        Me.cmdDruck.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDruck.ForeColor = System.Drawing.Color.Black
        Me.cmdDruck.Location = New System.Drawing.Point(24, 384)
        Me.cmdDruck.Name = "cmdDruck"
        Me.cmdDruck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDruck.Size = New System.Drawing.Size(98, 32)
        Me.cmdDruck.TabIndex = 425
        Me.cmdDruck.Text = "Drucken"
        Me.cmdDruck.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.CausesValidation = False
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(30, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(199, 18)
        Me.Label1.TabIndex = 424
        Me.Label1.Text = "Für Zeitkarten (Jahreskarten)"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grdLGr
        '
        Me.grdLGr.AllowUserToAddRows = False
        Me.grdLGr.AllowUserToDeleteRows = False
        Me.grdLGr.AllowUserToResizeColumns = False
        Me.grdLGr.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(244, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(212, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.grdLGr.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdLGr.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.grdLGr.CausesValidation = False
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(212, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdLGr.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdLGr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(212, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdLGr.DefaultCellStyle = DataGridViewCellStyle9
        Me.grdLGr.Location = New System.Drawing.Point(27, 55)
        Me.grdLGr.MultiSelect = False
        Me.grdLGr.Name = "grdLGr"
        Me.grdLGr.RowTemplate.Height = 24
        Me.grdLGr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdLGr.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLGr.Size = New System.Drawing.Size(557, 214)
        Me.grdLGr.TabIndex = 417
        '
        'lblAnz
        '
        Me.lblAnz.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(216, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblAnz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAnz.CausesValidation = False
        Me.lblAnz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAnz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnz.ForeColor = System.Drawing.Color.Black
        Me.lblAnz.Location = New System.Drawing.Point(686, 20)
        Me.lblAnz.Name = "lblAnz"
        Me.lblAnz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAnz.Size = New System.Drawing.Size(74, 23)
        Me.lblAnz.TabIndex = 428
        Me.lblAnz.Text = "**12345**"
        Me.lblAnz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fMbnJKEB
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.CancelButton = Me.cmdRet
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(790, 438)
        Me.Controls.Add(Me.lblAnz)
        Me.Controls.Add(Me.cmdDruck)
        Me.Controls.Add(Me.lblInfo1)
        Me.Controls.Add(Me.cmdRet)
        Me.Controls.Add(Me.grdAnz)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fMbnJKEB"
        Me.Text = "*** MbnJKEB: Divese Anzeigen zu Zeitkarten und E-Books *****"
        CType(Me.grdAnz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdLGr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grdAnz As System.Windows.Forms.DataGridView
    Public WithEvents cmdRet As System.Windows.Forms.Button
    Public WithEvents lblInfo1 As System.Windows.Forms.Label
    Public WithEvents cmdDruck As System.Windows.Forms.Button
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grdLGr As System.Windows.Forms.DataGridView
    Public WithEvents lblAnz As System.Windows.Forms.Label
    Friend WithEvents Lnr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Tel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BisDatum As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
