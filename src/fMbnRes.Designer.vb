<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMbnRes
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnRes))
        Me.cmdResDruck = New System.Windows.Forms.Button()
        Me.cmdResKill = New System.Windows.Forms.Button()
        Me.cmdResRet = New System.Windows.Forms.Button()
        Me.grdRes = New System.Windows.Forms.DataGridView()
        Me.LNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.LeserName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BuchNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Titel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ResDat = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.grdRes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdResDruck
        '
        Me.cmdResDruck.BackColor = System.Drawing.Color.Silver
        Me.cmdResDruck.CausesValidation = False
        Me.cmdResDruck.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdResDruck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdResDruck.ForeColor = System.Drawing.Color.Black
        Me.cmdResDruck.Location = New System.Drawing.Point(254, 252)
        Me.cmdResDruck.Name = "cmdResDruck"
        Me.cmdResDruck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdResDruck.Size = New System.Drawing.Size(91, 25)
        Me.cmdResDruck.TabIndex = 1
        Me.cmdResDruck.Text = "Drucken"
        Me.cmdResDruck.UseVisualStyleBackColor = False
        '
        'cmdResKill
        '
        Me.cmdResKill.BackColor = System.Drawing.Color.Silver
        Me.cmdResKill.CausesValidation = False
        Me.cmdResKill.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdResKill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdResKill.ForeColor = System.Drawing.Color.Black
        Me.cmdResKill.Location = New System.Drawing.Point(12, 252)
        Me.cmdResKill.Name = "cmdResKill"
        Me.cmdResKill.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdResKill.Size = New System.Drawing.Size(219, 25)
        Me.cmdResKill.TabIndex = 2
        Me.cmdResKill.Text = "Markierte Reservierung entfernen"
        Me.cmdResKill.UseVisualStyleBackColor = False
        '
        'cmdResRet
        '
        Me.cmdResRet.BackColor = System.Drawing.Color.Silver
        Me.cmdResRet.CausesValidation = False
        Me.cmdResRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdResRet.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdResRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdResRet.ForeColor = System.Drawing.Color.Black
        Me.cmdResRet.Location = New System.Drawing.Point(526, 252)
        Me.cmdResRet.Name = "cmdResRet"
        Me.cmdResRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdResRet.Size = New System.Drawing.Size(91, 25)
        Me.cmdResRet.TabIndex = 0
        Me.cmdResRet.Text = "Zurück"
        Me.cmdResRet.UseVisualStyleBackColor = False
        '
        'grdRes
        '
        Me.grdRes.AllowUserToAddRows = False
        Me.grdRes.AllowUserToDeleteRows = False
        Me.grdRes.AllowUserToResizeColumns = False
        Me.grdRes.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(212, Byte), Integer))
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.grdRes.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdRes.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdRes.CausesValidation = False
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdRes.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grdRes.ColumnHeadersHeight = 26
        Me.grdRes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdRes.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LNr, Me.LeserName, Me.BuchNr, Me.Titel, Me.ResDat})
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(196, Byte), Integer), CType(CType(196, Byte), Integer), CType(CType(212, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdRes.DefaultCellStyle = DataGridViewCellStyle9
        Me.grdRes.GridColor = System.Drawing.Color.DarkGray
        Me.grdRes.Location = New System.Drawing.Point(12, 12)
        Me.grdRes.MultiSelect = False
        Me.grdRes.Name = "grdRes"
        Me.grdRes.ReadOnly = True
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdRes.RowHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.grdRes.RowTemplate.Height = 24
        Me.grdRes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdRes.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRes.Size = New System.Drawing.Size(604, 233)
        Me.grdRes.TabIndex = 3
        '
        'LNr
        '
        Me.LNr.DataPropertyName = "LNR"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.LNr.DefaultCellStyle = DataGridViewCellStyle1
        Me.LNr.HeaderText = "Leser Nr."
        Me.LNr.Name = "LNr"
        Me.LNr.ReadOnly = True
        Me.LNr.Width = 75
        '
        'LeserName
        '
        Me.LeserName.DataPropertyName = "LName"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.LeserName.DefaultCellStyle = DataGridViewCellStyle2
        Me.LeserName.HeaderText = "Name"
        Me.LeserName.Name = "LeserName"
        Me.LeserName.ReadOnly = True
        Me.LeserName.Width = 170
        '
        'BuchNr
        '
        Me.BuchNr.DataPropertyName = "BUCHNR"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.BuchNr.DefaultCellStyle = DataGridViewCellStyle3
        Me.BuchNr.HeaderText = "Med. Nr."
        Me.BuchNr.Name = "BuchNr"
        Me.BuchNr.ReadOnly = True
        Me.BuchNr.Width = 80
        '
        'Titel
        '
        Me.Titel.DataPropertyName = "TITEL"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Titel.DefaultCellStyle = DataGridViewCellStyle4
        Me.Titel.HeaderText = "Titel"
        Me.Titel.Name = "Titel"
        Me.Titel.ReadOnly = True
        Me.Titel.Width = 295
        '
        'ResDat
        '
        Me.ResDat.DataPropertyName = "RESDAT"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.ResDat.DefaultCellStyle = DataGridViewCellStyle5
        Me.ResDat.HeaderText = "Vefügbar bis"
        Me.ResDat.Name = "ResDat"
        Me.ResDat.ReadOnly = True
        Me.ResDat.Width = 120
        '
        'fMbnRes
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.CancelButton = Me.cmdResRet
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(632, 295)
        Me.ControlBox = False
        Me.Controls.Add(Me.grdRes)
        Me.Controls.Add(Me.cmdResDruck)
        Me.Controls.Add(Me.cmdResKill)
        Me.Controls.Add(Me.cmdResRet)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fMbnRes"
        Me.Text = "Reservierungen"
        CType(Me.grdRes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cmdResDruck As System.Windows.Forms.Button
    Public WithEvents cmdResKill As System.Windows.Forms.Button
    Public WithEvents cmdResRet As System.Windows.Forms.Button
    Friend WithEvents grdRes As System.Windows.Forms.DataGridView
    Friend WithEvents LNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LeserName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BuchNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Titel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ResDat As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
