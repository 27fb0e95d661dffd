Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMbnAutor
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <DebuggerNonUserCode()> _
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
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnAutor))
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.cmdDruck = New System.Windows.Forms.Button()
        Me.lbbInfo1 = New System.Windows.Forms.Label()
        Me.cmdAutorKill = New System.Windows.Forms.Button()
        Me.cmdAutorAlle = New System.Windows.Forms.Button()
        Me.cmdAotorKillAll = New System.Windows.Forms.Button()
        Me.cmdAutor = New System.Windows.Forms.Button()
        Me.lblSeiten = New System.Windows.Forms.Label()
        Me.lbbSeiten = New System.Windows.Forms.Label()
        Me.lblAnz = New System.Windows.Forms.Label()
        Me.lbbAnz = New System.Windows.Forms.Label()
        Me.lbbInfo2 = New System.Windows.Forms.Label()
        Me.frmSuch = New System.Windows.Forms.GroupBox()
        Me.txtSuch = New System.Windows.Forms.TextBox()
        Me.cmdSuchAlle = New System.Windows.Forms.Button()
        Me.cmdSuch = New System.Windows.Forms.Button()
        Me.frmNeu = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.grdAutor = New System.Windows.Forms.DataGridView()
        Me.Autor = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.frmSuch.SuspendLayout()
        Me.frmNeu.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.grdAutor, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.cmdRet.Location = New System.Drawing.Point(266, 496)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(146, 27)
        Me.cmdRet.TabIndex = 6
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
        Me.cmdDruck.Location = New System.Drawing.Point(266, 463)
        Me.cmdDruck.Name = "cmdDruck"
        Me.cmdDruck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDruck.Size = New System.Drawing.Size(64, 27)
        Me.cmdDruck.TabIndex = 5
        Me.cmdDruck.Text = "Drucken"
        Me.cmdDruck.UseVisualStyleBackColor = False
        '
        'lbbInfo1
        '
        Me.lbbInfo1.BackColor = System.Drawing.Color.Transparent
        Me.lbbInfo1.CausesValidation = False
        Me.lbbInfo1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbInfo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbInfo1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbbInfo1.Location = New System.Drawing.Point(5, 16)
        Me.lbbInfo1.Name = "lbbInfo1"
        Me.lbbInfo1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbInfo1.Size = New System.Drawing.Size(135, 35)
        Me.lbbInfo1.TabIndex = 12
        Me.lbbInfo1.Text = "Mit Doppelklick auf den Namen des Autors"
        Me.lbbInfo1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdAutorKill
        '
        Me.cmdAutorKill.BackColor = System.Drawing.Color.Silver
        Me.cmdAutorKill.CausesValidation = False
        Me.cmdAutorKill.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAutorKill.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAutorKill.ForeColor = System.Drawing.Color.Black
        Me.cmdAutorKill.Location = New System.Drawing.Point(5, 54)
        Me.cmdAutorKill.Name = "cmdAutorKill"
        Me.cmdAutorKill.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAutorKill.Size = New System.Drawing.Size(135, 22)
        Me.cmdAutorKill.TabIndex = 3
        Me.cmdAutorKill.Text = "Markierte Autoren löschen"
        Me.cmdAutorKill.UseVisualStyleBackColor = False
        '
        'cmdAutorAlle
        '
        Me.cmdAutorAlle.BackColor = System.Drawing.Color.Silver
        Me.cmdAutorAlle.CausesValidation = False
        Me.cmdAutorAlle.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAutorAlle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAutorAlle.ForeColor = System.Drawing.Color.Black
        Me.cmdAutorAlle.Location = New System.Drawing.Point(5, 54)
        Me.cmdAutorAlle.Name = "cmdAutorAlle"
        Me.cmdAutorAlle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAutorAlle.Size = New System.Drawing.Size(135, 22)
        Me.cmdAutorAlle.TabIndex = 2
        Me.cmdAutorAlle.Text = "Autoren ergänzen"
        Me.cmdAutorAlle.UseVisualStyleBackColor = False
        '
        'cmdAotorKillAll
        '
        Me.cmdAotorKillAll.BackColor = System.Drawing.Color.Silver
        Me.cmdAotorKillAll.CausesValidation = False
        Me.cmdAotorKillAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAotorKillAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAotorKillAll.ForeColor = System.Drawing.Color.Black
        Me.cmdAotorKillAll.Location = New System.Drawing.Point(5, 83)
        Me.cmdAotorKillAll.Name = "cmdAotorKillAll"
        Me.cmdAotorKillAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAotorKillAll.Size = New System.Drawing.Size(135, 22)
        Me.cmdAotorKillAll.TabIndex = 4
        Me.cmdAotorKillAll.Text = "Alle Autoren löschen"
        Me.cmdAotorKillAll.UseVisualStyleBackColor = False
        '
        'cmdAutor
        '
        Me.cmdAutor.BackColor = System.Drawing.Color.Silver
        Me.cmdAutor.CausesValidation = False
        Me.cmdAutor.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAutor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAutor.ForeColor = System.Drawing.Color.Black
        Me.cmdAutor.Location = New System.Drawing.Point(5, 25)
        Me.cmdAutor.Name = "cmdAutor"
        Me.cmdAutor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAutor.Size = New System.Drawing.Size(135, 22)
        Me.cmdAutor.TabIndex = 1
        Me.cmdAutor.Text = "Neuen Autor eintragen"
        Me.cmdAutor.UseVisualStyleBackColor = False
        '
        'lblSeiten
        '
        Me.lblSeiten.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblSeiten.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSeiten.CausesValidation = False
        Me.lblSeiten.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSeiten.ForeColor = System.Drawing.Color.Black
        Me.lblSeiten.Location = New System.Drawing.Point(376, 468)
        Me.lblSeiten.Name = "lblSeiten"
        Me.lblSeiten.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSeiten.Size = New System.Drawing.Size(36, 17)
        Me.lblSeiten.TabIndex = 10
        Me.lblSeiten.Text = "???"
        Me.lblSeiten.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbbSeiten
        '
        Me.lbbSeiten.BackColor = System.Drawing.Color.Transparent
        Me.lbbSeiten.CausesValidation = False
        Me.lbbSeiten.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbSeiten.ForeColor = System.Drawing.Color.Black
        Me.lbbSeiten.Location = New System.Drawing.Point(339, 470)
        Me.lbbSeiten.Name = "lbbSeiten"
        Me.lbbSeiten.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbSeiten.Size = New System.Drawing.Size(37, 13)
        Me.lbbSeiten.TabIndex = 11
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
        Me.lblAnz.Location = New System.Drawing.Point(306, 11)
        Me.lblAnz.Name = "lblAnz"
        Me.lblAnz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAnz.Size = New System.Drawing.Size(46, 17)
        Me.lblAnz.TabIndex = 8
        Me.lblAnz.Text = "444"
        Me.lblAnz.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbbAnz
        '
        Me.lbbAnz.AutoSize = True
        Me.lbbAnz.BackColor = System.Drawing.Color.Transparent
        Me.lbbAnz.CausesValidation = False
        Me.lbbAnz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAnz.ForeColor = System.Drawing.Color.Black
        Me.lbbAnz.Location = New System.Drawing.Point(266, 11)
        Me.lbbAnz.Name = "lbbAnz"
        Me.lbbAnz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAnz.Size = New System.Drawing.Size(39, 13)
        Me.lbbAnz.TabIndex = 9
        Me.lbbAnz.Text = "Anzahl"
        Me.lbbAnz.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbbInfo2
        '
        Me.lbbInfo2.BackColor = System.Drawing.Color.Transparent
        Me.lbbInfo2.CausesValidation = False
        Me.lbbInfo2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbInfo2.Enabled = False
        Me.lbbInfo2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbInfo2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lbbInfo2.Location = New System.Drawing.Point(5, 79)
        Me.lbbInfo2.Name = "lbbInfo2"
        Me.lbbInfo2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbInfo2.Size = New System.Drawing.Size(135, 63)
        Me.lbbInfo2.TabIndex = 13
        Me.lbbInfo2.Text = "Das Ergänzen der Autorenliste kann etwas dauern. Bitte um etwas Geduld"
        Me.lbbInfo2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmSuch
        '
        Me.frmSuch.CausesValidation = False
        Me.frmSuch.Controls.Add(Me.txtSuch)
        Me.frmSuch.Controls.Add(Me.cmdSuchAlle)
        Me.frmSuch.Controls.Add(Me.cmdSuch)
        Me.frmSuch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.frmSuch.ForeColor = System.Drawing.Color.Black
        Me.frmSuch.Location = New System.Drawing.Point(266, 38)
        Me.frmSuch.Margin = New System.Windows.Forms.Padding(2)
        Me.frmSuch.Name = "frmSuch"
        Me.frmSuch.Padding = New System.Windows.Forms.Padding(2)
        Me.frmSuch.Size = New System.Drawing.Size(146, 104)
        Me.frmSuch.TabIndex = 14
        Me.frmSuch.TabStop = False
        Me.frmSuch.Text = " Autoren suchen "
        '
        'txtSuch
        '
        Me.txtSuch.AcceptsReturn = True
        Me.txtSuch.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.txtSuch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSuch.CausesValidation = False
        Me.txtSuch.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSuch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSuch.ForeColor = System.Drawing.Color.Black
        Me.txtSuch.Location = New System.Drawing.Point(5, 18)
        Me.txtSuch.MaxLength = 0
        Me.txtSuch.Name = "txtSuch"
        Me.txtSuch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSuch.Size = New System.Drawing.Size(136, 21)
        Me.txtSuch.TabIndex = 17
        Me.txtSuch.Text = "Name Vorname"
        '
        'cmdSuchAlle
        '
        Me.cmdSuchAlle.BackColor = System.Drawing.Color.Silver
        Me.cmdSuchAlle.CausesValidation = False
        Me.cmdSuchAlle.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSuchAlle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSuchAlle.ForeColor = System.Drawing.Color.Black
        Me.cmdSuchAlle.Location = New System.Drawing.Point(5, 74)
        Me.cmdSuchAlle.Name = "cmdSuchAlle"
        Me.cmdSuchAlle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSuchAlle.Size = New System.Drawing.Size(135, 22)
        Me.cmdSuchAlle.TabIndex = 16
        Me.cmdSuchAlle.Text = "alle anzeigen"
        Me.cmdSuchAlle.UseVisualStyleBackColor = False
        '
        'cmdSuch
        '
        Me.cmdSuch.BackColor = System.Drawing.Color.Silver
        Me.cmdSuch.CausesValidation = False
        Me.cmdSuch.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSuch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSuch.ForeColor = System.Drawing.Color.Black
        Me.cmdSuch.Location = New System.Drawing.Point(5, 46)
        Me.cmdSuch.Name = "cmdSuch"
        Me.cmdSuch.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSuch.Size = New System.Drawing.Size(135, 22)
        Me.cmdSuch.TabIndex = 15
        Me.cmdSuch.Text = "suchen"
        Me.cmdSuch.UseVisualStyleBackColor = False
        '
        'frmNeu
        '
        Me.frmNeu.CausesValidation = False
        Me.frmNeu.Controls.Add(Me.cmdAutor)
        Me.frmNeu.Controls.Add(Me.cmdAutorAlle)
        Me.frmNeu.Controls.Add(Me.lbbInfo2)
        Me.frmNeu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.frmNeu.ForeColor = System.Drawing.Color.Black
        Me.frmNeu.Location = New System.Drawing.Point(266, 158)
        Me.frmNeu.Margin = New System.Windows.Forms.Padding(2)
        Me.frmNeu.Name = "frmNeu"
        Me.frmNeu.Padding = New System.Windows.Forms.Padding(2)
        Me.frmNeu.Size = New System.Drawing.Size(146, 147)
        Me.frmNeu.TabIndex = 15
        Me.frmNeu.TabStop = False
        Me.frmNeu.Text = " Autoren eintragen "
        '
        'GroupBox2
        '
        Me.GroupBox2.AccessibleDescription = "frmKill"
        Me.GroupBox2.CausesValidation = False
        Me.GroupBox2.Controls.Add(Me.lbbInfo1)
        Me.GroupBox2.Controls.Add(Me.cmdAutorKill)
        Me.GroupBox2.Controls.Add(Me.cmdAotorKillAll)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(266, 318)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox2.Size = New System.Drawing.Size(146, 116)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = " Autoren löschen "
        '
        'grdAutor
        '
        Me.grdAutor.AllowUserToAddRows = False
        Me.grdAutor.AllowUserToDeleteRows = False
        Me.grdAutor.AllowUserToResizeColumns = False
        Me.grdAutor.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdAutor.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdAutor.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.grdAutor.CausesValidation = False
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(176, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdAutor.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.grdAutor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAutor.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Autor})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(244, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(144, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdAutor.DefaultCellStyle = DataGridViewCellStyle3
        Me.grdAutor.GridColor = System.Drawing.Color.DarkGray
        Me.grdAutor.Location = New System.Drawing.Point(9, 10)
        Me.grdAutor.Margin = New System.Windows.Forms.Padding(2)
        Me.grdAutor.Name = "grdAutor"
        Me.grdAutor.RowTemplate.Height = 24
        Me.grdAutor.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.grdAutor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAutor.Size = New System.Drawing.Size(242, 513)
        Me.grdAutor.TabIndex = 17
        '
        'Autor
        '
        Me.Autor.DataPropertyName = "AUTOR"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Autor.DefaultCellStyle = DataGridViewCellStyle4
        Me.Autor.HeaderText = "Autor"
        Me.Autor.Name = "Autor"
        Me.Autor.ReadOnly = True
        Me.Autor.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Autor.Width = 260
        '
        'fMbnAutor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.CancelButton = Me.cmdRet
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(425, 536)
        Me.ControlBox = False
        Me.Controls.Add(Me.grdAutor)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.frmNeu)
        Me.Controls.Add(Me.frmSuch)
        Me.Controls.Add(Me.lblSeiten)
        Me.Controls.Add(Me.lbbSeiten)
        Me.Controls.Add(Me.lblAnz)
        Me.Controls.Add(Me.lbbAnz)
        Me.Controls.Add(Me.cmdRet)
        Me.Controls.Add(Me.cmdDruck)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fMbnAutor"
        Me.Text = "Namen der Autoren"
        Me.frmSuch.ResumeLayout(False)
        Me.frmSuch.PerformLayout()
        Me.frmNeu.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.grdAutor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents cmdRet As System.Windows.Forms.Button
    Public WithEvents cmdDruck As System.Windows.Forms.Button
    Public WithEvents lbbInfo1 As System.Windows.Forms.Label
    Public WithEvents cmdAutorKill As System.Windows.Forms.Button
    Public WithEvents cmdAutorAlle As System.Windows.Forms.Button
    Public WithEvents cmdAotorKillAll As System.Windows.Forms.Button
    Public WithEvents cmdAutor As System.Windows.Forms.Button
    Public WithEvents lblSeiten As System.Windows.Forms.Label
    Public WithEvents lbbSeiten As System.Windows.Forms.Label
    Public WithEvents lblAnz As System.Windows.Forms.Label
    Public WithEvents lbbAnz As System.Windows.Forms.Label
    Public WithEvents lbbInfo2 As System.Windows.Forms.Label
    Friend WithEvents frmSuch As System.Windows.Forms.GroupBox
    Public WithEvents txtSuch As System.Windows.Forms.TextBox
    Public WithEvents cmdSuchAlle As System.Windows.Forms.Button
    Public WithEvents cmdSuch As System.Windows.Forms.Button
    Friend WithEvents frmNeu As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents grdAutor As System.Windows.Forms.DataGridView
    Friend WithEvents Autor As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
