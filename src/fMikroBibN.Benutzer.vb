' Manages the borrower tab of the library form: deleting single or marked borrowers, marking and
' unmarking the displayed rows, printing, exporting, showing the selected borrower's details,
' building a search filter, and recording or clearing a time card. Most changes go to the database
' as SQL strings executed through OleDbCommand on cnDB. Afterwards the in-memory table tBen is
' cleared and refilled through daBen before counts or positions are read again from vBen. Marks
' live in the LMARK column and are copied into tLeser by MarkierungenBenInDatenbank before a bulk
' delete. Where a refill moves rows, the selected index is saved first and restored with
' IndexSetzen.
Imports System.Data.OleDb
Imports System.Text

Partial Public Class fMikroBibN
    Inherits System.Windows.Forms.Form

#Region ":MausFunktionen"
    ''' <summary>
    ''' Deletes the selected borrower. Any loan row in tEntl blocks the delete. Reservations in tRes
    ''' are removed before the tLeser row, and the user is informed but not asked.
    ''' </summary>
    Private Sub cmdKillB_Click(sender As Object, e As EventArgs) Handles cmdKillB.Click
        If grdBen.SelectedRows.Count > 0 Then
            ' The trimmed number is concatenated unquoted into the row filters and the SQL below,
            ' so LNR is treated as a numeric column.
            Dim sLnr As String = Trim(grdBen.SelectedRows(0).Cells("LNr").Value.ToString)
            Dim sSql As String
            Dim sMsg As String
            Dim n As Integer

            ' Loans are checked against the in-memory tEntl table, not the database. One matching
            ' row is enough to exit before anything is deleted.
            Using dvEnt As New DataView(dsDB.Tables("tEntl"))
                dvEnt.RowFilter = "LNR=" & sLnr
                If dvEnt.Count > 0 Then
                    sMsg = "Der Benutzer " & sLnr & " hat noch Medien entliehen" & vbNewLine &
                    "und kann daher nicht gelöscht werden!"
                    MsgBox(sMsg, MsgBoxStyle.Exclamation, "Benutzer löschen")
                    Exit Sub
                End If
            End Using
            ' Saved before the refill so the grid returns to the same position; the row that
            ' followed the deleted one then sits at this index.
            n = grdBen.SelectedRows(0).Index
            'Benutzer löschen
            Using dvRes As New DataView(dsDB.Tables("tRes"))
                dvRes.RowFilter = "LNR=" & sLnr
                If dvRes.Count > 0 Then
                    sMsg = "Der Benutzer " & sLnr & " hat noch Medien reserviert." & vbNewLine &
                    "Die Reservierung wird gelöscht!"
                    MsgBox(sMsg, MsgBoxStyle.Exclamation, "Benutzer löschen")
                    sSql = "DELETE FROM tRes WHERE LNR = " & sLnr & ";"
                    Try
                        Using comm As New OleDbCommand(sSql, cnDB)
                            comm.ExecuteNonQuery()
                        End Using
                        ' Clear before Fill, because Fill alone does not drop rows that no longer
                        ' exist in the database.
                        dsDB.Tables("tRes").Clear()
                        daRes.Fill(dsDB.Tables("tRes"))
                    Catch ex As Exception
                        sMsg = "Fehler beim Löschen der Reservierung eines Benutzers"
                        MsgBox(ex.Message, MsgBoxStyle.Critical, sMsg)
                    End Try
                End If
            End Using
            sSql = "DELETE FROM tLeser WHERE LNR = " & sLnr & ";"
            Try
                Using comm As New OleDbCommand(sSql, cnDB)
                    comm.ExecuteNonQuery()
                End Using
                dsDB.Tables("tBen").Clear()
                daBen.Fill(dsDB.Tables("tBen"))
                Call IndexSetzen(grdBen, CInt(n), vBen)
                lblAnzB.Text = vBen.Count.ToString
            Catch ex As Exception
                sMsg = "Fehler beim Löschen eines Benutzers"
                MsgBox(ex.Message, MsgBoxStyle.Critical, sMsg)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Deletes every marked borrower after a confirmation. It aborts if nothing is shown, nothing
    ''' is marked, the marks cannot be written to the database, or MarkBenMitEntlehnungen returns
    ''' True.
    ''' </summary>
    Private Sub cmdKillListB_Click(sender As Object, e As EventArgs) Handles cmdKillListB.Click
        If vBen.Count < 1 Then
            MsgBox("Es wurden keine Benutzer angezeigt" & vbNewLine _
                       & "daher wird kein Benutzer gelöscht!", MsgBoxStyle.Exclamation, "Markierte Benutzer löschen")
            Exit Sub
        End If

        ' Runs before the LMARK filter below is applied.
        Call MarkierungUebernehmen(grdBen)

        Dim n As Integer
        Dim nAnz As Integer
        Dim sSrt As String
        Dim sFlt As String
        Dim sSql As String

        ' The selected row's index, 0 when none is selected, is restored after the view has been
        ' refiltered and refilled.
        If grdBen.SelectedRows.Count > 0 Then n = grdBen.SelectedRows(0).Index
        ' The user's sort and filter are saved because the view is temporarily refiltered on
        ' LMARK. Every exit path below restores both and the selection.
        sSrt = vBen.Sort
        sFlt = vBen.RowFilter

        ' This replaces the user's filter instead of adding to it, so marked rows hidden by the
        ' current search are counted and deleted too. For example, with 40 rows shown and 3
        ' marked, nAnz is 3.
        vBen.RowFilter = "LMARK=True"
        nAnz = vBen.Count
        If nAnz < 1 Then
            MsgBox("Es wurden keine Benutzer markiert" & vbNewLine _
                   & "daher wird kein Benutzer gelöscht!", MsgBoxStyle.Exclamation, "Markierte Benutzer löschen")
            vBen.RowFilter = sFlt
            vBen.Sort = sSrt
            Call IndexSetzen(grdBen, CInt(n), vBen)
            Exit Sub
        End If
        If MsgBox("Sollen die " & nAnz.ToString & " markierten" & vbNewLine _
                  & "Benutzer tatsächlich für immer gelöscht werden?",
            vbQuestion + vbYesNo, "Markierte Benutzer löschen") = vbNo Then
            vBen.RowFilter = sFlt
            vBen.Sort = sSrt
            Call IndexSetzen(grdBen, CInt(n), vBen)
            Exit Sub
        End If
        ' Each later exit resets the cursor to Default before returning.
        Cursor = Cursors.WaitCursor
        ' Sets bMarkBenDbOk, which the next line reads immediately.
        Call MarkierungenBenInDatenbank()
        ' A True result, or marks that could not be cleared, aborts the whole delete, and the view
        ' is restored unchanged.
        If Not bMarkBenDbOk OrElse MarkBenMitEntlehnungen() Then
            vBen.RowFilter = sFlt
            vBen.Sort = sSrt
            Call IndexSetzen(grdBen, CInt(n), vBen)
            Cursor = Cursors.Default
            Exit Sub
        End If

        Call MarkBenReservierungenWeg()

        ' The delete uses the LMARK values just written to tLeser, not the view, so the database
        ' marks decide which rows go.
        sSql = "DELETE FROM tLeser WHERE LMARK=True;"
        Try
            Using comm As New OleDbCommand(sSql, cnDB)
                comm.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in cmdKillListB_Click()")
        End Try

        ' Runs whether or not the DELETE succeeded, so the table and view always show the database
        ' state afterwards.
        dsDB.Tables("tBen").Clear()
        daBen.Fill(dsDB.Tables("tBen"))
        vBen.RowFilter = sFlt
        vBen.Sort = sSrt
        Call IndexSetzen(grdBen, CInt(n), vBen)

        ' The count reflects the restored user filter, not the marked subset.
        lblAnzB.Text = vBen.Count.ToString

        Cursor = Cursors.Default
    End Sub
    Private Sub cmdKilOldB_Click(sender As Object, e As EventArgs) Handles cmdKilOldB.Click
        fMbnStatKill.JahrFestlegen("BN", -1, "TB")
    End Sub
    ''' <summary>
    ''' Sets LMARK in the database for every displayed borrower. A confirmation is asked only above
    ''' 15 rows, so 15 or fewer are marked without a prompt.
    ''' </summary>
    Private Sub cmdAlleMarkB_Click(sender As Object, e As EventArgs) Handles cmdAlleMarkB.Click
        If vBen.Count > 15 Then
            If MsgBox("Sind Sie sicher, dass Sie alle angezeigten Benutzer markieren wollen ?",
                       vbQuestion + vbYesNo + vbCritical, "Alle Benutzer markieren") = vbNo Then Exit Sub
        End If
        Dim sFlt As String
        Dim sSql As String
        ' The DataView filter expression is reused verbatim as the SQL WHERE clause. With no
        ' filter, every row of tLeser is marked, including rows the view does not show.
        sFlt = vBen.RowFilter
        If sFlt = "" Then
            sSql = "UPDATE tLeser SET LMARK=True;"
        Else
            sSql = "UPDATE tLeser SET LMARK=True WHERE " & sFlt & ";"
        End If
        Try
            Using comm As New OleDbCommand(sSql, cnDB)
                comm.ExecuteNonQuery()
            End Using
            ' The refill replaces the whole in-memory table, so mark changes made only in memory
            ' are overwritten by the database values.
            dsDB.Tables("tBen").Clear()
            daBen.Fill(dsDB.Tables("tBen"))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Markieren")
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of cmdAlleMarkB_Click that clears LMARK for the rows matching the current filter, or
    ''' for all rows when there is none, without any confirmation.
    ''' </summary>
    Private Sub cmdDemarkB_Click(sender As Object, e As EventArgs) Handles cmdDemarkB.Click
        Dim sFlt As String
        Dim sSql As String
        sFlt = vBen.RowFilter
        If sFlt = "" Then
            sSql = "UPDATE tLeser SET LMARK=False;"
        Else
            sSql = "UPDATE tLeser SET LMARK=False WHERE " & sFlt & ";"
        End If
        Try
            Using comm As New OleDbCommand(sSql, cnDB)
                comm.ExecuteNonQuery()
            End Using
            dsDB.Tables("tBen").Clear()
            daBen.Fill(dsDB.Tables("tBen"))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Demarkieren")
        End Try

    End Sub
    Private Sub cmdDruckB_Click(sender As Object, e As EventArgs) Handles cmdDruckB.Click
        ' A non-empty sKenn means a print job is still running. It is set just before Print below.
        If hDrInfo.sKenn <> "" Then
            MsgBox("Es ist noch ein Druckvorgang aktiv." & vbNewLine _
                       & "Bitte warten Sie bis der Ausdruck beendet ist und starten Sie dann den Druck neuerlich.", MsgBoxStyle.Exclamation, "Drucker besetzt")
            Exit Sub
        End If
        fMbnDruck.Text = "Benutzer drucken"
        hDrInfo.nLang = 0
        hDrInfo.nSMax = drDR.Seiten(vBen.Count, 10)

        ' The view object itself is passed, not a copy.
        hDrInfo.vwX = vBen

        fMbnDruck.ShowDialog()

        ' After the dialog, an nSMax below 1 is taken as cancellation.
        If hDrInfo.nSMax < 1 Then
            MsgBox("Der Druck wurde Abgebrochen!", MsgBoxStyle.Exclamation, "Drucken")
            Exit Sub
        End If

        ' Set only after the dialog was accepted, so a cancelled dialog leaves the printer marked
        ' as free.
        hDrInfo.sKenn = "Benutzer"
        drDR.sDrTitel = "Benutzerdaten"
        drDR.bQuer = False

        drDR.DruckerEinstellen(DrPdDR)
        DrPdDR.Print()
    End Sub
    Private Sub cmdExportB_Click(sender As Object, e As EventArgs) Handles cmdExportB.Click
        fMbnExport.Export("Benutzer", vBen, sSrtBen)
    End Sub
#End Region ' MausFunktionen
#Region ":BenutzerGrid"
    ''' <summary>
    ''' Blanks cells by column index. Column 3 is blanked below 1, column 5 when within ±0.01 of
    ''' zero (e.g., 0.004), and column 7 when the date is before dHeute. DBNull values are left
    ''' unchanged.
    ''' </summary>
    Private Sub grdBen_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles grdBen.CellFormatting
        Dim dWert As Double
        If e.ColumnIndex = 3 Then
            If e.Value IsNot DBNull.Value Then
                ' e.Value is converted implicitly to Double, so a non-numeric value in these
                ' columns would throw here.
                dWert = e.Value
                If dWert < 1 Then e.Value = ""
            End If
        End If

        If e.ColumnIndex = 5 Then
            If e.Value IsNot DBNull.Value Then
                dWert = e.Value
                If dWert < 0.01 And dWert > -0.01 Then e.Value = ""
            End If
        End If
        If e.ColumnIndex = 7 Then
            If e.Value IsNot DBNull.Value Then
                If CDate(e.Value) < dHeute Then e.Value = ""
            End If
        End If
    End Sub
    Private Sub grdBen_DoubleClick(sender As Object, e As EventArgs) Handles grdBen.DoubleClick
        If grdBen.SelectedCells.Count > 0 Then
            Dim sLnr As String = grdBen.SelectedRows(0).Cells("LNr").Value.ToString
            If sLnr.Length > 0 Then
                fMbnLeser.LeserAnzeigen(sLnr)
            End If
        End If
    End Sub
    Private Sub grdBen_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdBen.ColumnHeaderMouseClick
        ' sSrtBen is the sort column that cmdExportB_Click passes to the export.
        sSrtBen = grdBen.Columns(e.ColumnIndex).DataPropertyName  ' Alle Spaltennamen sind ident mit DB
    End Sub
    ''' <summary>
    ''' Fills the detail labels for the selected borrower: the remark and e-book date come from
    ''' tLeser, loans from tBUCH in the database, reservations from the in-memory tRes, and the time
    ''' card from the grid cell. cROSA marks a present value and cBEN an absent one.
    ''' </summary>
    Private Sub grdBen_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdBen.SelectionChanged
        Dim sBnr As String
        Dim sJK As String
        Dim sSql As String
        Dim sBem As String
        Dim sMsg As String
        Dim n As Integer
        Dim sbd As New Text.StringBuilder
        If grdBen.SelectedRows.Count > 0 Then

            sBnr = grdBen.SelectedRows(0).Cells("LNr").Value.ToString
            'Bemerkung : LBEM
            Try
                sSql = "SELECT LBEM FROM tLeser WHERE LNR=" & sBnr & ";"
                Using gComm As New OleDbCommand(sSql, cnDB)
                    ' A DBNull remark turns into an empty string through ToString and ends in the
                    ' else branch.
                    sBem = Trim(gComm.ExecuteScalar.ToString)
                    sBem = Trim(sBem)
                    ' VB's Trim removes only spaces, so a remark that is just a line break keeps
                    ' its length. The check on character 13 treats such a remark as empty.
                    If sBem.Length > 0 AndAlso Asc(sBem(0)) <> 13 Then
                        lblBemB.Text = sBem
                        lblBemB.BackColor = cROSA
                        cmdBemB.Text = "Bemerkung löschen"
                    Else
                        lblBemB.Text = ""
                        lblBemB.BackColor = cBEN
                        cmdBemB.Text = "Bemerkung eintragen"
                    End If
                End Using
            Catch ex As Exception
                sMsg = "Fehler beim Suchen einer Bemerkung"
                MsgBox(ex.Message, MsgBoxStyle.Critical, sMsg)
            End Try
            'E-Book Karte : EMED
            Try
                sSql = "SELECT EMED FROM tLeser WHERE LNR=" & sBnr & ";"
                Using gComm As New OleDbCommand(sSql, cnDB)
                    sJK = Trim(gComm.ExecuteScalar.ToString)
                    ' Any text longer than five characters is taken as a date and reformatted as
                    ' d.M.yyyy; shorter text, including empty, counts as no card.
                    If sJK.Length > 5 Then
                        sJK = CDate(sJK).ToString("d.M.yyyy")
                        lblEBookB.Text = sJK
                        lblEBookB.BackColor = cROSA
                    Else
                        lblEBookB.Text = ""
                        lblEBookB.BackColor = cBEN
                    End If
                End Using
            Catch ex As Exception
                sMsg = "Fehler beim Eintrag einer E-Book Karte"
                MsgBox(ex.Message, MsgBoxStyle.Critical, sMsg)
            End Try
            'Entlehnungen mit BuchNr :     BUCHNR
            Try
                ' Loans are read live from the database, unlike reservations, which come from the
                ' cached tRes table.
                sSql = "SELECT BUCHNR FROM tBUCH WHERE LNR=" & sBnr & ";"
                Using Comm As New OleDbCommand(sSql, cnDB)
                    Dim Rd As OleDbDataReader = Comm.ExecuteReader()
                    If Rd.HasRows Then
                        n = 0
                        sbd.Clear()
                        While (Rd.Read())
                            ' The separator goes before every entry but the first, so book numbers
                            ' 12, 57 and 9 become "12, 57, 9".
                            If n > 0 Then sbd.Append(", ")
                            sbd.Append(Rd("BUCHNR")).ToString()
                            n = n + 1
                        End While
                        lblEntlB.Text = sbd.ToString
                    Else
                        lblEntlB.Text = ""
                    End If
                    Rd.Close()
                End Using
            Catch ex As Exception
                sMsg = "Fehler beim Anzeigen der Entlehnungen"
                MsgBox(ex.Message, MsgBoxStyle.Critical, sMsg)
            End Try
            ' Reservierungen:  LNr, BuchNr
            Using dvRes As New DataView(dsDB.Tables("tRes"))
                dvRes.RowFilter = "LNR=" & sBnr
                n = dvRes.Count
                If n > 0 Then
                    dvRes.Sort = "BUCHNR"
                    sbd.Clear()
                    For i As Integer = 0 To n - 1
                        If i > 0 Then sbd.Append(", ")
                        sbd.Append(dvRes.Item(i).Item("BUCHNR").ToString)
                    Next
                    lblResB.Text = sbd.ToString
                Else
                    lblResB.Text = ""
                End If
            End Using
            'JK
            sJK = grdBen.SelectedRows(0).Cells("JKDatum").FormattedValue.ToString
            If sJK.Length > 5 Then
                cmdJKB.Text = "Zeikarte löschen"
                lblJKB.Text = sJK
                lblJKB.BackColor = cROSA
            Else
                lblJKB.Text = ""
                lblJKB.BackColor = cBEN
                cmdJKB.Text = "Zeitkarte bezahlen"
            End If


        Else
            ' Without a selection, the detail labels are cleared and the remark button is reset.
            lblEntlB.Text = ""
            lblResB.Text = ""
            lblBemB.Text = ""
            lblJKB.Text = ""
            lblJKB.BackColor = cBEN
            cmdBemB.Text = "Bemerkung eintragen"
        End If
    End Sub
#End Region ' BenutzerGrid
#Region ":BenutzerSuchen"
    ''' <summary>
    ''' Clears the count, the detail labels and the search fields, and restores their colour.
    ''' </summary>
    Private Sub BenutzerFelderLeeren()
        lblAnzB.Text = ""
        lblEntlB.Text = ""
        lblResB.Text = ""
        lblBemB.Text = ""
        lblJKB.Text = ""
        Call BenutzerSuchfelderLeeren()
    End Sub
    Private Sub BenutzerSuchFelderNormalfarbe()
        txtVonNrB.BackColor = cBEN
        txtBisNrB.BackColor = cBEN
        txtNameB.BackColor = cBEN
        txtVNameB.BackColor = cBEN
        txtOrtB.BackColor = cBEN
        txtStrB.BackColor = cBEN
    End Sub
    Private Sub BenutzerSuchfelderLeeren()
        Call BenutzerSuchFelderNormalfarbe()
        txtVonNrB.Text = ""
        txtBisNrB.Text = ""
        txtNameB.Text = ""
        txtVNameB.Text = ""
        txtOrtB.Text = ""
        txtStrB.Text = ""
    End Sub
    ''' <summary>
    ''' Builds a DataView row filter that ANDs a number criterion with substring matches on surname,
    ''' first name, town and street. For example, numbers 100 to 150 and the name "Mai" give
    ''' "(LNR&gt;=100) AND (LNR&lt;=150) AND (FNAME Like '%Mai%')". With no criterion the result is
    ''' "".
    ''' </summary>
    Private Function BenutzerFilter() As String
        Dim sFilt As New StringBuilder
        Dim sA As String
        Dim nV As Integer
        Dim nB As Integer
        Dim bSU As Boolean = False
        BenutzerFilter = ""
        ' Only positive results count as an entered number.
        nV = BarCode(txtVonNrB, EAN8)
        nB = BarCode(txtBisNrB, EAN8)
        If nV > 0 Then
            ' A range needs an upper bound greater than the lower one. An equal, smaller or
            ' missing upper bound falls back to an exact match, so 200 to 150 gives (LNR=200). An
            ' upper bound without a lower one is ignored.
            If nB > 0 And nB > nV Then
                sFilt.Append("(LNR>=" & nV.ToString & ") AND (LNR<=" & nB.ToString & ")")
                bSU = True
            ElseIf nV > 0 Then
                sFilt.Append("(LNR=" & nV.ToString & ")")
                bSU = True
            End If
        End If
        ' FilterWert doubles single quotes and brackets wildcards, as the text is placed inside a quoted Like literal.
        sA = FilterWert(Trim(txtNameB.Text))
        If sA <> "" Then
            If bSU Then
                sFilt.Append(" AND ")
            End If
            sFilt.Append("(FNAME Like '%" & sA & "%')")
            bSU = True
        End If
        sA = FilterWert(Trim(txtVNameB.Text))
        If sA <> "" Then
            If bSU Then
                sFilt.Append(" AND ")
            End If
            sFilt.Append("(VNAME Like '%" & sA & "%')")
            bSU = True
        End If
        sA = FilterWert(Trim(txtOrtB.Text))
        If sA <> "" Then
            If bSU Then
                sFilt.Append(" AND ")
            End If
            sFilt.Append("(ORT Like '%" & sA & "%')")
            bSU = True
        End If
        sA = FilterWert(Trim(txtStrB.Text))
        If sA <> "" Then
            If bSU Then
                sFilt.Append(" AND ")
            End If
            sFilt.Append("(STRASSE Like '%" & sA & "%')")
            bSU = True
        End If
        If bSU Then
            BenutzerFilter = sFilt.ToString
        End If
    End Function
#End Region ' BenutzerSuchen
#Region ":BenutzerFunktionen"

    ''' <summary>
    ''' Records a paid time card for the selected row, so a selected row is required. A still-valid
    ''' card needs confirmation, and a new date is rejected if it is unparsable, not later than the
    ''' old date, or not after today. The date is then written to JK and tBen is refilled.
    ''' </summary>
    Public Sub Jahreskarte()            ' Jahreskarte ausgeben
        Dim drr As DataGridViewRow = grdBen.SelectedRows(0)
        Dim sLNr As String = drr.Cells("LNr").Value.ToString
        Dim sVN As String = drr.Cells("NameB").Value.ToString
        Dim sAdr As String = drr.Cells("AdresseB").Value.ToString
        Dim sJK As String = drr.Cells("JKDatum").Value.ToString ' Jahreskartendatum
        Dim sDat As String
        Dim m As String
        If sJK.Length > 4 Then ' 01.01.2000
            ' A card expiring today still counts as valid and triggers the question.
            If CDate(sJK) >= dHeute Then            ' Karte noch gültig => Rückfrage
                If MsgBox("Die Zeitkarte für" & vbNewLine _
                          & sVN & " (" & sLNr & ")" & vbNewLine _
                          & "ist noch gültig!" & vbNewLine _
                          & "soll sie verlängert werden ?", vbQuestion + vbYesNo, "Zeitkarte") = MsgBoxResult.No Then Exit Sub
            End If
        End If

        sDat = InputBox("Die Zeitkarte für" & vbNewLine _
                          & sVN & " (" & sLNr & ")" & vbNewLine _
                          & "wurde bezahlt bis:", "Zeitkarte bezahlen")
        Dim dDaNeu As Date
        Try
            ' InputBox returns an empty string on Cancel, so cancelling fails here like an
            ' unparsable date does.
            dDaNeu = CDate(sDat)
        Catch ex As Exception
            MsgBox("Es wurde kein gültiges Datum eingegeben" & vbNewLine _
                       & "Die Zeitkarte wird nicht registriert!", MsgBoxStyle.Exclamation, "Zeitkarte (1)")
            Exit Sub
        End Try
        ' Without a previous card both checks are skipped, so any parseable date is stored.
        If sJK.Length > 4 Then
            If dDaNeu <= CDate(sJK) Then
                MsgBox("Die Laufzeit der Zeitkarte würde VERKÜRZT werden!" & vbNewLine _
                       & "Die Zeitkarte wird nicht registriert!", MsgBoxStyle.Exclamation, "Zeitkarte (2)")
                Exit Sub
            End If

            If dDaNeu <= dHeute Then
                MsgBox("Zeitkarte würde vor dem heutigen Datum ablaufen!" & vbNewLine _
                       & "Die Zeitkarte wird nicht registriert!", MsgBoxStyle.Exclamation, "Zeitkarte (3)")
                Exit Sub
            End If
        End If
        ' Zeitkarte eintragen
        Try
            m = "UPDATE tLeser SET JK=" & DbDatum(dDaNeu) & " WHERE LNR = " & sLNr & ";"
            Using comm As New OleDbCommand(m, cnDB)
                comm.ExecuteNonQuery()
            End Using
            dsDB.Tables("tBen").Clear()
            daBen.Fill(dsDB.Tables("tBen"))
        Catch ex As Exception

            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Eintragen einer Zeitkarte")
        End Try
    End Sub
    ''' <summary>
    ''' Clears the JK date of the selected borrower after confirmation and refills tBen. Like
    ''' Jahreskarte, it needs a selected row.
    ''' </summary>
    Private Sub KillJahreskarte()       ' JK daten löschen
        Dim drr As DataGridViewRow = grdBen.SelectedRows(0)
        Dim sLnr As String = drr.Cells("LNr").Value.ToString
        Dim sVN As String = drr.Cells("NameB").Value.ToString
        Dim sJK As String = drr.Cells("JKDatum").Value.ToString
        If MsgBox("Soll die noch gültige Zeitkarte für" & vbNewLine _
                      & sVN & " (" & sLnr & ")" & vbNewLine _
                      & "wirklich gelöscht werden?", vbQuestion + vbYesNo, "Zeitkarte löschen") = MsgBoxResult.No Then Exit Sub
        Try
            Dim m As String
            m = "UPDATE tLeser SET JK = NULL WHERE LNR=" & sLnr & ";"
            Using comm As New OleDbCommand(m, cnDB)
                comm.ExecuteNonQuery()
            End Using
            dsDB.Tables("tBen").Clear()
            daBen.Fill(dsDB.Tables("tBen"))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Löschen einer Zeitkarte")
        End Try
    End Sub
    ''' <summary>
    ''' Result of the last MarkierungenBenInDatenbank call. It is False only when clearing all marks
    ''' failed, and cmdKillListB_Click reads it right after the call.
    ''' </summary>
    Private bMarkBenDbOk As Boolean

    ''' <summary>
    ''' Copies the in-memory marks into tLeser. All database marks are cleared first, then exactly
    ''' the rows marked in the view are set. If clearing fails, bMarkBenDbOk is False and nothing
    ''' is set.
    ''' </summary>
    Private Sub MarkierungenBenInDatenbank()
        Dim sLnr As String

        Dim sSql As String = "UPDATE tLeser SET LMARK=False;"
        Dim n As Integer
        Dim sMsg As String
        ' Reset at the start so a failure from an earlier call does not carry over.
        bMarkBenDbOk = True
        Try
            Using comm As New OleDbCommand(sSql, cnDB)
                comm.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            Cursor = Cursors.Default
            sMsg = "Fehler in MarkierungenBenInDatenbank()"
            MsgBox(ex.Message, MsgBoxStyle.Critical, sMsg)
            bMarkBenDbOk = False
            Exit Sub
        End Try
        ' Leaves vBen filtered on LMARK=True, and the caller restores the user's filter. Each
        ' marked row is written with its own UPDATE.
        vBen.RowFilter = "LMARK=True"
        For n = 0 To vBen.Count - 1
            sLnr = vBen(n)("LNR").ToString
            sSql = "UPDATE tLeser SET LMARK=True WHERE LNR =" & sLnr & ";"
            Try
                Using comm As New OleDbCommand(sSql, cnDB)
                    comm.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                Cursor = Cursors.Default
                sMsg = "Fehler in MarkierungenBenInDatenbank(" & sLnr & ")"
                MsgBox(ex.Message, MsgBoxStyle.Critical, sMsg)
            End Try
        Next
    End Sub
#End Region ';BenutzerFuntionen
End Class
