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
                        Assert.Null(Ui.Klick(m.cmdRet))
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
        Assert.Null(Ui.Klick(s.cmdRet))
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
End Class
