<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class fMbnImport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnImport))
        Me.frmErgBib = New System.Windows.Forms.GroupBox()
        Me.txtWabu = New System.Windows.Forms.TextBox()
        Me.lbbExport2 = New System.Windows.Forms.Label()
        Me.frmDoppelteNummern = New System.Windows.Forms.GroupBox()
        Me.lbbVersatz1 = New System.Windows.Forms.Label()
        Me.lbbVersatz = New System.Windows.Forms.Label()
        Me.txtVersatz = New System.Windows.Forms.TextBox()
        Me.rbtVersatz = New System.Windows.Forms.RadioButton()
        Me.rbtHinten = New System.Windows.Forms.RadioButton()
        Me.rbtIgnorieren = New System.Windows.Forms.RadioButton()
        Me.cmdDruck = New System.Windows.Forms.Button()
        Me.cmdRet = New System.Windows.Forms.Button()
        Me.lstImport = New System.Windows.Forms.ListBox()
        Me.frmFormat = New System.Windows.Forms.GroupBox()
        Me.lbbFormat = New System.Windows.Forms.Label()
        Me.rbtStrPkt = New System.Windows.Forms.RadioButton()
        Me.rbtTab = New System.Windows.Forms.RadioButton()
        Me.cmdImport = New System.Windows.Forms.Button()
        Me.lblAnzOk = New System.Windows.Forms.Label()
        Me.lbbAnzOk = New System.Windows.Forms.Label()
        Me.lbbListe = New System.Windows.Forms.Label()
        Me.lbbList2 = New System.Windows.Forms.Label()
        Me.lblAnzX = New System.Windows.Forms.Label()
        Me.lbbAnzX = New System.Windows.Forms.Label()
        Me.frmErgBib.SuspendLayout()
        Me.frmDoppelteNummern.SuspendLayout()
        Me.frmFormat.SuspendLayout()
        Me.SuspendLayout()
        '
        'frmErgBib
        '
        Me.frmErgBib.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.frmErgBib.CausesValidation = False
        Me.frmErgBib.Controls.Add(Me.txtWabu)
        Me.frmErgBib.Controls.Add(Me.lbbExport2)
        Me.frmErgBib.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmErgBib.ForeColor = System.Drawing.Color.Black
        Me.frmErgBib.Location = New System.Drawing.Point(16, 340)
        Me.frmErgBib.Name = "frmErgBib"
        Me.frmErgBib.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmErgBib.Size = New System.Drawing.Size(294, 110)
        Me.frmErgBib.TabIndex = 28
        Me.frmErgBib.TabStop = False
        Me.frmErgBib.Text = " Kennung für Ergänzungsbibliothek "
        '
        'txtWabu
        '
        Me.txtWabu.AcceptsReturn = True
        Me.txtWabu.BackColor = System.Drawing.SystemColors.Window
        Me.txtWabu.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtWabu.CausesValidation = False
        Me.txtWabu.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtWabu.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWabu.ForeColor = System.Drawing.Color.Black
        Me.txtWabu.Location = New System.Drawing.Point(91, 74)
        Me.txtWabu.MaxLength = 0
        Me.txtWabu.Name = "txtWabu"
        Me.txtWabu.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtWabu.Size = New System.Drawing.Size(114, 22)
        Me.txtWabu.TabIndex = 9
        Me.txtWabu.Text = "MPS-07.02"
        Me.txtWabu.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbbExport2
        '
        Me.lbbExport2.BackColor = System.Drawing.Color.Transparent
        Me.lbbExport2.CausesValidation = False
        Me.lbbExport2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbExport2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbExport2.ForeColor = System.Drawing.Color.Black
        Me.lbbExport2.Location = New System.Drawing.Point(13, 17)
        Me.lbbExport2.Name = "lbbExport2"
        Me.lbbExport2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbExport2.Size = New System.Drawing.Size(269, 54)
        Me.lbbExport2.TabIndex = 15
        Me.lbbExport2.Text = "Ist eine Kennung hier eingetragen, so überschreibt sie allenfalls Kennungen die i" &
    "n der Importdatei angegeben sind!"
        '
        'frmDoppelteNummern
        '
        Me.frmDoppelteNummern.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.frmDoppelteNummern.CausesValidation = False
        Me.frmDoppelteNummern.Controls.Add(Me.lbbVersatz1)
        Me.frmDoppelteNummern.Controls.Add(Me.lbbVersatz)
        Me.frmDoppelteNummern.Controls.Add(Me.txtVersatz)
        Me.frmDoppelteNummern.Controls.Add(Me.rbtVersatz)
        Me.frmDoppelteNummern.Controls.Add(Me.rbtHinten)
        Me.frmDoppelteNummern.Controls.Add(Me.rbtIgnorieren)
        Me.frmDoppelteNummern.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmDoppelteNummern.ForeColor = System.Drawing.Color.Black
        Me.frmDoppelteNummern.Location = New System.Drawing.Point(16, 190)
        Me.frmDoppelteNummern.Name = "frmDoppelteNummern"
        Me.frmDoppelteNummern.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmDoppelteNummern.Size = New System.Drawing.Size(294, 136)
        Me.frmDoppelteNummern.TabIndex = 27
        Me.frmDoppelteNummern.TabStop = False
        Me.frmDoppelteNummern.Text = " Vergabe der Mediennummern beim Import "
        '
        'lbbVersatz1
        '
        Me.lbbVersatz1.AutoSize = True
        Me.lbbVersatz1.BackColor = System.Drawing.Color.Transparent
        Me.lbbVersatz1.CausesValidation = False
        Me.lbbVersatz1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbVersatz1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbVersatz1.ForeColor = System.Drawing.Color.Black
        Me.lbbVersatz1.Location = New System.Drawing.Point(38, 100)
        Me.lbbVersatz1.Name = "lbbVersatz1"
        Me.lbbVersatz1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbVersatz1.Size = New System.Drawing.Size(69, 15)
        Me.lbbVersatz1.TabIndex = 27
        Me.lbbVersatz1.Text = "Versatz von"
        '
        'lbbVersatz
        '
        Me.lbbVersatz.AutoSize = True
        Me.lbbVersatz.BackColor = System.Drawing.Color.Transparent
        Me.lbbVersatz.CausesValidation = False
        Me.lbbVersatz.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbVersatz.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbVersatz.ForeColor = System.Drawing.Color.Black
        Me.lbbVersatz.Location = New System.Drawing.Point(173, 100)
        Me.lbbVersatz.Name = "lbbVersatz"
        Me.lbbVersatz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbVersatz.Size = New System.Drawing.Size(52, 15)
        Me.lbbVersatz.TabIndex = 26
        Me.lbbVersatz.Text = "anfügen"
        '
        'txtVersatz
        '
        Me.txtVersatz.AcceptsReturn = True
        Me.txtVersatz.BackColor = System.Drawing.SystemColors.Window
        Me.txtVersatz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVersatz.CausesValidation = False
        Me.txtVersatz.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtVersatz.ForeColor = System.Drawing.Color.Black
        Me.txtVersatz.Location = New System.Drawing.Point(113, 98)
        Me.txtVersatz.MaxLength = 0
        Me.txtVersatz.Name = "txtVersatz"
        Me.txtVersatz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtVersatz.Size = New System.Drawing.Size(51, 21)
        Me.txtVersatz.TabIndex = 8
        Me.txtVersatz.Text = "10000"
        Me.txtVersatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rbtVersatz
        '
        Me.rbtVersatz.AutoSize = True
        Me.rbtVersatz.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.rbtVersatz.CausesValidation = False
        Me.rbtVersatz.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtVersatz.ForeColor = System.Drawing.Color.Black
        Me.rbtVersatz.Location = New System.Drawing.Point(16, 69)
        Me.rbtVersatz.Name = "rbtVersatz"
        Me.rbtVersatz.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtVersatz.Size = New System.Drawing.Size(202, 19)
        Me.rbtVersatz.TabIndex = 7
        Me.rbtVersatz.TabStop = True
        Me.rbtVersatz.Text = "Alle Mediennummern mit einem"
        Me.rbtVersatz.UseVisualStyleBackColor = False
        '
        'rbtHinten
        '
        Me.rbtHinten.AutoSize = True
        Me.rbtHinten.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.rbtHinten.CausesValidation = False
        Me.rbtHinten.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtHinten.ForeColor = System.Drawing.Color.Black
        Me.rbtHinten.Location = New System.Drawing.Point(16, 44)
        Me.rbtHinten.Name = "rbtHinten"
        Me.rbtHinten.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtHinten.Size = New System.Drawing.Size(178, 19)
        Me.rbtHinten.TabIndex = 6
        Me.rbtHinten.TabStop = True
        Me.rbtHinten.Text = "Alle Medien  hinten anfügen"
        Me.rbtHinten.UseVisualStyleBackColor = False
        '
        'rbtIgnorieren
        '
        Me.rbtIgnorieren.AutoSize = True
        Me.rbtIgnorieren.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.rbtIgnorieren.CausesValidation = False
        Me.rbtIgnorieren.Checked = True
        Me.rbtIgnorieren.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtIgnorieren.ForeColor = System.Drawing.Color.Black
        Me.rbtIgnorieren.Location = New System.Drawing.Point(16, 20)
        Me.rbtIgnorieren.Name = "rbtIgnorieren"
        Me.rbtIgnorieren.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rbtIgnorieren.Size = New System.Drawing.Size(232, 19)
        Me.rbtIgnorieren.TabIndex = 5
        Me.rbtIgnorieren.TabStop = True
        Me.rbtIgnorieren.Text = "Vorhandene Medien nicht importieren"
        Me.rbtIgnorieren.UseVisualStyleBackColor = False
        '
        'cmdDruck
        '
        Me.cmdDruck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDruck.BackColor = System.Drawing.Color.Silver
        Me.cmdDruck.CausesValidation = False
        Me.cmdDruck.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDruck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDruck.ForeColor = System.Drawing.Color.Black
        Me.cmdDruck.Location = New System.Drawing.Point(198, 527)
        Me.cmdDruck.Name = "cmdDruck"
        Me.cmdDruck.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDruck.Size = New System.Drawing.Size(112, 24)
        Me.cmdDruck.TabIndex = 31
        Me.cmdDruck.Text = "Drucken"
        Me.cmdDruck.UseVisualStyleBackColor = False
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
        Me.cmdRet.Location = New System.Drawing.Point(16, 527)
        Me.cmdRet.Name = "cmdRet"
        Me.cmdRet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRet.Size = New System.Drawing.Size(112, 24)
        Me.cmdRet.TabIndex = 32
        Me.cmdRet.Text = "Zurück"
        Me.cmdRet.UseVisualStyleBackColor = False
        '
        'lstImport
        '
        Me.lstImport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstImport.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.lstImport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstImport.CausesValidation = False
        Me.lstImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstImport.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstImport.ForeColor = System.Drawing.Color.Black
        Me.lstImport.ItemHeight = 15
        Me.lstImport.Location = New System.Drawing.Point(331, 54)
        Me.lstImport.Name = "lstImport"
        Me.lstImport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstImport.Size = New System.Drawing.Size(372, 497)
        Me.lstImport.TabIndex = 33
        '
        'frmFormat
        '
        Me.frmFormat.CausesValidation = False
        Me.frmFormat.Controls.Add(Me.lbbFormat)
        Me.frmFormat.Controls.Add(Me.rbtStrPkt)
        Me.frmFormat.Controls.Add(Me.rbtTab)
        Me.frmFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmFormat.ForeColor = System.Drawing.Color.Black
        Me.frmFormat.Location = New System.Drawing.Point(16, 16)
        Me.frmFormat.Name = "frmFormat"
        Me.frmFormat.Size = New System.Drawing.Size(294, 160)
        Me.frmFormat.TabIndex = 35
        Me.frmFormat.TabStop = False
        Me.frmFormat.Text = " Import-Format "
        '
        'lbbFormat
        '
        Me.lbbFormat.BackColor = System.Drawing.Color.Transparent
        Me.lbbFormat.CausesValidation = False
        Me.lbbFormat.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbFormat.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbFormat.ForeColor = System.Drawing.Color.Black
        Me.lbbFormat.Location = New System.Drawing.Point(13, 67)
        Me.lbbFormat.Name = "lbbFormat"
        Me.lbbFormat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbFormat.Size = New System.Drawing.Size(269, 80)
        Me.lbbFormat.TabIndex = 16
        Me.lbbFormat.Text = "Der Import von Mediendaten aus " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "MAB2-Dateien ist nicht vorgesehen." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Das Format unterstützt wed" &
    "er " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mediennummern noch  eine Systematik." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bitte benutzen Sie dafür das Internet "
        Me.lbbFormat.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'rbtStrPkt
        '
        Me.rbtStrPkt.AutoSize = True
        Me.rbtStrPkt.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.rbtStrPkt.CausesValidation = False
        Me.rbtStrPkt.Cursor = System.Windows.Forms.Cursors.Default
        Me.rbtStrPkt.ForeColor = System.Drawing.Color.Black
        Me.rbtStrPkt.Location = New System.Drawing.Point(15, 44)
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
        'cmdImport
        '
        Me.cmdImport.BackColor = System.Drawing.Color.Silver
        Me.cmdImport.CausesValidation = False
        Me.cmdImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdImport.ForeColor = System.Drawing.Color.Black
        Me.cmdImport.Location = New System.Drawing.Point(76, 476)
        Me.cmdImport.Name = "cmdImport"
        Me.cmdImport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdImport.Size = New System.Drawing.Size(168, 33)
        Me.cmdImport.TabIndex = 0
        Me.cmdImport.Text = "Importieren"
        Me.cmdImport.UseVisualStyleBackColor = False
        '
        'lblAnzOk
        '
        Me.lblAnzOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAnzOk.BackColor = System.Drawing.Color.Yellow
        Me.lblAnzOk.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAnzOk.CausesValidation = False
        Me.lblAnzOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAnzOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnzOk.ForeColor = System.Drawing.Color.Black
        Me.lblAnzOk.Location = New System.Drawing.Point(650, 32)
        Me.lblAnzOk.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAnzOk.Name = "lblAnzOk"
        Me.lblAnzOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAnzOk.Size = New System.Drawing.Size(53, 16)
        Me.lblAnzOk.TabIndex = 36
        Me.lblAnzOk.Text = "7777"
        Me.lblAnzOk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbbAnzOk
        '
        Me.lbbAnzOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbbAnzOk.AutoSize = True
        Me.lbbAnzOk.BackColor = System.Drawing.Color.Transparent
        Me.lbbAnzOk.CausesValidation = False
        Me.lbbAnzOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAnzOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAnzOk.ForeColor = System.Drawing.Color.Black
        Me.lbbAnzOk.Location = New System.Drawing.Point(653, 16)
        Me.lbbAnzOk.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbbAnzOk.Name = "lbbAnzOk"
        Me.lbbAnzOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAnzOk.Size = New System.Drawing.Size(50, 13)
        Me.lbbAnzOk.TabIndex = 37
        Me.lbbAnzOk.Text = "Importiert"
        Me.lbbAnzOk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbbListe
        '
        Me.lbbListe.AutoSize = True
        Me.lbbListe.BackColor = System.Drawing.Color.Transparent
        Me.lbbListe.CausesValidation = False
        Me.lbbListe.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbListe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbListe.ForeColor = System.Drawing.Color.Black
        Me.lbbListe.Location = New System.Drawing.Point(331, 11)
        Me.lbbListe.Name = "lbbListe"
        Me.lbbListe.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbListe.Size = New System.Drawing.Size(82, 15)
        Me.lbbListe.TabIndex = 38
        Me.lbbListe.Text = "Medienliste"
        Me.lbbListe.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbbList2
        '
        Me.lbbList2.AutoSize = True
        Me.lbbList2.BackColor = System.Drawing.Color.Transparent
        Me.lbbList2.CausesValidation = False
        Me.lbbList2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbList2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbList2.ForeColor = System.Drawing.Color.Black
        Me.lbbList2.Location = New System.Drawing.Point(331, 32)
        Me.lbbList2.Name = "lbbList2"
        Me.lbbList2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbList2.Size = New System.Drawing.Size(225, 15)
        Me.lbbList2.TabIndex = 40
        Me.lbbList2.Text = "Nicht importierte Medien beginnen mit *"
        Me.lbbList2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAnzX
        '
        Me.lblAnzX.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAnzX.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblAnzX.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAnzX.CausesValidation = False
        Me.lblAnzX.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAnzX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnzX.ForeColor = System.Drawing.Color.Black
        Me.lblAnzX.Location = New System.Drawing.Point(579, 32)
        Me.lblAnzX.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblAnzX.Name = "lblAnzX"
        Me.lblAnzX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAnzX.Size = New System.Drawing.Size(53, 16)
        Me.lblAnzX.TabIndex = 43
        Me.lblAnzX.Text = "7777"
        Me.lblAnzX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbbAnzX
        '
        Me.lbbAnzX.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbbAnzX.AutoSize = True
        Me.lbbAnzX.BackColor = System.Drawing.Color.Transparent
        Me.lbbAnzX.CausesValidation = False
        Me.lbbAnzX.Cursor = System.Windows.Forms.Cursors.Default
        Me.lbbAnzX.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbbAnzX.ForeColor = System.Drawing.Color.Black
        Me.lbbAnzX.Location = New System.Drawing.Point(574, 16)
        Me.lbbAnzX.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbbAnzX.Name = "lbbAnzX"
        Me.lbbAnzX.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lbbAnzX.Size = New System.Drawing.Size(65, 13)
        Me.lbbAnzX.TabIndex = 44
        Me.lbbAnzX.Text = "Abgewiesen"
        Me.lbbAnzX.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'fMbnImport
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.CausesValidation = False
        Me.ClientSize = New System.Drawing.Size(727, 570)
        Me.Controls.Add(Me.lblAnzX)
        Me.Controls.Add(Me.lbbAnzX)
        Me.Controls.Add(Me.lbbList2)
        Me.Controls.Add(Me.lbbListe)
        Me.Controls.Add(Me.lblAnzOk)
        Me.Controls.Add(Me.lbbAnzOk)
        Me.Controls.Add(Me.cmdImport)
        Me.Controls.Add(Me.frmFormat)
        Me.Controls.Add(Me.lstImport)
        Me.Controls.Add(Me.cmdDruck)
        Me.Controls.Add(Me.cmdRet)
        Me.Controls.Add(Me.frmErgBib)
        Me.Controls.Add(Me.frmDoppelteNummern)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "fMbnImport"
        Me.Text = "Mediendaten Import"
        Me.frmErgBib.ResumeLayout(False)
        Me.frmErgBib.PerformLayout()
        Me.frmDoppelteNummern.ResumeLayout(False)
        Me.frmDoppelteNummern.PerformLayout()
        Me.frmFormat.ResumeLayout(False)
        Me.frmFormat.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents frmErgBib As GroupBox
    Public WithEvents txtWabu As TextBox
    Public WithEvents lbbExport2 As Label
    Public WithEvents frmDoppelteNummern As GroupBox
    Public WithEvents lbbVersatz As Label
    Public WithEvents txtVersatz As TextBox
    Public WithEvents rbtVersatz As RadioButton
    Public WithEvents rbtHinten As RadioButton
    Public WithEvents rbtIgnorieren As RadioButton
    Public WithEvents cmdDruck As Button
    Public WithEvents cmdRet As Button
    Public WithEvents lstImport As ListBox
    Friend WithEvents frmFormat As GroupBox
    Public WithEvents cmdImport As Button
    Public WithEvents rbtStrPkt As RadioButton
    Public WithEvents rbtTab As RadioButton
    Public WithEvents lblAnzOk As Label
    Public WithEvents lbbAnzOk As Label
    Public WithEvents lbbFormat As Label
    Public WithEvents lbbListe As Label
    Public WithEvents lbbList2 As Label
    Public WithEvents lblAnzX As Label
    Public WithEvents lbbAnzX As Label
    Public WithEvents lbbVersatz1 As Label
End Class
