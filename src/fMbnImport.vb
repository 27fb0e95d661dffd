' Imports media records from a semicolon- or tab-delimited text file into the tBuch table, and
' prints the resulting import list. cmdImport_Click asks for the file, then hands it to
' MedienASCIIimport. MedienASCIIimport builds one INSERT per data line, lists each accepted or
' rejected number in lstImport and counts them in nOK and nAB. After the whole file is processed,
' it reloads the shared DataSet tables through DatenNeuLaden. cmdDruck_Click prints that list page
' by page through DrPdIM, using the shared hDrInfo state, whose sKenn marks a running print job
' until EndPrint clears it.
Imports System.IO
Imports System.Text

Public Class fMbnImport
    ' Hier wird ein "Exemplar" der Klasse DR erzeugt, stellvertretend für einen
    ' Arbeitsbereich, unter dem die Eigenschaften des Objektes sind
    Private drIM As New DR
    ' Hier der PrintDocument für den Ausdruck
    Private WithEvents DrPdIM As New Printing.PrintDocument
    Private sArt As String
    Private sDateiname As String

    ''' <summary>
    ''' nOK counts rows inserted; nAB counts lines rejected because their media number already
    ''' exists. Both are reset before each import and shown in lblAnzOk and lblAnzX.
    ''' </summary>
    Private nOK, nAB As Integer         ' Zähler für Datensätze


    ' =========================================
    '  Fenster wird frisch generiert
    ' =========================================
    Private Sub fMbnImport_Load(sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Starts each opening with an empty list, an empty override text and blank counters.
        CenterToScreen()
        lstImport.Items.Clear()
        txtWabu.Text = ""
        lblAnzOk.Text = ""
        lblAnzX.Text = ""
        nOK = 0 : nAB = 0
    End Sub

    ' =========================================================
    '         Ende mit Zurück
    ' =========================================================
    Private Sub cmdRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRet.Click
        Close()
    End Sub

    ' =========================================================
    '         Import auslösen
    ' =========================================================
    Private Sub cmdImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImport.Click
        Dim opfDlg As New OpenFileDialog
        Dim sFileName As String = ""

        ' The dialog result is not checked: Cancel leaves FileName empty, so the loop asks again
        ' until a file is chosen or the user confirms quitting.
        Do Until sFileName <> ""
            With opfDlg
                .Title = "Datei für Medienimport wählen"
                .InitialDirectory = My.Application.Info.DirectoryPath
                .Filter = "Mediendaten (*.txt )|*.txt"
                .CheckFileExists = True
                .CheckPathExists = True
                .ShowDialog()
                sFileName = .FileName
                If sFileName = "" Then
                    If MsgBox("Wollen Sie die Suche nach einer Medienimportdatei beenden?", _
                              MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Suche beenden?") = MsgBoxResult.Yes Then
                        Exit Sub
                    End If
                End If
            End With
        Loop
        nOK = 0 : nAB = 0
        MedienASCIIimport(sFileName)
        lblAnzOk.Text = nOK.ToString
        lblAnzX.Text = nAB.ToString
        ' Highlights the rejected count whenever at least one line was rejected.
        If nAB > 0 Then lblAnzX.BackColor = cROSA Else lblAnzX.BackColor = cGRAU
    End Sub


    Private Sub cmdDruck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDruck.Click
        If lstImport.Items.Count < 1 Then
            MsgBox("Die Importliste ist leer!" & vbCrLf &
            "der Druck wird abgebrochen.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Die Liste ist leer")
            Exit Sub
        End If
        ' A non-empty sKenn means another print job has not reached EndPrint yet, so a second job
        ' is refused.
        If hDrInfo.sKenn <> "" Then
            MsgBox("Es ist noch ein Druckvorgang aktiv." & vbCrLf &
                    "Bitte warten Sie bis der Ausdruck beendet ist und starten Sie dann den Druck neuerlich.", _
                    MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Drucker besetzt")
            Exit Sub
        End If
        '  ========================================================
        '  Aktuellen Ausdruck formal vorbereiten
        '  ========================================================
        fMbnDruck.Text = "Importliste drucken"
        hDrInfo.nLang = -1 '   Immer mit Seitenvorschaubild ausstatten!
        ' Adding 0.499 before CInt rounds the page estimate up for most fractions; for example, a
        ' quotient of 2.375 becomes 2.874 and gives 3 pages, while an exact 2.0 becomes 2.499 and
        ' stays 2.
        hDrInfo.nSMax = CInt(lstImport.Items.Count / ZEILENJESEITE + 0.499)
        ' Vor dem Ausdruck "Abfrage" drucken laut Seitenabschätzung
        fMbnDruck.ShowDialog()
        ' The print dialog may change nSMax; a value below 1 afterwards is treated as a cancelled
        ' print.
        If hDrInfo.nSMax < 1 Then
            MsgBox("Der Druck wurde Abgebrochen!", _
                   MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Drucken")
            Exit Sub
        End If
        ' ============== DRUCKFORMALIEN vorgeben ================
        hDrInfo.sKenn = "Import"
        ' Überschrift für den Ausdruck
        drIM.sDrTitel = Me.Text
        drIM.bQuer = False
        drIM.DruckerEinstellen(DrPdIM)
        ' =============== AUSDRUCK in PrintPage ===================
        DrPdIM.Print()
    End Sub

    Private Sub MedienASCIIimport(ByVal sDatei As String)
        Dim sbTitel As New Text.StringBuilder
        Dim sbZeile As New Text.StringBuilder

        Dim sWerte, sSQL, sDetail, sAWert, sWabu, sDatum As String
        Dim nNr, nVers As Integer

        Dim nHier, nWo, nMax As Integer     ' Position des Trennzeichens
        Dim sDlm As String                  ' Trennzeichen zwischen zwei ImpFel
        Dim nZelle As Integer               ' Lfd. Zahl für Impfelder
        Dim myRd As StreamReader            ' Ein-/Ausgabedatei


        ' Text in txtWabu, when present, replaces the WABU column of every imported line (see case
        ' 27).
        sWabu = Trim(txtWabu.Text) '   eventuelles Wabu mitgeben
        ' -------------------------------------------------------------------------------
        '   Trennzeichen  Pflicht
        sDlm = vbTab
        If rbtStrPkt.Checked Then sDlm = ";"
        ' -------------------------------------------------------------------------------
        '   Nummernversetzung VARIANTE (rbtVersatz)
        nVers = -1  '   nVers ergibt sich aus "Versatz" oder "Last"
        ' nVers stays -1 unless the offset option is chosen, and only a positive value is added
        ' later, so 0 also means no offset.
        If rbtVersatz.Checked Then
            ' Text that is not a whole number stops here, before the file is opened; -1 means no
            ' offset.
            If Not Int32.TryParse(txtVersatz.Text, nVers) Then
                MsgBox("Der Versatz ist keine ganze Zahl!" & vbCrLf &
                "Der Datenimport wird abgebrochen!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Datenimportfehler")
                Exit Sub
            End If
        End If
        ' --------------------------------------------------------------------------------
        '   Sofern neue Mediennummern eingesetzt werden
        sSQL = "SELECT Max(BUCHNR) AS MxNr FROM tBuch;"
        ' In append mode, nNr starts at the highest existing BUCHNR, and case 0 counts up from
        ' there.
        If rbtHinten.Checked Then
            Try
                Using myCmd = New OleDb.OleDbCommand(sSQL, cnDB)
                    nNr = CInt(myCmd.ExecuteScalar)
                End Using
            Catch ex As Exception
                ' Any failure, including an empty table whose Max is NULL, starts counting from 0.
                nNr = 0
            End Try
        End If
        ' --------------------------------------------------------------------
        '  Datei als solche wird abgearbeitet
        nOK = 0 : nAB = 0
        Try
            lstImport.Items.Clear()
            Cursor = Cursors.WaitCursor
            ' Read with the system's default ANSI encoding.
            myRd = New StreamReader(sDatei, System.Text.Encoding.Default)
            ' ================ Datei öffnen =================================
            While Not myRd.EndOfStream ' Zeileweise abarbeiten
                ' --------------- Eine Zeile einlesen --------------------------------
                sAWert = myRd.ReadLine
                ' Lines starting with "*" are skipped. An empty line is still processed: unless
                ' its number is already in the library, its missing SYS ends the import.
                If Not Strings.Left(sAWert, 1) = "*" Then
                    sbZeile.Clear() : sbTitel.Clear()
                    ' --------------------- Krekitsatz eintragen --------------------
                    sbTitel.Append("INSERT INTO tBuch (BUCHNR,SYS,PLATZ,")
                    sbTitel.Append("AUTOR,AUTOR2,AUTOR3,VERF,TITEL,TITEL2,")
                    sbTitel.Append("PERS1,PERS2,PERS3,[BAND],REIHE,UREIHE,UMFANG,ISBN,")
                    sbTitel.Append("VERLAG,VERLORT,AUFL,EJAHR,BEILAG,ZUDAT,VERLDAT,")
                    sbTitel.Append("ARDAT,ENTLA,ENTLJ,WABU,ANNOT,SCHLW,BBEM,ARSALDO")
                    sbTitel.Append(") VALUES (")
                    ' -------------- Nun jeden Datensatz bis zum Ende filtern --------------
                    nHier = 1 : nWo = 1
                    nMax = sAWert.Length : nZelle = 0
                    Do
                        ' InStr returns 0 when no delimiter follows, so a field counts only when a
                        ' delimiter ends it. For example, in "12<tab>N 100<tab><tab>", the fields
                        ' are "12", "N 100" and an empty one, with nHier moving to 4, 10 and 11.
                        nWo = InStr(nHier, sAWert, sDlm)
                        If (nWo - nHier < 1) Or nWo > nMax Then
                            sDetail = "" 'ungültige Spalte unterdrücken
                        Else
                            sDetail = Trim(Mid(sAWert, nHier, nWo - nHier))
                        End If
                        ' Moves the start past the delimiter just found; with none left, past the
                        ' line's end, so the remaining fields stay empty.
                        If nWo > 0 Then nHier = nWo + 1 Else nHier = nMax + 1 ' Position weitersetzen
                        '   Aktuelle Spalte füllen
                        ' -----------
                        Select Case nZelle
                            ' With "append", nNr holds the highest number and is raised here:
                            ' highest 500 gives 501 for the first medium.
                            Case 0
                                If rbtHinten.Checked Then
                                    'Mediennummer einsetzen hinten anfügen
                                    nNr = nNr + 1
                                Else
                                    '   Mediennummer = Spalte 0 + EventuellerVersatz
                                    If Not Int32.TryParse(sDetail, nNr) Then nNr = 0
                                    ' With the column "12" and an offset of 1000, the new number
                                    ' is 1012. A column that is not a number gives 0 plus the
                                    ' offset.
                                    If nVers > 0 Then nNr += nVers
                                End If
                                sWerte = Trim(nNr.ToString)
                                ' A number already present is listed with a leading "*", counted
                                ' in nAB, and its whole line is dropped by Continue While, with no
                                ' further columns and no INSERT.
                                If DB.BuchInBibliothek(sWerte) Then
                                    nAB += 1
                                    lstImport.Items.Add("*" & sWerte.PadLeft(7))
                                    Continue While
                                Else
                                    sbZeile.Append(sWerte.PadLeft(7))
                                    sbTitel.Append(sWerte & ",")
                                End If
                            Case 1
                                'Prüfen ob eine gültige Systematik   (sys)
                                If sDetail.Length < 1 Then
                                    ' Exit Sub leaves through Finally, which closes the reader.
                                    ' DatenNeuLaden is skipped, and rows inserted from earlier
                                    ' lines stay in the table.
                                    MsgBox("Die Systematik fehlt in der Importdatei!" & vbCrLf &
                                    "Der Datenimport wird abgebrochen!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Datenimportfehler")
                                    Cursor = Cursors.Default
                                    Exit Sub
                                Else
                                    ' Text values are written as double-quoted literals, with
                                    ' embedded double quotes doubled.
                                    sbTitel.Append(Chr(34) & sDetail.Replace("""", """""") & Chr(34) & ",")
                                End If
                            Case 7
                                'Prüfen ob ein gültiger Titel ist   (titel)
                                If sDetail.Length < 1 Then
                                    MsgBox("Der Titel fehlt in der Importdatei!" & vbCrLf &
                                    "Der Datenimport wird abgebrochen!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Datenimportfehler")
                                    Cursor = Cursors.Default
                                    Exit Sub
                                Else
                                    sbTitel.Append(Chr(34) & sDetail.Replace("""", """""") & Chr(34) & ",")
                                    ' The title is the second part of the list entry, after the
                                    ' padded number.
                                    sbZeile.Append(" " & sDetail) ' Probe einfügen
                                End If
                            ' EJAHR is written unquoted, in invariant notation, only when numeric, otherwise NULL.
                            Case 20
                                '   Ich habe es als String behalten
                                If sDetail <> "" AndAlso IsNumeric(sDetail) Then
                                    ' CDbl reads the value in the current culture, and "R" with
                                    ' the invariant culture writes it with a decimal point, so it
                                    ' is valid in the SQL text in any locale.
                                    sbTitel.Append(CDbl(sDetail).ToString("R", Globalization.CultureInfo.InvariantCulture) & ",")
                                Else
                                    sbTitel.Append("NULL" & ",")
                                End If
                            Case 22
                                'Erfassungsdatum
                                '   Historie hier nicht zu füllen, da bei Datensatzanlage gefüllt
                                '   und bei einer Änderung wird mit der "Standard Prozedure" gefüllt"
                                sDatum = DbDatum(dHeute)
                                sbTitel.Append(sDatum & ",")
                            Case 23, 24
                                '   Verlängerung, Storno ''historie''
                                sbTitel.Append("NULL" & ",")
                            Case 25, 26
                                '   Entliehen Status = immer vorhanden
                                '   Vorbestellung = immer NULL am Anfang
                                sbTitel.Append("0,")
                            Case 27
                                '   Wabu wird zum Schluss hier eingesetzt
                                '   Außer ...
                                If sWabu <> "" Then sDetail = sWabu '   eventuelles Wabu einsetzen
                                ' WABU uses single quotes and, unlike the other text columns,
                                ' becomes an empty string rather than NULL when it is blank.
                                sbTitel.Append("'" & sDetail.Replace("'", "''") & "'" & ",")
                            Case 30
                                If sDetail <> "" Then
                                    sbTitel.Append("'" & sDetail.Replace("'", "''") & "'" & ",")
                                Else
                                    sbTitel.Append("NULL" & ",")
                                End If
                            Case 31
                                '   Abschliessen
                                sbTitel.Append("0);")
                            Case Else
                                If sDetail <> "" Then
                                    sbTitel.Append(Chr(34) & sDetail.Replace("""", """""") & Chr(34) & ",")
                                Else
                                    sbTitel.Append("NULL" & ",")
                                End If
                        End Select
                        nZelle = nZelle + 1
                    Loop Until nZelle > 31
                    ' Eintrag in die Medienliste
                    lstImport.Items.Add(sbZeile.ToString)
                    Try
                        '   SQL ausführen
                        Using myCmd = New OleDb.OleDbCommand(sbTitel.ToString, cnDB)
                            myCmd.ExecuteNonQuery()
                            nOK += 1
                        End Using
                    Catch ex As Exception
                        ' A failing INSERT is reported, and the loop goes on with the next line.
                        MsgBox(ex.Message & vbCrLf & _
                               "Fehler in Saplte " & nZelle.ToString, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Fehler in MedienASCIIimport()")
                    End Try
                End If
            End While
            myRd.Close()
            ' The DataSet tables are refreshed once, after the whole file has been processed.
            DatenNeuLaden()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Medienimport Fehler")
        Finally
            ' Runs on normal completion, on errors and on the Exit Sub aborts above. It closes the
            ' reader and restores the cursor.
            If myRd IsNot Nothing Then myRd.Close()
            Cursor = Cursors.Default
        End Try

    End Sub
    '  ######################################################################
    ' =======  Datengrids neu laden  ==========
    Private Sub DatenNeuLaden()
        ' =======  Daten neu laden  ==========
        Try
            ' Each table is cleared and refilled in its own Try, so one failing fill does not stop
            ' the others; errors are ignored without a message.
            dsDB.Tables("tMed").Clear()
            daMed.Fill(dsDB.Tables("tMed"))
        Catch ex As Exception
        End Try
        Try
            dsDB.Tables("tBuch").Clear()
            daBuch.Fill(dsDB.Tables("tBuch"))
        Catch ex As Exception
        End Try
        Try
            dsDB.Tables("tEntl").Clear()
            daEntl.Fill(dsDB.Tables("tEntl"))
        Catch ex As Exception
        End Try
        Try
            dsDB.Tables("tSys").Clear()
            daSYS.Fill(dsDB.Tables("tSys"))
        Catch ex As Exception
        End Try
    End Sub

    '   ==================================================================
    '   ==================== DRUCK Routine  ==============================
    '   ==================================================================
    Private Sub DrPdIM_PrintPage(ByVal sender As Object, _
                             ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
                             Handles DrPdIM.PrintPage

        ' Each page starts fresh and repeats the title before the list lines that follow.
        drIM.NeueSeite(e.Graphics)  ' Ausdruck initialisieren
        drIM.Titel(e.Graphics)
        drIM.DrExportImport(e.Graphics, lstImport)
        ' While hDrInfo.nS is above zero, PrintPage is raised again for the next page.
        If hDrInfo.nS > 0 Then e.HasMorePages = True
    End Sub
    Private Sub DrPdIM_EndPrint(ByVal sender As Object, _
                                 ByVal e As System.Drawing.Printing.PrintEventArgs) _
                                 Handles DrPdIM.EndPrint
        '   Rücksetzen der Positionsparameter des Druckroutine
        With hDrInfo
            ' Clearing sKenn here releases the busy check in cmdDruck_Click, and nSMax = -1 resets
            ' the page estimate for the next job.
            .nS = 0 : .nSMax = -1 : .iX = 0 : .nLang = 0
            .sKenn = "" : .vwX = Nothing
        End With
    End Sub


End Class
