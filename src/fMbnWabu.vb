Option Explicit On
Option Strict On

Imports System.Data.OleDb
Imports System.Drawing.Printing 

Public Class fMbnWabu
    ''' <summary>
    ''' TEXTALLE is always the first combo item. When it is selected, no WABU condition is added to
    ''' either filter.
    ''' </summary>
    Private Const TEXTALLE As String = "--- alle ---"

    Private daWaBu As OleDbDataAdapter  ' Wanderbibliotheck ListAdapter
    Private vWaBu As New DataView       ' View für Proxy (Zugriff Wabu)

    Private drWB As New DR

    Private WithEvents DrPdWB As New PrintDocument            'Druckdokument --> drPg 

    '======================================= Form Ereignisse ==============================================

    ' Laden --> Anzeige Wanderbibliotheken
    Private Sub fMbnWabu_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sAusgabe As String

        ' Clears the "555" placeholders set in the designer before real counts are shown.
        CenterToScreen()
        AlleFelderLeeren()

        ' Daten vorbereiten 
        Call WabuDatenLaden()

        ' Medienliste erstellen 
        Call MedienAnzahlAnzeigen()
    End Sub

    '-------------------------------------Befehlsknöpfe -----------------------------------------

    ' Befehlsknopf --> Beenden (Zurück)
    Private Sub cmdRet_Click(sender As Object, e As EventArgs) Handles cmdRet.Click
        Me.Close()
    End Sub

    ' Befehlsknopf --> Entfernen der zur Abgabe bereiten Medien      
    Private Sub cmdKill_Click(sender As Object, e As EventArgs) Handles cmdKill.Click
        Dim sSql, sAusgabe As String
        Dim sSel, sWabu As String

        ' Verarbeitung abbrechen wenn die Medienanzahl Null ist 
        If rbtEntl.Checked Then Exit Sub
        ' lblAnz holds the count for the current filter. Val of an empty text gives 0, so nothing
        ' is deleted before a list has been built.
        If CInt(Val(lblAnz.Text.ToString)) < 1 Then Exit Sub

        ' Sanduhr anzeigen: kann einige Minuten dauern!! 
        Me.Cursor = Cursors.WaitCursor

        ' Wanderbucheinträge löschen 

        ' Filterausdruck für Delete-Statement 
        sSel = "(WABU Is Not NULL) AND (WABU<>'') "
        If rbtEntl.Checked Then
            ' gerade entlehnte Medien: 
            ' bereits oben abgefangen, prophylaktisch 
            sSel = sSel & "AND (LNR>0)"
        Else
            ' alle zur Rückgabe bereiten Medien 
            sSel = sSel & "AND ((LNR IS NULL) OR (LNR<1))"
        End If
        sWabu = Trim(lstWabuArt.Text)
        ' "alle" wird nicht berücksichtigt! 
        If sWabu <> TEXTALLE Then sSel = sSel & " AND (WABU=?)"

        ' The WHERE clause matches the filter in WaBuAnzeigen, so only the rows shown under "zur
        ' Rückgabe bereit" are deleted.
        sSql = "DELETE FROM tBuch WHERE (" & sSel & ");"
        Try
            Using cmdDel As New OleDbCommand(sSql, cnDB)
                ' OleDb binds parameters by position and ignores the name. The one "?" is appended
                ' only when sWabu is not TEXTALLE, under the same condition as here, so
                ' placeholder and parameter counts always match.
                If sWabu <> TEXTALLE Then cmdDel.Parameters.AddWithValue("@WABU", sWabu)
                cmdDel.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            sAusgabe = "Fehler beim Entfernen von Medienaus einer Ergänzungsbibliothek"
            MsgBox(ex.Message, MsgBoxStyle.Critical, sAusgabe)
            Me.Cursor = Cursors.Default
        End Try

        ' Formularanzeige aktualisieren 
        Me.Cursor = Cursors.WaitCursor

        ' Tabelle leeren - vor allem wg. Primary Key! 
        dsDB.Tables("tMed").Clear()
        daMed.Fill(dsDB.Tables("tMed"))

        ' Wabudaten laden 
        Call WabuDatenLaden()

        ' Mediendaten auf Formular übertragen 
        Call MedienAnzahlAnzeigen()

        Me.Cursor = Cursors.Default
    End Sub

    ' Befehlsknopf --> Drucken      
    Private Sub cmdDruck_Click(sender As Object, e As EventArgs) Handles cmdDruck.Click
        Dim sSql, sAusgabe As String

        If lstWaBu.Items.Count < 1 Then
            Exit Sub
        End If

        ' Druck vorbereiten 
        If hDrInfo.sKenn <> "" Then
            sAusgabe = "Es ist noch ein Druckvorgang aktiv." & vbCrLf
            sAusgabe = sAusgabe & "Bitte warten Sie bis der Ausdruck beendet ist und starten Sie dann den Druck neuerlich."
            MsgBox(sAusgabe, MsgBoxStyle.Exclamation, "Drucker besetzt")
            Exit Sub
        End If

        ' Überschrift für Medienliste (Druckliste) definieren 
        If rbtRet.Checked Then
            sAusgabe = "Zur Rückgabe bereite Medien aus Ergänzungsbibliotheken"
        Else
            sAusgabe = "Noch entlehnte Medien aus Ergänzungsbibliotheken"
        End If

        ' kein Listcount bei hDrInfo.nSMax verwenden, Schleife verläuft falsch!! 
        hDrInfo.nLang = -1
        hDrInfo.nSMax = 10

        ' Formular-Anzeige dient zusätzlich zur Zuordung von Überschriften! 
        fMbnDruck.Text = sAusgabe
        fMbnDruck.ShowDialog()

        ' Skalierung war erfolgreich? -> return von Skalierung! 
        If hDrInfo.nSMax < 1 Then
            sAusgabe = "Der Druck wurde Abgebrochen!"
            MsgBox(sAusgabe, MsgBoxStyle.Exclamation, "Drucken")
            Exit Sub
        End If

        ' Druck starten 
        drWB.sDrTitel = sAusgabe            ' Titel für Medienliste übergeben (keine echte Überschrift)
        drWB.bQuer = False                  ' normales Hochformat 
        ' A non-empty sKenn marks a running print, and cmdDruck_Click refuses to start while it is
        ' set. DrPdWB_EndPrint empties it again.
        hDrInfo.sKenn = "Ergänzungsbibliothek"    ' Wird nach Aufruf im EndPrint Ergeinis wieder abgefragt --> Leeren 
        drWB.DruckerEinstellen(DrPdWB)
        DrPdWB.Print()

    End Sub

    ' --------------------------------- Auswahlfelder Entlehnungen ---------------------------------

    ' Anzeige (Liste) --> Betreten
    Private Sub lstWabuArt_Enter(sender As Object, e As EventArgs) Handles lstWabuArt.Enter
        lstWabuArt.BackColor = cROSA
    End Sub

    ' ComboBox (Anzeige) --> Eingabetaste - Filterung       
    Private Sub lstWabuArt_KeyDown(sender As Object, e As KeyEventArgs) Handles lstWabuArt.KeyDown
        lstWabuArt.BackColor = cROSA
        Select Case e.KeyCode
            Case Keys.Enter                ' selected Item Changed noch auszulösen 
                lstWabuArt.BackColor = cGRAUH
                Call WaBuAnzeigen()
                cmdKill.Select()
        End Select
    End Sub

    ' Anzeige (Liste) --> Verlassen
    Private Sub lstWabuArt_Leave(sender As Object, e As EventArgs) Handles lstWabuArt.Leave
        lstWabuArt.BackColor = cGRAUH
    End Sub

    ' ComboBox (Anzeige) --> Änderung der Auswahl      
    Private Sub lstWabuArt_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstWabuArt.SelectedIndexChanged
        Call WaBuAnzeigen()
    End Sub

    Private Sub rbtRet_CheckedChanged(sender As Object, e As EventArgs) Handles rbtRet.CheckedChanged
        If rbtRet.Checked Then
            Call WaBuAnzeigen()
            ' Deleting is only offered for media ready to go back; cmdKill_Click also exits when
            ' rbtEntl is checked.
            cmdKill.Enabled = True
        End If
    End Sub

    Private Sub rbtEntl_CheckedChanged(sender As Object, e As EventArgs) Handles rbtEntl.CheckedChanged
        If rbtEntl.Checked Then
            Call WaBuAnzeigen()
            cmdKill.Enabled = False
        End If
    End Sub

    '======================================= Funktionen ==============================================

    ' Form leeren 
    Private Sub AlleFelderLeeren()
        lblEntl.Text = ""
        lblRet.Text = ""
        lblSum.Text = ""
        lblAnz.Text = ""

        lstWabuArt.Text = ""
        lstWaBu.Items.Clear()

        lstWabuArt.BackColor = cGRAUH
    End Sub

    ' Wanderbibliotheken laden 
    Private Sub WabuDatenLaden()
        Dim sSql, sAusgabe As String
        Dim daWaBu As OleDbDataAdapter

        ' Datenbank Inhalt ist veraltet, eventuell neu laden! 
        sSql = "SELECT BUCHNR,WABU,TITEL, LNR FROM tBuch WHERE (WABU Is Not NULL) And (WABU<>'') ORDER BY BUCHNR;"
        daWaBu = New OleDbDataAdapter(sSql, cnDB)
        Try
            ' Tables.Add throws when "tWaBu" already exists, which happens on every reload after a
            ' delete; the Catch then clears the existing table and refills it.
            daWaBu.Fill(dsDB.Tables.Add("tWaBu"))
        Catch ex As Exception
            dsDB.Tables("tWaBu").Clear()
            daWaBu.Fill(dsDB.Tables("tWaBu"))
        End Try

        ' brauche kein verbund - alle Datan aus einer Tabele (tBuch)
        vWaBu = New DataView(dsDB.Tables("tWaBu"))

        ' Exit -> es gibt keine Daten
        If vWaBu.Count < 1 Then
            sAusgabe = "Es gibt keine Medien die einer" & vbCrLf
            sAusgabe = sAusgabe & "Ergänzungsbibliothek zugeordnet werden können!"
            MsgBox(sAusgabe, MsgBoxStyle.Information, "Medien aus Ergänzungsbibliothek löschen")
            Me.DialogResult = DialogResult.Cancel
        End If

        ' Liste mit Wanderbibliotecken - combolist füllen 
        Call WabuListeFuellen()
    End Sub

    Private Sub MedienAnzahlAnzeigen()
        Dim nAnz, nSum As Integer
        Dim sSave As String

        ' aktull Filterbedingung zwischenspeichern 
        sSave = vWaBu.RowFilter

        vWaBu.RowFilter = ""                    ' Alle
        nSum = vWaBu.Count

        ' A null LNR fails "LNR>0", so such rows count as returned. This is the same rule the
        ' delete uses.
        vWaBu.RowFilter = "LNR>0"               ' noch Entlehnt
        nAnz = vWaBu.Count

        lblSum.Text = nSum.ToString
        lblEntl.Text = nAnz.ToString
        ' Example: 12 rows in total and 5 with LNR>0 give 7 ready to go back.
        lblRet.Text = (nSum - nAnz).ToString        ' zurückgebracht 

        ' ursprüngliche Filterbedingung wieder laden 
        vWaBu.RowFilter = sSave
    End Sub

    ' Combobox listbox mit Wanderbibliotheken füllen 
    Private Sub WabuListeFuellen()
        Dim sSqlWB, sWB As String
        Dim drWB As OleDbDataReader

        ' Reader Wanderbibliotheken --> combolist
        lstWabuArt.Items.Clear()            ' 4.0: nicht bei jedem Aufruf wieder neu aufbauen!
        lstWabuArt.Items.Add(TEXTALLE)

        sSqlWB = "SELECT WABU FROM tBuch GROUP BY WABU HAVING ((WABU Is Not NULL) AND (WABU<>'')) ORDER BY WABU;"
        Using cmdWB As New OleDbCommand(sSqlWB, cnDB)
            drWB = cmdWB.ExecuteReader
            If drWB.HasRows Then
                Do While drWB.Read()
                    lstWabuArt.Items.Add(drWB("WABU").ToString)
                Loop
                ' Item 0 is TEXTALLE. Setting Text to it selects that item, so the list opens
                ' showing all libraries.
                lstWabuArt.Text = lstWabuArt.Items(0).ToString
            End If
            drWB.Close()
        End Using
    End Sub

    ' WB anzeigen 
    Private Sub WaBuAnzeigen()
        Dim sFilter, sWabu, sZeile As String
        Dim nAnz As Integer

        sWabu = Trim(lstWabuArt.Text)
        Try
            ' Verwende das Dataview vWaBu (alle Datenfelder zur Wanderbibliothek) 

            ' Filter entsprechend Rückgabe 
            If rbtEntl.Checked Then
                ' nur noch entlehnte Wanderbücher - können nicht gelöscht werden!
                sFilter = "(LNR>0)"
            Else
                ' zur Rückgabe bereite Entlehnungen
                sFilter = "((LNR IS NULL) OR (LNR<1))"
            End If
            ' Single quotes are doubled for the RowFilter literal; A'B becomes 'A''B'.
            If sWabu <> TEXTALLE Then sFilter = sFilter & " AND (WABU='" & sWabu.Replace("'", "''") & "')"
            vWaBu.RowFilter = sFilter
            lstWaBu.Items.Clear()

            ' zuletzt Medienliste aufbauen 
            nAnz = vWaBu.Count
            lblAnz.Text = nAnz.ToString
            If nAnz > 0 Then
                Dim i As Integer
                For i = 0 To nAnz - 1
                    ' The list uses the monospace font Courier New, so padding to 6 characters
                    ' right-aligns the numbers. Longer numbers are not cut.
                    sZeile = vWaBu(i)("BUCHNR").ToString.PadLeft(6) & ": " & vWaBu(i)("TITEL").ToString
                    lstWaBu.Items.Add(sZeile)
                Next
            Else
                ' This row is a message, not a medium. lblAnz stays 0, and that label is what
                ' cmdKill_Click checks, not the item count.
                sZeile = "Es gibt keine Medien die der Filterbedingung entsprechen!"
                lstWaBu.Items.Add(sZeile)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Anzeigefehler Er. Bib.")
        End Try
    End Sub

    '============================================= Druck ==========================================

    ' PrintPage - braucht ein eigenes Event (PrintPage)
    Private Sub DrPdWB_PrintPage(sender As Object, e As PrintPageEventArgs) Handles DrPdWB.PrintPage
        ' neue Seite aufbauen 
        drWB.NeueSeite(e.Graphics)

        ' Titel 
        If hDrInfo.nS = 1 Then
            drWB.Titel(e.Graphics)
        End If

        ' Text Wanderbibliothek 
        drWB.DrWanderBibliothek(e.Graphics)

        ' prüfen ob Seiten noch vorhanden (nicht nSMax verwenden, da dieses
        ' auch einen nicht anzudruckenden Wert haben kann!!!!
        If hDrInfo.nS > 0 Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

    End Sub

    '-------------------------------------Zugriffsfunktionen Berichtsverwaltung ----------------------

    Private Sub DrPdWB_EndPrint(sender As Object, e As PrintEventArgs) Handles DrPdWB.EndPrint
        With hDrInfo
            ' Resets the shared print state so the next print can start and no values are carried
            ' over.
            .nS = 0
            .nSMax = -1
            .iX = 0
            .nLang = 0
            .sKenn = ""
            .vwX = Nothing
        End With
    End Sub


End Class
