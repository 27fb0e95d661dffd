Imports System.Text
Imports System.Data.OleDb


Public Class fMbnAusgelagert
    ''' <summary>
    ''' daAL and daBU keep their SELECT commands after DatenLaden, so DatenAuffrischen can clear and
    ''' refill the tables tAL and tBU with the same queries.
    ''' </summary>
    Private daAL, daALZ, daBU As OleDbDataAdapter
    ''' <summary>
    ''' hO is passed as the sender when the search field key handlers call cmdSuch_Click directly.
    ''' </summary>
    Private hO As New Object
    ''' <summary>
    ''' vAL views tAL (the rows of tBuchWeg) and is the grid's data source; vBU views tBU (the rows
    ''' of tBuch). Both views keep their RowFilter and Sort when their table is cleared and
    ''' refilled. RetourSql and MarkierungenInDatenbank overwrite vAL.RowFilter, so callers save the
    ''' user's filter and sort first and set them again afterwards.
    ''' </summary>
    Private vAL, vBU As DataView
    ''' <summary>
    ''' bAus is True while the outgoing mode is selected. EinAusTest sets it from rbtAus, and both
    ''' the button and the Return key in txtMedium dispatch on it.
    ''' </summary>
    Private bAus As Boolean
    ''' <summary>
    ''' drDRA receives the page count, title, orientation and page drawing calls made by
    ''' cmdDruck_Click and DrPdDRA_PrintPage.
    ''' </summary>
    Private drDRA As New DR
    ''' <summary>
    ''' Holds the DataPropertyName of the column header clicked last and is handed on to
    ''' fMbnExport.Export. It stays Nothing until a header has been clicked.
    ''' </summary>
    Private sSrtAL As String           ' aktulle Sortierung
    '
    Private Sub fMbnAusgelagert_Load(sender As Object, e As EventArgs) Handles Me.Load
        '------------------------------------------------
        ' u.a. Laden der Daten
        '------------------------------------------------
        CenterToScreen()
        Text = " Auslagerung und Rückführung von Medien "
        ' Sonderbehandlung für eingeschränkte Systeme:
        If Not flDruck Then cmdDruck.Enabled = False
        ' With automatic column generation off, grdMed shows only its predefined columns, such as
        ' the one named BNr that cmdKill_Click reads, and not one column per tBuchWeg field.
        grdMed.AutoGenerateColumns = False
        '
        EinAusTest()
        ' These are the default date and place for outgoing media. AuslagernSql writes them into
        ' AUSDAT and PLATZEXT for every book moved out, so the user only edits them when they
        ' differ.
        txtADat.Text = dHeute.ToShortDateString
        txtAPlatz.Text = "Lager"
        MedienSuchfelderLeeren()
        DatenLaden()
        ' vAL stays Nothing only when DatenLaden failed before it created the view. The form then
        ' reports Cancel and never binds the grid.
        If vAL Is Nothing Then
            Me.DialogResult = DialogResult.Cancel
            Exit Sub
        End If
        '
        grdMed.DataSource = vAL
        ' lblAnz counts the rows visible through the current filter, and it is updated again after
        ' filtering, deleting and moving media.
        lblAnz.Text = vAL.Count.ToString
        txtMedium.Text = ""
        txtMedium.Select()
    End Sub
    '
    Private Sub cmdRet_Click(sender As System.Object, e As System.EventArgs) Handles cmdRet.Click
        '------------------------------------------------
        '  Anwendung beenden
        '------------------------------------------------
        Close()
    End Sub

    Private Sub cmdAuslagerung_Click(sender As System.Object, e As System.EventArgs) Handles cmdAuslagerung.Click
        '------------------------------------------------
        ' Click- Auslagerung oder Zurückbuchung
        ' Hier wird "nur" die Nummer ausgelesen,
        ' der weitere Ablauf wird in "MediumAuslagern"
        ' oder "MediumRetourbuchen" gesteuert
        '------------------------------------------------
        Dim nMedNr As Integer
        '
        nMedNr = BarCode(txtMedium, EAN13)
        ' The same number is moved out or brought back depending on the mode EinAusTest last read
        ' from the radio button.
        If bAus Then
            MediumAuslagern(nMedNr)
        Else
            MediumRetourbuchen(nMedNr)
        End If
    End Sub
    Private Sub txtMedium_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMedium.KeyDown
        '------------------------------------------------
        ' Textfeldinhalt: 1.Druck- Auslagerung oder
        ' Zurückbuchung
        ' Hier wird "nur" die Nummer ausgelesen,
        ' der weitere Ablauf wird in "MediumAuslagern"
        ' oder "MediumRetourbuchen" gesteuert
        '------------------------------------------------
        Dim nMedNr As Integer
        '
        txtMedium.BackColor = cROSA
        ' Every key tints the field with cROSA, but only Return submits. MediumAuslagern and
        ' MediumRetourbuchen then recolour the field with cGELB and clear its text.
        If e.KeyCode = Keys.Return Then
            nMedNr = BarCode(txtMedium, EAN13)
            If bAus Then
                MediumAuslagern(nMedNr)
            Else
                MediumRetourbuchen(nMedNr)
            End If
        End If
    End Sub
    Private Sub rbtAus_CheckedChanged(sender As Object, e As EventArgs) Handles rbtAus.CheckedChanged
        '------------------------------------------------
        ' Break zwischen Auslagerung und Rückbubuchung
        '------------------------------------------------
        EinAusTest()
        ' EinAusTest has already cleared the input, so a half-typed number is dropped on a mode
        ' change, and focus goes back for the next scan.
        txtMedium.Select()
    End Sub
    Private Sub cmdKill_Click(sender As Object, e As EventArgs) Handles cmdKill.Click
        '------------------------------------------------
        ' löscht die gerade ausgewählte ausgelagerte
        ' Zeile aus der Datenbank
        ' ACHTUNG: löschen kann Fehler auslösen,
        ' wenn das Medium etwa gerade reserviert ist
        '------------------------------------------------
        Dim sMedNr, sSql As String
        Dim nLo As Integer
        Dim vS As String
        Dim vF As String
        '
        If grdMed.SelectedRows.Count < 1 Then
            MsgBox("Es wurde kein Medium ausgewählt," & vbNewLine &
                    "deshalb kann nichts gelöscht werden!", vbExclamation,
                     "Medien löschen")
            Exit Sub
        End If
        ' Filter and sort are saved before the delete and set again after the reload and
        ' IndexSetzen, so the list looks the same afterwards minus the deleted row.
        vF = vAL.RowFilter
        vS = vAL.Sort
        ' Only the first selected row is deleted. Its BNr cell supplies the book number, which is
        ' placed unquoted into the DELETE, so that cell has to hold a number.
        nLo = grdMed.SelectedRows(0).Index
        sMedNr = grdMed.SelectedRows(0).Cells("BNr").Value.ToString
        sSql = "DELETE FROM tBuchWeg WHERE BUCHNR = " &
               sMedNr & ";"
        '
        Try
            Using cmd As New OleDbCommand(sSql, cnDB)
                cmd.ExecuteNonQuery()
            End Using
            '
            DatenAuffrischen()
            IndexSetzen(grdMed, nLo, vAL)
            vAL.RowFilter = vF
            vAL.Sort = vS
            lblAnz.Text = vAL.Count.ToString
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical,
                   "Fehler in cmdKill_Click()")
        End Try
    End Sub
    Private Sub cmdKillM_Click(sender As Object, e As EventArgs) Handles cmdKillM.Click
        '------------------------------------------------
        ' löscht alle ausgewählten
        ' (mit X markierten) ausgelagerten Medien
        ' aus der Datenbank
        ' ACHTUNG: löschen kann Fehler auslösen,
        ' wenn Medien etwa gerade reserviert sind
        '------------------------------------------------
        Dim sSql, vS, vF As String
        Dim nC, nLo As Integer
        '
        If vAL.Count < 1 Then
            MsgBox("Es wurden keine Medien angezeigt" & vbNewLine &
                    "daher werden keine Medien gelöscht!",
                     MsgBoxStyle.Exclamation, "Markierte Medien Löschen")
            Exit Sub
        End If
        '
        vF = vAL.RowFilter
        vS = vAL.Sort
        ' The wait cursor is reset on each exit path below. The abort after
        ' MarkierungenInDatenbank relies on that method having reset the cursor in its own catch.
        Cursor = Cursors.WaitCursor
        ' Marken müssen in die Datenbank übertragen werden
        ' weil sie sonst beim Löschen verloren gehen
        MarkierungUebernehmen(grdMed)
        ' nLo stays 0 when no row is selected, so the later IndexSetzen calls then receive the
        ' first position.
        If grdMed.SelectedRows.Count > 0 Then nLo = grdMed.SelectedRows(0).Index
        ' From here on vAL shows only marked rows. nC serves both for the empty check and for the
        ' confirmation text, e.g. 4 marked rows give "Sollen die 4 markierten ...".
        vAL.RowFilter = "BMARK=True"
        nC = vAL.Count
        If nC < 1 Then
            MsgBox("Es wurden keine Medien markiert" & vbNewLine &
                    "daher werden keine Medien gelöscht!",
                     MsgBoxStyle.Exclamation, "Markierte Medien Löschen")
            vAL.RowFilter = vF
            vAL.Sort = vS
            IndexSetzen(grdMed, nLo, vAL)
            Cursor = Cursors.Default
            Exit Sub
        End If
        ' Answering No restores the saved filter and sort and leaves tBuchWeg unchanged.
        If MsgBox("Sollen die " & nC.ToString &
               " markierten" & vbNewLine &
                "Medien tatsächlich für immer gelöst werden?",
                MsgBoxStyle.YesNo + MsgBoxStyle.Question,
                "Markierte Medien Löschen") = MsgBoxResult.No Then
            vAL.RowFilter = vF
            vAL.Sort = vS
            IndexSetzen(grdMed, nLo, vAL)
            Cursor = Cursors.Default
            Exit Sub
        End If
        '
        MarkierungenInDatenbank()
        ' bMarkDbOk is False only when MarkierungenInDatenbank could not reset BMARK in tBuchWeg,
        ' and then nothing is deleted. Errors while writing single rows leave it True, and the
        ' delete still runs.
        If Not bMarkDbOk Then
            vAL.RowFilter = vF
            vAL.Sort = vS
            IndexSetzen(grdMed, nLo, vAL)
            Exit Sub
        End If

        ' tAL is reloaded before and after the delete so the local table matches tBuchWeg. The
        ' DELETE removes every tBuchWeg row with BMARK True, including marked rows that the user's
        ' search filter hides.
        DatenAuffrischen()

        sSql = "DELETE FROM tBuchWeg WHERE BMARK=True;"
        Try
            Using cmd As New OleDbCommand(sSql, cnDB)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical,
                       "Fehler in cmdKillListM_Click()")
        End Try
        '
        DatenAuffrischen()
        ' The user's filter and sort replace the BMARK=True filter that MarkierungenInDatenbank
        ' left on vAL.
        vAL.RowFilter = vF
        vAL.Sort = vS
        IndexSetzen(grdMed, nLo, vAL)
        lblAnz.Text = vAL.Count.ToString
        Cursor = Cursors.Default
    End Sub
    '
    Private Sub cmdAlleMark_Click(sender As Object, e As EventArgs) Handles cmdAlleMark.Click
        '------------------------------------------------
        ' alle angezeigten markieren
        '------------------------------------------------
        Dim sSql, vF As String
        '
        If vAL.Count > 15 Then
            ' Confirmation is asked only when more than 15 rows are shown; 15 or fewer rows are
            ' marked without asking.
            If MsgBox("Sind Sie sicher, dass Sie alle angezeigten" &
                      " Medien markieren wollen ?",
                      MsgBoxStyle.Critical + MsgBoxStyle.YesNo +
                      MsgBoxStyle.Question, "Alle Medien markieren") = MsgBoxResult.No Then
                Exit Sub
            End If
        End If
        ' The current view filter is reused as the SQL WHERE clause, so the rows the grid shows
        ' are marked in tBuchWeg. This holds only while the filter text is valid both as a
        ' DataView expression and as SQL for the database. An empty filter marks the whole table.
        vF = vAL.RowFilter
        If vF = "" Then
            sSql = "UPDATE tBuchWeg SET BMARK=True;"
        Else
            sSql = "UPDATE tBuchWeg SET BMARK=True WHERE " & vF & ";"
        End If
        ' The reload after the UPDATE brings the new BMARK values into tAL, so the grid's mark
        ' column shows them without being rebound.
        Try
            Using cmd As New OleDbCommand(sSql, cnDB)
                cmd.ExecuteNonQuery()
            End Using
            ' Suchergebnis ins Grid übertragen
            DatenAuffrischen()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Markieren")
        End Try
    End Sub
    Private Sub cmdDemark_Click(sender As Object, e As EventArgs) Handles cmdDemark.Click
        '------------------------------------------------
        ' alle angezeigten von der Markierung entfernen
        '------------------------------------------------
        Dim sSql, vF As String
        '
        vF = vAL.RowFilter
        ' The same filter-as-WHERE rule as in cmdAlleMark_Click applies. Without a filter, every
        ' tBuchWeg row is unmarked, and no confirmation is asked at any size.
        If vF = "" Then
            sSql = "UPDATE tBuchWeg SET BMARK=False;"
        Else
            sSql = "UPDATE tBuchWeg SET BMARK=False WHERE " & vF & ";"
        End If
        Try
            Using cmd As New OleDbCommand(sSql, cnDB)
                cmd.ExecuteNonQuery()
            End Using
            ' Suchergebnis ins Grid übertragen
            DatenAuffrischen()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Demarkieren")
        End Try
    End Sub
    '
    Private Sub cmdDruck_Click(sender As Object, e As EventArgs) Handles cmdDruck.Click
        '------------------------------------------------
        ' Drucken der gewählten Bücher
        '------------------------------------------------
        If vAL.Count < 1 Then
            MsgBox("Es gibt keine ausgelagerten Medien!" & vbNewLine &
                    "der Druck wird abgebrochen.",
                     MsgBoxStyle.Information, "Die Liste ist leer")
            Exit Sub
        End If
        ' hDrInfo holds shared print state. A non-empty sKenn means a job was started and
        ' DrPdDRA_EndPrint has not yet cleared it, so a second job is refused.
        If hDrInfo.sKenn <> "" Then
            MsgBox("Es ist noch ein Druckvorgang aktiv." & vbNewLine &
                    "Bitte warten Sie bis der Ausdruck beendet ist" &
                    " und starten Sie dann den Druck neuerlich.",
                    MsgBoxStyle.Information, "Drucker besetzt")
            Exit Sub
        End If
        '
        fMbnDruck.Text = "Ausgelagerte Medien drucken"
        ' fMbnDruck receives the view in vwX and the page count that drDRA.Seiten returns for the
        ' row count and 10. An nSMax below 1 after the dialog is taken as cancel.
        hDrInfo.nLang = -1
        hDrInfo.nSMax = drDRA.Seiten(vAL.Count, 10)
        hDrInfo.vwX = vAL
        fMbnDruck.ShowDialog()
        If hDrInfo.nSMax < 1 Then
            MsgBox("Der Druck wurde Abgebrochen!",
                    MsgBoxStyle.Information, "Drucken")
            Exit Sub
        End If
        ' Druckereinstellungen
        hDrInfo.sKenn = "Lager"
        ' sKenn is set to "Lager" only after the dialog was confirmed, which blocks further print
        ' requests until EndPrint. The page title is the form caption set in the Load handler.
        drDRA.sDrTitel = Me.Text
        drDRA.bQuer = False
        ' eigentlicher Vorgang:
        drDRA.DruckerEinstellen(DrPdDRA)
        ' Print raises PrintPage once per page until HasMorePages is False, and then raises
        ' EndPrint.
        DrPdDRA.Print()
    End Sub
    Private Sub cmdExport_Click(sender As Object, e As EventArgs) Handles cmdExport.Click
        '------------------------------------------------
        ' Export der angezeigten Bücher
        '------------------------------------------------
        fMbnExport.Export("Ausgelagert", vAL, sSrtAL)
        ' The export refills tAL with the filtered rows only: the list is loaded again in full.
        DatenAuffrischen()
    End Sub

    Private Sub cmdMark_Click(sender As Object, e As EventArgs) Handles cmdMark.Click
        '------------------------------------------------
        ' zeigt nur die bereits markierten an
        '------------------------------------------------
        MedienSuchFelderNormalfarbe()
        ' Markieren ist nur durch Filtern verfügbar
        MarkierungUebernehmen(grdMed)
        ' The grid's marks go through MarkierungUebernehmen before the view is limited to BMARK
        ' True, the same order cmdKillM_Click uses. The user's search filter is replaced here, not
        ' combined.
        vAL.RowFilter = "BMARK=True"
        lblAnz.Text = vAL.Count.ToString
    End Sub

    Private Sub cmdAlle_Click(sender As Object, e As EventArgs) Handles cmdAlle.Click
        '------------------------------------------------
        ' löscht Suchfelder, zeigt dafür alle Medien an
        '------------------------------------------------
        MedienSuchfelderLeeren()
        ' An empty RowFilter shows every row of tAL, and the current sort order is left as it is.
        vAL.RowFilter = ""
        lblAnz.Text = vAL.Count.ToString
    End Sub
    Private Sub cmdSuch_Click(sender As Object, e As EventArgs) Handles cmdSuch.Click
        '------------------------------------------------
        ' alle MEDIEN zum Suchstring suchen
        '------------------------------------------------
        Dim sFil As String
        '
        MedienSuchFelderNormalfarbe()
        sFil = "" ' falls der Code abbricht
        Try
            ' MedienFilter throws when a date field holds text CDate cannot read. The catch
            ' reports it, and vAL keeps its previous filter because the assignment is never
            ' reached. An empty result removes the filter.
            sFil = MedienFilter()
            vAL.RowFilter = sFil
            lblAnz.Text = vAL.Count.ToString
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in cmdSuch()")
        End Try
    End Sub
    '
    Private Sub grdMed_ColumnHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdMed.ColumnHeaderMouseClick
        '------------------------------------------------
        ' Zeilen nach aktueller Spalte sortieren
        '------------------------------------------------
        sSrtAL = grdMed.Columns(e.ColumnIndex).DataPropertyName
    End Sub
    '
    Private Sub EinAusTest()
        '------------------------------------------------
        ' stellt Steuerelemente aufgrund der Auswahl
        ' "Auslagerung bzw. Zurückbuchen" ein
        '------------------------------------------------
        If rbtAus.Checked = True Then
            ' In outgoing mode the date and place fields are enabled because only AuslagernSql
            ' reads them; in return mode they are greyed and locked.
            lblMeld.Text = "Auslagern"
            bAus = True
            lblMeld.BackColor = cROT
            lblZuletzt.BackColor = cGELBH
            lblZuletzt.Text = ""
            txtADat.BackColor = cGRUENH
            txtADat.Enabled = True
            txtAPlatz.BackColor = cGRUENH
            txtAPlatz.Enabled = True
            grdMed.BackgroundColor = cGELBH
        Else
            lblMeld.Text = "Zurückbuchen"
            bAus = False
            lblMeld.BackColor = cBLAU
            lblZuletzt.BackColor = cBLAUH
            lblZuletzt.Text = ""
            txtADat.BackColor = cGRAUH
            txtADat.Enabled = False
            txtAPlatz.BackColor = cGRAUH
            txtAPlatz.Enabled = False
            grdMed.BackgroundColor = cBLAUH
        End If
        ' Both modes clear the input, so a number scanned under the other mode is never submitted
        ' by accident.
        txtMedium.Text = ""
        txtMedium.Select()
    End Sub
    Private Sub DatenLaden()
        '------------------------------------------------
        ' Laden  der Daten
        '------------------------------------------------
        Dim sSql As String
        '
        Try
            ' Daten der Bücher
            sSql = "SELECT * FROM tBuch;"
            ' Tables.Add throws when dsDB already holds a table with that name. The catch then
            ' empties the existing table so Fill starts from no rows instead of adding duplicates.
            daBU = New OleDb.OleDbDataAdapter(sSql, cnDB)
            Try
                dsDB.Tables.Add("tBU")
            Catch ex As Exception
                dsDB.Tables("tBU").Clear()
            End Try
            daBU.Fill(dsDB.Tables("tBU"))
            ' Each DataView is created anew over its filled table. Binding to the grid happens in
            ' the Load handler after this method returns.
            vBU = New DataView(dsDB.Tables("tBU"))
            ' Daten der Ausgelagerten Bücher
            sSql = "SELECT * FROM tBuchWeg;"
            daAL = New OleDb.OleDbDataAdapter(sSql, cnDB)
            Try
                dsDB.Tables.Add("tAL")
            Catch ex As Exception
                dsDB.Tables("tAL").Clear()
            End Try
            daAL.Fill(dsDB.Tables("tAL"))
            vAL = New DataView(dsDB.Tables("tAL"))
            '
        Catch ex As Exception
            ' A failure here leaves the remaining adapters and views unset. If vAL was never
            ' created, the Load handler cancels the form.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Daten laden")
        End Try
    End Sub
    Private Sub MediumAuslagern(ByVal nMedNr As Integer)
        '------------------------------------------------
        ' Medium in die Auslagerungsdatenbank übertragen
        ' und aus der Bestandsdatenbank entfernen
        ' Das Auslagern wird nur durchgeführt, wenn
        ' keine  Sperren bestehen
        '------------------------------------------------
        Dim sSql As String
        Dim vF, vS As String
        '
        txtMedium.BackColor = cGELB
        ' vAL's filter and sort are saved so they can be set again after the reload at the end.
        vF = vAL.RowFilter
        vS = vAL.Sort
        ' AuslagerungOK has already shown the reason for a failed check, so the input is only
        ' cleared here.
        If Not AuslagerungOK(nMedNr) Then
            txtMedium.Text = ""
            txtMedium.Select()
            Exit Sub
        End If
        '
        '--------------------------------
        ' hier kommt die eigentliche
        ' "Auslagerungs"- Prozedur hinein
        '--------------------------------
        ' Übertragen in die Datenbank der Ausgelagerten Bücher
        Try
            ' The insert into tBuchWeg comes first and the delete from tBuch second. If the insert
            ' fails, the method ends with the book still only in tBuch.
            Using cmd As New OleDbCommand(AuslagernSql(nMedNr), cnDB)
                cmd.ExecuteNonQuery()
            End Using
            ' vBU(0) is this book only because AuslagernSql has just filtered vBU to its BUCHNR.
            ' Read before that call, it would be the first row of whatever filter vBU had.
            lblZuletzt.Text = nMedNr.ToString & ": " & vBU(0)("TITEL").ToString
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in MediumAuslagern(1)")
            Exit Sub
        End Try
        ' Löschen aus der Datenbank der Bücher
        sSql = "DELETE FROM tBuch WHERE BUCHNR = " & nMedNr.ToString & ";"
        Try
            Using cmd As New OleDbCommand(sSql, cnDB)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in MediumAuslagern(2)")
            ' Eintrag in der Datenbank der Ausgelagerten Bücher wieder entfernen
            Try
                ' If the book cannot be removed from tBuch, the row just inserted into tBuchWeg is
                ' deleted again, so the number does not end up in both tables. A failure of this
                ' undo is only reported.
                Using cmdR As New OleDbCommand("DELETE FROM tBuchWeg WHERE BUCHNR = " &
                                               nMedNr.ToString & ";", cnDB)
                    cmdR.ExecuteNonQuery()
                End Using
            Catch exR As Exception
                MsgBox(exR.Message, MsgBoxStyle.Critical, "Fehler in MediumAuslagern(3)")
            End Try
        End Try
        '
        DatenAuffrischen()
        DatenAuffrischen()
        ' The saved filter and sort are applied again after the reload of tAL and tBU. The new
        ' tBuchWeg row appears in the list when it matches that filter.
        vAL.RowFilter = vF
        vAL.Sort = vS
        lblAnz.Text = vAL.Count.ToString
        ' Textfeld für Eingabe vorbereiten
        txtMedium.Text = ""
        txtMedium.Select()
    End Sub
    Private Function AuslagernSql(ByVal nMedNr As Integer) As String
        '------------------------------------------------
        ' ermittelt die Sql- Insert- Anweisung
        ' für das Einsetzen in die Datenbank der
        ' ausgelagerten Bücher
        '------------------------------------------------
        Dim sb As New System.Text.StringBuilder
        '
        sb.Clear()
        Try
            ' zur Sicherheit gleich dieses eine Buch wählen
            vBU.RowFilter = "BUCHNR=" & nMedNr.ToString
            ' vBU stays filtered to this one number after the call. When the number is not in tBU,
            ' no branch runs and an empty string is returned.
            If vBU.Count > 0 Then
                ' Buchdaten hinzufügen
                sb.Append("INSERT INTO tBuchWeg (BUCHNR,SYS,PLATZ,AUTOR,AUTOR2,")
                sb.Append("AUTOR3,VERF,PERS1,PERS2,PERS3,TITEL,TITEL2,[BAND],")
                sb.Append("REIHE,UREIHE,UMFANG,ISBN,VERLAG,VERLORT,AUFL,EJAHR,")
                sb.Append("BEILAG,ZUDAT,LNR,VERLDAT,ARDAT,ENTLA,ENTLJ,WABU,")
                sb.Append("INVENT,BMARK,ANNOT,SCHLW,BBEM,PLATZEXT,AUSDAT")
                sb.Append(") VALUES(")
                ' BUCHNR, EJAHR, ENTLA, ENTLJ, INVENT and BMARK go in unquoted through ToString,
                ' text goes through SqlText and dates go through DbDatum. BMARK becomes True or
                ' False, the same literals the UPDATE statements of this form use.
                sb.Append(vBU(0)("BUCHNR").ToString & ",")
                sb.Append(SqlText(vBU(0)("SYS")) & ",")
                ' Each optional column follows one pattern: DBNull becomes the SQL keyword NULL,
                ' anything else a converted value. SYS and TITEL are written without that check.
                If vBU(0)("PLATZ") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vBU(0)("PLATZ")) & ",")
                End If
                If vBU(0)("AUTOR") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vBU(0)("AUTOR")) & ",")
                End If
                If vBU(0)("AUTOR2") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vBU(0)("AUTOR2")) & ",")
                End If
                If vBU(0)("AUTOR3") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vBU(0)("AUTOR3")) & ",")
                End If
                If vBU(0)("VERF") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vBU(0)("VERF")) & ",")
                End If
                If vBU(0)("PERS1") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vBU(0)("PERS1")) & ",")
                End If
                If vBU(0)("PERS2") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vBU(0)("PERS2")) & ",")
                End If
                If vBU(0)("PERS3") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vBU(0)("PERS3")) & ",")
                End If
                sb.Append(SqlText(vBU(0)("TITEL")) & ",")
                If vBU(0)("TITEL2") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vBU(0)("TITEL2")) & ",")
                End If
                If vBU(0)("BAND") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vBU(0)("BAND")) & ",")
                End If
                If vBU(0)("REIHE") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vBU(0)("REIHE")) & ",")
                End If
                If vBU(0)("UREIHE") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vBU(0)("UREIHE")) & ",")
                End If
                If vBU(0)("UMFANG") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vBU(0)("UMFANG")) & ",")
                End If
                If vBU(0)("ISBN") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vBU(0)("ISBN")) & ",")
                End If
                If vBU(0)("VERLAG") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vBU(0)("VERLAG")) & ",")
                End If
                If vBU(0)("VERLORT") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vBU(0)("VERLORT")) & ",")
                End If
                If vBU(0)("AUFL") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vBU(0)("AUFL")) & ",")
                End If
                If vBU(0)("EJAHR") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(vBU(0)("EJAHR").ToString & ",")
                End If
                If vBU(0)("BEILAG") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vBU(0)("BEILAG")) & ",")
                End If
                If vBU(0)("ZUDAT") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    ' Date fields are turned into text with ToString first, so their stored form
                    ' has to be something DbDatum accepts.
                    sb.Append(DbDatum(vBU(0)("ZUDAT").ToString) & ",")
                End If
                ' This value belongs to the LNR column, which always receives NULL in tBuchWeg,
                ' whatever the book had in tBuch.
                sb.Append("NULL,")
                If vBU(0)("VERLDAT") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(DbDatum(vBU(0)("VERLDAT").ToString) & ",")
                End If
                If vBU(0)("ARDAT") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(DbDatum(vBU(0)("ARDAT").ToString) & ",")
                End If
                sb.Append(vBU(0)("ENTLA").ToString & ",")
                sb.Append(vBU(0)("ENTLJ").ToString & ",")
                If vBU(0)("WABU") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vBU(0)("WABU")) & ",")
                End If
                sb.Append(vBU(0)("INVENT").ToString & ",")
                sb.Append(vBU(0)("BMARK").ToString & ",")
                If vBU(0)("ANNOT") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vBU(0)("ANNOT")) & ",")
                End If
                If vBU(0)("SCHLW") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vBU(0)("SCHLW")) & ",")
                End If
                If vBU(0)("BBEM") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vBU(0)("BBEM")) & ",")
                End If
                ' PLATZEXT is quoted with single quotes, so single quotes in txtAPlatz are
                ' doubled, unlike the double quotes of SqlText. AUSDAT comes from txtADat, which
                ' the Load handler preset to dHeute.
                sb.Append("'" & txtAPlatz.Text.ToString.Replace("'", "''") & "',")
                sb.Append(DbDatum(txtADat.Text.ToString) & ");")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in AuslagenSql()")
        End Try
        Return sb.ToString
    End Function
    Private Sub MediumRetourbuchen(ByVal nMedNr As Integer)
        '------------------------------------------------
        ' überträgt ein Medium aus der Ausgelagerten
        ' Datenbank in die Bestandsdatenbank
        ' Rückbuchungsdatum wird auf Heute gesetzt
        '------------------------------------------------
        Dim sSql, vS, vF As String
        '
        vF = vAL.RowFilter
        ' Saving the filter matters here because RetourSql replaces vAL.RowFilter with the single
        ' book number. The saved values are put back after the reload.
        vS = vAL.Sort
        txtMedium.BackColor = cGELB
        If Not RetourbuchenOK(nMedNr) Then
            txtMedium.Text = ""
            txtMedium.Select()
            Exit Sub
        End If
        '--------------------------------
        ' hier kommt die eigentliche
        ' "Rückübertragungs"- Prozedur hinein
        '--------------------------------
        ' Übertragen in die Datenbank der Bücher
        Try
            ' RetourSql must run before the TITEL lookup below, because vAL(0) is this book only
            ' under the filter RetourSql sets.
            Using cmd As New OleDbCommand(RetourSql(nMedNr), cnDB)
                cmd.ExecuteNonQuery()
            End Using
            lblZuletzt.Text = nMedNr.ToString & ": " & vAL(0)("TITEL").ToString
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in MediumRetourbuchen(1)")
            Exit Sub
        End Try
        ' Löschen aus Datenbank der ausgelagerten Bücher
        sSql = "DELETE FROM tBuchWeg WHERE BUCHNR = " & nMedNr.ToString & ";"
        ' The tBuchWeg row is deleted only after the insert into tBuch succeeded. An error here is
        ' reported, and the method still goes on to the reload.
        Try
            Using cmd As New OleDbCommand(sSql, cnDB)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in MediumRetourbuchen(2)")
        End Try
        '
        DatenAuffrischen()
        vAL.RowFilter = vF
        vAL.Sort = vS
        lblAnz.Text = vAL.Count.ToString
        ' Textfeld für Eingabe vorbereiten
        txtMedium.Text = ""
        txtMedium.Select()
    End Sub
    ''' <summary>
    ''' Wraps the value in double quotes and doubles any double quote inside it, e.g. the text Ab"c
    ''' becomes "Ab""c". Callers test for DBNull first, since DBNull.ToString would give an empty
    ''' quoted string instead of NULL.
    ''' </summary>
    Private Function SqlText(ByVal oWert As Object) As String
        '------------------------------------------------
        ' Textwert als Sql- Zeichenkette in Anführungszeichen
        '------------------------------------------------
        Return """" & oWert.ToString.Replace("""", """""") & """"
    End Function
    Private Function RetourSql(ByVal nMedNr As Integer) As String
        '------------------------------------------------
        ' ermittelt die Sql- Insert- Anweisung
        ' für das Einsetzen in die Datenbank der
        ' Bücher
        '------------------------------------------------
        Dim sb As New System.Text.StringBuilder
        '
        sb.Clear()
        Try
            ' zur Sicherheit gleich dieses eine Buch wählen
            vAL.RowFilter = "BUCHNR=" & nMedNr.ToString
            ' An empty string is returned when tAL has no row with this number. vAL stays filtered
            ' to that number until the caller restores its filter.
            If vAL.Count > 0 Then
                ' Buchdaten hinzufügen
                sb.Append("INSERT INTO tBuch (BUCHNR,SYS,PLATZ,AUTOR,AUTOR2,")
                sb.Append("AUTOR3,VERF,PERS1,PERS2,PERS3,TITEL,TITEL2,[BAND],")
                sb.Append("REIHE,UREIHE,UMFANG,ISBN,VERLAG,VERLORT,AUFL,EJAHR,")
                sb.Append("BEILAG,ZUDAT,VERLDAT,ARDAT,ENTLA,ENTLJ,WABU,")
                sb.Append("INVENT,BMARK,ANNOT,SCHLW,BBEM,ARSALDO ")
                sb.Append(") VALUES(")
                sb.Append(vAL(0)("BUCHNR").ToString & ",")
                sb.Append(SqlText(vAL(0)("SYS")) & ",")
                If vAL(0)("PLATZ") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vAL(0)("PLATZ")) & ",")
                End If
                If vAL(0)("AUTOR") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vAL(0)("AUTOR")) & ",")
                End If
                If vAL(0)("AUTOR2") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vAL(0)("AUTOR2")) & ",")
                End If
                If vAL(0)("AUTOR3") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vAL(0)("AUTOR3")) & ",")
                End If
                If vAL(0)("VERF") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vAL(0)("VERF")) & ",")
                End If
                If vAL(0)("PERS1") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vAL(0)("PERS1")) & ",")
                End If
                If vAL(0)("PERS2") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vAL(0)("PERS2")) & ",")
                End If
                If vAL(0)("PERS3") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vAL(0)("PERS3")) & ",")
                End If
                sb.Append(SqlText(vAL(0)("TITEL")) & ",")
                If vAL(0)("TITEL2") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vAL(0)("TITEL2")) & ",")
                End If
                If vAL(0)("BAND") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vAL(0)("BAND")) & ",")
                End If
                If vAL(0)("REIHE") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vAL(0)("REIHE")) & ",")
                End If
                If vAL(0)("UREIHE") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vAL(0)("UREIHE")) & ",")
                End If
                If vAL(0)("UMFANG") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vAL(0)("UMFANG")) & ",")
                End If
                If vAL(0)("ISBN") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vAL(0)("ISBN")) & ",")
                End If
                If vAL(0)("VERLAG") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vAL(0)("VERLAG")) & ",")
                End If
                If vAL(0)("VERLORT") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vAL(0)("VERLORT")) & ",")
                End If
                If vAL(0)("AUFL") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vAL(0)("AUFL")) & ",")
                End If
                If vAL(0)("EJAHR") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(vAL(0)("EJAHR").ToString & ",")
                End If
                If vAL(0)("BEILAG") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vAL(0)("BEILAG")) & ",")
                End If
                If vAL(0)("ZUDAT") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(DbDatum(vAL(0)("ZUDAT").ToString) & ",")
                End If
                If vAL(0)("VERLDAT") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(DbDatum(vAL(0)("VERLDAT").ToString) & ",")
                End If
                If vAL(0)("ARDAT") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(DbDatum(vAL(0)("ARDAT").ToString) & ",")
                End If
                sb.Append(vAL(0)("ENTLA").ToString & ",")
                sb.Append(vAL(0)("ENTLJ").ToString & ",")
                If vAL(0)("WABU") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vAL(0)("WABU")) & ",")
                End If
                sb.Append(vAL(0)("INVENT").ToString & ",")
                sb.Append(vAL(0)("BMARK").ToString & ",")
                If vAL(0)("ANNOT") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vAL(0)("ANNOT")) & ",")
                End If
                If vAL(0)("SCHLW") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vAL(0)("SCHLW")) & ",")
                End If
                If vAL(0)("BBEM") Is DBNull.Value Then
                    sb.Append("NULL,")
                Else
                    sb.Append(SqlText(vAL(0)("BBEM")) & ",")
                End If
                ' The closing 0 is the value of ARSALDO, the last name in the column list.
                sb.Append("0);")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in RetourSql()")
        End Try
        Return sb.ToString
    End Function
    Private Function AuslagerungOK(ByVal nMedNr As Integer) As Boolean
        '------------------------------------------------
        ' Test von Bedingungen:
        '    Der Buchnummer muß im Bestand der Bücher
        'sein, darf weder entliehen noch reserviert
        ' und noch nicht ausgelagert sein,
        ' sonst wird mit Meldung abgebrochen
        '------------------------------------------------
        Dim bOk As Boolean = True
        '
        If Not MediumImBestand(nMedNr) Then
            MsgBox("Das Medium " & nMedNr.ToString &
                    " ist nicht im Bestand der Bibliothek!" & vbNewLine &
                    "Es kann daher nicht ausgelagert werden.",
                    MsgBoxStyle.Exclamation, "Medium auslagern")
            bOk = False
        ElseIf MediumEntliehen(nMedNr) Then
            MsgBox("Das Medium " & nMedNr.ToString &
                    " ist zur Zeit entliehen!" & vbNewLine &
                    "Es kann daher nicht ausgelagert werden.",
                    MsgBoxStyle.Exclamation, "Medium auslagern")
            bOk = False
        ElseIf MediumReserviert(nMedNr) Then
            MsgBox("Das Medium " & nMedNr.ToString &
                    " ist noch reserviert!" & vbNewLine &
                    "Es kann daher nicht ausgelagert werden.",
                    MsgBoxStyle.Exclamation, "Medium auslagern")
            bOk = False
        ElseIf MediumAusgebucht(nMedNr) Then
            MsgBox("Das Medium " & nMedNr.ToString &
                    " ist bereits ausgelagert!" & vbNewLine &
                    "Es kann daher nicht nochmals ausgelagert werden.",
                    MsgBoxStyle.Exclamation, "Medium auslagern")
            bOk = False
        End If
        ' The checks stop at the first failure, so at most one message appears; a book that is
        ' both lent and reserved reports only the loan. A query error in a check counts as True,
        ' so a failing MediumImBestand lets the chain continue, while a failing MediumEntliehen
        ' blocks.
        Return bOk
    End Function
    Private Function RetourbuchenOK(ByVal nMedNr As Integer) As Boolean
        '------------------------------------------------
        ' Verfügbarkeit eines Mediums im Bestand
        ' (Rotes oder gelbes Kreuz)
        ' Bedingungen:
        ' - ist das Medium bereits im Bestand vorhanden
        '      Abbruch mit Meldung
        ' - war das Medium NIE ausgelagert
        '      Abbruch mit Meldung
        '------------------------------------------------
        Dim bOk As Boolean = True
        '
        If MediumImBestand(nMedNr) Then
            MsgBox("Das Medium " & nMedNr.ToString &
                    " ist bereits im Bestand der Bibliothek!" &
                    vbNewLine & "Es kann daher nicht zurückgebucht werden.",
                    MsgBoxStyle.Exclamation, "Medium zurückbuchen")
            bOk = False
        ElseIf Not MediumAusgebucht(nMedNr) Then
            MsgBox("Das Medium " & nMedNr.ToString &
                    " wurde niemals ausgelagert!" &
                    vbNewLine & "Es kann daher nicht zurückgebucht werden.",
                    MsgBoxStyle.Exclamation, "Medium zurückbuchen")
            bOk = False
        End If
        ' True only when the number is absent from tBuch and present in tBuchWeg. Because a
        ' failing query counts as True, an error in MediumImBestand blocks the return.
        Return bOk
    End Function
    Private Sub DatenAuffrischen()
        '------------------------------------------------
        ' fügt Datenänderungen durch Auslagerung
        ' bzw. Zurückbuchen
        ' in den DataView ein
        '------------------------------------------------
        Try
            ' tAL
            dsDB.Tables("tAL").Clear()
            ' Clear followed by Fill on the same tables keeps vAL and vBU attached with their
            ' filter and sort, so the grid updates without rebinding. This needs daAL and daBU
            ' from DatenLaden.
            daAL.Fill(dsDB.Tables("tAL"))
            ' tBU
            dsDB.Tables("tBU").Clear()
            daBU.Fill(dsDB.Tables("tBU"))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in DatenAuffrischen()")
        End Try
    End Sub
    Private Function MediumImBestand(ByVal nMedNr As Integer) As Boolean
        '------------------------------------------------
        ' Prüft Vorhandensein einer Medium- Nr.
        ' in der Tabelle der Bücher
        ' entspricht dem roten Kreuz
        '------------------------------------------------
        Dim bOK As Boolean = True
        Dim sSql As String
        '
        Try
            ' COUNT gives 0 for an unknown number, e.g. book 123 absent gives 0 and False. Exit
            ' Try leaves the block, and leaving the Using block disposes the command.
            sSql = "SELECT Count(BUCHNR) AS BAnz FROM tBuch WHERE BUCHNR=" & nMedNr.ToString & ";"
            Using cmd As New OleDbCommand(sSql, cnDB)
                If CInt(cmd.ExecuteScalar) < 1 Then
                    bOK = False
                    Exit Try
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in MediumImBestand()")
        End Try
        Return bOK
    End Function
    Private Function MediumAusgebucht(ByVal nMedNr As Integer) As Boolean
        '--------------------------------------------------
        '    Prüft, ob ein Medium in der Tabelle der
        ' ausgelagerten Medien vorhanden ist
        ' entspricht dem gelben Kreuz
        '--------------------------------------------------
        Dim bOK As Boolean = True
        Dim sSql As String
        '
        Try
            ' Counts the same way as MediumImBestand, but against tBuchWeg; a count of 1 or more
            ' means the number is already out.
            sSql = "SELECT Count(BUCHNR) AS BAnz FROM tBuchWeg WHERE BUCHNR=" & nMedNr.ToString & ";"
            Using cmd As New OleDbCommand(sSql, cnDB)
                If CInt(cmd.ExecuteScalar) < 1 Then
                    bOK = False
                    Exit Try
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical,
                    "Fehler in MediumAusgebucht()")
        End Try
        Return bOK
    End Function
    Private Function MediumEntliehen(ByVal nMedNr As Integer) As Boolean
        '--------------------------------------------------
        '    Prüft die Verfügbarkeit eines Mediums auf
        ' Grund einer Entlehnung
        ' entlehnt, wenn tBuch, LNR>0
        ' entspricht dem roten Zirkel
        '--------------------------------------------------
        Dim bOK As Boolean = True
        Dim sSql As String
        '
        Try
            ' ExecuteScalar returns the BUCHNR of the first matching row, or Nothing when no row
            ' matches, and CInt turns Nothing into 0. E.g. book 123 with LNR 5 gives 123 and True;
            ' with LNR 0 it gives 0 and False.
            sSql = "SELECT BUCHNR FROM tBuch WHERE (BUCHNR=" & nMedNr.ToString & ") AND (LNR>0);"
            Using cmd As New OleDbCommand(sSql, cnDB)
                If CInt(cmd.ExecuteScalar) < 1 Then
                    bOK = False
                    Exit Try
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical,
                    "Fehler in MediumEntliehen()")
        End Try
        Return bOK
    End Function
    Private Function MediumReserviert(ByVal nMedNr As Integer) As Boolean
        '--------------------------------------------------
        '    Prüft die Verfügbarkeit eines Mediums auf
        ' Grund einer Reservation
        ' reserviert, wenn tRes. BUCHNR=nMedNr vorhanden
        ' entspricht dem roten Zirkel
        '--------------------------------------------------
        Dim bOK As Boolean = True
        Dim sSql As String
        '
        Try
            ' Any row in tRes for this number counts as a reservation. The returned number itself
            ' is what is compared with 1.
            sSql = "SELECT BUCHNR FROM tRes WHERE BUCHNR=" & nMedNr.ToString & ";"
            Using cmd As New OleDbCommand(sSql, cnDB)
                If CInt(cmd.ExecuteScalar) < 1 Then
                    bOK = False
                    Exit Try
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical,
                  "Fehler in MediumReserviert()")
        End Try
        Return bOK
    End Function
    '
    Private Sub MedienSuchFelderNormalfarbe()
        '------------------------------------------------
        ' Suchfelder in Normalfarbe
        '------------------------------------------------
        txtVonNr.BackColor = cMED
        ' Undoes the cROSA tint that each search field's KeyDown handler applies while typing.
        txtBisNr.BackColor = cMED
        txtTitel.BackColor = cMED
        txtAutor.BackColor = cMED
        txtVonDat.BackColor = cMED
        txtBisDat.BackColor = cMED
        txtPlatz.BackColor = cMED
    End Sub
    Private Sub MedienSuchfelderLeeren()
        '------------------------------------------------
        ' Medien - Sucheinstellungen:
        ' Reset der Such- Texte, Farben
        ' Suchfeld - Count, Anzeigen. Label ...
        '------------------------------------------------
        MedienSuchFelderNormalfarbe()
        ' Only the texts and colours are reset. Callers set vAL.RowFilter themselves, as
        ' cmdAlle_Click does.
        txtVonNr.Text = ""
        txtBisNr.Text = ""
        txtTitel.Text = ""
        txtAutor.Text = ""
        txtVonDat.Text = ""
        txtBisDat.Text = ""
        txtPlatz.Text = ""
    End Sub

    Private Function MedienFilter() As String
        '------------------------------------------------
        ' Medien-  Suchfilter
        '------------------------------------------------
        Dim sb As New System.Text.StringBuilder
        Dim sVonNr, sBisNr, sT As String
        Dim nNr, nBisNr As Integer
        Dim sSql As String = ""
        ' bF records whether a clause has already been written, so each later clause is joined
        ' with AND and the first one is not.
        Dim bF As Boolean = False
        Dim Tag1, Tag2 As Date
        '
        sVonNr = Trim(txtVonNr.Text)
        sBisNr = Trim(txtBisNr.Text)
        ' The number criterion needs a From number that parses and is above 0. A range is built
        ' only if To also parses, is above 1 and is above From. E.g. From 100, To 150 gives
        ' (BUCHNR>=100) AND (BUCHNR<=150); From 100 with To 50 or an empty To gives (BUCHNR=100).
        If Integer.TryParse(sVonNr, nNr) Then
            If nNr > 0 Then
                ' gültige Zahl größer 0 vorhanden
                If Integer.TryParse(sBisNr, nBisNr) Then
                    ' auch das 2. Feld ist gültige nicht 0
                    If nBisNr > 1 And nBisNr > nNr Then
                        ' Bereich zwischen 2 Nummern:
                        sb.Append("(BUCHNR>=" & sVonNr & ") AND (BUCHNR<=" &
                                  sBisNr & ")")
                    Else
                        sb.Append("(BUCHNR=" & sVonNr & ")")
                    End If
                Else
                    sb.Append("(BUCHNR=" & sVonNr & ")")
                End If
                bF = True
            End If
        End If
        '
        sT = Trim(txtTitel.Text)
        If sT <> "" Then
            If bF Then sb.Append(" AND ")
            ' Text criteria are substring matches with Like and % on both sides. The search text
            ' passes through fMikroBibN.FilterWert before it goes between the quotes.
            sb.Append("(TITEL Like '%" & fMikroBibN.FilterWert(sT) & "%')")
            bF = True
        End If
        '
        sT = Trim(txtAutor.Text)
        If sT <> "" Then
            If bF Then sb.Append(" AND ")
            sb.Append("(AUTOR Like '%" & fMikroBibN.FilterWert(sT) & "%')")
            bF = True
        End If
        '
        sT = Trim(txtPlatz.Text)
        If sT <> "" Then
            If bF Then sb.Append(" AND ")
            sb.Append("(PLATZEXT Like '%" & fMikroBibN.FilterWert(sT) & "%')")
            bF = True
        End If
        ' beide Datum gleichzeitig und einzeln abfragen:
        '    weil der Fall häufig auftritt
        sVonNr = Trim(txtVonDat.Text)
        sBisNr = Trim(txtBisDat.Text)
        ' Date texts of 5 characters or fewer are ignored. Longer ones go through CDate, which
        ' throws on unreadable text, and that exception reaches cmdSuch_Click. The To date is used
        ' only together with a From date and only when strictly later, e.g. the same day in both
        ' gives only the AUSDAT>= clause.
        If sVonNr.Length > 5 Then
            Tag1 = CDate(sVonNr)
            If bF Then sb.Append(" AND ")
            sb.Append("(AUSDAT>=" & DbDatum(sVonNr) & ")")
            bF = True
            ' Jetzt auch 2. Kriterium abfragen
            ' nach dem ersten aufgebaut, damit wir die Bedingung
            ' gleich mit UND einfügen können
            If sBisNr.Length > 5 Then
                Tag2 = CDate(sBisNr)
                If Date.Compare(Tag2, Tag1) > 0 Then
                    If bF Then sb.Append(" AND ")
                    sb.Append("(AUSDAT<=" & DbDatum(sBisNr) & ")")
                    bF = True
                End If
            End If
        End If
        '
        If bF Then sSql = sb.ToString
        ' Without any criterion the result is an empty string, which clears the view filter. The
        ' same text also serves as a SQL WHERE clause in cmdAlleMark_Click and cmdDemark_Click, so
        ' any new clause must be valid in both.
        Return sSql
    End Function
    ''' <summary>
    ''' This is the result flag of MarkierungenInDatenbank, read by cmdKillM_Click right after the
    ''' call.
    ''' </summary>
    Private bMarkDbOk As Boolean
    Private Sub MarkierungenInDatenbank()
        '------------------------------------------------
        '   Übertragung der Markierungen von der Maske
        ' in die Medien- Datenbank vAL
        '   Zuerst werden ALLE demarkiert, dann erst
        ' die angezeigten wieder markiert
        '   Schlägt das Demarkieren fehl, ist bMarkDbOk False
        '------------------------------------------------
        Dim sSql, sNr, sT As String
        Dim nLo As Integer
        '
        bMarkDbOk = True
        ' All marks are reset first and the marked ones set again afterwards, so the database
        ' marks end up equal to the local ones. tAL is not reloaded between the two steps, so the
        ' local BMARK values survive the reset.
        sSql = "UPDATE tBuchWeg SET BMARK=False;"
        Try
            Using cmd As New OleDbCommand(sSql, cnDB)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            Cursor = Cursors.Default
            sT = "Fehler in MarkierungenMedInDatenbank()"
            MsgBox(ex.Message, MsgBoxStyle.Critical, sT)
            bMarkDbOk = False
            Exit Sub
        End Try
        ' Jetzt die markierten (durch das Anzeigen
        ' im Filter finden und eingeben
        vAL.RowFilter = "BMARK=True"
        ' vAL is left filtered to BMARK True, so callers save and restore their own filter. Each
        ' marked row gets its own UPDATE, and a failure for one number is reported while the loop
        ' continues.
        For nLo = 0 To vAL.Count - 1
            ' die Nummer
            sNr = vAL(nLo)("BUCHNR").ToString
            sSql = "UPDATE tBuchWeg SET BMARK=True WHERE BUCHNR =" & sNr & ";"
            Try
                Using cmd As New OleDbCommand(sSql, cnDB)
                    cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                Cursor = Cursors.Default
                sT = "Fehler in MarkierungenMedInDatenbank(" & sNr & ")"
                MsgBox(ex.Message, MsgBoxStyle.Critical, sT)
            End Try
        Next
        '
    End Sub
    ' SuchFelder : Sind als TextBoxText  gestaltet 
    ' BARCODE-EINGABE GIBT TAB AUS
    Private Sub txtVonNr_KeyDown(sender As Object, e As KeyEventArgs) Handles txtVonNr.KeyDown
        '
        txtVonNr.BackColor = cROSA
        ' Return converts the scanned text through BarCode, writes the number back as text and
        ' moves to the To field instead of searching.
        If e.KeyCode = Keys.Return Then
            txtVonNr.Text = BarCode(txtVonNr, EAN13).ToString
            ' springt ins Feld BisNr
            txtBisNr.Select()
        End If
    End Sub
    Private Sub txtBisNr_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBisNr.KeyDown
        '
        txtBisNr.BackColor = cROSA
        ' Return converts the To number the same way and starts the search with hO as sender.
        If e.KeyCode = Keys.Return Then
            txtBisNr.Text = BarCode(txtBisNr, EAN13).ToString
            ' springt aus dem Feld
            cmdSuch_Click(hO, e)
        End If
    End Sub
    Private Sub txtTitel_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTitel.KeyDown
        '
        txtTitel.BackColor = cROSA
        ' Return starts the search, and the key event arguments are passed on as the click event
        ' arguments.
        If e.KeyCode = Keys.Return Then
            ' springt aus dem Feld
            cmdSuch_Click(hO, e)
        End If
    End Sub
    Private Sub txtAutor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAutor.KeyDown
        '
        txtAutor.BackColor = cROSA
        If e.KeyCode = Keys.Return Then
            ' springt aus dem Feld
            cmdSuch_Click(hO, e)
        End If
    End Sub
    Private Sub txtPlatz_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPlatz.KeyDown
        '
        txtPlatz.BackColor = cROSA
        If e.KeyCode = Keys.Return Then
            ' springt aus dem Feld
            cmdSuch_Click(hO, e)
        End If
    End Sub
    Private Sub txtVonDat_KeyDown(sender As Object, e As KeyEventArgs) Handles txtVonDat.KeyDown
        '
        txtVonDat.BackColor = cROSA
        ' Return in the From date only moves to the To date, so both dates can be entered before
        ' the search runs.
        If e.KeyCode = Keys.Return Then
            ' springt ins Feld BisDatum
            txtBisDat.Select()
        End If
    End Sub
    Private Sub txtBisDat_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBisDat.KeyDown
        '
        txtBisDat.BackColor = cROSA
        If e.KeyCode = Keys.Return Then
            ' springt aus dem Feld
            cmdSuch_Click(hO, e)
        End If
    End Sub
    '
    '
    '------------------------------------------------
    ' Druckereignisproz.
    ' in einem.vb eintragen, gilt hier für alle
    '------------------------------------------------
    Private WithEvents DrPdDRA As New Drawing.Printing.PrintDocument()
    '
    '------------------------------------------------
    ' Ausdruck formuliert hier
    '------------------------------------------------
    Private Sub DrPdDRA_PrintPage(sender As Object,
                             e As Drawing.Printing.PrintPageEventArgs) Handles DrPdDRA.PrintPage
        Dim sF As String
        '
        drDRA.NeueSeite(e.Graphics)
        ' Prozedur ohne Rückgabewerte
        ' kann gleich ausgeführt werden
        ' Kopf
        drDRA.Titel(e.Graphics)
        ' Vorgabe Filter, Namen, Personen, Orte, Daten
        sF = vAL.RowFilter
        ' The filter text is printed as a subtitle whenever one is set, so the printout states
        ' which rows it covers. The rows themselves are taken from grdMed and so follow the grid's
        ' current order.
        If sF <> "" Then drDRA.UnterTitel(e.Graphics, "Filter: " & sF)
        ' Druckdaten
        drDRA.DrAusgelagert(e.Graphics, grdMed)
        '
        If hDrInfo.nS > 0 Then
            ' Whether another page follows depends only on hDrInfo.nS being above zero; within
            ' this class nS is changed only by the reset in DrPdDRA_EndPrint.
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub
    Private Sub DrPdDRA_EndPrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles DrPdDRA.EndPrint
        '------------------------------------------------
        ' Druckvorgang ist komplett abgelaufen
        '------------------------------------------------
        With hDrInfo
            ' Resetting the shared hDrInfo clears sKenn, which is what lets cmdDruck_Click start
            ' the next job, and drops the reference to vAL held in vwX.
            .nS = 0
            .nSMax = -1
            .iX = 0
            .nLang = 0
            .sKenn = ""
            .vwX = Nothing
        End With
    End Sub
End Class
