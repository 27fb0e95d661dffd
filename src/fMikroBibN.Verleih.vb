' Runs the lending tab and the user-search tab of the main form. After a user is chosen, each
' medium number entered is validated and looked up in vBuch. A free medium is lent to that user;
' one held by the same user goes through the mMbnVerl return-and-accounting calls; one held by
' anyone else is refused. The running balance is shown in lblSaldoE, and Escape settles a nonzero
' balance and resets the tab. State shared across the handlers is sLNr (the current user number as
' text), nXE (negative means medium entry is locked) and the dataset tables, which are refilled
' after each write so the views vEntl, vLes, vBuch and vRes show current database contents.
Imports System.Data
Imports System.Data.OleDb
Imports System.Text
Partial Public Class fMikroBibN
    Inherits System.Windows.Forms.Form

    ' Verleihmodul
    Private Sub txtMediumE_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMediumE.KeyDown
        ' Enter processes one medium number. It only does so while nXE is zero or more;
        ' VerleihFelderLeeren and the Escape branch set nXE to -1, which makes Enter do nothing
        ' until a user is selected again.
        If e.KeyCode = Keys.Enter Then
            If nXE < 0 Then Exit Sub
            Dim sMediumNummer As String
            sMediumNummer = Trim(txtMediumE.Text)
            If sMediumNummer = "" Then Exit Sub
            Dim nMedium As Integer
            ' BarCode returns a value below 1 for unusable input. A valid result is written back
            ' into the text box so the field shows the normalized number.
            nMedium = BarCode(txtMediumE, EAN13)
            If nMedium > 0 Then txtMediumE.Text = nMedium.ToString
            If nMedium < 1 Then
                Dim sMeld1 As String
                sMeld1 = "Sie haben eine ungültige Eingabe im Feld" & vbCrLf &
                    "für die Mediennummer gemacht!" & vbCrLf &
                    "Möglicherweise haben Sie eine Kundennummer" & vbCrLf &
                    "anstatt einer Mediennummer eingegeben."
                fMbnWarnung.Warnton(sMeld1)
                txtMediumE.Text = ""
                txtMediumE.Select()
                Exit Sub
            End If
            ' From here on every lookup uses the normalized number, not the raw typed text.
            sMediumNummer = nMedium.ToString()
            DB.BuchdatenInVBuch(sMediumNummer)
            Dim sMeld As String
            Dim sLesNr As String
            ' vBuch is read right after BuchdatenInVBuch, so an empty view means no medium with
            ' this number exists.
            If vBuch.Count < 1 Then
                sMeld = "Das Medium mit der Nummer " & sMediumNummer & vbCrLf &
                    "ist NICHT im Bestand dieser Bibliothek!"
                MsgBox(sMeld, MsgBoxStyle.Exclamation, "Ungültige Mediennummer")
                txtMediumE.Text = ""
                txtMediumE.Select()
                Exit Sub
            End If
            Dim dZwSaldo As Double
            ' A DBNull in LNR means no user holds the medium, which selects the lending path. Any
            ' other value is a user number and selects one of the two branches below.
            If vBuch.Item(0)("LNR") Is System.DBNull.Value Then ' Buch ist frei, Reservierung und eventuell Entlehnung aufheben ?
                ' A False result from ReservierungInAusleihe aborts the loan before anything is
                ' marked, and the field is cleared for the next entry.
                If Not mMbnVerl.ReservierungInAusleihe(sMediumNummer) Then
                    txtMediumE.Text = ""
                    txtMediumE.Select()
                    Exit Sub
                End If
                ' A non-empty result is used as the text of a Yes/No question. Answering No
                ' aborts, and answering Yes continues with the loan.
                sLesNr = mMbnVerl.Wiederentlehnung(sMediumNummer) ' Eventuell Entlehnung des immer noch nicht zurueck gegebenen Buches aufheben
                If sLesNr <> "" Then
                    Dim nBie As Integer
                    nBie = MsgBox(sLesNr, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Schon einmal gelesen")
                    If nBie = MsgBoxResult.No Then
                        txtMediumE.Text = ""
                        txtMediumE.Select()
                        Exit Sub
                    End If
                End If
                ' The order matters: the medium is marked first, then the balance is computed,
                ' then it is shown.
                mMbnVerl.MediumVerborgen(sMediumNummer)                  ' Medium aus vBuch als verborgt markieren
                dZwSaldo = mMbnVerl.BuchKostenImVorausAR()   ' Saldo berechnen
                mMbnVerl.SaldoAnzeigen(lblSaldoE, dZwSaldo)
            Else ' Buch ist nicht frei
                ' CInt(sLNr) requires sLNr to hold digits. sLNr comes from the bracketed number
                ' that BenutzerNummerAusName extracts from the selected list entry.
                If CInt(sLNr) = CInt(vBuch.Item(0)("LNR")) Then 'Buch ist schon von dem gewaehlten Leser reserviert worden
                    ' When the holder equals the current user, these five mMbnVerl calls run in
                    ' this fixed order. The balance is computed last, with vBuch, vLes and
                    ' flAktion, and then displayed.
                    mMbnVerl.IstDasMediumReserviert(sMediumNummer)       ' Reservierung loeschen
                    mMbnVerl.ZeigeBeilagen(sMediumNummer)            ' Eventuell die Beilagenliste drucken
                    mMbnVerl.BuchZurueck(sMediumNummer)              ' Buchdaten der Ausleihe anfuegen (etDR)
                    mMbnVerl.StatistikAktualisieren(sMediumNummer)                   ' Statistikdaten auf den neuesten Stand bringen, mark in tBuch aktuell halten
                    dZwSaldo = mMbnVerl.BuchKostenAR(vBuch, vLes, flAktion)       ' Saldoberechnung und - anzeige
                    mMbnVerl.SaldoAnzeigen(lblSaldoE, dZwSaldo)
                Else
                    ' The medium is held by another user, whose number is quoted twice in the
                    ' message. Nothing is changed in the database.
                    Dim sLNrRes As String
                    sLNrRes = vBuch.Item(0)("LNR").ToString
                    sMeld = "Dieses Medium ist noch vom Leser " & sLNrRes & " entliehen!" & vbCrLf &
                    "Es kann daher nicht entlehnt werden!" & vbCrLf &
                    "Wenn Sie es dennoch ausgeben wollen, müssen Sie es" & vbCrLf &
                    "erst beim Leser " & sLNrRes & " zurückgeben und abrechnen!"
                    MsgBox(sMeld, MsgBoxStyle.Exclamation, "Medium noch entlehnt")
                End If
            End If
            lblEntlAnzE.Text = vEntl.Count.ToString
            txtMediumE.Text = ""
            ' nXE counts the media processed for this user. Any value of zero or more keeps medium
            ' entry open.
            nXE = nXE + 1                                                ' Neues (leeres Feld) melden
            ' All four tables are refilled so the views reflect what the preceding calls wrote.
            ' Clearing each table first keeps Fill from adding rows to the ones already loaded.
            dsDB.Tables("tEntl").Clear()                                       ' Lesejournaltabelle (vEntl,combo list) leeren
            daEntl.Fill(dsDB.Tables("tEntl"))                                  ' Lesejournaltabelle (vEntl,combo list) neu füllen
            dsDB.Tables("tLes").Clear()                               ' Benutzertabelle (vLes) leeren
            daLes.Fill(dsDB.Tables("tLes"))                           ' Benutzertabelle (vLes) neu füllen
            dsDB.Tables("tBuch").Clear()                      ' Gesamte Buchtabelle leeren
            daBuch.Fill(dsDB.Tables("tBuch"))                 ' Gesamte Buchtabelle neu füllen
            dsDB.Tables("tRes").Clear()                                ' Lesertabelle clear, wird für vRes verwendet
            daRes.Fill(dsDB.Tables("tRes"))                            ' Lesertabelle füllen, wird für vRes verwendet
            ' The count is taken again after tEntl is refilled, so the label shows the database
            ' state after this medium.
            lblEntlAnzE.Text = vEntl.Count.ToString
        End If
        ' Escape ends the session for the current user, settling the balance first if needed.
        If e.KeyCode = Keys.Escape Then
            Dim sZwSaldo As String
            sZwSaldo = Trim(lblSaldoE.Text)
            If sZwSaldo <> "" Then
                Dim dZwSaldo As Double
                ' CDbl parses the text that SaldoAnzeigen wrote, so the label text must be a
                ' number in the current culture's format.
                dZwSaldo = CDbl(sZwSaldo)
                ' Amounts within 0.009 of zero count as settled. For example, 0.005 is skipped,
                ' while -0.50 or 1.20 is passed to Abrechnen.
                If dZwSaldo < (-0.009) Or dZwSaldo > 0.009 Then
                    fMbnZahlen.Abrechnen(dZwSaldo)
                End If
            End If
            VerleihFelderLeeren()
            lstNameE.Enabled = True
            EntlehnTastenAus()
            ' The filter LNR=-1 empties the lending grid until a real user number is filtered
            ' again.
            vEntl.RowFilter = "LNR=-1"
            nXE = -1
            ' Clearing sLNr makes the user-dependent buttons on this tab take their "no user"
            ' path.
            sLNr = ""
        End If
    End Sub

    Private Sub grdEntl_RowStateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowStateChangedEventArgs) Handles grdEntl.RowStateChanged
        ' Each change in grid row state returns focus to whichever entry field matches the current
        ' nXE state.
        SetzeEingabemarke()
    End Sub

    ''' <summary>
    ''' Appends the typed text to the current user's existing remark, on a new line, and stores the
    ''' combined text. For example, an existing "A" plus the input "B" is saved as "A", CRLF, "B".
    ''' Row 0 of vLes is read as the current user's record. Blank input saves nothing.
    ''' </summary>
    Private Sub cmdBemE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBemE.Click
        Dim sZwBem, sMeld, sTitel As String
        Dim sBem As New StringBuilder(500)
        If sLNr <> "" Then
            If vLes.Item(0)("LBEM") IsNot System.DBNull.Value Then
                sBem.Append(Trim(vLes.Item(0)("LBEM").ToString) & vbCrLf)
            End If
            sMeld = "Bemerkung zum aktuellen Benutzer"
            sTitel = "Bemerkung eintragen"
            sZwBem = InputBox(sMeld, sTitel)
            If Trim(sZwBem) <> "" Then
                sBem.Append(sZwBem)
                Dim sCmd As String
                ' OleDb binds ? placeholders by position, not by name, so the AddWithValue calls
                ' must stay in the order LBEM, then LNR.
                sCmd = "UPDATE tLeser SET LBEM=? WHERE LNR=?;"
                Using cmdBem As New OleDbCommand(sCmd, cnDB)
                    cmdBem.Parameters.AddWithValue("@LBEM", sBem.ToString)
                    cmdBem.Parameters.AddWithValue("@LNR", CInt(sLNr))
                    cmdBem.ExecuteNonQuery()
                End Using
                ' tLes is refilled so vLes shows the new remark the next time it is read.
                dsDB.Tables("tLes").Clear()                                'Benutzertabelle (vLes) leeren
                daLes.Fill(dsDB.Tables("tLes"))   'Benutzertabelle (vLes) neu füllen
            End If
        Else
            MsgBox("Es ist kein Benutzer gewählt," & vbCrLf &
                   "zu dem Bemerkungen angefügt werden könnten.", MsgBoxStyle.Information, "Bemekung eintragen")
        End If
        txtMediumE.Select()
    End Sub

    ''' <summary>
    ''' hDrInfo.sKenn acts as a busy flag for printing: a non-empty value blocks a new job. This
    ''' handler sets it to "Entlehnungen" and clears it itself only when the dialog is cancelled.
    ''' </summary>
    Private Sub cmdDruckE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDruckE.Click
        If grdEntl.RowCount < 1 Then
            MsgBox("Es gibt keine entliehenen Medien," & vbCrLf &
                   "daher wird nichts gedruckt!", MsgBoxStyle.Information, "Drucker besetzt")
            SetzeEingabemarke()
            Exit Sub
        End If
        If hDrInfo.sKenn <> "" Then
            MsgBox("Es ist noch ein Druckvorgang aktiv." & vbCrLf &
               "Bitte warten Sie bis der Ausdruck beendet ist und starten Sie dann " &
               "den Druck neuerlich.", MsgBoxStyle.Information,
               "Drucker besetzt")
            SetzeEingabemarke()
            Exit Sub
        End If
        ' nSMax is preset to 1. After the dialog, a value below 1 is read as a cancelled print.
        hDrInfo.nLang = -1                     'Länge wird später festgelegt
        hDrInfo.nSMax = 1                      'Seitenmaximum wird später festgelegt
        hDrInfo.sKenn = "Entlehnungen"
        fMbnDruck.Text = "Entlehnungen drucken"
        fMbnDruck.ShowDialog()
        If hDrInfo.nSMax < 1 Then
            hDrInfo.sKenn = ""
            MsgBox("Der Druck wurde Abgebrochen!", MsgBoxStyle.Exclamation, "Drucken")
            Exit Sub
        End If
        drDR.sDrTitel = "Entlehnungen"                 'Titel für Druckausgabe
        drDR.bQuer = False                            'Normales Hochformat
        ' The printer is configured with the title and portrait setting above before Print is
        ' started.
        drDR.DruckerEinstellen(DrPdDR)
        DrPdDR.Print()
        SetzeEingabemarke()
    End Sub

    ''' <summary>
    ''' Adds a reservation for the current user. The entered number must be an integer, must pass
    ''' BuchInBibliothek, must currently be lent to a different user and must not already be
    ''' reserved. Each failed check shows a message and stops.
    ''' </summary>
    Private Sub cmdResNeuE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResNeuE.Click

        If sLNr = "" Then
            SetzeEingabemarke()
            Exit Sub
        End If
        Dim sSuch, sZwL, sTit As String
        sSuch = "Für den aktuellen Benutzer" & vbCrLf &
                       "das Medium mit der folgenden Nummer reservieren"
        sZwL = Trim(InputBox(sSuch, "Reservieren"))
        If sZwL = "" Then
            SetzeEingabemarke()
            Exit Sub
        End If
        Try
            Dim nTestZahl As Integer   ' Tests auf Zahleneingabe
            ' The conversion serves only as a numeric test. Input such as "12a" makes CInt throw,
            ' which leads to the message in the Catch block.
            nTestZahl = CInt(sZwL)
        Catch ex As Exception
            sSuch = "Die Eigabe ist keine Zahl!" & vbCrLf &
                "Es wird keine Reservierung vorgenommen!"
            MsgBox(sSuch, MsgBoxStyle.Exclamation, "Ungültige Eingabe")
            SetzeEingabemarke()
            Exit Sub
        End Try

        If DB.BuchInBibliothek(sZwL) = False Then
            sSuch = "Das Medium ist nicht im Bestand der Bücherei!" & vbCrLf &
            "Es wird keine Reservierung vorgenommen!"
            MsgBox(sSuch, MsgBoxStyle.Exclamation, "Ungültige Eingabe")
            SetzeEingabemarke()
            Exit Sub
        End If
        Dim sCmd As String
        Dim nResLes As Integer
        Try
            sCmd = "SELECT LNR FROM tBuch WHERE BUCHNR=?;"
            Using cmdRes As New OleDbCommand(sCmd, cnDB)
                cmdRes.Parameters.AddWithValue("@BUCHNR", CInt(sZwL))
                Dim sResLNr As String
                ' A DBNull LNR turns into an empty string through ToString. That is why an empty
                ' string here means the medium is not lent, and only lent media can be reserved.
                sResLNr = cmdRes.ExecuteScalar.ToString
                If sResLNr = "" Then
                    sSuch = "Das Medium " & sZwL & " ist nicht entliehen!" & vbCrLf &
                        "Es wird keine Reservierung vorgenommen!"
                    MsgBox(sSuch, MsgBoxStyle.Exclamation, "Ungültige Eingabe")
                    SetzeEingabemarke()
                    Exit Sub
                Else
                    nResLes = CInt(sResLNr)
                    ' A medium the current user already holds cannot be reserved by that same
                    ' user.
                    If nResLes = CInt(sLNr) Then
                        sSuch = "Das Medium " & sZwL & " ist zur Zeit " & vbCrLf &
                        "an den aktuellen Benutzer verborgt!" & vbCrLf &
                        "Es wird keine Reservierung vorgenommen!"
                        MsgBox(sSuch, MsgBoxStyle.Exclamation, "Ungültige Eingabe")
                        SetzeEingabemarke()
                        Exit Sub
                    End If
                End If
            End Using
        Catch ex As Exception
            sTit = "Fehler beim Suchen einer Reservierung"
            MsgBox(ex.Message, MsgBoxStyle.Critical, sTit)
        End Try
        ' A positive result is the number of the user who already holds a reservation, so each
        ' medium carries at most one reservation through this path.
        nResLes = mMbnVerl.MediumReserviert(sZwL)
        If nResLes > 0 Then
            sSuch = "Das Medium " & sZwL & " ist bereits" & vbCrLf &
            "für den Leser Nr: " & nResLes.ToString & " reserviert!" & vbCrLf &
            "Es wird keine weitere Reservierung vorgenommen!"
            MsgBox(sSuch, MsgBoxStyle.Exclamation, "Medium schon reserviert")
            SetzeEingabemarke()
            Exit Sub
        End If
        Try
            ' The placeholders are bound by position: BUCHNR first, then LNR.
            sCmd = "INSERT INTO tRes (BUCHNR,LNR) VALUES(?,?);"
            Using cmdRes As New OleDbCommand(sCmd, cnDB)
                cmdRes.Parameters.AddWithValue("@BUCHNR", CInt(sZwL))
                cmdRes.Parameters.AddWithValue("@LNR", CInt(sLNr))
                cmdRes.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            sTit = "Fehler beim Speichern einer Reservierung"
            MsgBox(ex.Message, MsgBoxStyle.Critical, sTit)
        End Try
        ' tRes is refilled so vRes includes the new reservation.
        dsDB.Tables("tRes").Clear()                                'Reservierungstabelle leeren (vRes Ansicht)
        daRes.Fill(dsDB.Tables("tRes"))           'Reservierungstabelle neu füllen (vRes Ansicht)
        SetzeEingabemarke()
    End Sub

    ''' <summary>
    ''' The reservation dialog opens only when a user is selected.
    ''' </summary>
    Private Sub cmdResE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdResE.Click
        If sLNr = "" Then
            MsgBox("Es ist kein Benutzer ausgewählt!", MsgBoxStyle.Information, "Reservierungen")
            SetzeEingabemarke()
            Exit Sub
        End If

        fMbnRes.ShowDialog()
        SetzeEingabemarke()
    End Sub

    ''' <summary>
    ''' The reading-history dialog opens only if the current user's WIDENT flag is true. Without a
    ''' selected user the button does nothing, not even move the focus.
    ''' </summary>
    Private Sub cmdGelesenE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGelesenE.Click
        If sLNr <> "" Then
            If Not CBool(vLes.Item(0)("WIDENT")) Then
                MsgBox("Der Benutzer hat die Ausgabe der Entlehndaten" & vbCrLf &
                       "NICHT gestattet!", MsgBoxStyle.Exclamation, "")
            Else
                fMbnWidEnt.ShowDialog()
            End If
            txtMediumE.Select()
        End If
    End Sub

    Private Sub cmdHeute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHeute.Click
        fDheute.ShowDialog()
    End Sub

    ''' <summary>
    ''' A non-negative nXE means a user is active, so focus goes to the medium field. Otherwise it
    ''' goes to the user number field.
    ''' </summary>
    Private Sub SetzeEingabemarke()
        If nXE >= 0 Then
            txtMediumE.Select()
        Else
            txtLNrE.Select()
        End If
    End Sub

    ''' <summary>
    ''' Returns the lending tab to its "choose a user" state. The user number field gets the active
    ''' colour cVRLA, all display labels are blanked and greyed, and nXE is set to -1, which locks
    ''' the Enter handler for media.
    ''' </summary>
    Private Sub VerleihFelderLeeren()
        txtLNrE.Text = ""
        txtLNrE.BackColor = cVRLA
        lstNameE.Text = ""
        lstNameE.BackColor = cVRL
        txtMediumE.Text = ""
        txtMediumE.BackColor = cVRL
        lblSaldoE.Text = ""
        lblSaldoE.BackColor = cGRAU
        lblEntlAnzE.Text = ""
        lblEntlAnzE.BackColor = cGRAU
        lblZuletztE.Text = ""
        lblZuletztE.BackColor = cGRAU
        lblLgrE.Text = ""
        lblLgrE.BackColor = cGRAU
        lblMitLeserE.Text = ""
        lblMitLeserE.BackColor = cGRAU
        lblJKE.Text = ""
        lblJKE.BackColor = cGRAU
        lblEBookE.Text = ""
        lblEBookE.BackColor = cGRAU
        lblEntlJE.Text = ""
        lblEntlJE.BackColor = cGRAU
        lblResDaE.Text = ""
        lblResDaE.BackColor = cGRAU
        lblResE.Text = ""
        lblResE.BackColor = cGRAU
        txtLNrE.Select()        ' Benutzernummer Cursor setzen
        nXE = -1                            ' Mögliche Eingaben für Verleih sperren
    End Sub

    ''' <summary>
    ''' Builds "LName, LAdr  [sLNr]". The bracketed number matches the format that
    ''' BenutzerNummerAusName parses back out.
    ''' </summary>
    Private Function HoleLesername() As String
        ' Name des eingesteckten Lesers auffrischen
        Dim sName As New StringBuilder(100)
        sName.Append(vLes.Item(0)("LName"))
        sName.Append(", ")
        sName.Append(vLes.Item(0)("LAdr"))
        sName.Append("  [")
        sName.Append(sLNr)
        sName.Append("]")
        HoleLesername = sName.ToString()
    End Function

    ''' <summary>
    ''' Extracts the text between the first "[" and the first "]" of the combo box text into sLNr.
    ''' For example, "A  [42]" gives i1=4 and i2=7, so Mid(s, 5, 2) returns "42". sLNr stays empty
    ''' if "[" is the first character, if a bracket is missing, or if nothing lies between the
    ''' brackets.
    ''' </summary>
    Private Sub BenutzerNummerAusName()
        ' Die Nummer (sLNr) des jeweils aktuellen Benutzers, eingetragen in das ComboBoxfeld
        sLNr = ""                                                          ' Vorlöschung der Nummer des jeweils aktuellen Benutzers, eingetragen in das ComboBoxfeld lstNameE
        Dim sMeld As String
        sMeld = Trim(lstNameE.Text)
        If sMeld = "" Then Exit Sub
        Dim i1, i2 As Integer
        i1 = InStr(sMeld, "[")
        i2 = InStr(sMeld, "]")
        If i1 > 1 And i2 > (i1 + 1) Then
            sLNr = Mid(sMeld, i1 + 1, i2 - i1 - 1)                                 ' Nummer des jeweils aktuellen Benutzers, sLNr, eingetragen in das ComboBoxfeld lstNameE
        End If
    End Sub

    ''' <summary>
    ''' Switches the highlight from the user fields to medium entry; cVRLA marks the active field,
    ''' as in VerleihFelderLeeren.
    ''' </summary>
    Private Sub FeldfarbeMedieneingabe()
        txtLNrE.BackColor = cVRL
        lstNameE.BackColor = cVRL
        txtMediumE.BackColor = cVRLA
        lblEntlAnzE.BackColor = cVRLA
        lblLgrE.BackColor = cGRAUH
    End Sub

    ''' <summary>
    ''' Fills the user combo box with one entry per tLeser row, ordered by FNAME and then VNAME.
    ''' </summary>
    Private Sub FuelleBenutzerListe()
        lstNameE.Items.Clear()                    ' Sammlung an Eintragungen leeren
        Dim sCmd As String
        ' The SQL builds each entry with a trailing "  [LNR]", the bracket format that
        ' BenutzerNummerAusName relies on to recover the number.
        sCmd = "SELECT FNAME & ' ' & VNAME & ', ' & STRASSE & ', ' & ORT & '  [' &  LNR & ']' AS LName FROM tLeser ORDER BY FNAME,VNAME;"
        Using cmdBen As New OleDbCommand(sCmd, cnDB)
            Dim drBen As OleDbDataReader
            drBen = cmdBen.ExecuteReader
            If drBen.HasRows = True Then
                Do While drBen.Read
                    lstNameE.Items.Add(drBen("LName").ToString)                    ' Sammlung an lstName Eintragungen füllen
                Loop
            End If
            drBen.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Disables every user-dependent lending button. EntlehnTastenEin is its counterpart.
    ''' </summary>
    Private Sub EntlehnTastenAus()
        cmdBemE.Enabled = False
        cmdDruckE.Enabled = False
        cmdResE.Enabled = False
        cmdGelesenE.Enabled = False
        cmdResNeuE.Enabled = False
    End Sub

    Private Sub EntlehnTastenEin()
        cmdBemE.Enabled = True
        cmdResE.Enabled = True
        cmdResNeuE.Enabled = True
        cmdGelesenE.Enabled = True
        ' The print button is enabled only when flDrVrl is True. The other four buttons are always
        ' enabled.
        If flDrVrl = True Then cmdDruckE.Enabled = True
    End Sub

    ''' <summary>
    ''' The count label is left blank when the filtered view is empty and shows the number
    ''' otherwise. Any exception from setting the filter is reported in a message box.
    ''' </summary>
    Private Sub ZeigeEntlehnungen()
        ' Entlehnungen des Benutzers ins Datagrid übertragen
        Dim nMax As Integer
        Try
            vEntl.RowFilter = "LNR=" & sLNr
            nMax = vEntl.Count                         ' Anzahl der Entlehndaten eines Lesers ermitteln
            If nMax > 0 Then
                lblEntlAnzE.Text = nMax.ToString
            Else
                lblEntlAnzE.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in ZeigeEntlehnungen")
        End Try
    End Sub

    ''' <summary>
    ''' Validates the optional user number range before filtering. A "bis" value without a "von"
    ''' value is rejected, and each value that is present is converted with BarCode using EAN8 and
    ''' written back to its field.
    ''' </summary>
    Private Sub cmdSuchB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSuchB.Click
        BenutzerSuchFelderNormalfarbe()
        Dim sVonNr, sBisNr As String
        sVonNr = Trim(txtVonNrB.Text)
        sBisNr = Trim(txtBisNrB.Text)
        If sVonNr <> "" Or sBisNr <> "" Then
            Dim sText1 As String
            sText1 = "Fehler in den Feldern für die Benutzernummer"
            If sVonNr = "" Then
                MsgBox("Das Feld 'von Nr.' ist leer, das Feld 'bis Nr. nicht'!", MsgBoxStyle.Information, sText1)
                txtVonNrB.Select()
                Exit Sub
            End If
            Dim nVonNr, nBisNr As Integer
            nVonNr = BarCode(txtVonNrB, EAN8)
            If nVonNr < 1 Then
                MsgBox("Das Feld 'von Nr.' enthält eine ungültigen Wert!", MsgBoxStyle.Information, sText1)
                txtVonNrB.Select()
                Exit Sub
            End If
            txtVonNrB.Text = nVonNr.ToString
            If sBisNr <> "" Then
                nBisNr = BarCode(txtBisNrB, EAN8)
                If nBisNr < 1 Then
                    MsgBox("Das Feld 'bis Nr.' enthält eine ungültigen Wert!", MsgBoxStyle.Information, sText1)
                    txtBisNrB.Select()
                    Exit Sub
                End If
                txtBisNrB.Text = nBisNr.ToString
            End If
        End If
        ' The filter string comes from BenutzerFilter. The remark and time-card buttons are
        ' enabled only when at least one user matches.
        vBen.RowFilter = BenutzerFilter()
        lblAnzB.Text = vBen.Count.ToString

        If vBen.Count > 0 Then
            cmdBemB.Enabled = True
            cmdJKB.Enabled = True
        Else
            cmdBemB.Enabled = False
            cmdJKB.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Clears the search fields and removes the filter, so vBen shows every user.
    ''' </summary>
    Private Sub cmdAlleB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAlleB.Click
        BenutzerSuchfelderLeeren()
        vBen.RowFilter = ""                              'vBen ("tLeser" Dataview)
        lblAnzB.Text = vBen.Count.ToString
        If vBen.Count > 0 Then
            cmdBemB.Enabled = True
            cmdJKB.Enabled = True
        Else
            cmdBemB.Enabled = False
            cmdJKB.Enabled = False
        End If
    End Sub

    Private Sub cmdMarkB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMarkB.Click

        ' The grid's markings are taken over first, so the LMARK=True filter that follows sees the
        ' current selection.
        MarkierungUebernehmen(grdBen)
        BenutzerSuchFelderNormalfarbe()
        vBen.RowFilter = "LMARK=True"
        lblAnzB.Text = vBen.Count.ToString
        If vBen.Count > 0 Then
            cmdBemB.Enabled = True
            cmdJKB.Enabled = True
        Else
            cmdBemB.Enabled = False
            cmdJKB.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' The button caption records whether the selected user has a remark. "Bemerkung löschen"
    ''' stores an empty LBEM; any other caption prompts for text and replaces the remark outright,
    ''' unlike cmdBemE, which appends. Caption and label colour change only after the UPDATE
    ''' succeeds, so the caption matches what was stored.
    ''' </summary>
    Private Sub cmdBemB_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdBemB.Click

        If grdBen.SelectedRows.Count = 0 Then Exit Sub
        Dim sLesNr As String = grdBen.SelectedRows(0).Cells("LNr").Value.ToString
        If cmdBemB.Text = "Bemerkung löschen" Then
            Dim sCmd As String
            sCmd = "UPDATE tLeser SET LBEM='' WHERE LNR = ?;"
            Try
                Using cmdLes As New OleDb.OleDbCommand(sCmd, cnDB)
                    cmdLes.Parameters.AddWithValue("@LNR", CInt(sLesNr))
                    cmdLes.ExecuteNonQuery()
                End Using
                lblBemB.Text = ""
                lblBemB.BackColor = cBEN
                cmdBemB.Text = "Bemerkung eintragen"
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Löschen einer Bemerkung")
            End Try
        Else
            Dim sZwBem As String
            sZwBem = InputBox("Folgende Bemerkung zum ausgewählten Benutzer eintragen ", "Bemerkungen eintragen")
            If sZwBem <> "" Then
                Dim sCmdB As String
                sCmdB = "UPDATE tLeser SET LBEM=? WHERE LNR = ?;"
                Try
                    Using cmdLes As New OleDb.OleDbCommand(sCmdB, cnDB)
                        cmdLes.Parameters.AddWithValue("@LBEM", sZwBem)
                        cmdLes.Parameters.AddWithValue("@LNR", CInt(sLesNr))
                        cmdLes.ExecuteNonQuery()
                    End Using
                    lblBemB.Text = sZwBem
                    lblBemB.BackColor = cROSA
                    cmdBemB.Text = "Bemerkung löschen"
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Löschen einer Bemerkung")
                End Try
            Else
                MsgBox("Es wurde keine Bemerkung eingetragen!" & vbCrLf &
                       "Es wird nichts gespeichert!", MsgBoxStyle.Information, "Bemerkungen zum Benutzer")
            End If
        End If

    End Sub

    ''' <summary>
    ''' The caption chooses between paying for a time card (Jahreskarte) and removing one
    ''' (KillJahreskarte).
    ''' </summary>
    Private Sub cmdJKB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdJKB.Click

        If grdBen.SelectedRows.Count = 0 Then Exit Sub
        If cmdJKB.Text = "Zeitkarte bezahlen" Then
            Jahreskarte()
        Else
            KillJahreskarte()
        End If

    End Sub

    ''' <summary>
    ''' The LNr of the first selected grid row is passed to LeserAnzeigen. An empty value is
    ''' skipped.
    ''' </summary>
    Private Sub cmdZeigB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdZeigB.Click
        If grdBen.SelectedCells.Count > 0 Then
            Dim sBNr As String = grdBen.SelectedRows(0).Cells("LNr").Value.ToString
            If sBNr.Length > 0 Then fMbnLeser.LeserAnzeigen(sBNr)
        End If
    End Sub

    Private Sub cmdNeuB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNeuB.Click
        fMbnLeser.LeserAnzeigen("0")          ' neuen Benutzer anlegen
    End Sub

End Class
