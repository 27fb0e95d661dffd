''' <summary>
''' Reminders, statistics, fees and promotions, administration, backup and exit: the tabs
''' "Mahnung, Statistik" to "Ende" of the main form.
''' </summary>
Public Class VerwaltungTests

    ''' <summary>A date n days from today, as the database stores it.</summary>
    Private Shared Function Tag(n As Integer) As String
        ' Same literal as in VerleihTests: midnight in yyyy-MM-dd, wrapped in quotes for SQL.
        Return "'" & Today.AddDays(n).ToString("yyyy-MM-dd") & " 00:00:00'"
    End Function

    ''' <summary>
    ''' sFelder and sWerte each begin with a comma, so extra columns extend the fixed list; every
    ''' reader gets group A, first name Eva and street Gasse with its number.
    ''' </summary>
    Private Shared Function Leser(nr As Integer, sName As String, Optional sFelder As String = "", Optional sWerte As String = "") As String
        Return "INSERT INTO tLeser (LNR, FNAME, VNAME, STRASSE, ORT, LGR" & sFelder & ") VALUES (" & nr & ", '" & sName & "', 'Eva', 'Gasse " & nr & "', 'Musterort', 'A'" & sWerte & ");"
    End Function

    ''' <summary>A medium; lent to nLnr nTage days ago when nLnr is above 0.</summary>
    Private Shared Function Buch(nr As Integer, sSys As String, Optional nLnr As Integer = 0, Optional nTage As Integer = 0) As String
        ' ZUDAT is always 400 days back, so no medium counts as new unless a test changes it; when
        ' nLnr is 0, both LNR and VERLDAT are written as NULL.
        Return "INSERT INTO tBuch (BUCHNR, SYS, TITEL, LNR, VERLDAT, ZUDAT) VALUES (" & nr & ", '" & sSys & "', 'Titel " & nr & "', " &
               If(nLnr > 0, nLnr & ", " & Tag(-nTage), "NULL, NULL") & ", " & Tag(-400) & ");"
    End Function

    Private Shared Function Zeilen(l As ListBox) As List(Of String)
        ' Splitting on spaces without empty entries and joining with one space turns padded list
        ' lines into single-spaced text, with leading and trailing spaces gone.
        Return Ui.Auf(Function() l.Items.Cast(Of Object).Select(Function(o) String.Join(" ", o.ToString.Split({" "c}, StringSplitOptions.RemoveEmptyEntries))).ToList())
    End Function

    Private Shared Function Reiter(f As fMikroBibN, n As Integer) As fMikroBibN
        ' Tab indexes used here: 3 reminders and statistics, 4 fees and promotions, 5
        ' administration, 6 exit.
        Ui.Auf(Sub() f.tbMbN.SelectedIndex = n)
        Return f
    End Function

    ' ---------------------------------------------------------------- Mahnung, Statistik

    <Fact>
    Public Sub Mahnliste_zaehlt_hoch_loescht_die_Zaehler_und_wird_exportiert()
        ' Berger's loan is not overdue: Berger is not listed and keeps his counter.
        NeueUmgebung(Leser(1, "Huber") & Leser(2, "Maier", ", MAHN", ", 2") & Buch(5, "ALLG", 1, 40) & Leser(3, "Berger") & Buch(6, "ALLG", 3, 5))
        Dim f = Reiter(Anmelden(), 3)
        Dim m = Assert.IsType(Of fMbnMahn)(Ui.Klick(f.cmdMahnS))
        ' By default the list covers the first deadline and all media.
        Assert.Equal("Mahnliste für alle Entlehnungen vor der Mahnfrist 1 (alle Medien)", Ui.Auf(Function() m.Text))
        Dim z = Zeilen(m.lstMahn)
        Assert.Equal("1 Huber Eva, Gasse 1, Musterort", z(0))
        ' A reader line is followed by its medium line: system, number, title, and the lend date
        ' with the fee in braces.
        Assert.StartsWith("ALLG 5 Titel 5 {" & Today.AddDays(-40).ToShortDateString & "/5,71}", z(1))
        ' Only Huber is overdue, so one counter is raised; Maier's counter of 2 comes from the
        ' seed, without a loan.
        Assert.Null(Ui.Meldung(Ui.Klick(m.cmdMZplus), "Es wurden 1 Mahnzähler erhöht"))
        Assert.Equal(1L, Sql("SELECT MAHN FROM tLeser WHERE LNR=1;"))
        Assert.Equal(0L, Sql("SELECT Count(*) FROM tLeser WHERE LNR=3 AND MAHN>0;"))
        ' After one use, cmdMZplus is off.
        Assert.False(Ui.Auf(Function() m.cmdMZplus.Enabled))
        Dim sDatei = Path.Combine(sOrdner, "Mahnungen.txt")
        ' The export writes to the file picked in the save dialog.
        Assert.Null(Ui.Datei(Ui.Klick(m.cmdDateiExport), sDatei))
        Dim sInhalt = File.ReadAllLines(sDatei)
        Assert.Equal("Mahnliste für alle Entlehnungen vor der Mahnfrist 1 (alle Medien)", sInhalt(0))
        Assert.Equal("Erstellt am " & Today.ToString("dd.MM.yyyy"), sInhalt(1))
        ' In the file the reader number is right-aligned in four places; Zeilen strips that
        ' padding in the list view.
        Assert.Equal("   1 Huber Eva, Gasse 1, Musterort", sInhalt(3))
        ' cmdMahnKill resets every MAHN counter, Maier's 2 included, so the sum is 0.
        Assert.Null(Ui.Klick(m.cmdMahnKill))
        Assert.Equal(0L, Sql("SELECT Sum(MAHN) FROM tLeser;"))
        Assert.Null(Ui.Klick(m.cmdRet))
    End Sub

    <Fact>
    Public Sub Zweite_Mahnfrist_und_Medienart_grenzen_die_Mahnliste_ein()
        ' Copies each tSys row as system MUS of media type CD with the same deadlines and fees;
        ' the loans are 35 days for medium 5, 50 for 6 (MUS) and 10 for 7.
        NeueUmgebung("INSERT INTO tMedArt (MART) VALUES ('CD');" &
                     "INSERT INTO tSys SELECT 'MUS', 'Musik', OGR, 'CD', MAHN1, MAHN2, SYSJK, SYSMK, BEZB1N, BEZB2N, BEZB1A, BEZB2A FROM tSys;" &
                     Leser(1, "Huber") & Leser(2, "Maier") & Leser(3, "Berger") &
                     Buch(5, "ALLG", 1, 35) & Buch(6, "MUS", 2, 50) & Buch(7, "ALLG", 3, 10))
        Dim f = Reiter(Anmelden(), 3)
        ' Opens the list, keeps the surname of every reader line, and closes the form again.
        Dim Liste = Function() As String
                        Dim m = Assert.IsType(Of fMbnMahn)(Ui.Klick(f.cmdMahnS))
                        ' Reader lines begin with a digit, medium lines with a system name, so
                        ' Where keeps only readers; after the number, the second word is the
                        ' surname.
                        Dim s = String.Join("|", Zeilen(m.lstMahn).Where(Function(z) z <> "" AndAlso Char.IsDigit(z(0))).Select(Function(z) z.Split(" "c)(1)))
                        Assert.Null(Ui.Klick(m.cmdRet))
                        Return s
                    End Function
        ' Huber's 35 days and Maier's 50 pass the first deadline; Berger's 10 do not.
        Assert.Equal("Huber|Maier", Liste())
        Ui.Auf(Sub() f.rbtMahn2S.Checked = True)
        ' Only Maier's 50 days pass the second deadline.
        Assert.Equal("Maier", Liste())
        Ui.Auf(Sub()
                   f.rbtMahn1S.Checked = True
                   f.chkMedienArtS.Checked = True
                   f.lstMedArtS.Text = "CD"
               End Sub)
        ' With the media type set to CD, only Maier's MUS medium remains.
        Assert.Equal("Maier", Liste())
    End Sub

    <Fact>
    Public Sub Entlehnungen_vor_einem_Datum()
        ' Huber's loan is 30 days old and Maier's 10, so a cut-off 20 days back separates them.
        NeueUmgebung(Leser(1, "Huber") & Leser(2, "Maier") & Buch(5, "ALLG", 1, 30) & Buch(6, "ALLG", 2, 10))
        Dim f = Reiter(Anmelden(), 3)
        Dim sVor = Today.AddDays(-20).ToShortDateString
        Ui.Auf(Sub() f.txtVorDemS.Text = sVor)
        Dim m = Assert.IsType(Of fMbnMahn)(Ui.Klick(f.cmdVorDemS))
        Assert.Equal("Mahnliste für alle Entlehnungen vor dem " & sVor, Ui.Auf(Function() m.Text))
        Assert.Equal("1 Huber Eva, Gasse 1, Musterort", Zeilen(m.lstMahn)(0))
        ' lblAnz counts listed readers, not media.
        Assert.Equal("1", Ui.Auf(Function() m.lblAnz.Text))
    End Sub

    <Fact>
    Public Sub Schuldner_ohne_Entlehnungen()
        ' Huber owes 2 but still has a loan, so only Maier, who has none, is listed as a debtor.
        NeueUmgebung(Leser(1, "Huber", ", SALDO", ", 2") & Leser(2, "Maier", ", SALDO, ZULETZT", ", 3.5, '2020-03-01 00:00:00'") &
                     Buch(5, "ALLG", 1, 3))
        Dim f = Reiter(Anmelden(), 3)
        Dim m = Assert.IsType(Of fMbnMahn)(Ui.Klick(f.cmdSchuldnerS))
        ' 3.5 in SQL is shown as € 3,50, and ZULETZT as dd.MM.yyyy.
        Assert.Equal({"2 Maier Eva, Gasse 2, Musterort", "€ 3,50 seit 01.03.2020"}, Zeilen(m.lstMahn))
        ' Counters cannot be reset from the debtor list.
        Assert.False(Ui.Auf(Function() m.cmdMahnKill.Enabled))
    End Sub

    <Fact>
    Public Sub Leser_mit_Mahnzaehler_nach_Stand_geordnet()
        ' Berger has no counter and is left out; the order is by counter, highest first.
        NeueUmgebung(Leser(1, "Huber", ", MAHN", ", 1") & Leser(2, "Maier", ", MAHN", ", 3") & Leser(3, "Berger"))
        Dim f = Reiter(Anmelden(), 3)
        Dim m = Assert.IsType(Of fMbnMahn)(Ui.Klick(f.cmdMzListenS))
        Assert.Equal({"2 Maier Eva (MZ = 3)", "1 Huber Eva (MZ = 1)"}, Zeilen(m.lstMahn))
        ' cmdMZplus is off on this list.
        Assert.False(Ui.Auf(Function() m.cmdMZplus.Enabled))
    End Sub

    ''' <summary>Loans in the period from tStat (returned) and tBuch (still lent), per group.</summary>
    Private Const STAT_DATEN As String =
        "INSERT INTO tOgr (OGR, OGRBEM, RESD) VALUES ('KIND', 'Kinder', 2);" &
        "INSERT INTO tSys SELECT 'KB', 'Kinderbuch', 'KIND', MART, MAHN1, MAHN2, SYSJK, SYSMK, BEZB1N, BEZB2N, BEZB1A, BEZB2A FROM tSys;" &
        "INSERT INTO tLgr (LGR, LGRBEM, BEZMP, AKTMP) VALUES ('S', 'Schüler', 1, 1);"

    ''' <summary>
    ''' Writes one returned loan whose return date is always 7 days after the lend date; system, top
    ''' group and reader group are given directly, as tStat stores them.
    ''' </summary>
    Private Shared Function Stat(nBuch As Integer, nLnr As Integer, nTage As Integer, nE3W As Integer, sSys As String, sOgr As String, sLgr As String) As String
        Return "INSERT INTO tStat (BUCHNR, LNR, VERLDAT, RETDAT, EZ3W, SYS, OGR, LGR) VALUES (" & nBuch & ", " & nLnr & ", " & Tag(-nTage) &
               ", " & Tag(-nTage + 7) & ", " & nE3W & ", '" & sSys & "', '" & sOgr & "', '" & sLgr & "');"
    End Function

    Private Shared Function Statistik(f As fMikroBibN, b As Button) As List(Of String)
        Dim s = Assert.IsType(Of fMbnStatistik)(Ui.Klick(b))
        Dim z = Zeilen(s.lstStat)
        z.Insert(0, Ui.Auf(Function() s.lblStat.Text & " / " & s.lblDat.Text))
        Assert.Null(Ui.Klick(s.cmdRet))
        Return z
    End Function

    <Fact>
    Public Sub Statistik_der_Entlehnungen_nach_Systematik_Obergruppe_und_Lesergruppe()
        ' Reader 2 is in group S; tStat holds medium 5 from 10 days ago with EZ3W 1 and medium 6
        ' from 5 and 100 days ago, and medium 7 has been lent for 25 days.
        NeueUmgebung(STAT_DATEN & Leser(1, "Huber") & "INSERT INTO tLeser (LNR, FNAME, ORT, LGR) VALUES (2, 'Maier', 'Musterort', 'S');" &
                     Buch(5, "ALLG") & Buch(6, "KB") & Buch(7, "KB", 1, 25) &
                     Stat(5, 1, 10, 1, "ALLG", "ALLG", "A") & Stat(6, 2, 5, 0, "KB", "KIND", "S") & Stat(6, 2, 100, 0, "KB", "KIND", "S"))
        Dim f = Reiter(Anmelden(), 3)
        ' The default period runs from a month ago to today, so the loan 100 days ago falls
        ' outside it.
        Dim sZeit = " / für die Zeit von " & Today.AddMonths(-1).ToShortDateString & " bis " & Today.ToShortDateString
        Ui.Auf(Sub() f.rbtSysES.Checked = True)
        Dim z = Statistik(f, f.cmdEntlS)
        Assert.Equal("Entlehnungen geordnet nach Systematikgruppen" & sZeit, z(0))
        ' Skip(3) drops the heading added by Statistik and the first two lines of the list.
        Assert.Equal({"ALLG Allgemein 1 1 2", "KB Kinderbuch 2 1 3"}, z.Skip(3).Take(2))
        Assert.Equal("Summe 3 2 5", z.Last)
        ' Running the statistic also writes E3W of medium 7, which is still on loan.
        Assert.Equal(1L, Sql("SELECT E3W FROM tBuch WHERE BUCHNR=7;"))
        Ui.Auf(Sub() f.rbtOgrES.Checked = True)
        ' By top group, system KB is counted as KIND.
        Assert.Equal({"ALLG Allgemein 1 1 2", "KIND Kinder 2 1 3"}, Statistik(f, f.cmdEntlS).Skip(3).Take(2))
        Ui.Auf(Sub() f.rbtLgrES.Checked = True)
        ' By reader group, Maier's single loan in the period is the only one in group S.
        Assert.Equal({"A Allgemein 2 2 4", "S Schüler 1 0 1"}, Statistik(f, f.cmdEntlS).Skip(3).Take(2))
    End Sub

    <Fact>
    Public Sub Hitliste_Bestand_aktive_Leser_und_Neukauf()
        ' Huber (group A, 2 co-readers) and Maier (S) came in the last days, Berger 200 days ago;
        ' medium 6 was bought 10 days ago and lent twice in the month, medium 5 once.
        NeueUmgebung(STAT_DATEN & Leser(1, "Huber", ", MITLESER, ZULETZT", ", 2, " & Tag(-3)) &
                     "INSERT INTO tLeser (LNR, FNAME, ORT, LGR, ZULETZT) VALUES (2, 'Maier', 'Musterort', 'S', " & Tag(-5) & ");" &
                     "INSERT INTO tLeser (LNR, FNAME, ORT, LGR, ZULETZT) VALUES (3, 'Berger', 'Musterort', 'A', " & Tag(-200) & ");" &
                     Buch(5, "ALLG") & Buch(6, "KB") & "UPDATE tBuch SET ZUDAT=" & Tag(-10) & " WHERE BUCHNR=6;" &
                     Stat(5, 1, 10, 0, "ALLG", "ALLG", "A") & Stat(6, 2, 5, 0, "KB", "KIND", "S") & Stat(6, 1, 8, 0, "KB", "KIND", "A"))
        Dim f = Reiter(Anmelden(), 3)
        Dim z = Statistik(f, f.cmdHitS)
        ' The hit list puts medium 6 with two loans before medium 5 with one.
        Assert.Equal({"2 6 Titel 6", "1 5 Titel 5"}, z.Skip(3))
        ' Index 1 of the top group list is ALLG, as the heading below confirms, so only medium 5
        ' remains.
        Ui.Auf(Sub() f.lstOgrS.SelectedIndex = 1)
        z = Statistik(f, f.cmdHitS)
        Assert.StartsWith("Hitliste für ALLG (Allgemein) / ", z(0))
        Assert.Equal({"1 5 Titel 5"}, z.Skip(3))
        Ui.Auf(Sub() f.rbtOgrS.Checked = True)
        ' The stock counts media per top group, not loans.
        z = Statistik(f, f.cmdMedienS)
        Assert.Equal("Medienbestand geordnet nach Obergruppen / Am " & Today.ToShortDateString, z(0))
        Assert.Equal({"ALLG 1", "KIND 1", "-------------------", "Summe 2"}, z.Skip(1))
        z = Statistik(f, f.cmdBenutzerS)
        ' Berger's last visit is outside the period; group A's 3 matches Huber with his two
        ' co-readers.
        Assert.Equal({"A (Allgemein) 1 2 3", "S (Schüler) 1 0 1"}, z.Skip(3).Take(2))
        Assert.Equal("Summe 2 2 4", z.Last)
        Ui.Auf(Sub() f.rbtOgrMS.Checked = True)
        ' Only medium 6, bought 10 days ago, is new; by top group that is KIND.
        Assert.Equal({"KIND 1", "-------------------", "Summe 1"}, Statistik(f, f.cmdNeuKaufS).Skip(1))
    End Sub

    <Fact>
    Public Sub Statistikzeitraum_aus_den_Knoepfen_und_ungueltiges_Datum()
        NeueUmgebung()
        Dim f = Reiter(Anmelden(), 3)
        ' The end date is 3 days back, so each button's start date must be derived from it, not
        ' from today.
        Dim dBis = Today.AddDays(-3)
        Ui.Auf(Sub() f.txtBisS.Text = dBis.ToShortDateString)
        ' Checks a period button and reads back the start date it writes.
        Dim Von = Function(r As RadioButton) Ui.Auf(Function()
                                                         r.Checked = True
                                                         Return f.txtVonS.Text
                                                     End Function)
        ' d.M.yyyy has no leading zeros, as the form writes the dates.
        Dim Datum = Function(d As Date) Format(d, "d.M.yyyy")
        Assert.Equal(Datum(dBis), Von(f.rbtTagS))
        Assert.Equal(Datum(dBis.AddDays(-7)), Von(f.rbtWocheS))
        Assert.Equal(Datum(dBis.AddMonths(-1)), Von(f.rbtMonatS))
        Assert.Equal(Datum(dBis.AddYears(-1)), Von(f.rbtJahrS))
        Assert.Equal(Datum(dBis.AddYears(-2)), Von(f.rbt2JahrS))
        Assert.Equal(Datum(dBis.AddYears(-3)), Von(f.rbt3JahrS))
        Assert.Equal(Datum(dBis.AddYears(-5)), Von(f.rbt5JahrS))
        Assert.Equal(Datum(dBis.AddYears(-10)), Von(f.rbt10JahrS))
        ' Bereich leaves the start date empty for the user to type.
        Assert.Equal("", Von(f.rbtBereichS))
        ' Month 13 makes the start date invalid.
        Ui.Auf(Sub() f.txtVonS.Text = "1.13.2020")
        ' Every statistics button checks both date fields before it runs.
        For Each b In {f.cmdEntlS, f.cmdHitS, f.cmdMedienS, f.cmdBenutzerS, f.cmdNeuKaufS}
            Assert.Null(Ui.Meldung(Ui.Klick(b), "Entweder das Feld 'von' oder das Feld 'bis' enthält kein Datum!"))
        Next
        ' With no date in "bis" the buttons and Enter leave the fields as they are.
        Ui.Auf(Sub() f.txtBisS.Text = "x")
        ' With no date in the end field, the period button keeps the earlier start text.
        Assert.Equal("1.13.2020", Von(f.rbtTagS))
        ' Enter in the end field raises no message either.
        Assert.Null(Ui.Taste(f.txtBisS, Keys.Enter))
        Assert.Equal("x", Ui.Auf(Function() f.txtBisS.Text))
    End Sub

    <Fact>
    Public Sub Alte_Statistik_loeschen_mit_Jahrespruefung()
        ' nJahr is last year; medium 5's entry is on its last day, medium 6's on the first day of
        ' this year.
        Dim nJahr = Today.Year - 1
        NeueUmgebung("INSERT INTO tStat (BUCHNR, LNR, VERLDAT) VALUES (5, 1, '" & nJahr & "-12-31 00:00:00');" &
                     "INSERT INTO tStat (BUCHNR, LNR, VERLDAT) VALUES (6, 1, '" & Today.Year & "-01-01 00:00:00');")
        Dim f = Reiter(Anmelden(True), 3)
        Dim k = Assert.IsType(Of fMbnStatKill)(Ui.Klick(f.cmdStstistikKillS))
        ' The form proposes the year five years back.
        Assert.Equal(CStr(Today.Year - 5), Ui.Auf(Function() k.txtVorJahr.Text))
        Ui.Auf(Sub() k.txtVorJahr.Text = "vorig")
        Dim d = Ui.Klick(k.cmdStatKill)
        ' Text that is not a year gives error (1).
        Assert.Equal("Die Jahreszahl ist ungültig (1)", Ui.Auf(Function() d.Text))
        Assert.Null(Ui.Antworte(d))
        Ui.Auf(Sub() k.txtVorJahr.Text = CStr(Today.Year))
        d = Ui.Klick(k.cmdStatKill)
        ' The current year is refused with error (2).
        Assert.Equal("Die Jahreszahl ist ungültig (2)", Ui.Auf(Function() d.Text))
        Assert.Null(Ui.Antworte(d))
        Ui.Auf(Sub() k.txtVorJahr.Text = CStr(nJahr))
        ' No deletes nothing; both entries remain.
        Assert.Null(Ui.Meldung(Ui.Klick(k.cmdStatKill), "vor dem 31.12." & nJahr, DialogResult.No))
        Assert.Equal(2L, Sql("SELECT Count(*) FROM tStat;"))
        ' Yes deletes the entry dated 31.12. of nJahr itself, so the limit includes that day.
        d = Ui.Meldung(Ui.Klick(k.cmdStatKill), "für immer löschen", DialogResult.Yes)
        Assert.Null(Ui.Meldung(d, "Statistikdaten gelöscht"))
        Assert.Equal(6L, Sql("SELECT BUCHNR FROM tStat;"))
        Assert.Equal(1L, Sql("SELECT Count(*) FROM tStat;"))
    End Sub

    ' ---------------------------------------------------------------- Systematik, Gebühren

    ''' <summary>Ends the program with "Ende ohne Sicherung" and starts it again; gives the first dialog.</summary>
    Private Shared Function Neustart(f As fMikroBibN, ByRef start As fMbnStart) As Form
        ' cmdEnde on tab 6 ends without a backup; afterwards no form may be left open before the
        ' next start.
        Assert.Null(Ui.Klick(Reiter(f, 6).cmdEnde))
        Assert.Equal(0, Ui.Auf(Function() Application.OpenForms.Count))
        Return Starten(start)
    End Function

    ''' <summary>
    ''' Unlike Anmelden, gives the raw result of the click so a refusal can be checked, and Leiter
    ''' is the default.
    ''' </summary>
    Private Shared Function Weiter(start As fMbnStart, Optional bLeiter As Boolean = True, Optional sPw As String = "") As Form
        Ui.Auf(Sub()
                   start.rbtLeiter.Checked = bLeiter
                   start.rbtMitarbeiter.Checked = Not bLeiter
                   start.txtPw.Text = sPw
               End Sub)
        Return Ui.Klick(start.cmdWeiter)
    End Function

    ''' <summary>
    ''' GEBZR1 is 1 here, against 3 in VerleihTests, and every system gets the same normal and
    ''' promotion rates.
    ''' </summary>
    Private Const GEBUEHREN As String =
        "INSERT INTO tGeb (KULANZ, VORAUS, EINGEB, JKGEB, NOEURO, GEBZR1) VALUES (0, 0, 0, 0, 0, 1);" &
        "UPDATE tSys SET BEZB1N=0.5, BEZB2N=1, BEZB1A=0.2, BEZB2A=0.4;"

    <Fact>
    Public Sub Aktion_speichern_mit_Pruefungen_beginnt_beim_naechsten_Start()
        ' Huber has medium 5 for 40 days, so beginning the promotion has a loan to settle.
        NeueUmgebung(GEBUEHREN & Leser(1, "Huber") & Buch(5, "ALLG", 1, 40))
        Dim f = Reiter(Anmelden(), 4)
        ' With no promotion, the name field shows "keine Aktion".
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
        ' A blank name and the name "keine Aktion" are both refused with the same message.
        Assert.Null(Ui.Meldung(Speichern(" ", sHeute, sHeute), "Einige Angaben zur Aktion sind ungültig oder fehlen!"))
        Assert.Null(Ui.Meldung(Speichern("keine Aktion", sHeute, sHeute), "Einige Angaben zur Aktion sind ungültig oder fehlen!"))
        ' 31.2. is not a date.
        Assert.Null(Ui.Meldung(Speichern("Sommer", "31.2.2020", sHeute), "Mindestens ein Datum ist ungültig!"))
        ' An end before the start is refused.
        Assert.Null(Ui.Meldung(Speichern("Sommer", sHeute, Today.AddDays(-1).ToShortDateString), "Der Aktionsbeginn muss vor dem Aktionsanfang liegen!"))
        ' None of the refused saves reached tAkt.
        Assert.Equal("keine Aktion", Sql("SELECT AKTNAM FROM tAkt;"))
        ' A valid save is stored inactive, with AKTAKT 0, and flAktion stays off until the next
        ' start.
        Assert.Null(Ui.Meldung(Speichern("Sommer", sHeute, Today.AddDays(10).ToShortDateString), "erst ab dem nächsten" & vbCrLf & "NEUSTART"))
        ' The quotes inside the SQL let the dates compare with the quoted form Tag() gives.
        Assert.Equal("Sommer|" & Tag(0) & "|" & Tag(10) & "|0", Sql("SELECT AKTNAM || '|''' || AKTSTART || '''|''' || AKTEND || '''|' || AKTAKT FROM tAkt;"))
        Assert.False(mMbnGlobal.flAktion)
        Dim start As fMbnStart = Nothing
        ' The new start sees the promotion begin today, switches it on and settles the lent
        ' medium.
        Assert.Null(Ui.Meldung(Neustart(f, start), "Ab heute beginnt die Aktion:" & vbCrLf & "Sommer"))
        Assert.True(mMbnGlobal.flAktion)
        Assert.Equal(Today, Sql("SELECT ARDAT FROM tBuch;"))
        Assert.True(CDbl(Sql("SELECT ARSALDO FROM tBuch;")) > 0)
        Assert.Equal(True, Sql("SELECT AKTAKT FROM tAkt;"))
        f = Reiter(Assert.IsType(Of fMikroBibN)(Weiter(start)), 4)
        Assert.Equal("Aktion aktiv", Ui.Auf(Function() f.lblAkt.Text))
        ' While the promotion is active, cmdAktSav is off.
        Assert.False(Ui.Auf(Function() f.cmdAktSav.Enabled))
        ' The reminder list of this first session shows the fee that a later start shows.
        Dim Mahnung = Function()
                          Dim m = Assert.IsType(Of fMbnMahn)(Ui.Klick(Reiter(f, 3).cmdMahnS))
                          Dim sZeile = Zeilen(m.lstMahn)(1)
                          Assert.Null(Ui.Klick(m.cmdRet))
                          Return sZeile
                      End Function
        Dim sErste = Mahnung()
        ' A second restart, with the promotion already active, raises no message.
        Assert.Null(Neustart(f, start))
        f = Assert.IsType(Of fMikroBibN)(Weiter(start))
        Assert.Equal(Mahnung(), sErste)
    End Sub

    <Fact>
    Public Sub Aktion_verlaengern_und_beenden_endet_beim_naechsten_Start()
        ' An active promotion running from 5 days ago to 5 days ahead.
        NeueUmgebung("UPDATE tAkt SET AKTNAM='Sommer', AKTSTART=" & Tag(-5) & ", AKTEND=" & Tag(5) & ", AKTAKT=1;")
        Dim f = Reiter(Anmelden(), 4)
        Assert.True(Ui.Auf(Function() f.cmdAktWeiter.Enabled))
        Dim d = Ui.Klick(f.cmdAktWeiter)
        ' Text that is not a date is refused.
        Assert.Null(Ui.Meldung(Ui.Antworte(d, DialogResult.OK, "bald"), "Sie haben kein gültiges Datum eingegeben!"))
        d = Ui.Antworte(Ui.Klick(f.cmdAktWeiter), DialogResult.OK, Today.AddDays(5).ToShortDateString)
        ' A date equal to the current end is refused, since it must lie after it.
        Assert.Null(Ui.Meldung(d, "nach dem bisherigen Aktionsende liegen!"))
        d = Ui.Antworte(Ui.Klick(f.cmdAktWeiter), DialogResult.OK, Today.AddDays(20).ToShortDateString)
        Assert.Null(Ui.Meldung(d, "Die Verlängerung der aktuellen Aktion"))
        ' 20 days ahead is stored and shown in the end field.
        Assert.Equal(Today.AddDays(20), Sql("SELECT AKTEND FROM tAkt;"))
        Assert.Equal(Today.AddDays(20).ToShortDateString, Ui.Auf(Function() f.txtAktEnd.Text))
        ' No leaves the promotion as it is.
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdAktEnd), "mit dem heutigen Datum beenden", DialogResult.No))
        Assert.Equal("Sommer", Sql("SELECT AKTNAM FROM tAkt;"))
        d = Ui.Meldung(Ui.Klick(f.cmdAktEnd), "mit dem heutigen Datum beenden", DialogResult.Yes)
        Assert.Null(Ui.Meldung(d, "Die Beendigung der Aktion"))
        ' Ending resets the name and both dates at once; AKTAKT stays set until the next start,
        ' which reports the end.
        Assert.Equal("keine Aktion|2000-01-01 00:00:00|2000-01-01 00:00:00", Sql("SELECT AKTNAM || '|' || AKTSTART || '|' || AKTEND FROM tAkt;"))
        Dim start As fMbnStart = Nothing
        Assert.Null(Ui.Meldung(Neustart(f, start), "Ab heute endet die Aktion:" & vbCrLf & "keine Aktion"))
        Assert.Equal(False, Sql("SELECT AKTAKT FROM tAkt;"))
    End Sub

    <Fact>
    Public Sub Gebuehren_Grunddaten_mit_Pruefung_gelten_nach_dem_Neustart()
        NeueUmgebung()
        Dim f = Reiter(Anmelden(True), 4)
        ' Two invalid entries and two valid ones.
        Ui.Auf(Sub()
                   f.txtEinGeb.Text = "zwei"
                   f.txtJkGeb.Text = "15"
                   f.txtKulanz.Text = "-1"
                   f.txtGebZr1.Text = "2"
               End Sub)
        ' Each invalid field gets its own line, followed by the refusal.
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdSavGebBasis), "Die Einschreibgebühr ist ungültig!" & vbCrLf & "Der Kulanzzeitraum ist ungültig!" & vbCrLf & "Die Daten werden nicht gespeichert!"))
        ' tGeb is empty in the new database and stays empty.
        Assert.Equal(0L, Sql("SELECT Count(*) FROM tGeb;"))
        Ui.Auf(Sub()
                   f.txtEinGeb.Text = "2,5"
                   f.txtKulanz.Text = "3"
                   f.chkVoraus.Checked = True
               End Sub)
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdSavGebBasis), "nach einem NEUSTART von MikroBibN wirksam!"))
        ' Numbers typed with a comma are stored as reals, so JKGEB 15 reads back as 15.0.
        Assert.Equal("3|1|2.5|15.0|0|2", Sql("SELECT KULANZ || '|' || VORAUS || '|' || EINGEB || '|' || JKGEB || '|' || NOEURO || '|' || GEBZR1 FROM tGeb;"))
        ' flVoraus only changes at the next start.
        Assert.False(mMbnGlobal.flVoraus)
        Dim start As fMbnStart = Nothing
        Assert.Null(Neustart(f, start))
        ' Once VORAUS is set, the start form shows lblVoraus.
        Assert.True(Ui.Auf(Function() start.lblVoraus.Visible))
        f = Reiter(Assert.IsType(Of fMikroBibN)(Weiter(start)), 4)
        ' The fees come back with two decimals.
        Assert.Equal({"2,50", "15,00", "3", "2"}, Ui.Auf(Function() {f.txtEinGeb.Text, f.txtJkGeb.Text, f.txtKulanz.Text, f.txtGebZr1.Text}))
        Assert.True(Ui.Auf(Function() f.chkVoraus.Checked))
    End Sub

    <Fact>
    Public Sub Aktionsgebuehren_exportieren_und_importieren()
        ' Promotion rates 0,5 and 1,25 for every system; the export below has one system line,
        ' ALLG.
        NeueUmgebung("UPDATE tSys SET BEZB1A=0.5, BEZB2A=1.25;")
        ' A unique name keeps runs apart in the shared Konf folder; Finally deletes the file.
        Dim sName = "T" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' Exports go to Konf beside the program, not to the test's folder.
        Dim sDatei = Path.Combine(ProgrammOrdner, "Konf", sName & ".agt")
        Dim f = Reiter(Anmelden(True), 4)
        Dim g = Assert.IsType(Of fMbnAkGebSp)(Ui.Klick(f.cmdAkGebExp))
        Ui.Auf(Sub() g.txtDateiName.Text = "ab")
        ' Two letters are too short for a file name.
        Assert.Null(Ui.Meldung(Ui.Klick(g.cmdExImp), "mehr als drei und ohne Sonderzeichen"))
        Ui.Auf(Sub() g.txtDateiName.Text = sName)
        Assert.Null(Ui.Meldung(Ui.Klick(g.cmdExImp), "Die Aktionsgebühren wurden gespeichert!"))
        Try
            ' The export has a header with the promotion name and date, one tab-separated line per
            ' system with comma decimals, and an end line.
            Assert.Equal({"*** Aktionsgebühren Export (<keine Aktion>) vom " & Today.ToShortDateString & " ***", "ALLG" & vbTab & "0,5" & vbTab & "1,25",
                          "*** Ende der Systematiktabelle ******"}, File.ReadAllLines(sDatei))
            g = Assert.IsType(Of fMbnAkGebSp)(Ui.Klick(f.cmdAkGebExp))
            Ui.Auf(Sub() g.txtDateiName.Text = sName)
            ' No keeps the existing file unchanged.
            Assert.Null(Ui.Meldung(Ui.Klick(g.cmdExImp), "Die gewünschte Exportdatei existiert bereits!", DialogResult.No))
            Assert.Null(Ui.Klick(g.cmdRet))
            ' The rates are cleared so the import's effect can be seen.
            Sql("UPDATE tSys SET BEZB1A=0, BEZB2A=0;")
            g = Assert.IsType(Of fMbnAkGebSp)(Ui.Klick(f.cmdAkGebImp))
            ' For an import the name cannot be typed; it comes from the file dialog.
            Assert.True(Ui.Auf(Function() g.txtDateiName.ReadOnly))
            ' Without a chosen file nothing is asked or imported; an empty last line is skipped.
            Assert.Null(Ui.Klick(g.cmdExImp))
            File.AppendAllText(sDatei, vbCrLf)
            ' A click on the name field opens the file dialog; OnClick is protected, so it is
            ' called by reflection.
            Dim d = Ui.Tu(Sub() GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g.txtDateiName, {EventArgs.Empty}))
            Assert.Null(Ui.Datei(d, sDatei))
            d = Ui.Meldung(Ui.Klick(g.cmdExImp), "wirklich durch die Neuen ersetzt werden", DialogResult.Yes)
            Assert.Null(Ui.Meldung(d, "Die Aktionsgebühren wurden ersetzt!"))
            ' The import restores the rates that were exported.
            Assert.Equal("0.5|1.25", Sql("SELECT BEZB1A || '|' || BEZB2A FROM tSys;"))
        Finally
            File.Delete(sDatei)
        End Try
    End Sub
    ' ---------------------------------------------------------------- Verwaltung, Lesergruppen

    Private Shared Function Reservierungen(f As fMikroBibN, r As RadioButton) As fMbnRes
        Ui.Auf(Sub() r.Checked = True)
        Return Assert.IsType(Of fMbnRes)(Ui.Klick(f.cmdRes))
    End Function

    Private Shared Function Zeilen(g As DataGridView) As String
        ' Each row becomes reader-medium from cells 0 and 2, joined with "|".
        Return Ui.Auf(Function() String.Join("|", g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & "-" & r.Cells(2).Value)))
    End Function

    <Fact>
    Public Sub Reservierungen_bereitliegende_oder_alle_und_loeschen()
        ' Medium 5 is ready for reader 1; medium 6 is lent and reserved by readers 2 and 3.
        NeueUmgebung(Leser(1, "Huber") & Leser(2, "Maier") & Leser(3, "Berger") & Buch(5, "ALLG") & Buch(6, "ALLG", 1, 3) &
                     "INSERT INTO tRes (LNR, BUCHNR, RESDAT) VALUES (1, 5, " & Tag(7) & ");" &
                     "INSERT INTO tRes (LNR, BUCHNR, RESDAT) VALUES (2, 6, NULL);" &
                     "INSERT INTO tRes (LNR, BUCHNR, RESDAT) VALUES (3, 6, NULL);")
        Dim f = Reiter(Anmelden(), 5)
        Dim r = Reservierungen(f, f.rbtRes)
        Assert.Equal(" Reservierte Medien die zur Ausgabe bereit liegen", Ui.Auf(Function() r.Text))
        ' Only the ready reservation is listed.
        Assert.Equal("1-5", Zeilen(r.grdRes))
        Assert.Null(Ui.Klick(r.cmdResRet))
        r = Reservierungen(f, f.rbtResAlle)
        Assert.Equal("1-5|2-6|3-6", Zeilen(r.grdRes))
        ' The last row goes alone; reader 2's reservation of the same medium stays.
        Ui.Auf(Sub() r.grdRes.CurrentCell = r.grdRes.Rows(2).Cells(0))
        ' No keeps all three rows.
        Assert.Null(Ui.Meldung(Ui.Klick(r.cmdResKill), "löschen wollen?", DialogResult.No))
        Assert.Equal(3L, Sql("SELECT Count(*) FROM tRes;"))
        Assert.Null(Ui.Meldung(Ui.Klick(r.cmdResKill), "löschen wollen?", DialogResult.Yes))
        Assert.Equal("1-5|2-6", Zeilen(r.grdRes))
        Assert.Equal(2L, Sql("SELECT Count(*) FROM tRes;"))
        ' Each further delete removes the selected row, which stays on the last one: first 2-6,
        ' then 1-5.
        For Each s In {"1-5", ""}
            Assert.Null(Ui.Meldung(Ui.Klick(r.cmdResKill), "löschen wollen?", DialogResult.Yes))
            Assert.Equal(s, Zeilen(r.grdRes))
        Next
        ' Nothing left to delete: no question.
        Assert.Null(Ui.Klick(r.cmdResKill))
        Assert.Null(Ui.Klick(r.cmdResRet))
        Ui.Auf(Sub() f.rbtRes.Checked = True)
        ' The message comes from the form's Load: the form may be seen first.
        Dim d = Ui.Klick(f.cmdRes)
        ' Either the form or the message may come first; Warten gets the message if the form came.
        If TypeOf d Is fMbnRes Then d = Ui.Warten()
        Assert.Null(Ui.Meldung(d, "Zur Zeit gibt es keine Reservierungen!"))
    End Sub

    <Fact>
    Public Sub Freie_Medien_und_Benutzernummern()
        ' Media 2, 5 and 13 and reader 1 are taken.
        NeueUmgebung(Buch(2, "ALLG") & Buch(5, "ALLG") & Buch(13, "ALLG") & Leser(1, "Huber"))
        Dim f = Reiter(Anmelden(), 5)
        Dim Frei = Function(r As RadioButton, sVon As String, sBis As String)
                       Ui.Auf(Sub()
                                  r.Checked = True
                                  f.txtVonFN.Text = sVon
                                  f.txtBisFN.Text = sBis
                              End Sub)
                       Dim n = Assert.IsType(Of fMbnFreiNum)(Ui.Klick(f.cmdFreieNummern))
                       Dim s = Ui.Auf(Function() n.Text & ": " & String.Join("|", Zeilen(n.lstNr)) & " (" & n.lblAnz.Text & ")")
                       Assert.Null(Ui.Klick(n.cmdRet))
                       Return s
                   End Function
        ' From 1 to 12 all numbers are free except 2 and 5.
        Assert.Equal("Nicht belegte Mediennummern von 1 bis 12: 1 3 4 6 7 8 9 10 11 12 (10)", Frei(f.rbtFreieMedien, "1", "12"))
        ' 12 and 14 are free, 13 is taken.
        Assert.Equal("Nicht belegte Mediennummern von 12 bis 14: 12 14 (2)", Frei(f.rbtFreieMedien, "12", "14"))
        ' 0 to 0 is widened to 1 to 2, and 2 is taken.
        Assert.Equal("Nicht belegte Mediennummern von 0 bis 0: 1 (1)", Frei(f.rbtFreieMedien, "0", "0"))
        ' An empty start counts as 0.
        Assert.Equal("Nicht belegte Mediennummern von  bis 3: 1 3 (2)", Frei(f.rbtFreieMedien, "", "3"))
        ' A range with no number in use: every number is free.
        Assert.Equal("Nicht belegte Benutzernummern von 20 bis 25: 20 21 22 23 24 25 (6)", Frei(f.rbtFreieBenutzer, "20", "25"))
    End Sub

    <Fact>
    Public Sub Passwoerter_aendern_gelten_bei_der_naechsten_Anmeldung()
        NeueUmgebung()
        Dim f = Reiter(Anmelden(True), 5)
        ' Opens the password form for the given button and fills both fields; the caller decides
        ' which button to click.
        Dim Passwort = Function(b As Button, s1 As String, s2 As String)
                           Dim p = Assert.IsType(Of fMbnPassw)(Ui.Klick(b))
                           Ui.Auf(Sub()
                                      p.txtPW1.Text = s1
                                      p.txtPW2.Text = s2
                                  End Sub)
                           Return p
                       End Function
        Dim w = Passwort(f.cmdPwU, "geheim", "Geheim")
        Assert.Equal("Neues Passwort für Bibliotheksmitarbeiter", Ui.Auf(Function() w.Text))
        ' geheim and Geheim differ in case, so they do not match.
        Assert.Null(Ui.Meldung(Ui.Klick(w.cmdOK), "Die Eingaben in den beiden Passwortfeldern stimmen nicht überein!"))
        Assert.Null(Ui.Klick(w.cmdEnd))
        ' Cancelling leaves PWBETR NULL.
        Assert.Equal(DBNull.Value, Sql("SELECT PWBETR FROM tCfg WHERE CFGIX=1;"))
        Assert.Null(Ui.Klick(Passwort(f.cmdPwU, "geheim", "geheim").cmdOK))
        w = Passwort(f.cmdPwA, "chef", "chef")
        Assert.Equal("Neues Passwort für Bibliotheksleiter", Ui.Auf(Function() w.Text))
        Assert.Null(Ui.Klick(w.cmdOK))
        ' Both are stored as hashes, not in clear text.
        Assert.Matches("^PBKDF2\$.+\$.+\|PBKDF2\$", CStr(Sql("SELECT PWBETR || '|' || PWADMIN FROM tCfg WHERE CFGIX=1;")))
        Dim start As fMbnStart = Nothing
        Assert.Null(Neustart(f, start))
        ' Now that a staff password is set, an empty one is refused.
        Assert.Null(Ui.Meldung(Weiter(start, False), "Ungültiges Passwort, Zugang verweigert!"))
        Assert.IsType(Of fMikroBibN)(Weiter(start, False, "geheim"))
        Assert.True(mMbnGlobal.bMitA)
    End Sub

    <Fact>
    Public Sub Jahresabschluss_setzt_zurueck_loescht_Statistik_und_inaktive_Leser()
        Dim nJahr = Today.Year - 1
        ' Huber lent today, with 7 for this year; Maier last came in June three years ago; tStat
        ' has one entry on 31.12. of last year and one today.
        NeueUmgebung(Leser(1, "Huber", ", LENTLJ, ZULETZT", ", 7, " & Tag(0)) &
                     Leser(2, "Maier", ", ZULETZT", ", '" & (nJahr - 2) & "-06-01 00:00:00'") & Buch(5, "ALLG") &
                     "UPDATE tBuch SET ENTLJ=4, ENTLA=9; UPDATE tCfg SET BIBENTL=11 WHERE CFGIX=1;" &
                     "INSERT INTO tStat (BUCHNR, LNR, VERLDAT) VALUES (5, 1, '" & nJahr & "-12-31 00:00:00');" &
                     "INSERT INTO tStat (BUCHNR, LNR, VERLDAT) VALUES (5, 1, " & Tag(0) & ");")
        Dim f = Reiter(Anmelden(True), 5)
        Dim j = Assert.IsType(Of fMbnJahrEnd)(Ui.Klick(f.cmdJahrAb))
        Dim d = Ui.Meldung(Ui.Klick(j.cmdEntlHeuer0), "auf Null setzen?", DialogResult.Yes)
        Assert.Null(Ui.Meldung(d, "Anzahl der Entlehnungen im heurige Jahr auf 0 gesetzt"))
        ' Resets LENTLJ, ENTLJ and BIBENTL of row 1; ENTLA keeps 9.
        Assert.Equal("0|0|9|0", Sql("SELECT (SELECT Sum(LENTLJ) FROM tLeser) || '|' || ENTLJ || '|' || ENTLA || '|' || (SELECT BIBENTL FROM tCfg WHERE CFGIX=1) FROM tBuch;"))
        Ui.Auf(Sub() j.txtVorJahr.Text = "x")
        d = Ui.Klick(j.cmdStatKill)
        ' In this form the same check is numbered (4).
        Assert.Equal("Die Jahreszahl ist ungültig (4)", Ui.Auf(Function() d.Text))
        Assert.Null(Ui.Antworte(d))
        Ui.Auf(Sub() j.txtVorJahr.Text = CStr(nJahr))
        d = Ui.Meldung(Ui.Klick(j.cmdStatKill), "vor dem 31.12." & nJahr, DialogResult.Yes)
        Assert.Null(Ui.Meldung(d, "Statistikdaten gelöscht"))
        ' Only today's entry remains in tStat.
        Assert.Equal(1L, Sql("SELECT Count(*) FROM tStat;"))
        Ui.Auf(Sub() j.txtLeserJahr.Text = CStr(Today.Year))
        ' The current year is refused.
        Assert.Null(Ui.Meldung(Ui.Klick(j.cmd1JahresLeser), "Sie müssen für das Jahr eine sinnvolle Zahl eingeben!"))
        Ui.Auf(Sub() j.txtLeserJahr.Text = CStr(nJahr))
        Dim m = Assert.IsType(Of fMbnMahn)(Ui.Klick(j.cmd1JahresLeser))
        Assert.Equal("Benutzer die seit dem Jahr " & nJahr & " nichts mehr entlehnt haben", Ui.Auf(Function() m.Text))
        ' Only Maier is listed, whose last visit is before nJahr; Huber came today.
        Assert.Equal({"2 Maier Eva, Gasse 2: Musterort (seit: 01.06." & (nJahr - 2) & ")"}, Zeilen(m.lstMahn))
        ' On this list cmdMZplus deletes the listed readers, leaving one.
        Assert.Null(Ui.Klick(m.cmdMZplus))
        Assert.Equal(1L, Sql("SELECT Count(*) FROM tLeser WHERE LNR>0;"))
        Assert.Null(Ui.Klick(m.cmdRet))
        Assert.Null(Ui.Klick(j.cmdRet))
    End Sub

    <Fact>
    Public Sub Datenexport_schreibt_jede_Tabelle_in_den_Ordner_Exp()
        NeueUmgebung(Leser(1, "Huber") & Buch(5, "ALLG") & Stat(5, 1, 10, 1, "ALLG", "ALLG", "A"))
        Dim f = Reiter(Anmelden(True), 5)
        Dim sExp = Path.Combine(sOrdner, "Data", "Exp")
        ' No creates nothing, not even the folder.
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdExport), "Wollen Sie den Export jetzt starten ?", DialogResult.No))
        Assert.False(Directory.Exists(sExp))
        Dim d = Ui.Meldung(Ui.Klick(f.cmdExport), "Wollen Sie den Export jetzt starten ?", DialogResult.Yes)
        Assert.Null(Ui.Meldung(d, "Der Datenexport wurde erfolgreich abgeschlossen"))
        ' One text file per table, named after it, in Data/Exp beside the database.
        Assert.Equal({"tAkt", "tAutor", "tBuch", "tBuchLager", "tCfg", "tGeb", "tLeser", "tLgr", "tMedArt", "tOgr", "tPlz", "tRes", "tStat", "tSys"},
                     Directory.GetFiles(sExp).Select(Function(s) Path.GetFileNameWithoutExtension(s)).OrderBy(Function(s) s, StringComparer.Ordinal))
        Dim Zeile = Function(sTab As String, n As Integer) String.Join("|", File.ReadAllLines(Path.Combine(sExp, sTab & ".txt"))(n).Split(ControlChars.Tab).Select(Function(s) s.Trim()))
        ' The first line holds the column names, after a byte order mark if the file has one.
        Assert.StartsWith("BUCHNR|SYS|PLATZ|", Zeile("tBuch", 0).TrimStart(ChrW(&HFEFF)))
        Assert.StartsWith("5|ALLG||", Zeile("tBuch", 1))
        Assert.Equal("BUCHNR|LNR|VERLDAT|RETDAT|EZ3W|SYS|OGR|LGR", Zeile("tStat", 0).TrimStart(ChrW(&HFEFF)))
        ' Dates are exported as dd.MM.yyyy; the return is 7 days after the loan, as Stat writes
        ' it.
        Assert.Equal("5|1|" & Today.AddDays(-10).ToString("dd.MM.yyyy") & "|" & Today.AddDays(-3).ToString("dd.MM.yyyy") & "|1|ALLG|ALLG|A", Zeile("tStat", 1))
        Assert.StartsWith("1|Bibliothek|", Zeile("tCfg", 1))
    End Sub

    <Fact>
    Public Sub Bibliotheksdaten_und_Schalter_speichern()
        NeueUmgebung()
        Dim f = Reiter(Anmelden(True), 5)
        Ui.Auf(Sub()
                   ' A blank field and a field with only a space are both refused.
                   f.txtBibBez.Text = ""
                   f.txtBibOrt.Text = " "
               End Sub)
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdBibSav), "Es ist keine Bibliotheksbezeichnung definiert!" & vbCrLf & "Es ist kein Bibliotheksort definiert!" & vbCrLf & "Die Bibliotheksdaten werden nicht gespeichert"))
        ' Nothing was saved.
        Assert.Equal("Bibliothek", Sql("SELECT BIBBEZ FROM tCfg WHERE CFGIX=1;"))
        Ui.Auf(Sub()
                   f.txtBibBez.Text = "Bücherei Au"
                   f.txtBibOrt.Text = "Au"
                   f.txtBibAdr.Text = "Platz 1"
                   f.txtBibTel1.Text = "01 234"
                   f.txtBibMail.Text = "au@example.at"
                   f.txtBkz.Text = "345"
                   f.txtTma.Text = "7"
                   f.txtEBookKenn.Text = "2001"
                   f.txtTraeger.Text = "Gemeinde"
                   f.txtBibBem.Text = "Regal 3"
                   f.chkDruck.Checked = True
                   f.chkInet.Checked = True
               End Sub)
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdBibSav), "nach einem NEUSTART von MikroBibN wirksam!"))
        ' Row 1 holds the library data; BIBTEL2 and BIBWEB stay empty.
        Assert.Equal("Bücherei Au|Au|Platz 1|01 234||au@example.at||345|7|Gemeinde|Regal 3",
                     Sql("SELECT BIBBEZ || '|' || BIBORT || '|' || BIBADR || '|' || BIBTEL || '|' || BIBTEL2 || '|' || BIBMAIL || '|' || BIBWEB || '|' || BKZ || '|' || TMA || '|' || TRAEGER || '|' || BIBBEM FROM tCfg WHERE CFGIX=1;"))
        ' Row 2 holds the switches as words in BIBTEL2 and BIBMAIL and the e-book code in BKZ.
        Assert.Equal("drucken|internet||2001", Sql("SELECT BIBTEL2 || '|' || BIBMAIL || '|' || BIBWEB || '|' || BKZ FROM tCfg WHERE CFGIX=2;"))
        Dim start As fMbnStart = Nothing
        Dim d = Neustart(f, start)
        ' BIBBEM now appears at the start as the staff message.
        Assert.Contains("Regal 3", Ui.Text(d))
        Assert.Null(Ui.Antworte(d, DialogResult.No))
        ' BKZ 345 and TMA 7 are shown after the name, TMA padded to three digits.
        Assert.Equal("Bücherei Au (345-007)", Ui.Auf(Function() start.lblBibName.Text))
        Assert.True(mMbnGlobal.flInterNet)
        f = Reiter(Assert.IsType(Of fMikroBibN)(Weiter(start)), 5)
        ' chkDruckV stays off even though chkDruck is on.
        Assert.Equal({"Bücherei Au", "2001", "True", "False", "True"}, Ui.Auf(Function() {f.txtBibBez.Text, f.txtEBookKenn.Text, CStr(f.chkDruck.Checked), CStr(f.chkDruckV.Checked), CStr(f.chkInet.Checked)}))
    End Sub

    ' ---------------------------------------------------------------- Ende

    Private Shared Function Sicherung() As String
        ' The backup file name is today's month and day followed by the database file name.
        Return Today.ToString("MMdd") & "MikroBibN.accdb"
    End Function

    <Fact>
    Public Sub Sichern_und_beenden_kopiert_die_Datenbank_und_loescht_alte_Dateien()
        NeueUmgebung(Leser(1, "Huber"))
        Dim sSav = Path.Combine(sOrdner, "Sav")
        ' One file dated six months back and one new file; the backup deletes old files in the
        ' folder.
        File.WriteAllText(Path.Combine(sSav, "alt.txt"), "")
        File.SetLastWriteTime(Path.Combine(sSav, "alt.txt"), Today.AddMonths(-6))
        File.WriteAllText(Path.Combine(sSav, "neu.txt"), "")
        Dim f = Reiter(Anmelden(), 6)
        ' The cfg is deleted first, so its presence afterwards shows that ending wrote it again.
        File.Delete(CfgDatei())
        Assert.Null(Ui.Klick(f.cmdSichern))
        Assert.Equal(0, Ui.Auf(Function() Application.OpenForms.Count))
        ' alt.txt is gone while neu.txt and the copy remain; in the ordinal sort the digit name
        ' comes first, so Reverse puts neu.txt first.
        Assert.Equal({"neu.txt", Sicherung()}, Directory.GetFiles(sSav).Select(Function(s) Path.GetFileName(s)).OrderBy(Function(s) s, StringComparer.Ordinal).Reverse())
        ' The backup is byte for byte the database.
        Assert.Equal(File.ReadAllBytes(DbDatei()), File.ReadAllBytes(Path.Combine(sSav, Sicherung())))
        Assert.True(File.Exists(CfgDatei()))
    End Sub

    <Fact>
    Public Sub Sichern_in_einen_fehlenden_Ordner_meldet_den_Fehler()
        NeueUmgebung()
        Cfg("Sicherung", Path.Combine(sOrdner, "fehlt") & "/")
        Dim f = Reiter(Anmelden(), 6)
        Dim d = Ui.Klick(f.cmdSichern)
        ' A missing backup folder fails while deleting old files.
        Assert.Equal("Fehler beim Löschen alter Dateien!", Ui.Auf(Function() d.Text))
        Assert.Null(Ui.Meldung(Ui.Antworte(d), "Bitte beenden Sie das Programm mit [Ende ohne Sicherung]."))
        ' The main form stays open.
        Assert.True(Ui.Auf(Function() f.Visible))
    End Sub

    <Fact>
    Public Sub Anderen_Sicherungsordner_waehlen_und_in_der_Cfg_behalten()
        NeueUmgebung()
        Dim sNeu = Path.Combine(sOrdner, "Neu")
        Directory.CreateDirectory(sNeu)
        Dim f = Reiter(Anmelden(True), 6)
        Dim d = Ui.Klick(f.cmdSichernNeu)
        ' The folder is chosen in the folder browser; the program then reminds the user that
        ' nothing is saved yet.
        Assert.Null(Ui.Meldung(Ui.Ordner(d, sNeu), "Bitte vergessen Sie nicht die Daten noch zu sichern."))
        Assert.Equal(sNeu, Ui.Auf(Function() f.lblSav.Text))
        Assert.Null(Ui.Klick(f.cmdSichern))
        Assert.True(File.Exists(Path.Combine(sNeu, Sicherung())))
        ' Ending writes the new folder to the cfg.
        Assert.Contains(File.ReadAllLines(CfgDatei()), Function(z) z.StartsWith("Sicherung = " & sNeu))
    End Sub

    <Fact>
    Public Sub Datenbank_bereinigen_ueber_DAO_und_sichern()
        NeueUmgebung(Leser(1, "Huber"))
        Dim f = Reiter(Anmelden(True), 6)
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdKompakt), "Die Datenbank wurde komprimiert, bereinigt und gesichert."))
        Dim sSav = Path.Combine(sOrdner, "Sav")
        ' Compacting leaves TmpMikroBibN.accdb in Sav, equal to the database, plus a dated backup.
        Assert.Equal(File.ReadAllBytes(Path.Combine(sSav, "TmpMikroBibN.accdb")), File.ReadAllBytes(DbDatei()))
        Assert.Equal(File.ReadAllBytes(DbDatei()), File.ReadAllBytes(Path.Combine(sSav, Sicherung())))
        Assert.Equal("Huber", Sql("SELECT FNAME FROM tLeser;"))
        ' All three buttons are off afterwards; only cmdEnde is left.
        Assert.False(Ui.Auf(Function() f.cmdKompakt.Enabled OrElse f.cmdSichern.Enabled OrElse f.cmdSichernNeu.Enabled))
        Assert.Null(Ui.Klick(f.cmdEnde))
        Assert.Equal(0, Ui.Auf(Function() Application.OpenForms.Count))
    End Sub

    <Fact>
    Public Sub Mdb_Datenbank_wird_ueber_JRO_bereinigt()
        NeueUmgebung(Leser(1, "Huber"))
        ' The same file, renamed to .mdb, takes the path the test name calls JRO.
        Dim sMdb = Path.ChangeExtension(DbDatei(), ".mdb")
        File.Move(DbDatei(), sMdb)
        Cfg("Datenbank", sMdb)
        Dim f = Reiter(Anmelden(True), 6)
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdKompakt), "Die Datenbank wurde komprimiert, bereinigt und gesichert."))
        Dim sSav = Path.Combine(sOrdner, "Sav")
        Assert.True(File.Exists(Path.Combine(sSav, "TmpMikroBibN.mdb")))
        ' The backup name follows the database's extension.
        Assert.Equal(File.ReadAllBytes(sMdb), File.ReadAllBytes(Path.Combine(sSav, Today.ToString("MMdd") & "MikroBibN.mdb")))
    End Sub

    <Fact>
    Public Sub Schliessen_zeigt_das_Ende_und_Ende_ohne_Sicherung_beendet()
        NeueUmgebung()
        Dim f = Anmelden()
        ' Closing the main form is refused and switches to tab 6 instead.
        Ui.Auf(Sub() f.Close())
        Assert.Equal(6, Ui.Auf(Function() f.tbMbN.SelectedIndex))
        Assert.True(Ui.Auf(Function() f.Visible))
        File.Delete(CfgDatei())
        Assert.Null(Ui.Klick(f.cmdEnde))
        Assert.Equal(0, Ui.Auf(Function() Application.OpenForms.Count))
        ' Ending without a backup still writes the cfg.
        Assert.Contains("Sicherung = " & Path.Combine(sOrdner, "Sav") & "/", File.ReadAllLines(CfgDatei()))
    End Sub
End Class

''' <summary>Answers Mono's folder browser (FolderBrowserDialog) with a folder, as a user picks one.</summary>
Partial Friend NotInheritable Class Ui
    ''' <summary>
    ''' Mono's folder browser shows a form with a TreeView whose non-public field parentDialog
    ''' points back to the dialog; setting SelectedPath there and clicking OK acts like a user's
    ''' choice.
    ''' </summary>
    Public Shared Function Ordner(d As Form, sPfad As String) As Form
        Return Tu(Sub()
                      Dim tv = Alle(d).OfType(Of TreeView).First()
                      Dim dlg = CType(tv.GetType().GetField("parentDialog", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(tv), FolderBrowserDialog)
                      dlg.SelectedPath = sPfad
                      ' The OK button is found by its caption.
                      Alle(d).OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                  End Sub)
    End Function
End Class
