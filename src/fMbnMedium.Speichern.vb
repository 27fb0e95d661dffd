' Saves the medium shown on the form into the tBuch table, either by rewriting the row whose
' BUCHNR matches txtBNr or by inserting a new row. Both save routines build one SQL statement in a
' StringBuilder from the form's controls. They pass only the book number and the systematic code
' as positional OleDb parameters, run the statement on cnDB, and then reload the tMed table of
' dsDB through daMed. The many field handlers follow one pattern: Enter paints the control with
' cMEDA, Leave paints it with cMED, and KeyDown sets bKey and on Return moves focus along a fixed
' chain of fields. Any exception inside the Try blocks is shown in a message box, and the dataset
' is then not reloaded.
Imports System.Data.OleDb
Imports System.Text

Partial Friend Class fMbnMedium
    Inherits System.Windows.Forms.Form

	''' <summary>
	''' Overwrites every edited column of the tBuch row whose BUCHNR equals the trimmed txtBNr text.
	''' BUCHNR itself appears only in the WHERE clause, so it is never changed. The row count from
	''' ExecuteNonQuery is not checked, so a number that matches no row changes nothing and shows no
	''' message.
	''' </summary>
	Private Sub MediumSpeichern()
		
        Dim Sql As New StringBuilder(2000)
		
		Dim sBNr As String
		Dim sSys As String
		Dim p As Integer
		
		
		' The trimmed book number stays a string here and is only bound to the BUCHNR parameter
		' when the command is built.
		sBNr = Trim(txtBNr.Text)
        sSys = Trim(lstSys.Text)
        ' InStr is 1-based, so p is the position of the first colon. For "ABC: Text", p is 4 and
        ' Substring(0, 3) keeps "ABC". When there is no colon (p = 0) or the colon comes first (p
        ' = 1), the whole trimmed text is kept.
        p = InStr(1, sSys, ":")
        If p > 1 Then
            sSys = sSys.Substring(0, p - 1)
        End If
		
		' The statement holds exactly two placeholders, SYS first and BUCHNR last in the WHERE
		' clause. The parameters below must be added in that same order, because OleDb binds "?"
		' by position and ignores the parameter names.
		Sql.Append("UPDATE tBuch SET ")
		Sql.Append("SYS=?")

        Sql.Append(",PLATZ=")
        DB.SqlText(txtPlatz.Text, Sql)

        Sql.Append(",AUTOR=")
        DB.SqlText(lstAutor.Text, Sql)

        Sql.Append(",AUTOR2=")
        DB.SqlText(lstAutor2.Text, Sql)

        Sql.Append(",AUTOR3=")
        DB.SqlText(lstAutor3.Text, Sql)

        Sql.Append(",VERF=")
        DB.SqlText(txtVerf.Text, Sql)

        Sql.Append(",PERS1=")
        DB.SqlText(txtPers1.Text, Sql)


        Sql.Append(",PERS2=")
        DB.SqlText(txtPers2.Text, Sql)

        Sql.Append(",PERS3=")
        DB.SqlText(txtPers3.Text, Sql)

        Sql.Append(",TITEL=")
        DB.SqlText(txtTitel.Text, Sql)

        Sql.Append(",TITEL2=")
        DB.SqlText(txtTitel2.Text, Sql)


        ' The brackets mark BAND as a column identifier in the SQL text. The INSERT column list
        ' writes it the same way.
        Sql.Append(",[BAND]=")
        DB.SqlText(txtBand.Text, Sql)

        Sql.Append(",REIHE=")
        DB.SqlText(txtReihe.Text, Sql)

        Sql.Append(",UREIHE=")
        DB.SqlText(txtUReihe.Text, Sql)

        Sql.Append(",UMFANG=")
        DB.SqlText(txtUmfang.Text, Sql)

        Sql.Append(",ISBN=")
        DB.SqlText(txtIsbn.Text, Sql)

        ' Verlag turns the list text into one tyVerlag. Its sVL goes to VERLAG and its sVO to
        ' VERLORT, so both columns come from the single lstVerlag entry.
        Dim aVerlag As tyVerlag
        aVerlag = Verlag(lstVerlag.Text)
		Sql.Append(",VERLAG=")
        DB.SqlText(aVerlag.sVL, Sql)

        Sql.Append(",VERLORT=")
        DB.SqlText(aVerlag.sVO, Sql)

        Sql.Append(",AUFL=")
        DB.SqlText(txtAufl.Text, Sql)

        Sql.Append(",EJAHR=")
        ' EJAHR is the only value in this statement written through SqlZahl instead of SqlText.
        DB.SqlZahl(txtEJahr.Text, Sql)


		Sql.Append(",BEILAG=")
        DB.SqlText(txtBeilag.Text, Sql)

        Sql.Append(",ZUDAT=")
        ' Whatever DbDatum returns for the txtZudat text is appended to the SQL as it is, without
        ' going through SqlText.
        Sql.Append(DbDatum(txtZudat.Text))

        Sql.Append(",WABU=")
        DB.SqlText(txtWabu.Text, Sql)

        Sql.Append(",ANNOT=")
        DB.SqlText(txtAnot.Text, Sql)

        Sql.Append(",SCHLW=")
        DB.SqlText(txtSchlW.Text, Sql)

        Sql.Append(",BBEM=")
        DB.SqlText(txtBem.Text, Sql)

        Sql.Append(" WHERE BUCHNR=")
		Sql.Append("?")
		Sql.Append(";")

        Try
            Using cb As New OleDbCommand(Sql.ToString(), cnDB)
                ' The order of these two Add calls matches the placeholder order: SYS, then
                ' BUCHNR. Swapping them would bind the book number to SYS.
                cb.Parameters.Add("SYS", OleDbType.VarWChar).Value = sSys
                cb.Parameters.Add("BUCHNR", OleDbType.Integer).Value = sBNr
                cb.ExecuteNonQuery()
            End Using

            ' The table is cleared first so that Fill loads the current rows fresh instead of
            ' adding them on top of the rows already held in tMed.
            dsDB.Tables("tMed").Clear()
            daMed.Fill(dsDB.Tables("tMed"))

			
        Catch ex As Exception
            ' Any failure, from running the command or from reloading, ends up here. The form
            ' keeps its values, so the user can correct them and save again.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Speichern eines Mediums")
		End Try
		
	End Sub

    ''' <summary>
    ''' Inserts a new tBuch row from the form's fields. The book number and the systematic code are
    ''' bound as parameters, and the remaining columns are written as SQL text or as fixed values.
    ''' </summary>
    Private Sub MediumNeuAnlegen()

        Dim Sql As New StringBuilder(1000)
        Dim sSys As String
		
		Dim p As Integer
		
		' The wait cursor stays until the Finally block below restores it, whether the insert
		' succeeds or fails.
		Me.Cursor = Cursors.WaitCursor
		
		Sql.Clear()
        ' The list names 34 columns. The values appended below must follow exactly this order,
        ' with one value per column and commas between them.
        Sql.Append("INSERT INTO tBuch (BUCHNR,SYS,PLATZ,")
        Sql.Append("AUTOR,AUTOR2,AUTOR3,VERF,PERS1,PERS2,PERS3,TITEL,TITEL2,")
        Sql.Append("[BAND],REIHE,UREIHE,UMFANG,ISBN,VERLAG,VERLORT,AUFL,")
        Sql.Append("EJAHR,BEILAG,ZUDAT,LNR,VERLDAT,ARDAT,ENTLA,ENTLJ,WABU,")
        Sql.Append("INVENT,BMARK,ANNOT,SCHLW,BBEM) VALUES (")
        ' This first placeholder is BUCHNR. It is filled by the first parameter added below.
        Sql.Append("?")
        Sql.Append(",")

        ' The systematic code is cut at the first colon in the same way as in MediumSpeichern.
        sSys = Trim(lstSys.Text)
        p = InStr(1, sSys, ":")
        If p > 1 Then
            sSys = sSys.Substring(0, p - 1)
        End If
        ' This second placeholder is SYS. It is filled by the second parameter added below.
        Sql.Append("?")
        Sql.Append(",")

        DB.SqlText(txtPlatz.Text, Sql)
        Sql.Append(",")
        DB.SqlText(lstAutor.Text, Sql)
        Sql.Append(",")
        DB.SqlText(lstAutor2.Text, Sql)
        Sql.Append(",")
        DB.SqlText(lstAutor3.Text, Sql)
        Sql.Append(",")

        DB.SqlText(txtVerf.Text, Sql)
        Sql.Append(",")
        DB.SqlText(txtPers1.Text, Sql)
        Sql.Append(",")
        DB.SqlText(txtPers2.Text, Sql)

        Sql.Append(",")
        DB.SqlText(txtPers3.Text, Sql)
        Sql.Append(",")

        DB.SqlText(txtTitel.Text, Sql)
        Sql.Append(",")
        DB.SqlText(txtTitel2.Text, Sql)
        Sql.Append(",")
        DB.SqlText(txtBand.Text, Sql)
        Sql.Append(",")
        DB.SqlText(txtReihe.Text, Sql)
        Sql.Append(",")
        DB.SqlText(txtUReihe.Text, Sql)
        Sql.Append(",")

        DB.SqlText(txtUmfang.Text, Sql)
        Sql.Append(",")

        DB.SqlText(txtIsbn.Text, Sql)
        Sql.Append(",")

        Dim aVerlag As tyVerlag
        aVerlag = Verlag(lstVerlag.Text)
        DB.SqlText(aVerlag.sVL, Sql)
        Sql.Append(",")
        DB.SqlText(aVerlag.sVO, Sql)
        Sql.Append(",")

        DB.SqlText(txtAufl.Text, Sql)
        Sql.Append(",")
        DB.SqlZahl(txtEJahr.Text, Sql)
        Sql.Append(",")
        DB.SqlText(txtBeilag.Text, Sql)
        Sql.Append(",")

        ' This value fills ZUDAT. The literals that follow fill LNR, VERLDAT and ARDAT with NULL,
        ' and ENTLA and ENTLJ with 0.
        Sql.Append(DbDatum(txtZudat.Text))
        Sql.Append(",")
        Sql.Append("NULL,NULL,NULL,0,0,")
        DB.SqlText(txtWabu.Text, Sql)
        Sql.Append(",")
        ' These two literals fill INVENT and BMARK, which sit between WABU and ANNOT in the column
        ' list.
        Sql.Append("False,False,")
        DB.SqlText(txtAnot.Text, Sql)
        Sql.Append(",")
        DB.SqlText(txtSchlW.Text, Sql)
        Sql.Append(",")
        DB.SqlText(txtBem.Text, Sql)

        Sql.Append(");")

        Try

            Using cb As New OleDbCommand(Sql.ToString(), cnDB)
                ' BUCHNR is added before SYS here because its placeholder comes first in the
                ' VALUES list. This is the reverse of the order in the UPDATE.
                cb.Parameters.Add("BUCHNR", OleDbType.Integer).Value = Trim(txtBNr.Text)
                cb.Parameters.Add("SYS", OleDbType.VarWChar).Value = sSys
                cb.ExecuteNonQuery()
            End Using

            ' The table is reloaded so that the new row appears in tMed.
            dsDB.Tables("tMed").Clear()
            daMed.Fill(dsDB.Tables("tMed"))


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Speichern eines neuen Mediums")

        Finally
            Me.Cursor = Cursors.Default

        End Try
		
	End Sub

    ''' <summary>
    ''' Holds the two publisher values that Verlag returns, so that both save routines can write
    ''' VERLAG and VERLORT from one lookup.
    ''' </summary>
    Private Structure tyVerlag
        Dim sVL As String
        Dim sVO As String
    End Structure
	
	''' <summary>
	''' Each time the selection changes, this runs SystematikListeFuellen and then
	''' MedienFelderAktivieren, in that order.
	''' </summary>
	Private Sub lstMedArt_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstMedArt.SelectedIndexChanged
		bKey = True
		SystematikListeFuellen
		MedienFelderAktivieren
	End Sub

    ''' <summary>
    ''' Return moves focus to txtIsbn. The handlers below form a chain: txtIsbn, lstSys, txtPlatz,
    ''' txtWabu, txtTitel, txtTitel2, txtReihe, txtBand, txtUReihe, the three author lists, then
    ''' txtPers1 to txtPers3, ending at cmdVA.
    ''' </summary>
    Private Sub lstMedArt_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles lstMedArt.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            txtIsbn.Select()
        End If
        ' bKey is set on every key press, not only on Return, so any keystroke in the field sets
        ' it.
        bKey = True
    End Sub

    ''' <summary>
    ''' Every Enter handler paints its control with cMEDA, and the matching Leave handler paints it
    ''' back with cMED. Only the focused field stands out.
    ''' </summary>
    Private Sub lstMedArt_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstMedArt.Enter
		lstMedArt.BackColor = cMEDA
	End Sub
	
	Private Sub lstMedArt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstMedArt.Leave
		lstMedArt.BackColor = cMED
	End Sub
	
	''' <summary>
	''' txtZudat also sends Return to txtIsbn, so it joins the same chain as lstMedArt.
	''' </summary>
	Private Sub txtZudat_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtZudat.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            txtIsbn.Select()
        End If
        bKey = True
    End Sub

    Private Sub txtZudat_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtZudat.Enter
		txtZudat.BackColor = cMEDA
	End Sub
	
	Private Sub txtZudat_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtZudat.Leave
		txtZudat.BackColor = cMED
	End Sub
	
	Private Sub txtIsbn_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtIsbn.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            lstSys.Select()
        End If
        bKey = True
    End Sub

    Private Sub txtIsbn_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIsbn.Enter
		txtIsbn.BackColor = cMEDA
	End Sub
	
	''' <summary>
	''' The colour is reset first. The text is then replaced only when it is not blank.
	''' </summary>
	Private Sub txtIsbn_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtIsbn.Leave
		Dim sISBN As String
		txtIsbn.BackColor = cMED
		' A blank or all-space entry is left as it is and never passed to ISBNnr2.
		If Trim(txtIsbn.Text) <> "" Then
			' Whatever ISBNnr2 returns replaces the typed text, so the saved ISBN is the returned
			' form, not the raw input.
			sISBN = ISBNnr2(txtIsbn.Text)
			txtIsbn.Text = sISBN
		End If
	End Sub
	
	''' <summary>
	''' A new selection sets bKey in the same way as a key press does.
	''' </summary>
	Private Sub lstSys_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSys.SelectedIndexChanged
		bKey = True
	End Sub

    Private Sub lstSys_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles lstSys.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            txtPlatz.Select()
        End If
        bKey = True
    End Sub

    Private Sub lstSys_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSys.Enter
		lstSys.BackColor = cMEDA
	End Sub
	
	Private Sub lstSys_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstSys.Leave
		lstSys.BackColor = cMED
	End Sub
	
	Private Sub txtPlatz_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtPlatz.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            txtWabu.Select()
        End If
        bKey = True
    End Sub

    Private Sub txtPlatz_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPlatz.Enter
		txtPlatz.BackColor = cMEDA
	End Sub
	
	Private Sub txtPlatz_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPlatz.Leave
		txtPlatz.BackColor = cMED
	End Sub
	
	Private Sub txtWabu_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtWabu.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            txtTitel.Select()
        End If
        bKey = True
    End Sub

    Private Sub txtWabu_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWabu.Enter
		txtWabu.BackColor = cMEDA
	End Sub
	
	Private Sub txtWabu_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtWabu.Leave
		txtWabu.BackColor = cMED
	End Sub
	
	Private Sub txtTitel_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtTitel.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            txtTitel2.Select()
        End If
        bKey = True
    End Sub

    Private Sub txtTitel_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitel.Enter
		txtTitel.BackColor = cMEDA
	End Sub
	
	Private Sub txtTitel_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitel.Leave
		txtTitel.BackColor = cMED
	End Sub
	
	Private Sub txtTitel2_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtTitel2.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            txtReihe.Select()
        End If
        bKey = True
    End Sub

    Private Sub txtTitel2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitel2.Enter
		txtTitel2.BackColor = cMEDA
	End Sub
	
	Private Sub txtTitel2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTitel2.Leave
		txtTitel2.BackColor = cMED
	End Sub
	
	Private Sub txtReihe_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtReihe.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            txtBand.Select()
        End If
        bKey = True
    End Sub

    Private Sub txtReihe_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtReihe.Enter
		txtReihe.BackColor = cMEDA
	End Sub
	
	Private Sub txtReihe_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtReihe.Leave
		txtReihe.BackColor = cMED
	End Sub
	
	Private Sub txtBand_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtBand.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            txtUReihe.Select()
        End If
        bKey = True
    End Sub

    Private Sub txtBand_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBand.Enter
		txtBand.BackColor = cMEDA
	End Sub
	
	Private Sub txtBand_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBand.Leave
		txtBand.BackColor = cMED
	End Sub
	
	Private Sub txtUReihe_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtUReihe.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            lstAutor.Select()
        End If
        bKey = True
    End Sub

    Private Sub txtUReihe_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtUReihe.Enter
		txtUReihe.BackColor = cMEDA
	End Sub
	
	Private Sub txtUReihe_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtUReihe.Leave
		txtUReihe.BackColor = cMED
	End Sub
	
	Private Sub lstAutor_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstAutor.SelectedIndexChanged
		bKey = True
	End Sub

    Private Sub lstAutor_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles lstAutor.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            lstAutor2.Select()
        End If
        bKey = True
    End Sub

    Private Sub lstAutor_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstAutor.Enter
		lstAutor.BackColor = cMEDA
	End Sub
	
	Private Sub lstAutor_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstAutor.Leave
		lstAutor.BackColor = cMED
	End Sub
	
	Private Sub lstAutor2_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstAutor2.SelectedIndexChanged
		bKey = True
	End Sub

    Private Sub lstAutor2_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles lstAutor2.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            lstAutor3.Select()
        End If
        bKey = True
    End Sub

    Private Sub lstAutor2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstAutor2.Enter
		lstAutor2.BackColor = cMEDA
	End Sub
	
	Private Sub lstAutor2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstAutor2.Leave
		lstAutor2.BackColor = cMED
	End Sub
	
	Private Sub lstAutor3_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstAutor3.SelectedIndexChanged
		bKey = True
	End Sub

    Private Sub lstAutor3_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles lstAutor3.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            txtPers1.Select()
        End If
        bKey = True
    End Sub

    Private Sub lstAutor3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstAutor3.Enter
		lstAutor3.BackColor = cMEDA
	End Sub
	
	Private Sub lstAutor3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstAutor3.Leave
		lstAutor3.BackColor = cMED
	End Sub
	
	Private Sub txtPers1_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtPers1.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            txtPers2.Select()
        End If
        bKey = True
    End Sub

    Private Sub txtPers1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPers1.Enter
		txtPers1.BackColor = cMEDA
	End Sub
	
	Private Sub txtPers1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPers1.Leave
		txtPers1.BackColor = cMED
	End Sub
	
	Private Sub txtPers2_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtPers2.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            txtPers3.Select()
        End If
        bKey = True
    End Sub

    Private Sub txtPers2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPers2.Enter
		txtPers2.BackColor = cMEDA
	End Sub
	
	Private Sub txtPers2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPers2.Leave
		txtPers2.BackColor = cMED
	End Sub
	
	''' <summary>
	''' Return here leaves the field chain and moves to the cmdVA button.
	''' </summary>
	Private Sub txtPers3_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtPers3.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            cmdVA.Select()
        End If
        bKey = True
    End Sub

    Private Sub txtPers3_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPers3.Enter
		txtPers3.BackColor = cMEDA
	End Sub
	
	Private Sub txtPers3_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPers3.Leave
		txtPers3.BackColor = cMED
	End Sub
	
	''' <summary>
	''' This starts a second Return chain: txtVerf, txtUmfang, lstVerlag, txtBeilag, txtAufl,
	''' txtEJahr, txtBem, txtSchlW, txtAnot, chkMark, and finally cmdSav.
	''' </summary>
	Private Sub txtVerf_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtVerf.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            txtUmfang.Select()
        End If
        bKey = True
    End Sub

    Private Sub txtVerf_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVerf.Enter
		txtVerf.BackColor = cMEDA
	End Sub
	
	Private Sub txtVerf_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVerf.Leave
		txtVerf.BackColor = cMED
	End Sub
	
	Private Sub txtUmfang_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtUmfang.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            lstVerlag.Select()
        End If
        bKey = True
    End Sub

    Private Sub txtUmfang_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtUmfang.Enter
		txtUmfang.BackColor = cMEDA
	End Sub
	
	Private Sub txtUmfang_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtUmfang.Leave
		txtUmfang.BackColor = cMED
	End Sub
	
	Private Sub lstVerlag_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstVerlag.SelectedIndexChanged
		bKey = True
	End Sub

    ''' <summary>
    ''' This handler and the lstVerlag handlers below use the parameter names sender and e, but they
    ''' work the same way as the others.
    ''' </summary>
    Private Sub lstVerlag_KeyDown(sender As System.Object, e As KeyEventArgs) Handles lstVerlag.KeyDown
        If e.KeyCode = Keys.Return Then
            txtBeilag.Select()
        End If
        bKey = True
    End Sub

    Private Sub lstVerlag_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstVerlag.Enter
		lstVerlag.BackColor = cMEDA
	End Sub
	
	Private Sub lstVerlag_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstVerlag.Leave
		lstVerlag.BackColor = cMED
	End Sub
	
	Private Sub txtBeilag_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtBeilag.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            txtAufl.Select()
        End If
        bKey = True
    End Sub

    Private Sub txtBeilag_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBeilag.Enter
		txtBeilag.BackColor = cMEDA
	End Sub
	
	Private Sub txtBeilag_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBeilag.Leave
		txtBeilag.BackColor = cMED
	End Sub
	
	Private Sub txtAufl_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtAufl.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            txtEJahr.Select()
        End If
        bKey = True
    End Sub

    Private Sub txtAufl_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAufl.Enter
		txtAufl.BackColor = cMEDA
	End Sub
	
	Private Sub txtAufl_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAufl.Leave
		txtAufl.BackColor = cMED
	End Sub
	
	Private Sub txtEJahr_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtEJahr.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            txtBem.Select()
        End If
        bKey = True
    End Sub

    Private Sub txtEJahr_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEJahr.Enter
		txtEJahr.BackColor = cMEDA
	End Sub
	
	Private Sub txtEJahr_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEJahr.Leave
		txtEJahr.BackColor = cMED
	End Sub
	
	Private Sub txtBem_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtBem.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            txtSchlW.Select()
        End If
        bKey = True
    End Sub

    Private Sub txtBem_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBem.Enter
		txtBem.BackColor = cMEDA
	End Sub
	
	Private Sub txtBem_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBem.Leave
		txtBem.BackColor = cMED
	End Sub
	
	Private Sub txtSchlW_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtSchlW.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            txtAnot.Select()
        End If
        bKey = True
    End Sub

    Private Sub txtSchlW_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSchlW.Enter
		txtSchlW.BackColor = cMEDA
	End Sub
	
	Private Sub txtSchlW_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSchlW.Leave
		txtSchlW.BackColor = cMED
	End Sub
	
	''' <summary>
	''' Return moves to the checkbox, which is the last field before the save button.
	''' </summary>
	Private Sub txtAnot_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtAnot.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            chkMark.Select()
        End If
        bKey = True
    End Sub

    Private Sub txtAnot_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAnot.Enter
		txtAnot.BackColor = cMEDA
	End Sub
	
	Private Sub txtAnot_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAnot.Leave
		txtAnot.BackColor = cMED
	End Sub
	
	''' <summary>
	''' Unlike every other KeyDown handler here, this one does not set bKey. For the checkbox, bKey
	''' is set by CheckedChanged instead.
	''' </summary>
	Private Sub chkMark_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles chkMark.KeyDown
        If eventArgs.KeyCode = Keys.Return Then
            cmdSav.Select()
        End If
    End Sub

    Private Sub chkMark_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMark.CheckedChanged
		bKey = True
	End Sub

    Private Sub chkMark_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMark.Enter
		chkMark.BackColor = cMEDA
	End Sub
	
	''' <summary>
	''' The checkbox returns to a transparent background instead of cMED.
	''' </summary>
	Private Sub chkMark_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMark.Leave
		chkMark.BackColor = System.Drawing.Color.Transparent
	End Sub

    ''' <summary>
    ''' Each assignment overwrites the one before it. When the routine returns, txtIsbn only holds
    ''' the last value.
    ''' </summary>
    Private Sub cmdISBN()

        txtIsbn.Text = "9783453266247"
        txtIsbn.Text = "3-547-71056-1"
        txtIsbn.Text = "3-257-06474-8"
        txtIsbn.Text = "9783785725351"
        txtIsbn.Text = "9783770775514"
        txtIsbn.Text = "9783407793331"
        txtIsbn.Text = "9783896031853"
        txtIsbn.Text = "9783480219032"
        txtIsbn.Text = "3772358748"
        'zwei Striche. NIE gültig
        txtIsbn.Text = "9782222222222"

    End Sub
	
	''' <summary>
	''' Each click puts the next sample value from the list below into txtIsbn.
	''' </summary>
	Private Sub cmdInetTest_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdInetTest.Click
		' Static keeps x between clicks. It starts at 0 only on the very first call.
		Static x As Integer = 0
		' Because x is increased before the Select, the first click shows the Case 1 value, not
		' the Case 0 value.
		x = x + 1
		Select Case (x)
			Case 0
				txtIsbn.Text = "9783453266247"
			Case 1
				txtIsbn.Text = "3-547-71056-1"
			Case 2
				txtIsbn.Text = "3-257-06474-8"
			Case 3
				txtIsbn.Text = "9783785725351"
			Case 4
				txtIsbn.Text = "9783770775514"
			Case 5
				txtIsbn.Text = "9783407793331"
			Case 6
				txtIsbn.Text = "9783896031853"
			Case 7
				txtIsbn.Text = "9783480219032"
			Case 8
				txtIsbn.Text = "3772358748"
				'zwei Striche. NIE gültig
			Case 9
				txtIsbn.Text = "9782222222222"
		End Select
		' After the Case 9 click, x is set to -1, so the next click raises it to 0 and shows the
		' Case 0 value. The full cycle is Case 1 to Case 9, then Case 0, then it starts again.
		If x > 8 Then x = -1
	End Sub
End Class
