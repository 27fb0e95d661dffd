' Dialog for maintaining reader groups (table tLgr) and places with postal codes (table tPlz) in
' two grids, and for printing both lists. Load copies each table into the shared dataset dsDB
' under the names tLgr and tOrt, wraps them in sorted DataViews and binds the grids; FormClosing
' removes both tables again so the next opening can add them anew. Grid edits are written back
' through each adapter with a command builder. New entries come from the text boxes as
' parameterised INSERTs, and deletions run as DELETEs keyed on the first column; after every write
' the local table is cleared and refilled from the database. Callers go through OrtLgrAnzeigen,
' whose mode value decides in Load whether printing, frmLgr and place deletion stay enabled, while
' bMitA and flDruck can disable writing or printing further.
Imports MikroBibN_17.mMbnGlobal
Imports MikroBibN_17.mMbnFarbe

Imports System.Text

Public Class fMbnLgrOrt

    ''' <summary>
    ''' Declared WithEvents so that DrPDP_PrintPage and DrPDP_EndPrint are attached; drP configures
    ''' it before each print.
    ''' </summary>
    Private WithEvents DrPDP As New Drawing.Printing.PrintDocument

    ''' <summary>
    ''' The adapters keep the SELECT used for loading; the save and delete handlers reuse them for
    ''' Fill and Update, and FormClosing disposes them.
    ''' </summary>
    Private daLG As OleDb.OleDbDataAdapter
    Private daORT As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Sorted views the grids bind to; the empty views created here are replaced in the load
    ''' methods, and they stay attached to the same tables across every Clear and Fill.
    ''' </summary>
    Private vLG As New DataView
    Private vORT As New DataView

    ''' <summary>
    ''' Created on the first grid save only and then reused; OleDbCommandBuilder derives the UPDATE,
    ''' INSERT and DELETE commands from the adapter's SELECT.
    ''' </summary>
    Private comBldLgr As OleDb.OleDbCommandBuilder
    Private comBldOrt As OleDb.OleDbCommandBuilder

    ''' <summary>
    ''' Mode passed to OrtLgrAnzeigen; Load keeps the form fully enabled only for the value 7.
    ''' </summary>
    Private nMod As Integer

    ''' <summary>
    ''' Receives the title and bQuer in cmdDruck_Click, and the PrintPage handler makes its drawing
    ''' calls on it.
    ''' </summary>
    Private drP As New DR

    ''' <summary>
    ''' nMod must be stored before ShowDialog because Load reads it; Using Me disposes the form as
    ''' soon as the modal dialog returns.
    ''' </summary>
    Public Sub OrtLgrAnzeigen(ByVal nTab As Integer)
        Using Me
            nMod = nTab
            ShowDialog()
        End Using
    End Sub

    Private Sub fMbnLgrOrt_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CenterToParent()

        If Not flDruck Then
            cmdDruck.Enabled = False
        End If

        BerechtigungEinstellen()

        ' Grid settings must come before the DataSource assignment below; otherwise
        ' AutoGenerateColumns would still be True at binding time and columns would be generated
        ' from the table.
        DataGridEinstellen()

        LgrFelderLeeren()
        OrtsFelderLeeren()

        ' Loading adds tLgr and tOrt to dsDB; if a load fails, only a message is shown and the
        ' grid stays bound to the empty view created with the field.
        LgrDatenLaden()

        OrtsDatenLaden()

        grdLGr.DataSource = vLG
        grdPlz.DataSource = vORT

        ' Any mode other than 7 disables printing, frmLgr and place deletion, on top of whatever
        ' BerechtigungEinstellen already disabled.
        If nMod <> 7 Then
            LgrSperren()
        End If

        cmdRet.Select()
    End Sub

    ''' <summary>
    ''' Removing both tables is required because the load methods call dsDB.Tables.Add with the same
    ''' names, which throws a duplicate-name exception if an earlier opening left them in the shared
    ''' dataset.
    ''' </summary>
    Private Sub fMbnLgrOrt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        dsDB.Tables.Remove("tLgr")
        dsDB.Tables.Remove("tOrt")
        vLG.Dispose()
        daLG.Dispose()
        vORT.Dispose()
        daORT.Dispose()
    End Sub

    Private Sub cmdRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRet.Click
        ' Zurueck, aufräumen und zum Hauptformular
        Me.Close()
    End Sub

    Private Sub cmdDruck_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles cmdDruck.Click
        ' Startet den Druck der Lesergruppen und Orte
        With hDrInfo ' Vorbesetzung setzen
            .nLang = -1 ' Druck alle
            .nSMax = 2 ' MaxSeite irgendwas nur nicht <=0  ' 160225 nMax gibts nicht mehr
        End With
        ' fMbnDruck works on the shared hDrInfo; afterwards this method reads back only nSMax,
        ' which stays at 2 unless the dialog changes it.
        fMbnDruck.ShowDialog()

        With drP
            .sDrTitel = "Lesergruppen und Orte mit Postleitzahlen"
            .bQuer = False
        End With

        If hDrInfo.nSMax < 1 Then  ' Bei hDrInfo.nSMAx < 1 wurde abgebrochen
            MsgBox("Der Druck wurde Abgebrochen!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Drucken")
        Else
            ' drP is configured first so that the title and bQuer set above apply; Print then
            ' raises PrintPage and finally EndPrint, which resets hDrInfo.
            drP.DruckerEinstellen(DrPDP)
            DrPDP.Print()
        End If
    End Sub

    '######################################################################################################
    '   Normale Subs
    '######################################################################################################
    Private Sub BerechtigungEinstellen()
        ' Berechtigung einstellen
        If bMitA Then
            ' Schreibrechte entfernen
            cmdLgrSav.Enabled = False
            cmdLgrNeu.Enabled = False
            cmdLgrKill.Enabled = False
            cmdResetLgr.Enabled = False

            cmdPlzSav.Enabled = False
            cmdPlzNeu.Enabled = False
            cmdPlzKill.Enabled = False
            cmdResetPlz.Enabled = False
        End If
        If Not flDruck Then
            cmdDruck.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Both grids use designer-defined columns; only column 0, holding the key LGR or ORT, is
    ''' locked, because the delete handlers read that value for their WHERE clause.
    ''' </summary>
    Private Sub DataGridEinstellen()
        ' Darstellung der Grids einstellen
        With grdLGr
            .AutoGenerateColumns = False ' Definierte Spalten
            .ReadOnly = False ' Alles in der grid editierbar machen (Spaltenintern dann wieder)
            .Columns(0).ReadOnly = True ' LGR nicht editieren
            ' With no add or delete rows, new entries and deletions go only through the text boxes
            ' and buttons, and RowCount equals the number of data rows, which the delete handlers
            ' rely on.
            .AllowUserToAddRows = False ' Keine Leerzeile zum Hinzufügen
            .AllowUserToDeleteRows = False ' Alles "händisch" machen (auch wenn es schwer fällt)
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect ' Nur eine Zeile anwählbar 
        End With

        With grdPlz
            .AutoGenerateColumns = False ' Definierte Spalten
            .ReadOnly = False ' Alles in der grid editierbar machen (Spaltenintern dann wieder)
            .Columns(0).ReadOnly = True ' ORT nicht editieren
            .AllowUserToAddRows = False ' Keine Leerzeile zum Hinzufügen
            .AllowUserToDeleteRows = False ' Alles "händisch" machen (auch wenn es schwer fällt)
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect ' Nur eine Zeile anwählbar 
        End With
    End Sub


    '######################################################################################################
    '  Datenbereich Lesergruppe
    '######################################################################################################
    Private Sub LgrDatenLaden()
        ' Daten Laden und anzeigen
        Dim strSel As String = "SELECT LGR,LGRBEM,BEZMP,AKTMP FROM tLgr;"
        Dim tx As DataTable
        Try
            ' A new adapter is created on the shared connection cnDB and the table is added to
            ' dsDB as tLgr. Fill loads the rows without a primary key, which is why every later
            ' refresh clears the table before refilling it.
            daLG = New OleDb.OleDbDataAdapter(strSel, cnDB)
            tx = dsDB.Tables.Add("tLgr")
            daLG.Fill(tx)
            vLG = New DataView(dsDB.Tables("tLgr"))
            ' Sorting the view by LGR orders the grid, and the sort still applies after each Clear
            ' and Fill.
            vLG.Sort = "LGR"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Fehler: Leserguppendaten laden")
        End Try
    End Sub

    '######################################################################################################
    '  Datenbereich Orte
    '######################################################################################################

    Private Sub OrtsDatenLaden()
        ' Daten Laden und anzeigen
        Dim strSel As String = "SELECT ORT,PLZ,GEMEINDE FROM tPlz;"
        Dim tx As DataTable
        Try
            ' Same pattern as LgrDatenLaden: the rows of tPlz are kept in dsDB under the name
            ' tOrt, which FormClosing removes again.
            daORT = New OleDb.OleDbDataAdapter(strSel, cnDB)
            tx = dsDB.Tables.Add("tOrt")
            daORT.Fill(tx)
            vORT = New DataView(dsDB.Tables("tOrt"))
            vORT.Sort = "ORT"
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Fehler: Ortsdaten laden")
        End Try
    End Sub


    '######################################################################################################
    'Datenbereich Lesergruppe
    '######################################################################################################
    Private Sub cmdLgrNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLgrNeu.Click
        ' Neue LEsergruppe
        Dim i As Integer
        ' The INSERT runs only when every field passes; otherwise LgrEingabenOK has already listed
        ' the reasons.
        If LgrEingabenOK() Then ' Sind die Eingaben gut?
            Try
                i = grdLGr.SelectedRows.Item(0).Index
            Catch ex As Exception

            End Try
            LgrNeuSpeichern() ' Neue Lesergruppe eintragen
            ' Daten neu laden
            dsDB.Tables("tLgr").Clear()
            ' Clear before Fill is needed because the table has no primary key, so Fill would
            ' append every row a second time instead of merging; the refill happens even if the
            ' INSERT failed.
            daLG.Fill(dsDB.Tables("tLgr"))
            grdLGr.Refresh()
            LgrFelderLeeren()
        End If
    End Sub

    Private Sub cmdLgrSav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLgrSav.Click
        ' In der Lesergruppe Speichern
        Dim nErr As Integer = 0
        Dim strErr As String
        Try
            ' Stops without saving when MarkierungUebernehmen returns False. EndEdit then commits
            ' an open cell edit into the bound DataRow so that Update sees it; a missing
            ' CurrentRow throws here and lands in the Catch.
            If Not MarkierungUebernehmen(grdLGr) Then
                Exit Sub
            End If
            grdLGr.CurrentRow.DataGridView.EndEdit()
            grdLGr.EndEdit()
        Catch ex As Exception
            MsgBox("Die Änderungen können nicht übernommen werden!" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Änderung in den Lesergruppen")
            Exit Sub
        End Try

        Try

            If comBldLgr Is Nothing Then
                comBldLgr = New OleDb.OleDbCommandBuilder(daLG)
            End If

            ' With ContinueUpdateOnError, a failing row does not abort Update; its error text goes
            ' into that row's RowError and the remaining rows are still written, which the loop
            ' below collects.
            daLG.ContinueUpdateOnError = True
            daLG.Update(dsDB.Tables("tLgr"))

            ' Ermittel Fehler und ob in datagrid angezeigt ?????
            For Each zeile As DataGridViewRow In grdLGr.Rows
                ' Each grid row maps to a DataRowView; rows that failed are counted and get their
                ' RowError copied into the grid row's ErrorText.
                If Not zeile.IsNewRow Then

                    If DirectCast(zeile.DataBoundItem, DataRowView).Row.HasErrors Then
                        nErr += 1
                        zeile.ErrorText = "Fehler:" & vbCrLf & DirectCast(zeile.DataBoundItem, DataRowView).Row.RowError
                    End If
                End If
            Next

            ' Fehler im Meldefenster melden
            If nErr > 0 Then
                ' Picks the verb by count: nErr 1 gives "Beim Speichern ist 1 Fehler
                ' aufgetreten!", while nErr 3 gives "sind 3 Fehler".
                strErr = " sind "
                If nErr = 1 Then strErr = " ist "
                MsgBox("Beim Speichern" & strErr & nErr.ToString() & " Fehler aufgetreten!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Fehler beim Speichern der Lesergruppe(A)")
                grdLGr.Refresh()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Fehler beim Speichern der Lesergruppe(B)")
        Finally
            'Wird immer ausgeführt
            dsDB.Tables("tLgr").Clear()
            ' The refill runs whether Update succeeded or threw, so the grid ends up showing what
            ' the database holds, and rows whose changes were not written revert to their stored
            ' values.
            daLG.Fill(dsDB.Tables("tLgr"))
        End Try

        LgrFelderLeeren()

    End Sub

    Private Sub cmdLgrKill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLgrKill.Click
        ' Löschen der aktuellen Zeile
        Dim nAnzLgr As Integer
        Dim i As Integer
        Dim strLgr As String
        Dim lstr As String
        Try
            ' RowCount equals the number of groups because the grid has no new-row line; with 1
            ' row, or 0 when reading it fails, this handler refuses and never removes the last
            ' group.
            nAnzLgr = grdLGr.RowCount
        Catch ex As Exception
            nAnzLgr = 0
        End Try

        If nAnzLgr <= 1 Then
            MsgBox("Es muss mindestens eine Lesergruppe eingetragen sein!" & vbCrLf & "Die letzte Lesergruppe kann nicht gelöscht werden!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Lesergruppen löschen")
            Exit Sub
        End If

        ' With FullRowSelect the first selected row is the one deleted, and its Lgr cell value
        ' becomes the key.
        i = grdLGr.SelectedRows.Item(0).Index
        strLgr = grdLGr.Rows(i).Cells("Lgr").Value.ToString()
        ' OleDb binds ? placeholders by position, so the name @LGR is only a label; the DELETE
        ' removes every tLgr row with that LGR.
        lstr = "DELETE FROM tLgr WHERE LGR = ?;"
        Try
            Using comm As OleDb.OleDbCommand = New OleDb.OleDbCommand(lstr, cnDB)
                comm.Parameters.AddWithValue("@LGR", strLgr)
                comm.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Fehler beim Löschen der Lesergruppe")
        End Try


        ' Die Ursprungsdaten laden und neu anzeigen
        dsDB.Tables("tLgr").Clear()
        ' The refill runs even when the DELETE failed, so the grid shows whatever the database now
        ' holds.
        daLG.Fill(dsDB.Tables("tLgr"))
        grdLGr.Refresh()
        LgrFelderLeeren()

    End Sub

    Private Sub cmdResetLgr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResetLgr.Click
        ' Zurücksetzen der (letzten) Änderungen in GrdLgr
        Dim dt As DataTable
        dt = dsDB.Tables("tLgr")
        Try
            ' CancelEdit drops an uncommitted cell edit first; RejectChanges then reverts every
            ' row changed since the last Fill, because Fill accepts the rows it loads.
            grdLGr.CancelEdit()
            dt.RejectChanges()
            ' Fehlertexte löschen
            For Each zeile As DataGridViewRow In grdLGr.Rows
                ' Both the grid's ErrorText and the DataRow's RowError are emptied so that no
                ' earlier marking survives the reset.
                zeile.ErrorText = ""
                If Not zeile.IsNewRow Then
                    DirectCast(zeile.DataBoundItem, DataRowView).Row.RowError = ""
                End If
            Next

            grdLGr.Refresh()
        Catch ex As Exception
            MsgBox("Fehler beim Zurücksetzen der Lesergruppen:" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Fehhler beim Wiederherstellen")
        End Try
    End Sub

    ''' <summary>
    ''' Fires on selection and other row state changes and empties the new-group text boxes each
    ''' time, so typed input is lost whenever the selection moves; the places grid only resets
    ''' colours.
    ''' </summary>
    Private Sub grdLGr_RowStateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowStateChangedEventArgs) Handles grdLGr.RowStateChanged
        ' Selectiert aktuelle Zeile
        LgrFelderLeeren()
    End Sub

    ''' <summary>
    ''' Removes a marking left by grdLGr_DataError once the cell edit ends.
    ''' </summary>
    Private Sub grdLGr_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdLGr.CellEndEdit
        ' Editier-Fehlermeldung aufräumen
        Try
            grdLGr.Rows(e.RowIndex).ErrorText = ""
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub grdLGr_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grdLGr.DataError
        ' Daten falsch
        ' Für diese Zelle wurde eine Verletzung der referenziellen Integrität festgestellt  -- Eingabe fehlerhaft
        '   -- unverständliche DB-Fehler kommen hier an -- nochmal unverständlich 
        ' Eingabe in dieser Zelle ist fehlerhaft
        Try
            ' Handling DataError keeps the grid from showing its own error dialog; the row instead
            ' gets a text naming the context flags, such as Parsing or Commit, and asking for Esc
            ' to cancel the edit.
            grdLGr.Rows(e.RowIndex).ErrorText = "Eingabefehler:" & vbCrLf & e.Context.ToString & vbCrLf & "Drücken Sie <esc>."
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Only disables controls; nothing in this form enables them again while it is open.
    ''' </summary>
    Private Sub LgrSperren()
        ' Druckbutton und Datenbearbeitung sperren, wenn über die schnellschiene gekommen.
        cmdDruck.Enabled = False
        frmLgr.Enabled = False
        cmdPlzKill.Enabled = False
    End Sub

    Private Sub LgrFelderLeeren()
        ' Eingabe-Textboxen in der Lesergruppe leeren
        txtLgr.Text = ""
        txtLgrBem.Text = ""
        txtBezMp.Text = ""
        txtAktMp.Text = ""

        ' Colours are reset too, because the KeyDown handlers turn edited boxes cROSA.
        LgrFelderNormalfarbe()
    End Sub

    Private Sub LgrFelderNormalfarbe()
        ' Textboxen Neue Lesergruppe Normalfarbe
        txtLgr.BackColor = cBLAUH
        txtLgrBem.BackColor = cBLAUH
        txtBezMp.BackColor = cBLAUH
        txtAktMp.BackColor = cBLAUH
    End Sub

    Private Function LgrEingabenOK() As Boolean
        ' Eingaben überprüfen und Meldung ausgeben
        Dim sb As New StringBuilder("", 200)
        Dim dblMp As Double

        ' The function name serves as the result variable and stays True until a check fails. A
        ' vbCrLf is added before a message only when an earlier check already set it False, so an
        ' empty group plus an empty description yields two lines and then the closing line.
        LgrEingabenOK = True
        If Len(Trim(txtLgr.Text)) < 1 Then  ' Keine Lesergruppe
            sb.Append("Keine Lesergruppe definiert!")
            LgrEingabenOK = False
        End If
        If Len(Trim(txtLgrBem.Text)) < 1 Then  ' Keine Lesergruppenbeschreibung
            If Not LgrEingabenOK Then
                sb.Append(vbCrLf)
            End If
            sb.Append("Keine Lesergruppenbeschreibung definiert!")
            LgrEingabenOK = False
        End If
        ' Betrag fills dblMp. The text box is then rewritten from dblMp whether or not the check
        ' passed, so LgrNeuSpeichern reads the rewritten text.
        If Not Betrag(txtBezMp, dblMp) Then
            If Not LgrEingabenOK Then
                sb.Append(vbCrLf)
            End If
            sb.Append("Normaler Multiplikationsfaktor ist ungültig!")
            LgrEingabenOK = False
        End If
        txtBezMp.Text = DezimalPunkt(CStr(dblMp))

        ' dblMp is reused for the second factor, and txtAktMp is rewritten the same way.
        If Not Betrag(txtAktMp, dblMp) Then
            If Not LgrEingabenOK Then
                sb.Append(vbCrLf)
            End If
            sb.Append("Multiplikationsfaktor für Aktionen ist ungültig!")
            LgrEingabenOK = False
        End If
        txtAktMp.Text = DezimalPunkt(CStr(dblMp))

        ' One message box lists every failure, followed by a closing line.
        If Not LgrEingabenOK Then
            sb.Append(vbCrLf)
            sb.Append("Die Lesergruppe wird nicht gespeichert")
            MsgBox(sb.ToString(), MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Lesergruppe unvollständig")
        End If

    End Function

    Private Sub LgrNeuSpeichern()
        ' Schreibt Eingabefelder in eine Neue Lesergruppe
        ' z.B. als Insert in die Datenbank
        Dim lstr As String

        ' Group name and description are trimmed; the factor texts are taken as LgrEingabenOK left
        ' them.
        Dim strLgr As String = Trim(txtLgr.Text)
        Dim strLgrBem As String = Trim(txtLgrBem.Text)
        Dim strBezMp As String = (txtBezMp.Text)
        Dim strAktMp As String = (txtAktMp.Text)

        ' The parameters follow the column order because OleDb matches ? by position. The factors
        ' go through Val, which reads only a period as decimal separator and stops at the first
        ' other character: Val("1.5") is 1.5, but Val("1,5") is 1.
        lstr = "INSERT INTO tLgr (LGR,LGRBEM,BEZMP,AKTMP) VALUES(?,?,?,?);"
        Try
            Using comm As OleDb.OleDbCommand = New OleDb.OleDbCommand(lstr, cnDB)
                comm.Parameters.AddWithValue("@LGR", strLgr)
                comm.Parameters.AddWithValue("@LGRBEM", strLgrBem)
                comm.Parameters.AddWithValue("@BEZMP", Val(strBezMp))
                comm.Parameters.AddWithValue("@AKTMP", Val(strAktMp))
                comm.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            ' A failed INSERT is only reported; cmdLgrNeu_Click refreshes the grid regardless.
            MsgBox(ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Fehler beim Speichern der Lesergruppe")
        End Try

    End Sub

    Private Sub LgrSpeichern()
        ' Schreibt geänderte Eingabefelder in die Lesergruppe
        ' z.B. als Update in die Datenbank
        Dim lstr As String

        Dim strLgr As String = Trim(txtLgr.Text)
        Dim strLgrBem As String = Trim(txtLgrBem.Text)
        Dim strBezMp As String = (txtBezMp.Text)
        Dim strAktMp As String = (txtAktMp.Text)

        ' UPDATE keyed on LGR; the parameters are added in the order of the ? marks, so LGR, which
        ' fills the WHERE clause, comes last.
        lstr = "UPDATE tLgr SET LGRBEM=?,BEZMP=?,AKTMP=? WHERE LGR = ?;"
        Try
            Using comm As OleDb.OleDbCommand = New OleDb.OleDbCommand(lstr, cnDB)
                comm.Parameters.AddWithValue("@LGRBEM", strLgrBem)
                comm.Parameters.AddWithValue("@BEZMP", Val(strBezMp))
                comm.Parameters.AddWithValue("@AKTMP", Val(strAktMp))
                comm.Parameters.AddWithValue("@LGR", strLgr)
                comm.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Fehler beim Speichern der Lesergruppe")
        End Try
    End Sub

    '######################################################################################################
    Private Sub cmdPlzNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlzNeu.Click
        ' Neuer Ort
        Dim i As Integer
        If OrtEingabenOK() Then ' Sind die Eingaben gut?
            Try
                i = grdPlz.SelectedRows.Item(0).Index
            Catch ex As Exception
            End Try
            ' Runs only after OrtEingabenOK accepted the input and rewrote txtPlz.
            OrtNeuSpeichern() ' Neuen Ort eintragen

            ' Nächste Zeile makieren, wenn möglich, Speichern erst mal zurückstellen
            dsDB.Tables("tOrt").Clear()
            ' Cleared and refilled as for the groups; the result of MarkierungUebernehmen is not
            ' used here.
            daORT.Fill(dsDB.Tables("tOrt"))
            grdPlz.Refresh()
            MarkierungUebernehmen(grdPlz)
            OrtsFelderLeeren()
        End If
    End Sub

    Private Sub cmdPlzSav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlzSav.Click
        ' In den Orten Speichern
        Dim nErr As Integer = 0
        Dim strErr As String
        Try
            ' Same sequence as cmdLgrSav_Click: commit the cell edit, Update with
            ' ContinueUpdateOnError, count and mark failing rows, and refill in Finally.
            If Not MarkierungUebernehmen(grdPlz) Then
                Exit Sub
            End If
            grdPlz.CurrentRow.DataGridView.EndEdit()
            grdPlz.EndEdit()
        Catch ex As Exception
            MsgBox("Die Änderungen können nicht übernommen werden!" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Änderung in den Orten")
            Exit Sub
        End Try

        Try

            If comBldOrt Is Nothing Then
                comBldOrt = New OleDb.OleDbCommandBuilder(daORT)
            End If

            daORT.ContinueUpdateOnError = True
            ' A row that fails keeps its error in RowError and does not stop the rest of the
            ' update.
            daORT.Update(dsDB.Tables("tOrt"))

            ' Ermittel Fehler und ob in datagrid angezeigt ?????
            For Each zeile As DataGridViewRow In grdPlz.Rows
                If Not zeile.IsNewRow Then
                    If DirectCast(zeile.DataBoundItem, DataRowView).Row.HasErrors Then
                        nErr += 1
                        zeile.ErrorText = "Fehler:" & vbCrLf & DirectCast(zeile.DataBoundItem, DataRowView).Row.RowError
                    End If
                End If
            Next

            ' Fehler im Meldefenster melden
            If nErr > 0 Then
                strErr = " sind "
                If nErr = 1 Then strErr = " ist "
                MsgBox("Beim Speichern" & strErr & nErr.ToString() & " Fehler aufgetreten!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Fehler beim Speichern der Orte(A)")
                grdPlz.Refresh()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Fehler beim Speichern der Orte(B)")
        Finally
            'Wird immer ausgeführt
            dsDB.Tables("tOrt").Clear()
            ' The refill runs after success or failure, so unsaved place edits give way to the
            ' database state.
            daORT.Fill(dsDB.Tables("tOrt"))
        End Try

        OrtsFelderLeeren()
    End Sub

    Private Sub cmdPlzKill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlzKill.Click
        ' Löschen der aktuellen Zeile
        Dim nAnzORT As Integer
        Dim i As Integer
        Dim strOrt As String
        Dim lstr As String
        Try
            nAnzORT = grdPlz.RowCount
        Catch ex As Exception
            nAnzORT = 0
        End Try

        ' Same last-row rule as for groups: with one place left, the delete is refused.
        If nAnzORT <= 1 Then
            MsgBox("Es muss mindestens ein Ort eingetragen sein!" & vbCrLf & "Der letzte Ort kann nicht gelöscht werden!", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "Orte löschen")
            Exit Sub
        End If

        i = grdPlz.SelectedRows.Item(0).Index
        strOrt = grdPlz.Rows(i).Cells("ORT").Value.ToString()
        ' Deletes every tPlz row with the selected ORT; the ? is bound by position.
        lstr = "DELETE FROM tPlz WHERE ORT = ?;"
        Try
            Using comm As OleDb.OleDbCommand = New OleDb.OleDbCommand(lstr, cnDB)
                comm.Parameters.AddWithValue("@ORT", strOrt)
                comm.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Fehler beim Löschen eines Ortes")
        End Try


        ' Die Ursprungsdaten laden und neu anzeigen
        dsDB.Tables("tOrt").Clear()
        daORT.Fill(dsDB.Tables("tOrt"))
        grdPlz.Refresh()
        ' After the refill, the grid is passed to MarkierungUebernehmen again and the input boxes
        ' are emptied.
        MarkierungUebernehmen(grdPlz)
        OrtsFelderLeeren()
    End Sub

    Private Sub cmdResetPlz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResetPlz.Click
        ' Zurücksetzen der (letzten) Änderungen in GrdOrt
        Dim dt As DataTable
        dt = dsDB.Tables("tOrt")
        Try
            grdPlz.CancelEdit()
            ' Drops any open cell edit, then reverts all place rows to their state at the last
            ' Fill.
            dt.RejectChanges()
            ' Fehlertexte löschen
            For Each zeile As DataGridViewRow In grdPlz.Rows
                zeile.ErrorText = ""
                If Not zeile.IsNewRow Then
                    DirectCast(zeile.DataBoundItem, DataRowView).Row.RowError = ""
                End If
            Next

            grdPlz.Refresh()

        Catch ex As Exception
            MsgBox("Fehler beim Zurücksetzen der Postleitzahlen:" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Fehhler beim Wiederherstellen")
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the groups grid, this only resets the colours, so text typed into the place boxes
    ''' survives a change of selection.
    ''' </summary>
    Private Sub grdPlz_RowStateChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowStateChangedEventArgs) Handles grdPlz.RowStateChanged
        ' Selectiert aktuelle Zeile
        OrtsFelderNormalfarbe()
    End Sub

    Private Sub grdPlz_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdPlz.CellEndEdit
        ' Editier-Fehlermeldung aufräumen
        Try
            ' Removes a marking left by grdPlz_DataError once the cell edit ends.
            grdPlz.Rows(e.RowIndex).ErrorText = ""
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub grdPlz_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grdPlz.DataError
        ' Daten falsch
        '  Für diese Zelle wurde eine Verletzung der referenziellen Integrität festgestellt  -- Eingabe fehlerhaft
        '   -- unverständliche DB-Fehler kommen hier an -- nochmal unverständlich 
        ' Eingabe in dieser Zelle ist fehlerhaft
        Try
            ' Same marking scheme as grdLGr_DataError, with the context flags and a hint to press
            ' Esc.
            grdPlz.Rows(e.RowIndex).ErrorText = "Eingabefehler:" & vbCrLf & e.Context.ToString & vbCrLf & "Drücken Sie <esc>."
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub OrtsFelderLeeren()
        ' Eingabe-Textboxen in der Beschreibung leeren
        txtPlz.Text = ""
        txtOrt.Text = ""
        txtGemeinde.Text = ""

        OrtsFelderNormalfarbe()
    End Sub

    Private Sub OrtsFelderNormalfarbe()
        ' Textboxen Neue Postleitzahl Normalfarbe
        txtOrt.BackColor = cBLAUH
        txtPlz.BackColor = cBLAUH
        txtGemeinde.BackColor = cBLAUH
    End Sub

    Private Function OrtEingabenOK() As Boolean
        ' Eingaben überprüfen und Meldung ausgeben
        Dim sb As New StringBuilder("", 200)
        Dim nPlz As Integer

        OrtEingabenOK = True

        ' PositiveZahl fills nPlz. nPlz starts at 0, so if it stays 0 after a failed check, the
        ' too-small message follows as well.
        If Not PositiveZahl(txtPlz, nPlz) Then ' Plz nicht O.K.
            If Not OrtEingabenOK Then
                sb.Append(vbCrLf)
            End If
            sb.Append("Die Postleitzahl ist ungültig!")
            OrtEingabenOK = False
        End If

        ' The accepted range is 999 through 9999: 998 is too small, 10000 is too large, and 1010
        ' passes.
        If nPlz < 999 Then ' Plz zu klein
            If Not OrtEingabenOK Then
                sb.Append(vbCrLf)
            End If
            sb.Append("Die Postleitzahl ist zu klein!")
            OrtEingabenOK = False
        End If

        If nPlz > 9999 Then ' Plz zu gross
            If Not OrtEingabenOK Then
                sb.Append(vbCrLf)
            End If
            sb.Append("Die Postleitzahl ist zu groß!")
            OrtEingabenOK = False
        End If
        ' The text box is rewritten with nPlz as it stands after the checks, and OrtNeuSpeichern
        ' later reads that text.
        txtPlz.Text = CStr(nPlz)

        ' GEMEINDE is not checked and may be saved empty.
        If Len(Trim(txtOrt.Text)) < 1 Then ' Ortsname vergessen
            If Not OrtEingabenOK Then
                sb.Append(vbCrLf)
            End If
            sb.Append("Der ortsname fehlt!")
            OrtEingabenOK = False
        End If

        If Not OrtEingabenOK Then
            sb.Append(vbCrLf)
            sb.Append("Die Ortsangaben werden nicht gespeichert")
            MsgBox(sb.ToString(), MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Ortsangaben unvollständig")
        End If

    End Function

    Private Sub OrtNeuSpeichern()
        ' Schreibt Eingabefelder in einen neuen Ort
        ' z.B. als Insert in die Datenbank
        Dim lstr As String

        Dim strOrt As String = Trim(txtOrt.Text)
        Dim strPlz As String = Trim(txtPlz.Text)
        Dim strGemeinde As String = Trim(txtGemeinde.Text)

        ' The SQL is built in two parts; the three ? marks take ORT, PLZ and GEMEINDE in that
        ' order.
        lstr = "INSERT INTO tPlz (ORT,PLZ,GEMEINDE) "
        lstr &= " VALUES(?,?,?);"
        Try
            Using comm As OleDb.OleDbCommand = New OleDb.OleDbCommand(lstr, cnDB)
                comm.Parameters.AddWithValue("@ORT", strOrt)
                ' PLZ is stored as the number Val reads from the text box, so "1010" gives 1010.
                comm.Parameters.AddWithValue("@PLZ", Val(strPlz))
                comm.Parameters.AddWithValue("@GEMEINDE", strGemeinde)
                comm.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Fehler beim Speichern des Ortes")
        End Try

    End Sub

    Private Sub OrtSpeichern()
        ' Schreibt geänderte Eingabefelder in einen Ort
        ' z.B. als Update in die Datenbank
        Dim lstr As String

        Dim strOrt As String = Trim(txtOrt.Text)
        Dim strPlz As String = Trim(txtPlz.Text)
        Dim strGemeinde As String = Trim(txtGemeinde.Text)

        ' UPDATE keyed on ORT; ORT is added last because it fills the ? in the WHERE clause.
        lstr = "UPDATE tPlz SET PLZ=?,GEMEINDE=? WHERE ORT = ?;"
        Try
            Using comm As OleDb.OleDbCommand = New OleDb.OleDbCommand(lstr, cnDB)
                comm.Parameters.AddWithValue("@PLZ", Val(strPlz))
                comm.Parameters.AddWithValue("@GEMEINDE", strGemeinde)
                comm.Parameters.AddWithValue("@ORT", strOrt)
                comm.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, "Fehler beim Speichern des Ortes")
        End Try

    End Sub

    ' *****************************************
    ' * printing
    ' *****************************************
    Private Sub DrPDP_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles DrPDP.PrintPage

        ' Makes the drP calls in this fixed order, groups before places. HasMorePages is never
        ' set, so PrintDocument ends after this one page.
        drP.NeueSeite(e.Graphics)
        drP.Titel(e.Graphics)
        drP.UnterTitel(e.Graphics, "Lesergruppen")
        drP.DrLesergruppe(e.Graphics)
        drP.UnterTitel(e.Graphics, "Orte & Postleitzahlen")
        drP.DrPostleitzahlen(e.Graphics)

    End Sub
    ''' <summary>
    ''' Runs once printing ends and puts hDrInfo back to nSMax -1 and cleared values; cmdDruck_Click
    ''' sets its own defaults again before the next print.
    ''' </summary>
    Private Sub DrPDP_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles DrPDP.EndPrint
        ' Info wieder zurücksetzen
        With hDrInfo
            .nS = 0
            .nSMax = -1
            .iX = 0
            .nLang = 0
            .sKenn = ""
            .vwX = Nothing
        End With
    End Sub

    '******************************************************************************************
    '  KeyPressEvents to get input without CR
    '******************************************************************************************

    Private Sub txtLgr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLgr.KeyDown
        ' Original Textfarbe
        txtLgr.BackColor = cROSA

        ' Any key, Enter included, marks the box cROSA as edited; Enter then moves focus along
        ' txtLgr, txtLgrBem, txtBezMp, txtAktMp and finally cmdLgrNeu.
        If e.KeyCode = Keys.Enter Then  ' return/New Line 
            txtLgrBem.Select()
        End If
    End Sub
    Private Sub txtLgrBem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLgrBem.KeyDown
        ' Original Textfarbe
        txtLgrBem.BackColor = cROSA

        ' Enter moves on to the normal multiplication factor.
        If e.KeyCode = Keys.Enter Then  ' return/New Line 
            txtBezMp.Select()
        End If
    End Sub

    Private Sub txtBezMp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBezMp.KeyDown
        ' Original Textfarbe
        txtBezMp.BackColor = cROSA

        ' Enter moves on to the factor for promotions.
        If e.KeyCode = Keys.Enter Then  ' return/New Line 
            txtAktMp.Select()
        End If
    End Sub

    Private Sub txtAktMp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAktMp.KeyDown
        ' Original Textfarbe
        txtAktMp.BackColor = cROSA

        ' Enter on the last group box only focuses cmdLgrNeu; saving still needs the button to be
        ' pressed.
        If e.KeyCode = Keys.Enter Then  ' return/New Line 
            cmdLgrNeu.Select()
        End If
    End Sub

    Private Sub txtOrt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOrt.KeyDown
        ' Original Textfarbe
        txtOrt.BackColor = cROSA

        ' The place boxes chain the same way: txtOrt, txtPlz, txtGemeinde, then cmdPlzNeu.
        If e.KeyCode = Keys.Enter Then  ' return/New Line 
            txtPlz.Select()
        End If
    End Sub

    Private Sub txtPlz_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPlz.KeyDown
        ' Original Textfarbe
        txtPlz.BackColor = cROSA

        If e.KeyCode = Keys.Enter Then  ' return/New Line 
            txtGemeinde.Select()
        End If
    End Sub

    Private Sub txtGemeinde_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGemeinde.KeyDown
        ' Original Textfarbe
        txtGemeinde.BackColor = cROSA

        If e.KeyCode = Keys.Enter Then  ' return/New Line 
            ' Enter on the last place box only focuses cmdPlzNeu, so OrtEingabenOK does not run
            ' until the button is pressed.
            cmdPlzNeu.Select()
        End If
    End Sub
End Class
