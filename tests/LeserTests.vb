''' <summary>Tab Benutzer and the reader forms.</summary>
Public Class LeserTests
    ' Huber Anna (1, note, time card), Maier Bert (2, marked, reservation), Huber Carl (3, a loan).
    Private Const Leser As String =
        "INSERT INTO tLeser (LNR, FNAME, VNAME, STRASSE, ORT, LGR, LBEM, JK) VALUES (1, 'Huber', 'Anna', 'Hauptstraße 1', 'Musterort', 'A', 'Zahlt bar', '2099-01-31 00:00:00');" &
        "INSERT INTO tLeser (LNR, FNAME, VNAME, STRASSE, ORT, LGR, LMARK) VALUES (2, 'Maier', 'Bert', 'Gasse 2', 'Musterort', 'A', 1);" &
        "INSERT INTO tLeser (LNR, FNAME, VNAME, STRASSE, ORT, LGR) VALUES (3, 'Huber', 'Carl', 'Weg 3', 'Musterort', 'A');" &
        "INSERT INTO tBuch (BUCHNR, SYS, TITEL, LNR, VERLDAT) VALUES (5, 'ALLG', 'Buch', 3, '2026-12-01 00:00:00');" &
        "INSERT INTO tBuch (BUCHNR, SYS, TITEL) VALUES (6, 'ALLG', 'Heft');" &
        "INSERT INTO tRes (LNR, BUCHNR) VALUES (2, 5);"

    ''' <summary>
    ''' Logs in (as a plain user by default) and opens the tab at index 1, whose grid grdBen and
    ''' labels the reader tests read and drive.
    ''' </summary>
    Private Function Benutzer(Optional bLeiter As Boolean = False) As fMikroBibN
        Dim f = Anmelden(bLeiter)
        Ui.Auf(Sub() f.tbMbN.SelectedIndex = 1)
        Return f
    End Function

    Private Shared Function Text(c As Control) As String
        Return Ui.Auf(Function() c.Text)
    End Function

    ''' <summary>
    ''' Makes the grid row whose LNr equals nLnr current, which updates the detail labels and
    ''' buttons the tests check next; if no row matches, the selection stays as it was.
    ''' </summary>
    Private Shared Sub Zeile(f As fMikroBibN, nLnr As Integer)
        Ui.Auf(Sub()
                   For Each r As DataGridViewRow In f.grdBen.Rows
                       If CInt(r.Cells("LNr").Value) = nLnr Then f.grdBen.CurrentCell = r.Cells(0)
                   Next
               End Sub)
    End Sub

    ''' <summary>
    ''' Day and month without leading zeros, as a user types them: 5 March 2027 gives 5.3.2027.
    ''' </summary>
    Private Shared Function Datum(d As Date) As String
        Return d.ToString("d.M.yyyy")
    End Function

    <Fact>
    Public Sub Leser_suchen_und_Details_sehen()
        NeueUmgebung(Leser)
        Dim f = Benutzer()
        Assert.Equal("3", Text(f.lblAnzB))
        ' The name filter is a case-insensitive part match, so hub finds Huber Anna and Huber
        ' Carl, which gives 2.
        Ui.Auf(Sub() f.txtNameB.Text = "hub")
        Assert.Null(Ui.Taste(f.txtNameB, Keys.Enter))
        Assert.Equal("2", Text(f.lblAnzB))
        Zeile(f, 1)
        Assert.Equal("Zahlt bar", Text(f.lblBemB))
        ' The stored 2099-01-31 is shown in day-first form with leading zeros.
        Assert.Equal("31.01.2099", Text(f.lblJKB))
        Zeile(f, 3)
        ' Carl has book 5 on loan and no note, so the button offers to enter one.
        Assert.Equal("5", Text(f.lblEntlB))
        Assert.Equal("Bemerkung eintragen", Text(f.cmdBemB))
        Assert.Null(Ui.Klick(f.cmdAlleB))
        Assert.Equal("3", Text(f.lblAnzB))
        Zeile(f, 2)
        Assert.Equal("5", Text(f.lblResB))
        Ui.Auf(Sub()
                   f.txtVonNrB.Text = "2"
                   f.txtBisNrB.Text = "3"
               End Sub)
        ' The range 2 to 3 keeps Bert and Carl; of those only Bert carries LMARK, so the marked
        ' view shows 1.
        Assert.Null(Ui.Klick(f.cmdSuchB))
        Assert.Equal("2", Text(f.lblAnzB))
        Assert.Null(Ui.Klick(f.cmdMarkB))
        Assert.Equal("1", Text(f.lblAnzB))
    End Sub

    <Fact>
    Public Sub Lesersuche_meldet_falsche_Nummern()
        NeueUmgebung(Leser)
        Dim f = Benutzer()
        Ui.Auf(Sub() f.txtBisNrB.Text = "3")
        ' The checks run in order: empty start number first, then an unreadable start, then an
        ' unreadable end.
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdSuchB), "Das Feld 'von Nr.' ist leer"))
        Ui.Auf(Sub() f.txtVonNrB.Text = "x")
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdSuchB), "Das Feld 'von Nr.' enthält eine ungültigen Wert!"))
        Ui.Auf(Sub()
                   f.txtVonNrB.Text = "1"
                   f.txtBisNrB.Text = "y"
               End Sub)
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdSuchB), "Das Feld 'bis Nr.' enthält eine ungültigen Wert!"))
    End Sub

    <Fact>
    Public Sub Leser_neu_anlegen()
        NeueUmgebung(Leser & "UPDATE tCfg SET BKZ=2345 WHERE CFGIX=2;")
        Dim f = Benutzer()
        ' BKZ 2345 is set above so the e-book number built for the new reader can be checked.
        Dim l = Assert.IsType(Of fMbnLeser)(Ui.Klick(f.cmdNeuB))
        Ui.Auf(Sub() l.txtLNr.Text = "2")
        Assert.Null(Ui.Klick(l.cmdNext))
        ' With 2 entered, cmdNext skips the taken 2 and 3 and shows 4.
        Assert.Equal("4", Text(l.txtLNr))
        Dim sJK = Datum(Today.AddYears(1)), sEB = Datum(Today.AddMonths(6))
        Assert.Null(Ui.Tu(Sub()
                              l.txtAnrede.Text = "Frau"
                              l.txtFName.Text = "Berger"
                              l.txtVName.Text = "Eva"
                              l.txtStrasse.Text = "Platz 4"
                              l.lstOrt.SelectedIndex = 0
                              l.lstLgr.SelectedIndex = 0
                              l.txtTel.Text = "0123"
                              l.txtEmail.Text = "eva@example.org"
                              l.txtGebDat.Text = "1.2.1990"
                              l.txtMitleser.Text = "2"
                              l.txtJK.Text = sJK
                              l.txtEMED.Focus()
                              l.txtEMED.Text = sEB
                              l.txtSaldo.Focus()
                              l.txtSaldo.Text = "1,50"
                              l.chkWEntl.Checked = True
                              l.txtLBem.Text = "Neu"
                          End Sub))
        ' The e-book number is the BKZ 2345 followed by the reader number 4, giving 23454.
        Assert.Equal("23454", Text(l.txtEMNr))
        Assert.Null(Ui.Klick(l.cmdSav))
        ' A successful save empties the form for the next reader.
        Assert.Equal("", Text(l.txtLNr))
        Assert.Null(Ui.Klick(l.cmdLast))
        ' cmdLast gives the highest stored number plus one: reader 4 now exists, so 5.
        Assert.Equal("5", Text(l.txtLNr))
        ' The next reader takes the same place and group from the lists.
        Assert.Null(Ui.Tu(Sub()
                              l.txtFName.Text = "Moser"
                              l.lstOrt.SelectedIndex = 0
                              l.lstLgr.SelectedIndex = 0
                          End Sub))
        Assert.Null(Ui.Klick(l.cmdSav))
        Assert.Equal("Moser|Musterort|A", Sql("SELECT FNAME||'|'||ORT||'|'||LGR FROM tLeser WHERE LNR=5;"))
        Assert.Null(Ui.Klick(l.cmdLast))
        ' Leaving with unsaved input asks first; Yes closes without storing it.
        Assert.Null(Ui.Meldung(Ui.Klick(l.cmdRetB), "ohne diese Daten zu speichern", DialogResult.Yes))
        ' The comma in 1,50 is read as a decimal point (1.5), the date 1.2.1990 is day first (1
        ' February), and the ticked chkWEntl is stored as 1.
        Assert.Equal("Frau|Berger|Eva|Platz 4|Musterort|A|0123|eva@example.org|1990-02-01 00:00:00|2|1.5|1|Neu|23454",
                     Sql("SELECT ANREDE||'|'||FNAME||'|'||VNAME||'|'||STRASSE||'|'||ORT||'|'||LGR||'|'||TEL||'|'||EMAIL||'|'||GEBDAT||'|'||MITLESER||'|'||SALDO||'|'||WIDENT||'|'||LBEM||'|'||EMNR FROM tLeser WHERE LNR=4;"))
        Assert.Equal(Today.AddYears(1), CDate(Sql("SELECT JK FROM tLeser WHERE LNR=4;")))
        Assert.Equal(Today.AddMonths(6), CDate(Sql("SELECT EMED FROM tLeser WHERE LNR=4;")))
        Assert.Equal(Today, CDate(Sql("SELECT ANDAT FROM tLeser WHERE LNR=4;")))
        ' Back in the main form the grid has been reloaded and shows readers 1 to 5.
        Assert.Equal(5, Ui.Auf(Function() f.grdBen.RowCount))
        ' Without readers yet the next number after the last is 1.
        NeueUmgebung()
        l = Assert.IsType(Of fMbnLeser)(Ui.Klick(Benutzer().cmdNeuB))
        Assert.Null(Ui.Klick(l.cmdLast))
        ' With no readers at all, cmdLast starts at 1.
        Assert.Equal("1", Text(l.txtLNr))
    End Sub

    <Fact>
    Public Sub Neuer_Leser_Eingaben_werden_geprueft()
        NeueUmgebung(Leser)
        Dim f = Benutzer()
        Dim l = Assert.IsType(Of fMbnLeser)(Ui.Klick(f.cmdNeuB))
        Assert.Null(Ui.Klick(l.cmdLast))
        Assert.Equal("4", Text(l.txtLNr))
        Ui.Auf(Sub()
                   l.txtLNr.Text = "2"
                   l.txtGebDat.Text = "31.2.1990"
                   l.txtJK.Text = "morgen"
                   l.txtMitleser.Text = "-1"
                   l.txtSaldo.Text = "1234567"
               End Sub)
        Dim d = Ui.Klick(l.cmdSav)
        ' All failed checks are gathered into one message in this order, and nothing is saved: 2
        ' is taken, 31.2. is no date, -1 is below zero, and 1234567 is expected to be refused as a
        ' balance.
        Assert.Equal("Der Benutzer ist SCHON Mitglied in der Bibliothek!" & vbCrLf &
                     "Es ist keine Familienname definiert!" & vbCrLf &
                     "Es ist kein Ort definiert!" & vbCrLf &
                     "Es ist keine Lesergruppe definiert!" & vbCrLf &
                     "Das Geburtsdatum ist ungültig!" & vbCrLf &
                     "Das Ablaufdatum der Zeitkarte ist ungültig!" & vbCrLf &
                     "Die Anzahl der Mitleser muss eine positive Zahl sein!" & vbCrLf &
                     "Der Saldo muss eine Zahl sein!" & vbCrLf &
                     "Die Benutzerdaten werden nicht gespeichert", Ui.Text(d))
        Assert.Null(Ui.Antworte(d))
        ' Still the three readers from the setup.
        Assert.Equal(3L, Sql("SELECT Count(*) FROM tLeser;"))
    End Sub

    <Fact>
    Public Sub Leser_bearbeiten_Zeitkarte_rechnet_Entlehnungen_ab()
        Dim sVerl = Today.AddDays(-70).ToString("yyyy-MM-dd 00:00:00")
        ' The loan date of book 5 is moved 70 days back and the rates BEZB1N and BEZB2N are fixed,
        ' so the charge settled by buying a time card is a checkable 9.5.
        NeueUmgebung(Leser & "UPDATE tSys SET BEZB1N=0.5, BEZB2N=1;" &
                     "UPDATE tBuch SET VERLDAT='" & sVerl & "' WHERE BUCHNR=5;")
        Dim f = Benutzer()
        Zeile(f, 3)
        Dim l = Assert.IsType(Of fMbnLeser)(Ui.Klick(f.cmdZeigB))
        Assert.Equal("Huber", Text(l.txtFName))
        Assert.Equal("Musterort, 1000", Text(l.lstOrt))
        Assert.Equal("A: Allgemein", Text(l.lstLgr))
        ' The loan line shows the book number right-aligned in six places, then the title.
        Assert.Contains("     5 Buch", Ui.Auf(Function() l.lstEntl.Items(0).ToString))
        Ui.Auf(Sub()
                   l.txtFName.Text = "Hofer"
                   l.txtJK.Text = Datum(Today.AddYears(1))
               End Sub)
        Assert.Null(Ui.Taste(l.txtJK, Keys.Enter))
        Assert.Null(Ui.Klick(l.cmdSav))
        Assert.Equal("Hofer", Sql("SELECT FNAME FROM tLeser WHERE LNR=3;"))
        Assert.Equal(Today.AddYears(1), CDate(Sql("SELECT JK FROM tLeser WHERE LNR=3;")))
        ' Saving the new time card writes today as ARDAT and the settled amount as ARSALDO on the
        ' loaned book.
        Assert.Equal(Today, CDate(Sql("SELECT ARDAT FROM tBuch WHERE BUCHNR=5;")))
        Assert.Equal(9.5, Sql("SELECT ARSALDO FROM tBuch WHERE BUCHNR=5;"))
    End Sub

    <Fact>
    Public Sub Bemerkung_eintragen_und_loeschen()
        NeueUmgebung(Leser)
        Dim f = Benutzer()
        Zeile(f, 2)
        ' Confirming an empty note is refused with a message and stores nothing.
        Assert.Null(Ui.Meldung(Ui.Antworte(Ui.Klick(f.cmdBemB), DialogResult.OK, ""), "Es wurde keine Bemerkung eingetragen!"))
        Assert.Null(Ui.Antworte(Ui.Klick(f.cmdBemB), DialogResult.OK, "Ruft an"))
        Assert.Equal("Ruft an", Sql("SELECT LBEM FROM tLeser WHERE LNR=2;"))
        ' Once a note exists the same button deletes it, without asking, leaving an empty string
        ' rather than NULL.
        Assert.Equal("Bemerkung löschen", Text(f.cmdBemB))
        Assert.Null(Ui.Klick(f.cmdBemB))
        Assert.Equal("", Sql("SELECT LBEM FROM tLeser WHERE LNR=2;"))
        Assert.Equal("", Text(f.lblBemB))
    End Sub

    <Fact>
    Public Sub Bemerkung_und_Zeitkarte_ohne_Leser_tun_nichts()
        NeueUmgebung()
        Dim f = Benutzer()
        ' With an empty grid no reader is current, so neither button opens anything.
        Assert.Null(Ui.Klick(f.cmdJKB))
        Assert.Null(Ui.Klick(f.cmdBemB))
    End Sub

    <Fact>
    Public Sub Zeitkarte_bezahlen_und_loeschen()
        NeueUmgebung(Leser)
        Dim f = Benutzer()
        Zeile(f, 2)
        Assert.Equal("Zeitkarte bezahlen", Text(f.cmdJKB))
        ' Bert has no time card, so the button pays one, asking for the end date.
        Assert.Null(Ui.Antworte(Ui.Klick(f.cmdJKB), DialogResult.OK, Datum(Today.AddMonths(3))))
        Assert.Equal(Today.AddMonths(3), CDate(Sql("SELECT JK FROM tLeser WHERE LNR=2;")))
        Zeile(f, 1)
        ' Anna already has a time card, so the button deletes it; No keeps it and only Yes sets JK
        ' to NULL.
        Assert.Equal("Zeikarte löschen", Text(f.cmdJKB))
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdJKB), "wirklich gelöscht werden?", DialogResult.No))
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdJKB), "wirklich gelöscht werden?", DialogResult.Yes))
        Assert.IsType(Of DBNull)(Sql("SELECT JK FROM tLeser WHERE LNR=1;"))
    End Sub

    <Fact>
    Public Sub Abgelaufene_Zeitkarte_verlaengern_prueft_das_Datum()
        NeueUmgebung(Leser & "UPDATE tLeser SET JK='2020-06-30 00:00:00' WHERE LNR=3;")
        Dim f = Benutzer()
        Zeile(f, 3)
        Assert.Equal("Zeitkarte bezahlen", Text(f.cmdJKB))
        Dim Zahlen = Function(s As String) Ui.Antworte(Ui.Klick(f.cmdJKB), DialogResult.OK, s)
        ' The date checks come in order: an impossible date, an end before the current 30.6.2020,
        ' then an end before today; none of them changes JK.
        Assert.Null(Ui.Meldung(Zahlen("30.2.2027"), "Es wurde kein gültiges Datum eingegeben"))
        Assert.Null(Ui.Meldung(Zahlen("1.1.2020"), "Die Laufzeit der Zeitkarte würde VERKÜRZT werden!"))
        Assert.Null(Ui.Meldung(Zahlen("1.1.2021"), "Zeitkarte würde vor dem heutigen Datum ablaufen!"))
        Assert.Equal(New Date(2020, 6, 30), CDate(Sql("SELECT JK FROM tLeser WHERE LNR=3;")))
        Assert.Null(Zahlen(Datum(Today.AddYears(1))))
        Assert.Equal(Today.AddYears(1), CDate(Sql("SELECT JK FROM tLeser WHERE LNR=3;")))
    End Sub

    <Fact>
    Public Sub Leser_loeschen_nicht_mit_Entlehnungen_Reservierungen_gehen_mit()
        NeueUmgebung(Leser)
        Dim f = Benutzer(bLeiter:=True)
        Zeile(f, 3)
        ' A reader with loans is refused; a reader with only a reservation is deleted together
        ' with it.
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdKillB), "hat noch Medien entliehen"))
        Zeile(f, 2)
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdKillB), "Die Reservierung wird gelöscht!"))
        Assert.Equal(0L, Sql("SELECT Count(*) FROM tRes;"))
        Assert.Equal("1,3", Sql("SELECT group_concat(LNR) FROM tLeser;"))
        Assert.Equal("2", Text(f.lblAnzB))
    End Sub

    <Fact>
    Public Sub Markierte_Leser_loeschen()
        ' Zach (4) is not a Huber, so searching huber shows Anna and Carl; Bert is already marked,
        ' so marking all shown makes 3.
        NeueUmgebung(Leser & "INSERT INTO tLeser (LNR, FNAME, ORT, LGR) VALUES (4, 'Zach', 'Musterort', 'A');")
        Dim f = Benutzer(bLeiter:=True)
        Ui.Auf(Sub() f.txtNameB.Text = "huber")
        Assert.Null(Ui.Klick(f.cmdSuchB))
        Assert.Null(Ui.Klick(f.cmdAlleMarkB))
        Assert.Equal(3L, Sql("SELECT Count(*) FROM tLeser WHERE LMARK;"))
        Assert.Null(Ui.Meldung(Ui.Meldung(Ui.Klick(f.cmdKillListB), "Sollen die 3 markierten", DialogResult.Yes),
                               "haben noch Medien entlehnt"))
        ' Because Carl still has a loan, the list deletion removes none of the 3, not only Carl.
        Assert.Equal(4L, Sql("SELECT Count(*) FROM tLeser;"))
        Assert.Null(Ui.Klick(f.cmdDemarkB))
        ' cmdDemarkB clears the marks on the shown Hubers, so only Bert stays marked.
        Assert.Equal("2", Sql("SELECT group_concat(LNR) FROM tLeser WHERE LMARK;"))
        Assert.Null(Ui.Klick(f.cmdAlleB))
        Zeile(f, 4)
        Ui.Auf(Sub() f.grdBen.CurrentRow.Cells("LMarkB").Value = True)
        ' Bert and Zach are deleted; Bert's reservation goes with him.
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdKillListB), "Sollen die 2 markierten", DialogResult.Yes))
        Assert.Equal("1,3", Sql("SELECT group_concat(LNR) FROM tLeser;"))
        Assert.Equal(0L, Sql("SELECT Count(*) FROM tRes;"))
        Assert.Equal("2", Text(f.lblAnzB))
    End Sub

    <Fact>
    Public Sub Alle_markieren_fragt_bei_mehr_als_15_Lesern()
        ' A recursive SQLite CTE inserts readers 1 to 16, one more than the limit above which
        ' marking all asks first.
        NeueUmgebung("WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i+1 FROM n WHERE i<16) " &
                     "INSERT INTO tLeser (LNR, FNAME, ORT, LGR) SELECT i, 'Leser', 'Musterort', 'A' FROM n;")
        Dim f = Benutzer(bLeiter:=True)
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdAlleMarkB), "alle angezeigten Benutzer markieren", DialogResult.No))
        Assert.Equal(0L, Sql("SELECT Count(*) FROM tLeser WHERE LMARK;"))
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdAlleMarkB), "alle angezeigten Benutzer markieren", DialogResult.Yes))
        Assert.Equal(16L, Sql("SELECT Count(*) FROM tLeser WHERE LMARK;"))
    End Sub

    <Fact>
    Public Sub Inaktive_Leser_loeschen()
        NeueUmgebung(Leser & "UPDATE tLeser SET ZULETZT='2019-05-01 00:00:00' WHERE LNR=1;" &
                     "UPDATE tLeser SET ZULETZT='2025-03-01 00:00:00' WHERE LNR=2;")
        Dim f = Benutzer(bLeiter:=True)
        Dim k = Assert.IsType(Of fMbnStatKill)(Ui.Klick(f.cmdKilOldB))
        ' The suggested year is three years back; text and the current year are both refused.
        Assert.Equal(CStr(Today.Year - 3), Text(k.txtVorJahr))
        Ui.Auf(Sub() k.txtVorJahr.Text = "zwei")
        Assert.Null(Ui.Meldung(Ui.Klick(k.cmdStatKill), "gültige Zahl"))
        Ui.Auf(Sub() k.txtVorJahr.Text = CStr(Today.Year))
        Assert.Null(Ui.Meldung(Ui.Klick(k.cmdStatKill), "sinnvolle Zahl"))
        Ui.Auf(Sub() k.txtVorJahr.Text = "2018")
        ' For 2018 the list opens, but with Anna's last visit in 2019 and Bert's in 2025 there is
        ' no one to delete.
        Assert.IsType(Of fMbnMahn)(Ui.Klick(k.cmdStatKill))
        Assert.Null(Ui.Meldung(Ui.Warten(), "Es gibt keine inaktiven Leser"))
        k = Assert.IsType(Of fMbnStatKill)(Ui.Klick(f.cmdKilOldB))
        Ui.Auf(Sub() k.txtVorJahr.Text = "2022")
        Dim m = Assert.IsType(Of fMbnMahn)(Ui.Taste(k.txtVorJahr, Keys.Enter))
        ' Before 2022 only Anna is inactive; Carl has no ZULETZT and is not listed.
        Assert.Equal("1", Text(m.lblAnz))
        ' The list line pads the reader number to four places and shows the last visit in
        ' day-first form.
        Assert.StartsWith("   1 Huber Anna, Hauptstraße 1: Musterort (seit: 01.05.2019)", Ui.Auf(Function() m.lstMahn.Items(0).ToString))
        Assert.Equal("Alle löschen", Text(m.cmdMZplus))
        Assert.Null(Ui.Klick(m.cmdMZplus))
        Assert.Null(Ui.Klick(m.cmdRet))
        ' Deleting from this list also reloads the main grid.
        Assert.Equal("2,3", Sql("SELECT group_concat(LNR) FROM tLeser;"))
        Assert.Equal(2, Ui.Auf(Function() f.grdBen.RowCount))
    End Sub

    <Fact>
    Public Sub Leserliste_exportieren()
        NeueUmgebung(Leser)
        Dim f = Benutzer(bLeiter:=True)
        Ui.Auf(Sub() f.txtNameB.Text = "huber")
        Assert.Null(Ui.Klick(f.cmdSuchB))
        Dim x = Assert.IsType(Of fMbnExport)(Ui.Klick(f.cmdExportB))
        ' A window manager activates the new dialog (Activated shows the filter); Xvfb has none.
        Ui.Auf(Sub() GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(x, {EventArgs.Empty}))
        ' The filter from the name search is passed on as an SQL LIKE condition.
        Assert.Equal("(FNAME Like '%huber%')", Text(x.lblExpFilter))
        Dim sDatei = Path.Combine(sOrdner, "Leser.txt")
        Ui.Auf(Sub() x.rbtStrPkt.Checked = True)
        Assert.Null(Ui.Datei(Ui.Klick(x.cmdExport), sDatei))
        Assert.Equal("2", Text(x.lblAnz))
        Dim z = File.ReadAllLines(sDatei)
        Assert.Equal("*** Mit Filter: (FNAME Like '%huber%')", z(1))
        Assert.StartsWith("* Ben.Nr.;Name;Adresse;Tel.Nr.;Gruppe;", z(3))
        ' Missing values are written as --- for the phone and ?.?.? for dates, and the balance
        ' keeps two decimals with a comma.
        Assert.Equal("   1;Huber Anna;Hauptstraße 1, Musterort;---;A;0;?.?.?;31.01.2099;0;0;?.?.?;0,00;Zahlt bar; ;", z(4))
        Assert.StartsWith("   3;Huber Carl;", z(5))
        Assert.StartsWith("*** Ende", z(6))
        Ui.Auf(Sub() x.rbtTab.Checked = True)
        Assert.Null(Ui.Datei(Ui.Klick(x.cmdExport), sDatei & "2"))
        ' The tab format writes to a second file with the same line layout.
        Assert.StartsWith("   1" & vbTab & "Huber Anna" & vbTab, File.ReadAllLines(sDatei & "2")(4))
    End Sub

    ''' <summary>
    ''' Opens the tab at index 5, as the group leader unless told otherwise.
    ''' </summary>
    Private Function Verwaltung(Optional bLeiter As Boolean = True) As fMikroBibN
        Dim f = Anmelden(bLeiter)
        Ui.Auf(Sub() f.tbMbN.SelectedIndex = 5)
        Return f
    End Function

    <Fact>
    Public Sub Lesergruppen_anlegen_aendern_loeschen()
        NeueUmgebung()
        Dim f = Verwaltung()
        Dim g = Assert.IsType(Of fMbnLgrOrt)(Ui.Klick(f.cmdLgrOrt))
        Ui.Auf(Sub()
                   g.txtLgr.Text = "K"
                   g.txtLgrBem.Text = "Kinder"
                   g.txtBezMp.Text = "0,5"
                   g.txtAktMp.Text = "0.25"
               End Sub)
        Assert.Null(Ui.Klick(g.cmdLgrNeu))
        ' Both the comma in 0,5 and the point in 0.25 are read as decimals.
        Assert.Equal("Kinder|0.5|0.25", Sql("SELECT LGRBEM||'|'||BEZMP||'|'||AKTMP FROM tLgr WHERE LGR='K';"))
        Ui.Auf(Sub() g.grdLGr.Rows(0).Cells("LgrBem").Value = "Erwachsene")
        Assert.Null(Ui.Klick(g.cmdResetLgr))
        ' cmdResetLgr drops the unsaved grid edit and reloads the stored description.
        Assert.Equal("Allgemein", Ui.Auf(Function() g.grdLGr.Rows(0).Cells("LgrBem").Value))
        Ui.Auf(Sub()
                   g.grdLGr.Rows(0).Cells("LgrBem").Value = "Erwachsene"
                   g.grdLGr.Rows(1).Cells("BezMp").Value = 2
               End Sub)
        Assert.Null(Ui.Klick(g.cmdLgrSav))
        Assert.Equal("Erwachsene", Sql("SELECT LGRBEM FROM tLgr WHERE LGR='A';"))
        Assert.Equal(2.0, Sql("SELECT BEZMP FROM tLgr WHERE LGR='K';"))
        Ui.Auf(Sub() g.grdLGr.CurrentCell = g.grdLGr.Rows(1).Cells(0))
        ' Row 1 is the new group K; it is deleted without a question, after which the last group A
        ' is kept.
        Assert.Null(Ui.Klick(g.cmdLgrKill))
        Assert.Null(Ui.Meldung(Ui.Klick(g.cmdLgrKill), "Die letzte Lesergruppe kann nicht gelöscht werden!"))
        Assert.Equal("A", Sql("SELECT group_concat(LGR) FROM tLgr;"))
        Ui.Auf(Sub() g.txtBezMp.Text = "x")
        ' With all fields empty and a bad factor, the four complaints come together in this order.
        Assert.Null(Ui.Meldung(Ui.Klick(g.cmdLgrNeu), "Keine Lesergruppe definiert!" & vbCrLf &
                                "Keine Lesergruppenbeschreibung definiert!" & vbCrLf &
                                "Normaler Multiplikationsfaktor ist ungültig!" & vbCrLf &
                                "Multiplikationsfaktor für Aktionen ist ungültig!"))
    End Sub

    <Fact>
    Public Sub Orte_anlegen_aendern_loeschen()
        NeueUmgebung()
        Dim f = Verwaltung()
        Dim g = Assert.IsType(Of fMbnLgrOrt)(Ui.Klick(f.cmdLgrOrt))
        Ui.Auf(Sub()
                   g.txtOrt.Text = "Dorf"
                   g.txtPlz.Text = "998"
               End Sub)
        ' 998 is refused as too small and the place is not stored.
        Assert.Null(Ui.Meldung(Ui.Klick(g.cmdPlzNeu), "Die Postleitzahl ist zu klein!"))
        Ui.Auf(Sub()
                   g.txtOrt.Text = "Dorf"
                   g.txtPlz.Text = "4020"
                   g.txtGemeinde.Text = "Land"
               End Sub)
        ' Enter in the last field goes on to "Neu", not to saving the list.
        Assert.Null(Ui.Taste(g.txtGemeinde, Keys.Enter))
        Assert.Same(g.cmdPlzNeu, Ui.Auf(Function() g.ActiveControl))
        Assert.Null(Ui.Klick(g.cmdPlzNeu))
        Assert.Equal("4020|Land", Sql("SELECT PLZ||'|'||GEMEINDE FROM tPlz WHERE ORT='Dorf';"))
        ' Dorf sorts before Musterort, so row 1 is Musterort's post code.
        Ui.Auf(Sub() g.grdPlz.Rows(1).Cells("Plz").Value = 1010)
        Assert.Null(Ui.Klick(g.cmdPlzSav))
        Assert.Equal(1010L, Sql("SELECT PLZ FROM tPlz WHERE ORT='Musterort';"))
        Ui.Auf(Sub() g.grdPlz.Rows(0).Cells("Gemeinde").Value = "Stadt")
        Assert.Null(Ui.Klick(g.cmdResetPlz))
        ' cmdResetPlz reloads the stored municipality, dropping the unsaved Stadt.
        Assert.Equal("Land", Ui.Auf(Function() g.grdPlz.Rows(0).Cells("Gemeinde").Value))
        Ui.Auf(Sub() g.grdPlz.CurrentCell = g.grdPlz.Rows(0).Cells(0))
        Assert.Null(Ui.Klick(g.cmdPlzKill))
        Assert.Null(Ui.Meldung(Ui.Klick(g.cmdPlzKill), "Der letzte Ort kann nicht gelöscht werden!"))
        Assert.Equal("Musterort", Sql("SELECT group_concat(ORT) FROM tPlz;"))
    End Sub

    <Fact>
    Public Sub Ort_neu_aus_dem_Leserformular()
        NeueUmgebung(Leser)
        Dim f = Benutzer(bLeiter:=True)
        Dim l = Assert.IsType(Of fMbnLeser)(Ui.Klick(f.cmdNeuB))
        Dim g = Assert.IsType(Of fMbnLgrOrt)(Ui.Klick(l.cmdOrtNeu))
        ' Opened from the reader form, only places can be added: the group frame and place
        ' deletion are off.
        Assert.False(Ui.Auf(Function() g.frmLgr.Enabled))
        Assert.False(Ui.Auf(Function() g.cmdPlzKill.Enabled))
        Ui.Auf(Sub()
                   g.txtOrt.Text = "Dorf"
                   g.txtPlz.Text = "4020"
               End Sub)
        Assert.Null(Ui.Klick(g.cmdPlzNeu))
        Assert.Null(Ui.Klick(g.cmdRet))
        ' On return the reader form's place list is reloaded, sorted by name, with entries as
        ' place, post code.
        Assert.Equal({"Dorf, 4020", "Musterort, 1000"}, Ui.Auf(Function() l.lstOrt.Items.Cast(Of String).ToArray()))
    End Sub

    <Fact>
    Public Sub Zeitkarten_und_EBook_Listen()
        NeueUmgebung(Leser & "UPDATE tLeser SET JK='" & Today.AddDays(10).ToString("yyyy-MM-dd") & " 00:00:00' WHERE LNR=2;" &
                     "UPDATE tLeser SET JK='" & Today.AddDays(-20).ToString("yyyy-MM-dd") & " 00:00:00' WHERE LNR=3;" &
                     "UPDATE tLeser SET EMED='" & Today.AddDays(-3).ToString("yyyy-MM-dd") & " 00:00:00', EMNR='11' WHERE LNR=1;" &
                     "UPDATE tLeser SET EMED='" & Today.AddDays(40).ToString("yyyy-MM-dd") & " 00:00:00', EMNR='12' WHERE LNR=2;")
        Dim f = Verwaltung(bLeiter:=False)
        Dim z = Assert.IsType(Of fMbnZkAus)(Ui.Klick(f.cmdJkEnd))
        ' Opens a list form from the given button, reads its caption and the reader numbers in
        ' grid order, and closes it again.
        Dim Liste = Function(b As Button)
                        Dim j = Assert.IsType(Of fMbnJKEB)(Ui.Klick(b))
                        Dim s = Ui.Auf(Function() j.Text & ": " & String.Join(",", j.grdAnz.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Lnr").Value.ToString)))
                        Assert.Null(Ui.Klick(j.cmdRet))
                        Return s
                    End Function
        Assert.Equal("Abgelaufene Zeitkarten: 3", Liste(z.cmdZeitKAus))
        Assert.Equal("Demnächst auslaufende Zeitkarten: 2", Liste(z.cmdZeitKBald))
        ' Active time cards are listed by end date: Bert's ends in 10 days, before Anna's in 2099.
        Assert.Equal("Aktive (gültige) Zeitkarten : 2,1", Liste(z.cmdZeitAktiv))
        Assert.Equal("Abgelaufene E-Book Leser : 1", Liste(z.cmdEBookAus))
        ' Bert's e-book access ends in 40 days, outside the initial window, so nothing is listed
        ' yet.
        Assert.Equal("Demnächst auslaufende E-Book Leser : ", Liste(z.cmdEBookBald))
        Assert.Equal("Aktive E-Book Leser : 2", Liste(z.cmdEBookAktiv))
        Ui.Auf(Sub() z.txtEBwz.Text = "6")
        Assert.Null(Ui.Klick(z.cmdVwzOK))
        ' The window is entered in weeks: 6 becomes 42 days, which now covers Bert's 40.
        Assert.Equal("Demnächst auslaufende E-Book Leser : 2", Liste(z.cmdEBookBald))
        Ui.Auf(Sub()
                   z.txtJKwz.Text = "1"
                   z.txtEBwz.Text = "9"
               End Sub)
        ' Both values lie outside 2 to 8, so both are refused and the stored windows of 42 and 28
        ' days stay unchanged.
        Assert.Null(Ui.Meldung(Ui.Klick(z.cmdVwzOK), "Die Zeit für Zeitkarten muss zwischen 2 und 8 liegen!" & vbCrLf &
                                "Die Zeit für E-Books muss zwischen 2 und 8 liegen!"))
        Assert.Equal(42, mMbnGlobal.nEBwz)
        Assert.Equal(28, mMbnGlobal.nJKwz)
    End Sub

    <Fact>
    Public Sub EBook_Leser_anzeigen_und_Karte_loeschen()
        NeueUmgebung(Leser & "UPDATE tLeser SET EMED='" & Today.AddDays(-3).ToString("yyyy-MM-dd") & " 00:00:00', EMNR='11' WHERE LNR=1;" &
                     "UPDATE tLeser SET EMED='" & Today.AddDays(40).ToString("yyyy-MM-dd") & " 00:00:00', EMNR='12' WHERE LNR=2;" &
                     "UPDATE tLeser SET EMED='" & Today.AddDays(60).ToString("yyyy-MM-dd") & " 00:00:00', EMNR='13' WHERE LNR=3;")
        Dim f = Verwaltung(bLeiter:=False)
        Dim m = Assert.IsType(Of fMbnMahn)(Ui.Klick(f.cmdEBook))
        ' Lines whose first four characters are blank are continuation lines; only lines starting
        ' with a reader number are kept.
        Dim Zeilen = Function() Ui.Auf(Function() String.Join("|", m.lstMahn.Items.Cast(Of String).Select(Function(s) s.Substring(0, 4).Trim()).Where(Function(s) s <> "")))
        Assert.Equal("2", Text(m.lblAnz))
        ' Anna's e-book access has expired, so only Bert and Carl are shown, earliest end first.
        Assert.Equal("2|3", Zeilen())
        Assert.Null(Ui.Klick(m.cmdMZplus))
        ' cmdMZplus turns the order round.
        Assert.Equal("3|2", Zeilen())
        Assert.Null(Ui.Klick(m.cmdDruckZettel))
        ' cmdDruckZettel switches to the expired readers; a second click goes back.
        Assert.Equal("1", Zeilen())
        Assert.Null(Ui.Klick(m.cmdDruckZettel))
        Ui.Auf(Sub() m.lstMahn.SelectedIndex = 1)
        ' Index 1 is a continuation line, so deletion needs a line with a reader number.
        Assert.Null(Ui.Meldung(Ui.Klick(m.cmdMahnKill), "Sie müssen eine Zeile mit einer Benutzernummer wählen!"))
        Ui.Auf(Sub() m.lstMahn.SelectedIndex = 2)
        Assert.Null(Ui.Klick(m.cmdMahnKill))
        Assert.Equal("3", Zeilen())
        ' Deleting the card sets EMNR and EMED to NULL; group_concat skips NULL, leaving 11 and
        ' 13.
        Assert.Equal("11,13", Sql("SELECT group_concat(EMNR) FROM tLeser;"))
        Assert.Equal(0L, Sql("SELECT Count(EMED) FROM tLeser WHERE LNR=2;"))
    End Sub
End Class
