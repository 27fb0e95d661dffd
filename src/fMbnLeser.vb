Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.Text
Friend Class fMbnLeser

    Private bNeu, bKey As Boolean  'neu = neuen Leser anlegen, key = Eingaben geändert
    Private dJKalt As DateTime     'in dJKalt wird die am Beginn der Lesernummer-Änderung gültige JK gespeichert
    'Die Prozedur zur Anzeige und Änderung der Lesernummer wird aufgerufen
    'Muss vor Aufruf als Modal implementiert werden
    'für einen vorhandenen Leser wird die LeserNr übergeben bei neu = 0

    Public Sub LeserAnzeigen(ByVal sLNrL As String)
        Using Me
            'Neuer Leser soll angelegt werden: Lnr ist nicht defniert
            If CInt(sLNrL) < 1 Then
                bNeu = True
            Else
                bNeu = False
                txtLNr.Text = sLNrL 'Übergebene Nummer
            End If
            Me.ShowDialog()
        End Using
    End Sub

    Private Sub fMbnLeser_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        '
        'Die Werte für das Bearbeiten von Lesern werden beim Laden des Formulars festgelegt:
        '   1. Positionierung des Fensters auf dem Bildschirm
        '   2. Listen füllen für Ort und Lesergruppe
        '   3. Statistikfelder anzeigen oder unsichtbar machen
        '   4. Maske für die Eingabe von Lesern vorbereiten oder
        '   5. Maske für das Anzeigen von Lesern vorbereiten
        Me.CenterToScreen()
        ListenFuellen()         'Orte- und Lesergrupenliste füllen
        StatistikfelderEinAus() 'Statistikfelder ein- oder ausblenden
        If bNeu Then
            NeuenLeserVorbereiten() 'Eingabemaske vorbereiten
            bKey = False 'Noch keine Eingaben geändert
            txtLNr.Select() 'Eighestes Feld selektieren
            Exit Sub
        End If
        'Bisherigen Leser anzeigen
        LeserdatenLeeren()
        ZeigeLeserdaten() 'Die vorhandenen Daten vom Leser anzeigen
        ZeigeEntlehnungen()
        ZeigeReservierungen()
        bKey = False 'Key nach Laden der Daten zurücksetzen
        cmdRetB.Select()
    End Sub

    Private Sub cmdRetB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRetB.Click
        'Schaltfläche "Zurück" zum rückgängig Machen von Änderungen
        If bKey = True Then
            If (MsgBox("In einigen Feldern wurden Daten geändert," & vbCrLf & "Möchten Sie die Eingabemaske dennoch verlassen" & vbCrLf & "ohne diese Daten zu speichern (ja/nein)?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Offenene Benutzerdaten")) = MsgBoxResult.Yes Then Me.Close() 'Schließen ohne Abspeichern
        Else
            Me.Close() 'Keine Änderung => Schließen ohne Abspeichern
        End If
    End Sub

    Private Sub cmdSav_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdSav.Click
        'Neuen Leser anlegen oder Änderung an vorhandenem Leser speichern
        If EingabenOK() Then 'Die Eingaben sind korrekt
            If bNeu Then 'Neuen Leser anlegen
                LeserNeuAnlegen()   'Neuer Leser in Datei eintragen
                If Not bKey Then
                    NeuenLeserVorbereiten() 'Leserdaten-Eingabemaske für neuen Leser rücksetzen
                    bKey = False 'Noch keine Eingaben geändert
                    txtLNr.Select() 'Eighestes Feld selektieren für neuen Leser
                End If
            ElseIf bKey Then
                ZeitkartenBearbeiten()  'ZeitkartenInfo ändern
                LeserdatenSpeichern()   'Daten gegenüber DB ändern
                If Not bKey Then Me.Close() 'Closes as Default Cancel Button
            Else
                Me.Close() 'Closes as Default Cancel Button
            End If
        End If
    End Sub

    Private Sub cmdOrtNeu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOrtNeu.Click
        'Schaltfläche "Ort neu anlegen" => Formular "Ort und Lesergruppe anlegen" aufrufen, Orteliste aktualisieren
        fMbnLgrOrt.OrtLgrAnzeigen(0)    'Ort neu definieren
        ListenFuellen() 'Listen aktualisieren
    End Sub

    Private Sub txtLNr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLNr.KeyDown
        'Lesernummer-Feld wird soeben geöffnet
        Dim eventSender As System.Object = New Object
        If bNeu Then
            'Neuen Leser anlegen => Lesernummer eingeben
            txtLNr.BackColor = cROSA
            txtLNr.ForeColor = Color.Black
            If e.KeyCode = Keys.Return Then cmdNext_Click(eventSender, e)
            bKey = True
        End If
    End Sub


    Private Sub cmdNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdNext.Click
        Dim lNr As Integer  'Lesernummer die als nächste angezeigt werden soll
        bKey = True
        lNr = BarCode(txtLNr, EAN8)
        If lNr < 1 Then lNr = 1
        Dim LNrS As String 'LeserNummer als String
        LNrS = CStr(lNr)
        txtLNr.Text = LNrS

        'DataView zum Durchsearchen des Leser-Parents der Tabelle tBen erzeugen
        Using dvLeser As New DataView(dsDB.Tables("tBen"))
            dvLeser.Sort = "LNR" 'Spalte, nach der sortiert werden soll
            dvLeser.RowFilter = "LNR=" & LNrS 'Marken-Nummer, die angesprungen werden soll
            If dvLeser.Count > 0 Then 'Die Lesernummer exisiert bereits
                dvLeser.RowFilter = "LNR>=" & LNrS 'Alle Leser ab der Lesernummer, die angesprungen werden soll
                Dim i As Integer
                For i = 0 To dvLeser.Count - 1 'Alle Leser die auf die gesuchte Nummer folgen
                    If lNr <> CInt(dvLeser(i).Item("LNR")) Then Exit For 'Nächste Lesernummer gefunden
                    lNr = lNr + 1 'Die aktuelle LesernummerNummer ist belegt, nächste probieren
                Next i
                txtLNr.Text = CStr(lNr)
            End If
        End Using
        LeserdatenEingabeVorbereiten() 'Neuen Leser anlegen => Eingabemaske leeren, vorbereiten
        txtAnrede.Select()
    End Sub

    Private Sub cmdLast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLast.Click
        'Sucht die höchste Lesernummer und macht die nächstfolgende Nummer zur neuen Lesernummer
        ', Anlegen einer neuen Marke
        bKey = True
        Dim sFehler, sSql As String
        Try
            sSql = "SELECT Max(LNR) AS MaxLNR FROM tLeser;"
            Using cmd As New OleDbCommand(sSql, cnDB)
                Dim oMax As Object = cmd.ExecuteScalar
                If oMax Is Nothing OrElse oMax Is DBNull.Value Then oMax = 0
                txtLNr.Text = CStr(CInt(oMax) + 1)
            End Using
            LeserdatenEingabeVorbereiten() 'Neuen Leser anlegen => Eingabemaske leeren, vorbereiten
            txtAnrede.Select()
        Catch ex As Exception
            sFehler = "Fehler beim Suchen der letzten Lesernummer"
            MsgBox(ex.Message, MsgBoxStyle.Critical, sFehler)
        End Try
    End Sub


    Private Sub StatistikfelderEinAus()
        'Statistikfelder anzeigen oder nicht anzeigen
        If bNeu Then
            lblZuletzt.Visible = False
            lbbZuletzt.Visible = False
            lblLEntlJ.Visible = False
            lbbEntlJ.Visible = False
            lblLEntlA.Visible = False
            lbbLEntlA.Visible = False
            lblMahn.Visible = False
            lbbMahn.Visible = False
        Else
            lblZuletzt.Visible = True
            lbbZuletzt.Visible = True
            lblLEntlJ.Visible = True
            lbbEntlJ.Visible = True
            lblLEntlA.Visible = True
            lbbLEntlA.Visible = True
            lblMahn.Visible = True
            lbbMahn.Visible = True
        End If
    End Sub

    Private Sub ListenFuellen()
        'Alle Listen füllen
        Dim sSql, sZeile As String
        lstOrt.BeginUpdate()
        lstOrt.Items.Clear()
        sSql = "SELECT ORT,PLZ FROM tPlz Order BY ORT;"
        Using cmd As New OleDbCommand(sSql, cnDB)
            Dim Drt As OleDbDataReader = cmd.ExecuteReader
            If Drt.HasRows Then
                Do While Drt.Read
                    'Erste Spalte: Ort, Zweite Spalte: PLZ
                    sZeile = CStr(Drt.Item("ORT")) & ", " & CStr(Drt.Item("PLZ"))
                    lstOrt.Items.Add(sZeile) 'list wird als array-listText interpretiert
                Loop
            End If
            Drt.Close()
        End Using
        lstOrt.EndUpdate()
        lstLgr.Items.Clear() 'Lesergruppenliste leeren, füllen
        sSql = "SELECT LGR,LGRBEM FROM tLgr Order BY LGR;"
        Using cmd As New OleDbCommand(sSql, cnDB)
            Dim Drt As OleDbDataReader = cmd.ExecuteReader
            If Drt.HasRows Then
                Do While Drt.Read
                    'Erste Spalte: Lesergruppe, Zweite Spalte: Bemerkung
                    sZeile = CStr(Drt.Item("LGR")) & ": " & CStr(Drt.Item("LGRBEM"))
                    lstLgr.Items.Add(sZeile)
                Loop
            End If
            Drt.Close()
        End Using
    End Sub

    Private Sub NeuenLeserVorbereiten()
        'Form aktivieren für die Eingabe eines neuen Lesers
        Text = "Benutzer neu anlegen"                'Titel setzen
        txtLNr.BackColor = cROSA
        txtLNr.ForeColor = Color.Black
        txtLNr.Text = ""                     'txt-Feld für Lesernummer leeren
        txtLNr.ReadOnly = False              'txt-Feld für Lesernummer editierbar machen
        cmdNext.Enabled = True               'Schaltfläche "nächste freie Lesernummer" sichtbar machen
        cmdLast.Enabled = True               'Schaltfläche "Nummer anfügen" sichtbar machen
        cmdSav.Text = "Speichern"            'Text auf Schaltfläche auf "Speichern"

        '   Restliche Felder deaktivieren
        txtAnrede.Text = ""                     'txt-Feld für Anrede löschen
        txtAnrede.BackColor = cGRAU
        txtAnrede.Enabled = False
        txtFName.Text = ""                      'txt-Feld für Familiennamen löschen
        txtFName.BackColor = cGRAU
        txtFName.Enabled = False
        txtVName.Text = ""                      'txt-Feld für Vornamen löschen
        txtVName.BackColor = cGRAU
        txtVName.Enabled = False
        txtStrasse.Text = ""                    'txt-Feld für Straße löschen
        txtStrasse.BackColor = cGRAU
        txtStrasse.Enabled = False
        lstOrt.SelectedIndex = -1
        lstOrt.Text = ""                        'lst-Feld für Ort leeren
        lstOrt.BackColor = cGRAU
        lstOrt.Enabled = False
        lstLgr.SelectedIndex = -1
        lstLgr.Text = ""                        'lst-Feldlst für Lesergruppe leeren
        lstLgr.BackColor = cGRAU
        lstLgr.Enabled = False
        txtTel.Text = ""                        'txt-Feld für Telefon löschen
        txtTel.BackColor = cGRAU
        txtTel.Enabled = False
        txtEmail.Text = ""                      'txt-Feld für EMail löschen
        txtEmail.BackColor = cGRAU
        txtEmail.Enabled = False
        txtGebDat.Text = ""                     'txt-Feld für GebDatum löschen
        txtGebDat.BackColor = cGRAU
        txtGebDat.Enabled = False
        txtMitleser.Text = ""                   'txt-Feld für Anzahl Mitleser löschen
        txtMitleser.BackColor = cGRAU
        txtMitleser.Enabled = False
        txtJK.Text = ""                         'txt-Feld für ZeitkartenJahr löschen
        txtJK.BackColor = cGRAU
        txtEMED.Text = ""                         'txt-Feld für E-Medien-Jahr löschen
        txtEMED.BackColor = cGRAU
        txtEMNr.Text = ""                         'txt-Feld für E-Medien-Karten-Nummer löschen
        txtEMNr.BackColor = cGRAU
        txtJK.Enabled = False                   'txt-Feld für ZeitkartenJahr deaktivieren
        txtAnDat.Text = dHeute.ToShortDateString 'Anmeldedatum auf heute setzen
        txtSaldo.Text = "" 'Kontostand leeren
        txtSaldo.BackColor = cGRAU
        txtSaldo.Enabled = False                'Kontostand deaktivieren
        chkWEntl.Checked = False              'Check-Box "WEntl" löschen
        chkWEntl.Enabled = False              'Check-Box "WEntl" deaktivieren
        chkLMark.Checked = False              'Check-Box "LMark" löschen
        chkLMark.Enabled = False              'Check-Box "LMark" deaktivieren
        txtLBem.Text = "" 'Bemerkung leeren
        txtLBem.BackColor = cGRAU
        txtLBem.Enabled = False                 'Bemerkung deakivieren
        lstEntl.Items.Clear()                   'lstEntl-Liste leeren
        lstEntl.BackColor = cGRAU
        lstRes.Items.Clear()                    'lstRes-Liste leeren
        lstRes.BackColor = cGRAU
        lblZuletzt.Text = ""
        lblLEntlJ.Text = ""
        lblLEntlA.Text = ""
        lblMahn.Text = ""
        txtLNr.Select()
    End Sub

    Private Sub LeserdatenEingabeVorbereiten()
        txtLNr.BackColor = Color.Blue
        txtLNr.ForeColor = Color.White
        txtAnrede.BackColor = cBLAU
        txtAnrede.Enabled = True
        txtFName.BackColor = cBLAU
        txtFName.Enabled = True
        txtVName.BackColor = cBLAU
        txtVName.Enabled = True
        txtStrasse.BackColor = cBLAU
        txtStrasse.Enabled = True
        lstOrt.BackColor = cBLAU
        lstOrt.Enabled = True
        lstLgr.BackColor = cBLAU
        lstLgr.Enabled = True
        txtTel.BackColor = cBLAU
        txtTel.Enabled = True
        txtEmail.BackColor = cBLAU
        txtEmail.Enabled = True
        txtGebDat.BackColor = cBLAU
        txtGebDat.Enabled = True
        txtMitleser.BackColor = cBLAU
        txtMitleser.Enabled = True
        txtJK.BackColor = cBLAU
        txtJK.Enabled = True
        txtSaldo.BackColor = cBLAU
        txtSaldo.Enabled = True
        chkWEntl.Enabled = True
        chkLMark.Enabled = True
        txtLBem.BackColor = cBLAU
        txtLBem.Enabled = True
        lstEntl.BackColor = System.Drawing.ColorTranslator.FromWin32(14741728)
        lstRes.BackColor = cGRAUH
    End Sub

    Private Sub LeserdatenLeeren()
        'Form zum Anzeigen und Ändern der vorhandenen Leserdaten vorbereiten, noch keine Daten eintragen
        '
        'Titel setzen => Änderungen in Leserdaten werden vorbereitet
        Text = "Benutzerdaten anzeigen und ändern"
        'txt-Feld für Lesernummer deaktivieren
        txtLNr.BackColor = Color.Blue
        txtLNr.ForeColor = Color.White
        txtLNr.ReadOnly = True
        'Schaltflächenbereich festlegen
        chkLMark.Enabled = False 'Marken-Kontroll-Feld ausblenden
        cmdNext.Enabled = False
        cmdLast.Enabled = False
        cmdSav.Text = "Speichern und zurück"

        'Alle Daten- und Anzeigefelder der Form aktivieren und löschen
        txtAnrede.Text = ""                     'txt-Feld für Anrede löschen
        txtAnrede.BackColor = cBLAU
        txtAnrede.Enabled = True
        txtFName.Text = ""                      'txt-Feld für Familiennamen löschen
        txtFName.BackColor = cBLAU
        txtFName.Enabled = True
        txtVName.Text = ""                      'txt-Feld für Vornamen löschen
        txtVName.BackColor = cBLAU
        txtVName.Enabled = True
        txtStrasse.Text = ""                    'txt-Feld für Straße löschen
        txtStrasse.BackColor = cBLAU
        txtStrasse.Enabled = True
        lstOrt.Text = ""                        'cbo-Feld für Ort leeren
        lstOrt.BackColor = cBLAU
        lstOrt.Enabled = True
        lstLgr.Text = ""                        'cbo-Feldlst für Lesergruppe leeren
        lstLgr.BackColor = cBLAU
        lstLgr.Enabled = True
        txtTel.Text = ""                        'txt-Feld für Telefon löschen
        txtTel.BackColor = cBLAU
        txtTel.Enabled = True
        txtEmail.Text = ""                      'txt-Feld für EMail löschen
        txtEmail.BackColor = cBLAU
        txtEmail.Enabled = True
        txtGebDat.Text = ""                     'txt-Feld für GebDatum löschen
        txtGebDat.BackColor = cBLAU
        txtGebDat.Enabled = True
        txtMitleser.Text = ""                   'txt-Feld für Anzahl Mitleser löschen
        txtMitleser.BackColor = cBLAU
        txtMitleser.Enabled = True
        txtJK.Text = ""                         'txt-Feld für ZeitkartenJahr löschen
        txtJK.BackColor = cBLAU
        txtJK.Enabled = True
        txtEMED.Text = ""                         'txt-Feld für E-Medien-Jahr löschen
        txtEMED.BackColor = cBLAU
        txtEMED.Enabled = True
        txtEMNr.Text = ""                         'txt-Feld für E-Medien-Karten-Nummer löschen
        txtEMNr.BackColor = cBLAU
        txtEMNr.Enabled = True
        txtAnDat.Text = "" 'Anmeldedatum noch nicht als aktuelles Tagesdatum wählen
        txtSaldo.Text = "" 'Kontostand leeren
        txtSaldo.BackColor = cBLAU
        txtSaldo.Enabled = True                'Kontostand aktivieren
        chkWEntl.Checked = False              'Check-Box "WEntl" löschen
        chkWEntl.Enabled = True              'Check-Box "WEntl" aktivieren
        chkLMark.Checked = False              'Check-Box "LMark" löschen
        chkLMark.Enabled = True              'Check-Box "LMark" aktivieren
        txtLBem.Text = "" 'Bemerkung leeren
        txtLBem.BackColor = cBLAU
        txtLBem.Enabled = True                 'Bemerkung aktivieren
        lstEntl.Items.Clear()                   'lstEntl-Liste leeren
        lstEntl.BackColor = System.Drawing.ColorTranslator.FromWin32(14741728)
        lstRes.Items.Clear()                    'lstRes-Liste leeren
        lstRes.BackColor = cGRAUH
        lblZuletzt.Text = ""
        lblLEntlJ.Text = ""
        lblLEntlA.Text = ""
        lblMahn.Text = ""
    End Sub

    Private Sub ZeigeLeserdaten()
        'Leser wird durch Search-Aktionen vom System übergeben
        'Die Leserdaten werden am Bildschirm angezeigt,
        'Verarbeitung der Leserdaten
        '
        Dim sTTmp, sSql As String
        Dim nMiL As Integer 'Anzahl der Mitleser
        Dim dBTr As Double
        Dim dTmp As Date

        sSql = "SELECT tLeser.*, PLZ, LGRBEM FROM tLgr INNER JOIN " &
                "(tPlz INNER JOIN tLeser ON tPlz.ORT = tLeser.ORT) ON " &
                "tLgr.LGR = tLeser.LGR WHERE tLeser.LNR=" & txtLNr.Text & ";"

        Try
            Using cmd As New OleDbCommand(sSql, cnDB)
                Using dtrLeser As OleDbDataReader = cmd.ExecuteReader
                If dtrLeser.HasRows Then
                    dtrLeser.Read()
                    '
                    'Die Daten zu diesem Leser Eintragen
                    txtAnrede.Text = dtrLeser.Item("ANREDE").ToString
                    txtFName.Text = dtrLeser.Item("FNAME").ToString
                    txtVName.Text = dtrLeser.Item("VNAME").ToString
                    txtStrasse.Text = dtrLeser.Item("STRASSE").ToString
                    lstOrt.Text = CStr(dtrLeser.Item("ORT")) & ", " & CStr(dtrLeser.Item("PLZ"))
                    txtTel.Text = dtrLeser.Item("TEL").ToString
                    txtEmail.Text = dtrLeser.Item("EMAIL").ToString
                    If dtrLeser.Item("GEBDAT") IsNot DBNull.Value Then
                        dTmp = CDate(dtrLeser.Item("GEBDAT"))
                        txtGebDat.Text = dTmp.ToString("d.M.yyyy") '12.12.1912
                    Else
                        txtGebDat.Text = ""
                    End If
                    lstLgr.Text = CStr(dtrLeser.Item("LGR")) & ": " & CStr(dtrLeser.Item("LGRBEM"))
                    '
                    'Mitleser anzeigen, wenn Wert > 0
                    nMiL = CInt(dtrLeser.Item("MITLESER"))
                    If nMiL > 0 Then
                        txtMitleser.Text = nMiL.ToString
                    Else
                        txtMitleser.Text = ""
                    End If
                    '
                    'Wenn Eintrag JKarte => Datum eintragen sonst leer
                    If dtrLeser.Item("JK") Is DBNull.Value Then
                        txtJK.Text = ""
                        dJKalt = CDate("1.1.2000")
                    Else
                        dJKalt = CDate(dtrLeser.Item("JK"))
                        txtJK.Text = dJKalt.ToShortDateString 'zB 12.12.1912
                    End If
                    '
                    'Wenn Eintrag EMedKarte 
                    If dtrLeser.Item("EMED") IsNot DBNull.Value Then
                        dTmp = CDate(dtrLeser.Item("EMED"))
                        txtEMED.Text = dTmp.ToString("d.M.yyyy") '12.12.1912
                    Else
                        txtEMED.Text = ""
                    End If
                    '
                    'Wenn Eintrag EMedNr
                    If dtrLeser.Item("EMNR") IsNot DBNull.Value Then
                        txtEMNr.Text = dtrLeser.Item("EMNR").ToString
                    Else
                        txtEMNr.Text = ""
                    End If
                    '
                    'Saldo eintragen
                    If dtrLeser.Item("SALDO") IsNot DBNull.Value Then
                        dBTr = CDbl(dtrLeser.Item("SALDO"))
                        If dBTr > 0.005 Or dBTr < -0.005 Then 'Saldo hat sinnvollen Wert zB nicht 2E-16
                            txtSaldo.Text = Format(dBTr, "##0.00")
                            txtSaldo.BackColor = cROSA
                        Else
                            txtSaldo.Text = ""
                            txtSaldo.BackColor = cBEN
                        End If
                    Else
                        txtSaldo.Text = ""
                        txtSaldo.BackColor = cBEN
                    End If
                    '
                    'Wiederentleihung übernehmen
                    chkWEntl.Checked = CBool(dtrLeser.Item("WIDENT"))
                    'Leser-Bemerkungen eintragen
                    txtLBem.Text = dtrLeser.Item("LBEM").ToString
                    '
                    'Anmeldung und zuletzt angezeigt
                    If dtrLeser.Item("ANDAT") IsNot DBNull.Value Then
                        dTmp = CDate(dtrLeser.Item("ANDAT"))
                        txtAnDat.Text = dTmp.ToString("d.M.yyyy") '12.12.1912
                    Else
                        txtAnDat.Text = ""
                    End If
                    If dtrLeser.Item("ZULETZT") IsNot DBNull.Value Then
                        dTmp = CDate(dtrLeser.Item("ZULETZT"))
                        lblZuletzt.Text = dTmp.ToString("d.M.yyyy") '12.12.1912
                    Else
                        lblZuletzt.Text = ""
                    End If
                    'Statistikfelder eintragen
                    lblLEntlJ.Text = dtrLeser.Item("LENTLJ").ToString
                    lblLEntlA.Text = dtrLeser.Item("LENTLA").ToString
                    lblMahn.Text = dtrLeser.Item("MAHN").ToString
                End If
                dtrLeser.Close()
                End Using
            End Using
        Catch ex As Exception
            sTTmp = "Fehler beim Anzeigen der Benutzerdaten"
            MsgBox(ex.Message, MsgBoxStyle.Critical, sTTmp)
        End Try
    End Sub

    Private Sub ZeitkartenBearbeiten()
        'Wenn Beträge in die Benutzerkarte (jk) eingetragen sind, werden gegebenenfalls Gebühren
        'aus der Datei Entlehnungen gelöscht und es wird die Zeit für die Rückgabe
        'getroffen. Der eingetragene Währungsbetrag wird aufgeteilt, wie viele Bücher
        'schon über die Zeit entlehnt wurden. Es werden voerst alle Bücher berechnet, die
        'über diese Zeit hinaus entlehnt wurden
        'Diese Prozedur wird aus cmdSav_Click aufgerufen
        'Sie ist nur  sinnvoll, wenn jKarte alt ungleich jKarte neu
        Dim dvEntl, dvBuch As DataView
        Dim sTmp, sLNr, sBuchNr, sBuchNrL As String
        Dim dBtr As Double 'dBtr = Rückzahlungs-Betrag
        Dim nAR, anz As Integer 'Anzahl aller Bücher, Zähler
        '
        'Die mit Überziehung der Benützungszeit gedeckten
        'Entlehnungen der letzten Leihungen werden erzeugt
        '
        'Prüfen, ob ein Betrag eingetragen ist und Benutzungs-Ende
        dvBuch = New DataView(dsDB.Tables("tBen"))
        dvEntl = New DataView(dsDB.Tables("tEntl"))
        '
        sLNr = Trim(txtLNr.Text)
        sTmp = Trim(txtJK.Text)
        'Wenn Benutzungs-Ende eingetragen
        If sTmp <> "" Then
            Try
                'Wenn Änderung richtig, die letzten (unbezahlten) Entlehnungen erzeugen
                If CDate(sTmp) > dJKalt Then
                    'Über tEntl gefilterte und geordnete dataView für bestimmten Leser
                    dvBuch.RowFilter = "LNR=" & sLNr
                    dvEntl.RowFilter = "LNR=" & sLNr 'Nach bestimmten Lesern sortieren
                    'Werden keine Entlehnungen gefunden: verlassen
                    nAR = dvEntl.Count 'Anzahl der Bücher, die entlehnt wurden
                    If nAR < 1 Then Exit Sub 'Keine Bücher mehr aufzuteilen
                    dBtr = 0 ' Noch noch kein Betrag für die Anr Entl. aufgeteilt
                    'Betrag auf die Zeit für jedes Buch aufteilen und sichern
                    sBuchNrL = dvEntl.RowFilter
                    For anz = 0 To nAR - 1
                        sBuchNr = dvEntl(anz).Item("BUCHNR").ToString
                        dvEntl.RowFilter = "BUCHNR=" & sBuchNr 'Letzte Entlehnung des jeweiligen Buches
                        dBtr = BuchKostenAR(dvEntl, dvBuch, flAktion) 'Gebühren der AktionTag Entlehnung
                        Try
                            Dim sSql, sDat, sBtr As String
                            Dim sBtrTmp As String
                            sBtrTmp = dBtr.ToString("#0.00")
                            sBtr = DezimalPunkt(sBtrTmp)
                            sDat = DbDatum(dHeute)
                            sSql = "UPDATE tBuch SET ARDAT=" & sDat & ", ARSALDO=" & sBtr & " WHERE BUCHNR=" & sBuchNr & ";"
                            Using cmd As New OleDbCommand(sSql, cnDB)
                                cmd.ExecuteNonQuery()
                            End Using
                        Catch ex As Exception
                            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in ZeitkartenBearbeiten()")
                        End Try
                        'Vorherige (gesicherte) Sortierung wiederherstellen
                        dvEntl.RowFilter = sBuchNrL
                    Next
                Else 'Neue Benutzungszeit nicht länger als bisher
                End If
            Catch
                MsgBox("In 'Zeitkarte bezahlt bis' wurde kein gültiges Datum eingetragen!", MsgBoxStyle.Information, "Ungültiges Datum")
            End Try
        End If 'Bei Löschen JK keine Erzeugung von Entlehnungen
    End Sub

    Private Function EingabenOK() As Boolean
        'Prüft alle Eingabewerte und erzeugt bei Unstimmigkeiten eine Fehlermeldung an User
        '
        'Die Prüfung erfolgt bei Änderungen direkt davor und auch am Ende, wenn vom Benutzer
        'die Schaltfläche "Speichern" betätigt wird
        '
        Dim sTmp, sT As String
        Dim nTmp As Integer
        Dim dBtr As Double 'Wert der Leihgebühr
        Dim bFehler As Boolean                  'bFehler = Flag für einen Eingabefehler
        Dim sb As New StringBuilder("", 300) 'Initialisierung mit 300

        bFehler = True                          'Flag zurücksetzen: Kein Fehler
        'Lesernummer muss positive Zahl sein, nicht zulässig 0
        sT = Trim(txtLNr.Text)
        If PositiveZahl(txtLNr, nTmp) Then
            If nTmp = 0 Then
                sb.Append("Die Benutzernummer darf nich 0 sein!")
                bFehler = False
            End If
            'Bei neuem Leser, darf Lesernummer nicht schon in Verwendung sein
            If bNeu Then
                If LeserInBibliothek(sT) Then
                    If Not bFehler Then sb.Append(vbCrLf)
                    sb.Append("Der Benutzer ist SCHON Mitglied in der Bibliothek!")
                    bFehler = False
                End If
            Else 'Bei vorhandenen Lesern muss der Leser schon existieren
                If Not LeserInBibliothek(sT) Then
                    If Not bFehler Then sb.Append(vbCrLf)
                    sb.Append("Der Benutzer ist KEIN Mitglied in der Bibliothek!")
                    bFehler = False
                End If
            End If
        Else 'Wert als String ist keine positive Zahl
            sb.Append("Die Benutzernummer muss eine positive Zahl sein!")
            bFehler = False
        End If
        'Familienname muss eingetragen sein
        If Trim(txtFName.Text) = "" Then
            If Not bFehler Then sb.Append(vbCrLf)
            sb.Append("Es ist keine Familienname definiert!")
            bFehler = False
        End If
        'Ort muss angegeben werden
        If Trim(lstOrt.Text) = "" Then
            If Not bFehler Then sb.Append(vbCrLf)
            sb.Append("Es ist kein Ort definiert!")
            bFehler = False
        End If
        'Lesergruppe muss angegeben werden
        If Trim(lstLgr.Text) = "" Then
            If Not bFehler Then sb.Append(vbCrLf)
            sb.Append("Es ist keine Lesergruppe definiert!")
            bFehler = False
        End If

        'Geburtsdatum prüfen: Wenn vorhanden muss es ein gültiges Datum sein
        sT = Trim(txtGebDat.Text)
        If sT <> "" Then
            Try
                sTmp = CDate(sT)
            Catch exc As Exception
                If Not bFehler Then sb.Append(vbCrLf)
                sb.Append("Das Geburtsdatum ist ungültig!")
                bFehler = False
            End Try
        End If
        'Ablaufdatum der Zeitkarte prüfen: Wenn vorhanden muss es ein gültiges Datum sein
        sT = Trim(txtJK.Text)
        If sT <> "" Then
            Try
                sTmp = CDate(txtJK.Text)
            Catch exc As Exception
                If Not bFehler Then sb.Append(vbCrLf)
                sb.Append("Das Ablaufdatum der Zeitkarte ist ungültig!")
                bFehler = False
            End Try
        End If
        'Anmeldedatum, erfolgt automatisch
        sTmp = txtAnDat.Text
        If sTmp <> "" Then
            Try
                sTmp = CDate(txtAnDat.Text)
            Catch exc As Exception
                If Not bFehler Then sb.Append(vbCrLf)
                sb.Append("Das Anmeldedatum ist ungültig!")
                bFehler = False
            End Try
        End If
        'Anzahl der Mitleser, Wert muss eine positive Zahl sein
        sT = Trim(txtMitleser.Text)
        If sT <> "" Then
            If Not PositiveZahl(txtMitleser, nTmp) Then
                If Not bFehler Then sb.Append(vbCrLf)
                sb.Append("Die Anzahl der Mitleser muss eine positive Zahl sein!")
                bFehler = False
            End If
        End If
        'Kontostand prüfen muss ein Wert der Form "####.##" sein
        sT = Trim(txtSaldo.Text)
        If sT <> "" Then
            'Betrag als Bruchzahl prüfen: sBtr hat die Form  ##.##"
            If Not Betrag(txtSaldo, dBtr) Then
                If Not bFehler Then sb.Append(vbCrLf)
                sb.Append("Der Saldo muss eine Zahl sein!")
                bFehler = False
            End If
        End If
        If Not bFehler Then
            sb.Append(vbCrLf)
            sb.Append("Die Benutzerdaten werden nicht gespeichert")
            MsgBox(sb.ToString, MsgBoxStyle.Exclamation, "Fehlerhafte Leserdaten")
            EingabenOK = False
        Else
            EingabenOK = True
        End If
        'Rückgabewert der Funktion
    End Function

    Private Sub LeserdatenSpeichern()
        'Änderungen an der Daten des Lesers übernehmen
        '
        'Alle Daten werden übergeben
        Dim dBTr As Double
        Dim nPos As Integer
        Dim nLNr, nMiL As Integer
        Dim LNrK, sTmp As String
        Dim sb As New StringBuilder(1000)
        '
        If PositiveZahl(txtLNr, nLNr) Then
            LNrK = nLNr.ToString
        Else
            LNrK = "0"
        End If
        'Anweisung zum Ändern des vorhandenen Eintrags
        sb.Append("UPDATE tLeser SET ")
        sb.Append("FNAME='")
        sb.Append(txtFName.Text.Replace("'", "''"))
        sb.Append("'")
        sb.Append(",ANREDE=")
        SqlText(txtAnrede.Text, sb)
        sb.Append(",VNAME=")
        SqlText(txtVName.Text, sb)
        sb.Append(",STRASSE=")
        SqlText(txtStrasse.Text, sb)
        sTmp = Trim(lstOrt.Text) 'Ort "Musterdorf, 1234"
        nPos = InStr(sTmp, ",") 'Abtrennen von Plz aus String lstOrt.Text
        If nPos > 1 Then sTmp = sTmp.Substring(0, nPos - 1)
        sb.Append(",ORT='")
        sb.Append(sTmp.Replace("'", "''"))
        sb.Append("'")
        '
        'Aus "565: Student 2 Wochen" wird die Lesergruppe 565
        sTmp = Trim(lstLgr.Text) 'Lgr
        nPos = InStr(sTmp, ":") 'Abtrennen der Lgr aus String lstLgr.Text
        If nPos > 1 Then sTmp = sTmp.Substring(0, nPos - 1)
        sb.Append(",LGR='")
        sb.Append(sTmp.Replace("'", "''"))
        sb.Append("'")

        sb.Append(",TEL=")
        SqlText(txtTel.Text, sb)
        sb.Append(",EMAIL=")
        SqlText(txtEmail.Text, sb)
        'Geburtsdatum
        sb.Append(",GEBDAT=")
        SqlNullDatum(txtGebDat.Text, sb) 'NULL oder formatiertes Datum
        'Anzahl der Mitleser
        sTmp = Trim(txtMitleser.Text)
        nMiL = 0
        If sTmp <> "" Then
            If PositiveZahl(txtMitleser, nMiL) Then
                sTmp = nMiL.ToString
            Else
                sTmp = "0"
            End If
        Else
            sTmp = "0"
        End If
        sb.Append(",MITLESER=")
        SqlZahl(sTmp, sb)
        'Gültigkeitsdatum der Jahreskarte
        sb.Append(",JK=")
        SqlNullDatum(txtJK.Text, sb) 'NULL oder formatiertes Datum
        'Gültigkeitsdatum der EMEd-Karte
        sb.Append(",EMED=")
        SqlNullDatum(txtEMED.Text, sb) 'NULL oder formatiertes Datum
        'E-MedienNummer
        sb.Append(",EMNR=")
        SqlText(txtEMNr.Text, sb)
        'Anmeldung
        sb.Append(",ANDAT=")
        SqlNullDatum(txtAnDat.Text, sb) 'NULL oder formatiertes Datum
        'Saldo
        If Betrag(txtSaldo, dBTr) Then
            sb.Append(",SALDO=")
            sb.Append(DezimalPunkt(CStr(dBTr)))
        Else
            sb.Append(",SALDO=0.0")
        End If
        'WiedEntlehnung
        sb.Append(",WIDENT=")
        sb.Append(chkWEntl.Checked.ToString)
        'Bemmerkungen zum Leser
        sb.Append(",LBEM=")
        SqlText(txtLBem.Text, sb)
        sb.Append(" WHERE LNR=")
        sb.Append(LNrK)
        sb.Append(";")
        'Erzeugten UpdateString ausführen
        Try
            Using cmd As New OleDbCommand(sb.ToString, cnDB)
                cmd.ExecuteNonQuery
            End Using
            dsDB.Tables("tBen").Clear()
            daBen.Fill(dsDB.Tables("tBen"))
            bKey = False
        Catch exc As Exception
            bKey = True
            MsgBox(exc.Message, MsgBoxStyle.Critical, "Fehler beim Speichern des Lesers")
        End Try
    End Sub

    Private Sub LeserNeuAnlegen()
        Dim sTmp As String
        Dim nPos As Integer
        Dim nLNr, nMiL As Integer
        Dim sb As New StringBuilder(1000)
        Dim dBTr As Double
        'Felder Anrede, Titel, Fname, Vname, Adr, TelNr, MLeser
        'Einsetzen von Apostroph, Gültigkeitsdatum der Jahreskarte, Anmeldung
        sb.Append("INSERT INTO tLeser (LNR,ANREDE,FNAME,VNAME,STRASSE,ORT,")
        sb.Append("LGR,TEL,EMAIL,GEBDAT,MITLESER,JK,ANDAT,SALDO,WIDENT,")
        sb.Append("EMED,EMNR,LBEM) VALUES(")
        'Neue Lesernummer
        nLNr = 0
        If PositiveZahl(txtLNr, nLNr) Then
            sb.Append(nLNr.ToString)
        Else
            sb.Append("0")
        End If
        sb.Append(",")
        SqlText(txtAnrede.Text, sb)
        sb.Append(",")
        SqlText(txtFName.Text, sb)
        sb.Append(",")
        SqlText(txtVName.Text, sb)
        sb.Append(",")
        SqlText(txtStrasse.Text, sb)
        'Ort in der Form Musterdorf, 1234 == Musterdorf(Ort),1234(PLZ)
        sb.Append(",'")
        sTmp = Trim(lstOrt.Text)
        nPos = InStr(sTmp, ",") 'Abtrennen von Plz aus String lstOrt.Text
        If nPos > 1 Then sTmp = sTmp.Substring(0, nPos - 1)
        sb.Append(sTmp.Replace("'", "''"))
        sb.Append("','")
        sTmp = Trim(lstLgr.Text) 'Lgr
        nPos = InStr(sTmp, ":") 'Abtrennen von Lgr aus String lstLgr.Text
        If nPos > 1 Then sTmp = sTmp.Substring(0, nPos - 1)
        sb.Append(sTmp.Replace("'", "''"))
        sb.Append("',")
        '
        SqlText(txtTel.Text, sb)
        sb.Append(",")
        SqlText(txtEmail.Text, sb)
        sb.Append(",")
        'Geburtsdatum
        SqlNullDatum(txtGebDat.Text, sb)
        ' Mitleser
        sb.Append(",")
        sTmp = Trim(txtMitleser.Text)
        nMiL = 0
        If sTmp <> "" AndAlso PositiveZahl(txtMitleser, nMiL) Then
            sb.Append(nMiL.ToString)
        Else
            sb.Append("0")
        End If
        sb.Append(",")
        'Gültigkeitsdatum der Jahreskarte
        SqlNullDatum(txtJK.Text, sb)
        sb.Append(",")
        'Anmeldung
        SqlNullDatum(txtAnDat.Text, sb)
        sb.Append(",")
        'Umwandeln des Kontostandes und Eintragen in Datenfeld
        If Betrag(txtSaldo, dBTr) Then
            sb.Append(DezimalPunkt(CStr(dBTr)))
        Else
            sb.Append("0.0")
        End If
        sb.Append(",")
        'WiederEntleihung
        sb.Append(chkWEntl.Checked.ToString)
        sb.Append(",")
        'Mitgliedskarte oder E-Book-Karte bis
        SqlNullDatum(txtEMED.Text, sb)
        'E-Book-Karten-Nummer
        sb.Append(",")
        SqlText(txtEMNr.Text, sb)
        sb.Append(",")
        'Leser Memo
        SqlText(txtLBem.Text, sb)
        sb.Append(");")

        Try
            Using cmd As New OleDbCommand(sb.ToString, cnDB)
                cmd.ExecuteNonQuery()
            End Using
            dsDB.Tables("tBen").Clear()
            daBen.Fill(dsDB.Tables("tBen"))
            bKey = False
        Catch ex As Exception
            bKey = True
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Speichern eines neuen Lesers")
        End Try
    End Sub

    Private Sub ZeigeEntlehnungen()
        'Für den aktuellen Leser die aktuelle Liste der Entlehnungen anzeigen
        Dim nEntl, i As Integer
        Dim sBuchNr, sTitel As String
        Using dvEntl As New DataView(dsDB.Tables("tEntl"))
            dvEntl.RowFilter = "LNR=" & Trim(txtLNr.Text)
            nEntl = dvEntl.Count
            lstEntl.Items.Clear() 'Das listen-Feld für Entlehnungen leeren
            If nEntl > 0 Then
                For i = 0 To nEntl - 1
                    sBuchNr = dvEntl(i).Item("BUCHNR").ToString
                    sTitel = dvEntl(i).Item("TITEL").ToString
                    lstEntl.Items.Add(sBuchNr.PadLeft(6) & " " & sTitel)
                Next i
            End If
        End Using
    End Sub

    Private Sub ZeigeReservierungen()
        'Für den aktuellen Leser die aktuelle Liste der Reservierungen anzeigen
        Dim nEntl, i As Integer
        Dim sBuchNr, sTitel As String
        Using dvRes As New DataView(dsDB.Tables("tRes"))
            dvRes.RowFilter = "LNR=" & Trim(txtLNr.Text)
            nEntl = dvRes.Count
            lstRes.Items.Clear() 'Das rechte listen-Feld für Reservierungen leeren
            If nEntl > 0 Then
                For i = 0 To nEntl - 1
                    sBuchNr = dvRes(i).Item("BUCHNR").ToString
                    sTitel = dvRes(i).Item("TITEL").ToString
                    lstRes.Items.Add(sBuchNr.PadLeft(6) & " " & sTitel)
                Next i
            End If
        End Using
    End Sub

    '                BEGIN txtAnrede EVENTS
    Private Sub txtAnrede_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAnrede.KeyDown
        If e.KeyCode = Keys.Return Then txtFName.Select()
        bKey = True
    End Sub

    Private Sub txtAnrede_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAnrede.Enter
        txtAnrede.BackColor = cBENA
    End Sub

    Private Sub txtAnrede_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtAnrede.Leave
        txtAnrede.BackColor = cBEN
    End Sub
    '                END txtAnrede EVENTS

    '                BEGIN txtFName EVENTS
    Private Sub txtFName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtFName.KeyDown
        If e.KeyCode = Keys.Return Then txtVName.Select()
        bKey = True
    End Sub

    Private Sub txtFName_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFName.Enter
        txtFName.BackColor = cBENA
    End Sub

    Private Sub txtFName_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtFName.Leave
        txtFName.BackColor = cBEN
    End Sub
    '                END txtFName EVENTS

    Private Sub txtVName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVName.KeyDown
        If e.KeyCode = Keys.Return Then txtStrasse.Select()
        bKey = True
    End Sub

    Private Sub txtVName_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVName.Enter
        txtVName.BackColor = cBENA
    End Sub

    Private Sub txtVName_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtVName.Leave
        txtVName.BackColor = cBEN
    End Sub

    Private Sub txtStrasse_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStrasse.KeyDown
        If e.KeyCode = Keys.Return Then lstOrt.Select()
        bKey = True
    End Sub

    Private Sub txtStrasse_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStrasse.Enter
        txtStrasse.BackColor = cBENA
    End Sub

    Private Sub txtStrasse_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtStrasse.Leave
        txtStrasse.BackColor = cBEN
    End Sub
    '                BEGIN lstOrt EVENTS

    Private Sub lstOrt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstOrt.KeyDown
        If e.KeyCode = Keys.Return Then lstLgr.Select()
        bKey = True
    End Sub

    Private Sub lstOrt_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstOrt.Enter
        lstOrt.BackColor = cBENA
    End Sub

    Private Sub lstOrt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstOrt.Leave
        lstOrt.BackColor = cBEN
    End Sub

    Private Sub lstOrt_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstOrt.SelectedValueChanged
        bKey = True
    End Sub
    '                END lstOrt EVENTS

    Private Sub lstLgr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstLgr.KeyDown
        If e.KeyCode = Keys.Return Then txtTel.Select()
        bKey = True
    End Sub

    Private Sub lstLgr_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstLgr.SelectedValueChanged
        bKey = True
    End Sub

    Private Sub lstLgr_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstLgr.Enter
        lstLgr.BackColor = cBENA
    End Sub

    Private Sub lstLgr_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstLgr.Leave
        lstLgr.BackColor = cBEN
    End Sub

    '                BEGIN txtTel EVENTS
    Private Sub txtTel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTel.KeyDown
        If e.KeyCode = Keys.Return Then txtEmail.Select()
        bKey = True
    End Sub

    Private Sub txtTel_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTel.Enter
        txtTel.BackColor = cBENA
    End Sub

    Private Sub txtTel_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtTel.Leave
        txtTel.BackColor = cBEN
    End Sub
    '                END txtTel EVENTS

    '                BEGIN txtEmail EVENTS
    Private Sub txtEmail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEmail.KeyDown
        If e.KeyCode = Keys.Return Then txtGebDat.Select()
        bKey = True
    End Sub

    Private Sub txtEmail_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEmail.Enter
        txtEmail.BackColor = cBENA
    End Sub

    Private Sub txtEmail_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEmail.Leave
        txtEmail.BackColor = cBEN
    End Sub
    '                END txtEmail EVENTS

    '                BEGIN txtGebDat EVENTS
    Private Sub txtGebDat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGebDat.KeyDown
        If e.KeyCode = Keys.Return Then txtMitleser.Select()
        bKey = True
    End Sub

    Private Sub txtGebDat_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGebDat.Enter
        txtGebDat.BackColor = cBENA
    End Sub

    Private Sub txtGebDat_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtGebDat.Leave
        Dim sTmp As String
        Try
            sTmp = Trim(txtGebDat.Text)
            If sTmp <> "" Then txtGebDat.Text = CDate(txtGebDat.Text).ToString("d.M.yyyy") '12.12.1912
            txtGebDat.BackColor = cBEN
        Catch exc As Exception
            MsgBox("Das Geburtsdatum ist ungültig!", MsgBoxStyle.Information, "Falsches Datumsformat")
            txtGebDat.Select() 'Schaltfläche "Speichern und retour" musss offen bleiben
        End Try
    End Sub

    '                BEGIN txtMitleser EVENTS
    Private Sub txtMitleser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMitleser.KeyDown
        If e.KeyCode = Keys.Return Then txtJK.Select()
        bKey = True
    End Sub

    Private Sub txtMitleser_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMitleser.Enter
        txtMitleser.BackColor = cBENA
    End Sub

    Private Sub txtMitleser_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMitleser.Leave
        Dim sTmp As String
        Dim nTmp As Integer 'Testet nur auf Flag = gültige Zahl
        sTmp = Trim(txtMitleser.Text)
        Try
            If sTmp <> "" Then nTmp = CInt(sTmp) 'Text muss in Zahl verwandelt werden können
            txtMitleser.BackColor = cBEN
        Catch exc As Exception
            MsgBox("Das Feld Mitleser darf nur Zahlen enthalten!", MsgBoxStyle.Information, "Falsche Eingabe")
            txtMitleser.Select() 'Schaltfläche "Speichern und retour" musss offen bleiben
        End Try
    End Sub

    '                BEGIN txtJK EVENTS
    Private Sub txtJK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtJK.KeyDown
        If e.KeyCode = Keys.Return Then txtEMED.Select()
        bKey = True
    End Sub

    Private Sub txtJK_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtJK.Enter
        txtJK.BackColor = cBENA
    End Sub

    Private Sub txtJK_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtJK.Leave
        Dim sTmp As String
        Try
            'Wenn Wert eingetragen muss es ein gültiges Datum sein
            sTmp = Trim(txtJK.Text)
            If sTmp <> "" Then txtJK.Text = CDate(txtJK.Text).ToString("d.M.yyyy") '12.12.1912
            txtJK.BackColor = cBEN
        Catch exc As Exception
            MsgBox("Das Ablaufdatum der Zeitkarte ist ungültig!", MsgBoxStyle.Information, "Falsches Datumsformat")
            txtJK.Select() 'Schaltfläche "Speichern und retour" musss offen bleiben
        End Try
    End Sub

    '                BEGIN txtEMED EVENTS
    Private Sub txtEMED_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEMED.KeyDown
        'Eingabe End-Datum für E-Karte
        ' oder weiter zur Eingabe der Karten-Nummer
        If e.KeyCode = Keys.Return Then
            If Trim(txtEMED.Text) <> "" Then
                txtEMNr.Select()
            Else
                txtSaldo.Select()
            End If
        End If
        bKey = True 'Als geändert gelten, auch wenn das Datum nicht geändert
    End Sub

    Private Sub txtEMED_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEMED.Enter
        txtEMED.BackColor = cBENA
    End Sub

    Private Sub txtEMED_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEMED.Leave
        Dim sTmp As String
        Try
            'Wenn Wert eingetragen muss es ein gültiges Datum sein
            sTmp = Trim(txtEMED.Text)
            If sTmp <> "" Then
                txtEMED.Text = CDate(txtEMED.Text).ToString("d.M.yyyy") '13.12.2022
                txtEMNr.Text = nEMedKenn.ToString & txtLNr.Text
            Else
                txtEMNr.Text = ""
            End If
            txtEMED.BackColor = cBEN
        Catch exc As Exception
            MsgBox("Das Ablaufdatum der E-Book Karte ist ungültig!", MsgBoxStyle.Information, "Falsches Datumsformat")
            txtEMED.Select() 'Schaltfläche "Speichern und retour" musss offen bleiben
        End Try
    End Sub

    '                BEGIN txtEMNr EVENTS
    Private Sub txtEMNr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEMNr.KeyDown
        If e.KeyCode = Keys.Return Then txtSaldo.Select()
        bKey = True
    End Sub

    Private Sub txtEMNr_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEMNr.Enter
        txtEMNr.BackColor = cBENA
    End Sub

    Private Sub txtEMNr_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtEMNr.Leave
        txtEMNr.BackColor = cBEN
    End Sub

    '                BEGIN txtSaldo EVENTS
    Private Sub txtSaldo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSaldo.KeyDown
        If e.KeyCode = Keys.Return Then chkWEntl.Select()
        bKey = True
    End Sub

    Private Sub txtSaldo_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSaldo.Enter
        txtSaldo.BackColor = cBENA
    End Sub

    Private Sub txtSaldo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSaldo.Leave
        If Trim(txtSaldo.Text) <> "" Then
            txtSaldo.BackColor = cROSA
        Else
            txtSaldo.BackColor = cBEN
        End If
    End Sub

    Private Sub chkWEntl_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWEntl.CheckedChanged
        bKey = True
    End Sub

    Private Sub chkWEntl_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkWEntl.KeyDown
        If e.KeyCode = Keys.Return Then txtLBem.Select()
    End Sub

    Private Sub chkWEntl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWEntl.Enter
        chkWEntl.BackColor = cBENA
    End Sub

    Private Sub chkWEntl_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkWEntl.Leave
        chkWEntl.BackColor = Color.Transparent
    End Sub

    Private Sub chkLMark_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLMark.CheckedChanged
        bKey = True
    End Sub

    Private Sub chkLMark_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkLMark.KeyDown
        If e.KeyCode = Keys.Return Then txtLBem.Select()
    End Sub

    Private Sub chkLMark_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLMark.Enter
        chkLMark.BackColor = cBENA
    End Sub

    Private Sub chkLMark_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLMark.Leave
        chkLMark.BackColor = Color.Transparent
    End Sub

    '                BEGIN txtLBem EVENTS
    Private Sub txtLBem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtLBem.KeyDown
        If e.KeyCode = Keys.Return Then cmdSav.Select()
        bKey = True
    End Sub

    Private Sub txtLBem_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLBem.Enter
        txtLBem.BackColor = cBENA
    End Sub

    Private Sub txtLBem_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLBem.Leave
        txtLBem.BackColor = cBEN
    End Sub
    '                END txtLBem EVENTS
End Class
