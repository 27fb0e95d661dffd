Imports System.Data.OleDb
Imports System.IO
Imports System.Drawing.Printing

Public Class fMbnStart


    Private Sub fMbnStart_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.CenterToScreen()

        lblLizenz.Text = "Dieses Programm ist freie Software (Freeware)." + vbCrLf + _
                   "Sie können es jederzeit auf beliebig vielen Computern nutzen." + vbCrLf + _
                    "Die Veröffentlichung dieses Programms erfolgt in der Hoffnung, dass es Ihnen von Nutzen sein wird," + vbCrLf + _
                    "aber OHNE IRGENDEINE GARANTIE." + vbCrLf + _
                    "Sogar ohne die implizite Garantie der MARKTREIFE oder der " + vbCrLf + _
                    "VERWENDBARKEIT FÜR EINEN BESTIMMTEN ZWECK." + vbCrLf + _
                    "Der Quellcode ist geistiges Eigentum von" + vbCrLf + _
                    "Dipl.Ing. Hans Beispiel, 1000 Musterdorf, Österreich" + vbCrLf + _
                    "Copyright (C)[2017] DI. Hans Beispiel"

        lblLizenz.BorderStyle = BorderStyle.None
        Me.BackColor = cVRL
        ' dHeute is read two lines below, so the globals must be set first.
        mMbnGlobal.SetGlobals()
        ' FelderLeeren also empties txtDatum, so the date is written only after it.
        FelderLeeren()
        txtDatum.Text = mMbnGlobal.dHeute.ToShortDateString()   'Anzeige des heutigen Datums

        ' Sets sCfgFil, which GetConfigFile here and MakeConfigFile on closing both read, so it
        ' must come first.
        KonfigurationsPfadOk()      'prüft ob das Konfigurationsverzeichnis vorhanden ist
        ' False means the file was missing or unreadable, held a non-numeric digit count, or had
        ' fewer than two known keys. Values read before the failure are kept and written out with
        ' the current values.
        If Not GetConfigFile() Then
            MakeConfigFile()            'wird nur durchlaufen wenn Datei MikroBib.cfg nicht vorhanden ist
        End If

        ' GetDbFile sets sDbTyp through DbVerbindung, and DbOk needs it for the provider name.
        If Not GetDbFile() Then Me.Close() : Exit Sub

        ' DbOk opens cnDB; every later database call in this form uses that connection.
        If Not DbOk() Then
            MsgBox("Die von Ihnen gewählte Datenbank" + vbCrLf + sDbFil + vbCrLf + _
            "hat keine gültige MikroBibN Kennung!" + _
            "Das Programm wird abgebrochen!", vbCritical, "Fehler in der Datenbank")
            Me.Close()
            Exit Sub
        End If

        DB.EBookLeserOK()           'prüft ob es den Benutzer 0 in tLeser gibt
        DB.Entl3WTabOK()            'prüft ob die Tabelle tEntl3W existiert
        DB.ArSaldoOK()              'prüft ob die beiden Felder ARDAT und ARSALDO vorhanden sind
        DB.DatenbankLaden()

        ' Uses dHeute as set by SetGlobals, not a date entered at login.
        ReservierungenBereinigen()      'löscht Reservierungen<heute

        'Aktionsdatum prüfen und gegebenenfalls korrigieren
        AktionsdatumPruefen()

        ' Must run before AktionAktiv, which reads flNoEuro to decide whether a change of
        ' promotion state triggers Erstabrechnung.
        Zahlart()               'Ermittelt Gebühren und Zahlart

        'Diese Daten ändern sich während der Laufzeit des Programmes nur dann, wenn der Administrator Änderungen vornimmt
        ZeigeBibliotheksDaten()            'Name, Ort, Adresse, ...
        ZeigeWeitereBibliotheksDaten()  'Anzahl Bücher,...

        Jahreswechsel0Stellen()         '0 Stellen möglich seit

        AktionAktiv()                       'prüft ob die Aktion aktiv ist

        ' Runs after AktionAktiv, so flAktion already holds the state for dHeute.
        If flNeuAR Then
            MsgBox("Die Datenbank wird angepasst." + vbCrLf + _
                    " Bitte haben Sie etwas Geduld.", _
                    vbInformation, "Anpassung an V1.3.0")
            Erstabrechnung(flAktion)        'Erstabrechnung für alle Einträge
            MsgBox("Die Datenbank wurde erfolgreich angepasst.", _
                    vbInformation, "")
        End If

    End Sub
    Private Sub fMbnStart_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        dsDB.Dispose()
        cnDB.Close()

        ' Closing always rewrites the configuration, so a database path picked in the dialog is
        ' kept for the next start.
        MakeConfigFile()
        ' Ends the application, including any other open forms. Application.Exit raises this
        ' event once more; Mono has no guard against that second call, so it is left out there.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
    End Sub

    Private Sub CmdEnd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEnd.Click

        Me.Close()

    End Sub
    ''' <summary>
    ''' An empty stored password for the chosen role skips the check. Staff logins always get
    ''' flDruck False, whatever ZeigeBibliotheksDaten found.
    ''' </summary>
    Private Sub cmdWeiter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWeiter.Click

        Dim flPwOK As Boolean = True

        If rbtLeiter.Checked Then
            bMitA = False
            If sPwA <> "" Then
                If fMbnPassw.PasswortHash(txtPw.Text, sPwA) <> sPwA Then flPwOK = False
            End If
        Else
            bMitA = True
            If sPwU <> "" Then
                If fMbnPassw.PasswortHash(txtPw.Text, sPwU) <> sPwU Then flPwOK = False
            End If
            flDruck = False
        End If

        If flPwOK Then
            ' The entered date replaces dHeute for the session. CDate parses with the current
            ' culture; text it cannot read is refused.
            If Not IsDate(txtDatum.Text) Then
                MsgBox("Ungültiges Datum!" + vbCrLf + _
                        "Bitte geben Sie ein gültiges Datum ein", _
                        vbExclamation, "Datum Prüfung")
                txtDatum.Select()
                Exit Sub
            End If
            dHeute = CDate(txtDatum.Text)
            ' The start form stays hidden while ShowDialog blocks until the main form closes.
            Me.Visible = False
            fMikroBibN.ShowDialog()
        Else
            MsgBox("Ungültiges Passwort, Zugang verweigert!" + vbCrLf + _
                    "Bitte geben Sie ein gültiges Passwort ein", _
                    vbExclamation, "Passwort Prüfung")
            txtPw.Select()
        End If

    End Sub
    Private Sub txtPw_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles txtPw.KeyDown
        Dim KeyCode As Integer = eventArgs.KeyCode

        If KeyCode = System.Windows.Forms.Keys.Enter Then
            ' Enter in the password box takes the same path as the button.
            cmdWeiter_Click(cmdWeiter, New System.EventArgs())
        End If
    End Sub

    Private Sub FelderLeeren()

        lblBibName.Text = ""
        lblBibOrt.Text = ""
        lblMed.Text = ""
        lblBen.Text = ""
        lblEntlJ.Text = ""
        lblEntl.Text = ""
        txtDatum.Text = ""
        txtPw.Text = ""
        lblVersion.Text = ""
        lblAktion.Text = ""
        ' These labels stay hidden until Zahlart or AktionAktiv decide to show them.
        lblAktion.Visible = False           'Nur bei Aktion anzeigen
        lblNoEuro.Visible = False           'Nur Anzeigen, falls keine Gebühren verlangt werden
        lblVoraus.Visible = False           'Nur anzeigen wenn Gebühren im Voraus bezahlt werden
        lblDruckerDa.Text = ""
        lblInterNetDa.Text = ""

    End Sub

    ''' <summary>
    ''' If the folder cannot be created, End stops the process at once, and FormClosing does not
    ''' run.
    ''' </summary>
    Private Sub KonfigurationsPfadOk()

        'Prüft, ob der Pfad vorhanden ist, wenn nicht wird er angelegt
        Dim sKonPfad As String = My.Application.Info.DirectoryPath & "\Konf\"

        sCfgFil = sKonPfad & "\MikroBibN.cfg"

        Try
            If Not Directory.Exists(sKonPfad) Then
                My.Computer.FileSystem.CreateDirectory(sKonPfad)
            End If
        Catch ex As Exception
            MsgBox("Der Pfad auf die Konfigurationsdatei" + vbCrLf + _
                   "kann nicht erzeugt werden!" + vbCrLf + _
                   "Das Programm wird abgebrochen!", _
                   vbCritical + vbOKOnly, "Nicht behebbarer Fehler!")
            End
        End Try
    End Sub
    ''' <summary>
    ''' A StreamWriter opened on a path replaces the whole file. The key names written here must
    ''' match those parsed in GetConfigFile, which skips lines starting with *.
    ''' </summary>
    Private Sub MakeConfigFile()
        'schreibt die Konfiguration in die Datei
        Try
            Dim sWrite As New StreamWriter(sCfgFil)
            sWrite.WriteLine("*** Konfigurationsdatei zu MikroBibN *************")
            sWrite.WriteLine("*** Bitte diese Datei nicht aendern! *************")
            sWrite.WriteLine("Datenbank = " + sDbFil)
            sWrite.WriteLine("Sicherung = " + sSavPfad)
            sWrite.WriteLine("DruckerVE = " + hDrInfo.sDrName)
            sWrite.WriteLine("JKwz = " & nJKwz.ToString)      'Ausgeschriebene Anzahl von Stellen für Entlehnungen heuer
            sWrite.WriteLine("EBwz = " & nEBwz.ToString)    'Ausgeschriebene Anzahl von Stellen für Exemplar in der Bibliothek
            If flOBW Then                                   'Auswahl der Kategorie für die Internetsuche
                sWrite.WriteLine("INet = OBW")              'nach Büchern
            Else
                sWrite.WriteLine("INet = ZACK")
            End If
            sWrite.WriteLine("*** Ende der Konfigurationsdatei *****************")
            sWrite.Close()
            sWrite = Nothing
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + "Die Datei kann nicht erzeugt werden!", _
                   MsgBoxStyle.OkOnly + vbExclamation, "Fehlerhafte Konfiguration")
        End Try

    End Sub
    ''' <summary>
    ''' Each other line is read as key = value. Unknown keys are ignored and not counted; a repeated
    ''' key counts again, and its last value wins.
    ''' </summary>
    Private Function GetConfigFile() As Boolean

        'Funktion liest die Konfigurationsdateien (Pfade auf die Datenbank),(Konfigurationsdatei) aus
        Dim flRead As Boolean = False

        Dim sReadA, sReadB, sReadC As String
        Dim iPos As Integer
        Dim iCount As Integer = 0

        Try
            Dim sr As New StreamReader(sCfgFil)
            Do Until sr.EndOfStream
                sReadB = sr.ReadLine
                sReadC = "C:\"
                If sReadB.StartsWith("*") Then
                    '* als Kommentar
                Else
                    ' InStr is 1-based. In "JKwz = 5" the "=" is at 6, Substring(0,5) gives "JKwz
                    ' " and Mid from 7 gives " 5", both then trimmed. A line starting with "=" or
                    ' without one is skipped. Values are cut at 255 characters.
                    iPos = InStr(1, sReadB, "=", CompareMethod.Text)
                    If iPos > 1 Then
                        '+++ Name der Datenbank
                        sReadA = Trim(sReadB.Substring(0, iPos - 1))
                        sReadC = Trim(Mid(sReadB, iPos + 1, 255))

                        If sReadA = "Datenbank" Then
                            sDbFil = sReadC
                            iCount = iCount + 1
                            '++++ Sicherungspfad
                        ElseIf sReadA = "Sicherung" Then
                            sSavPfad = sReadC
                            iCount = iCount + 1
                            '++++++Name des Druckers vom letzten Mal
                        ElseIf sReadA = "DruckerVE" Then
                            hDrInfo.sDrName = sReadC
                            iCount = iCount + 1
                            '++++++Kategorie für die Internetsuche
                        ElseIf sReadA = "INet" Then
                            iCount = iCount + 1
                            If sReadC = "OBW" Then
                                flOBW = True
                            Else
                                flOBW = False
                            End If

                            '++++++Anzahl der Stellen für Entlehnungen heuer
                        ElseIf sReadA = "JKwz" Then
                            ' CInt on a non-numeric value throws, and the outer Catch then returns
                            ' False.
                            nJKwz = CInt(sReadC)
                            iCount = iCount + 1

                            '++++++Anzahl der Stellen für Exemplar in der Bibliothek
                        ElseIf sReadA = "EBwz" Then
                            nEBwz = CInt(sReadC)
                            iCount = iCount + 1

                        End If
                    End If
                End If
            Loop
            sr.Close()

            ' True once at least two known keys were read.
            If iCount > 1 Then
                flRead = True       'es sind alle Konfigurationen vorhanden
            Else
                MsgBox("Die Datei " + sCfgFil + " ist ungültig." + vbCrLf + _
                        "Es werden Standardwerte voreingestellt.", _
                         vbOKOnly + vbExclamation, "Fehlerhafte Konfiguration")
            End If

        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + "Es werden Standardwerte voreingestellt.", _
                         vbOKOnly + vbExclamation, "Fehlerhafte Konfiguration")
        End Try

        Return flRead


    End Function

    ''' <summary>
    ''' An existing file at sDbFil is accepted without a name check. Otherwise the dialog repeats
    ''' until a file named MikroBibN.accdb or MikroBibN.mdb is chosen or the user decides to end.
    ''' Ending, or any exception, returns False.
    ''' </summary>
    Private Function GetDbFile() As Boolean

        Dim flDbOK As Boolean
        'Datenmenue beim ersten Start oder falls die DB verschoben wurde

        Dim opDialog As OpenFileDialog = New OpenFileDialog

        flDbOK = True
        If System.IO.File.Exists(sDbFil) Then       'ist die DB dort wo sie vermutet wird ?
            'JA
            DbVerbindung()
        Else

            flDbOK = False
            Try
                Dim Datenbank As IO.FileInfo
                Dim sDbPfad As String = ""

                Do While sDbPfad = ""
                    With opDialog
                        'neuen Pfad für Datenbank wählen
                        .Title = "Auswahl der MkroBibN Datenbank"
                        .InitialDirectory = My.Application.Info.DirectoryPath
                        .Filter = "MikroBib-Datenbank(*.accdb;*.mdb)|*.accdb;*.mdb"
                        .CheckFileExists = True
                        .CheckPathExists = True
                        ' Cancel leaves FileName empty, which leads to the quit question below.
                        .ShowDialog()

                        sDbPfad = .FileName
                    End With

                    'Eigen Ausschein, ob es sich um die richtige DB handelt und den Name der DB
                    If sDbPfad = "" Then
                        If (MsgBox("Wollen Sie das Programm beenden (ja)," + vbCrLf + _
                                    "oder weitersuchen ohne das Programm zu beenden (nein)?", _
                                  MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation, _
                                  "Programm beenden?") = MsgBoxResult.Yes) Then
                            Return flDbOK
                            'beendet das Programm
                        End If

                    Else
                        'Name der DB geändert
                        Datenbank = My.Computer.FileSystem.GetFileInfo(sDbPfad)

                        ' The name must match exactly, including case.
                        If (Datenbank.Name = "MikroBibN.accdb" Or Datenbank.Name = "MikroBibN.mdb") Then

                            'neuen Pfad in config. eintragen
                            sDbFil = sDbPfad
                            DbVerbindung()
                            flDbOK = True
                        Else
                            If (MsgBox("Der Datenbankname ist keine MikroBibN Datenbank!" + vbCrLf + _
                                "Wollen Sie das Programm beenden?", _
                               MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1, _
                               "Programm beenden?") = MsgBoxResult.Yes) Then
                                Return flDbOK
                                'beendet das Programm
                            Else
                                sDbPfad = ""
                            End If
                        End If
                    End If
                Loop

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.OkOnly + vbCritical, "Datenbankfehler")
                flDbOK = False
            End Try
        End If

        Return flDbOK

    End Function

    Private Sub DbVerbindung()

        'DB-Connection ein oder zweistelligen Identifier aus MikroBib?.?db nehmen
        'entsprechende Einstellung betreffs Identifier und Connectionstring initialisieren
        Dim iDbSpeziesIDX As String = System.IO.Path.GetExtension(sDbFil)

        ' The extension decides the OLE DB provider. An extension in other letter case gets "???",
        ' and opening then fails in DbOk.
        If iDbSpeziesIDX = ".accdb" Then
            sDbTyp = "Microsoft.ACE.OLEDB.12.0"
        ElseIf iDbSpeziesIDX = ".mdb" Then
            sDbTyp = "Microsoft.Jet.OLEDB.4.0"
        Else
            sDbTyp = "???"
        End If

    End Sub

    ''' <summary>
    ''' The database counts as valid only if BIBBEZ in row CFGIX=2 equals the marker exactly. A
    ''' missing row gives Nothing, which CStr turns into an empty string, so the check fails. A null
    ''' field throws and lands in the Catch. Any failure returns False.
    ''' </summary>
    Private Function DbOk() As Boolean

        Dim sKenn, sSql As String
        Dim flDbOk As Boolean = True

        If Not IsDBNull(cnDB) Then
            cnDB.Close()
        End If

        Dim sConnect As String = "Provider=" + sDbTyp + "; Data Source=" + sDbFil + ";"
        cnDB.ConnectionString = sConnect

        Try         'öffnet die Datenbank
            cnDB.Open()
            'Kennung abfragen
            sSql = "SELECT BIBBEZ FROM tCfg WHERE CFGIX=2;"
            Using MyCom As New OleDbCommand(sSql, cnDB)
                sKenn = CStr(MyCom.ExecuteScalar())
            End Using

            If sKenn <> "++MikroBibNet++" Then      'es ist keine gültige MikroBibN-Datenbank
                MsgBox("Die Datenbank" & sDbFil & vbCrLf & _
                       "ist keine gültige MikroBibN-Datenbank!" & vbCrLf & _
                       "Das Programm wid beendet!", _
                         vbOKOnly + vbCritical, "Fehler in MikroBibN.mdb")
                flDbOk = False
            End If

        Catch ex As Exception       'irgendeinen Fehler gefunden
            MsgBox(ex.Message, vbCritical + vbOKOnly, "Verbindungsfehler")
            flDbOk = False
            'falls die MikroBibN.accdb fehlt oder beschädigt ist blockiert
            'das Programm daher kein Fenster und kann nur mit dem Taskmanager
            'beendet werden
        End Try

        Return flDbOk

    End Function

    ''' <summary>
    ''' Access date literals are month/day/year whatever the locale: day 5 of month 3 gives #3/5/
    ''' followed by the year. The comparison is strict, so reservations dated today remain.
    ''' </summary>
    Private Sub ReservierungenBereinigen()

        'löscht alle Reservierungen, die vor dem heutigen Datum liegen
        Dim sDat As String = "#" & dHeute.Month.ToString & "/" & dHeute.Day.ToString & "/" & dHeute.Year.ToString & "#"
        Dim sSql As String = "DELETE FROM tRes WHERE RESDAT<" & sDat & ";"

        Try
            Using cmdDel As New OleDbCommand(sSql, cnDB)
                cmdDel.ExecuteNonQuery()
            End Using
            ' DatenbankLaden has already read tRes, so the deleted rows are dropped there too.
            dsDB.Tables("tRes").Clear()
            daRes.Fill(dsDB.Tables("tRes"))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + vbCritical, "Fehler in Reservierungen bereinigen")
        End Try

    End Sub

    ''' <summary>
    ''' Only the first row of tAkt is read, but the UPDATE has no WHERE and sets every row. An empty
    ''' table leaves both dates at the Date default, which is below dMin, and the UPDATE then
    ''' changes nothing. Errors, including null dates, are dropped silently.
    ''' </summary>
    Private Sub AktionsdatumPruefen()

        'setzt ungültige Aktionsdaten auf den 1.1.2000
        Dim sSql As String
        Dim flKorr As Boolean
        Dim dStart, dEnd As Date
        Dim dMin As Date = CDate("1.1.2000")

        flKorr = False
        sSql = "SELECT AKTSTART,AKTEND FROM tAkt;"
        Try
            Using com As New OleDbCommand(sSql, cnDB)
                Dim dsAkt As OleDbDataReader = com.ExecuteReader
                If dsAkt.HasRows Then
                    dsAkt.Read()
                    dStart = CDate(dsAkt("AKTSTART"))
                    dEnd = CDate(dsAkt("AKTEND"))
                End If
                dsAkt.Close()
            End Using

            If dStart < dMin Then
                dStart = dMin
                flKorr = True
            End If
            If dEnd < dMin Then
                dEnd = dMin
                flKorr = True
            End If

            If flKorr Then
                Dim sSqlUpd As String = "UPDATE tAkt Set AKTSTART=" & DbDatum(dStart) & ",AKTEND=" & DbDatum(dEnd) & ";"
                Using cmdUpd As New OleDbCommand(sSqlUpd, cnDB)
                    cmdUpd.ExecuteNonQuery()
                End Using
            End If

        Catch ex As Exception
            Err.Clear()
        End Try

    End Sub

    ''' <summary>
    ''' Without a row in tGeb, no fees apply and nGebZr1 is 1. There is no Try here, so a database
    ''' error propagates to fMbnStart_Load.
    ''' </summary>
    Private Sub Zahlart()

        'ermittelt die Gebühren und die Zahlungsart
        fEinGeb = 0
        fJkGeb = 0
        nGebZr1 = 1
        nKulanz = 0
        flNoEuro = False
        flVoraus = False
        lblNoEuro.Visible = False
        lblVoraus.Visible = False

        Dim sSql As String = "SELECT KULANZ,VORAUS,EINGEB,JKGEB,NOEURO,GEBZR1 FROM tGeb;"
        Using com As New OleDbCommand(sSql, cnDB)
            Dim dsGeb As OleDbDataReader = com.ExecuteReader
            If dsGeb.HasRows Then
                dsGeb.Read()
                nKulanz = CInt(dsGeb("KULANZ"))
                flVoraus = CBool(dsGeb("VORAUS"))
                fEinGeb = CDbl(dsGeb("EINGEB"))
                fJkGeb = CDbl(dsGeb("JKGEB"))
                flNoEuro = CBool(dsGeb("NOEURO"))
                nGebZr1 = CInt(dsGeb("GEBZR1"))
            End If
            dsGeb.Close()
        End Using

        If flVoraus Then
            lblVoraus.Visible = True
            lblNoEuro.Visible = False
        End If
        ' Checked after VORAUS, so when both flags are set only the no-fee label shows.
        If flNoEuro Then
            lblVoraus.Visible = False
            lblNoEuro.Visible = True
        End If

    End Sub

    Private Sub ZeigeBibliotheksDaten()

        Dim sSql As String
        Dim sBibName As String = "???"
        Dim sBur As String = "0"
        Dim sTma As String = "0"
        Dim sBem, sTel, sTel2, sMail, sWeb As String
        Dim sOrt As String = ""

        sTel = dHeute.ToShortDateString   'Vorbelegung mit Heutigem Datum ????? kann falsch sein
        sBem = ""
        sPwA = ""
        sPwU = ""
        sTel = ""
        sTel2 = ""
        sWeb = ""
        sMail = ""
        Dim flDrFound As Boolean = False
        Try
            'Die in der Tabelle Bib gespeicherten Daten auslesen


            sSql = "SELECT CFGIX,BIBBEZ,BIBORT,BIBADR,BIBTEL,BIBTEL2,BIBMAIL,BIBWEB,BKZ,TMA,PWADMIN,PWBETR,BIBBEM FROM tCfg ORDER BY CFGIX;"
            'ermittelt die Bibliotheksdaten für diese Bibliothek, CFGIX = Kennung für spezielle Einstellungen
            'immer aus der Zeile 2


            Using com As New OleDbCommand(sSql, cnDB)

                Dim dsBib As OleDbDataReader = com.ExecuteReader
                If dsBib.HasRows Then
                    dsBib.Read()
                    If Not IsDBNull(dsBib("BIBBEZ")) Then
                        sBibName = Trim(dsBib("BIBBEZ").ToString)
                    End If
                    If Not IsDBNull(dsBib("BKZ")) Then
                        sBur = dsBib("BKZ").ToString + "-"
                    End If
                    If Not IsDBNull(dsBib("TMA")) Then
                        sTma = dsBib("TMA").ToString
                    End If

                    ' TMA is left-padded with zeros to three digits: "7" becomes "007", "12"
                    ' becomes "012", and an empty value becomes "000".
                    If sTma.Length < 2 Then sTma = "00" + sTma
                    If sTma.Length < 3 Then sTma = "0" + sTma
                    'sprintf() geht in VB.NET nicht
                    lblBibName.Text = sBibName & " (" & sBur & sTma & ")"
                    lblBibName.Visible = True

                    If Not IsDBNull(dsBib("BIBORT")) Then
                        sOrt = dsBib("BIBORT").ToString
                    End If
                    lblBibOrt.Text = sOrt
                    lblBibOrt.Visible = True

                    If Not IsDBNull(dsBib("PWADMIN")) Then
                        sPwA = Trim(dsBib("PWADMIN").ToString)
                    End If
                    If Not IsDBNull(dsBib("PWBETR")) Then
                        sPwU = Trim(dsBib("PWBETR").ToString)
                    End If
                    If Not IsDBNull(dsBib("BIBBEM")) Then
                        sBem = Trim(dsBib("BIBBEM").ToString)
                    End If

                    ' The second row of tCfg supplies the database date, the print and internet
                    ' switches and BKZ for nEMedKenn. The result of this Read is not checked. With
                    ' only one row, the field access below throws, the Catch reports it, and every
                    ' later step of this method is skipped.
                    dsBib.Read()

                    If Not IsDBNull(dsBib("BIBTEL")) Then
                        sTel = Trim(dsBib("BIBTEL").ToString)
                    End If

                    If Not IsDBNull(dsBib("BIBTEL2")) Then
                        sTel2 = Trim(dsBib("BIBTEL2").ToString)
                    End If

                    If Not IsDBNull(dsBib("BIBMAIL")) Then
                        sMail = Trim(dsBib("BIBMAIL").ToString)
                    End If
                    If Not IsDBNull(dsBib("BIBWEB")) Then
                        sWeb = Trim(dsBib("BIBWEB").ToString)
                    End If

                    If Not IsDBNull(dsBib("BKZ")) Then
                        nEMedKenn = CInt(dsBib("BKZ"))       'Bibliothekskennzahl als Kennung für eigene Medien
                    End If
                End If
                dsBib.Close()
            End Using

            'überprüft die Computerausrüstung und Erledigt weitere Schritte

            flDruck = False
            flDrVrl = False

            ' Any installed printer with a non-empty name counts.
            For Each sDrName As String In PrinterSettings.InstalledPrinters
                If Len(sDrName) > 0 Then flDrFound = True
            Next

            ' Printing needs both the exact text "drucken" in BIBTEL2 and at least one installed
            ' printer. cmdWeiter_Click sets flDruck back to False for staff logins.
            If sTel2 = "drucken" And flDrFound Then
                flDruck = True          'Drucken ist an und drucker gefunden
                lblDruckerDa.Text = "Drucken möglich"
            Else
                lblDruckerDa.Text = "Drucken gesperrt"
            End If
            ' flDrVrl follows the same rule but reads its switch from BIBWEB.
            If sWeb = "drucken" And flDrFound Then
                flDrVrl = True      'EInstellung Drucken Ja  und Drucker gefunden
            End If

            ' Only the exact text "internet" in BIBMAIL turns this on; anything else, including
            ' empty, turns it off.
            If sMail = "internet" Then
                flInterNet = True
                lblInterNetDa.Text = "Mit Internetverbindung"
            Else
                flInterNet = False
                lblInterNetDa.Text = "Keine Internetverbindung"
            End If

            ' Each start writes the program version into BIBORT and BIBADR of row CFGIX=2. BIBTEL
            ' is added only when the value read was empty. OleDb binds ? by position, so the
            ' parameter name is ignored, and the single AddWithValue must match the single ?.
            sSql = "UPDATE tCfg SET BIBORT='V 1.4.5',BIBADR='1.4.2020'"
            'trägt das heutige Datum in BIBTEL ein, falls dort noch keines steht
            'BIBADR wird nicht verwendet

            If sTel = "" Then
                sSql = sSql + ",BIBTEL=?"
            End If
            sSql = sSql + " WHERE CFGIX=2;"
            Using CmdUpdate As New OleDbCommand(sSql, cnDB)
                If sTel = "" Then CmdUpdate.Parameters.AddWithValue("@BIBTEL", txtDatum.Text)
                CmdUpdate.ExecuteNonQuery()
            End Using

            'Mitteilungen die nur für die Mitarbeiter sichtbar sind (keine Leser)
            If sBem <> "" Then
                If MsgBox("Mitteilung für Mitarbeiter:" + vbCrLf + sBem + vbCrLf + vbCrLf + _
                           "Soll diese Mitteilung gelöscht werden?", _
                          MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Zur Information") = MsgBoxResult.Yes Then
                    sBem = ""        'Mitteilung wurde empfangen und kann gelöscht werden
                End If
                ' The message is written back to row CFGIX=1 whenever one was shown. It is emptied
                ' on Yes and left unchanged on No, so it reappears at every start until confirmed.
                sSql = "UPDATE tCfg SET BIBBEM = ? WHERE CFGIX=1;"
                Using CmdUpdate As New OleDbCommand(sSql, cnDB)
                    CmdUpdate.Parameters.AddWithValue("@BIBBEM", sBem)
                    CmdUpdate.ExecuteNonQuery()
                End Using
            End If

            lblVersion.Text = "Version: V 1.4.5 vom 1.4.2020 (Datenbank vom " & _
                sTel & ")"


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + vbCritical, "Fehler in ZeigeBibliotheksdaten")
        Finally
            ' Restores the cursor whether or not reading failed.
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub ZeigeWeitereBibliotheksDaten()

        Dim sSql, sErst3Wo, sHeute As String
        Dim iAnzLeser As Integer = 0
        Dim iAnzMitLeser As Integer = 0
        Dim iAnzEntl As Integer
        Dim iAnzAe As Integer
        Dim iSum3W As Integer
        Dim iAnzEnt3W As Integer
        Dim iSumEz3W As Integer

        Try
            'berechnet die Gesamtzahl der Medien
            sSql = "SELECT COUNT(*) FROM tBuch;"
            Using com As New OleDbCommand(sSql, cnDB)
                lblMed.Text = CStr(com.ExecuteScalar())     'wert wird in Oberfläche übertragen
            End Using

            'berechnet die Gesamtzahl der Benutzer
            sSql = "SELECT Count(LNR) AS AnzL, Sum(MITLESER) AS SumML FROM tLeser;"
            Using com As New OleDbCommand(sSql, cnDB)
                Dim dsMV As OleDbDataReader = com.ExecuteReader
                If dsMV.HasRows Then
                    Try
                        dsMV.Read()
                        iAnzLeser = CInt(dsMV("AnzL"))
                        ' The bracket figure adds the co-readers: 120 readers with MITLESER
                        ' summing to 35 show "120 (155)". With no readers the sum is null, CInt
                        ' throws, and both counts show 0.
                        iAnzMitLeser = iAnzLeser + CInt(dsMV("SumML"))
                    Catch ex As Exception
                        iAnzMitLeser = 0
                        iAnzLeser = 0
                    End Try
                End If
                dsMV.Close()
                'anzeige der Zahlen
            End Using
            lblBen.Text = iAnzLeser.ToString & " (" & iAnzMitLeser.ToString & ")"
            'wert wird in Oberfläche übertragen

            'berechnet die Gesamtzahl der entlehnten Bücher
            sSql = "SELECT Count(BUCHNR) AS Anz FROM tBuch WHERE LNR>0;"
            ' A book counts as lent when LNR is above 0; on any error 0 is shown.
            Try
                Using com As New OleDbCommand(sSql, cnDB)
                    iAnzEntl = CInt(com.ExecuteScalar())       'wert wird in Oberfläche übertragen
                End Using
            Catch ex As Exception
                iAnzEntl = 0
            End Try
            lblEntl.Text = iAnzEntl.ToString        'wird nicht immer angezeigt, je nach Einstellung

            '***** Entlehnungen innerhalb der letzten 3 Wochen
            sErst3Wo = DbDatum("1.1." & Year(dHeute).ToString)   'Jahresanfang, Von Datum in der Datenbank, von dem an die Zahl bestimmt wird

            ' sErst3Wo holds the first day of dHeute's year. Both bounds go through DbDatum into
            ' SQL literals.
            sHeute = DbDatum(dHeute)   'Bis Datum, bis zu dem die Zahl bestimmt wird
            'ermittelt die Entlehnungen für den Erst3W Zeitraum

            fMbnStatistik.BerechneE3W(sErst3Wo, sHeute)       'berechnet die Entlehnungen der letsten 3 Wochen in den Tabellen tBuch und tStat

            'zählen in tBuch
            sSql = "SELECT Count(BUCHNR) AS Anz, Sum(E3W) AS Sum3W FROM tBuch WHERE (LNR>0) AND (VERLDAT>=" & _
                    sErst3Wo & ");"       'Verlängerungsdatum


            ' BerechneE3W above fills E3W and EZ3W, so it must run before these two sums.
            Using com As New OleDbCommand(sSql, cnDB)
                Dim dsEz3W As OleDbDataReader = com.ExecuteReader
                If dsEz3W.HasRows Then
                    dsEz3W.Read()
                    If Not IsDBNull(dsEz3W("Anz")) Then iAnzEnt3W = CInt(dsEz3W("Anz"))
                    If Not IsDBNull(dsEz3W("Sum3W")) Then iSum3W = CInt(dsEz3W("Sum3W"))

                End If
                dsEz3W.Close()
            End Using

            '****** Zählen in tStat
            sSql = "SELECT Count(BUCHNR) AS Anz, Sum(EZ3W) AS sum3W FROM tStat WHERE VERLDAT>= " & sErst3Wo & ";"

            Using com As New OleDbCommand(sSql, cnDB)
                Dim dsEz3W As OleDbDataReader = com.ExecuteReader
                If dsEz3W.HasRows Then
                    dsEz3W.Read()
                    If Not IsDBNull(dsEz3W("Anz")) Then iAnzAe = CInt(dsEz3W("Anz"))
                    If Not IsDBNull(dsEz3W("sum3W")) Then iSumEz3W = CInt(dsEz3W("sum3W"))

                End If
                dsEz3W.Close()
            End Using
            ' Loans from tBuch and from tStat are added: 40 and 60 give 100, with the summed E3W
            ' and EZ3W values in brackets.
            lblEntlJ.Text = CStr(iAnzEnt3W + iAnzAe) & " (" & CStr(iSum3W + iSumEz3W) & ")"
            'wert wird in Oberfläche übertragen

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + vbCritical, "Fehler in ZeigeWeitereBibliotheksdaten")
        End Try

    End Sub

    ''' <summary>
    ''' BIBENTL in row CFGIX=2 holds the year the counters were last reset.
    ''' </summary>
    Private Sub Jahreswechsel0Stellen()
        'stellt alle Entlehnungen heur auf null wenn es einen Jahreswechsel gibt

        Dim sSql As String
        Dim iErl, iHeuer As Integer
        Dim sHeuer As String

        ' Uses the system clock, not dHeute.
        iHeuer = Year(Today)            'aktuelles Jahr ermitteln
        sHeuer = iHeuer.ToString        'und in string konvertieren

        sSql = "SELECT BIBENTL FROM tCfg WHERE CFGIX=2;"
        Try
            Using com As New OleDbCommand(sSql, cnDB)
                iErl = CInt(com.ExecuteScalar())        'letztes Jahr des Entlehdatums lesen
            End Using
        Catch ex As Exception
            iErl = 0
        End Try

        ' Below 2000, which includes 0 from a failed read, means no year is stored yet. The
        ' current year is recorded without touching the counters.
        If iErl < 2000 Then
            'Jahr des Entlehndatums noch nicht verfügbar
            Try
                sSql = " UPDATE tCfg SET BIBENTL=" & sHeuer & " WHERE CFGIX=2;"
                'noch keines festgelegt
                Using cmdUpdECfg As New OleDbCommand(sSql, cnDB)
                    cmdUpdECfg.ExecuteNonQuery()        'Jahrview mit laufendem Jahr ergänzen
                End Using
            Catch ex As Exception
                Err.Clear()
            End Try
        ElseIf iErl < iHeuer Then
            ' On No nothing is stored, so the question returns at every start until answered Yes.
            ' The year is written last, so if a counter reset fails, the question also returns.
            If MsgBox("Das Programm hat einen Jahreswechsel festgestellt." & vbCrLf & _
                      "Wollen Sie alle 'Entlehnungen Heuer' auf 0 stellen?", _
                      MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Jahreswechsel") = MsgBoxResult.Yes Then
                Try
                    'SQL für Cmd zum update schreiben und Cmd ausführen
                    sSql = " UPDATE tBuch SET ENTLJ = 0;"
                    Using cmdUpdBuch As New OleDbCommand(sSql, cnDB)
                        cmdUpdBuch.ExecuteNonQuery()            'Buchzähler 0 stellen
                    End Using

                    sSql = " UPDATE tLeser SET LENTLJ = 0;"
                    Using cmdUpdLeser As New OleDbCommand(sSql, cnDB)
                        cmdUpdLeser.ExecuteNonQuery()            'Lesezähler 0 stellen
                    End Using

                    sSql = " UPDATE tCfg SET BIBENTL=" & sHeuer & " WHERE CFGIX=2;"
                    Using cmdUpdECfg As New OleDbCommand(sSql, cnDB)
                        cmdUpdECfg.ExecuteNonQuery()        'Jahrview mit laufendem Jahr ergänzen
                    End Using
                Catch ex As Exception
                    MsgBox("Der Jahreswechsel konnte nicht durchgeführt werden!" + vbCrLf + _
                           "Versuchen Sie es süäter noch einmal!", vbCritical + vbOKOnly, _
                           "Fehler beim Jahreswechsel")
                End Try
            End If
        End If

    End Sub

    ''' <summary>
    ''' AKTAKT stores the promotion state seen at the previous start. Comparing it with today's
    ''' state shows each start and end message once.
    ''' </summary>
    Private Sub AktionAktiv()
        flAktion = False

        Dim sSql, sName, sMld As String
        Dim sAkt As Date
        Dim sEnd As Date
        Dim flOldAkt As Boolean

        flOldAkt = False
        sName = ""

        ' With an empty tAkt these defaults keep the promotion inactive.
        sAkt = CDate("31.12.2222")      'vorbelegt, damit ein früheres Eintreten klar ist
        sEnd = CDate("1.1.2000")        'vorbelegt, damit ein späteres Eintreten klar ist

        Try
            sSql = "SELECT AKTNAM,AKTSTART,AKTEND,AKTAKT FROM tAkt;"
            Using com As New OleDbCommand(sSql, cnDB)
                Dim dsAkt As OleDbDataReader = com.ExecuteReader
                If dsAkt.HasRows Then
                    dsAkt.Read()
                    sName = CStr(dsAkt("AKTNAM"))
                    sAkt = CDate(dsAkt("AKTSTART"))
                    sEnd = CDate(dsAkt("AKTEND"))
                    flOldAkt = CBool(dsAkt("AKTAKT"))
                End If
                dsAkt.Close()
            End Using

            'Regelung ob die Aktion gilt
            If sAkt <= dHeute And sEnd >= dHeute Then
                flAktion = True         'Aktion ist im Gange
                sMld = sName + " von " + sAkt.ToShortDateString + _
                        " bis " + sEnd.ToShortDateString
                lblAktion.Text = sMld         'und zur Anzeige bringen
                lblAktion.Visible = True
            Else
                flAktion = False
                lblAktion.Visible = False           'Keine Aktion
            End If

            'hier wird eintreten und verlassen der Aktion erkannt
            If flOldAkt = False And flAktion Then
                'Ab nun gilt die Aktion
                MsgBox("Ab heute beginnt die Aktion:" + vbCrLf + _
                       sName, vbOKOnly + vbExclamation, "Aktionsstart")
            End If

            If flOldAkt And flAktion = False Then
                'Ab nun endet die Aktion
                MsgBox("Ab heute endet die Aktion:" + vbCrLf + _
                       sName, vbOKOnly + vbExclamation, "Aktionsende")
            End If

            'Erstabrechnung() wird durchgeführt wenn Gebühren
            'erhoben werden (noeuro=false)
            'und beim Eintritt der Aktion
            'und beim Verlassen der Aktion
            If flOldAkt <> flAktion Then
                ' Without fees the recalculation is skipped, but the new state is still stored
                ' below.
                If Not flNoEuro Then
                    Erstabrechnung(Not flAktion)        'Erstabrechnung für alle Einträge
                End If
                ' CStr gives "True" or "False", which Access SQL accepts as a Boolean literal.
                ' Without WHERE, every row of tAkt is set.
                sSql = "UPDATE tAkt SET AKTAKT = " & CStr(flAktion) & ";"
                Using cmdUpd As New OleDbCommand(sSql, cnDB)
                    cmdUpd.ExecuteNonQuery()
                End Using
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + vbCritical, "Fehler in AktionAktiv")
        End Try

    End Sub

    ''' <summary>
    ''' Recalculates the stored balance of every lent book for readers whose tLgr row has BEZMP
    ''' above 0, and stamps ARDAT with dHeute. Both work tables are added to the shared dsDB.
    ''' </summary>
    Private Sub Erstabrechnung(ByVal flAkX As Boolean)

        Try

            Dim sSqlL, sLnr, sSqlB, sBnr, sEntl As String
            Dim dsixB As DataView
            'Definition der Objekte: Tabellen xx und Views yy  für ix=B (Bücher) und L (Leser)

            'Definition der Tabelle Bxx und zugehöriger Datenadapter
            Dim dtBxx As DataTable
            Dim daBxx As OleDbDataAdapter

            'Definition der Datensicht auf Tabelle Lxx und zugehörige LDA und LDS

            Dim dsLxx As DataSet
            Dim daLxx As OleDbDataAdapter

            Dim dsyyL As DataView

            'Definition der Tabelle Bxx
            dtBxx = dsDB.Tables.Add("tBxx")

            ' The INNER JOIN with tBuch returns only readers who have at least one row there.
            sSqlL = "SELECT tBuch.LNR, First(JK) AS JK, First(SALDO) AS Saldo," + _
                     "First(BEZMP) AS BezMp, First(AKTMP) AS AktMp " + _
                     "FROM tLgr INNER JOIN (tLeser INNER JOIN tBuch " + _
                     "ON tLeser.LNR = tBuch.LNR) ON tLgr.LGR = tLeser.LGR " + _
                     "GROUP BY tBuch.LNR HAVING (First(BEZMP)>0);"


            daLxx = New OleDbDataAdapter(sSqlL, cnDB)         ' Lesere, für die eine Abrechnung erstellt werden muss

            'Abfrage ausführen und Ergebnis in DataTable einfüllen
            dsLxx = dsDB
            dsLxx.Tables.Add("tLxx")
            daLxx.Fill(dsLxx.Tables("tLxx"))

            dsyyL = New DataView(dsLxx.Tables("tLxx"))
            Dim iCntL As Integer


            For iCntL = 0 To dsyyL.Count - 1             'Loop über Schleife L

                sLnr = dsyyL(iCntL)("LNR").ToString

                'Entlehnungen auswählen, die für diesen Leser +Saldo relevant sind
                sSqlB = "SELECT LNR, BUCHNR, VERLDAT, ARDAT, ARSALDO, " + _
                    "tBuch.SYS, SYSJK FROM tSys INNER JOIN tBuch ON " + _
                    "tSys.SYS = tBuch.SYS WHERE LNR=" & sLnr & ";"

                'Erstellt eine Datenadapter daBxx für die Tabelle tBxx
                daBxx = New OleDbDataAdapter(sSqlB, cnDB)
                ' Cleared before each fill, so the table holds only the current reader's books.
                dtBxx.Clear()
                'füllt den selben Datenadapter mit den Daten aus  tBxx
                'über das Dataset dsDb
                'Tabelle "tBxx" im DataSet dsDB wird auch aufgefüllt
                daBxx.Fill(dsDB.Tables("tBxx"))
                'erzeugt die Dataview dsixB auf dtBxx
                dsixB = New DataView(dsDB.Tables("tBxx"))

                ' Both views are narrowed to the current reader and book before BuchKostenAR
                ' receives them, and both are reset after each pass.
                dsyyL.RowFilter = "LNR=" & sLnr

                Dim iCntB As Integer            'Loop über die Bücher dieser tBxx

                For iCntB = 0 To dsixB.Count - 1

                    sBnr = dsixB(iCntB)("BUCHNR").ToString

                    dsixB.RowFilter = "BUCHNR=" & sBnr

                    '+++ berechnet den Arbeitspreis

                    Dim fAktKos As Double = BuchKostenAR(dsixB, dsyyL, flAkX)
                    ' "#0.00" rounds to two decimals and keeps a leading zero: 0.3 gives 0.30.
                    ' Under a German culture the separator is a comma, which the SQL literal in
                    ' BuchSaldoSpeichern cannot take.
                    sEntl = fAktKos.ToString("#0.00")     'Double auf 2-stellig runden + String
                    sEntl = DezimalPunkt(sEntl)     'Komma in Punkt fir SQL
                    ' nn.nn in V.VB mit 2 Stellen runden und als String übergeben
                    BuchSaldoSpeichern(sBnr, dHeute, sEntl)     'speichert Saldo zu diesem Buch
                    dsixB.RowFilter = ""

                Next

                dsyyL.RowFilter = ""
            Next
            ' tEntl was loaded before the recalculation: refilled, it shows the new ARSALDO and ARDAT.
            dsDB.Tables("tEntl").Clear()
            daEntl.Fill(dsDB.Tables("tEntl"))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + vbCritical, "Fehler in Erstabrechnung()")
        End Try


    End Sub

    ''' <summary>
    ''' All three values are joined into the SQL unquoted, so sBN and sAS must be plain numbers with
    ''' a decimal point. A failure is reported per book, and the calling loop goes on.
    ''' </summary>
    Private Sub BuchSaldoSpeichern(ByVal sBN As String, ByVal dAR As Date, ByVal sAS As String)

        'speichert den Saldo für ein Buch in die Tabelle
        Try
            Dim sSql, sDat As String

            sDat = DbDatum(dAR)

            sSql = "UPDATE tBuch SET ARDAT=" & sDat & _
                   ", ARSALDO=" & sAS & _
                   " WHERE BUCHNR=" & sBN & ";"


            Using CmdUpdate As New OleDbCommand(sSql, cnDB)
                CmdUpdate.ExecuteNonQuery()
            End Using

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly + vbCritical, "Fehler in BuchSaldoSpeichern()")
        End Try


    End Sub

End Class
