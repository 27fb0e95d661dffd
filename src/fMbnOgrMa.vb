''' <summary>
''' Maintains two lookup tables, the top groups in tOgr (OGR, OGRBEM, RESD) and the media types in
''' tMedArt (MART), in one form with a grid for each. On load, both are read through adapters into
''' the shared dataset dsDB as tOGRx and tMAx, and the grids are bound to them. New entries are
''' typed into text boxes and written with parameterised INSERT commands. Top groups can also be
''' edited in the grid and saved through the adapter, and the selected row of either grid can be
''' deleted. After every write, the local table is cleared and refilled from the database, and the
''' close handler removes both tables again so the form can be reopened.
''' </summary>
Public Class fMbnOgrMa

    ''' <summary>
    ''' Kept for the form's whole lifetime so that saves and refills reuse the same SELECT, from
    ''' which the command builder later derives the update commands.
    ''' </summary>
    Private daOgrX As OleDb.OleDbDataAdapter
    Private daMArX As OleDb.OleDbDataAdapter
    ''' <summary>
    ''' Created lazily on the first save of top groups, then reused.
    ''' </summary>
    Private comBldOgr As OleDb.OleDbCommandBuilder
    Private comBldMA As OleDb.OleDbCommandBuilder
    ' Variablen für den Druck
    Private drOM As New DR
    ''' <summary>
    ''' Declared WithEvents so the PrintPage and EndPrint handlers below are raised by Print().
    ''' </summary>
    Private WithEvents DrPDOM As New Drawing.Printing.PrintDocument

    ' ==================== Allgemeine Routinen ==========================

    Private Sub fMbnOgrMa_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Me.CenterToParent()

        Call DatenLaden()

        Call BerechtigungEinstellen()

        Call OgrFelderLeeren()
        txtMArt.Text = ""
        ' The media type box is reset here because OgrFelderLeeren only touches the three top
        ' group fields.
        txtMArt.BackColor = cGELBH

        ' Column settings are applied before DataSource is assigned, so the grids keep their
        ' designed columns instead of generating one per table field.
        Call DataGridEinstellen()
        grdOgr.DataSource = dsDB.Tables("tOGRx")
        grdMArt.DataSource = dsDB.Tables("tMAx")
        cmdRet.Select()

    End Sub

    Private Sub fMbnOgrMa_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Tabelle und dataadapter freigeben
        dsDB.Tables.Remove("tOGRx")
        daOgrX.Dispose()

        dsDB.Tables.Remove("tMAx")
        daMArX.Dispose()

    End Sub

    Private Sub cmdRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRet.Click

        Me.Close()

    End Sub

    Private Sub BerechtigungEinstellen()
        ' Neue Medienarten/Obergruppen/Datengruppen speichern
        If bMitA Then
            cmdOgrSav.Enabled = False
            cmdOgrNeu.Enabled = False
            cmdOgrKill.Enabled = False
            cmdResetOgr.Enabled = False
            cmdMaNeu.Enabled = False
            cmdMaKill.Enabled = False
        End If

        If Not flDruck Then cmdDruck.Enabled = False

    End Sub

    Private Sub DataGridEinstellen()

        With grdOgr
            .AutoGenerateColumns = False
            .ReadOnly = False
            ' All top group cells except the first column are editable, since cmdOgrSav writes
            ' changes back through daOgrX.Update.
            .Columns(0).ReadOnly = True
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            ' Nur eine Zeile kann ausgewählt werden
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With
        With grdMArt
            .AutoGenerateColumns = False
            ' Media types are never edited in place, only added or deleted with the buttons.
            .ReadOnly = True
            .Columns(0).ReadOnly = True
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            ' Nur eine Zeile kann ausgewählt werden
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

    End Sub

    ' ==================== in diesem Formular benötigte Daten laden =================


    Private Sub DatenLaden()
        Dim sTx As String
        Dim dt As DataTable

        Try
            ' An OleDbCommandBuilder can only generate UPDATE and DELETE statements if this SELECT
            ' returns a primary key or unique column.
            sTx = "SELECT OGR,OGRBEM,RESD FROM tOgr ORDER BY OGR;"
            daOgrX = New OleDb.OleDbDataAdapter(sTx, cnDB)
            ' Tables.Add returns a new empty table, and Fill creates its columns from the query
            ' result.
            dt = dsDB.Tables.Add("tOGRx")
            daOgrX.Fill(dt)

            sTx = "SELECT MART FROM tMedArt ORDER BY MART;"
            daMArX = New OleDb.OleDbDataAdapter(sTx, cnDB)
            dt = dsDB.Tables.Add("tMAx")
            daMArX.Fill(dt)
        Catch ex As Exception
            ' A failure skips the remaining steps; if the first Fill fails, tMAx is never created.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in DatenLaden()")
        End Try

    End Sub

    '================== Routinen für die Obergruppen ====================


    Private Sub cmdOgrNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOgrNeu.Click

        ' OgrEingabenOK shows its own message listing what is missing, so nothing more is reported
        ' here.
        If OgrEingabenOK() Then
            Try
                Dim i As Integer = grdOgr.SelectedRows(0).Index
            Catch ex As Exception
            End Try
            Call OgrNeu()
            ' Clearing and refilling lists the new entry in its ORDER BY position in the grid.
            dsDB.Tables("tOgrX").Clear()
            daOgrX.Fill(dsDB.Tables("tOgrX"))
            grdOgr.Refresh()
            ' Alles auf Anfang und Normalfarbe setzen
            Call OgrFelderLeeren()
        End If

    End Sub

    Private Sub cmdOgrSav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOgrSav.Click
        Dim i As Integer = 0

        Try
            If Not MarkierungUebernehmen(grdOgr) Then Exit Sub
            ' Commits the cell value still being typed into its bound DataRow; otherwise Update
            ' would not see it.
            grdOgr.CurrentRow.DataGridView.EndEdit()
            grdOgr.EndEdit()                       ' Edit-Mode abschalten
        Catch ex As Exception
            MsgBox("Die Änderungen können nicht übernommen werden!" & vbCrLf & ex.Message,
                   MsgBoxStyle.Information, "Änderung in der Obergruppe")
            Exit Sub
        End Try

        Try
            ' The builder hooks into daOgrX and generates INSERT, UPDATE and DELETE commands from
            ' its SELECT.
            If comBldOgr Is Nothing Then comBldOgr = New OleDb.OleDbCommandBuilder(daOgrX)
            ' With this set, a failing row gets HasErrors and a RowError instead of aborting
            ' Update, so the loop below can count and mark the failures.
            daOgrX.ContinueUpdateOnError = True                    ' Setzen der Eigenschaften
            daOgrX.Update(dsDB.Tables("tOgrX"))                    ' Änderungen speichern
            ' For example, if two rows are rejected, i ends at 2 and the message reads "sind 2
            ' Fehler"; each rejected row shows its RowError as the grid row's error text.
            For Each row As DataGridViewRow In grdOgr.Rows         ' In allen Zeilen
                If row.IsNewRow Then Continue For
                If DirectCast(row.DataBoundItem, System.Data.DataRowView).Row.HasErrors Then
                    i += 1
                    row.ErrorText =
                    "Fehler:" & vbCrLf &
                    DirectCast(row.DataBoundItem, System.Data.DataRowView).Row.RowError
                End If
            Next
            If i > 0 Then
                Dim s As String = " sind "
                ' Singular verb form for exactly one error.
                If i = 1 Then s = " ist "
                MsgBox("Beim Speichern" & s & i.ToString & " Fehler aufgetreten!",
                   MsgBoxStyle.Information, "Fehler beim Speichern der Obergruppe(A)")
                grdOgr.Refresh()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Speichern der Obergruppe(B)")
        Finally
            ' So wird daOgrX aktualisiert! Neu einlesen geht nicht wegen fehlender Referenz
            dsDB.Tables("tOgrX").Clear()
            ' Runs after success and failure alike, so pending local edits and row errors are
            ' discarded and the grid afterwards mirrors the database; the error marks are only
            ' visible while the message box above is open.
            daOgrX.Fill(dsDB.Tables("tOgrX"))
        End Try

        Call OgrFelderLeeren()

    End Sub

    Private Sub cmdResetOgr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResetOgr.Click

        ' Änderungen zurücknehmen
        Dim dt As DataTable = dsDB.Tables("tOGRx")
        Try
            ' The cell edit is cancelled first; RejectChanges then restores every row to the
            ' values from the last Fill, which accepted its rows as unchanged.
            grdOgr.CancelEdit()
            dt.RejectChanges()
            For Each row As DataGridViewRow In grdOgr.Rows
                row.ErrorText = ""
                ' With AllowUserToAddRows off there is normally no new row, but the check keeps
                ' DataBoundItem from being read on one.
                If row.IsNewRow Then Continue For
                DirectCast(row.DataBoundItem, System.Data.DataRowView).Row.RowError = ""
            Next
            grdOgr.Refresh()
        Catch ex As Exception
            MsgBox("Fehler beim Zurücksetzen der Obergruppen:" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "Fehhler beim Wiederherstellen")
        End Try

        Call OgrFelderLeeren()

    End Sub

    Private Sub cmdOgrKill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOgrKill.Click
        Dim NrZ As Integer
        Dim idx As Integer
        Dim sOgr As String
        Dim sLT As String

        ' Wenn nur noch eine vorhanden ist, verweigern
        Try
            ' Anzahl der Sätze
            NrZ = grdOgr.RowCount
        Catch ex As Exception
            NrZ = 0
        End Try
        ' AllowUserToAddRows is off, so RowCount equals the number of top groups; with exactly one
        ' row, deletion is refused.
        If NrZ <= 1 Then
            ' Obergruppe kann nicht gelöscht werden, es muß mindestens eine geben!
            MsgBox("Es muss mindestens eine Obergruppe eingetragen sein!" & vbCrLf _
               & "Die letzte Obergruppe kann nicht gelöscht werden!",
                   MsgBoxStyle.Exclamation,
                   "Obergruppen löschen")
            Exit Sub
        End If

        idx = grdOgr.SelectedRows(0).Index
        ' The key is read from the grid column named "Ogr", not from the data field name.
        sOgr = grdOgr.Rows(idx).Cells("Ogr").Value.ToString
        sLT = "DELETE FROM tOgr WHERE OGR = ?;"

        Try
            Using cmd As New OleDb.OleDbCommand(sLT, cnDB)
                ' OleDb binds the ? placeholders by position, so the parameter name here is only a
                ' label.
                cmd.Parameters.AddWithValue("OGR", sOgr)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Löschen der Obergruppe")
        End Try

        ' Refilled whether or not the DELETE succeeded, so the grid always shows the database
        ' state.
        dsDB.Tables("tOGRx").Clear()
        daOgrX.Fill(dsDB.Tables("tOGRx"))
        grdOgr.Refresh()

        Call OgrFelderLeeren()

    End Sub

    ''' <summary>
    ''' Fires on selection changes and while a refill rebuilds the rows, so the input fields are
    ''' cleared whenever the selection moves.
    ''' </summary>
    Private Sub grdOgr_RowStateChanged(sender As Object, e As System.Windows.Forms.DataGridViewRowStateChangedEventArgs) Handles grdOgr.RowStateChanged
        Call OgrFelderLeeren()
    End Sub

    Private Sub grdOgr_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdOgr.CellEndEdit
        Try
            ' Removes the message set by the DataError handler once the user finishes editing the
            ' cell.
            grdOgr.Rows(e.RowIndex).ErrorText = ""
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub grdOgr_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles grdOgr.DataError
        ' Fehleintrag zurückstellen
        Try
            ' e.Context tells which grid operation failed; Esc cancels the edit and restores the
            ' previous cell value.
            grdOgr.Rows(e.RowIndex).ErrorText = "Eingabefehler:" & vbCrLf & e.Context.ToString & vbCrLf & "Drücken Sie <esc>."
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub OgrFelderLeeren()
        txtOgr.Text = ""
        txtOgrBem.Text = ""
        txtResD.Text = ""
        Call OgrFelderNormalfarbe()
    End Sub

    Private Sub OgrFelderNormalfarbe()
        txtOgr.BackColor = cBLAUH
        txtOgrBem.BackColor = cBLAUH
        txtResD.BackColor = cBLAUH
    End Sub

    ''' <summary>
    ''' Collects every problem into one message, inserting a line break only before the second and
    ''' later entries; an empty name plus an invalid duration gives two lines plus the closing line.
    ''' </summary>
    Private Function OgrEingabenOK() As Boolean
        Dim i As Integer
        Dim bOK As Boolean
        Dim sTx As New System.Text.StringBuilder("", 160)

        bOK = True
        If Len(Trim(txtOgr.Text)) < 1 Then
            sTx.Append("Es ist keine Obergruppe definiert!")
            bOK = False
        End If
        If Len(Trim(txtOgrBem.Text)) < 1 Then
            If Not bOK Then sTx.Append(vbCrLf)
            sTx.Append("Es ist keine Beschreibung definiert!")
            bOK = False
        End If
        ' The duration field counts as valid only if PositiveZahl accepts txtResD.
        If Not PositiveZahl(txtResD, i) Then
            If Not bOK Then sTx.Append(vbCrLf)
            sTx.Append("Die Reservierungsdauer ist ungültig!")
            bOK = False
        End If
        If Not bOK Then
            sTx.Append(vbCrLf)
            sTx.Append("Die Obergruppe wird nicht gespeichert")
            MsgBox(sTx.ToString, MsgBoxStyle.Exclamation, "Obergruppe unvollständig")
        End If
        OgrEingabenOK = bOK

    End Function

    Private Sub OgrNeu()
        Dim sTx As String

        Dim sOgr As String = Trim(txtOgr.Text)
        Dim sBem As String = Trim(txtOgrBem.Text)
        ' CInt makes the text an integer before it is stored back as a string, so "14" becomes the
        ' literal 14 placed directly into the VALUES list, while OGR and OGRBEM are passed as
        ' parameters.
        Dim sRes As String = CInt(txtResD.Text)

        sTx = "INSERT INTO tOgr (OGR, OGRBEM, RESD ) VALUES(?, ?," & sRes & ");"

        Try
            Using cmd As New OleDb.OleDbCommand(sTx, cnDB)
                cmd.Parameters.AddWithValue("OGR", sOgr)
                cmd.Parameters.AddWithValue("OGRBEM", sBem)
                cmd.ExecuteNonQuery()
            End Using
            ' Änderung in das Dataset übernehmen
            dsDB.Tables("tOGRx").Clear()
            daOgrX.Fill(dsDB.Tables("tOGRx"))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Fehler beim Speichern der Obergruppe")
        End Try

    End Sub


    ' =====================  Routinen für die Medienart =============================

    Private Sub cmdMaNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMaNeu.Click
        Dim sTx As String
        Dim idx As Integer

        ' Trimming first means input consisting only of spaces is rejected like empty input.
        Dim sMArt As String = Trim(txtMArt.Text)
        If sMArt = "" Then
            ' Medienart ist leer, Fehler!
            MsgBox("Das Feld Medieart darf nicht leer sein!", MsgBoxStyle.Information, "Medienart fehlt")
            Exit Sub
        End If
        Try
            idx = grdMArt.SelectedRows(0).Index
        Catch ex As Exception
        End Try

        sTx = "INSERT INTO tMedArt (MART) VALUES(?);"
        Try
            Using cmd As New OleDb.OleDbCommand(sTx, cnDB)
                cmd.Parameters.AddWithValue("MART", sMArt)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Fehler beim Speichern der Medienart")
        End Try
        ' Refilled even when the INSERT failed, for example on a rejected duplicate, so the grid
        ' stays in step with the table.
        dsDB.Tables("tMAx").Clear()
        daMArX.Fill(dsDB.Tables("tMAx"))
        grdMArt.Refresh()
        ' letzte Zeile markieren (die neue)
        Call MarkierungUebernehmen(grdMArt)

        ' Clears the top group fields as well as the media type box, leaving both input areas
        ' empty.
        Call OgrFelderLeeren()
        txtMArt.Text = ""
        txtMArt.BackColor = cGELBH
    End Sub

    Private Sub cmdMaKill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMaKill.Click
        Dim NrZ As Integer
        Dim idx As Integer
        Dim sMA As String
        Dim sLT As String

        ' Wenn nur noch eine vorhanden ist, verweigern
        Try
            ' Anzahl der Sätze
            NrZ = grdMArt.RowCount
        Catch ex As Exception
            NrZ = 0
        End Try
        If NrZ <= 1 Then
            ' Medienart kann nicht gelöscht werden, es muß mindestens eine geben!
            MsgBox("Es muss mindestens eine Medienart eingetragen sein!" & vbCrLf _
               & "Die letzte Medienart kann nicht gelöscht werden!",
                   MsgBoxStyle.Exclamation,
                   "Medienart löschen")
            Exit Sub
        End If

        idx = grdMArt.SelectedRows(0).Index
        ' The value comes from the grid column named "MedArt" and is matched against the MART
        ' field.
        sMA = grdMArt.Rows(idx).Cells("MedArt").Value.ToString
        sLT = "DELETE FROM tMedArt WHERE MART = ?;"

        Try
            Using cmd As New OleDb.OleDbCommand(sLT, cnDB)
                cmd.Parameters.AddWithValue("MART", sMA)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Löschen der Medienart")
        End Try

        dsDB.Tables("tMAx").Clear()
        daMArX.Fill(dsDB.Tables("tMAx"))
        grdMArt.Refresh()
        Call MarkierungUebernehmen(grdMArt)

        txtMArt.Text = ""
        txtMArt.BackColor = cGELBH
    End Sub


    ''' <summary>
    ''' Any selection change in the media type grid empties the input box and restores its yellow
    ''' colour.
    ''' </summary>
    Private Sub grdMArt_RowStateChanged(sender As Object, e As System.Windows.Forms.DataGridViewRowStateChangedEventArgs) Handles grdMArt.RowStateChanged
        txtMArt.Text = ""
        txtMArt.BackColor = cGELBH
    End Sub

    Private Sub grdMArt_CellEndEdit(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdMArt.CellEndEdit
        Try
            grdMArt.Rows(e.RowIndex).ErrorText = ""
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    Private Sub grdMArt_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles grdMArt.DataError
        ' Fehleintrag zurückstellen
        Try
            grdMArt.Rows(e.RowIndex).ErrorText = "Eingabefehler:" & vbCrLf & e.Context.ToString & vbCrLf & "Drücken Sie <esc>."
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ' Gemeinsam nur noch über Obergruppe
    ' ============================   Drucken ==============================

    Private Sub cmdDruckOgrMa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDruck.Click

        ' These print settings are read by fMbnDruck; afterwards an nSMax below 1 is taken as a
        ' cancelled dialog.
        hDrInfo.nLang = -1      ' Dazwischenliegende Seite(n) nicht durchnumerieren
        hDrInfo.nSMax = 2
        fMbnDruck.ShowDialog()

        drOM.sDrTitel = "Medien-Obergruppen und Medienarten"
        drOM.bQuer = False           ' Hochformat

        ' Drucken starten
        If hDrInfo.nSMax < 1 Then
            MsgBox("Der Druck wurde Abgebrochen!", MsgBoxStyle.Exclamation, "Drucken")
            Exit Sub
        End If
        ' Hier kommt nur eine Seite heraus. Sollte die mal über 50 Zeilen gehen, gibt es eine Zweite
        drOM.DruckerEinstellen(DrPDOM) ' Papierformat und Seitenränder einstellen
        ' Print raises PrintPage for the page and EndPrint afterwards, which resets the shared
        ' print settings.
        DrPDOM.Print()
    End Sub


    Private Sub DrPDOM_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles DrPDOM.PrintPage

        ' The page layout is fixed: page setup and title first, then the media types section, then
        ' the top groups section.
        drOM.NeueSeite(e.Graphics)  ' Behandelt jede Seite
        drOM.Titel(e.Graphics)
        drOM.UnterTitel(e.Graphics, "Medienarten")
        drOM.DrMedienart(e.Graphics)
        drOM.UnterTitel(e.Graphics, "Medien-Obergruppen")
        drOM.DrObergruppe(e.Graphics)
    End Sub

    Private Sub DrPDOM_EndPrint(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles DrPDOM.EndPrint
        ' Nach einem Druck, 
        hDrInfo.nSMax = -1    ' Seitenzahl initialisieren
        hDrInfo.nLang = 0     ' Wieder der Standartwert
    End Sub


    Private Sub txtOgr_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtOgr.KeyDown
        ' Any keystroke colours the field pink to flag unsaved input, until OgrFelderNormalfarbe
        ' restores blue; Enter moves on along txtOgr, txtOgrBem, txtResD and finally cmdOgrSav.
        txtOgr.BackColor = cROSA
        If e.KeyCode = Keys.Enter Then txtOgrBem.Select()
    End Sub

    Private Sub txtOgrBem_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtOgrBem.KeyDown
        txtOgrBem.BackColor = cROSA
        If e.KeyCode = Keys.Enter Then txtResD.Select()
    End Sub

    Private Sub txtResD_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtResD.KeyDown
        txtResD.BackColor = cROSA
        If e.KeyCode = Keys.Enter Then cmdOgrSav.Select()
    End Sub

    Private Sub txtMArt_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMArt.KeyDown
        ' Same marking for the media type box; Enter moves focus to the add button, so a second
        ' Enter adds the entry.
        txtMArt.BackColor = cROSA
        If e.KeyCode = Keys.Enter Then cmdMaNeu.Select()
    End Sub

End Class
