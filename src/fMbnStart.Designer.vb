<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fMbnStart
	Inherits System.Windows.Forms.Form

	'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Wird vom Windows Form-Designer benötigt.
	Private components As System.ComponentModel.IContainer

	'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
	'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
	'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fMbnStart))
		Me.frmWahl = New System.Windows.Forms.GroupBox()
		Me.cmdWeiter = New System.Windows.Forms.Button()
		Me.txtPw = New System.Windows.Forms.TextBox()
		Me.lbbPw = New System.Windows.Forms.Label()
		Me.rbtLeiter = New System.Windows.Forms.RadioButton()
		Me.rbtMitarbeiter = New System.Windows.Forms.RadioButton()
		Me.cmdEnd = New System.Windows.Forms.Button()
		Me.txtDatum = New System.Windows.Forms.TextBox()
		Me.lbbMed = New System.Windows.Forms.Label()
		Me.lblInterNetDa = New System.Windows.Forms.Label()
		Me.lblLizenz = New System.Windows.Forms.Label()
		Me.lblNoEuro = New System.Windows.Forms.Label()
		Me.lblVoraus = New System.Windows.Forms.Label()
		Me.lblAktion = New System.Windows.Forms.Label()
		Me.lblDruckerDa = New System.Windows.Forms.Label()
		Me.lblBibOrt = New System.Windows.Forms.Label()
		Me.lblBibName = New System.Windows.Forms.Label()
		Me.lbbDatum = New System.Windows.Forms.Label()
		Me.lblVersion = New System.Windows.Forms.Label()
		Me.lblMed = New System.Windows.Forms.Label()
		Me.lblBen = New System.Windows.Forms.Label()
		Me.lblEntlJ = New System.Windows.Forms.Label()
		Me.lblEntl = New System.Windows.Forms.Label()
		Me.lbbEntl = New System.Windows.Forms.Label()
		Me.lbbEntlJ = New System.Windows.Forms.Label()
		Me.lbbBen = New System.Windows.Forms.Label()
		Me.lbbTitel = New System.Windows.Forms.Label()
		Me.frmWahl.SuspendLayout()
		Me.SuspendLayout()
		'
		'frmWahl
		'
		Me.frmWahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.frmWahl.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
		Me.frmWahl.CausesValidation = False
		Me.frmWahl.Controls.Add(Me.cmdWeiter)
		Me.frmWahl.Controls.Add(Me.txtPw)
		Me.frmWahl.Controls.Add(Me.lbbPw)
		Me.frmWahl.Controls.Add(Me.rbtLeiter)
		Me.frmWahl.Controls.Add(Me.rbtMitarbeiter)
		Me.frmWahl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmWahl.ForeColor = System.Drawing.Color.Black
		Me.frmWahl.Location = New System.Drawing.Point(313, 114)
		Me.frmWahl.Name = "frmWahl"
		Me.frmWahl.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmWahl.Size = New System.Drawing.Size(223, 93)
		Me.frmWahl.TabIndex = 0
		Me.frmWahl.TabStop = False
		Me.frmWahl.Text = " weiter als "
		'
		'cmdWeiter
		'
		Me.cmdWeiter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(208, Byte), Integer))
		Me.cmdWeiter.CausesValidation = False
		Me.cmdWeiter.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdWeiter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdWeiter.ForeColor = System.Drawing.Color.Black
		Me.cmdWeiter.Location = New System.Drawing.Point(100, 16)
		Me.cmdWeiter.Name = "cmdWeiter"
		Me.cmdWeiter.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdWeiter.Size = New System.Drawing.Size(103, 37)
		Me.cmdWeiter.TabIndex = 0
		Me.cmdWeiter.Text = "weiter ->"
		Me.cmdWeiter.UseVisualStyleBackColor = False
		'
		'txtPw
		'
		Me.txtPw.AcceptsReturn = True
		Me.txtPw.BackColor = System.Drawing.SystemColors.Window
		Me.txtPw.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtPw.CausesValidation = False
		Me.txtPw.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPw.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPw.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPw.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtPw.Location = New System.Drawing.Point(100, 60)
		Me.txtPw.MaxLength = 0
		Me.txtPw.Name = "txtPw"
		Me.txtPw.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtPw.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPw.Size = New System.Drawing.Size(103, 22)
		Me.txtPw.TabIndex = 3
		Me.txtPw.Text = "Passwortwwww"
		'
		'lbbPw
		'
		Me.lbbPw.AutoSize = True
		Me.lbbPw.BackColor = System.Drawing.Color.Transparent
		Me.lbbPw.CausesValidation = False
		Me.lbbPw.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbbPw.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbbPw.ForeColor = System.Drawing.Color.Black
		Me.lbbPw.Location = New System.Drawing.Point(16, 62)
		Me.lbbPw.Name = "lbbPw"
		Me.lbbPw.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbbPw.Size = New System.Drawing.Size(63, 16)
		Me.lbbPw.TabIndex = 4
		Me.lbbPw.Text = "Passwort"
		Me.lbbPw.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'rbtLeiter
		'
		Me.rbtLeiter.AutoSize = True
		Me.rbtLeiter.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
		Me.rbtLeiter.CausesValidation = False
		Me.rbtLeiter.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbtLeiter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rbtLeiter.ForeColor = System.Drawing.Color.Black
		Me.rbtLeiter.Location = New System.Drawing.Point(12, 39)
		Me.rbtLeiter.Name = "rbtLeiter"
		Me.rbtLeiter.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbtLeiter.Size = New System.Drawing.Size(59, 20)
		Me.rbtLeiter.TabIndex = 2
		Me.rbtLeiter.Text = "Leiter"
		Me.rbtLeiter.UseVisualStyleBackColor = False
		'
		'rbtMitarbeiter
		'
		Me.rbtMitarbeiter.AutoSize = True
		Me.rbtMitarbeiter.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
		Me.rbtMitarbeiter.CausesValidation = False
		Me.rbtMitarbeiter.Checked = True
		Me.rbtMitarbeiter.Cursor = System.Windows.Forms.Cursors.Default
		Me.rbtMitarbeiter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rbtMitarbeiter.ForeColor = System.Drawing.Color.Black
		Me.rbtMitarbeiter.Location = New System.Drawing.Point(12, 20)
		Me.rbtMitarbeiter.Name = "rbtMitarbeiter"
		Me.rbtMitarbeiter.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.rbtMitarbeiter.Size = New System.Drawing.Size(89, 20)
		Me.rbtMitarbeiter.TabIndex = 1
		Me.rbtMitarbeiter.TabStop = True
		Me.rbtMitarbeiter.Text = "Mitarbeiter"
		Me.rbtMitarbeiter.UseVisualStyleBackColor = False
		'
		'cmdEnd
		'
		Me.cmdEnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmdEnd.BackColor = System.Drawing.SystemColors.Control
		Me.cmdEnd.CausesValidation = False
		Me.cmdEnd.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdEnd.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdEnd.ForeColor = System.Drawing.Color.Black
		Me.cmdEnd.Location = New System.Drawing.Point(445, 220)
		Me.cmdEnd.Name = "cmdEnd"
		Me.cmdEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdEnd.Size = New System.Drawing.Size(91, 36)
		Me.cmdEnd.TabIndex = 4
		Me.cmdEnd.Text = "Ende"
		Me.cmdEnd.UseVisualStyleBackColor = False
		'
		'txtDatum
		'
		Me.txtDatum.AcceptsReturn = True
		Me.txtDatum.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(207, Byte), Integer))
		Me.txtDatum.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.txtDatum.CausesValidation = False
		Me.txtDatum.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDatum.ForeColor = System.Drawing.Color.Black
		Me.txtDatum.Location = New System.Drawing.Point(180, 210)
		Me.txtDatum.MaxLength = 0
		Me.txtDatum.Name = "txtDatum"
		Me.txtDatum.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDatum.Size = New System.Drawing.Size(94, 22)
		Me.txtDatum.TabIndex = 1
		Me.txtDatum.Text = "22.03.2006"
		Me.txtDatum.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
		'
		'lbbMed
		'
		Me.lbbMed.AutoSize = True
		Me.lbbMed.BackColor = System.Drawing.Color.Transparent
		Me.lbbMed.CausesValidation = False
		Me.lbbMed.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbbMed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbbMed.ForeColor = System.Drawing.Color.Black
		Me.lbbMed.Location = New System.Drawing.Point(60, 114)
		Me.lbbMed.Name = "lbbMed"
		Me.lbbMed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbbMed.Size = New System.Drawing.Size(119, 16)
		Me.lbbMed.TabIndex = 8
		Me.lbbMed.Text = "Anzahl der Medien"
		Me.lbbMed.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblInterNetDa
		'
		Me.lblInterNetDa.BackColor = System.Drawing.Color.Transparent
		Me.lblInterNetDa.CausesValidation = False
		Me.lblInterNetDa.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblInterNetDa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblInterNetDa.ForeColor = System.Drawing.Color.Black
		Me.lblInterNetDa.Location = New System.Drawing.Point(38, 338)
		Me.lblInterNetDa.Name = "lblInterNetDa"
		Me.lblInterNetDa.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblInterNetDa.Size = New System.Drawing.Size(182, 16)
		Me.lblInterNetDa.TabIndex = 22
		Me.lblInterNetDa.Text = "Keine Internetverbindung"
		'
		'lblLizenz
		'
		Me.lblLizenz.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblLizenz.BackColor = System.Drawing.Color.Transparent
		Me.lblLizenz.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblLizenz.CausesValidation = False
		Me.lblLizenz.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblLizenz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblLizenz.ForeColor = System.Drawing.Color.Black
		Me.lblLizenz.Location = New System.Drawing.Point(38, 368)
		Me.lblLizenz.Name = "lblLizenz"
		Me.lblLizenz.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblLizenz.Size = New System.Drawing.Size(498, 159)
		Me.lblLizenz.TabIndex = 23
		Me.lblLizenz.Text = "Lizenzvereinbarung"
		'
		'lblNoEuro
		'
		Me.lblNoEuro.AutoSize = True
		Me.lblNoEuro.BackColor = System.Drawing.Color.Red
		Me.lblNoEuro.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblNoEuro.CausesValidation = False
		Me.lblNoEuro.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblNoEuro.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblNoEuro.ForeColor = System.Drawing.Color.Black
		Me.lblNoEuro.Location = New System.Drawing.Point(176, 299)
		Me.lblNoEuro.Name = "lblNoEuro"
		Me.lblNoEuro.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblNoEuro.Size = New System.Drawing.Size(237, 18)
		Me.lblNoEuro.TabIndex = 20
		Me.lblNoEuro.Text = "Es werden keine Gebühren verrechnet"
		Me.lblNoEuro.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblVoraus
		'
		Me.lblVoraus.AutoSize = True
		Me.lblVoraus.BackColor = System.Drawing.Color.Transparent
		Me.lblVoraus.CausesValidation = False
		Me.lblVoraus.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVoraus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblVoraus.ForeColor = System.Drawing.Color.Black
		Me.lblVoraus.Location = New System.Drawing.Point(38, 299)
		Me.lblVoraus.Name = "lblVoraus"
		Me.lblVoraus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVoraus.Size = New System.Drawing.Size(418, 16)
		Me.lblVoraus.TabIndex = 19
		Me.lblVoraus.Text = "Die Gebühren werden für  den 1. Entlehnzeitraum im voraus berechnet"
		'
		'lblAktion
		'
		Me.lblAktion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.lblAktion.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
		Me.lblAktion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblAktion.CausesValidation = False
		Me.lblAktion.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAktion.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAktion.ForeColor = System.Drawing.Color.Black
		Me.lblAktion.Location = New System.Drawing.Point(38, 267)
		Me.lblAktion.Name = "lblAktion"
		Me.lblAktion.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAktion.Size = New System.Drawing.Size(498, 25)
		Me.lblAktion.TabIndex = 18
		Me.lblAktion.Text = "Ferienaktion vom 2.6.05 bis 31.8.06"
		Me.lblAktion.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'lblDruckerDa
		'
		Me.lblDruckerDa.BackColor = System.Drawing.Color.Transparent
		Me.lblDruckerDa.CausesValidation = False
		Me.lblDruckerDa.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDruckerDa.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDruckerDa.ForeColor = System.Drawing.Color.Black
		Me.lblDruckerDa.Location = New System.Drawing.Point(38, 318)
		Me.lblDruckerDa.Name = "lblDruckerDa"
		Me.lblDruckerDa.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDruckerDa.Size = New System.Drawing.Size(182, 16)
		Me.lblDruckerDa.TabIndex = 21
		Me.lblDruckerDa.Text = "Drucken ausgeschalten"
		'
		'lblBibOrt
		'
		Me.lblBibOrt.BackColor = System.Drawing.Color.Transparent
		Me.lblBibOrt.CausesValidation = False
		Me.lblBibOrt.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBibOrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBibOrt.ForeColor = System.Drawing.Color.Black
		Me.lblBibOrt.Location = New System.Drawing.Point(38, 75)
		Me.lblBibOrt.Name = "lblBibOrt"
		Me.lblBibOrt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBibOrt.Size = New System.Drawing.Size(498, 21)
		Me.lblBibOrt.TabIndex = 7
		Me.lblBibOrt.Text = "1234 Rasdorf an der Nixdagg"
		Me.lblBibOrt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblBibName
		'
		Me.lblBibName.BackColor = System.Drawing.Color.Transparent
		Me.lblBibName.CausesValidation = False
		Me.lblBibName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBibName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBibName.ForeColor = System.Drawing.Color.Black
		Me.lblBibName.Location = New System.Drawing.Point(38, 58)
		Me.lblBibName.Name = "lblBibName"
		Me.lblBibName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBibName.Size = New System.Drawing.Size(498, 16)
		Me.lblBibName.TabIndex = 6
		Me.lblBibName.Text = "Für die Öffentlich Bibliothek Rasdorf (223-003)"
		Me.lblBibName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lbbDatum
		'
		Me.lbbDatum.AutoSize = True
		Me.lbbDatum.BackColor = System.Drawing.Color.Transparent
		Me.lbbDatum.CausesValidation = False
		Me.lbbDatum.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbbDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbbDatum.ForeColor = System.Drawing.Color.Black
		Me.lbbDatum.Location = New System.Drawing.Point(75, 213)
		Me.lbbDatum.Name = "lbbDatum"
		Me.lbbDatum.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbbDatum.Size = New System.Drawing.Size(104, 16)
		Me.lbbDatum.TabIndex = 16
		Me.lbbDatum.Text = "Heutiges Datum"
		Me.lbbDatum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lblVersion
		'
		Me.lblVersion.BackColor = System.Drawing.Color.Transparent
		Me.lblVersion.CausesValidation = False
		Me.lblVersion.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblVersion.ForeColor = System.Drawing.Color.Black
		Me.lblVersion.Location = New System.Drawing.Point(39, 247)
		Me.lblVersion.Name = "lblVersion"
		Me.lblVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVersion.Size = New System.Drawing.Size(400, 21)
		Me.lblVersion.TabIndex = 17
		Me.lblVersion.Text = "MikroBib, Version 9.8.7 vom 12.03.2006 (23.04.2006)"
		'
		'lblMed
		'
		Me.lblMed.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.lblMed.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblMed.CausesValidation = False
		Me.lblMed.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMed.ForeColor = System.Drawing.Color.Black
		Me.lblMed.Location = New System.Drawing.Point(180, 114)
		Me.lblMed.Name = "lblMed"
		Me.lblMed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMed.Size = New System.Drawing.Size(94, 17)
		Me.lblMed.TabIndex = 9
		Me.lblMed.Text = "9.999"
		Me.lblMed.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblBen
		'
		Me.lblBen.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.lblBen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblBen.CausesValidation = False
		Me.lblBen.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblBen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblBen.ForeColor = System.Drawing.Color.Black
		Me.lblBen.Location = New System.Drawing.Point(180, 137)
		Me.lblBen.Name = "lblBen"
		Me.lblBen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBen.Size = New System.Drawing.Size(94, 17)
		Me.lblBen.TabIndex = 11
		Me.lblBen.Text = "888"
		Me.lblBen.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblEntlJ
		'
		Me.lblEntlJ.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.lblEntlJ.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblEntlJ.CausesValidation = False
		Me.lblEntlJ.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEntlJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEntlJ.ForeColor = System.Drawing.Color.Black
		Me.lblEntlJ.Location = New System.Drawing.Point(180, 162)
		Me.lblEntlJ.Name = "lblEntlJ"
		Me.lblEntlJ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEntlJ.Size = New System.Drawing.Size(94, 17)
		Me.lblEntlJ.TabIndex = 13
		Me.lblEntlJ.Text = "77.777"
		Me.lblEntlJ.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblEntl
		'
		Me.lblEntl.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.lblEntl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblEntl.CausesValidation = False
		Me.lblEntl.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblEntl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblEntl.ForeColor = System.Drawing.Color.Black
		Me.lblEntl.Location = New System.Drawing.Point(180, 186)
		Me.lblEntl.Name = "lblEntl"
		Me.lblEntl.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblEntl.Size = New System.Drawing.Size(94, 17)
		Me.lblEntl.TabIndex = 15
		Me.lblEntl.Text = "6.666"
		Me.lblEntl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lbbEntl
		'
		Me.lbbEntl.AutoSize = True
		Me.lbbEntl.BackColor = System.Drawing.Color.Transparent
		Me.lbbEntl.CausesValidation = False
		Me.lbbEntl.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbbEntl.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbbEntl.ForeColor = System.Drawing.Color.Black
		Me.lbbEntl.Location = New System.Drawing.Point(22, 186)
		Me.lbbEntl.Name = "lbbEntl"
		Me.lbbEntl.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbbEntl.Size = New System.Drawing.Size(157, 16)
		Me.lbbEntl.TabIndex = 14
		Me.lbbEntl.Text = "Zur Zeit entlehnte Medien"
		Me.lbbEntl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lbbEntlJ
		'
		Me.lbbEntlJ.AutoSize = True
		Me.lbbEntlJ.BackColor = System.Drawing.Color.Transparent
		Me.lbbEntlJ.CausesValidation = False
		Me.lbbEntlJ.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbbEntlJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbbEntlJ.ForeColor = System.Drawing.Color.Black
		Me.lbbEntlJ.Location = New System.Drawing.Point(53, 162)
		Me.lbbEntlJ.Name = "lbbEntlJ"
		Me.lbbEntlJ.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbbEntlJ.Size = New System.Drawing.Size(126, 16)
		Me.lbbEntlJ.TabIndex = 12
		Me.lbbEntlJ.Text = "Entlehnungen heuer"
		Me.lbbEntlJ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lbbBen
		'
		Me.lbbBen.AutoSize = True
		Me.lbbBen.BackColor = System.Drawing.Color.Transparent
		Me.lbbBen.CausesValidation = False
		Me.lbbBen.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbbBen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbbBen.ForeColor = System.Drawing.Color.Black
		Me.lbbBen.Location = New System.Drawing.Point(53, 137)
		Me.lbbBen.Name = "lbbBen"
		Me.lbbBen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbbBen.Size = New System.Drawing.Size(126, 16)
		Me.lbbBen.TabIndex = 10
		Me.lbbBen.Text = "Anzahl der Benutzer"
		Me.lbbBen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'lbbTitel
		'
		Me.lbbTitel.BackColor = System.Drawing.Color.Transparent
		Me.lbbTitel.CausesValidation = False
		Me.lbbTitel.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbbTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbbTitel.ForeColor = System.Drawing.Color.Black
		Me.lbbTitel.Location = New System.Drawing.Point(38, 18)
		Me.lbbTitel.Name = "lbbTitel"
		Me.lbbTitel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbbTitel.Size = New System.Drawing.Size(498, 37)
		Me.lbbTitel.TabIndex = 5
		Me.lbbTitel.Text = "Bibliotheksverwaltung MikroBibN"
		Me.lbbTitel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'fMbnStart
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(208, Byte), Integer), CType(CType(180, Byte), Integer))
		Me.CausesValidation = False
		Me.ClientSize = New System.Drawing.Size(574, 553)
		Me.Controls.Add(Me.txtDatum)
		Me.Controls.Add(Me.lblMed)
		Me.Controls.Add(Me.lblBen)
		Me.Controls.Add(Me.lblEntlJ)
		Me.Controls.Add(Me.lblEntl)
		Me.Controls.Add(Me.frmWahl)
		Me.Controls.Add(Me.cmdEnd)
		Me.Controls.Add(Me.lblInterNetDa)
		Me.Controls.Add(Me.lblLizenz)
		Me.Controls.Add(Me.lblNoEuro)
		Me.Controls.Add(Me.lblVoraus)
		Me.Controls.Add(Me.lblAktion)
		Me.Controls.Add(Me.lblDruckerDa)
		Me.Controls.Add(Me.lblBibOrt)
		Me.Controls.Add(Me.lblBibName)
		Me.Controls.Add(Me.lblVersion)
		Me.Controls.Add(Me.lbbTitel)
		Me.Controls.Add(Me.lbbMed)
		Me.Controls.Add(Me.lbbDatum)
		Me.Controls.Add(Me.lbbEntl)
		Me.Controls.Add(Me.lbbEntlJ)
		Me.Controls.Add(Me.lbbBen)
		Me.ForeColor = System.Drawing.Color.Black
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Name = "fMbnStart"
		Me.Text = "Bibliotheksprogramm MikroBibN"
		Me.frmWahl.ResumeLayout(False)
		Me.frmWahl.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Public WithEvents frmWahl As System.Windows.Forms.GroupBox
	Public WithEvents cmdWeiter As System.Windows.Forms.Button
	Public WithEvents rbtLeiter As System.Windows.Forms.RadioButton
	Public WithEvents rbtMitarbeiter As System.Windows.Forms.RadioButton
	Public WithEvents txtPw As System.Windows.Forms.TextBox
	Public WithEvents lbbPw As System.Windows.Forms.Label
	Public WithEvents cmdEnd As System.Windows.Forms.Button
	Public WithEvents txtDatum As System.Windows.Forms.TextBox
	Public WithEvents lbbMed As System.Windows.Forms.Label
	Public WithEvents lblInterNetDa As System.Windows.Forms.Label
	Public WithEvents lblLizenz As System.Windows.Forms.Label
	Public WithEvents lblNoEuro As System.Windows.Forms.Label
	Public WithEvents lblVoraus As System.Windows.Forms.Label
	Public WithEvents lblAktion As System.Windows.Forms.Label
	Public WithEvents lblDruckerDa As System.Windows.Forms.Label
	Public WithEvents lblBibOrt As System.Windows.Forms.Label
	Public WithEvents lblBibName As System.Windows.Forms.Label
	Public WithEvents lbbDatum As System.Windows.Forms.Label
	Public WithEvents lblVersion As System.Windows.Forms.Label
	Public WithEvents lblMed As System.Windows.Forms.Label
	Public WithEvents lblBen As System.Windows.Forms.Label
	Public WithEvents lblEntlJ As System.Windows.Forms.Label
	Public WithEvents lblEntl As System.Windows.Forms.Label
	Public WithEvents lbbEntl As System.Windows.Forms.Label
	Public WithEvents lbbEntlJ As System.Windows.Forms.Label
	Public WithEvents lbbBen As System.Windows.Forms.Label
	Public WithEvents lbbTitel As System.Windows.Forms.Label
End Class
