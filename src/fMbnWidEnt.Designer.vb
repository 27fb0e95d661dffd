<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMbnWidEnt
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnWidEnt))
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.cmdDruck = New System.Windows.Forms.Button()
        Me.frmEntl = New System.Windows.Forms.GroupBox()
        Me.rbtJ1 = New System.Windows.Forms.RadioButton()
        Me.rbtJ2 = New System.Windows.Forms.RadioButton()
        Me.rbtJ3 = New System.Windows.Forms.RadioButton()
        Me.rbtJ5 = New System.Windows.Forms.RadioButton()
        Me.lbbAnz = New System.Windows.Forms.Label()
        Me.lblAnz = New System.Windows.Forms.Label()
        Me.grdWidEnt = New System.Windows.Forms.DataGridView()
        Me.Titel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Autor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Datum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.frmEntl.SuspendLayout()
        CType(Me.grdWidEnt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdRet
        '
        Me.cmdRet.BackColor = System.Drawing.Color.Silver
        Me.cmdRet.CausesValidation = False
        Me.cmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRet.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRet.ForeColor = System.Drawing.Color.Black
        Me.cmdRet.Location = New System.Drawing.Point(566, 25)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(68, 32)
        Me.cmdRet.TabIndex = 1
        Me.cmdRet.Text = "Zurück"
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'cmdDruck
        '
        Me.cmdDruck.BackColor = System.Drawing.Color.Silver
        Me.cmdDruck.CausesValidation = False
        Me.cmdDruck.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDruck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDruck.ForeColor = System.Drawing.Color.Black
        Me.cmdDruck.Location = New System.Drawing.Point(488, 25)
        Me.cmdDruck.Name = "cmdDruck"
        Me.cmdDruck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDruck.Size = New System.Drawing.Size(68, 32)
        Me.cmdDruck.TabIndex = 2
        Me.cmdDruck.Text = "Drucken"
        Me.cmdDruck.UseVisualStyleBackColor = False
        '
        'frmEntl
        '
        Me.frmEntl.BackColor = System.Drawing.Color.FromArgb(CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(210, Byte), Integer))
        Me.frmEntl.CausesValidation = False
        Me.frmEntl.Controls.Add(Me.rbtJ1)
        Me.frmEntl.Controls.Add(Me.rbtJ2)
        Me.frmEntl.Controls.Add(Me.rbtJ3)
        Me.frmEntl.Controls.Add(Me.rbtJ5)
        Me.frmEntl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmEntl.ForeColor = System.Drawing.Color.Black
        Me.frmEntl.Location = New System.Drawing.Point(14, 8)
        Me.frmEntl.Name = "frmEntl"
        Me.frmEntl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmEntl.Size = New System.Drawing.Size(269, 66)
        Me.frmEntl.TabIndex = 0
        Me.frmEntl.TabStop = False
        Me.frmEntl.Text = " Entlehnungen seit "
        '
        'rbtJ1
        '
        Me.rbtJ1.AutoSize = True
        Me.rbtJ1.BackColor = System.Drawing.Color.Transparent
        Me.rbtJ1.CausesValidation = False
        Me.rbtJ1.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.rbtJ1.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtJ1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtJ1.ForeColor = System.Drawing.Color.Black
        Me.rbtJ1.Location = New System.Drawing.Point(14, 20)
        Me.rbtJ1.Name = "rbtJ1"
        Me.rbtJ1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtJ1.Size = New System.Drawing.Size(45, 32)
        Me.rbtJ1.TabIndex = 0
        Me.rbtJ1.Text = "1 Jahr"
        Me.rbtJ1.UseVisualStyleBackColor = False
        '
        'rbtJ2
        '
        Me.rbtJ2.AutoSize = True
        Me.rbtJ2.BackColor = System.Drawing.Color.Transparent
        Me.rbtJ2.CausesValidation = False
        Me.rbtJ2.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.rbtJ2.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtJ2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtJ2.ForeColor = System.Drawing.Color.Black
        Me.rbtJ2.Location = New System.Drawing.Point(65, 20)
        Me.rbtJ2.Name = "rbtJ2"
        Me.rbtJ2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtJ2.Size = New System.Drawing.Size(59, 32)
        Me.rbtJ2.TabIndex = 1
        Me.rbtJ2.Text = "2 Jahren"
        Me.rbtJ2.UseVisualStyleBackColor = False
        '
        'rbtJ3
        '
        Me.rbtJ3.AutoSize = True
        Me.rbtJ3.BackColor = System.Drawing.Color.Transparent
        Me.rbtJ3.CausesValidation = False
        Me.rbtJ3.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.rbtJ3.Checked = True
        Me.rbtJ3.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtJ3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtJ3.ForeColor = System.Drawing.Color.Black
        Me.rbtJ3.Location = New System.Drawing.Point(130, 20)
        Me.rbtJ3.Name = "rbtJ3"
        Me.rbtJ3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtJ3.Size = New System.Drawing.Size(59, 32)
        Me.rbtJ3.TabIndex = 2
        Me.rbtJ3.TabStop = True
        Me.rbtJ3.Text = "3 Jahren"
        Me.rbtJ3.UseVisualStyleBackColor = False
        '
        'rbtJ5
        '
        Me.rbtJ5.AutoSize = True
        Me.rbtJ5.BackColor = System.Drawing.Color.Transparent
        Me.rbtJ5.CausesValidation = False
        Me.rbtJ5.CheckAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.rbtJ5.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtJ5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtJ5.ForeColor = System.Drawing.Color.Black
        Me.rbtJ5.Location = New System.Drawing.Point(195, 20)
        Me.rbtJ5.Name = "rbtJ5"
        Me.rbtJ5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtJ5.Size = New System.Drawing.Size(59, 32)
        Me.rbtJ5.TabIndex = 3
        Me.rbtJ5.Text = "5 Jahren"
        Me.rbtJ5.UseVisualStyleBackColor = False
        '
        'lbbAnz
        '
        Me.lbbAnz.BackColor = System.Drawing.Color.Transparent
        Me.lbbAnz.CausesValidation = False
        Me.lbbAnz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAnz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAnz.ForeColor = System.Drawing.Color.Black
        Me.lbbAnz.Location = New System.Drawing.Point(293, 21)
        Me.lbbAnz.Name = "lbbAnz"
        Me.lbbAnz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAnz.Size = New System.Drawing.Size(103, 40)
        Me.lbbAnz.TabIndex = 5
        Me.lbbAnz.Text = "Anzahl der Entlehnungen"
        Me.lbbAnz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblAnz
        '
        Me.lblAnz.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lblAnz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAnz.CausesValidation = False
        Me.lblAnz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAnz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnz.ForeColor = System.Drawing.Color.Black
        Me.lblAnz.Location = New System.Drawing.Point(391, 28)
        Me.lblAnz.Name = "lblAnz"
        Me.lblAnz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAnz.Size = New System.Drawing.Size(50, 27)
        Me.lblAnz.TabIndex = 4
        Me.lblAnz.Text = "8888"
        Me.lblAnz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdWidEnt
        '
        Me.grdWidEnt.AllowUserToAddRows = False
        Me.grdWidEnt.AllowUserToDeleteRows = False
        Me.grdWidEnt.AllowUserToResizeColumns = False
        Me.grdWidEnt.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Black
        Me.grdWidEnt.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.grdWidEnt.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.grdWidEnt.CausesValidation = False
        Me.grdWidEnt.ColumnHeadersHeight = 25
        Me.grdWidEnt.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdWidEnt.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Titel, Me.Autor, Me.BNr, Me.Datum})
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdWidEnt.DefaultCellStyle = DataGridViewCellStyle4
        Me.grdWidEnt.Location = New System.Drawing.Point(14, 91)
        Me.grdWidEnt.MultiSelect = False
        Me.grdWidEnt.Name = "grdWidEnt"
        Me.grdWidEnt.ReadOnly = True
        Me.grdWidEnt.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdWidEnt.RowTemplate.Height = 24
        Me.grdWidEnt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdWidEnt.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdWidEnt.ShowCellToolTips = False
        Me.grdWidEnt.Size = New System.Drawing.Size(620, 321)
        Me.grdWidEnt.TabIndex = 3
        '
        'Titel
        '
        Me.Titel.DataPropertyName = "TITEL"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Titel.DefaultCellStyle = DataGridViewCellStyle1
        Me.Titel.HeaderText = "Titel"
        Me.Titel.Name = "Titel"
        Me.Titel.ReadOnly = True
        Me.Titel.Width = 220
        '
        'Autor
        '
        Me.Autor.DataPropertyName = "AUTOR"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Autor.DefaultCellStyle = DataGridViewCellStyle2
        Me.Autor.HeaderText = "Autor"
        Me.Autor.Name = "Autor"
        Me.Autor.ReadOnly = True
        Me.Autor.Width = 160
        '
        'BNr
        '
        Me.BNr.DataPropertyName = "BUCHNR"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.BNr.DefaultCellStyle = DataGridViewCellStyle3
        Me.BNr.HeaderText = "Nummer"
        Me.BNr.Name = "BNr"
        Me.BNr.ReadOnly = True
        Me.BNr.Width = 75
        '
        'Datum
        '
        Me.Datum.DataPropertyName = "VERLDAT"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Datum.DefaultCellStyle = DataGridViewCellStyle6
        Me.Datum.HeaderText = "Datum"
        Me.Datum.Name = "Datum"
        Me.Datum.ReadOnly = True
        '
        'fMbnWidEnt
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(656, 424)
        Me.Controls.Add(Me.grdWidEnt)
        Me.Controls.Add(Me.lblAnz)
        Me.Controls.Add(Me.frmEntl)
        Me.Controls.Add(Me.cmdRet)
        Me.Controls.Add(Me.cmdDruck)
        Me.Controls.Add(Me.lbbAnz)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fMbnWidEnt"
        Me.Text = "fMbnWidEnt"
        Me.frmEntl.ResumeLayout(False)
        Me.frmEntl.PerformLayout()
        CType(Me.grdWidEnt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cmdRet As System.Windows.Forms.Button
    Public WithEvents cmdDruck As System.Windows.Forms.Button
    Public WithEvents frmEntl As System.Windows.Forms.GroupBox
    Public WithEvents rbtJ1 As System.Windows.Forms.RadioButton
    Public WithEvents rbtJ2 As System.Windows.Forms.RadioButton
    Public WithEvents rbtJ3 As System.Windows.Forms.RadioButton
    Public WithEvents rbtJ5 As System.Windows.Forms.RadioButton
    Public WithEvents lbbAnz As System.Windows.Forms.Label
    Public WithEvents lblAnz As System.Windows.Forms.Label
    Friend WithEvents grdWidEnt As DataGridView
    Friend WithEvents Titel As DataGridViewTextBoxColumn
    Friend WithEvents Autor As DataGridViewTextBoxColumn
    Friend WithEvents BNr As DataGridViewTextBoxColumn
    Friend WithEvents Datum As DataGridViewTextBoxColumn
End Class
