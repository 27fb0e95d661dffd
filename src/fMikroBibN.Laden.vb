' Runs the lending desk's main form: loading it sets up the tabs, disables controls for restricted
' users, clears the entry fields and binds the reader, media and loan grids. A loan starts in one
' of two ways: by pressing Enter in the reader-number box, or by leaving the name list. Both paths
' resolve sLNr, load the reader into vLes, show that reader's loans, unlock the loan buttons and
' set nXE to 0. nXE is the shared loan state: -1 means no reader is chosen, and 0 or more means a
' loan is open. Closing the form and overwriting the reader both check this state, and switching
' tabs reloads that tab's data and moves the focus.
Partial Public Class fMikroBibN
    Inherits System.Windows.Forms.Form

    Public WithEvents lbbEBookE As Label
    Public WithEvents lblEBookE As Label
    Public WithEvents txtArt As TextBox
    Public WithEvents lbbArt As Label
    Public WithEvents cmdAusM As Button
    Public WithEvents cmdMedNrNeuM As Button
    Public WithEvents chkDbFil As CheckBox
    Public WithEvents cmdAkGebImp As Button
    Public WithEvents cmdAkGebExp As Button
    Public WithEvents cmdAktWeiter As Button
    Private WithEvents FtpUp As Net.WebClient
    Private WithEvents DrPdDR As New Printing.PrintDocument

    Private Sub fMikroBibN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CenterToScreen()
        Text = " MikroBibN - Verleih"
        ' With owner drawing, every tab header is painted by tbMbN_DrawItem, which passes the work
        ' to TabKopf.
        tbMbN.DrawMode = TabDrawMode.OwnerDrawFixed
        tbVerl.Text = "Verleih"
        tbBen.Text = "Benutzer"
        tbMed.Text = "Medien"
        tbSysGeb.Text = "Systematik," & vbNewLine & "Gebühren"
        tbMahnStat.Text = "Mahnung," & vbNewLine & "Statistik"
        tbVerwLgr.Text = "Verwaltung," & vbNewLine & "Lesergruppen"
        ' The grids show only the columns defined for them, not one column per column of the bound
        ' table.
        grdEntl.AutoGenerateColumns = False
        grdBen.AutoGenerateColumns = False
        grdMed.AutoGenerateColumns = False
        grdSysGeb.AutoGenerateColumns = False
        lblDatenbank.Text = sDbFil
        lblSav.Text = sSavPfad

        ' The form opens on the lending tab before permissions are applied and the fields are
        ' filled.
        tbMbN.SelectedIndex = 0
        BerechtigungEinstellen()

        Call DruckenEinstellen()
        Call AnzeigefelderLeeren()                           'Texte in Anzeigefeldern löschen
        Call TabellenMitDatenFuellen()                       'Ausgabetabellen füllen
        ' The loan buttons stay off until a reader has been accepted, which is when
        ' EntlehnTastenEin turns them on.
        Call EntlehnTastenAus()
        SetzeEingabemarke()
        sSrtBen = ""
        sSrtMed = ""
        Me.ToolTipMedLnr()
    End Sub

    ''' <summary>
    ''' Attaches a hint to the media reader-number box, explaining that it accepts blank, a number,
    ''' e or n.
    ''' </summary>
    Private Sub ToolTipMedLnr()
        Dim tipMedLnr As New ToolTip
        'ToolTipeinstellungen
        tipMedLnr.AutoPopDelay = 5000
        tipMedLnr.InitialDelay = 700
        tipMedLnr.ReshowDelay = 500
        tipMedLnr.ShowAlways = True
        Dim ToolTipText As String = "leer = alle Medien laut Filter" & vbNewLine &
            "Zahl = Medien des Lesers anzeigen" & vbNewLine &
            "e = alle entliehenen Medien anzeigen" & vbNewLine &
            "n = alle nicht entliehenen Medien anzeigen"
        Call tipMedLnr.SetToolTip(txtLNrM, ToolTipText)
    End Sub

    Private Sub tbMbN_DrawItem(sender As Object, e As DrawItemEventArgs) Handles tbMbN.DrawItem
        Call TabKopf(sender, e)
    End Sub

    ''' <summary>
    ''' There are three outcomes. While a loan is open (nXE 0 or more), closing is refused with a
    ''' warning. When flExit is set, closing is cancelled and the end-program tab is shown instead.
    ''' Otherwise the form closes, and sDbFil is emptied if chkDbFil is ticked.
    ''' </summary>
    Private Sub fMikroBibN_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If nXE >= 0 Then
            MsgBox("Es ist noch ein Entlehnvorgang offen." & vbNewLine &
                   "Vor dem Beenden des Programmes die Entlehnung erst abschließen", MsgBoxStyle.Exclamation, "Mikrobib beenden")
            e.Cancel = True
        Else
            If flExit Then
                e.Cancel = True
                tbMbN.SelectedIndex = 6
            Else
                If chkDbFil.Checked Then sDbFil = ""
            End If
        End If
    End Sub

    Private Sub fMikroBibN_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Closing this form also closes fMbnStart, which is already open by this point. Mono
        ' ignores a Close while this modal form is still the active one: it runs after the dialog.
        fMbnStart.BeginInvoke(New MethodInvoker(AddressOf fMbnStart.Close))
    End Sub


    ''' <summary>
    ''' Each tab sets the window title, refreshes the data it needs and puts the focus on a starting
    ''' control.
    ''' </summary>
    Private Sub tbMbN_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tbMbN.SelectedIndexChanged
        Select Case tbMbN.SelectedIndex
            Case = 0
                Text = " MikroBibN - Verleih"
                ' The lending fields are cleared only when no loan is open, so returning to this
                ' tab during a loan keeps the reader that was entered.
                If nXE < 0 Then Call VerleihFelderLeeren()
                SetzeEingabemarke()

            Case = 1
                Text = " MikroBibN - Benutzer"
                Call LadeLeserDaten()
                ' The count is read after LadeLeserDaten has reloaded the data, so it matches the
                ' refreshed view.
                lblAnzB.Text = vBen.Count.ToString
                txtVonNrB.Select()

            Case = 2
                Text = " MikroBibN - Medien"
                Call LadeBuchDaten()
                lblAnzM.Text = vMed.Count.ToString
                txtVonNrM.Select()

            Case = 3
                Text = " MikroBibN - Mahnungen und Statistik"
                cmdMahnS.Select()
                chkMedienArtS.Checked = False
                lstMedArtS.Enabled = False
                lstMedArtS.Text = ""
                ' The caption shows the current date in the short date format.
                frmMedienS.Text = " Medienstatistik am heutigen Tag  (" & Today.ToShortDateString & ")"

            Case = 4
                Dim tSysEntfernt As New DataTable
                Dim tSysAngefuegt As New DataTable
                Text = " MikroBibN - Gebühren und Systematik"
                Call ZeigeAktion()
                Call ZeigeGebBasis()
                ' The grid is rebound to the tSys table of dsDB each time this tab is selected.
                grdSysGeb.DataSource = dsDB.Tables("tSys")
                cmdJKG.Select()

            Case = 5
                Text = " MikroBibN - Lesergruppen und Verwaltung"
                Call BibliotheksDatenAnzeigen()
                Call BibliotheksFelderZugang()
                cmdRes.Select()

            Case = 6
                Text = " MikroBibN - Programm beenden"
                cmdSichern.Select()
        End Select
    End Sub


    ''' <summary>
    ''' When bMitA is set, this switches off deleting, exporting, importing, fee and password
    ''' editing, and backup actions. The fee boxes are made read-only rather than disabled, so their
    ''' values remain visible. When bMitA is not set, nothing is changed.
    ''' </summary>
    Private Sub BerechtigungEinstellen()
        If bMitA Then
            Me.cmdKillB.Enabled = False
            Me.cmdKillListB.Enabled = False
            Me.cmdAlleMarkB.Enabled = False
            Me.cmdDemarkB.Enabled = False
            Me.cmdExportB.Enabled = False
            Me.cmdKilOldB.Enabled = False
            Me.cmdNeuM.Enabled = False
            Me.cmdKillM.Enabled = False
            Me.cmdKillListM.Enabled = False
            Me.cmdKillWabuM.Enabled = False
            Me.cmdExportM.Enabled = False
            Me.cmdImportM.Enabled = False
            Me.cmdMedNrNeuM.Enabled = False
            Me.cmdStstistikKillS.Enabled = False
            Me.chkVoraus.Enabled = False
            Me.chkNoEuro.Enabled = False
            Me.txtEinGeb.ReadOnly = True
            Me.txtJkGeb.ReadOnly = True
            Me.txtKulanz.ReadOnly = True
            Me.txtGebZr1.ReadOnly = True
            Me.cmdSavGebBasis.Enabled = False
            Me.cmdAkGebImp.Enabled = False
            Me.cmdAutorenListe.Enabled = False
            Me.cmdPwA.Enabled = False
            Me.cmdPwU.Enabled = False
            Me.cmdJahrAb.Enabled = False
            Me.cmdBibSav.Enabled = False
            Me.cmdExport.Enabled = False
            Me.cmdExcel.Enabled = False
            ' BibliotheksFelderZugang is also called each time the administration tab is opened.
            Call BibliotheksFelderZugang()
            Me.cmdKompakt.Enabled = False
            Me.cmdSichernNeu.Enabled = False
        End If
    End Sub

    Private Sub AnzeigefelderLeeren()
        Call VerleihFelderLeeren()                                 'Anzeigefelder in der Ausleihe löschen
        Call BenutzerFelderLeeren()
        Call MedienFelderLeeren()
        Call BerichtsZeitenEinstellen()
    End Sub

    ''' <summary>
    ''' Fills the data behind the grids and then binds them; vEntl starts out filtered to an empty
    ''' view.
    ''' </summary>
    Private Sub TabellenMitDatenFuellen()                    'Benutzer und Medientabelle auf Bildschirm anzeigen

        ' Mono binds the grid's columns only when it is bound: tBen and tMed get their columns first.
        Call LadeLeserDaten()
        Call LadeBuchDaten()
        grdBen.DataSource = vBen
        grdMed.DataSource = vMed
        grdEntl.DataSource = vEntl
        ' The loan grid shows nothing until a reader is chosen. The reader-number box rejects -1
        ' as input, so no valid entry uses this value.
        vEntl.RowFilter = "LNR=-1"                          'leere Entlehntabelle
        lblEntlAnzE.Text = ""
        ' Only the media count is set here; the reader count is set when the Benutzer tab is
        ' opened.
        lblAnzM.Text = vMed.Count.ToString
        Call FuelleBenutzerListe()
        Call LstMedArtFuellen()                                  'Mediaarten in die Combo füllen
        Call LstOgrFuellen()
    End Sub


    ''' <summary>
    ''' On Enter with no reader chosen, a blank box sends the focus to the name list. Otherwise the
    ''' input is normalised by BarCode, checked, and used to look up the reader. Enter during an
    ''' open loan restores the accepted number. Escape resets everything while nXE is 0 or -1; above
    ''' 0 it does nothing here.
    ''' </summary>
    Private Sub txtLNrE_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLNrE.KeyDown
        Dim sAnzZ As String = ""
        If e.KeyCode = Keys.Enter Then                                       'Enter (Ausleihfenster)
            If nXE = -1 Then
                sAnzZ = Trim(txtLNrE.Text)                           'Benutzernummer feststellen
                If sAnzZ = "" Then                                   'wenn leer Benutzernamen-Eingabe anspringen
                    lstNameE.Select()
                Else
                    ' The box is overwritten with the normalised value from BarCode, so the field
                    ' shows what is actually looked up.
                    sAnzZ = BarCode(txtLNrE, EAN8)
                    txtLNrE.Text = sAnzZ                             'Bennutzernummer in die Maske schreiben
                    sLNr = sAnzZ
                    If sAnzZ = "" Or sAnzZ = "0" Or sAnzZ = "-1" Then
                        Dim sMMld As String = "Sie haben eine ungültige Eingabe im Feld" & vbNewLine &
                                              "für die Benutzernummer gemacht!" & vbNewLine &
                                              "Möglicherweise haben Sie eine Mediennummer" & vbNewLine &
                                              "anstatt einer Kundennummer eingegeben."
                        fMbnWarnung.Warnton(sMMld)
                        ' sLNr was already set from the input before it was checked, so it must be
                        ' cleared again here.
                        sLNr = ""
                        txtLNrE.Text = ""
                        txtLNrE.Select()
                        Exit Sub
                    Else
                        Call LeserdatenInVLes()
                    End If


                    ' LeserdatenInVLes fills vLes from sLNr; an empty view means no reader has
                    ' that number.
                    If vLes.Count < 1 Then                                        'Benutzer aufgespührt?
                        Dim Antwort As String = "Der Benutzer mit der Nummer " & sLNr & vbNewLine &  'nein, Fehlermeldung
                                                "ist nicht Mitglied in dieser Bibliothek!"
                        MsgBox(Antwort, MsgBoxStyle.Exclamation, "Falsche Benutzernummer")
                        ' nXE stays -1, so pressing Enter again starts a fresh lookup.
                        nXE = -1                                                     'Benutzereingabe nochmal anbieten
                        sLNr = ""
                        sAnzZ = ""
                        Exit Sub
                    Else                                                             'ja, weiter...
                        lstNameE.Text = HoleLesername()                              'Benuter aus vLes kopieren
                        ZeigeEntlehnungen()
                        Call ZeigeBenutzerE()                                        'Benutzerdaten in das Formular kopieren
                        FeldfarbeMedieneingabe()                                     'Medienlabels gelb
                        lstNameE.Enabled = False
                        EntlehnTastenEin()                                           'Tasten freigeben
                        ' From here on, closing the form, retyping the reader number and clearing
                        ' on tab change are all blocked until the loan ends.
                        nXE = 0
                        txtMediumE.Select()
                    End If
                End If
            Else
                Dim sMMld As String = "Sie haben versucht eine eingetragene" & vbNewLine &
                                      "Benutzernummer zu überschreiben!" & vbNewLine &
                                      "Das ist während einer Entlehnung nicht erlaubt!"
                fMbnWarnung.Warnton(sMMld)
                ' The number that was overwritten is put back from sLNr, which still holds the
                ' accepted reader.
                txtLNrE.Text = sLNr
                txtMediumE.Select()
            End If
        End If

        If e.KeyCode = Keys.Escape Then                                             'Escape im Ausleihfenster
            If nXE <= 0 Then
                Call VerleihFelderLeeren()
                nXE = -1
                sLNr = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' The name path runs only while no reader is chosen and the number box is empty. A typed
    ''' number takes priority, so in that case leaving the list does nothing.
    ''' </summary>
    Private Sub lstNameE_Leave(sender As Object, e As EventArgs) Handles lstNameE.Leave

        If nXE < 0 Then
            sLNr = Trim(txtLNrE.Text)
            If nXE = -1 And sLNr = "" Then
                ' If the name is also blank, the focus goes back to the number box, which is
                ' highlighted for input.
                If Trim(lstNameE.Text) = "" Then                                    'wenn Benutzernamen-Eingabe leer
                    lstNameE.BackColor = cVRL
                    txtLNrE.Select()
                    txtLNrE.Text = ""
                    txtLNrE.BackColor = cVRLA
                    Exit Sub
                End If

                ' BenutzerNummerAusName sets sLNr from the name typed into the list.
                Call BenutzerNummerAusName()
                txtLNrE.Text = sLNr
                txtLNrE.BackColor = cVRL
                lstNameE.BackColor = cVRL

                ' On this path an unknown reader shows up as an exception from LeserdatenInVLes,
                ' whereas the number path checks vLes.Count. Both failures lead to the same reset.
                Try
                    Call LeserdatenInVLes()
                Catch ex As Exception
                    MsgBox("Der Benutzer mit dem Namen " & lstNameE.Text & vbNewLine &
                           "ist nicht Mitglied in dieser Bibliothek!", MsgBoxStyle.Exclamation, "Falsche " _
                           & "Benutzernummer")
                    nXE = -1
                    sLNr = ""                                                     'Benutzereingabe ist falsch, nochmal anbieten
                    txtLNrE.Text = ""
                    txtLNrE.BackColor = cVRLA
                    lstNameE.Text = ""
                    lstNameE.BackColor = cVRL
                    txtLNrE.Select()
                    Exit Sub
                End Try

                ' This is the same start-of-loan sequence as the number path; the two must be kept
                ' in step.
                ZeigeEntlehnungen()
                Call ZeigeBenutzerE()
                FeldfarbeMedieneingabe()
                lstNameE.Enabled = False
                EntlehnTastenEin()                                                  'Tasten freigeben
                nXE = 0
                txtMediumE.Select()
            End If
        End If
    End Sub

    Private Sub lstNameE_KeyUp(sender As Object, e As KeyEventArgs) Handles lstNameE.KeyUp
        If e.KeyCode = Keys.Escape Then                                             'Escape im Ausleihfenster
            ' Escape in the name list cancels only while nXE is -1. Unlike the number box, it does
            ' not reset nXE.
            If nXE = -1 Then                                                'Vorgang abbrechen, zurück auf start
                Call VerleihFelderLeeren()
                sLNr = ""
                txtLNrE.Select()
            End If
        End If
    End Sub

    Private Sub lstNameE_KeyDown(sender As Object, e As KeyEventArgs) Handles lstNameE.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Moving the focus raises lstNameE_Leave, which performs the lookup by name.
            txtMediumE.Select()
        End If
    End Sub

    Private Sub lstNameE_Enter(sender As Object, e As EventArgs) Handles lstNameE.Enter
        ' The list is highlighted while it has the focus; the Leave paths set it back to cVRL.
        lstNameE.BackColor = cVRLA
    End Sub


End Class
