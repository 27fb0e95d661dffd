' Lets the user pick a printer, a maximum page count and, where offered, short or long form,
' working on the shared hDrInfo record. Load fills the printer list and preselects the stored
' choices, print writes the checked values back and closes, and return restores the printer that
' was stored when the form opened.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Partial Public Class fMbnDruck
	Inherits System.Windows.Forms.Form
	
	Private sDrAlt As String
	
	Private Sub fDruck_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
		
		
		Dim sDrSave As String
		
		Me.CenterToScreen()
		
		With lstDru
			.Items.Clear()
			.Items.Add("Standarddrucker")
			
			Dim clDruInst As String
			For Each clDruInst In Drawing.Printing.PrinterSettings.InstalledPrinters
				.Items.Add(clDruInst)
			Next clDruInst
			
		End With 
		
		sDrSave = hDrInfo.sDrName
		
		
		' A stored printer that is no longer installed falls back to the default entry.
		If lstDru.Items.Contains(sDrSave) Then
			lstDru.Text = sDrSave
		Else 
			lstDru.Text = "Standarddrucker"
		End If 
		
		hDrInfo.sDrName = lstDru.Text
		' The printer name is kept here so that return can undo selection changes, which
		' lstDru_SelectedValueChanged writes to hDrInfo at once.
		sDrAlt = hDrInfo.sDrName
		
		frmForm.Visible = True
		
		Select Case hDrInfo.nLang
			'--- Kurzform ---
			Case 0
				rbtDrKurz.Select()
				'--- Langform ---
			Case 1
				rbtDrLang.Select()
				
				'--- Kopfpapier ---
			Case 3
				frmForm.Visible = False
				lblKopfPapier.BringToFront()
				lblKopfPapier.Visible = True
				lblKopfPapier.Top = frmForm.Top
				lblKopfPapier.Left = frmForm.Left
				
			Case Else
                frmForm.Visible = False
        End Select
		
		' Any negative nLang also hides the short/long choice.
		If hDrInfo.nLang < 0 Then frmForm.Visible = False
		
		txtSeitenMaximal.Text = hDrInfo.nSMax
		
		If hDrInfo.sKenn = "Entlehnungen" Then
			If Not flDrVrl Then cmdDruck.Enabled = False
		Else 
			If Not flDruck Then cmdDruck.Enabled = False
		End If 
		
	End Sub
	
	Private Sub cmdDruck_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdDruck.Click
		
		Dim sDru As String
		Dim nSeit As Integer

        With lstDru
			sDru = .Text
		End With 
		
		' The default entry is handed on as an empty name, since "Standarddrucker" is not an
		' installed printer.
		If sDru = "Standarddrucker" Then sDru = ""
		
		hDrInfo.sDrName = sDru
		
		' Text that is not a whole number counts as one page.
		If Not Int32.TryParse(txtSeitenMaximal.Text, nSeit) Then nSeit = 1

        ' Above 20 pages the user must confirm, and above 500 the value is capped, so 600 becomes
        ' 500 after confirmation.
        If nSeit > 20 Then
            If MsgBox("Sind Sie sicher, dass Sie bis zu" + vbCrLf + nSeit.ToString() + " Seiten" + vbCrLf + "ausdrucken wollen?", MsgBoxStyle.Critical Or MsgBoxStyle.YesNo, "ACHTUNG") = vbNo Then
                Exit Sub
            End If
            If nSeit > 500 Then
                MsgBox("Die gewählte max. Seitenzahl ist größer als 500!" + vbCrLf + "Die maximale Seitenzahl wir auf 500 gesetzt!", MsgBoxStyle.Exclamation, "Maximale Seitenzahl")
                nSeit = 500
                txtSeitenMaximal.Text = "500"
            End If
        End If

        hDrInfo.nSMax = nSeit
		hDrInfo.nS = 0
		
		' With the frame hidden, nLang keeps the value it had at load.
		If frmForm.Visible Then
			If rbtDrKurz.Checked Then
				hDrInfo.nLang = 0
			Else
				hDrInfo.nLang = 1
			End If
		End If
		
		Me.Close()
		
		
	End Sub
	
	Private Sub cmdRet_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdRet.Click
		
		hDrInfo.nSMax = -1
		hDrInfo.nLang = 0
		hDrInfo.sDrName = sDrAlt
		Me.Close()
		
		
	End Sub
	
	Private Sub lstDru_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstDru.SelectedValueChanged
		
		hDrInfo.sDrName = lstDru.Text
		
	End Sub
	
	Private Sub rbtDrLang_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbtDrLang.CheckedChanged
		
		Dim nML As Integer
		
		If Not Int32.TryParse(txtSeitenMaximal.Text, nML) Then Exit Sub
		' The net effect is long = short × 7 and short = ceiling(long / 7), so 3 becomes 21, and
		' 22 becomes 4.
		nML = nML * 60
		
		If rbtDrLang.Checked Then
			txtSeitenMaximal.Text = CStr(nML * 7 / 60)
		Else
			txtSeitenMaximal.Text = CStr(Math.Ceiling(nML / 420))
		End If
		
	End Sub
End Class
