' Drives the reader and media search tab of the main form: the Enter key in the reader search
' fields, filtering of the media list, and the actions on marked or selected media and marked
' readers. The media grid works on the view vMed over the dataset table tMed, and reservations are
' read from the in-memory table tRes. Each action that writes through cnDB afterwards clears the
' affected dataset table and refills it from its adapter (daMed, daRes, daStat), so the grid and
' later in-memory checks see the new database state. Media actions rely on
' MarkierungUebernehmen(grdMed) having copied the grid marks before vMed is filtered on BMARK.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Imports MikroBibN_17.fMbnReportAll1
Imports MikroBibN_17.fMbnReportAll2
Imports System.Text
Imports System.Media


Partial Public Class fMikroBibN
    Inherits System.Windows.Forms.Form

#Region "Lesersuche"

    ''' <summary>
    ''' Any key tints the field with cROSA. On Enter the text goes through BarCode with EAN8, and
    ''' only a result above zero replaces the text, for example a scanned code giving 123 becomes
    ''' "123". Focus then moves to the to-number field whether or not the conversion succeeded.
    ''' </summary>
    Private Sub txtVonNrB_KeyDown(sender As Object, e As KeyEventArgs) Handles txtVonNrB.KeyDown
        txtVonNrB.BackColor = cROSA
        If e.KeyCode = Keys.Enter Then
            Dim iNr As Integer
            iNr = BarCode(txtVonNrB, EAN8)
            If iNr > 0 Then
                txtVonNrB.Text = iNr.ToString
                txtBisNrB.Select()
            End If
            txtBisNrB.Select()
        End If
    End Sub

    ''' <summary>
    ''' This and the four reader fields below follow one pattern: any key tints the field with
    ''' cROSA, and Enter starts the reader search through cmdSuchB_Click, passing hO as sender and
    ''' the key arguments as event arguments.
    ''' </summary>
    Private Sub txtBisNrB_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBisNrB.KeyDown
        txtBisNrB.BackColor = cROSA
        If e.KeyCode = Keys.Enter Then cmdSuchB_Click(hO, e)
    End Sub

    Private Sub txtNameB_KeyDown(sender As Object, e As KeyEventArgs) Handles txtNameB.KeyDown
        txtNameB.BackColor = cROSA
        If e.KeyCode = Keys.Enter Then cmdSuchB_Click(hO, e)
    End Sub

    Private Sub txtVNameB_KeyDown(sender As Object, e As KeyEventArgs) Handles txtVNameB.KeyDown
        txtVNameB.BackColor = cROSA
        If e.KeyCode = Keys.Enter Then cmdSuchB_Click(hO, e)
    End Sub

    Private Sub txtOrtB_KeyDown(sender As Object, e As KeyEventArgs) Handles txtOrtB.KeyDown
        txtOrtB.BackColor = cROSA
        If e.KeyCode = Keys.Enter Then cmdSuchB_Click(hO, e)
    End Sub

    Private Sub txtStrB_KeyDown(sender As Object, e As KeyEventArgs) Handles txtStrB.KeyDown
        txtStrB.BackColor = cROSA
        If e.KeyCode = Keys.Enter Then cmdSuchB_Click(hO, e)
    End Sub
#End Region

#Region "Liste bearbeiten - Eingabefelder"

    ''' <summary>
    ''' Returns True only when at least one reader with LMARK=True still has a row in tBuch, after
    ''' listing those readers in a message. Returns False when there are none, and then shows
    ''' nothing.
    ''' </summary>
    Private Function MarkBenMitEntlehnungen() As Boolean
        ' Markieren von Benutzer mit Entlehnungen ist NICHT gestattet
        Dim strSQL As String
        Dim cmdX As OleDbCommand
        Dim drX As OleDbDataReader = Nothing
        Dim sbX As New StringBuilder
        ' ermitteln der markierten Lesernummern, die Medien entlehnt haben
        sbX.Clear()
        ' The INNER JOIN keeps only marked readers whose LNR appears in tBuch, and DISTINCT lists
        ' a reader with several loans once. For example, if readers 5 and 9 are marked and reader
        ' 5 has two media, the result is the single row 5, the message ends "Insgesamt 1 Benutzer"
        ' and the function returns True.
        strSQL = "SELECT DISTINCT tLeser.LNR FROM tLeser INNER JOIN tBuch ON tLeser.LNR = tBuch.LNR WHERE LMARK=True ORDER BY tLeser.LNR ;"
        Dim strX As String
        Dim iAnzX As Integer = 0
        cmdX = New OleDbCommand(strSQL, cnDB)
        Try
            drX = cmdX.ExecuteReader()
            If drX.HasRows Then
                strX = "-----------------------------------------------------------------------"
                sbX.Append("Die folgenden markierten Benutzer")
                sbX.Append(" haben noch Medien entlehnt.")
                sbX.Append(ControlChars.CrLf)
                sbX.Append("Die Benutzer können nicht gelöscht werden!")
                sbX.Append(ControlChars.CrLf & strX & ControlChars.CrLf)
                sbX.Append("Bitte entfernen Sie die Markierung von ")
                sbX.Append("den folgenden Benutzern.")
                sbX.Append(ControlChars.CrLf & strX & ControlChars.CrLf)
                ' iAnzX counts the rows while they are appended, so the total matches the listed
                ' numbers.
                While drX.Read
                    iAnzX = iAnzX + 1
                    sbX.Append(drX("LNR").ToString & ControlChars.CrLf)
                End While
                sbX.Append("Insgesamt " & iAnzX.ToString & " Benutzer")
                MsgBox(sbX.ToString, MsgBoxStyle.Information, "Benutzer mit Entlehnungen")
            Else
                Return False
            End If
        Finally
            If drX IsNot Nothing Then drX.Close()
            If cmdX IsNot Nothing Then cmdX.Dispose()
        End Try
        Return True
    End Function

    ''' <summary>
    ''' For each reader with LMARK=True, counts that reader's rows in tRes and deletes them when the
    ''' count is above zero. Errors are shown per reader and the loop goes on with the next reader.
    ''' </summary>
    Private Sub MarkBenReservierungenWeg()
        Dim strSQL As String
        Dim cmdX As OleDbCommand
        Dim drX As OleDbDataReader = Nothing
        Dim strAnzR As String, strKill As String
        Dim strX As String, strLNR As String
        strSQL = "SELECT LNR FROM tLeser WHERE LMARK=True;"
        cmdX = New OleDbCommand(strSQL, cnDB)
        Try
            drX = cmdX.ExecuteReader()
            If drX.HasRows Then
                While drX.Read
                    strLNR = drX("LNR").ToString
                    'ermitteln ob Reservierungen vorhanden sind
                    Try
                        ' The reader number is inserted as text taken straight from the outer
                        ' reader's LNR column.
                        strAnzR = "SELECT Count(BUCHNR) AS BAnz FROM tRes WHERE LNR=" & strLNR & ";"
                        Dim cmdY As New OleDbCommand(strAnzR, cnDB)
                        Try
                            ' Count always yields a number, even zero rows give 0, so the implicit
                            ' conversion of the scalar to Integer has a value to work with.
                            Dim iAnzR As Integer = cmdY.ExecuteScalar
                            If iAnzR > 0 Then
                                ' Wenn vorhanden dann löschen
                                strKill = "DELETE FROM tRes WHERE LNR = " & strLNR & ";"
                                Try
                                    Using cmdZ As OleDbCommand = New OleDbCommand(strKill, cnDB)
                                        cmdZ.ExecuteNonQuery()
                                    End Using
                                    ' Clearing before Fill makes the refill replace the cached
                                    ' reservations instead of adding them again. This happens
                                    ' after every reader whose reservations were deleted.
                                    dsDB.Tables("tRes").Clear()
                                    daRes.Fill(dsDB.Tables("tRes"))
                                Catch ex As Exception
                                    strX = "Fehler in MarkBenReservierungen(1)"
                                    MsgBox(ex.Message, MsgBoxStyle.Critical, strX)
                                End Try
                            End If
                        Finally
                            If cmdY IsNot Nothing Then cmdY.Dispose()
                        End Try
                    Catch ex As Exception
                        strX = "Fehler in MarkBenReservierungen(2)"
                        MsgBox(ex.Message, MsgBoxStyle.Critical, strX)
                    End Try
                End While
            End If
        Finally
            If drX IsNot Nothing Then drX.Close()
            If cmdX IsNot Nothing Then cmdX.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Builds the row filter for vMed from the search fields. The number range is checked first: a
    ''' to-number without a from-number is rejected, and each filled number goes through BarCode
    ''' with EAN13 and must give at least 1. The converted number is written back into its text box
    ''' before MedienFilter runs. Any failed check leaves the current filter unchanged.
    ''' </summary>
    Private Sub cmdSuchM_Click(sender As Object, e As EventArgs) Handles cmdSuchM.Click
        MedienSuchFelderNormalfarbe()
        Dim strLNR As String
        strLNR = Trim(txtLNrM.Text)
        Dim strFilter As String
        Dim strNrZus As String = ""
        Dim strVon As String, strBis As String
        strVon = Trim(txtVonNrM.Text)
        strBis = Trim(txtBisNrM.Text)
        If strVon <> "" Or strBis <> "" Then
            Dim strX As String
            strX = "Fehler in den Feldern für die Mediennummer"
            If strVon = "" Then
                MsgBox("Das Feld 'von Nr.' ist leer, das Feld 'bis Nr. nicht'!", MsgBoxStyle.Information, strX)
                txtVonNrM.Select()
                Exit Sub
            End If
            Dim iNr As Integer
            iNr = BarCode(txtVonNrM, EAN13)
            If iNr < 1 Then
                MsgBox("Das Feld 'von Nr.' enthält eine ungültigen Wert!", MsgBoxStyle.Information, strX)
                txtVonNrM.Select()
                Exit Sub
            End If
            txtVonNrM.Text = iNr.ToString
            If strBis <> "" Then
                Dim iNrB As Integer
                iNrB = BarCode(txtBisNrM, EAN13)
                If iNrB < 1 Then
                    MsgBox("Das Feld 'bis Nr.' enthält eine ungültigen Wert!", MsgBoxStyle.Information, strX)
                    txtBisNrM.Select()
                    Exit Sub
                End If
                txtBisNrM.Text = iNrB.ToString
            End If
        End If
        strFilter = MedienFilter()
        ' Maps the reader-number field onto a condition on LNR. "12" gives " LNR=12", "e" or "E"
        ' gives media with LNR > 0, "n" or "N" gives media with no or a non-positive LNR, and any
        ' other text gives no condition. With a filter "X" and "12" the result is "X AND  LNR=12".
        If strLNR <> "" Then
            If Not IsNumeric(strLNR) Then
                If strLNR = "e" Or strLNR = "E" Then
                    strNrZus = " LNR > 0 "
                ElseIf strLNR = "n" Or strLNR = "N" Then
                    strNrZus = " (LNR IS NULL OR LNR<1) "
                Else
                    strNrZus = ""
                End If
            Else
                strNrZus = " LNR=" & strLNR
            End If
            If strFilter <> "" Then strFilter = strFilter & " AND "
            strFilter = strFilter & strNrZus
        End If
        ' An expression that the DataView cannot parse is reported together with the filter text,
        ' and the count label is updated in either case.
        Try
            vMed.RowFilter = strFilter
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & strFilter, MsgBoxStyle.Critical, "Medien filtern")
        End Try
        lblAnzM.Text = vMed.Count.ToString
    End Sub

    ''' <summary>
    ''' Clears the search fields and removes the filter, so the label shows the full number of
    ''' media.
    ''' </summary>
    Private Sub cmdAlleM_Click(sender As Object, e As EventArgs) Handles cmdAlleM.Click
        MedienSuchfelderLeeren()
        vMed.RowFilter = ""
        lblAnzM.Text = vMed.Count.ToString
    End Sub

    ''' <summary>
    ''' The marks are taken over from the grid before the view is filtered on BMARK. The label
    ''' changes only when at least one medium is marked; with none it keeps its previous number.
    ''' </summary>
    Private Sub cmdMarkM_Click(sender As Object, e As EventArgs) Handles cmdMarkM.Click
        MedienSuchFelderNormalfarbe()
        MarkierungUebernehmen(grdMed)
        vMed.RowFilter = "BMARK=True"
        If vMed.Count >= 1 Then lblAnzM.Text = vMed.Count.ToString
    End Sub

    Private Sub cmdSuchDetailM_Click(sender As Object, e As EventArgs) Handles cmdSuchDetailM.Click
        fMbnMedienSuch.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reserves the selected medium for another reader, step by step. The medium must be lent
    ''' (LesNr not blank) and must have no entry in the cached tRes table. The entered number must
    ''' be at least 1, DB.LeserInBibliothek must accept it, and that reader must not hold the medium
    ''' itself. Each failed condition ends the sub with a message.
    ''' </summary>
    Private Sub cmdResM_Click(sender As Object, e As EventArgs) Handles cmdResM.Click
        If grdMed.SelectedRows.Count > 0 Then
            ' ist das Medium entlehnt?
            Dim strLNr As String = grdMed.SelectedRows(0).Cells("LesNr").Value.ToString
            Dim strANr As String = grdMed.SelectedRows(0).Cells("BNr").Value.ToString
            Dim strATitel As String = grdMed.SelectedRows(0).Cells("BTitel").Value.ToString
            Dim strX As String
            If Trim(strLNr) = "" Then
                strX = "Das Medium " & strANr & ", " & strATitel & vbCrLf &
                "ist nicht entliehen!" & vbCrLf &
                 "Es wird keine Reservierung vorgenommen."
                MsgBox(strX, MsgBoxStyle.Exclamation, "Reservierungen")
                Exit Sub
            End If

            'Reservierung durchführen
            Dim strRLNR As String, strSQL As String
            ' The check uses the in-memory tRes table, so it is only as current as the last
            ' refill. Because one existing row for BUCHNR blocks the insert, a medium holds at
            ' most one reservation made through this button.
            Dim dvR As New DataView(dsDB.Tables("tRes"))
            dvR.RowFilter = "BUCHNR=" & strANr
            If dvR.Count > 0 Then
                Dim strL2 = dvR(0)("LName").ToString
                Dim strRLNR2 = dvR(0)("LNR").ToString
                strX = "Das Medium " & strANr & ": " & strATitel & vbCrLf &
                        "ist bereits für den Leser Nr:" & strL2 & " [" & strRLNR2 & "]  reserviert!" & vbCrLf &
                        "Es wird keine Reservierung vorgenommen."
                MsgBox(strX, MsgBoxStyle.Exclamation, "Reservierungen")
                Exit Sub
            End If
            strX = "Das Medium:" & vbCrLf &
                strANr & ", " & strATitel & vbCrLf &
                "für den Benutzer mit der nachfolgenden Nummer reservieren:"
            strRLNR = Trim(InputBox(strX, "Medium reservieren"))

            ' Val reads the leading number of the text, so "17x" gives 17 and "abc" or an empty
            ' entry from Cancel gives 0 and is rejected. For "3.7" the check sees CInt 4, and the
            ' next line stores Fix as "3".
            If CInt(Val(strRLNR)) < 1 Then
                strX = "Sie haben keine gültige Benutzernummer eingegeben," & vbCrLf &
                        "das Medium wird nicht reserviert!"
                MsgBox(strX, MsgBoxStyle.Exclamation, "Ungültige Benutzernummer")
                Exit Sub
            End If

            strRLNR = CInt(Fix(Val(strRLNR))).ToString
            If Not DB.LeserInBibliothek(strRLNR) Then
                strX = "Der Benutzer ist NICHT Mitglied in dieser Bibliothek"
                MsgBox(strX, MsgBoxStyle.Exclamation, "Ungültige Benutzernummer")
                Exit Sub
            End If

            ' The reader number is passed as a parameter, while the medium number is joined into
            ' the text. If this query fails, the error is shown and the insert below still runs.
            Try
                strSQL = "SELECT Count(BUCHNR) AS BAnz FROM tBuch WHERE (BUCHNR=" & strANr & ") AND (LNR=?);"
                Using cmdX = New OleDbCommand(strSQL, cnDB)
                    cmdX.Parameters.AddWithValue("LNR", strRLNR)
                    Dim iTest As Integer = cmdX.ExecuteScalar
                    If iTest > 0 Then
                        strX = "Der gewählte Benutzer hat das Medium zur Zeit selbst entlehnt!"
                        MsgBox(strX, MsgBoxStyle.Exclamation, "Ungültige Benutzernummer")
                        Exit Sub
                    End If
                End Using
            Catch ex As Exception
                strX = "Fehler beim Suchen eines Lesers und eines Buches"
                MsgBox(ex.Message, MsgBoxStyle.Critical, strX)
            End Try
            ' tRes is refilled after the insert whether or not it succeeded, so the next
            ' reservation check sees the database state.
            strSQL = "INSERT INTO tRes (BUCHNR,LNR) VALUES(" & strANr & ",?);"
            Try
                Using cmdX As OleDbCommand = New OleDbCommand(strSQL, cnDB)
                    cmdX.Parameters.AddWithValue("LNR", strRLNR)
                    cmdX.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                strX = "Fehler beim Speichern einer Reservierung"
                MsgBox(ex.Message, MsgBoxStyle.Critical, strX)
            End Try
            dsDB.Tables("tRes").Clear()
            daRes.Fill(dsDB.Tables("tRes"))

        End If
    End Sub

    ''' <summary>
    ''' Moves marked media to a storage place named by the user. The current row filter is kept in
    ''' strFilter and restored on every exit path, including the early ones. The InputBox suggests
    ''' "Mark" as the place, and an empty answer or Cancel stops the run.
    ''' </summary>
    Private Sub cmdAusM_Click(sender As Object, e As EventArgs) Handles cmdAusM.Click
        'userdialog s. sub AlMedienAuslagern
        '___collect markers in dataset vdoc
        MarkierungUebernehmen(grdMed)
        Dim strFilter As String, iAnz As Integer
        'get number of selected docs
        strFilter = vMed.RowFilter
        vMed.RowFilter = "BMARK=True"
        iAnz = vMed.Count
        If iAnz < 1 Then
            MsgBox("Es gibt keine markierten Medien!" & vbCrLf &
                "Daher wird nichts ausgelagert.", MsgBoxStyle.Information, "Markierte Medien auslagern")
            vMed.RowFilter = strFilter
            Exit Sub
        End If
        Dim strWhere As String, strTitel As String
        strTitel = "Markierte Medien auslagern: " & iAnz.ToString & " St."
        strWhere = InputBox("Medien die entweder entlehnt oder reserviert sind " &
                                "werden NICHT ausgelagert." & vbCrLf & vbCrLf &
                                "Auslagerungsort:", strTitel, "Mark")
        If Trim(strWhere) = "" Then
            MsgBox("Es wurde entweder kein Auslagerungsort angeben oder" & vbCrLf &
                    "die Auslagerung wurde abgegrochen!" & vbCrLf &
                    "Es wird nichts ausgelagert.",
                    MsgBoxStyle.Information, "Markierte Medien auslagern abgebrochen")
            vMed.RowFilter = strFilter
            Exit Sub
        End If

        Try
            Dim strsql As String, i As Integer, iNr2 As Integer
            strsql = "SELECT * FROM tBuch;"
            Dim daTemp As New OleDbDataAdapter(strsql, cnDB)
            ' On the first run the table tBU is added to dsDB. On later runs Add fails because the
            ' name already exists, so the Catch clears the old rows instead, and Fill then loads
            ' all of tBuch into it.
            Try               ' neue Tabelle für Buchdaten zum Auslagern im Datenset
                dsDB.Tables.Add("tBU")
            Catch ex As Exception
                dsDB.Tables("tBU").Clear()
            End Try

            ' Verknüpfung zum Dataset, für die Daten der ausgelagerten Bücher
            daTemp.Fill(dsDB.Tables("tBU"))
            Dim vBU As DataView
            vBU = New DataView(dsDB.Tables("tBU"))

            MsgBox("Es werden " & iAnz.ToString & " Medien ausgelagert." & vbCrLf &
                "Bitte gedulden Sie sich - der Vorgang kann etwas länger dauern.", MsgBoxStyle.Information, "Markierte Medien auslagern starten")
            Dim iZX As Integer = 0
            ' vMed is still filtered on BMARK, so indexes 0 to iAnz-1 walk the marked media. Only
            ' media that AlAuslagerungOK accepts are passed to AlMediumAuslagern together with vBU
            ' and the place. For example, iAnz=10 and 7 accepted gives "7 ausgelagert" and "3
            ' nicht ausgelagert".
            For i = 0 To iAnz - 1
                iNr2 = vMed(i)("BUCHNR")
                If AlAuslagerungOK(iNr2) Then
                    AlMediumAuslagern(iNr2, vBU, strWhere)
                    iZX = iZX + 1
                End If
            Next
            ' tMed is reloaded before the saved filter goes back on, so the restored view and
            ' count reflect the moved media.
            dsDB.Tables("tMed").Clear()
            daMed.Fill(dsDB.Tables("tMed"))
            vMed.RowFilter = strFilter
            lblAnzM.Text = vMed.Count.ToString
            Dim strX1 As String = iZX.ToString
            Dim strx2 As String = (iAnz - iZX).ToString
            MsgBox("Es wurden " & strX1 & " Medien ausgelagert." & vbCrLf &
                    strx2 & " Medien konnten nicht ausgelagert werden.",
                    MsgBoxStyle.Information, "Markierte Medien auslagern beendet")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in Auslagerungsdaten laden")
        End Try
    End Sub

    ''' <summary>
    ''' Opens the selected medium by its BNr value. An empty number opens nothing.
    ''' </summary>
    Private Sub cmdZeigM_Click(sender As Object, e As EventArgs) Handles cmdZeigM.Click
        If grdMed.SelectedCells.Count > 0 Then
            Dim strPNR As String
            strPNR = grdMed.SelectedRows(0).Cells("BNr").Value.ToString
            If strPNR.Length > 0 Then
                fMbnMedium.MediumAnzeigen(strPNR)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes "0" instead of an existing medium number.
    ''' </summary>
    Private Sub cmdNeuM_Click(sender As Object, e As EventArgs) Handles cmdNeuM.Click
        fMbnMedium.MediumAnzeigen("0")
    End Sub

    ''' <summary>
    ''' Gives the selected medium a new number, only when it is not lent, has no ErgBib value, has
    ''' no row in tRes and has none in tBuchWeg. Unlike the reservation button, the reservation
    ''' check queries the database. A failing check query is shown and the sub goes on to the next
    ''' step.
    ''' </summary>
    Private Sub cmdMedNrNeuM_Click(sender As Object, e As EventArgs) Handles cmdMedNrNeuM.Click
        Dim strSQL As String, strX As String
        If grdMed.SelectedRows.Count = 0 Then Exit Sub
        Dim strAltNummer As String = Trim(grdMed.SelectedRows(0).Cells("BNr").Value.ToString)
        Dim strNeuNummer As String
        If Trim(grdMed.SelectedRows(0).Cells("LesNr").Value.ToString) <> "" Then
            strX = "Das Medium mit der Nummer " & strAltNummer & " ist zur Zeit entlehnt!" & vbCrLf &
                    "Die Nummer kann nicht geändert werden!"
            MsgBox(strX, MsgBoxStyle.Information, "Tauschen der Mediennummer")
            Exit Sub
        End If
        If Trim(grdMed.SelectedRows(0).Cells("ErgBib").Value.ToString) <> "" Then
            strX = "Das Medium mit der Nummer " & strAltNummer & " gehört einer Ergänzungsbücherei!" & vbCrLf &
                    "Die Nummer kann nicht geändert werden!"
            MsgBox(strX, MsgBoxStyle.Information, "Tauschen der Mediennummer")
            Exit Sub
        End If
        strSQL = "SELECT Count(BUCHNR) AS AnzX FROM tRes WHERE BUCHNR=" & strAltNummer & ";"
        Try
            Using cmdX = New OleDbCommand(strSQL, cnDB)
                Dim iAnzR As Integer = cmdX.ExecuteScalar
                If iAnzR > 0 Then
                    strX = "Das Medium mit der Nummer " & strAltNummer & " ist reserviert!" & vbCrLf &
            "Die Nummer kann nicht geändert werden!"
                    MsgBox(strX, MsgBoxStyle.Information, "Tauschen der Mediennummer")
                    Exit Sub
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in cmdMedNrNeuM()")
        End Try
        strSQL = "SELECT Count(BUCHNR) AS AnzX FROM tBuchWeg WHERE BUCHNR=" & strAltNummer & ";"
        Try
            Using cmdX = New OleDbCommand(strSQL, cnDB)
                Dim iAnzR As Integer = cmdX.ExecuteScalar
                If iAnzR > 0 Then
                    strX = "Das Medium mit der Nummer " & strAltNummer & " ist ausgelagert!" & vbCrLf &
            "Die Nummer kann nicht geändert werden!"
                    MsgBox(strX, MsgBoxStyle.Information, "Tauschen der Mediennummer")
                    Exit Sub
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in cmdMedNrNeuM()")
        End Try

        strNeuNummer = ""
        strX = NeueMedienNummer(strAltNummer, strNeuNummer)
        ' A non-empty result means no replacement. "Abbruch" ends without a message, and any other
        ' text is shown to the user. Only "" together with a filled strNeuNummer leads to the
        ' updates.
        If strX <> "" Then
            If strX <> "Abbruch" And strX <> "" Then
                MsgBox(strX, MsgBoxStyle.Exclamation, "Neue Mediennummer")
                Exit Sub
            End If
        Else
            ' Ersetzen
            Try
                ' tBuch is changed first. If that fails, the sub exits before tStat is touched, so
                ' statistics are only renumbered after the medium itself.
                strSQL = "UPDATE tBuch SET BUCHNR = " & strNeuNummer & " WHERE BUCHNR=" & strAltNummer & ";"
                Using cmdX As OleDbCommand = New OleDbCommand(strSQL, cnDB)
                    cmdX.ExecuteNonQuery()
                End Using
                dsDB.Tables("tMed").Clear()
                daMed.Fill(dsDB.Tables("tMed"))
                lblAnzM.Text = grdMed.RowCount.ToString
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in cmdMedNrNeuM")
                Err.Clear()
                Exit Sub
            End Try

            Try
                ' Statistics rows of the old number are moved to the new one and tStat is
                ' reloaded. The label shows grdMed.RowCount rather than vMed.Count.
                strSQL = "UPDATE tStat SET BUCHNR = " & strNeuNummer & " WHERE BUCHNR=" & strAltNummer & ";"
                Using cmdX As OleDbCommand = New OleDbCommand(strSQL, cnDB)
                    cmdX.ExecuteNonQuery()
                End Using
                dsDB.Tables("tStat").Clear()
                daStat.Fill(dsDB.Tables("tStat"))
                lblAnzM.Text = grdMed.RowCount.ToString
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in cmdMedNrNeuM")
                Err.Clear()
                Exit Sub
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Returns "" and sets sMNrNeu only on success. It returns "Abbruch" when the user answers No,
    ''' and otherwise a message text for the caller to show. sMNrNeu is emptied first, so on every
    ''' failure path the caller sees "".
    ''' </summary>
    Private Function NeueMedienNummer(ByVal sMNrAlt As String, ByRef sMNrNeu As String) As String
        Dim strX As String, strSQL As String
        Dim iX As Integer
        strX = "Abbruch"
        sMNrNeu = ""
        ' fragen, ob die Nummer getauscht werden soll?
        If MsgBox("Sind Sie sicher, dass Sie die Mediennummer " & sMNrAlt & " durch eine andere ersetzen wollen?",
                  MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Mediennummer ersetzen") = MsgBoxResult.No Then
            Return strX
        End If
        ' eingabe der neuen Nummer
        Dim sME As String = Trim(InputBox("Neue Mediennummer (ersetzt " & sMNrAlt & ")", "Neue Mediennummer"))
        ' plausibilitätsprüfung der Eingabe
        Try
            ' Only checks that the text converts to an Integer. An empty entry, for example from
            ' Cancel, fails here. From here on sME holds the converted number iX.
            iX = Integer.Parse(sME)
            sME = iX.ToString
        Catch ex As Exception
            strX = "Die eingegebene Mediennummer ist keine Zahl!" & vbCrLf &
                    "Es wird keine Ersetzung vorgenommen."
            Err.Clear()
            Return strX
        End Try
        ' ist es eine vorhandene Nummer?
        strSQL = "SELECT Count(BUCHNR) AS AnzX FROM tBuch WHERE BUCHNR=" & sME & ";"
        Try
            Using cmdX = New OleDbCommand(strSQL, cnDB)
                Dim iAnzX As Integer = cmdX.ExecuteScalar
                If iAnzX > 0 Then
                    strX = "Das Medium mit der Nummer " & sME & " ist schon vorhanden!" & vbCrLf &
                    "Die Nummer kann nicht geändert werden!"
                    Return strX
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in NeueMedienNummer")
            Return ex.Message
        End Try
        strSQL = "SELECT Count(BUCHNR) AS AnzX FROM tBuchWeg WHERE BUCHNR=" & sME & ";"
        Try
            Using cmdX = New OleDbCommand(strSQL, cnDB)
                Dim iAnzX As Integer = cmdX.ExecuteScalar
                If iAnzX > 0 Then
                    strX = "Das Medium mit der Nummer " & sME & " ist ausgelagert!" & vbCrLf &
             "Die Nummer kann nicht geändert werden!"
                    Return strX
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in NeueMedienNummer")
            Return ex.Message
        End Try
        sMNrNeu = sME
        Return ""
    End Function

#End Region

End Class
