' Fills, clears, colours and checks the data fields of a media record on the form, using the
' shared OleDb connection cnDB and the tables cached in dsDB. A medium number comes from cmdNext,
' which searches upward for a free number, or from cmdLast, which takes the highest stored number
' plus one. Either button then enables and focuses lstMedArt. ListenFuellen and
' VerlagsListeFuellen load the pick lists, and SystematikListeFuellen narrows the classification
' list to the chosen media type. ZeigeMedienDaten loads one stored record into the fields, the
' Aktivieren, Deaktivieren and NormalFarbe methods switch enabled state and colours, and
' EingabenOK gathers every input error into one message box.
Imports System.Data.OleDb

Partial Friend Class fMbnMedium
	Inherits System.Windows.Forms.Form

	Dim d As Integer

	''' <summary>
	''' Starts from the number BarCode returns for txtBNr, raised to 1 if it is smaller. If that
	''' number is taken, the rows with BUCHNR at or above it are walked in ascending order, and i is
	''' incremented while each row matches it, so the first gap ends the loop. Example: start 5 with
	''' stored 5, 6 and 8 gives 7. With no gap, the result is the highest number plus one.
	''' </summary>
	Private Sub cmdNext_Click(sender As Object, e As EventArgs) Handles cmdNext.Click
		Dim i, j As Integer
		Dim s As String

		bKey = True
		i = BarCode(txtBNr, EAN13)
		If i < 1 Then i = 1
		s = CStr(i)
		txtBNr.Text = s
		Dim dv As New DataView(dsDB.Tables("tMed"))
		Try
			dv.Sort = "BUCHNR"
			dv.RowFilter = "BUCHNR=" & s
			' The search only runs when the start number already exists; otherwise txtBNr keeps
			' the start number.
			If dv.Count > 0 Then
				dv.RowFilter = "BUCHNR>=" & s
				For j = 0 To dv.Count - 1
					If i <> CInt(dv(j)("BUCHNR")) Then Exit For
					i += 1
				Next
				txtBNr.Text = CStr(i) 'eine freie Mediennummer wird gesucht
			End If
		Finally
			dv.Dispose()
		End Try
		lstMedArt.Enabled = True
		lstMedArt.BackColor = cMED
		lstMedArt.Select() 'zum ersten Feld
		lstMedArt.BackColor = cROSA
	End Sub

	''' <summary>
	''' Unlike cmdNext, this looks for no gaps: with a highest stored BUCHNR of 120 it proposes 121.
	''' On a query error the error is only reported and lstMedArt is not enabled.
	''' </summary>
	Private Sub cmdLast_Click(sender As Object, e As EventArgs) Handles cmdLast.Click
		Dim s, sTitel As String

		bKey = True
		Try
			s = "SELECT Max(BUCHNR) AS MaxNNr FROM tBuch;"
			Using cmd As New OleDbCommand(s, cnDB)
				' Max over an empty tBuch returns DBNull, which counts as 0.
				Dim oMax As Object = cmd.ExecuteScalar()
				If oMax Is Nothing OrElse oMax Is DBNull.Value Then oMax = 0
				txtBNr.Text = CStr(CType(oMax, Integer) + 1)
			End Using
			lstMedArt.Enabled = True
			lstMedArt.BackColor = cMED
			lstMedArt.Select() 'zum ersten Feld
			lstMedArt.BackColor = cROSA
		Catch ex As Exception
			sTitel = "Fehler beim Suchen der letzten Mediennummer"
			MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, sTitel)
		End Try
	End Sub

	''' <summary>
	''' The ISBN is normalised and written back before the search, and an empty result stops with a
	''' message. A title of "---" or an empty title counts as no result, and every field then stays
	''' unchanged. Otherwise the fields are filled from the returned record. Publisher and place are
	''' joined with "; ", the form that Verlag splits again.
	''' </summary>
	Private Sub cmdINet_Click(sender As Object, e As EventArgs) Handles cmdINet.Click
		Dim rBD As New INET.tyBuchDaten
		Dim s As String

		txtIsbn.BackColor = cMED
		s = ISBNnr2(txtIsbn.Text) 'bringt die ISBN /EAN in eine einzige gültige 13-stellige Form
		txtIsbn.Text = s
		bKey = True
		If s = "" Then
			MsgBox("Es wurder keine EAN/ISBN Nummer angegeben!" & vbCrLf &
				   "Die Internetsuche wird abgebrochen.",
				   vbOKOnly + vbExclamation, "Internetsuche")
			Exit Sub
		End If
		rBD = INET.SucheISBN(txtIsbn.Text)
		If rBD.sTitel = "---" Or rBD.sTitel = "" Then
			MsgBox("Zum Buch wurden keine Daten gefunden!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Internetdaten")
			Exit Sub
		End If
		txtTitel.Text = rBD.sTitel
		txtTitel2.Text = rBD.sTitel2
		txtReihe.Text = rBD.sReihe
		txtBand.Text = rBD.sBand
		lstAutor.Text = rBD.sAutor
		lstAutor2.Text = rBD.sAutor2
		lstAutor3.Text = rBD.sAutor3
		txtPers1.Text = rBD.sPers1
		txtPers2.Text = rBD.sPers2
		txtPers3.Text = rBD.sPers3
		txtVerf.Text = rBD.sVerf
		lstVerlag.Text = rBD.sVerlag & "; " & rBD.sVerlOrt
		txtUmfang.Text = rBD.sUmfang
		txtBeilag.Text = rBD.sBeilag
		txtAufl.Text = rBD.sAufl
		txtEJahr.Text = rBD.sEJahr
		txtBem.Text = rBD.sBBem
		txtSchlW.Text = rBD.sSw
	End Sub

	''' <summary>
	''' Builds txtVerf from up to three authors, each turned by Umdrehen and joined with "; ". A
	''' blank second or third author is skipped. Example: "Abc, De" and "Fgh Ij" give "De Abc; Ij
	''' Fgh".
	''' </summary>
	Private Sub cmdVA_Click(sender As Object, e As EventArgs) Handles cmdVA.Click
		Dim s, sAu As String

		s = Umdrehen((lstAutor.Text))
		sAu = Trim(lstAutor2.Text)
		If Len(sAu) > 0 Then s = s & "; " & Umdrehen(sAu)
		sAu = Trim(lstAutor3.Text)
		If Len(sAu) > 0 Then s = s & "; " & Umdrehen(sAu)
		txtVerf.Text = s
		txtUmfang.Select()
		bKey = True
	End Sub

	''' <summary>
	''' This button and the four below it each copy a value held in sA1W, sA2W, sA3W, sVlg or sRW
	''' into one field, then move focus to the field that follows it in input order.
	''' </summary>
	Private Sub cmdAW1_Click(sender As Object, e As EventArgs) Handles cmdAW1.Click
		lstAutor.Text = sA1W
		cmdAW2.Select()
	End Sub

	Private Sub cmdAW2_Click(sender As Object, e As EventArgs) Handles cmdAW2.Click
		lstAutor2.Text = sA2W
		cmdAW3.Select()
	End Sub

	Private Sub cmdAW3_Click(sender As Object, e As EventArgs) Handles cmdAW3.Click
		lstAutor3.Text = sA3W
		txtPers1.Select()
	End Sub

	Private Sub cmdVLW_Click(sender As Object, e As EventArgs) Handles cmdVLW.Click
		lstVerlag.Text = sVlg
		txtBeilag.Select()
	End Sub

	Private Sub cmdWRhe_Click(sender As Object, e As EventArgs) Handles cmdWRhe.Click
		txtReihe.Text = sRW
		txtBand.Select()
	End Sub

	''' <summary>
	''' The two radio buttons share flOBW: rbtOBW sets it and rbtZACK clears it. The event of the
	''' button being unchecked changes nothing.
	''' </summary>
	Private Sub rbtOBW_CheckedChanged(sender As Object, e As EventArgs) Handles rbtOBW.CheckedChanged
		If rbtOBW.Checked Then flOBW = True
	End Sub

	Private Sub rbtZACK_CheckedChanged(sender As Object, e As EventArgs) Handles rbtZACK.CheckedChanged
		If rbtZACK.Checked Then flOBW = False
	End Sub

	''' <summary>
	''' Reloads the media type list from tMedArt and the three author lists from tAutor. All three
	''' author lists receive the same entries in the same order, and BeginUpdate and EndUpdate hold
	''' back redrawing until every item has been added.
	''' </summary>
	Private Sub ListenFuellen()
		Dim dbr As OleDbDataReader
		Dim s, sA As String

		lstMedArt.Items.Clear()
		s = "SELECT MART FROM tMedArt;"
		Using cmd As New OleDbCommand(s, cnDB)
			dbr = cmd.ExecuteReader()
			If dbr.HasRows Then
				While dbr.Read()
					lstMedArt.Items.Add(dbr("MART").ToString)
				End While
			End If
			dbr.Close()
		End Using

		lstAutor.BeginUpdate()
		lstAutor2.BeginUpdate()
		lstAutor3.BeginUpdate()
		lstAutor.Items.Clear()
		lstAutor2.Items.Clear()
		lstAutor3.Items.Clear()
		s = "SELECT AUTOR FROM tAutor;"
		Using cmd As New OleDbCommand(s, cnDB)
			dbr = cmd.ExecuteReader()
			If dbr.HasRows Then
				While dbr.Read()
					sA = dbr("AUTOR").ToString
					lstAutor.Items.Add(sA)
					lstAutor2.Items.Add(sA)
					lstAutor3.Items.Add(sA)
				End While
			End If
			dbr.Close()
		End Using
		lstAutor.EndUpdate()
		lstAutor2.EndUpdate()
		lstAutor3.EndUpdate()
	End Sub

	''' <summary>
	''' Lists each distinct pair of publisher and place from tBuch, sorted by publisher, as
	''' "Publisher; Place". Rows with a null or empty publisher are left out. A null place still
	''' gives an entry ending in "; ", because DBNull converts to an empty string.
	''' </summary>
	Private Sub VerlagsListeFuellen()
		Dim dbr As OleDbDataReader
		Dim s As String

		lstVerlag.BeginUpdate()
		lstVerlag.Items.Clear()
		s = "SELECT VERLAG,VERLORT FROM(tBuch) WHERE((VERLAG Is Not Null) And (VERLAG <> """")) GROUP BY VERLAG,VERLORT ORDER BY VERLAG;"
		Using cmd As New OleDbCommand(s, cnDB)
			dbr = cmd.ExecuteReader()
			If dbr.HasRows Then
				While dbr.Read()
					lstVerlag.Items.Add(dbr("VERLAG").ToString & "; " & dbr("VERLORT").ToString)
				End While
			End If

			dbr.Close()
		End Using
		lstVerlag.EndUpdate()
	End Sub

	''' <summary>
	''' Fills lstSys with "SYS: SYSBEM" entries from the cached tSys table, limited to the media
	''' type in lstMedArt; with no type chosen, every entry is listed. Single quotes in the type are
	''' doubled for the RowFilter expression. With no matching row the list stays empty, and the
	''' Finally block still disposes the view.
	''' </summary>
	Private Sub SystematikListeFuellen()
		Dim s As String = Trim(lstMedArt.Text)
		Dim iMax As Integer
		Dim sArr() As String
		Dim i As Integer

		lstSys.Items.Clear()
		Dim dv As New DataView(dsDB.Tables("tSys"))
		Try
			If s <> "" Then dv.RowFilter = "MART='" & s.Replace("'", "''") & "'"
			iMax = dv.Count
			If iMax < 1 Then Exit Sub

			' The entries are collected in an array first, so that AddRange adds them all in one
			' call.
			ReDim sArr(iMax - 1)
			For i = 0 To iMax - 1
				sArr(i) = CStr(dv(i)("SYS")) & ": " & CStr(dv(i)("SYSBEM"))
			Next
			lstSys.Items.AddRange(sArr)
		Finally
			dv.Dispose()
		End Try
	End Sub

	''' <summary>
	''' txtBNr is not cleared, so a number proposed by cmdNext or cmdLast is kept.
	''' </summary>
	Private Sub MedienFelderLeeren() 'neue Medien
		' Mono keeps the selected index when the text is emptied: the same type could not be chosen again.
		lstMedArt.SelectedIndex = -1
		lstMedArt.Text = ""
		txtZudat.Text = ""
		lblLeser.Text = ""
		lblRes.Text = ""
		txtIsbn.Text = ""
		lstSys.Text = ""
		txtPlatz.Text = ""
		txtWabu.Text = ""
		txtTitel.Text = ""
		txtTitel2.Text = ""
		txtReihe.Text = ""
		txtBand.Text = ""
		txtUReihe.Text = ""
		lstAutor.Text = ""
		lstAutor2.Text = ""
		lstAutor3.Text = ""
		txtPers1.Text = ""
		txtPers2.Text = ""
		txtPers3.Text = ""
		txtVerf.Text = ""
		txtUmfang.Text = ""
		lstVerlag.Text = ""
		txtBeilag.Text = ""
		txtAufl.Text = ""
		txtEJahr.Text = ""
		txtBem.Text = ""
		txtSchlW.Text = ""
		txtAnot.Text = ""
		lblEdat.Text = ""
		lblEntlJ.Text = ""
		lblEntlA.Text = ""
		chkMark.Checked = False
		chkInv.Checked = False
	End Sub

	''' <summary>
	''' txtBNr gets cGELBD, the reader and reservation labels stay cGRAU, and the data fields get
	''' cMED. lstMedArt is not recoloured here.
	''' </summary>
	Private Sub MedienFelderNormalFarbe()
		txtBNr.BackColor = cGELBD
		txtZudat.BackColor = cMED
		lblLeser.BackColor = cGRAU
		lblRes.BackColor = cGRAU
		txtIsbn.BackColor = cMED
		lstSys.BackColor = cMED
		txtPlatz.BackColor = cMED
		txtWabu.BackColor = cMED
		txtTitel.BackColor = cMED
		txtTitel2.BackColor = cMED
		txtReihe.BackColor = cMED
		txtBand.BackColor = cMED
		txtUReihe.BackColor = cMED
		lstAutor.BackColor = cMED
		lstAutor2.BackColor = cMED
		lstAutor3.BackColor = cMED
		txtPers1.BackColor = cMED
		txtPers2.BackColor = cMED
		txtPers3.BackColor = cMED
		txtVerf.BackColor = cMED
		txtUmfang.BackColor = cMED
		lstVerlag.BackColor = cMED
		txtBeilag.BackColor = cMED
		txtAufl.BackColor = cMED
		txtEJahr.BackColor = cMED
		txtBem.BackColor = cMED
		txtSchlW.BackColor = cMED
		txtAnot.BackColor = cMED
		chkMark.BackColor = Color.Transparent
	End Sub

	''' <summary>
	''' Disables and greys every data field, lstMedArt included; txtBNr stays enabled. lblLeser and
	''' lblRes are only recoloured.
	''' </summary>
	Private Sub MedienFelderDeaktivieren()
		lstMedArt.Enabled = False
		txtZudat.Enabled = False
		txtIsbn.Enabled = False
		lstSys.Enabled = False
		txtPlatz.Enabled = False
		txtWabu.Enabled = False
		txtTitel.Enabled = False
		txtTitel2.Enabled = False
		txtReihe.Enabled = False
		txtBand.Enabled = False
		txtUReihe.Enabled = False
		lstAutor.Enabled = False
		lstAutor2.Enabled = False
		lstAutor3.Enabled = False
		txtPers1.Enabled = False
		txtPers2.Enabled = False
		txtPers3.Enabled = False
		txtVerf.Enabled = False
		txtUmfang.Enabled = False
		lstVerlag.Enabled = False
		txtBeilag.Enabled = False
		txtAufl.Enabled = False
		txtEJahr.Enabled = False
		txtBem.Enabled = False
		txtSchlW.Enabled = False
		txtAnot.Enabled = False
		chkMark.Enabled = False
		lstMedArt.BackColor = cGRAU
		txtZudat.BackColor = cGRAU
		lblLeser.BackColor = cGRAU
		lblRes.BackColor = cGRAU
		txtIsbn.BackColor = cGRAU
		lstSys.BackColor = cGRAU
		txtPlatz.BackColor = cGRAU
		txtWabu.BackColor = cGRAU
		txtTitel.BackColor = cGRAU
		txtTitel2.BackColor = cGRAU
		txtReihe.BackColor = cGRAU
		txtBand.BackColor = cGRAU
		txtUReihe.BackColor = cGRAU
		lstAutor.BackColor = cGRAU
		lstAutor2.BackColor = cGRAU
		lstAutor3.BackColor = cGRAU
		txtPers1.BackColor = cGRAU
		txtPers2.BackColor = cGRAU
		txtPers3.BackColor = cGRAU
		txtVerf.BackColor = cGRAU
		txtUmfang.BackColor = cGRAU
		lstVerlag.BackColor = cGRAU
		txtBeilag.BackColor = cGRAU
		txtAufl.BackColor = cGRAU
		txtEJahr.BackColor = cGRAU
		txtBem.BackColor = cGRAU
		txtSchlW.BackColor = cGRAU
		txtAnot.BackColor = cGRAU
		chkMark.BackColor = Color.Transparent
	End Sub

	Private Sub MedienFelderAktivieren()
		' The acquisition date of a new medium is preset to today; a medium being edited keeps its
		' own. lstMedArt is not enabled here but in cmdNext and cmdLast.
		If bMedNeu Then txtZudat.Text = Format(dHeute, "dd.MM.yyyy")
		txtZudat.Enabled = True
		txtIsbn.Enabled = True
		lstSys.Enabled = True
		txtPlatz.Enabled = True
		txtWabu.Enabled = True
		txtTitel.Enabled = True
		txtTitel2.Enabled = True
		txtReihe.Enabled = True
		txtBand.Enabled = True
		txtUReihe.Enabled = True
		lstAutor.Enabled = True
		lstAutor2.Enabled = True
		lstAutor3.Enabled = True
		txtPers1.Enabled = True
		txtPers2.Enabled = True
		txtPers3.Enabled = True
		txtVerf.Enabled = True
		txtUmfang.Enabled = True
		lstVerlag.Enabled = True
		txtBeilag.Enabled = True
		txtAufl.Enabled = True
		txtEJahr.Enabled = True
		txtBem.Enabled = True
		txtSchlW.Enabled = True
		txtAnot.Enabled = True
		chkMark.Enabled = True
		' The colours are reset last, so the enabled fields lose the grey set by
		' MedienFelderDeaktivieren.
		MedienFelderNormalFarbe()
	End Sub

	''' <summary>
	''' The labels that ZeigeMedienDaten fills from VERLDAT, ENTLJ, ENTLA and the two LNR columns
	''' are hidden, together with their captions and chkInv, for a new medium. For an existing
	''' medium they are shown.
	''' </summary>
	Private Sub StatistikfelderEinAus()
		If bMedNeu Then
			lblEdat.Visible = False
			lbbEdat.Visible = False
			lblEntlJ.Visible = False
			lbbEntlJ.Visible = False
			lblEntlA.Visible = False
			lbbEntlA.Visible = False
			lblLeser.Visible = False
			lbbLeser.Visible = False
			lblRes.Visible = False
			lbbRes.Visible = False
			chkInv.Visible = False
		Else
			lblEdat.Visible = True
			lbbEdat.Visible = True
			lblEntlJ.Visible = True
			lbbEntlJ.Visible = True
			lblEntlA.Visible = True
			lbbEntlA.Visible = True
			lblLeser.Visible = True
			lbbLeser.Visible = True
			lblRes.Visible = True
			lbbRes.Visible = True
			chkInv.Visible = True
		End If
	End Sub

	''' <summary>
	''' Splits a "Publisher; Place" text back into its parts. Without a semicolon the whole trimmed
	''' text becomes the publisher and the place stays empty.
	''' </summary>
	Private Function Verlag(ByVal sVrlOrt As String) As tyVerlag
		Dim rV As tyVerlag, iP As Integer

		rV.sVL = ""
		rV.sVO = ""
		iP = InStr(1, sVrlOrt, ";", CompareMethod.Text)
		' iP is 1-based. iP = 1 means the text starts with the semicolon: no publisher, only the
		' place after it. Example: "Abc; Ort" gives sVL "Abc" and sVO "Ort". Mid limits the
		' place to 255 characters.
		If iP > 0 Then
			rV.sVL = Trim(sVrlOrt.Substring(0, iP - 1))
			rV.sVO = Trim(Mid(sVrlOrt, iP + 1, 255))
		Else
			rV.sVL = Trim(sVrlOrt)
		End If
		Verlag = rV
	End Function

	''' <summary>
	''' Loads the medium numbered in txtBNr into every field with a single query. The LEFT JOIN adds
	''' the LNR of a reservation from tRes, the RIGHT JOIN with tSys adds the classification text,
	''' and the number is passed as a parameter. An unknown number leaves the fields unchanged. A
	''' non-numeric txtBNr makes CInt throw, and the Catch block reports it.
	''' </summary>
	Private Sub ZeigeMedienDaten()
		Dim dbr As OleDbDataReader = Nothing
		Dim sSql, s As String
		Dim d As Date

		Me.Cursor = Cursors.WaitCursor
		sSql = "SELECT tBuch.*,tRes.LNR,[tBuch.SYS] & ': ' & [SYSBEM] AS SysBemL,MART" &
			   " FROM tSys RIGHT JOIN (tBuch LEFT JOIN tRes ON tBuch.BUCHNR = tRes.BUCHNR) ON tSys.SYS = tBuch.SYS" &
			   " WHERE tBuch.BUCHNR=?;"
		Try
			Using cmd As New OleDbCommand(sSql, cnDB)
				cmd.Parameters.AddWithValue("@BNr", CInt(txtBNr.Text))
				dbr = cmd.ExecuteReader()
				If dbr.HasRows Then
					dbr.Read()
					s = dbr("MART").ToString()
					' lstMedArt is set before SystematikListeFuellen because that method filters
					' by its text.
					lstMedArt.Text = s

					SystematikListeFuellen() 'Daten für Systematik in Listenfeld füllen
					If dbr("ZUDAT") IsNot DBNull.Value Then
						d = dbr("ZUDAT")
						txtZudat.Text = d.ToString("d.M.yyyy")
					Else
						txtZudat.Text = ""
					End If
					' A reader number is shown on cROSA and an empty one on cGRAU; the reservation
					' label below follows the same rule.
					If dbr("tBuch.LNR") IsNot DBNull.Value Then
						lblLeser.Text = dbr("tBuch.LNR").ToString()
						lblLeser.BackColor = cROSA
					Else
						lblLeser.Text = ""
						lblLeser.BackColor = cGRAU
					End If
					If dbr("tRes.LNR") IsNot DBNull.Value Then
						lblRes.Text = dbr("tRes.LNR").ToString()
						lblRes.BackColor = cROSA
					Else
						lblRes.Text = ""
						lblRes.BackColor = cGRAU
					End If
					If dbr("ISBN") IsNot DBNull.Value Then
						txtIsbn.Text = dbr("ISBN").ToString()
					Else
						txtIsbn.Text = ""
					End If
					lstSys.Text = dbr("SysBemL").ToString()
					txtPlatz.Text = dbr("PLATZ").ToString()
					txtWabu.Text = dbr("WABU").ToString()
					txtTitel.Text = dbr("TITEL").ToString()
					txtTitel2.Text = dbr("TITEL2").ToString()
					txtReihe.Text = dbr("REIHE").ToString()
					txtBand.Text = dbr("BAND").ToString()
					txtUReihe.Text = dbr("UREIHE").ToString()
					lstAutor.Text = dbr("AUTOR").ToString()
					lstAutor2.Text = dbr("AUTOR2").ToString()
					lstAutor3.Text = dbr("AUTOR3").ToString()
					txtPers1.Text = dbr("PERS1").ToString()
					txtPers2.Text = dbr("PERS2").ToString()
					txtPers3.Text = dbr("PERS3").ToString()
					txtVerf.Text = dbr("VERF").ToString()
					txtUmfang.Text = dbr("UMFANG").ToString()
					' This uses the same "Publisher; Place" form as VerlagsListeFuellen, so the
					' text matches a list entry.
					lstVerlag.Text = dbr("VERLAG").ToString() & "; " & dbr("VERLORT").ToString()
					txtBeilag.Text = dbr("BEILAG").ToString()
					txtAufl.Text = dbr("AUFL").ToString()
					txtEJahr.Text = dbr("EJAHR").ToString()
					txtBem.Text = dbr("BBEM").ToString()
					txtSchlW.Text = dbr("SCHLW").ToString()
					txtAnot.Text = dbr("ANNOT").ToString()

					If dbr("VERLDAT") IsNot DBNull.Value Then
						d = dbr("VERLDAT")
						lblEdat.Text = d.ToString("d.M.yyyy")
					Else
						lblEdat.Text = ""
					End If
					lblEntlJ.Text = dbr("ENTLJ").ToString()
					lblEntlA.Text = dbr("ENTLA").ToString()
					chkMark.Checked = dbr("BMARK")
					chkInv.Checked = dbr("INVENT")
				End If
				dbr.Close()
			End Using
		Catch ex As Exception
			s = "Fehler beim Anzeigen der Mediendaten"
			MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, s)
		Finally
			' The cursor is reset and the reader closed in the Finally block, so an error does not
			' leave the wait cursor showing or the reader open on the shared connection.
			If dbr IsNot Nothing Then dbr.Close()
			Me.Cursor = Cursors.Default
		End Try
	End Sub

	''' <summary>
	''' Turns "Surname, First" or "Surname First" into "First Surname". A comma at index 2 or later
	''' is the split point; otherwise the first space is used. With no split point at index 2 or
	''' later, the input is returned unchanged, and blank input returns "". Example: "Abc, De"
	''' splits at index 3 and gives "De Abc".
	''' </summary>
	Public Function Umdrehen(ByRef sIn As String) As String
		Dim iP As Integer
		Dim s, sU As String

		Umdrehen = ""
		If Len(Trim(sIn)) < 1 Then Exit Function
		iP = sIn.IndexOf(",")
		If iP < 2 Then iP = sIn.IndexOf(" ")
		If iP < 2 Then
			Umdrehen = sIn
		Else
			s = Trim(sIn.Substring(0, iP))
			sU = Trim(sIn.Substring(iP + 1)) & " " & s
			Umdrehen = sU
		End If
	End Function

	''' <summary>
	''' Checks the number, media type, classification, title, acquisition date, year and ISBN. Each
	''' failed rule is appended to one message, so the user sees all problems at once, and the
	''' function returns False if any rule failed. Once the result is already False, each further
	''' message is preceded by a line break.
	''' </summary>
	Private Function EingabenOK() As Boolean
		Dim sBuf As String
		Dim i As Integer
		Dim iLen As Integer
		Dim sb As New System.Text.StringBuilder("", 200)

		EingabenOK = True
		sBuf = txtBNr.Text
		If Not PositiveZahl(txtBNr, i) Then
			sb.Append("Die Mediennummer muss eine positive Zahl sein!")
			EingabenOK = False
		Else
			If Val(sBuf) < 1 Then
				sb.Append("Die Mediennummer darf nicht 0 sein!")
				EingabenOK = False
			End If
			' The stock check runs only for a new medium, so that editing an existing medium does
			' not fail on its own number.
			If bMedNeu AndAlso DB.BuchInBibliothek(sBuf) Then
				sb.Append("Das Medium ist SCHON im Bestand dieser Bibliothek")
				EingabenOK = False
			End If
		End If
		If Len(Trim(lstMedArt.Text)) < 1 Then
			If Not EingabenOK Then sb.Append(vbCrLf)
			sb.Append("Die Medienart fehlt!")
			EingabenOK = False
		End If
		If Len(Trim(lstSys.Text)) < 1 Then
			If Not EingabenOK Then sb.Append(vbCrLf)
			sb.Append("Die Systematikbezeichnung fehlt!")
			EingabenOK = False
		End If
		If Len(Trim(txtTitel.Text)) < 1 Then
			If Not EingabenOK Then sb.Append(vbCrLf)
			sb.Append("Der Titel muss angegeben werden!")
			EingabenOK = False
		End If
		sBuf = Trim(txtZudat.Text)
		Try
			' The converted date is not kept: the conversion only serves as a check, and any text
			' CDate rejects marks the input as invalid.
			Dim dZudat As Date = CDate(txtZudat.Text)
		Catch ex As Exception
			If Not EingabenOK Then sb.Append(vbCrLf)
			sb.Append("Das Ankaufsdatum muss ein gültiges Datum sein!")
			EingabenOK = False
		End Try
		sBuf = Trim(txtEJahr.Text)
		If sBuf <> "" Then
			Try
				' Integer.Parse throws on anything other than a whole number, for example "19a";
				' an empty year is allowed.
				Dim sYr As String = Integer.Parse(sBuf)
			Catch ex As Exception
				If Not EingabenOK Then sb.Append(vbCrLf)
				sb.Append("Das Erscheinungsjahr muss eine Zahl sein!")
				EingabenOK = False
			End Try
		End If
		' A given ISBN is normalised with ISBNnr2 and written back to the field. A result shorter
		' than 9 or longer than 13 characters is rejected, and an empty field is allowed.
		If Trim(txtIsbn.Text) <> "" Then
			sBuf = ISBNnr2(txtIsbn.Text)
			txtIsbn.Text = sBuf
			iLen = sBuf.Length
			If iLen < 9 Or iLen > 13 Then
				If Not EingabenOK Then sb.Append(vbCrLf)
				sb.Append("Die ISBN / EAN Nummer ist zu kurz oder zu lang!")
				EingabenOK = False
			End If
		End If

		If Not EingabenOK Then
			sb.Append(vbCrLf)
			sb.Append("Die Mediendaten werden nicht gespeichert")
			MsgBox(sb.ToString, vbOKOnly + vbExclamation, "Fehlerhafte Mediendaten")
		End If
	End Function

	''' <summary>
	''' Counts the tBuch rows with exactly this title, passing Nothing as an empty string. On a
	''' query error it shows the error and returns True, the same answer as for a found duplicate.
	''' </summary>
	Private Function HatDuplikat(ByVal sTit As String) As Boolean
		Dim s As String
		Dim iAnz As Integer

		HatDuplikat = False
		s = "SELECT Count(BUCHNR) AS Anz FROM tBuch WHERE (TITEL=?);"
		Try
			Using cmd As New OleDbCommand(s, cnDB)
				cmd.Parameters.AddWithValue("@Titel", If(sTit, ""))
				iAnz = CType(cmd.ExecuteScalar(), Integer)
				If iAnz > 0 Then HatDuplikat = True
			End Using
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Fehler in HatDuplikat()")
			HatDuplikat = True
		End Try
	End Function

End Class
