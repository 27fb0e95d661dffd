' Dialog that shows one medium and one borrower and lets the user reserve that medium for that
' borrower. On load, it fills two labels from the first row of vBuch and from vLes filtered to
' sLNr. The reserve button first asks tRes for any reader already holding a reservation on the
' medium and stops with a warning if one is found. Otherwise it inserts a new reservation and
' reloads the local tRes table. Both buttons close the form.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Partial Public Class fMbnMedEntl
	Inherits System.Windows.Forms.Form	

	
	Private Sub fMbnMedEntl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		
		CenterToScreen()
		
		' vBuch(0) is taken as the current medium; the label reads title then number, e.g. "Faust
		' [123]".
		lblMedium.Text = vBuch(0)("TITEL").ToString & " [" & vBuch(0)("BUCHNR").ToString & "]"
		' Filtering to the borrower makes vLes(0) that reader here;
		' with no matching row, vLes(0) throws.
		vLes.RowFilter = "LNR=" & sLNr
		lblBenutzer.Text = vLes(0)("LName").ToString & " [" & sLNr.ToString & "]"
		
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Me.Close()
		
	End Sub
	
	Private Sub cmdReservierung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReservierung.Click
		Dim sql, sID, sTitel, sMeldung, sTestID As String
		
		sID = vBuch(0)("BUCHNR").ToString
		sTitel = vBuch(0)("TITEL").ToString
		
		'Überprüfen, ob das Medium von einem vorher-Leser reserviert ist:
		Try
			sql = "SELECT LNR FROM tRes WHERE BUCHNR=?;"
			Using vergleich As New OleDb.OleDbCommand(sql, cnDB)
				vergleich.Parameters.AddWithValue("@BUCHNR", sID)
				' With no matching reservation, ExecuteScalar gives Nothing, which the ""
				' comparison below treats as empty, so the code goes on to the insert.
				sTestID = CStr(vergleich.ExecuteScalar)
			End Using
			If sTestID <> "" Then
				'ist eine Doppelreservierung:
				Dim treffer() As System.Data.DataRow = dsDB.Tables("tBen").Select("LNR=" & sTestID)
				Dim sName As String = sTestID
				' If tBen has no row for that reader, the message shows the reader number instead
				' of a name.
				If treffer.Length > 0 Then sName = treffer(0)("LName").ToString
				sMeldung = "Das Medium " & sTitel & " [" & sID & "]" & vbCrLf & " ist bereits für " & _
					sName & " reserviert." & vbCrLf & _
					"Es kann daher nicht weiter reserviert werden!"
				MsgBox(sMeldung, MsgBoxStyle.Exclamation, "Reservierung nicht möglich")
				Me.Close()
				Exit Sub
			End If
		Catch xcp As Exception
			MsgBox(xcp.Message, MsgBoxStyle.Critical, "Fehler in Noch-Entlehnt")
		End Try

		'Am Server speichern:
		sql = "INSERT INTO tRes (BUCHNR,LNR) VALUES(?,?);"
		Try
			Using save1 As New OleDb.OleDbCommand(sql, cnDB)
				save1.Parameters.AddWithValue("@BUCHNR", sID)
				save1.Parameters.AddWithValue("@LNR", sLNr)
				save1.ExecuteNonQuery()
			End Using
		Catch xcp As Exception
			sMeldung = "Fehler beim Speichern einer Reservierung"
			MsgBox(xcp.Message, MsgBoxStyle.Critical, sMeldung)
		End Try
		
		'Den Datensatz lokal übernehmen, um die weitere Prozedur nicht in die Länge zu ziehen:
		dsDB.Tables("tRes").Clear()
		' The table is cleared first so that Fill does not stack server rows onto the old local
		' copy; afterwards it holds the new reservation.
		daRes.Fill(dsDB.Tables("tRes"))
		
		'und schließen
		Me.Close()

	End Sub
End Class
