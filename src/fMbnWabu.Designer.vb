Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMbnWabu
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnWabu))
        Me.lstWabuArt = New System.Windows.Forms.ComboBox()
        Me.cmdKill = New System.Windows.Forms.Button()
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.lbbWabuArt = New System.Windows.Forms.Label()
        Me.lbbRet = New System.Windows.Forms.Label()
        Me.lblEntl = New System.Windows.Forms.Label()
        Me.cmdDruck = New System.Windows.Forms.Button()
        Me.frmMedienListe = New System.Windows.Forms.GroupBox()
        Me.lbbAnz = New System.Windows.Forms.Label()
        Me.lblAnz = New System.Windows.Forms.Label()
        Me.rbtRet = New System.Windows.Forms.RadioButton()
        Me.rbtEntl = New System.Windows.Forms.RadioButton()
        Me.lstWaBu = New System.Windows.Forms.ListBox()
        Me.lbbEntl = New System.Windows.Forms.Label()
        Me.lblRet = New System.Windows.Forms.Label()
        Me.lbbSum = New System.Windows.Forms.Label()
        Me.lblSum = New System.Windows.Forms.Label()
        Me.frmMedienListe.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstWabuArt
        '
        Me.lstWabuArt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.lstWabuArt.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.lstWabuArt.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lstWabuArt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstWabuArt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstWabuArt.ForeColor = System.Drawing.Color.Black
        Me.lstWabuArt.Location = New System.Drawing.Point(15, 27)
        Me.lstWabuArt.Name = "lstWabuArt"
        Me.lstWabuArt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstWabuArt.Size = New System.Drawing.Size(189, 23)
        Me.lstWabuArt.TabIndex = 0
        Me.lstWabuArt.Text = "lstWabuArt"
        '
        'cmdKill
        '
        Me.cmdKill.BackColor = System.Drawing.Color.Silver
        Me.cmdKill.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdKill.ForeColor = System.Drawing.Color.Black
        Me.cmdKill.Location = New System.Drawing.Point(34, 175)
        Me.cmdKill.Name = "cmdKill"
        Me.cmdKill.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdKill.Size = New System.Drawing.Size(144, 43)
        Me.cmdKill.TabIndex = 2
        Me.cmdKill.Text = "Zur Rückgabe bereite Medien löschen"
        Me.cmdKill.UseVisualStyleBackColor = False
        '
        'cmdRet
        '
        Me.cmdRet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdRet.BackColor = System.Drawing.Color.Silver
        Me.cmdRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRet.ForeColor = System.Drawing.Color.Black
        Me.cmdRet.Location = New System.Drawing.Point(34, 340)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(88, 31)
        Me.cmdRet.TabIndex = 1
        Me.cmdRet.Text = "Zurück"
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'lbbWabuArt
        '
        Me.lbbWabuArt.AutoSize = True
        Me.lbbWabuArt.BackColor = System.Drawing.Color.Transparent
        Me.lbbWabuArt.CausesValidation = False
        Me.lbbWabuArt.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbWabuArt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbWabuArt.ForeColor = System.Drawing.Color.Black
        Me.lbbWabuArt.Location = New System.Drawing.Point(12, 9)
        Me.lbbWabuArt.Name = "lbbWabuArt"
        Me.lbbWabuArt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbWabuArt.Size = New System.Drawing.Size(200, 15)
        Me.lbbWabuArt.TabIndex = 10
        Me.lbbWabuArt.Text = "Kennung der Ergänzungsbibliothek"
        '
        'lbbRet
        '
        Me.lbbRet.AutoSize = True
        Me.lbbRet.BackColor = System.Drawing.Color.Transparent
        Me.lbbRet.CausesValidation = False
        Me.lbbRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbRet.ForeColor = System.Drawing.Color.Black
        Me.lbbRet.Location = New System.Drawing.Point(36, 63)
        Me.lbbRet.Name = "lbbRet"
        Me.lbbRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbRet.Size = New System.Drawing.Size(103, 13)
        Me.lbbRet.TabIndex = 7
        Me.lbbRet.Text = "zur Rückgabe bereit"
        Me.lbbRet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblEntl
        '
        Me.lblEntl.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.lblEntl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEntl.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEntl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntl.ForeColor = System.Drawing.Color.Black
        Me.lblEntl.Location = New System.Drawing.Point(141, 87)
        Me.lblEntl.Name = "lblEntl"
        Me.lblEntl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEntl.Size = New System.Drawing.Size(38, 19)
        Me.lblEntl.TabIndex = 5
        Me.lblEntl.Text = "555"
        Me.lblEntl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdDruck
        '
        Me.cmdDruck.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDruck.BackColor = System.Drawing.Color.Silver
        Me.cmdDruck.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDruck.ForeColor = System.Drawing.Color.Black
        Me.cmdDruck.Location = New System.Drawing.Point(325, 25)
        Me.cmdDruck.Name = "cmdDruck"
        Me.cmdDruck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDruck.Size = New System.Drawing.Size(81, 25)
        Me.cmdDruck.TabIndex = 2
        Me.cmdDruck.Text = "Drucken"
        Me.cmdDruck.UseVisualStyleBackColor = False
        '
        'frmMedienListe
        '
        Me.frmMedienListe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.frmMedienListe.CausesValidation = False
        Me.frmMedienListe.Controls.Add(Me.lbbAnz)
        Me.frmMedienListe.Controls.Add(Me.lblAnz)
        Me.frmMedienListe.Controls.Add(Me.rbtRet)
        Me.frmMedienListe.Controls.Add(Me.cmdDruck)
        Me.frmMedienListe.Controls.Add(Me.rbtEntl)
        Me.frmMedienListe.Controls.Add(Me.lstWaBu)
        Me.frmMedienListe.Location = New System.Drawing.Point(218, 12)
        Me.frmMedienListe.Name = "frmMedienListe"
        Me.frmMedienListe.Size = New System.Drawing.Size(418, 379)
        Me.frmMedienListe.TabIndex = 3
        Me.frmMedienListe.TabStop = False
        Me.frmMedienListe.Text = " Medienliste "
        '
        'lbbAnz
        '
        Me.lbbAnz.AutoSize = True
        Me.lbbAnz.BackColor = System.Drawing.Color.Transparent
        Me.lbbAnz.CausesValidation = False
        Me.lbbAnz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAnz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAnz.ForeColor = System.Drawing.Color.Black
        Me.lbbAnz.Location = New System.Drawing.Point(208, 16)
        Me.lbbAnz.Name = "lbbAnz"
        Me.lbbAnz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAnz.Size = New System.Drawing.Size(54, 13)
        Me.lbbAnz.TabIndex = 11
        Me.lbbAnz.Text = "Angezeigt"
        Me.lbbAnz.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAnz
        '
        Me.lblAnz.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.lblAnz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAnz.CausesValidation = False
        Me.lblAnz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAnz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnz.ForeColor = System.Drawing.Color.Black
        Me.lblAnz.Location = New System.Drawing.Point(216, 32)
        Me.lblAnz.Name = "lblAnz"
        Me.lblAnz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAnz.Size = New System.Drawing.Size(38, 19)
        Me.lblAnz.TabIndex = 10
        Me.lblAnz.Text = "555"
        Me.lblAnz.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rbtRet
        '
        Me.rbtRet.AutoSize = True
        Me.rbtRet.BackColor = System.Drawing.Color.Transparent
        Me.rbtRet.Checked = True
        Me.rbtRet.Location = New System.Drawing.Point(13, 15)
        Me.rbtRet.Name = "rbtRet"
        Me.rbtRet.Size = New System.Drawing.Size(165, 17)
        Me.rbtRet.TabIndex = 0
        Me.rbtRet.TabStop = True
        Me.rbtRet.Text = "zur Rückgabe bereite Medien"
        Me.rbtRet.UseVisualStyleBackColor = False
        '
        'rbtEntl
        '
        Me.rbtEntl.AutoSize = True
        Me.rbtEntl.BackColor = System.Drawing.Color.Transparent
        Me.rbtEntl.Location = New System.Drawing.Point(13, 36)
        Me.rbtEntl.Name = "rbtEntl"
        Me.rbtEntl.Size = New System.Drawing.Size(134, 17)
        Me.rbtEntl.TabIndex = 1
        Me.rbtEntl.Text = "noch entlehnte Medien"
        Me.rbtEntl.UseVisualStyleBackColor = False
        '
        'lstWaBu
        '
        Me.lstWaBu.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstWaBu.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lstWaBu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstWaBu.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstWaBu.ForeColor = System.Drawing.Color.Black
        Me.lstWaBu.FormattingEnabled = True
        Me.lstWaBu.ItemHeight = 16
        Me.lstWaBu.Location = New System.Drawing.Point(6, 59)
        Me.lstWaBu.Name = "lstWaBu"
        Me.lstWaBu.Size = New System.Drawing.Size(400, 306)
        Me.lstWaBu.TabIndex = 3
        '
        'lbbEntl
        '
        Me.lbbEntl.AutoSize = True
        Me.lbbEntl.BackColor = System.Drawing.Color.Transparent
        Me.lbbEntl.CausesValidation = False
        Me.lbbEntl.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbEntl.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbEntl.ForeColor = System.Drawing.Color.Black
        Me.lbbEntl.Location = New System.Drawing.Point(67, 89)
        Me.lbbEntl.Name = "lbbEntl"
        Me.lbbEntl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbEntl.Size = New System.Drawing.Size(73, 13)
        Me.lbbEntl.TabIndex = 8
        Me.lbbEntl.Text = "noch Entlehnt"
        Me.lbbEntl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRet
        '
        Me.lblRet.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.lblRet.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblRet.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRet.ForeColor = System.Drawing.Color.Black
        Me.lblRet.Location = New System.Drawing.Point(141, 61)
        Me.lblRet.Name = "lblRet"
        Me.lblRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRet.Size = New System.Drawing.Size(38, 19)
        Me.lblRet.TabIndex = 4
        Me.lblRet.Text = "555"
        Me.lblRet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbbSum
        '
        Me.lbbSum.AutoSize = True
        Me.lbbSum.BackColor = System.Drawing.Color.Transparent
        Me.lbbSum.CausesValidation = False
        Me.lbbSum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbSum.ForeColor = System.Drawing.Color.Black
        Me.lbbSum.Location = New System.Drawing.Point(97, 118)
        Me.lbbSum.Name = "lbbSum"
        Me.lbbSum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbSum.Size = New System.Drawing.Size(42, 13)
        Me.lbbSum.TabIndex = 9
        Me.lbbSum.Text = "Summe"
        Me.lbbSum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSum
        '
        Me.lblSum.BackColor = System.Drawing.Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(144, Byte), Integer))
        Me.lblSum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblSum.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSum.ForeColor = System.Drawing.Color.Black
        Me.lblSum.Location = New System.Drawing.Point(141, 115)
        Me.lblSum.Name = "lblSum"
        Me.lblSum.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSum.Size = New System.Drawing.Size(38, 19)
        Me.lblSum.TabIndex = 6
        Me.lblSum.Text = "555"
        Me.lblSum.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fMbnWabu
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(646, 401)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbbSum)
        Me.Controls.Add(Me.lblSum)
        Me.Controls.Add(Me.lbbEntl)
        Me.Controls.Add(Me.lblRet)
        Me.Controls.Add(Me.frmMedienListe)
        Me.Controls.Add(Me.lbbRet)
        Me.Controls.Add(Me.lblEntl)
        Me.Controls.Add(Me.lstWabuArt)
        Me.Controls.Add(Me.cmdKill)
        Me.Controls.Add(Me.cmdRet)
        Me.Controls.Add(Me.lbbWabuArt)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "fMbnWabu"
        Me.Text = "Medien aus Ergänzungsbibliothek"
        Me.frmMedienListe.ResumeLayout(False)
        Me.frmMedienListe.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Public WithEvents lstWabuArt As ComboBox
    Public WithEvents cmdKill As Button
    Public WithEvents cmdRet As Button
    Public WithEvents lbbWabuArt As Label
    Public WithEvents lbbRet As Label
    Public WithEvents lblEntl As Label
    Public WithEvents cmdDruck As Button
    Friend WithEvents frmMedienListe As GroupBox
    Friend WithEvents rbtRet As RadioButton
    Friend WithEvents rbtEntl As RadioButton
    Friend WithEvents lstWaBu As ListBox
    Public WithEvents lbbEntl As Label
    Public WithEvents lblRet As Label
    Public WithEvents lbbSum As Label
    Public WithEvents lblSum As Label
    Public WithEvents lbbAnz As Label
    Public WithEvents lblAnz As Label
End Class
