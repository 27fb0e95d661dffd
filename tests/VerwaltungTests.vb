''' <summary>
''' Reminders, statistics, fees and promotions, administration, backup and exit (jobs 39-46,
''' 50-54, 61-66): the tabs "Mahnung, Statistik" to "Ende" of the main form.
''' </summary>
Public Class VerwaltungTests

    ''' <summary>A date n days from today, as the database stores it.</summary>
    Private Shared Function Tag(n As Integer) As String
        Return "'" & Today.AddDays(n).ToString("yyyy-MM-dd") & " 00:00:00'"
    End Function

    Private Shared Function Leser(nr As Integer, sName As String, Optional sFelder As String = "", Optional sWerte As String = "") As String
        Return "INSERT INTO tLeser (LNR, FNAME, VNAME, STRASSE, ORT, LGR" & sFelder & ") VALUES (" & nr & ", '" & sName & "', 'Eva', 'Gasse " & nr & "', 'Musterort', 'A'" & sWerte & ");"
    End Function

    ''' <summary>A medium; lent to nLnr nTage days ago when nLnr is above 0.</summary>
    Private Shared Function Buch(nr As Integer, sSys As String, Optional nLnr As Integer = 0, Optional nTage As Integer = 0) As String
        Return "INSERT INTO tBuch (BUCHNR, SYS, TITEL, LNR, VERLDAT, ZUDAT) VALUES (" & nr & ", '" & sSys & "', 'Titel " & nr & "', " &
               If(nLnr > 0, nLnr & ", " & Tag(-nTage), "NULL, NULL") & ", " & Tag(-400) & ");"
    End Function

    Private Shared Function Zeilen(l As ListBox) As List(Of String)
        Return Ui.Auf(Function() l.Items.Cast(Of Object).Select(Function(o) String.Join(" ", o.ToString.Split({" "c}, StringSplitOptions.RemoveEmptyEntries))).ToList())
    End Function

    ''' <summary>Waits until the dialog's modal loop has ended: what opened it may go on after it closes.</summary>
    Private Shared Sub Zu(d As Form)
        Do While Ui.Auf(Function() d.Modal)
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    Private Shared Sub Schliessen(b As Button)
        Dim d = Ui.Auf(Function() b.FindForm())
        Assert.Null(Ui.Klick(b))
        Zu(d)
    End Sub

    Private Shared Function Reiter(f As fMikroBibN, n As Integer) As fMikroBibN
        Ui.Auf(Sub() f.tbMbN.SelectedIndex = n)
        Return f
    End Function

    ' ---------------------------------------------------------------- Mahnung, Statistik

    <Fact>
    Public Sub Mahnliste_zaehlt_hoch_loescht_die_Zaehler_und_wird_exportiert()
        NeueUmgebung(Leser(1, "Huber") & Leser(2, "Maier", ", MAHN", ", 2") & Buch(5, "ALLG", 1, 40))
        Dim f = Reiter(Anmelden(), 3)
        Dim m = Assert.IsType(Of fMbnMahn)(Ui.Klick(f.cmdMahnS))
        Assert.Equal("Mahnliste für alle Entlehnungen vor der Mahnfrist 1 (alle Medien)", Ui.Auf(Function() m.Text))
        Dim z = Zeilen(m.lstMahn)
        Assert.Equal("1 Huber Eva, Gasse 1, Musterort", z(0))
        Assert.StartsWith("ALLG 5 Titel 5 {" & Today.AddDays(-40).ToShortDateString & "/5,71}", z(1))
        Assert.Null(Ui.Meldung(Ui.Klick(m.cmdMZplus), "Es wurden 1 Mahnzähler erhöht"))
        Assert.Equal(1L, Sql("SELECT MAHN FROM tLeser WHERE LNR=1;"))
        Assert.False(Ui.Auf(Function() m.cmdMZplus.Enabled))
        Dim sDatei = Path.Combine(sOrdner, "Mahnungen.txt")
        Assert.Null(Ui.Datei(Ui.Klick(m.cmdDateiExport), sDatei))
        ' Read on the UI thread: the export goes on there after the file dialog closes.
        Dim sInhalt = Ui.Auf(Function() File.ReadAllLines(sDatei))
        Assert.Equal(m.Text, sInhalt(0))
        Assert.Equal("Erstellt am " & Today.ToString("dd.MM.yyyy"), sInhalt(1))
        Assert.Equal("   1 Huber Eva, Gasse 1, Musterort", sInhalt(3))
        Assert.Null(Ui.Klick(m.cmdMahnKill))
        Assert.Equal(0L, Sql("SELECT Sum(MAHN) FROM tLeser;"))
        Assert.Null(Ui.Klick(m.cmdRet))
    End Sub

    <Fact>
    Public Sub Zweite_Mahnfrist_und_Medienart_grenzen_die_Mahnliste_ein()
        NeueUmgebung("INSERT INTO tMedArt (MART) VALUES ('CD');" &
                     "INSERT INTO tSys SELECT 'MUS', 'Musik', OGR, 'CD', MAHN1, MAHN2, SYSJK, SYSMK, BEZB1N, BEZB2N, BEZB1A, BEZB2A FROM tSys;" &
                     Leser(1, "Huber") & Leser(2, "Maier") & Leser(3, "Berger") &
                     Buch(5, "ALLG", 1, 35) & Buch(6, "MUS", 2, 50) & Buch(7, "ALLG", 3, 10))
        Dim f = Reiter(Anmelden(), 3)
        Dim Liste = Function() As String
                        Dim m = Assert.IsType(Of fMbnMahn)(Ui.Klick(f.cmdMahnS))
                        Dim s = String.Join("|", Zeilen(m.lstMahn).Where(Function(z) z <> "" AndAlso Char.IsDigit(z(0))).Select(Function(z) z.Split(" "c)(1)))
                        Schliessen(m.cmdRet)
                        Return s
                    End Function
        Assert.Equal("Huber|Maier", Liste())
        Ui.Auf(Sub() f.rbtMahn2S.Checked = True)
        Assert.Equal("Maier", Liste())
        Ui.Auf(Sub()
                   f.rbtMahn1S.Checked = True
                   f.chkMedienArtS.Checked = True
                   f.lstMedArtS.Text = "CD"
               End Sub)
        Assert.Equal("Maier", Liste())
    End Sub

    <Fact>
    Public Sub Entlehnungen_vor_einem_Datum()
        NeueUmgebung(Leser(1, "Huber") & Leser(2, "Maier") & Buch(5, "ALLG", 1, 30) & Buch(6, "ALLG", 2, 10))
        Dim f = Reiter(Anmelden(), 3)
        Dim sVor = Today.AddDays(-20).ToShortDateString
        Ui.Auf(Sub() f.txtVorDemS.Text = sVor)
        Dim m = Assert.IsType(Of fMbnMahn)(Ui.Klick(f.cmdVorDemS))
        Assert.Equal("Mahnliste für alle Entlehnungen vor dem " & sVor, Ui.Auf(Function() m.Text))
        Assert.Equal("1 Huber Eva, Gasse 1, Musterort", Zeilen(m.lstMahn)(0))
        Assert.Equal("1", Ui.Auf(Function() m.lblAnz.Text))
    End Sub

    <Fact>
    Public Sub Schuldner_ohne_Entlehnungen()
        NeueUmgebung(Leser(1, "Huber", ", SALDO", ", 2") & Leser(2, "Maier", ", SALDO, ZULETZT", ", 3.5, '2020-03-01 00:00:00'") &
                     Buch(5, "ALLG", 1, 3))
        Dim f = Reiter(Anmelden(), 3)
        Dim m = Assert.IsType(Of fMbnMahn)(Ui.Klick(f.cmdSchuldnerS))
        Assert.Equal({"2 Maier Eva, Gasse 2, Musterort", "€ 3,50 seit 01.03.2020"}, Zeilen(m.lstMahn))
        Assert.False(Ui.Auf(Function() m.cmdMahnKill.Enabled))
    End Sub

    <Fact>
    Public Sub Leser_mit_Mahnzaehler_nach_Stand_geordnet()
        NeueUmgebung(Leser(1, "Huber", ", MAHN", ", 1") & Leser(2, "Maier", ", MAHN", ", 3") & Leser(3, "Berger"))
        Dim f = Reiter(Anmelden(), 3)
        Dim m = Assert.IsType(Of fMbnMahn)(Ui.Klick(f.cmdMzListenS))
        Assert.Equal({"2 Maier Eva (MZ = 3)", "1 Huber Eva (MZ = 1)"}, Zeilen(m.lstMahn))
        Assert.False(Ui.Auf(Function() m.cmdMZplus.Enabled))
    End Sub

    ''' <summary>Loans in the period from tStat (returned) and tBuch (still lent), per group.</summary>
    Private Const STAT_DATEN As String =
        "INSERT INTO tOgr (OGR, OGRBEM, RESD) VALUES ('KIND', 'Kinder', 2);" &
        "INSERT INTO tSys SELECT 'KB', 'Kinderbuch', 'KIND', MART, MAHN1, MAHN2, SYSJK, SYSMK, BEZB1N, BEZB2N, BEZB1A, BEZB2A FROM tSys;" &
        "INSERT INTO tLgr (LGR, LGRBEM, BEZMP, AKTMP) VALUES ('S', 'Schüler', 1, 1);"

    Private Shared Function Stat(nBuch As Integer, nLnr As Integer, nTage As Integer, nE3W As Integer, sSys As String, sOgr As String, sLgr As String) As String
        Return "INSERT INTO tStat (BUCHNR, LNR, VERLDAT, RETDAT, EZ3W, SYS, OGR, LGR) VALUES (" & nBuch & ", " & nLnr & ", " & Tag(-nTage) &
               ", " & Tag(-nTage + 7) & ", " & nE3W & ", '" & sSys & "', '" & sOgr & "', '" & sLgr & "');"
    End Function

    Private Shared Function Statistik(f As fMikroBibN, b As Button) As List(Of String)
        Dim s = Assert.IsType(Of fMbnStatistik)(Ui.Klick(b))
        Dim z = Zeilen(s.lstStat)
        z.Insert(0, Ui.Auf(Function() s.lblStat.Text & " / " & s.lblDat.Text))
        Schliessen(s.cmdRet)
        Return z
    End Function

    <Fact>
    Public Sub Statistik_der_Entlehnungen_nach_Systematik_Obergruppe_und_Lesergruppe()
        NeueUmgebung(STAT_DATEN & Leser(1, "Huber") & "INSERT INTO tLeser (LNR, FNAME, ORT, LGR) VALUES (2, 'Maier', 'Musterort', 'S');" &
                     Buch(5, "ALLG") & Buch(6, "KB") & Buch(7, "KB", 1, 25) &
                     Stat(5, 1, 10, 1, "ALLG", "ALLG", "A") & Stat(6, 2, 5, 0, "KB", "KIND", "S") & Stat(6, 2, 100, 0, "KB", "KIND", "S"))
        Dim f = Reiter(Anmelden(), 3)
        Dim sZeit = " / für die Zeit von " & Today.AddMonths(-1).ToShortDateString & " bis " & Today.ToShortDateString
        Ui.Auf(Sub() f.rbtSysES.Checked = True)
        Dim z = Statistik(f, f.cmdEntlS)
        Assert.Equal("Entlehnungen geordnet nach Systematikgruppen" & sZeit, z(0))
        Assert.Equal({"ALLG Allgemein 1 1 2", "KB Kinderbuch 2 1 3"}, z.Skip(3).Take(2))
        Assert.Equal("Summe 3 2 5", z.Last)
        Assert.Equal(1L, Sql("SELECT E3W FROM tBuch WHERE BUCHNR=7;"))
        Ui.Auf(Sub() f.rbtOgrES.Checked = True)
        Assert.Equal({"ALLG Allgemein 1 1 2", "KIND Kinder 2 1 3"}, Statistik(f, f.cmdEntlS).Skip(3).Take(2))
        Ui.Auf(Sub() f.rbtLgrES.Checked = True)
        Assert.Equal({"A Allgemein 2 2 4", "S Schüler 1 0 1"}, Statistik(f, f.cmdEntlS).Skip(3).Take(2))
    End Sub

    <Fact>
    Public Sub Hitliste_Bestand_aktive_Leser_und_Neukauf()
        NeueUmgebung(STAT_DATEN & Leser(1, "Huber", ", MITLESER, ZULETZT", ", 2, " & Tag(-3)) &
                     "INSERT INTO tLeser (LNR, FNAME, ORT, LGR, ZULETZT) VALUES (2, 'Maier', 'Musterort', 'S', " & Tag(-5) & ");" &
                     "INSERT INTO tLeser (LNR, FNAME, ORT, LGR, ZULETZT) VALUES (3, 'Berger', 'Musterort', 'A', " & Tag(-200) & ");" &
                     Buch(5, "ALLG") & Buch(6, "KB") & "UPDATE tBuch SET ZUDAT=" & Tag(-10) & " WHERE BUCHNR=6;" &
                     Stat(5, 1, 10, 0, "ALLG", "ALLG", "A") & Stat(6, 2, 5, 0, "KB", "KIND", "S") & Stat(6, 1, 8, 0, "KB", "KIND", "A"))
        Dim f = Reiter(Anmelden(), 3)
        Dim z = Statistik(f, f.cmdHitS)
        Assert.Equal({"2 6 Titel 6", "1 5 Titel 5"}, z.Skip(3))
        Ui.Auf(Sub() f.lstOgrS.SelectedIndex = 1)
        z = Statistik(f, f.cmdHitS)
        Assert.StartsWith("Hitliste für ALLG (Allgemein) / ", z(0))
        Assert.Equal({"1 5 Titel 5"}, z.Skip(3))
        Ui.Auf(Sub() f.rbtOgrS.Checked = True)
        z = Statistik(f, f.cmdMedienS)
        Assert.Equal("Medienbestand geordnet nach Obergruppen / Am " & Today.ToShortDateString, z(0))
        Assert.Equal({"ALLG 1", "KIND 1", "-------------------", "Summe 2"}, z.Skip(1))
        z = Statistik(f, f.cmdBenutzerS)
        Assert.Equal({"A (Allgemein) 1 2 3", "S (Schüler) 1 0 1"}, z.Skip(3).Take(2))
        Assert.Equal("Summe 2 2 4", z.Last)
        Ui.Auf(Sub() f.rbtOgrMS.Checked = True)
        Assert.Equal({"KIND 1", "-------------------", "Summe 1"}, Statistik(f, f.cmdNeuKaufS).Skip(1))
    End Sub

    <Fact>
    Public Sub Statistikzeitraum_aus_den_Knoepfen_und_ungueltiges_Datum()
        NeueUmgebung()
        Dim f = Reiter(Anmelden(), 3)
        Dim dBis = Today.AddDays(-3)
        Ui.Auf(Sub() f.txtBisS.Text = dBis.ToShortDateString)
        Dim Von = Function(r As RadioButton) Ui.Auf(Function()
                                                         r.Checked = True
                                                         Return f.txtVonS.Text
                                                     End Function)
        Dim F1 = Function(d As Date) Format(d, "d.M.yyyy")
        Assert.Equal(F1(dBis), Von(f.rbtTagS))
        Assert.Equal(F1(dBis.AddDays(-7)), Von(f.rbtWocheS))
        Assert.Equal(F1(dBis.AddMonths(-1)), Von(f.rbtMonatS))
        Assert.Equal(F1(dBis.AddYears(-1)), Von(f.rbtJahrS))
        Assert.Equal(F1(dBis.AddYears(-2)), Von(f.rbt2JahrS))
        Assert.Equal(F1(dBis.AddYears(-3)), Von(f.rbt3JahrS))
        Assert.Equal(F1(dBis.AddYears(-5)), Von(f.rbt5JahrS))
        Assert.Equal(F1(dBis.AddYears(-10)), Von(f.rbt10JahrS))
        Assert.Equal("", Von(f.rbtBereichS))
        Ui.Auf(Sub() f.txtVonS.Text = "1.13.2020")
        For Each b In {f.cmdEntlS, f.cmdHitS, f.cmdMedienS, f.cmdBenutzerS, f.cmdNeuKaufS}
            Assert.Null(Ui.Meldung(Ui.Klick(b), "Entweder das Feld 'von' oder das Feld 'bis' enthält kein Datum!"))
        Next
    End Sub

    <Fact>
    Public Sub Alte_Statistik_loeschen_mit_Jahrespruefung()
        Dim nJahr = Today.Year - 1
        NeueUmgebung("INSERT INTO tStat (BUCHNR, LNR, VERLDAT) VALUES (5, 1, '" & nJahr & "-12-31 00:00:00');" &
                     "INSERT INTO tStat (BUCHNR, LNR, VERLDAT) VALUES (6, 1, '" & Today.Year & "-01-01 00:00:00');")
        Dim f = Reiter(Anmelden(True), 3)
        Dim k = Assert.IsType(Of fMbnStatKill)(Ui.Klick(f.cmdStstistikKillS))
        Assert.Equal(CStr(Today.Year - 5), Ui.Auf(Function() k.txtVorJahr.Text))
        Ui.Auf(Sub() k.txtVorJahr.Text = "vorig")
        Dim d = Ui.Klick(k.cmdStatKill)
        Assert.Equal("Die Jahreszahl ist ungültig (1)", Ui.Auf(Function() d.Text))
        Assert.Null(Ui.Antworte(d))
        Ui.Auf(Sub() k.txtVorJahr.Text = CStr(Today.Year))
        d = Ui.Klick(k.cmdStatKill)
        Assert.Equal("Die Jahreszahl ist ungültig (2)", Ui.Auf(Function() d.Text))
        Assert.Null(Ui.Antworte(d))
        Ui.Auf(Sub() k.txtVorJahr.Text = CStr(nJahr))
        d = Ui.Meldung(Ui.Klick(k.cmdStatKill), "vor dem 31.12." & nJahr, DialogResult.No)
        Assert.Null(d)
        Assert.Equal(2L, Sql("SELECT Count(*) FROM tStat;"))
        d = Ui.Meldung(Ui.Klick(k.cmdStatKill), "für immer löschen", DialogResult.Yes)
        Assert.Null(Ui.Meldung(d, "Statistikdaten gelöscht"))
        Assert.Equal(6L, Sql("SELECT BUCHNR FROM tStat;"))
        Assert.Equal(1L, Sql("SELECT Count(*) FROM tStat;"))
    End Sub

    ' ---------------------------------------------------------------- Systematik, Gebühren

    ''' <summary>Ends the program with "Ende ohne Sicherung" and starts it again; gives the first dialog.</summary>
    Private Shared Function Neustart(f As fMikroBibN, ByRef start As fMbnStart) As Form
        Assert.Null(Ui.Klick(Reiter(f, 6).cmdEnde))
        Assert.Equal(0, Ui.Auf(Function() Application.OpenForms.Count))
        Return Starten(start)
    End Function

    Private Shared Function Weiter(start As fMbnStart, Optional bLeiter As Boolean = True, Optional sPw As String = "") As Form
        Ui.Auf(Sub()
                   start.rbtLeiter.Checked = bLeiter
                   start.rbtMitarbeiter.Checked = Not bLeiter
                   start.txtPw.Text = sPw
               End Sub)
        Return Ui.Klick(start.cmdWeiter)
    End Function

    Private Const GEBUEHREN As String =
        "INSERT INTO tGeb (KULANZ, VORAUS, EINGEB, JKGEB, NOEURO, GEBZR1) VALUES (0, 0, 0, 0, 0, 1);" &
        "UPDATE tSys SET BEZB1N=0.5, BEZB2N=1, BEZB1A=0.2, BEZB2A=0.4;"

    <Fact>
    Public Sub Aktion_speichern_mit_Pruefungen_beginnt_beim_naechsten_Start()
        NeueUmgebung(GEBUEHREN & Leser(1, "Huber") & Buch(5, "ALLG", 1, 40))
        Dim f = Reiter(Anmelden(), 4)
        Assert.Equal("keine Aktion", Ui.Auf(Function() f.txtAktName.Text))
        Dim Speichern = Function(sName As String, sAnf As String, sEnd As String)
                            Ui.Auf(Sub()
                                       f.txtAktName.Text = sName
                                       f.txtAktAnf.Text = sAnf
                                       f.txtAktEnd.Text = sEnd
                                   End Sub)
                            Return Ui.Klick(f.cmdAktSav)
                        End Function
        Dim sHeute = Today.ToShortDateString
        Assert.Null(Ui.Meldung(Speichern(" ", sHeute, sHeute), "Einige Angaben zur Aktion sind ungültig oder fehlen!"))
        Assert.Null(Ui.Meldung(Speichern("keine Aktion", sHeute, sHeute), "Einige Angaben zur Aktion sind ungültig oder fehlen!"))
        Assert.Null(Ui.Meldung(Speichern("Sommer", "31.2.2020", sHeute), "Mindestens ein Datum ist ungültig!"))
        Assert.Null(Ui.Meldung(Speichern("Sommer", sHeute, Today.AddDays(-1).ToShortDateString), "Der Aktionsbeginn muss vor dem Aktionsanfang liegen!"))
        Assert.Equal("keine Aktion", Sql("SELECT AKTNAM FROM tAkt;"))
        Assert.Null(Ui.Meldung(Speichern("Sommer", sHeute, Today.AddDays(10).ToShortDateString), "erst ab dem nächsten" & vbCrLf & "NEUSTART"))
        Assert.Equal("Sommer|" & Tag(0) & "|" & Tag(10) & "|0", Sql("SELECT AKTNAM || '|''' || AKTSTART || '''|''' || AKTEND || '''|' || AKTAKT FROM tAkt;"))
        Assert.False(mMbnGlobal.flAktion)
        Dim start As fMbnStart = Nothing
        Assert.Null(Ui.Meldung(Neustart(f, start), "Ab heute beginnt die Aktion:" & vbCrLf & "Sommer"))
        Assert.True(mMbnGlobal.flAktion)
        Assert.Equal(Today, Sql("SELECT ARDAT FROM tBuch;"))
        Assert.True(CDbl(Sql("SELECT ARSALDO FROM tBuch;")) > 0)
        Assert.Equal(True, Sql("SELECT AKTAKT FROM tAkt;"))
        f = Reiter(Assert.IsType(Of fMikroBibN)(Weiter(start)), 4)
        Assert.Equal("Aktion aktiv", Ui.Auf(Function() f.lblAkt.Text))
        Assert.False(Ui.Auf(Function() f.cmdAktSav.Enabled))
    End Sub

    <Fact>
    Public Sub Aktion_verlaengern_und_beenden_endet_beim_naechsten_Start()
        NeueUmgebung("UPDATE tAkt SET AKTNAM='Sommer', AKTSTART=" & Tag(-5) & ", AKTEND=" & Tag(5) & ", AKTAKT=1;")
        Dim f = Reiter(Anmelden(), 4)
        Assert.True(Ui.Auf(Function() f.cmdAktWeiter.Enabled))
        Dim d = Ui.Klick(f.cmdAktWeiter)
        Assert.Null(Ui.Meldung(Ui.Antworte(d, DialogResult.OK, "bald"), "Sie haben kein gültiges Datum eingegeben!"))
        d = Ui.Antworte(Ui.Klick(f.cmdAktWeiter), DialogResult.OK, Today.AddDays(5).ToShortDateString)
        Assert.Null(Ui.Meldung(d, "nach dem bisherigen Aktionsende liegen!"))
        d = Ui.Antworte(Ui.Klick(f.cmdAktWeiter), DialogResult.OK, Today.AddDays(20).ToShortDateString)
        Assert.Null(Ui.Meldung(d, "Die Verlängerung der aktuellen Aktion"))
        Assert.Equal(Today.AddDays(20), Sql("SELECT AKTEND FROM tAkt;"))
        Assert.Equal(Today.AddDays(20).ToShortDateString, Ui.Auf(Function() f.txtAktEnd.Text))
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdAktEnd), "mit dem heutigen Datum beenden", DialogResult.No))
        Assert.Equal("Sommer", Sql("SELECT AKTNAM FROM tAkt;"))
        d = Ui.Meldung(Ui.Klick(f.cmdAktEnd), "mit dem heutigen Datum beenden", DialogResult.Yes)
        Assert.Null(Ui.Meldung(d, "Die Beendigung der Aktion"))
        Assert.Equal("keine Aktion|2000-01-01 00:00:00|2000-01-01 00:00:00", Sql("SELECT AKTNAM || '|' || AKTSTART || '|' || AKTEND FROM tAkt;"))
        Dim start As fMbnStart = Nothing
        Assert.Null(Ui.Meldung(Neustart(f, start), "Ab heute endet die Aktion:" & vbCrLf & "keine Aktion"))
        Assert.Equal(False, Sql("SELECT AKTAKT FROM tAkt;"))
    End Sub

    <Fact>
    Public Sub Gebuehren_Grunddaten_mit_Pruefung_gelten_nach_dem_Neustart()
        NeueUmgebung()
        Dim f = Reiter(Anmelden(True), 4)
        Ui.Auf(Sub()
                   f.txtEinGeb.Text = "zwei"
                   f.txtJkGeb.Text = "15"
                   f.txtKulanz.Text = "-1"
                   f.txtGebZr1.Text = "2"
               End Sub)
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdSavGebBasis), "Die Einschreibgebühr ist ungültig!" & vbCrLf & "Der Kulanzzeitraum ist ungültig!" & vbCrLf & "Die Daten werden nicht gespeichert!"))
        Assert.Equal(0L, Sql("SELECT Count(*) FROM tGeb;"))
        Ui.Auf(Sub()
                   f.txtEinGeb.Text = "2,5"
                   f.txtKulanz.Text = "3"
                   f.chkVoraus.Checked = True
               End Sub)
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdSavGebBasis), "nach einem NEUSTART von MikroBibN wirksam!"))
        Assert.Equal("3|1|2.5|15.0|0|2", Sql("SELECT KULANZ || '|' || VORAUS || '|' || EINGEB || '|' || JKGEB || '|' || NOEURO || '|' || GEBZR1 FROM tGeb;"))
        Assert.False(mMbnGlobal.flVoraus)
        Dim start As fMbnStart = Nothing
        Assert.Null(Neustart(f, start))
        Assert.True(Ui.Auf(Function() start.lblVoraus.Visible))
        f = Reiter(Assert.IsType(Of fMikroBibN)(Weiter(start)), 4)
        Assert.Equal({"2,50", "15,00", "3", "2"}, Ui.Auf(Function() {f.txtEinGeb.Text, f.txtJkGeb.Text, f.txtKulanz.Text, f.txtGebZr1.Text}))
        Assert.True(Ui.Auf(Function() f.chkVoraus.Checked))
    End Sub

    <Fact>
    Public Sub Aktionsgebuehren_exportieren_und_importieren()
        NeueUmgebung("UPDATE tSys SET BEZB1A=0.5, BEZB2A=1.25;")
        Dim sName = "T" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim sDatei = Path.Combine(ProgrammOrdner, "Konf", sName & ".agt")
        Dim f = Reiter(Anmelden(True), 4)
        Dim g = Assert.IsType(Of fMbnAkGebSp)(Ui.Klick(f.cmdAkGebExp))
        Ui.Auf(Sub() g.txtDateiName.Text = "ab")
        Assert.Null(Ui.Meldung(Ui.Klick(g.cmdExImp), "mehr als drei und ohne Sonderzeichen"))
        Ui.Auf(Sub() g.txtDateiName.Text = sName)
        Assert.Null(Ui.Meldung(Ui.Klick(g.cmdExImp), "Die Aktionsgebühren wurden gespeichert!"))
        Zu(g)
        Try
            Assert.Equal({"*** Aktionsgebühren Export (<keine Aktion>) vom " & Today.ToShortDateString & " ***", "ALLG" & vbTab & "0,5" & vbTab & "1,25",
                          "*** Ende der Systematiktabelle ******"}, File.ReadAllLines(sDatei))
            g = Assert.IsType(Of fMbnAkGebSp)(Ui.Klick(f.cmdAkGebExp))
            Ui.Auf(Sub() g.txtDateiName.Text = sName)
            Assert.Null(Ui.Meldung(Ui.Klick(g.cmdExImp), "Die gewünschte Exportdatei existiert bereits!", DialogResult.No))
            Schliessen(g.cmdRet)
            Sql("UPDATE tSys SET BEZB1A=0, BEZB2A=0;")
            g = Assert.IsType(Of fMbnAkGebSp)(Ui.Klick(f.cmdAkGebImp))
            Assert.True(Ui.Auf(Function() g.txtDateiName.ReadOnly))
            Dim d = Ui.Tu(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g.txtDateiName, {EventArgs.Empty}))
            Assert.Null(Ui.Datei(d, sDatei))
            d = Ui.Meldung(Ui.Klick(g.cmdExImp), "wirklich durch die Neuen ersetzt werden", DialogResult.Yes)
            Assert.Null(Ui.Meldung(d, "Die Aktionsgebühren wurden ersetzt!"))
            Assert.Equal("0.5|1.25", Sql("SELECT BEZB1A || '|' || BEZB2A FROM tSys;"))
        Finally
            File.Delete(sDatei)
        End Try
    End Sub
End Class
