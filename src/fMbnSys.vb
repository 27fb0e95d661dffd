' Shows the rows of table tSys in an editable grid and changes them in several ways: adding a new
' row from the input fields, writing back grid edits, deleting selected rows, copying the selected
' row's reminder periods or fees to every row, and printing. On load, FuelleOGR and FuelleMA fill
' the two selection lists and the lookup tables tOgr and tMA before DataGridEinstellen runs,
' because ComboboxInTabelle uses those tables as the sources of the grid's combo columns. The grid
' is bound to table "tSysB" in the shared DataSet dsDB, filled through daSysB. Changes made by
' direct SQL are followed by refilling "tSys" through daSYS and "tSysB" through daSysB, so the
' cached rows match the database again. Printing shares state with other code through hDrInfo,
' which a print start sets and EndPrint resets.
Imports System.Windows
Imports System.Drawing.Printing
Imports System.Text

Public Class fMbnSys
    ''' <summary>
    ''' Kept as a field so the settings cmdDruck_Click puts on it (title, bQuer) are still in place
    ''' when DrPDSy raises PrintPage for each page.
    ''' </summary>
    Dim drSY As DR = New DR    ' Drucken

    ''' <summary>
    ''' Declared WithEvents so that DrPDSy_PrintPage and DrPDSy_EndPrint can bind to it through
    ''' Handles.
    ''' </summary>
    Private WithEvents DrPDSy As New Drawing.Printing.PrintDocument()

    ''' <summary>
    ''' daSysB fills the grid table from tSys and, with the command builder cmdBld, writes grid
    ''' edits back in SystematikAusTabelleSpeichern.
    ''' </summary>
    Dim daSysB As System.Data.OleDb.OleDbDataAdapter
    Dim dsSysB As DataSet
    Dim vSysB As DataView
    Dim tSysB As DataTable
    Dim cmdBld As System.Data.OleDb.OleDbCommandBuilder

    ''' <summary>
    ''' In-memory lookup tables with one string column each, filled by FuelleMA and FuelleOGR and
    ''' used as the item sources of the "Art" and "Ogr" combo columns.
    ''' </summary>
    Dim tMA As DataTable = New DataTable("tMA")
    Dim tOgr As DataTable = New DataTable("tOGR")

    '************************************************************************
    ' Initialisierungn beim Laden
    '************************************************************************
    Private Sub fMbnSys_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.CenterToParent()

        ' Clears the input fields and resets their colours before anything is bound, so the form
        ' starts with an empty entry area.
        FelderLeeren()

        ' Systematik-Tabelle laden
        SystematikLaden()

        ' Runs after loading so that buttons that change data are disabled before the user can
        ' reach them.
        BerechtigungEinstellen()

        ' Füllen der Combo-Boxen
        FuelleOGR()
        FuelleMA()

        DataGridEinstellen()

        ' Binds the same dsDB table that SystematikLaden filled; later refills of
        ' dsDB.Tables("tSysB") show up in the grid through this binding.
        grdSys.DataSource = dsDB.Tables("tSysB")

        ' The row count label is refreshed this way after every action that reloads or changes the
        ' table.
        lblAnz.Text = grdSys.RowCount.ToString

        If Not flDruck Then
            cmdDruck.Enabled = False
        End If

        cmdRet.Select()

    End Sub

    '************************************************************************
    ' Formular schließen
    '************************************************************************
    Private Sub cmdRet_Click(sender As Object, e As EventArgs) Handles cmdRet.Click
        Me.Close()

    End Sub

    '************************************************************************
    ' Alle Mahnfristen gleichsetzen
    '************************************************************************
    Private Sub cmdAllMahn_Click(sender As Object, e As EventArgs) Handles cmdAllMahn.Click
        Dim sb As StringBuilder = New StringBuilder()

        Dim rc As Integer
        Dim sSQL As String
        Dim sA As String
        Dim sM1, sM2, sSys As String
        Dim ex As Exception

        sA = "Sind Sie wirklich sicher, dass die Mahnzeiträume" + vbNewLine _
            + "für ALLE Systematikgruppen auf den GLEICHEN" + vbNewLine _
            + "Wert gesetzt werden sollen? "

        ' rc holds the MsgBox answer here and is reused below for the selected row index.
        rc = MsgBox(sA, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Wollen Sie das wirklich?")
        If rc = vbNo Then
            Exit Sub
        End If

        ' Without a selected row there is no source for the values, so the method ends quietly,
        ' even after the user confirmed.
        If Me.grdSys.SelectedRows.Count = 0 Then
            Exit Sub
        End If
        rc = Me.grdSys.SelectedRows(0).Index       ' Zeile ermitteln

        ' The selected row's values are copied into the SQL text. Example: Mahn1 = 14 and Mahn2 =
        ' 28 give "UPDATE tSys SET MAHN1=14,MAHN2= 28;". With no WHERE clause, every row of tSys
        ' receives these two values.
        sM1 = Me.grdSys.Rows(rc).Cells("Mahn1").Value.ToString
        sM2 = Me.grdSys.Rows(rc).Cells("Mahn2").Value.ToString

        sSQL = "UPDATE tSys SET MAHN1=" + sM1 + ",MAHN2= " + sM2 + ";"

        Try
            Using objCommand = New OleDb.OleDbCommand(sSQL, cnDB)
                objCommand.ExecuteNonQuery()
            End Using
          
            ' Tabelle tSyssteamtik mit Veränderung 'comman.nonquery' aktualisieren sonst kommt 
            ' es zu einen Concurreny Abbruch wenn der DGV später aktualisiert wird
            ' Tabelle tSystematik löschen und neu aufbauen
            dsDB.Tables("tSys").Clear()
            ' The table in dsDB is emptied first so that Fill does not merge the fresh rows into
            ' stale ones.
            daSYS.Fill(dsDB.Tables("tSys"))
        Catch ex
            MsgBox(ex.Message, vbCritical, "Fehler beim Speichern der Systematik")
        End Try

        ' Runs even after a failed update, so the grid always shows the current database contents
        ' afterwards.
        dsDB.Tables("tSysB").Clear()                    'Tabelle leeren
        daSysB.Fill(dsDB.Tables("tSysB"))               'mit Daten laden
        grdSys.Refresh()

        lblAnz.Text = grdSys.RowCount.ToString


    End Sub

    '************************************************************************
    ' Alle Gebühren gleichsetzen
    '************************************************************************
    Private Sub cmdAllGeb_Click(sender As Object, e As EventArgs) Handles cmdAllGeb.Click
        Dim sb As StringBuilder = New StringBuilder()

        Dim rc As Integer
        Dim sSQL As String
        Dim sA As String
        Dim sB1N, sB2N, sB1A, sB2A, strC As String
        Dim ex As Exception

        sA = "Sind Sie wirklich sicher, dass die Gebühren" + vbNewLine _
             + "für ALLE Systematikgruppen auf den GLEICHEN" + vbNewLine _
             + "Wert gesetzt werden sollen? "

        rc = MsgBox(sA, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Wollen Sie das wirklich?")
        If rc = vbNo Then
            Exit Sub
        End If

        If Me.grdSys.SelectedRows.Count = 0 Then
            Exit Sub
        End If
        ' As in cmdAllMahn_Click, rc is reused: first the dialog answer, then the index of the
        ' first selected row.
        rc = Me.grdSys.SelectedRows(0).Index       ' Zeile ermitteln

        strC = Me.grdSys.Rows(rc).Cells("Geb1N").Value.ToString
        ' Each fee cell passes through mMbnGlobal.DezimalPunkt. Its result is placed unquoted into
        ' the SQL text, so it must be a number literal the database accepts.
        sB1N = mMbnGlobal.DezimalPunkt(strC)
        strC = Me.grdSys.Rows(rc).Cells("Geb2N").Value.ToString
        sB2N = mMbnGlobal.DezimalPunkt(strC)
        strC = Me.grdSys.Rows(rc).Cells("Geb1A").Value.ToString
        sB1A = mMbnGlobal.DezimalPunkt(strC)
        strC = Me.grdSys.Rows(rc).Cells("Geb2A").Value.ToString
        sB2A = mMbnGlobal.DezimalPunkt(strC)

        ' No WHERE clause: all four fee columns of every tSys row are set to the values of the
        ' selected grid row.
        sSQL = "UPDATE tSys SET BEZB1N=" + sB1N + ",BEZB2N=" + sB2N + ",BEZB1A=" + sB1A + ",BEZB2A=" + sB2A + ";"

        Try
            Using objCommand = New OleDb.OleDbCommand(sSQL, cnDB)
                objCommand.ExecuteNonQuery()
            End Using

            ' Tabelle tSyssteamtik mit Veränderung 'comman.nonquery' aktualisieren sonst kommt 
            ' es zu einen Concurreny Abbruch wenn der DGV später aktualisiert wird
            ' Tabelle tSystematik löschen und neu aufbauen
            dsDB.Tables("tSys").Clear()
            daSYS.Fill(dsDB.Tables("tSys"))
        Catch ex
            MsgBox(ex.Message, vbCritical, "Fehler beim Speichern der Gebühren")
        End Try

        dsDB.Tables("tSysB").Clear()                    'Tabelle leeren
        daSysB.Fill(dsDB.Tables("tSysB"))               'mit Daten laden
        grdSys.Refresh()

        lblAnz.Text = grdSys.RowCount.ToString

    End Sub

    '************************************************************************
    ' Neue Systematik speichern neu
    '************************************************************************
    Private Sub cmdSav_Click(sender As Object, e As EventArgs) Handles cmdSav.Click
        Dim rc As Integer
        ' EingabenOK shows its own message listing all problems. A false result stops the save
        ' before any SQL runs.
        If Not EingabenOK() Then
            Exit Sub
        End If

        Try
            ' An empty selection makes SelectedRows(0) throw; the exception is swallowed so that
            ' saving a new row does not depend on a grid selection.
            rc = Me.grdSys.SelectedRows(0).Index
        Catch ex As Exception
        End Try

        ' Inserts directly into the database and refreshes dsDB "tSys". The grid's own table is
        ' reloaded on the next lines, so the new row appears in sorted position.
        NeueSystematikSpeichern()

        dsDB.Tables("tSysB").Clear()                    'Tabelle leeren
        daSysB.Fill(dsDB.Tables("tSysB"))               'mit Daten laden
        grdSys.Refresh()

        ' Clearing afterwards prevents the same entry from being saved twice by a second click.
        FelderLeeren()

        lblAnz.Text = grdSys.RowCount.ToString

    End Sub

    '************************************************************************
    ' änderungen zurücknehmen
    '************************************************************************
    Private Sub cmdResetTab_Click(sender As Object, e As EventArgs) Handles cmdResetTab.Click
        ' Grid-level cancel comes first, then the DataTable is reverted. RejectChanges returns
        ' every row to its state as of the last Fill or successful Update.
        Try
            ' DataGrid-Anzeige rücksetzen
            Me.grdSys.CancelEdit()

            ' Werte in DS zurücksetzen
            Me.tSysB.RejectChanges()

            ' Fehlermeldungen im DGV löschen
            For Each r As DataGridViewRow In Me.grdSys.Rows
                ' Clears both the grid-row error text and the DataRow error. Either one left set
                ' would keep the row's error marker visible after the reset.
                r.ErrorText = ""
                ' A new-row placeholder has no bound DataRowView, so the cast would fail; such
                ' rows are skipped.
                If Not r.IsNewRow Then
                    CType(r.DataBoundItem, DataRowView).Row.RowError = ""
                End If
            Next

            ' DataGrid aktualisieren
            grdSys.Refresh()
        Catch ex As Exception
            MsgBox("Fehler beim Zurücksetzen der Systematik:" & vbNewLine & ex.Message, vbCritical, "Fehhler beim Wiederherstellen")
        End Try

        FelderLeeren()
        lblAnz.Text = grdSys.RowCount.ToString

    End Sub

    '************************************************************************
    ' Alle Systematiken in DataSetspeichern und DB aktualisieren
    '************************************************************************
    Private Sub cmdSavTab_Click(sender As Object, e As EventArgs) Handles cmdSavTab.Click
        ' Writes pending grid edits to the database and reloads the grid table; see
        ' SystematikAusTabelleSpeichern.
        SystematikAusTabelleSpeichern()
        FelderLeeren()
        lblAnz.Text = grdSys.RowCount.ToString

    End Sub

    '************************************************************************
    ' markierte Systematikzeile löschen
    '************************************************************************
    Private Sub cmdKill_Click(sender As Object, e As EventArgs) Handles cmdKill.Click
        ' Deletes in the database only. The grid table is refilled right afterwards so that
        ' deleted rows vanish from the display.
        MarkierteSystematikenEntfernen()

        dsDB.Tables("tSysB").Clear()                    'Tabelle leeren
        daSysB.Fill(dsDB.Tables("tSysB"))               'mit Daten laden
        grdSys.Refresh()

        FelderLeeren()

        lblAnz.Text = grdSys.RowCount.ToString

    End Sub

    '************************************************************************
    ' Systematiken drucken ***neu
    '************************************************************************
    Private Sub cmdDruck_Click(sender As Object, e As EventArgs) Handles cmdDruck.Click
        Dim i As Integer

        ' hDrInfo.sKenn stays non-empty while a print job is running and is reset to "" in
        ' DrPDSy_EndPrint; only one job at a time may use the shared print state.
        If hDrInfo.sKenn <> "" Then
            MsgBox("Es ist noch ein Druckvorgang aktiv." + vbNewLine _
            + "Bitte warten Sie bis der Ausdruck beendet ist und starten " _
            + "Sie dann den Druck neuerlich.",
            vbInformation, "Drucker besetzt")
            Exit Sub
        End If

        ' Presets the shared print values before fMbnDruck is shown; the dialog works on hDrInfo.
        hDrInfo.nLang = -1
        hDrInfo.nSMax = 2

        fMbnDruck.ShowDialog()

        ' After the dialog, nSMax below 1 is treated as cancellation, so nothing is sent to the
        ' printer.
        If hDrInfo.nSMax < 1 Then
            MsgBox("Der Druck wurde Abgebrochen!", vbExclamation, "Drucken")
            Exit Sub
        End If

        drSY.sDrTitel = "Systematik und Gebühren"
        drSY.bQuer = True

        ' Printer settings are applied to DrPDSy before Print, which then raises PrintPage once
        ' per page until HasMorePages is False.
        drSY.DruckerEinstellen(DrPDSy)

        DrPDSy.Print()

    End Sub

    '************************************************************************
    ' DatagridKontrollen
    '************************************************************************
    Private Sub grdSys_RowStateChanged(sender As Object, e As DataGridViewRowStateChangedEventArgs) Handles grdSys.RowStateChanged
      
        ' RowStateChanged also fires when the selection moves, so the input fields are emptied on
        ' every row change and never show values of another row.
        FelderLeeren()

    End Sub

    '************************************************************************
    ' CELL in Tabelle gerade korrigiert
    '************************************************************************
    Private Sub grdSys_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles grdSys.CellEndEdit
        Try
            ' Removes an error text set earlier by grdSys_DataError, once the user has finished
            ' editing a cell of that row.
            grdSys.Rows(e.RowIndex).ErrorText = String.Empty
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    '************************************************************************
    ' Fehler in Tabelle entdeckt
    '************************************************************************
    Private Sub grdSys_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles grdSys.DataError
        Try
                ' Instead of the grid's default error dialog, the row gets an error marker.
                ' e.Context gives the flag names of the operation that failed, for example parsing
                ' or committing. Esc cancels the invalid edit.
                grdSys.Rows(e.RowIndex).ErrorText = "Eingabefehler:" & vbNewLine _
            & e.Context.ToString & vbNewLine _
            & "Drücken Sie <esc>."
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    '************************************************************************
    ' DataGrid einstellen 
    '************************************************************************
    Private Sub DataGridEinstellen()
        With grdSys
            ' Columns come from the designer, not from the bound table, so only those columns
            ' appear and their names ("Sys", "Ogr", "Art", "Mahn1" ...) stay fixed for the code
            ' that reads cells by name.
            .AutoGenerateColumns = False
            .ReadOnly = False
            ' Column 0 is Sys, the key used for DELETE; it is read-only in the grid. It keeps
            ' index 0 because ComboboxInTabelle only removes and re-appends Ogr and Art.
            .Columns(0).ReadOnly = True
            ' Rows are added only through the input fields and cmdSav, and deleted only through
            ' cmdKill, so each change goes through validation or an explicit SQL command.
            .AllowUserToAddRows = False     ' verhindert "neue Reihe"
            .AllowUserToDeleteRows = False  ' verhindert Löschen iin Tabelle
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect    ' zeigt jeweils eine komplette Zeile an 

        End With

        ' in Entwicklungstabelle eingefügt!
        ComboboxInTabelle()

    End Sub

    '************************************************************************
    ' Combobox OGR füllen
    '************************************************************************
    Private Sub FuelleOGR()
        Dim sSQL As String                                    ' SQL-Kommando
        Dim objReader As System.Data.OleDb.OleDbDataReader    ' Data Reader

        Dim sOgr, sOgrBem, sEintrag As String

        ' The list shows entries in the form "X [Y]": the OGR value, followed by its OGRBEM text
        ' in brackets. NeueSystematikSpeichern strips the bracket part again before saving.
        lstOgr.Items.Clear()

        sSQL = "SELECT OGR,OGRBEM FROM tOgr ORDER BY OGR;"

        Try
            tOgr.Clear()
            ' On a repeated call the OGR column already exists and Add throws; that exception is
            ' swallowed, so the table keeps its single column.
            Try
                tOgr.Columns.Add("OGR", GetType(String))
            Catch exE As Exception
            End Try

            ' i follows the row just added. This works because tOgr was cleared above, so the new
            ' row always has index i.
            Dim i As Integer = 0

            Using objCommand As New OleDb.OleDbCommand(sSQL, cnDB)
                objReader = objCommand.ExecuteReader()

                If Not objReader.HasRows Then
                Else
                    Do While objReader.Read()
                        sOgr = objReader("OGR").ToString()
                        sOgrBem = objReader("OGRBEM").ToString()
                        sEintrag = sOgr + " [" + sOgrBem + "]"
                        lstOgr.Items.Add(sEintrag)

                        ' Only the bare OGR value goes into tOgr, because the grid combo column
                        ' must match the values stored in tSys.
                        tOgr.Rows.Add(tOgr.NewRow())
                        tOgr.Rows(i).Item(0) = sOgr
                        i += 1
                    Loop
                End If

                objReader.Close()
                'Reader schließen (muss nicht sein, schont aber die DB)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Fehler in FuelleOGR()")
        End Try

    End Sub

    '************************************************************************
    ' Combobox Medienart füllen
    '************************************************************************
    Private Sub FuelleMA()
        Dim sSQL As String                                    ' SQL-Kommando
        Dim objReader As System.Data.OleDb.OleDbDataReader    ' Data Reader
        Dim sMart As String

        lstMedArt.Items.Clear()

        sSQL = "SELECT MART FROM tMedArt ORDER BY MART;"

        Try
            tMA.Clear()
            Try
                ' Like in FuelleOGR, a second call finds the column already present and the thrown
                ' exception is ignored.
                tMA.Columns.Add("MART", GetType(String))
            Catch exE As Exception
            End Try

            Dim i As Integer = 0

            Using objCommand As New OleDb.OleDbCommand(sSQL, cnDB)
                objReader = objCommand.ExecuteReader()

                If Not objReader.HasRows Then
                Else
                    Do While objReader.Read()
                        sMart = objReader("MART").ToString()
                        lstMedArt.Items.Add(sMart)

                        tMA.Rows.Add(tMA.NewRow())
                        ' Index i matches the new row because tMA was emptied before the loop.
                        tMA.Rows(i).Item(0) = sMart
                        i += 1
                    Loop
                End If

                objReader.Close()
                'Reader schließen (muss nicht sein, schont aber die DB)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Fehler in FuelleMA()")
        End Try

    End Sub

    '************************************************************************
    ' Combobox im grdSys erstellen
    '************************************************************************
    Private Sub ComboboxInTabelle()
        ' A Static local keeps its value between calls, so the columns are swapped only once; a
        ' second call would find "Ogr" already replaced.
        Static FirstFlag As Integer = 0             ' 0 = first time; 1 = not first...
        Dim i As Integer                            ' Die Position der Combobox-Spalte
        Dim dgC As DataGridViewComboBoxColumn       ' Die Combox

        If FirstFlag = 0 Then       ' Nur einmal ausführen

            FirstFlag = 1
            ' ************ Ogruppe *********************************************
            i = grdSys.Columns("Ogr").Index         ' An welcher Tabellenposition ist die Combo-Spalte ("Ogr")
            ' The replacement column is appended at the end of the collection, but DisplayIndex =
            ' i puts it back at the visual position of the removed text column.
            grdSys.Columns.RemoveAt(i)              ' Die Textbox entfernen

            dgC = New DataGridViewComboBoxColumn    ' Neue Combo erzeugen

            dgC.DataSource = tOgr                   ' Quelle der Auswahlliste suchen
            dgC.DisplayMember = "OGR"               ' Anzeigefeld festlegen
            ' Binds the combo cells to column OGR of tSysB. Each stored OGR value must be present
            ' in tOgr; otherwise the grid raises DataError for that cell.
            dgC.DataPropertyName = "OGR"            ' An welchem Feld hängt die Combo ("OGR")
            dgC.DisplayIndex = i                    ' Position im DGV (i = aus Spaltenindex ausgelesen)
            dgC.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing     ' Pfeile auch im markierten Zustand
            dgC.HeaderText = "Ob.Grp."              ' Beschriftung oberer Rand
            dgC.Name = "Ogr"

            grdSys.Columns.Add(dgC)                 ' Von Hand hinzufügen

            ' *************** Medienart ****************************************
            i = grdSys.Columns("Art").Index         ' An welcher Tabellenposition ist die Combo-Spalte
            grdSys.Columns.RemoveAt(i)              ' Die Textbox entfernen

            dgC = New DataGridViewComboBoxColumn    ' Neue Combo erzeugen

            dgC.DataSource = tMA                   ' Quelle der Auswahlliste suchen
            dgC.DisplayMember = "MART"               ' Anzeigefeld festlegen
            ' Binds to column MART of tSysB; values missing from tMA lead to DataError, handled in
            ' grdSys_DataError.
            dgC.DataPropertyName = "MART"            ' An welchem Feld hängt die Combo ("MART")
            dgC.DisplayIndex = i                    ' Position im DGV (i = aus Spaltenindex ausgelesen)
            dgC.DisplayStyle = DataGridViewComboBoxDisplayStyle.Nothing     ' Pfeile auch im markierten Zustand
            dgC.HeaderText = "Medienart"              ' Beschriftung oberer Rand
            dgC.Name = "Art"

            grdSys.Columns.Add(dgC)                 ' Von Hand hinzufügen

        End If

    End Sub

    '************************************************************************
    ' Systematiken laden
    '************************************************************************
    Private Sub SystematikLaden()
        Dim sSQL As String          ' SQL-Kommando

        ' SYS is selected together with all edited columns, because the command builder derives
        ' its UPDATE and DELETE statements, and their key, from this SELECT.
        sSQL = "SELECT SYS,SYSBEM,OGR,MART,MAHN1,MAHN2,SYSJK,BEZB1N,BEZB2N,BEZB1A,BEZB2A FROM tSys ORDER BY SYS;"

        Dim objCommand As OleDb.OleDbCommand
        objCommand = New OleDb.OleDbCommand(sSQL, cnDB)

        daSysB = New OleDb.OleDbDataAdapter(objCommand)
        ' The builder attaches itself to daSysB and supplies the insert, update and delete
        ' commands used by daSysB.Update in SystematikAusTabelleSpeichern.
        cmdBld = New OleDb.OleDbCommandBuilder(daSysB)

        dsSysB = New DataSet()
        Try
            ' The table is placed in the shared dsDB, not in dsSysB; all refills elsewhere access
            ' it as dsDB.Tables("tSysB").
            tSysB = dsDB.Tables.Add("tSysB")

        Catch
        Finally
            ' Fill also runs in Finally, so it is attempted even when adding the table threw; at a
            ' second opening the table is still there and is emptied first.
            tSysB.Clear()
            daSysB.Fill(tSysB)
        End Try

    End Sub

    '************************************************************************
    ' Prüft ob Eingaben richtig sind 
    '************************************************************************
    Private Function EingabenOK() As Boolean
        ' n and m receive the parsed values from mMbnGlobal.PositiveZahl and mMbnGlobal.Betrag; bE
        ' is False once any message has been collected.
        Dim n As Integer        ' Tage
        Dim m As Double         ' Betrag
        Dim bE As Boolean       ' Zwischenspeicher
        Dim sa As New StringBuilder("", 1000)       ' Ausgabe für Msgbox

        bE = True

        ' Systematik
        If Len(Trim(txtSys.Text)) < 1 Then
            sa.Append("Es ist keine Systematik definiert!")
            bE = False
        End If

        ' muss leicht sein , weil das Feld leicht aufgebaut
        If Len(Trim(txtSys.Text)) > 12 Then
            sa.Append("Die Systematik darf nur 12 Zeichen haben!")
            bE = False
        End If

        ' Systematikbeschreibung
        If Len(Trim(txtSysBem.Text)) < 1 Then
            ' Each later check adds a line break only when a message is already in the buffer, so
            ' the dialog shows one problem per line.
            If bE = False Then
                sa.Append(vbNewLine)
            End If
            sa.Append("Es ist keine Beschreibung definiert!")
            bE = False
        End If

        ' Medienart
        If Len(Trim(lstMedArt.Text)) < 1 Then
            If bE = False Then
                sa.Append(vbNewLine)
            End If
            sa.Append("Es ist keine Medienart definiert!")
            bE = False
        End If

        ' Obergruppe
        If Len(Trim(lstOgr.Text)) < 1 Then
            If bE = False Then
                sa.Append(vbNewLine)
            End If
            sa.Append("Es ist keine Obergruppe definiert!")
            bE = False
        End If


        ' Mahnfrist 1 überprüfen
        If Not mMbnGlobal.PositiveZahl(txtMahn1, n) Then
            If bE = False Then
                sa.Append(vbNewLine)
            End If
            sa.Append("Der Mahnzeitraum 1 ist ungültig!")
            bE = False
        End If
        If n > 52 Then          ' Jahreszahl
            If bE = False Then
                sa.Append(vbNewLine)
            End If
            sa.Append("Der Mahnzeitraum 1 ist länger als 1 Jahr!")
            bE = False
        End If

        ' Mahnfrist 2 überprüfen
        If Not mMbnGlobal.PositiveZahl(txtMahn2, n) Then
            If bE = False Then
                sa.Append(vbNewLine)
            End If
            sa.Append("Der Mahnzeitraum 2 ist ungültig!")
            bE = False
        End If
        If n > 52 Then          ' Jahreszahl
            If bE = False Then
                sa.Append(vbNewLine)
            End If
            sa.Append("Der Mahnzeitraum 2 ist länger als 1 Jahr!")
            bE = False
        End If

        ' Gebühr Normal 1
        If Not mMbnGlobal.Betrag(txtB1N, m) Then
            If bE = False Then
                sa.Append(vbNewLine)
            End If
            sa.Append("Die Gebühr 1N ist ungültig!")
            bE = False
        End If
        If m > 10.0 Then          ' Begrenzung für Gebührenfehler
            If bE = False Then
                sa.Append(vbNewLine)
            End If
            sa.Append("Die Gebühr 1N ist > 10 €!")
            bE = False
        End If

        ' Gebühr Normal 2
        If Not mMbnGlobal.Betrag(txtB2N, m) Then
            If bE = False Then
                sa.Append(vbNewLine)
            End If
            sa.Append("Die Gebühr 2N ist ungültig!")
            bE = False
        End If
        If m > 10.0 Then          ' Begrenzung für Gebührenfehler
            If bE = False Then
                sa.Append(vbNewLine)
            End If
            sa.Append("Die Gebühr 2N ist > 10 €!")
            bE = False
        End If

        ' Gebühr Aktion 1
        If Not mMbnGlobal.Betrag(txtB1A, m) Then
            If bE = False Then
                sa.Append(vbNewLine)
            End If
            sa.Append("Die Gebühr 1A ist ungültig!")
            bE = False
        End If
        If m > 10.0 Then          ' Begrenzung für Gebührenfehler
            If bE = False Then
                sa.Append(vbNewLine)
            End If
            sa.Append("Die Gebühr 1A ist > 10 €!")
            bE = False
        End If

        ' Gebühr Aktion 2
        If Not mMbnGlobal.Betrag(txtB2A, m) Then
            If bE = False Then
                sa.Append(vbNewLine)
            End If
            sa.Append("Die Gebühr 2A ist ungültig!")
            bE = False
        End If
        If m > 10.0 Then          ' Begrenzung für Gebührenfehler
            If bE = False Then
                sa.Append(vbNewLine)
            End If
            sa.Append("Die Gebühr 2A ist > 10 €!")
            bE = False
        End If
        ' The closing line is added only when there is at least one error; the dialog appears only
        ' then.
        If bE = False Then
            sa.Append(vbNewLine)
            sa.Append("Die Systematik wird nicht gespeichert")
            MsgBox(sa.ToString, vbExclamation, "Ungültige Systematikdaten")
        End If

        ' The return value is set by assigning to the function name; True means every check
        ' passed.
        EingabenOK = bE

    End Function

    '************************************************************************
    ' neue Systematik in dei Tabelle einfügen
    '************************************************************************
    Private Sub NeueSystematikSpeichern()
        Dim sSQL As New StringBuilder("", 1000)
        Dim ex As Exception
        Dim sOgr As String
        Dim iStelle As Integer

        sSQL.Append("INSERT INTO tSys (SYS,SYSBEM,OGR,MART,MAHN1,MAHN2,")
        sSQL.Append("SYSJK,BEZB1N,BEZB2N,BEZB1A,BEZB2A) VALUES(")

        ' The four text values use "?" markers. OleDb binds these by position, not by name, so the
        ' AddWithValue calls below must stay in the same order: SYS, SYSBEM, OGR, MART.
        sSQL.Append("?")        ' Systematik
        sSQL.Append(",")
        sSQL.Append("?")        ' Beschreibung
        sSQL.Append(",")

        ' Aus dem Listenfeld lstOgr die Gruppenbezeichnung ohne
        ' Rang rauslösen
        sOgr = Trim(lstOgr.Text)
        ' Cuts off the bracket part of the list entry. Example: "A [Kinder]": "[" is at position 3
        ' (1-based), Substring(0, 2) gives "A ", and the Trim when the parameter is added gives
        ' "A". Text without "[" is kept whole.
        iStelle = InStrRev(sOgr, "[")
        If iStelle > 0 Then
            sOgr = sOgr.Substring(0, iStelle - 1)
        End If
        sSQL.Append("?")        ' Obergruppe
        sSQL.Append(",")      ' MedienArt
        sSQL.Append("?")

        sSQL.Append(",")
        ' The reminder periods go into the SQL text as they were typed; EingabenOK has checked
        ' them as positive numbers beforehand.
        sSQL.Append(Trim(txtMahn1.Text))
        sSQL.Append(",")
        sSQL.Append(Trim(txtMahn2.Text))
        sSQL.Append(",")

        ' Jahreskarte-Key bearbeiten
        sSQL.Append(chkJK.Checked.ToString)

        ' und die Gebühren ebenfalls bereinigen
        sSQL.Append(",")
        ' This overload takes the text box itself; its result appears unquoted in the SQL text as
        ' a number.
        sSQL.Append(mMbnGlobal.DezimalPunkt(txtB1N))
        sSQL.Append(",")
        sSQL.Append(mMbnGlobal.DezimalPunkt(txtB2N))
        sSQL.Append(",")
        sSQL.Append(mMbnGlobal.DezimalPunkt(txtB1A))
        sSQL.Append(",")
        sSQL.Append(mMbnGlobal.DezimalPunkt(txtB2A))
        sSQL.Append(");")

        Try
            Using objCommand = New OleDb.OleDbCommand(sSQL.ToString, cnDB)
                objCommand.Parameters.AddWithValue("@SYS", Trim(txtSys.Text))
                objCommand.Parameters.AddWithValue("@SYSBEM", Trim(txtSysBem.Text))
                objCommand.Parameters.AddWithValue("@OGR", Trim(sOgr))
                objCommand.Parameters.AddWithValue("@MART", Trim(lstMedArt.Text))
                objCommand.ExecuteNonQuery()
            End Using

            ' Tabelle tSystematik mit Veränderung 'comman.nonquery' aktualisieren sonst kommt 
            ' es zu einen Concurreny Abbruch wenn der DGV später aktualisiert wird
            ' Tabelle tSystematik löschen und neu aufbauen
            dsDB.Tables("tSys").Clear()
            ' The shared "tSys" table is refilled after a successful insert; on an exception this
            ' refill is skipped.
            daSYS.Fill(dsDB.Tables("tSys"))
        Catch ex
            MsgBox(ex.Message, vbCritical, "Fehler beim Speichern der Systematik")
        End Try

    End Sub
    '************************************************************************
    ' geänderte Systematiken aus der Tabelle übertragen
    ' spezielle Behandlung mit der Kombobox OGR und MART notwendig
    '************************************************************************
    Private Sub SystematikAusTabelleSpeichern()
        Dim rc As Boolean
        Dim ex As Exception

        Try
            ' mMbnGlobal.MarkierungUebernehmen decides whether to continue; on False nothing is
            ' written and the grid table is not reloaded.
            rc = mMbnGlobal.MarkierungUebernehmen(grdSys)
            If Not rc Then
                Exit Sub
            End If

            ' Commits a cell still in edit mode to its DataRow; otherwise the last typed value
            ' would be missing from the update.
            grdSys.CurrentRow.DataGridView.EndEdit()
            grdSys.EndEdit()

        Catch ex
            MsgBox("Die Änderungen können nicht übernommen werden!" & vbNewLine _
          & ex.Message, vbInformation, "Änderung in der Systematik")
            Exit Sub
        End Try


        Dim errCount As Integer = 0

        Try
            ' Recreates the builder in case none is attached, because daSysB.Update needs its
            ' generated commands.
            If cmdBld Is Nothing Then
                cmdBld = New OleDb.OleDbCommandBuilder(Me.daSysB)
            End If

            ' With ContinueUpdateOnError, a row that fails does not abort the update: the row gets
            ' a RowError and the remaining rows are still written.
            daSysB.ContinueUpdateOnError = True
            daSysB.Update(tSysB)

            ' alle Fehlerzeilen suchen
            For Each r As DataGridViewRow In Me.grdSys.Rows
                If Not r.IsNewRow Then
                    If CType(r.DataBoundItem, DataRowView).Row.HasErrors Then
                        errCount += 1
                        r.ErrorText = "Fehler:" & vbNewLine _
                                & CType(r.DataBoundItem, DataRowView).Row.RowError
                    End If
                End If
            Next

            ' Fehlerzeilen anzeigen
            If errCount > 0 Then
                Dim s As String = " sind "
                ' Chooses singular or plural for the message: 1 gives " ist ", any larger count
                ' gives " sind ".
                If errCount = 1 Then
                    s = " ist "
                End If

                MsgBox("Beim Speichern" & s & errCount.ToString & " Fehler aufgetreten!", vbInformation, "Fehler beim Speichern der Systematik (A)")
                grdSys.Refresh()
            End If

        Catch exA As Exception
            MsgBox(exA.Message, vbCritical, "Fehler beim Speichern der Systematik (B)")
        Finally
            ' The reload runs even after an exception. Rows that failed to save then show the
            ' values stored in the database again.
            dsDB.Tables("tSysB").Clear()
            daSysB.Fill(dsDB.Tables("tSysB"))
        End Try
    End Sub

    '************************************************************************
    ' Markierte Systematiken entfernen
    '************************************************************************
    Private Sub MarkierteSystematikenEntfernen()
        Dim i As Integer = 0
        Dim k As Integer
        Dim sSQL As String          ' SQL-Kommando

        Dim str As String           ' die Systematik

        ' SelectedRows holds whole rows because of FullRowSelect; the loop below deletes one
        ' database row per selected grid row.
        k = grdSys.SelectedRows.Count       ' Anzahl der markierte Reihen
        If k <= 0 Then
            MsgBox("Es wurde kein Eintrag markiert!" + vbNewLine _
                 + "Daher wird auch nichts gelöscht!", vbInformation, "Systematikeintag löschen")
            Exit Sub
        End If

        For i = 0 To k - 1          ' Markierte Einträge abarbeiten
            ' The key comes from the read-only "Sys" column and is passed as a parameter, so one
            ' DELETE text serves every row.
            str = grdSys.SelectedRows(i).Cells("Sys").Value.ToString

            sSQL = "DELETE FROM tSys WHERE SYS = ?;"

            Try
                Using objCommand = New OleDb.OleDbCommand(sSQL, cnDB)
                    objCommand.Parameters.AddWithValue("@SYS", str)
                    objCommand.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                ' A failing delete is reported and the loop continues with the next selected row.
                MsgBox(ex.Message, vbCritical, "Fehler beim Löschen der Systematik")
            End Try
        Next

        ' Tabelle tSyssteamtik mit Veränderung 'comman.nonquery' aktualisieren sonst kommt 
        ' es zu einen Concurreny Abbruch wenn der DGV später aktualisiert wird
        ' (Datensatz wird wieder in den DS eingefügt welcher gelöscht wurde)!!!
        ' Tabelle tSystematik löschen und neu aufbauen
        dsDB.Tables("tSys").Clear()
        ' Only "tSys" is refilled here; the caller cmdKill_Click reloads the grid table "tSysB".
        daSYS.Fill(dsDB.Tables("tSys"))
    End Sub

    '************************************************************************
    ' Berechtigungen einstellen
    '************************************************************************
    Private Sub BerechtigungEinstellen()

        ' When bMitA is set, all buttons that write to the database are disabled. Cells can still
        ' be edited, but cmdSavTab is off, so those edits are never written.
        If bMitA Then               ' Mitarbeiter: kein Schutz: alles ist gesperrt
            cmdAllGeb.Enabled = False
            cmdAllMahn.Enabled = False
            cmdSav.Enabled = False
            cmdSavTab.Enabled = False
            cmdResetTab.Enabled = False
            cmdKill.Enabled = False
        End If

        If Not flDruck Then
            cmdDruck.Enabled = False
        End If

    End Sub

    '************************************************************************
    ' Drucken
    '************************************************************************
    Private Sub DrPDSy_PrintPage(ByVal sender As Object,
                                   ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles DrPDSy.PrintPage

        ' Called for every page; the title block is printed only when hDrInfo.nS equals 1.
        drSY.NeueSeite(e.Graphics)

        If hDrInfo.nS = 1 Then
            drSY.Titel(e.Graphics)
        End If

        ' drSY.DrSystematik draws the page content. Printing continues as long as hDrInfo.nS stays
        ' above 0, so it must reach 0 or below for the job to end.
        drSY.DrSystematik(e.Graphics)

        If hDrInfo.nS > 0 Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

    Private Sub DrPDSy_EndPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles DrPDSy.EndPrint
        ' Resets every shared print value, including sKenn, so cmdDruck_Click accepts a new job
        ' and other print code starts from a clean state.
        With hDrInfo
            .nS = 0
            .nSMax = -1
            .iX = 0
            .nLang = 0
            .sKenn = ""
            .vwX = Nothing
        End With

    End Sub

    '************************************************************************
    ' Felder leeren und Farbe zurücksetzen
    '************************************************************************
    Private Sub FelderLeeren()

        ' Colours are reset first, so a field that later gets text does not keep the pink
        ' "changed" marker.
        FelderNormalfarbe()

        txtSys.Text = ""
        txtSysBem.Text = ""
        lstMedArt.Text = ""
        lstOgr.Text = ""
        txtMahn1.Text = ""
        txtMahn2.Text = ""
        txtB1N.Text = ""
        txtB2N.Text = ""
        txtB1A.Text = ""
        txtB2A.Text = ""
        chkJK.Checked = False

    End Sub

    '************************************************************************
    ' Feldschattierungen zurücksetzen
    '************************************************************************
    Private Sub FelderNormalfarbe()

        txtSys.BackColor = mMbnFarbe.cSYS
        ' The second assignment wins, so txtSys ends up with cGRAUH, a shading distinct from the
        ' other fields.
        txtSys.BackColor = mMbnFarbe.cGRAUH             ' nicht Bearbeitbar shattieren

        txtSysBem.BackColor = mMbnFarbe.cSYS
        lstMedArt.BackColor = mMbnFarbe.cSYS
        lstOgr.BackColor = mMbnFarbe.cSYS

        txtMahn1.BackColor = mMbnFarbe.cSYS
        txtMahn2.BackColor = mMbnFarbe.cSYS

        txtB1N.BackColor = mMbnFarbe.cSYS
        txtB2N.BackColor = mMbnFarbe.cSYS
        txtB1A.BackColor = mMbnFarbe.cSYS
        txtB2A.BackColor = mMbnFarbe.cSYS

        chkJK.BackColor = mMbnFarbe.cSYS

    End Sub

    '************************************************************************
    ' txtSys KeyDram
    '************************************************************************
    Private Sub txtSys_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSys.KeyDown
        ' Enter moves focus along a fixed chain: txtSys, txtSysBem, lstMedArt, lstOgr, txtMahn1,
        ' txtMahn2, txtB1N, txtB2N, txtB1A, txtB2A, chkJK, cmdSav. Any other key tints the field
        ' cROSA as edited.
        If e.KeyCode = Keys.Enter Then
            txtSysBem.Select()
        Else
            txtSys.BackColor = cROSA
        End If
    End Sub
    '************************************************************************
    ' txtSysBem KeyDram
    '************************************************************************
    Private Sub txtSysBem_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSysBem.KeyDown
        If e.KeyCode = Keys.Enter Then
            lstMedArt.Select()
        Else
            txtSysBem.BackColor = cROSA
        End If
    End Sub
    '************************************************************************
    ' lstMedArt
    '************************************************************************
    Private Sub lstMedArt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstMedArt.SelectedIndexChanged
        ' Choosing a list entry marks the field as changed; FelderNormalfarbe removes the mark
        ' again.
        lstMedArt.BackColor = cROSA
    End Sub
    Private Sub lstMedArt_KeyDown(sender As Object, e As KeyEventArgs) Handles lstMedArt.KeyDown
        If e.KeyCode = Keys.Enter Then
            lstOgr.Select()
        End If
    End Sub
    Private Sub lstMedArt_GotFocus(sender As Object, e As EventArgs) Handles lstMedArt.GotFocus
        ' Each time the list gains focus its text is set to the first entry, replacing any earlier
        ' text, so a value is always present for EingabenOK.
        lstMedArt.Text = lstMedArt.Items(0).ToString
    End Sub

    '************************************************************************
    ' lstOgr
    '************************************************************************
    Private Sub lstOgr_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstOgr.SelectedIndexChanged
        lstOgr.BackColor = cROSA
    End Sub
    Private Sub lstOgr_KeyDown(sender As Object, e As KeyEventArgs) Handles lstOgr.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMahn1.Select()
        End If
    End Sub
    Private Sub lstOgr_GotFocus(sender As Object, e As EventArgs) Handles lstOgr.GotFocus
        ' Shows the first "X [Y]" entry on focus; NeueSystematikSpeichern removes the bracket part
        ' before saving.
        lstOgr.Text = lstOgr.Items(0).ToString
    End Sub

    '************************************************************************
    ' txtMahn1 KeyDram
    '************************************************************************
    Private Sub txtMahn1_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMahn1.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtMahn2.Select()
        Else
            txtMahn1.BackColor = cROSA
        End If
    End Sub
    '************************************************************************
    ' txtMahn2 KeyDram
    '************************************************************************
    Private Sub txtMahn2_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMahn2.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtB1N.Select()
        Else
            txtMahn2.BackColor = cROSA
        End If
    End Sub

    '************************************************************************
    ' txtB1N KeyDram
    '************************************************************************
    Private Sub txtB1N_KeyDown(sender As Object, e As KeyEventArgs) Handles txtB1N.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtB2N.Select()
        Else
            txtB1N.BackColor = cROSA
        End If
    End Sub
    '************************************************************************
    ' txtB2N KeyDram
    '************************************************************************
    Private Sub txtB2N_KeyDown(sender As Object, e As KeyEventArgs) Handles txtB2N.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtB1A.Select()
        Else
            txtB2N.BackColor = cROSA
        End If
    End Sub
    '************************************************************************
    ' txtB1A KeyDram
    '************************************************************************
    Private Sub txtB1A_KeyDown(sender As Object, e As KeyEventArgs) Handles txtB1A.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtB2A.Select()
        Else
            txtB1A.BackColor = cROSA
        End If
    End Sub
    '************************************************************************
    ' txtB2A KeyDram
    '************************************************************************
    Private Sub txtB2A_KeyDown(sender As Object, e As KeyEventArgs) Handles txtB2A.KeyDown
        If e.KeyCode = Keys.Enter Then
            chkJK.Select()
            ' Unlike the other fields, the check box is marked as changed as soon as Enter reaches
            ' it, even if its value stays the same.
            chkJK.BackColor = cROSA
        Else
            txtB2A.BackColor = cROSA
        End If
    End Sub
    '************************************************************************
    ' chkJk
    '************************************************************************
    Private Sub chkJK_CheckedChanged(sender As Object, e As EventArgs) Handles chkJK.CheckedChanged
        ' Any toggle marks the check box as changed, including the reset to False in FelderLeeren,
        ' which runs after FelderNormalfarbe.
        chkJK.BackColor = cROSA
    End Sub
    Private Sub chkJK_KeyDown(sender As Object, e As KeyEventArgs) Handles chkJK.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdSav.Select()
        Else
            chkJK.BackColor = cROSA
        End If
    End Sub
End Class
