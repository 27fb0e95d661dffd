Imports System.Data.OleDb
Imports System.Text

Partial Public Class fMikroBibN
    Inherits System.Windows.Forms.Form

    Private Sub cmdKillM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdKillM.Click
        Dim sBu As String
        Dim sLnr As String
        Dim sErgBib As String
        Dim SQL As String
        Dim i As Integer

        ' ACHTUNG: Beim LÖSCHEN muss jeder constraint zusätzlich geprüft werden, 
        ' das Erweitern der Suche nach anderen Tabellen ist leicht zu tun

        If grdMed.SelectedRows.Count > 0 Then
            ' a) welches Medium ist in grdMed markiert
            sBu = Trim(grdMed.SelectedRows(0).Cells("BNr").Value.ToString)
            sLnr = Trim(grdMed.SelectedRows(0).Cells("LesNr").Value.ToString)
            sErgBib = Trim(grdMed.SelectedRows(0).Cells("ErgBib").Value.ToString)

            ' b) ist das Medium relevant, irgendwo wo es kein cascade beim Löschen gibt?
            If sLnr <> "" Then
                MsgBox("Das Medium " & sBu & " ist noch entlehnt" & vbNewLine &
                       "und kann daher nicht gelöscht werden!",
                       vbExclamation, "Medien löschen")
                Exit Sub
            End If
            ' The reservation check uses the loaded tRes table, not the database, so it sees
            ' reservations as of the last fill.
            Using dvRes As New DataView(dsDB.Tables("tRes"))
                dvRes.RowFilter = "BUCHNR=" & sBu
                If dvRes.Count > 0 Then
                    ' Das Medium steht in tRes, versehentlich oder für Reservierungen. Es kann nicht gelöscht werden!
                    MsgBox("Das Medium " & sBu & " ist noch reserviert." & vbNewLine &
                           "und kann daher nicht gelöscht werden!",
                           vbExclamation, "Medien löschen")
                    Exit Sub
                End If
            End Using
            ' Meldung über den Verlust der Besitzrechte, bei Ergänzungsbibl
            If sErgBib <> "" Then
                If MsgBox("Das Medium " & sBu & " gehört zu einer" & vbNewLine &
                          "Ergänzungsbibliothek mit der Kennung: " & sErgBib & vbNewLine &
                          "Soll es trotzdem gelöscht werden?",
                          vbQuestion + vbYesNo, "Medien löschen") = vbNo Then Exit Sub
            End If
            ' c) in der Datenbank löschen
            i = grdMed.SelectedRows(0).Index
            SQL = "DELETE FROM tBuch WHERE BUCHNR = " & sBu & ";"
            Try
                Using qryD = New OleDb.OleDbCommand(SQL, cnDB)
                    qryD.ExecuteNonQuery()
                End Using

                ' tMed muss synchronisiert werden
                dsDB.Tables("tMed").Clear()
                daMed.Fill(dsDB.Tables("tMed"))
                lblAnzM.Text = grdMed.RowCount.ToString
            Catch ex As Exception
                MsgBox(ex.Message, vbCritical, "Fehler beim Löschen eines Mediums")
            End Try

            ' tMed ist nur zum Suchen, tLes zum Anzeigen.
            dsDB.Tables("tMed").Clear()
            daMed.Fill(dsDB.Tables("tMed"))
            ' Hervorhebung verändern, Grid auffrischen
            IndexSetzen(grdMed, i, vMed)   ' siehe mdlFarbe

            lblAnzM.Text = vMed.Count.ToString

        End If

    End Sub

    ''' <summary>
    ''' Löschen aller markierten Medien
    ''' </summary>
    Private Sub cmdKillListM_Click(sender As Object, e As EventArgs) Handles cmdKillListM.Click
        Dim sFilO As String
        Dim sSrtO As String
        Dim SQL As String             ' SQL Befehl
        Dim sMeld As String           ' Meldung
        Dim i As Integer
        Dim nRowA As Integer

        ' Aktuellen View-Filter sichern
        sFilO = vMed.RowFilter
        sSrtO = vMed.Sort

        ' Nur nach angezeigten markierten sichtbaren Medien suchen
        sMeld = MarkierungPruefen1()
        If sMeld <> "" Then
            MsgBox(sMeld,
                   vbExclamation + vbOKOnly, "Markierte Medien löschen")
            ' Filter reaktivieren, die Ansicht unverändert vom Datensatz von vorher
            vMed.RowFilter = sFilO
            vMed.Sort = sSrtO
            Exit Sub
        End If

        ' Sicherheitsabfrage
        i = vMed.Count
        sMeld = "Sollen die " + i.ToString + " markierten" & vbNewLine &
                "Medien tatsächlich für immer gelöst werden?"
        If MsgBox(sMeld, vbQuestion + vbYesNo, "Markierte Medien löschen") = vbNo Then
            vMed.RowFilter = sFilO
            vMed.Sort = sSrtO
            IndexSetzen(grdMed, nRowA, vMed)   ' siehe mdlFarbe
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' This must run before MarkierungPruefen2. The reservation count there reads BMARK from
        ' the database, not from tMed, so the database marks have to match the in-memory marks
        ' first.
        MarkierungenMedInDatenbank()
        If Not bMarkDbOk Then
            vMed.RowFilter = sFilO
            vMed.Sort = sSrtO
            Exit Sub
        End If
        ' Ergänzungsbibliotheken sind problematisch, weil nicht was für immer weg ist sondern eine Ursprungbibliothek hat
        sMeld = MarkierungPruefen2()
        If sMeld <> "" Then
            MsgBox(sMeld,
                   vbExclamation + vbOKOnly, "Markierte Medien löschen")
            ' Filter reaktivieren, die Ansicht unverändert vom Datensatz von vorher
            vMed.RowFilter = sFilO
            vMed.Sort = sSrtO
            Exit Sub
        End If


        ' Markierte Medien löschen
        SQL = "DELETE FROM tBuch WHERE BMARK=True;"
        Try
            Using qryL = New OleDb.OleDbCommand(SQL, cnDB)
                qryL.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, vbCritical + vbOKOnly, "Fehler in cmdKillListM_Click()")
        End Try

        ' Tabelle aktualisieren
        dsDB.Tables("tMed").Clear()
        daMed.Fill(dsDB.Tables("tMed"))

        vMed.RowFilter = sFilO     'Der View enthält immer alle Medien
        vMed.Sort = sSrtO

        ' Grid auffrischen
        IndexSetzen(grdMed, nRowA, vMed)   ' siehe mdlFarbe

        ' Anzahl der angezeigten Datensätze anzeigen
        lblAnzM.Text = vMed.Count.ToString
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdKillWabuM_Click(sender As Object, e As EventArgs) Handles cmdKillWabuM.Click
        fMbnWabu.ShowDialog()
    End Sub

    ''' <summary>
    ''' Alle angezeigten Medien markieren
    ''' </summary>
    Private Sub cmdAlleMarkM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlleMarkM.Click
        Dim sFil As String
        Dim SQL As String
        Dim i As Integer

        ' Abfrage, damit nicht aus Versehen wichtige Datensätze gekillt werden
        i = vMed.Count

        ' Funktion gesperrt
        If Trim(txtLNrM.Text) <> "" Then
            ' Alleine Medien von bestimmten Lesern zu markieren möchten wir noch nicht zulassen
            MsgBox("Sie können die Medien eines Lesers nicht markieren!" & vbNewLine & vbNewLine &
                   "Sie können diese Medien weder löschen noch auslagern." & vbNewLine &
                   "Wenn Sie diese exportieren wollen, tun Sie das ohne sie zu markieren.",
                   vbInformation + vbOKOnly, "Medien markieren")
            Exit Sub
        End If

        ' Prüfung, damit ALLE Medien unseres Bestandes nicht versehentlich gekillt werden
        If i > 15 Then
            If MsgBox("Sind Sie sicher, dass Sie alle angezeigten Medien markieren wollen ?",
                      vbExclamation + vbYesNo, "Alle Medien markieren") = vbNo Then Exit Sub
        End If

        ' The DataView filter text is sent to the database as the WHERE clause. Every term
        ' MedienFilter builds must therefore be valid in both filter syntaxes.
        sFil = vMed.RowFilter
        ' Mit den Medien im Filter in vMed. die Tabelle aktualisieren
        If sFil = "" Then
            ' Alles markieren geht schneller, aber ueber alles schicken geht auch
            SQL = "UPDATE tBuch SET BMARK=True;"
        Else
            ' Mit den Medien im Filter in vMed. die Tabelle aktualisieren
            SQL = "UPDATE tBuch SET BMARK=True WHERE " & sFil & ";"
        End If
        Try
            Using qryM = New OleDb.OleDbCommand(SQL, cnDB)
                qryM.ExecuteNonQuery()
            End Using
            ' tMed synchronisieren
            dsDB.Tables("tMed").Clear()
            daMed.Fill(dsDB.Tables("tMed"))
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Fehler beim Markieren")
        End Try

    End Sub

    Private Sub cmdDemarkM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDemarkM.Click
        Dim sFil As String
        Dim SQL As String

        ' automatisch alle BMARK=False
        sFil = vMed.RowFilter

        ' Funktion gesperrt
        If Trim(txtLNrM.Text) <> "" Then
            ' Das ist nicht beeinflussbar
            MsgBox("Sie können die Medien eines Lesers nicht demarkieren!" & vbNewLine & vbNewLine &
                   "Wählen Sie [alle anzeigen] und dann [Alle demarkieren]",
                   vbInformation + vbOKOnly, "Medien markieren")
            Exit Sub
        End If

        If sFil = "" Then
            SQL = "UPDATE tBuch SET BMARK=False;"
        Else
            ' Mit den Medien im Filter in vMed. die Tabelle korrigieren
            SQL = "UPDATE tBuch SET BMARK=False WHERE " & sFil & ";"
        End If

        Try
            Using qryM = New OleDb.OleDbCommand(SQL, cnDB)
                qryM.ExecuteNonQuery()
            End Using
            ' tMed synchronisieren
            dsDB.Tables("tMed").Clear()
            daMed.Fill(dsDB.Tables("tMed"))

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Fehler beim Demarkieren")
        End Try
    End Sub

    Private Sub cmdDruckM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDruckM.Click
        ' Die Arbeit können andere Klassenelementen übernehmen, wir packen die Daten in die hilfreichen Klassenelemente

        If hDrInfo.sKenn <> "" Then
            MsgBox("Es ist noch ein Druckvorgang aktiv." & vbNewLine &
                   "Bitte warten Sie bis der Ausdruck beendet ist und starten Sie dann den Druck neuerlich.",
                   vbExclamation + vbOKOnly, "Drucker besetzt")
            Exit Sub
        End If

        fMbnDruck.Text = "Medien drucken"
        hDrInfo.nLang = 0  ' Immer hochkant
        hDrInfo.nSMax = drDR.Seiten(vMed.Count, 10)   ' Übergabe an die Druckdialog-Maske
        ' The live view is passed on, so the print uses the filter and sort that are current when
        ' it runs.
        hDrInfo.vwX = vMed

        fMbnDruck.ShowDialog()

        ' Abbruch?
        If hDrInfo.nSMax < 1 Then
            MsgBox("Der Druck wurde Abgebrochen!", vbExclamation + vbOKOnly, "Drucken")
            Exit Sub
        End If

        drDR.sDrTitel = "Mediendaten"
        hDrInfo.sKenn = "Medien"
        ' Die Daten sind nun hinlanglich bekannt und können mit Code DR versendet werden
        drDR.bQuer = False
        drDR.DruckerEinstellen(DrPdDR)
        DrPdDR.Print()
    End Sub

    Private Sub cmdExportM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExportM.Click
        Dim sFilO As String
        Dim sSrtO As String
        Dim sMeld As String

        ' Aktuellen View-Filter sichern
        sFilO = vMed.RowFilter
        sSrtO = vMed.Sort

        ' Nothing is exported when the current search shows no titles, even if marked titles exist
        ' elsewhere.
        If vMed.Count < 1 Then
            sMeld = "Es wurden keine Medien angezeigt" & vbNewLine &
                    "daher werden keine Medien exportiert!"
            MsgBox(sMeld, vbInformation, "Medienexport")
            Exit Sub
        End If

        ' Haben wir markierte Medien? Dann gilt: ALLE markierten, und zwar NUR die markierten Medien !!!
        vMed.RowFilter = "BMARK=True"
        If vMed.Count > 0 Then
            ' Mehrfachmarkierung Prüfen und die am Ende nur angezeigten Medien markieren
            sMeld = "Es gibt " + vMed.Count.ToString + " markierte Medien!" & vbNewLine &
                    "Sollen ALLE markierten, und zwar NUR die markierten Medien " & vbNewLine &
                    "exportiert werden?"
            If MsgBox(sMeld, vbQuestion + vbYesNo, "Medienexport") = vbNo Then
                vMed.RowFilter = sFilO
                vMed.Sort = sSrtO
                Exit Sub
            End If
            ' Die Markierungen setzen
            MarkierungenMedInDatenbank()
            If Not bMarkDbOk Then
                vMed.RowFilter = sFilO
                vMed.Sort = sSrtO
                Exit Sub
            End If
            ' The same loan, supplementary-library and reservation checks as for deletion apply
            ' here. Any hit cancels the whole export.
            sMeld = MarkierungPruefen2()
            If sMeld <> "" Then
                MsgBox(sMeld,
                       vbExclamation + vbOKOnly, "Medienexport")
                vMed.RowFilter = sFilO
                vMed.Sort = sSrtO
                Exit Sub
            End If

            ' In der Datenbank sind nun nur jene Medien mit BMARK=True, die 
            ' dann auch exportiert werden
            ' Übergabe des Views vMed
            vMed.RowFilter = "BMARK=True"
            ' sSrtMed stays Nothing until a column header has been clicked.
            fMbnExport.Export("Medien", vMed, sSrtMed)
            vMed.RowFilter = sFilO
            vMed.Sort = sSrtO

        Else
            ' Keine BMARK = True Medien. Einfach alle angezeigten Medien exportieren
            vMed.RowFilter = sFilO
            vMed.Sort = sSrtO
            ' Übergabe des Views an Mediendokumente
            fMbnExport.Export("Medien", vMed, sSrtMed)
        End If
    End Sub

    ''' <summary>
    ''' Import von Medien
    ''' </summary>
    Private Sub cmdImportM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdImportM.Click

        ' hier nur mehr ein Aufruf
        fMbnImport.ShowDialog()

    End Sub

    ''' <summary>
    ''' Für den Export muss ich mir wohl die Spaltennamen holen!
    ''' </summary>
    Private Sub grdMed_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdMed.ColumnHeaderMouseClick
        ' This holds the data column of the last clicked header and is passed to the export as its
        ' sort.
        sSrtMed = grdMed.Columns(e.ColumnIndex).DataPropertyName
        ' The title column shows the computed TitRe; tBuch itself is sorted by TITEL.
        If sSrtMed = "TitRe" Then sSrtMed = "TITEL"
    End Sub

    Private Sub grdMed_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMed.DoubleClick
        Dim sMednr As String

        If grdMed.SelectedCells.Count <= 0 Then Exit Sub

        ' Markiertes Medium anzeigen
        sMednr = grdMed.SelectedRows(0).Cells("BNr").Value.ToString
        If sMednr.Length > 0 Then fMbnMedium.MediumAnzeigen(sMednr)
    End Sub

    Private Sub grdMed_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdMed.SelectionChanged
        'Reservierung oder Entlehnung ist zu überprüfen, sobald das Medium gefunden ist
        If grdMed.SelectedRows.Count > 0 Then
            lblLeserM.Text = grdMed.SelectedRows(0).Cells("LesNr").Value.ToString
            ' Reservierung abfragen
            Dim sMednr As String = grdMed.SelectedRows(0).Cells("BNr").Value.ToString
            Dim SQL As String = "SELECT tRes.LNR FROM tBuch INNER JOIN tRes ON tBuch.BUCHNR = tRes.BUCHNR WHERE tBuch.BUCHNR=" & sMednr & ";"
            Try
                Dim nRVonDB As Integer
                Using cmdLNrReserv As OleDb.OleDbCommand = New OleDb.OleDbCommand(SQL, cnDB)
                    ' ExecuteScalar returns only the LNR of the first reservation row found, and
                    ' Nothing when the title has none. CInt(Nothing) gives 0, so the label is then
                    ' cleared.
                    nRVonDB = CInt(cmdLNrReserv.ExecuteScalar())
                    If nRVonDB > 0 Then
                        lblResM.Text = nRVonDB.ToString
                    Else
                        lblResM.Text = ""
                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message, vbCritical, "Fehler in grdMed_SelectionChanged()")
            End Try

        Else
            lblLeserM.Text = ""
            lblResM.Text = ""
        End If

    End Sub

    Private Sub MedienSuchFelderNormalfarbe()
        'Die Labels der Suchfelder wieder in NORMALFARBE
        txtVonNrM.BackColor = cMED
        txtBisNrM.BackColor = cMED
        txtTitelM.BackColor = cMED
        txtAutorM.BackColor = cMED
        txtSysM.BackColor = cMED
        txtPlatzM.BackColor = cMED
        ' The reader-number field has its own colour, unlike the title search fields.
        txtLNrM.BackColor = cBEN
        txtWabuM.BackColor = cMED
        txtArt.BackColor = cMED
    End Sub
    Private Sub MedienSuchfelderLeeren()
        ' Suchbox der Medien
        MedienSuchFelderNormalfarbe()
        'Die Suchtexte
        txtVonNrM.Text = ""
        txtBisNrM.Text = ""
        txtTitelM.Text = ""
        txtAutorM.Text = ""
        txtSysM.Text = ""
        txtPlatzM.Text = ""
        txtLNrM.Text = ""
        txtWabuM.Text = ""
        txtArt.Text = ""
    End Sub
    Private Sub MedienFelderLeeren()
        ' Alle Felder außerhalb der Sortierung
        lblAnzM.Text = ""           'Anzeige der Anzahl der gefundenen Bücher
        lblLeserM.Text = ""         'Anzeige des Lesers
        lblResM.Text = ""           'Anzeige der Reservierung
        ' Suchbox der Medien
        MedienSuchfelderLeeren()
    End Sub

    Private Function MedienFilter() As String
        Dim sbF As New StringBuilder
        Dim sFil As String
        Dim sWort As String
        Dim nVM As Integer
        Dim nBM As Integer
        Dim bHatF As Boolean

        ' Die Suchkriterien-UI in eine Dataview Filter wandeln
        sFil = ""
        bHatF = False
        nVM = mMbnGlobal.BarCode(txtVonNrM, EAN13)
        nBM = mMbnGlobal.BarCode(txtBisNrM, EAN13)
        ' A range is used only when Bis is greater than Von. Example: Von 100, Bis 150 gives
        ' "(BUCHNR>=100) AND (BUCHNR<=150)". Von 100 with Bis 100, Bis 90 or no Bis gives
        ' "(BUCHNR=100)". Bis alone without Von is ignored.
        If nVM > 0 Then
            If nBM > 0 And nBM > nVM Then
                sbF.Append("(BUCHNR>=" + nVM.ToString + ") AND (BUCHNR<=" + nBM.ToString + ")")
                bHatF = True
            Else
                If nVM > 0 Then
                    sbF.Append("(BUCHNR=" + nVM.ToString + ")")
                    bHatF = True
                End If
            End If
        End If
        ' Text criteria match as substrings and are joined with AND. txtLNrM is not part of this
        ' filter.
        sWort = Trim(txtTitelM.Text)
        If sWort <> "" Then
            If bHatF Then sbF.Append(" AND ")
            sbF.Append("(TITEL Like '%" + FilterWert(sWort) + "%')")
            bHatF = True
        End If
        sWort = Trim(txtAutorM.Text)
        If sWort <> "" Then
            If bHatF Then sbF.Append(" AND ")
            sbF.Append("(AUTOR Like '%" + FilterWert(sWort) + "%')")
            bHatF = True
        End If
        sWort = Trim(txtSysM.Text)
        If sWort <> "" Then
            If bHatF Then sbF.Append(" AND ")
            sbF.Append("(SYS Like '%" + FilterWert(sWort) + "%')")
            bHatF = True
        End If
        sWort = Trim(txtPlatzM.Text)
        If sWort <> "" Then
            If bHatF Then sbF.Append(" AND ")
            sbF.Append("(PLATZ Like '%" + FilterWert(sWort) + "%')")
            bHatF = True
        End If
        ' Suche nach Ergänzungsbibliothek
        sWort = Trim(txtWabuM.Text)
        If sWort <> "" Then
            If bHatF Then sbF.Append(" AND ")
            sbF.Append("(WABU Like '%" + FilterWert(sWort) + "%')")
            bHatF = True
        End If
        ' Auch nach Medienart suchen für Selektiv-Zeitschriften   10/2018
        sWort = Trim(txtArt.Text)
        If sWort <> "" Then
            If bHatF Then sbF.Append(" AND ")
            ' tBuch has no MART: the type's systematics are listed instead, valid in the view and in SQL.
            Dim sSysArt As String = "''"
            For Each r As DataRow In dsDB.Tables("tSys").Select("MART Like '%" + FilterWert(sWort) + "%'")
                sSysArt &= ",'" & r("SYS").ToString.Replace("'", "''") & "'"
            Next
            sbF.Append("(SYS IN (" & sSysArt & "))")
            bHatF = True
        End If
        ' With no criteria the result is "", which shows all titles.
        If bHatF Then sFil = sbF.ToString
        MedienFilter = sFil
    End Function

    ''' <summary>
    ''' Suchtext als Zeichenkette im Filter: Hochkomma wird verdoppelt
    ''' </summary>
    Friend Shared Function FilterWert(ByVal sText As String) As String
        ' Example: O'Brien becomes O''Brien, so the quote does not end the string literal in the
        ' filter. Wildcards and the opening bracket are enclosed in brackets so they match literally.
        Dim sbW As New StringBuilder
        For Each c As Char In sText
            Select Case c
                Case "'"c
                    sbW.Append("''")
                Case "["c, "*"c, "%"c, "_"c
                    sbW.Append("[").Append(c).Append("]")
                Case Else
                    sbW.Append(c)
            End Select
        Next
        Return sbW.ToString
    End Function

    ''' <summary>
    ''' Returns "" when marked titles exist, otherwise the message to show. In both cases vMed is
    ''' left filtered to BMARK=True, and the caller must restore it.
    ''' </summary>
    Private Function MarkierungPruefen1() As String
        Dim MP1 As String
        Dim nRowA As Integer

        MarkierungPruefen1 = ""
        ' Alle markierten Medien löschen oder demarkieren
        If vMed.Count < 1 Then
            MP1 = "Es wurden keine Medien angezeigt" & vbNewLine &
                   "daher werden keine Medien bearbeitet!"
            MarkierungPruefen1 = MP1
            Exit Function
        End If
        MarkierungUebernehmen(grdMed)  ' Setzen aller tMed.rows BMARK

        ' Den aktuellen Index merken
        If grdMed.SelectedRows.Count > 0 Then nRowA = grdMed.SelectedRows(0).Index

        vMed.RowFilter = "BMARK=True"            'ab jetzt sind nur mehr markierte Medien aktiv
        If vMed.Count < 1 Then
            MP1 = "Es wurden keine Medien markiert" & vbNewLine &
                   "daher werden keine Medien bearbeitet!"
            MarkierungPruefen1 = MP1
            IndexSetzen(grdMed, nRowA, vMed)   ' siehe mdlFarbe
            Me.Cursor = Cursors.Default
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Returns "" when no marked title is loaned, belongs to a supplementary library or is
    ''' reserved. Otherwise returns the message for the first failing check. vMed is left filtered
    ''' to that check's condition.
    ''' </summary>
    Private Function MarkierungPruefen2() As String
        Dim MP2 As String
        Dim nMA As Integer
        Dim nRowA As Integer
        Dim nZahl As Integer

        MarkierungPruefen2 = ""
        ' Filter auf jene markierten Medien die noch nicht entliehen sind, die nicht der anderen Bibliothek gehören

        ' Die markierten, aber noch entlehnten Medien löschen wir nicht
        If grdMed.SelectedRows.Count > 0 Then nRowA = grdMed.SelectedRows(0).Index
        vMed.RowFilter = "(BMARK=True) AND (LNR>0)"
        nMA = vMed.Count
        If nMA > 0 Then
            MP2 = "Von den markierten Medien" & vbNewLine &
                  "sind " & nMA.ToString + " noch entliehen, daher wird die Bearbeitung abgebrochen!"
            MarkierungPruefen2 = MP2
            IndexSetzen(grdMed, nRowA, vMed)    ' siehe mdlFarbe
            Me.Cursor = Cursors.Default
            Exit Function
        End If

        ' Die markierten, für die Ergänzungsbibliothek bestimmten Medien löschen wir nicht
        vMed.RowFilter = "(BMARK=True) AND (Not((WABU='') OR (WABU Is NULL)))"
        nMA = vMed.Count
        If nMA > 0 Then
            MP2 = "Von den markierten Medien" & vbNewLine &
                  "gehören " & nMA.ToString + " zu einer Ergänzungsbibliothek, " & vbNewLine &
                  "daher wird die Bearbeitung abgebrochen!"
            MarkierungPruefen2 = MP2
            IndexSetzen(grdMed, nRowA, vMed)    ' siehe mdlFarbe
            Me.Cursor = Cursors.Default
            Exit Function
        End If

        ' Die markierten, reservierten Medien löschen wir auch nicht
        nZahl = ReservierteMarkierteMedien()
        If nZahl > 0 Then
            MP2 = "Von den markierten Medien" & vbNewLine &
                  "sind noch " & nZahl.ToString + " reserviert, " & vbNewLine &
                  "daher wird die Bearbeitung abgebrochen!"
            MarkierungPruefen2 = MP2
            IndexSetzen(grdMed, nRowA, vMed)    ' siehe mdlFarbe
            Me.Cursor = Cursors.Default
            Exit Function
        End If

    End Function

    Private bMarkDbOk As Boolean

    ''' <summary>
    ''' Übernimmt die Markierungen der View-Zeilen in die DB
    ''' Wir müssen bei der Verwendung der Dataview vMed aufpassen, denn diese
    ''' kann die Grid-Anzeige ändern wenn Zeilen nicht mehr passen.
    ''' </summary>
    Private Sub MarkierungenMedInDatenbank()
        Dim nC As Integer
        Dim sBu As String
        Dim sMeld As String
        Dim SQL As String     ' SQL Befehl

        Me.Cursor = Cursors.WaitCursor
        bMarkDbOk = True

        ' Markierungen aller Medien aufheben
        SQL = "UPDATE tBuch SET BMARK=False;"
        Try

            Using idC = New OleDb.OleDbCommand(SQL, cnDB)
                idC.ExecuteNonQuery()
            End Using

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            sMeld = "Fehler in MarkierungenMedInDatenbank()"
            MsgBox(ex.Message, vbCritical, sMeld)
            bMarkDbOk = False
            Exit Sub
        End Try

        ' Die markierten Medien markieren (im Filter von vMed.)
        vMed.RowFilter = "BMARK=True"            'ab jetzt sind nur mehr markierte Medien aktiv
        ' A failing update is reported and the loop continues with the next title, so the database
        ' marks can end up incomplete.
        For nC = 0 To vMed.Count - 1
            sBu = vMed.Item(nC).Item("BUCHNR").ToString
            SQL = "UPDATE tBuch SET BMARK=True WHERE BUCHNR =" + sBu + ";"
            Try
                Using idC = New OleDb.OleDbCommand(SQL, cnDB)
                    idC.ExecuteNonQuery()
                End Using

            Catch ex As Exception
                Me.Cursor = Cursors.Default
                sMeld = "Fehler in MarkierungenMedInDatenbank(" + sBu + ")"
                MsgBox(ex.Message, vbCritical, sMeld)
            End Try

        Next
        Me.Cursor = Cursors.Default
    End Sub

    Private Function ReservierteMarkierteMedien() As Integer
        Dim AnzRes As Integer
        Dim SQL As String             ' SQL Befehl
        ' Wert vorbelegen
        AnzRes = 0
        ReservierteMarkierteMedien = AnzRes
        ' tBuch-tRes sind durch BUCHNR verknüpft
        SQL = "SELECT Count(tBuch.BUCHNR) AS AnzBU FROM tBuch INNER JOIN tRes ON tBuch.BUCHNR = tRes.BUCHNR WHERE tBuch.BMARK=True;"
        Try
            Using idC = New OleDb.OleDbCommand(SQL, cnDB)
                AnzRes = CInt(idC.ExecuteScalar)
            End Using
            ReservierteMarkierteMedien = AnzRes
        Catch ex As Exception
            ' On error the result stays 0, so this check then blocks nothing.
            MsgBox(ex.Message, vbCritical, "ReservierteMarkierteMedien()")
        End Try
    End Function

    Private Sub txtVonNrM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVonNrM.KeyDown
        Dim nVM As Integer

        'Suche nach einem Mediums beim Scannen eines Barcodes im Einzelmodus
        txtVonNrM.BackColor = cROSA

        ' A scanner ends a code with Enter. The text is replaced by the parsed number only when it
        ' is above 0, and focus moves to Bis in either case.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            ' Ein [Return] kommt von einem Leser, wenn der Code beendet ist.

            ' Gültigkeit des Textes überprüfen, muss eine Zahl sein
            nVM = BarCode(txtVonNrM, EAN13)
            If nVM > 0 Then
                txtVonNrM.Text = nVM.ToString
                ' Den Rest machen die anderen Suchfelder
                txtBisNrM.Select()
            End If
            txtBisNrM.Select()
        End If
    End Sub

    Private Sub txtBisNrM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBisNrM.KeyDown
        '
        '   Start der Suche nach einem Medium
        txtBisNrM.BackColor = cROSA

        If e.KeyCode = Windows.Forms.Keys.Enter Then
            cmdSuchM_Click(hO, e)
        End If
    End Sub

    Private Sub txtTitelM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTitelM.KeyDown
        '
        '   Die Suche nach einem Medium nach Titel startet mit der Eingabe des Titels
        txtTitelM.BackColor = cROSA

        If e.KeyCode = Windows.Forms.Keys.Enter Then
            cmdSuchM_Click(hO, e)
        End If
    End Sub

    Private Sub txtAutorM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAutorM.KeyDown
        '
        '   Die Suche nach einem Medium nach Autor startet mit der Eingabe des Autors
        txtAutorM.BackColor = cROSA

        If e.KeyCode = Windows.Forms.Keys.Enter Then
            cmdSuchM_Click(hO, e)
        End If
    End Sub

    Private Sub txtSysM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSysM.KeyDown
        '
        '   Die Suche nach einem Medium nach Sytematik startet mit der Eingabe der Systematik
        txtSysM.BackColor = cROSA

        If e.KeyCode = Windows.Forms.Keys.Enter Then
            cmdSuchM_Click(hO, e)
        End If
    End Sub

    Private Sub txtPlatzM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPlatzM.KeyDown
        '
        '   Die Suche nach Platz startet mit der Eingabe des Platzes
        txtPlatzM.BackColor = cROSA

        If e.KeyCode = Windows.Forms.Keys.Enter Then
            cmdSuchM_Click(hO, e)
        End If
    End Sub

    Private Sub txtWabuM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtWabuM.KeyDown
        '
        '   Die Suche nach Ergänzungsbibliothek startet mit der Eingabe des Wabus
        txtWabuM.BackColor = cROSA

        If e.KeyCode = Windows.Forms.Keys.Enter Then
            cmdSuchM_Click(hO, e)
        End If
    End Sub

    Private Sub txtLNrM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLNrM.KeyDown
        txtLNrM.BackColor = cROSA

        If e.KeyCode = Windows.Forms.Keys.Enter Then
            cmdSuchM_Click(hO, e)
        End If
    End Sub

    Private Sub txtArt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtArt.KeyDown
        txtArt.BackColor = cROSA

        If e.KeyCode = Windows.Forms.Keys.Enter Then
            cmdSuchM_Click(hO, e)
        End If
    End Sub

    Private Sub AlMediumAuslagern(ByVal nMedNr As Integer, ByVal vBU As DataView, ByVal sLager As String)
        '
        ' Ein Medium auslagern: Die Mediennr wird aus Buch ausgelagert und anschließend gelöscht
        '
        Dim SQL As String     ' SQL Befehl

        ' Vor dem Auslagern ist schon geprüft worden, dass es nicht als entlehnt oder reserviert ist, oder ein Ergänzungsmedium
        Try
            ' The copy must succeed before the delete. On failure the method exits, so the title
            ' is never removed without being copied.
            Using idA = New OleDb.OleDbCommand(AuslagernSql(nMedNr, vBU, sLager), cnDB)
                idA.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Fehler in AlMediumAuslagern(1)")
            Exit Sub
        End Try

        ' Das Medium nun aus tBuch löschen
        SQL = "DELETE FROM tBuch WHERE BUCHNR = " + nMedNr.ToString + ";"
        Try
            Using idL = New OleDb.OleDbCommand(SQL, cnDB)
                idL.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Fehler in AlMediumAuslagern(2)")
        End Try
    End Sub

End Class
