' Runs a stocktaking pass over the tBuch table. On load it copies BUCHNR, TITEL, AUTOR, SYS, PLATZ
' and INVENT into a table tINV in the shared dataset and shows it through the sorted view vIX.
' That view is filtered on the INVENT flag chosen by the two radio buttons, plus an optional
' search string. Each code scanned into txtMedium is checked against tINV and flagged in the
' database by Inventarisieren, and tINV is then refilled so the grid and counters follow. Suchen
' only builds the filter text into the field sSuch and DatenAnzeigen applies it, so callers run
' Suchen before DatenAnzeigen. Printing hands vIX to the shared hDrInfo record and the drP helper,
' and the EndPrint handler clears that record again.
Imports System.Data.OleDb
Imports System.Data.SqlTypes
Imports System.Drawing.Printing

Public Class fMbnInventur

    ''' <summary>
    ''' Row filters on the INVENT column; DatenAnzeigen and Inventarisieren join them with further
    ''' clauses using AND.
    ''' </summary>
    Private Const ISINV As String = "(INVENT=True)"
    Private Const NOINV As String = "(INVENT=False)"
    Private daIX As OleDbDataAdapter
    ''' <summary>
    ''' Replaced in DatenLaden by a view on tINV sorted by BUCHNR; the grid is bound to it, so its
    ''' RowFilter decides what the grid shows.
    ''' </summary>
    Private vIX As DataView = New DataView
    ''' <summary>
    ''' Holds the search clauses built by Suchen, without the INVENT part; an empty string means no
    ''' search restriction.
    ''' </summary>
    Private sSuch As String = ""    '# aktueller Suchstring
    Private drP As New DR

#Region "Formularverwaltung"

    Private Sub fMbnInventur_Load(sender As Object, e As EventArgs) Handles Me.Load
        '# zentriert anzeigen
        Me.CenterToParent()

        ' DatenLaden must run before the grid is bound below, because it replaces vIX with the
        ' view on the loaded table.
        DatenLaden()
        SuchFelderLeeren()
        AnzeigeFelderLeeren()
        If flDruck = False Then cmdDruck.Enabled = False
        txtMedium.Text = ""
        lblAnzIV.Text = ""
        '# Grid füllen:
        grdInv.DataSource = vIX
        '# anzeigen
        DatenAnzeigen()
        '# Cursor ins Barcodefeld
        txtMedium.Select()
    End Sub

    Private Sub fMbnInventur_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' tINV is removed from the shared dataset so that Tables.Add("tINV") in DatenLaden does
        ' not fail on a duplicate name the next time the form is opened.
        dsDB.Tables.Remove("tINV")  '# Karteikarten
        vIX.Dispose()
        daIX.Dispose()
    End Sub

    Private Sub cmdRet_Click(sender As Object, e As EventArgs) Handles cmdRet.Click
        Me.Close()
    End Sub

#End Region

#Region "Inventieren"

    Private Sub txtMedium_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMedium.KeyDown
        Dim nNrM As Long    '# neu eingelesene Buchnummer
        Dim sFehler As String

        lblRot.Visible = False
        ' Every key first hides the red marker; only Return goes on to read the code.
        If e.KeyCode <> Keys.Return Then Exit Sub
        ' A BarCode result below 1 counts as rejected: the field is emptied and the red marker is
        ' shown.
        nNrM = BarCode(txtMedium, EAN13)
        If nNrM < 1 Then
            fMbnWarnung.Warnton("Der Mediencode wurde nicht angenommen!")
            txtMedium.Select()
            txtMedium.Text = ""
            lblRot.Visible = True
            Exit Sub
        End If
        '# Medium inventarisieren:
        sFehler = Inventarisieren(nNrM)
        ' A non-empty result means the medium was already flagged, was not found with INVENT False
        ' in tINV, or the database step failed; the field text is kept so the entry can be
        ' checked.
        If sFehler <> "" Then
            sFehler = "ACHTUNG!" & vbNewLine & "Fehler beim Inventarisieren!" & vbNewLine & sFehler
            lblRot.Visible = True
            fMbnWarnung.Warnton(sFehler)
            txtMedium.Select()
            Exit Sub
        End If
        ' On success the medium's details are shown, the search is rebuilt from the current
        ' fields, and the grid and counters are refreshed from the reloaded tINV.
        LetztesMediumAnzeigen(nNrM)
        '# Suche auffrischen:
        Suchen()
        DatenAnzeigen()
        ' lblBNr ends up with the raw scanned text, replacing the number that
        ' LetztesMediumAnzeigen wrote there.
        lblBNr.Text = txtMedium.Text
        txtMedium.Text = ""
        txtMedium.Select()
    End Sub

    Private Sub cmdInvNeu_Click(sender As Object, e As EventArgs) Handles cmdInvNeu.Click
        Dim sMsg As String
        Dim sSql As String

        sMsg = "ACHTUNG!" & vbNewLine & _
            "Sind Sie sicher, dass Sie eine Inventur NEU beginnen wollen?" & vbNewLine & _
            "Die Kennung aller bisher als inventarisiert gekennzeichneten Medien wird entfernt!"
        ' Confirmation comes first because the following UPDATE statements touch every row of
        ' tBuch.
        If MsgBox(sMsg, vbQuestion + vbYesNo + vbCritical, "Neue Inventur") = vbNo Then Exit Sub
        Cursor.Current = Cursors.WaitCursor

        '# Inventur-Flag löschen:
        sSql = "UPDATE tBuch SET INVENT=False;"
        ' Step one clears the flag on every row; step two then sets it again on rows whose LNR is
        ' greater than zero. Either step ends the handler on error, and the two are not run in one
        ' transaction, so a failure in step two leaves step one's result in place.
        Try
            Using cmd = New OleDbCommand(sSql, cnDB)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            sMsg = "Fehler beim Löschen der Inventurflags"
            MsgBox(ex.Message, vbCritical, sMsg)
            Cursor.Current = Cursors.Default
            Exit Sub
        End Try
        '# Alle als inventarisiert kennzeichnen
        sSql = "UPDATE tBuch SET INVENT=True WHERE LNR>0;"
        Try
            Using cmd = New OleDbCommand(sSql, cnDB)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            sMsg = "Fehler beim Setzen der Inventurflags"
            MsgBox(ex.Message, vbCritical, sMsg)
            Cursor.Current = Cursors.Default
            Exit Sub
        End Try

        '# Tabelle aufdatieren, anzeigen aufdatieren:
        dsDB.Tables("tINV").Clear()
        ' tINV is refilled from the database so the local flags match the two updates above.
        daIX.Fill(dsDB.Tables("tINV"))
        ' Checking rbtIV may raise its CheckedChanged handler; the explicit DatenAnzeigen below
        ' also covers the case where it was already checked, and it runs after the search has been
        ' reset.
        rbtIV.Checked = True
        SuchFelderLeeren()
        sSuch = ""
        DatenAnzeigen()

        Cursor.Current = Cursors.Default
        sMsg = "Die Inventur kann jetzt gestartet werden."
        MsgBox(sMsg, vbOKOnly + vbInformation, "Neue Inventur")
        txtMedium.Select()
    End Sub

    Private Sub cmdSuch_Click(sender As Object, e As EventArgs) Handles cmdSuch.Click
        SuchFelderNormalfarbe()
        Suchen()
        DatenAnzeigen()
        txtMedium.Select()
    End Sub

    Private Sub cmdAlle_Click(sender As Object, e As EventArgs) Handles cmdAlle.Click
        SuchFelderLeeren()
        ' Clearing sSuch directly, without Suchen, drops the search and leaves only the INVENT
        ' filter.
        sSuch = ""
        DatenAnzeigen()
        txtMedium.Select()
    End Sub

    '========================================= Print ====================================================

    Dim WithEvents DrPDP As New Printing.PrintDocument

    Private Sub cmdDruck_Click(sender As Object, e As EventArgs) Handles cmdDruck.Click
        Dim sTitel As String

        ' vIX.Count reflects the current RowFilter, so the list handed to the print job is exactly
        ' the set of rows on screen.
        If vIX.Count < 1 Then
            MsgBox("Die Inventur-Liste ist leer!" & vbNewLine & _
                   "Es gibt keine Daten zum Ausdrucken!", vbInformation, "Keine verfügbaren Daten")
            Exit Sub
        End If
        '# Ist zur Zeit ein Druckvorgang aktiv?
        If hDrInfo.sKenn <> "" Then
            ' A non-empty hDrInfo.sKenn marks a running print job; DrPDP_EndPrint resets it to
            ' empty.
            MsgBox("Es ist noch ein Druckvorgang aktiv." & vbNewLine & _
                   "Bitte warten Sie bis der Ausdruck beendet ist und starten Sie dann den Druck neuerlich.", _
                   vbExclamation, "Drucker besetzt")
            Exit Sub
        End If

        ' These hDrInfo values are set before the dialog; afterwards, an nSMax below 1 is taken as
        ' a cancelled print.
        hDrInfo.nLang = -1
        hDrInfo.nSMax = 10
        hDrInfo.vwX = vIX
        If rbtIV.Checked = True Then
            sTitel = "Bereits inventarisierte Medien"
            fMbnDruck.Text = sTitel & " drucken"
        Else
            sTitel = "Noch nicht inventarisierte Medien"
            fMbnDruck.Text = sTitel & " drucken"
        End If
        ' fMbnDruck is shown modally, with a caption matching the selected radio button.
        fMbnDruck.ShowDialog()
        If hDrInfo.nSMax < 1 Then
            MsgBox("Der Druck wurde Abgebrochen!", vbExclamation, "Drucken")
            Exit Sub
        End If

        drP.sDrTitel = sTitel
        drP.bQuer = False
        ' sKenn is set only once printing really starts, so a cancelled dialog leaves no job
        ' marked active.
        hDrInfo.sKenn = "Inventur"
        drP.DruckerEinstellen(DrPDP)
        DrPDP.Print()
    End Sub

    ''' <summary>
    ''' Called once per page: drP starts a page, draws the title only while hDrInfo.nS is 1, then
    ''' draws the inventory rows. A positive nS afterwards requests another page, and zero or less
    ''' ends the job.
    ''' </summary>
    Private Sub DrPDP_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles DrPDP.PrintPage
        drP.NeueSeite(e.Graphics)
        If hDrInfo.nS = 1 Then drP.Titel(e.Graphics)
        drP.DrInventar(e.Graphics)
        '# solange ungedruckte Zeilen vorhanden - weitermachen:
        If hDrInfo.nS > 0 Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

    ''' <summary>
    ''' Resets every hDrInfo field used by this print, including sKenn, so cmdDruck_Click accepts
    ''' the next job.
    ''' </summary>
    Private Sub DrPDP_EndPrint(sender As Object, e As Printing.PrintEventArgs) Handles DrPDP.EndPrint
        '# Druckvariable löschen:
        With hDrInfo
            .nS = 0
            .nSMax = -1
            .iX = 0
            .nLang = 0
            .sKenn = ""
            .vwX = Nothing
        End With
    End Sub

#End Region

#Region "Anzeigen"

    ''' <summary>
    ''' Selecting one radio button raises CheckedChanged on both; only the newly checked one reacts,
    ''' so the display refreshes once.
    ''' </summary>
    Private Sub rbtIV_CheckedChanged(sender As Object, e As EventArgs) Handles rbtIV.CheckedChanged
        If rbtIV.Checked = True Then
            DatenAnzeigen()
            txtMedium.Select()
        End If
    End Sub

    Private Sub rbtNI_CheckedChanged(sender As Object, e As EventArgs) Handles rbtNI.CheckedChanged
        If rbtNI.Checked = True Then
            DatenAnzeigen()
            txtMedium.Select()
        End If
    End Sub

    ''' <summary>
    ''' Loads the whole tBuch selection once into the new table tINV. The adapter is kept in daIX so
    ''' later code can refill the same table with Clear and Fill. If Add or Fill throws, the message
    ''' is shown and the form continues with whatever was already set up.
    ''' </summary>
    Private Sub DatenLaden()

        Dim sSql As String
        Dim dtI As DataTable

        sSql = "SELECT BUCHNR,TITEL,AUTOR,SYS,PLATZ,INVENT FROM tBuch;"
        Try
            daIX = New OleDbDataAdapter(sSql, cnDB)
            dtI = dsDB.Tables.Add("tINV")   '# wird für die Inventur eigenständig geladen
            daIX.Fill(dtI)
            vIX = New DataView(dsDB.Tables("tINV"))
            vIX.Sort = "BUCHNR"
            ' lblAlle shows the total row count, taken before any RowFilter is set.
            lblAlle.Text = vIX.Count.ToString
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Fehler in Inventur.DatenLaden()")
        End Try

    End Sub

    ''' <summary>
    ''' Computes two counts. lblAnzIV is the number of flagged rows in tINV regardless of the
    ''' search, taken from a temporary view. lblAnz counts vIX after the radio-button INVENT filter
    ''' is combined with sSuch. Example: with rbtNI checked and sSuch "(BUCHNR=17)", the filter
    ''' becomes "(INVENT=False) AND (BUCHNR=17)".
    ''' </summary>
    Private Sub DatenAnzeigen()
        Dim sKenn As String
        Try
            Using vIV As New DataView(dsDB.Tables("tINV"))
                vIV.RowFilter = ISINV
                lblAnzIV.Text = vIV.Count.ToString
            End Using

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Fehler: Inventur/Anzeigen1")
        End Try
        '# Anzeige Filtertabelle:
        Try
            If rbtIV.Checked = True Then
                sKenn = ISINV
            Else
                sKenn = NOINV
            End If
            If sSuch = "" Then      ' No Search Data
                vIX.RowFilter = sKenn
            Else
                vIX.RowFilter = sKenn & " AND " & sSuch
            End If
            lblAnz.Text = vIX.Count.ToString
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Fehler: Inventur/Anzeigen2")
        End Try
    End Sub

    ''' <summary>
    ''' Reads the medium directly from tBuch, not from tINV, and fills the display labels. AUTOR and
    ''' PLATZ may be DBNull and then become empty text, while TITEL and SYS are assigned as read. If
    ''' no row matches, all display labels are cleared and turned blue.
    ''' </summary>
    Private Sub LetztesMediumAnzeigen(nNrM As Long)
        Dim sSql As String
        Dim sNrM As String = nNrM.ToString

        lblBNr.Text = sNrM
        Try
            sSql = "SELECT SYS,PLATZ,TITEL,AUTOR FROM tBuch WHERE BUCHNR=" & sNrM & ";"
            Using cmd = New OleDbCommand(sSql, cnDB)
                Dim dr As OleDbDataReader
                dr = cmd.ExecuteReader
                '# Datenfelder zuweisen:
                If dr.HasRows Then
                    dr.Read()
                    lblTitel.Text = dr.Item("TITEL")
                    If IsDBNull(dr.Item("AUTOR")) = True Then
                        lblAutor.Text = ""
                    Else
                        lblAutor.Text = dr.Item("AUTOR")
                    End If
                    lblSys.Text = dr.Item("SYS")
                    If IsDBNull(dr.Item("PLATZ")) = True Then
                        lblPlatz.Text = ""
                    Else
                        lblPlatz.Text = dr.Item("PLATZ")
                    End If
                Else    '# Medium nicht im Bestand
                    AnzeigeFelderLeeren()
                End If
                dr.Close()
            End Using
        Catch ex As Exception
            Dim sMsg As String = "Fehler in LetztesMediumAnzeigen()"
            MsgBox(ex.Message, vbCritical, sMsg)
            Err.Clear()
        End Try

    End Sub

#End Region

#Region "Suchen"

    ''' <summary>
    ''' Builds a DataView filter from the six search fields and joins each non-empty criterion with
    ''' AND. bIV records whether a clause already exists, so the first clause gets no leading AND.
    ''' </summary>
    Private Sub Suchen()
        Dim sVonNr As String = ""
        Dim sBisNr As String = ""
        Dim sTit As String = ""
        Dim sAut As String = ""
        Dim sSys As String = ""
        Dim sPlatz As String = ""
        ' This local sSuch shadows the field; the result reaches the field only at the end,
        ' through Me.sSuch.
        Dim sSuch As String = ""
        Dim bIV As Boolean = False

        sVonNr = Trim(txtVonNr.Text)
        sBisNr = Trim(txtBisNr.Text)
        sTit = Trim(txtTitel.Text)
        sAut = Trim(txtAutor.Text)
        sSys = Trim(txtSys.Text)
        sPlatz = Trim(txtPlatzS.Text)

        '# Mit Nummer suchen (einfache Where-Klausel):
        If sVonNr <> "" And Val(sVonNr) > 0 Then
            ' A range is used only when the upper number is larger than the lower one. Example:
            ' Von 100 with Bis 150 gives (BUCHNR>=100) AND (BUCHNR<=150), while Bis empty or 90
            ' gives (BUCHNR=100). A Von value whose Val is 0 or less adds no number clause.
            If sBisNr <> "" And Val(sBisNr) > Val(sVonNr) Then
                sSuch = "(BUCHNR>=" & sVonNr & ") AND (BUCHNR<=" & sBisNr & ")"
            Else
                sSuch = "(BUCHNR=" & sVonNr & ")"
            End If
            bIV = True
        End If
        '# Mit Titel suchen (like)
        If sTit <> "" Then
            If bIV = True Then sSuch = sSuch & " AND "
            ' FilterWert doubles single quotes and brackets wildcards, so the text stays inside the
            ' DataView Like literal; the % on both sides matches the text anywhere.
            sSuch = sSuch & "(TITEL Like '%" & fMikroBibN.FilterWert(sTit) & "%')"
            bIV = True
        End If
        '# Mit Autor suchen (like)
        If sAut <> "" Then
            If bIV = True Then sSuch = sSuch & " AND "
            sSuch = sSuch & "(AUTOR Like '%" & fMikroBibN.FilterWert(sAut) & "%')"
            bIV = True
        End If
        '# Mit System suchen (like)
        If sSys <> "" Then
            If bIV = True Then sSuch = sSuch & " AND "
            ' Example: Titel "Rose" and System "A1", with no number, give (TITEL Like '%Rose%')
            ' AND (SYS Like '%A1%').
            sSuch = sSuch & "(SYS Like '%" & fMikroBibN.FilterWert(sSys) & "%')"
            bIV = True
        End If
        '# Mit Standort suchen (like)
        If sPlatz <> "" Then
            If bIV = True Then sSuch = sSuch & " AND "
            sSuch = sSuch & "(PLATZ Like '%" & fMikroBibN.FilterWert(sPlatz) & "%')"
            bIV = True
        End If
        '# Gesamtes Suchkriterium - bis hierher
        Me.sSuch = sSuch
    End Sub

#End Region

#Region "Inventarisieren"

    ''' <summary>
    ''' Returns an empty string on success, otherwise an error text for the caller to show. The
    ''' local tINV is checked first: a row with INVENT True and this BUCHNR means the medium was
    ''' already counted, and no row with INVENT False means the number is unknown. Only after that
    ''' is tBuch updated and tINV reloaded in full, so the next scan sees the new flag.
    ''' </summary>
    Private Function Inventarisieren(nBNr As Long) As String
        '# Parameter:    Buchnummer
        '# Ergebnis:     Fehlerstring (wenn kein Fehler - Leerstring)
        Dim sSql As String
        Dim sFehler As String = ""
        Dim sBNr As String = nBNr.ToString


        '# Überprüfen, ob die Buchnummer wirklich ein Inventar ist:
        Dim sSuch = " AND (BUCHNR = " & sBNr & ")"
        Try
            Using vwX = New DataView(dsDB.Tables("tINV"))
                vwX.RowFilter = ISINV & sSuch
                If vwX.Count > 0 Then
                    sFehler = "Das Medium mit der Nummer " & sBNr & " ist bereits inventarisiert!"
                    Return sFehler
                End If
                vwX.RowFilter = NOINV & sSuch
                If vwX.Count < 1 Then
                    sFehler = "Das Medium mit der Nummer " & sBNr & " ist nicht im Bestand der Bibliothek!"
                    Return sFehler
                End If
            End Using
        Catch ex As Exception
            Dim sMsg As String = "Fehler beim Inventarisieren (1)"
            sFehler = ex.Message & vbNewLine & sMsg
        End Try
        '# In Datenbank inventarisieren:
        Try
            sSql = "UPDATE tBuch SET INVENT = True WHERE BUCHNR=" & sBNr & ";"
            Using cmdI As New OleDbCommand(sSql, cnDB)
                cmdI.ExecuteNonQuery()
            End Using
            '# Datenanpassung:
            dsDB.Tables("tINV").Clear()
            ' The reload replaces all local rows, and vIX keeps its filter and evaluates it
            ' against the new rows.
            daIX.Fill(dsDB.Tables("tINV"))
            sFehler = ""
        Catch ex As Exception
            Dim sMsg As String = "Fehler beim Inventarisieren (2)"
            sFehler = ex.Message & vbNewLine & sMsg
        End Try
        Return sFehler
    End Function

#End Region

#Region "Formularsteuerung"

    ''' <summary>
    ''' Empties only the search inputs; sSuch is left alone, so callers clear it themselves where
    ''' needed.
    ''' </summary>
    Private Sub SuchFelderLeeren()
        txtVonNr.Text = ""
        txtBisNr.Text = ""
        txtTitel.Text = ""
        txtAutor.Text = ""
        txtSys.Text = ""
        txtPlatzS.Text = ""
        '# normal färben:
        SuchFelderNormalfarbe()
    End Sub

    ''' <summary>
    ''' Clears the last-medium labels and sets their background back to cBLAU.
    ''' </summary>
    Private Sub AnzeigeFelderLeeren()
        lblBNr.Text = ""
        lblTitel.Text = ""
        lblAutor.Text = ""
        lblSys.Text = ""
        lblPlatz.Text = ""
        '# BLAU
        AnzeigeFelderBlau()
    End Sub

    Private Sub AnzeigeFelderBlau()
        lblBNr.BackColor = cBLAU
        lblTitel.BackColor = cBLAU
        lblAutor.BackColor = cBLAU
        lblSys.BackColor = cBLAU
        lblPlatz.BackColor = cBLAU
    End Sub

    Private Sub AnzeigeFelderRot()
        lblBNr.BackColor = cROSA
        lblTitel.BackColor = cROSA
        lblAutor.BackColor = cROSA
        lblSys.BackColor = cROSA
        lblPlatz.BackColor = cROSA
    End Sub

    ''' <summary>
    ''' Undoes the pink background that the KeyDown handlers give a search field once it is typed
    ''' in.
    ''' </summary>
    Private Sub SuchFelderNormalfarbe()
        txtVonNr.BackColor = cMED
        txtBisNr.BackColor = cMED
        txtTitel.BackColor = cMED
        txtAutor.BackColor = cMED
        txtSys.BackColor = cMED
        txtPlatzS.BackColor = cMED
    End Sub

#End Region

#Region "Suchparameter"

    '# Suchparameter reagieren auf Enter:
    Private Sub txtVonNr_KeyDown(sender As Object, e As KeyEventArgs) Handles txtVonNr.KeyDown
        Dim nNrM As Long    '# eingelesene Buchnummer

        ' Any key marks the field pink as edited. On Return the entry must pass BarCode, otherwise
        ' it is cleared and a warning sounds; a valid entry moves focus to txtBisNr.
        txtVonNr.BackColor = cROSA
        If e.KeyCode <> Keys.Return Then Exit Sub
        nNrM = BarCode(txtVonNr, EAN13)
        If nNrM < 1 Then
            fMbnWarnung.Warnton("Der Mediencode wurde nicht angenommen!")
            txtVonNr.Select()
            txtVonNr.Text = ""
            Exit Sub
        End If
        txtBisNr.Select()
    End Sub

    Private Sub txtBisNr_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBisNr.KeyDown
        Dim nNrM As Long

        txtBisNr.BackColor = cROSA
        If e.KeyCode <> Keys.Return Then Exit Sub
        nNrM = BarCode(txtBisNr, EAN13)
        If nNrM < 1 Then
            fMbnWarnung.Warnton("")
            txtBisNr.Select()
            txtBisNr.Text = ""
            Exit Sub
        End If
        ' Focus moves to the search button, so a second Return presses it and starts the search.
        If e.KeyCode = Keys.Return Then cmdSuch.Select()
    End Sub

    Private Sub txtTitel_KeyDown(sender As Object, e As KeyEventArgs) Handles txtTitel.KeyDown

        txtTitel.BackColor = cROSA
        ' The text criteria need no validation; Return only moves focus to cmdSuch.
        If e.KeyCode = Keys.Return Then cmdSuch.Select()
    End Sub

    Private Sub txtAutor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtAutor.KeyDown
        txtAutor.BackColor = cROSA
        If e.KeyCode = Keys.Return Then cmdSuch.Select()
    End Sub

    Private Sub txtSys_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSys.KeyDown
        txtSys.BackColor = cROSA
        If e.KeyCode = Keys.Return Then cmdSuch.Select()
    End Sub

    Private Sub txtPlatzS_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPlatzS.KeyDown
        txtPlatzS.BackColor = cROSA
        If e.KeyCode = Keys.Return Then cmdSuch.Select()
    End Sub

#End Region

End Class
