''' <summary>The lending desk (tab Verleih): lending, returns, fees and reservations.</summary>
Public Class VerleihTests
    ''' <summary>A date n days from today as the database stores it.</summary>
    Private Shared Function Tag(n As Integer) As String
        ' Builds a quoted SQL literal at midnight, e.g. Tag(-1) gives yesterday in yyyy-MM-dd
        ' form, so callers can splice it straight into INSERT, UPDATE and WHERE text and compare
        ' it with what the program stores.
        Return "'" & Today.AddDays(n).ToString("yyyy-MM-dd") & " 00:00:00'"
    End Function

    ' Reader 1 allows the loan history (WIDENT); reader 2 does not. Media 5 and 6 are on the shelf.
    ' Fees: 0,50 a week in the first period (3 weeks), 1,00 later; promotion 0,20 / 0,40 at half rate.
    Private Shared ReadOnly Bestand As String =
        "INSERT INTO tLeser (LNR, FNAME, VNAME, STRASSE, ORT, LGR, MITLESER, WIDENT) VALUES (1, 'Huber', 'Anna', 'Gasse 1', 'Musterort', 'A', 2, 1);" &
        "INSERT INTO tLeser (LNR, FNAME, VNAME, STRASSE, ORT, LGR) VALUES (2, 'Maier', 'Max', 'Weg 2', 'Musterort', 'A');" &
        "INSERT INTO tOgr (OGR, RESD) VALUES ('KIND', 2);" &
        "INSERT INTO tSys (SYS, OGR, MART, SYSJK, BEZB1N, BEZB2N, BEZB1A, BEZB2A) VALUES ('KB', 'KIND', 'Buch', 0, 0.5, 1.0, 0.2, 0.4);" &
        "UPDATE tLgr SET AKTMP = 0.5;" &
        "INSERT INTO tGeb (KULANZ, VORAUS, EINGEB, JKGEB, NOEURO, GEBZR1) VALUES (0, 0, 0, 0, 0, 3);" &
        "INSERT INTO tBuch (BUCHNR, SYS, TITEL, AUTOR) VALUES (5, 'KB', 'Buch fünf', 'Autor A');" &
        "INSERT INTO tBuch (BUCHNR, SYS, TITEL) VALUES (6, 'KB', 'Buch sechs');"

    Private Shared Function Text(c As Control) As String
        Return Ui.Auf(Function() c.Text)
    End Function

    ''' <summary>Types a number into a field and presses Enter; gives the first dialog.</summary>
    Private Shared Function Eingabe(c As Control, s As String) As Form
        Ui.Auf(Sub() c.Text = s)
        Return Ui.Taste(c, Keys.Enter)
    End Function

    Private Shared Sub Ohne(d As Form)
        ' An unexpected dialog fails the test with its own text, so the output shows which message
        ' came.
        If d IsNot Nothing Then Assert.Fail("Unerwartete Meldung: " & Ui.Text(d))
    End Sub

    ''' <summary>Logs in as staff and calls up reader 1 at the desk.</summary>
    Private Shared Function Leser1(Optional sSql As String = "") As fMikroBibN
        ' Bestand runs first, so the extra SQL can update or reference its readers and media.
        NeueUmgebung(Bestand & sSql)
        Dim f = Anmelden()
        ' Calling up reader 1 from Bestand must raise no message; readers with notes, cards or
        ' reservations are checked in their own tests.
        Ohne(Eingabe(f.txtLNrE, "1"))
        Return f
    End Function

    <Fact>
    Public Sub Leser_aufrufen_mit_Nummer_Strichcode_und_Namensliste()
        ' Seeds every notice a call-up can raise: a note in LBEM, JK 10 days ahead, EMED
        ' yesterday, a loan today, and medium 6 reserved for reader 1 with a ready date 7 days
        ' ahead.
        NeueUmgebung(Bestand &
            "UPDATE tLeser SET LBEM='Ausweis zeigen', JK=" & Tag(10) & ", EMED=" & Tag(-1) & ", LENTLJ=4 WHERE LNR=1;" &
            "UPDATE tBuch SET LNR=1, VERLDAT=" & Tag(0) & " WHERE BUCHNR=5;" &
            "INSERT INTO tRes (LNR, BUCHNR, RESDAT) VALUES (1, 6, " & Tag(7) & ");")
        Dim f = Anmelden()
        ' No keeps the note; the check against LBEM further down shows it is still stored
        ' unchanged.
        Dim d = Ui.Meldung(Eingabe(f.txtLNrE, "1"), "Ausweis zeigen", DialogResult.No)
        ' The four notices come in this fixed order, each answer bringing the next: note, ready
        ' reservations, time card, e-book card.
        d = Ui.Meldung(d, "Folgende Reservierungen liegen zur Abholung bereit:" & vbNewLine & vbNewLine & "6: Buch sechs")
        d = Ui.Meldung(d, "Die Zeitkarte läuft demnächst ab!")
        Ohne(Ui.Meldung(d, "Die E-Book Karte ist abgelaufen!"))
        Assert.Equal("Huber Anna, Gasse 1, Musterort  [1]", Text(f.lstNameE))
        ' The labels show group A, 2 co-readers, LENTLJ 4, an empty balance, 1 loan, the ready
        ' medium 6, and JK in d.M.yyyy without leading zeros.
        Assert.Equal({"A", "2", "4", "", "1", "6, ", Today.AddDays(10).ToString("d.M.yyyy")},
                     {Text(f.lblLgrE), Text(f.lblMitLeserE), Text(f.lblEntlJE), Text(f.lblSaldoE), Text(f.lblEntlAnzE), Text(f.lblResDaE), Text(f.lblJKE)})
        Assert.Equal(1, Ui.Auf(Function() f.grdEntl.RowCount))
        Assert.True(Ui.Auf(Function() f.cmdResNeuE.Enabled))
        Assert.Equal("Ausweis zeigen", Sql("SELECT LBEM FROM tLeser WHERE LNR=1;"))
        ' Escape closes the call-up; without it another reader number would be refused, as
        ' Unbekannte_und_ungueltige_Nummer shows.
        Ohne(Ui.Taste(f.txtMediumE, Keys.Escape))

        ' A reader card's EAN-8 code: the digit before the check digit gives the length of the number.
        Ohne(Eingabe(f.txtLNrE, "20000013"))
        ' In 20000013 the digit before the check digit 3 is 1, so one digit is read from the
        ' front, giving reader 2.
        Assert.Equal({"2", "Maier Max, Weg 2, Musterort  [2]"}, {Text(f.txtLNrE), Text(f.lstNameE)})
        Ohne(Ui.Taste(f.txtMediumE, Keys.Escape))

        ' The name list: Enter moves on, leaving the list looks the reader up.
        Ui.Auf(Sub() f.lstNameE.Text = "Maier Max, Weg 2, Musterort  [2]")
        Ohne(Ui.Taste(f.lstNameE, Keys.Enter))
        Assert.Equal({"2", "A"}, {Text(f.txtLNrE), Text(f.lblLgrE)})
        ' After Enter, the name list is switched off again.
        Assert.False(Ui.Auf(Function() f.lstNameE.Enabled))
    End Sub

    <Fact>
    Public Sub Unbekannte_und_ungueltige_Nummer()
        NeueUmgebung(Bestand)
        Dim f = Anmelden()
        ' An unknown number raises one message and nothing else.
        Ohne(Ui.Meldung(Eingabe(f.txtLNrE, "77"), "Der Benutzer mit der Nummer 77" & vbNewLine & "ist nicht Mitglied in dieser Bibliothek!"))
        Dim d = Eingabe(f.txtLNrE, "0")
        ' The number 0 is not answered by a plain message box but by the program's warning form
        ' fMbnWarnung.
        Assert.IsType(Of fMbnWarnung)(d)
        Ohne(Ui.Meldung(d, "ungültige Eingabe im Feld"))
        ' After the warning, the number field is cleared.
        Assert.Equal("", Text(f.txtLNrE))
        ' A full-length barcode that starts with a letter is refused the same way.
        d = Eingabe(f.txtLNrE, "Maierabc")
        Assert.IsType(Of fMbnWarnung)(d)
        Ohne(Ui.Meldung(d, "ungültige Eingabe im Feld"))
        ' While a reader is open another number is refused.
        Ohne(Eingabe(f.txtLNrE, "1"))
        ' Reader 1 is still open from the line before, so 2 is refused and the field keeps 1.
        Ohne(Ui.Meldung(Eingabe(f.txtLNrE, "2"), "Das ist während einer Entlehnung nicht erlaubt!"))
        Assert.Equal("1", Text(f.txtLNrE))
    End Sub

    <Fact>
    Public Sub Verleihen_mit_Gebuehr_im_Voraus_und_Rueckgabe_am_selben_Tag()
        ' VORAUS=1 makes the fee for the first period due when the medium is lent.
        Dim f = Leser1("UPDATE tGeb SET VORAUS=1;")
        Ohne(Eingabe(f.txtMediumE, "5"))
        ' 1,50 matches the first period paid in advance: three weeks at 0,50.
        Assert.Equal({"1,50", "1"}, {Text(f.lblSaldoE), Text(f.lblEntlAnzE)})
        ' One loan writes reader and date to the medium and adds 1 to its counters for the year
        ' and in total; the reader gets the same counters plus today as ZULETZT.
        Assert.Equal(1L, Sql("SELECT Count(*) FROM tBuch WHERE BUCHNR=5 AND LNR=1 AND VERLDAT=" & Tag(0) & " AND ENTLJ=1 AND ENTLA=1;"))
        Assert.Equal(1L, Sql("SELECT Count(*) FROM tLeser WHERE LNR=1 AND ZULETZT=" & Tag(0) & " AND LENTLJ=1 AND LENTLA=1;"))
        ' BIBENTL of row 1 counts the library's loans; it starts at 0 in the fresh database, so
        ' one loan gives 1.
        Assert.Equal(1L, Sql("SELECT BIBENTL FROM tCfg WHERE CFGIX=1;"))
        ' Taken back the same day: the fee paid in advance is given back.
        Ohne(Eingabe(f.txtMediumE, "5"))
        Assert.Equal({"", "0"}, {Text(f.lblSaldoE), Text(f.lblEntlAnzE)})
    End Sub

    <Fact>
    Public Sub Rueckfragen_beim_Verleihen()
        ' Reader 2 has reserved medium 6, ready in 3 days; the tStat row shows that reader 1 had
        ' medium 5 100 days ago, which brings up the already-read question.
        Dim f = Leser1("INSERT INTO tRes (LNR, BUCHNR, RESDAT) VALUES (2, 6, " & Tag(3) & ");" &
                       "INSERT INTO tStat (BUCHNR, LNR, VERLDAT, RETDAT) VALUES (5, 1, " & Tag(-100) & ", " & Tag(-90) & ");")
        Ohne(Ui.Meldung(Eingabe(f.txtMediumE, "99"), "Das Medium mit der Nummer 99" & vbCrLf & "ist NICHT im Bestand dieser Bibliothek!"))
        ' The number 0 gets the warning form, not a plain message box.
        Ohne(Ui.Meldung(Assert.IsType(Of fMbnWarnung)(Eingabe(f.txtMediumE, "0")), "für die Mediennummer gemacht!"))
        ' No leaves medium 6 on the shelf, without a reader.
        Ohne(Ui.Meldung(Eingabe(f.txtMediumE, "6"), "Dieses Medium ist für den Leser 2 reserviert", DialogResult.No))
        Assert.IsType(Of DBNull)(Sql("SELECT LNR FROM tBuch WHERE BUCHNR=6;"))
        ' Trying again asks the same question; Yes lends medium 6 to reader 1 despite the
        ' reservation.
        Ohne(Ui.Meldung(Eingabe(f.txtMediumE, "6"), "Soll es trotzdem verliehen werden?", DialogResult.Yes))
        Assert.Equal(1L, Sql("SELECT LNR FROM tBuch WHERE BUCHNR=6;"))
        ' Lending anyway keeps reader 2's row in tRes but clears its ready date: DBNull, not
        ' Nothing, shows the row is still there.
        Assert.IsType(Of DBNull)(Sql("SELECT RESDAT FROM tRes WHERE BUCHNR=6;"))
        ' The date in the question uses the short date format of the current culture.
        Dim sFrage = "Der aktuelle Benutzer hat das Medium" & vbNewLine & "5: ""Buch fünf"" schon einmal" & vbNewLine &
                     "am " & Today.AddDays(-100).ToShortDateString() & " entliehen."
        ' No leaves medium 5 unlent, as the next assertion checks.
        Ohne(Ui.Meldung(Eingabe(f.txtMediumE, "5"), sFrage, DialogResult.No))
        Assert.IsType(Of DBNull)(Sql("SELECT LNR FROM tBuch WHERE BUCHNR=5;"))
        Ohne(Ui.Meldung(Eingabe(f.txtMediumE, "5"), sFrage, DialogResult.Yes))
        Assert.Equal(1L, Sql("SELECT LNR FROM tBuch WHERE BUCHNR=5;"))
    End Sub

    <Fact>
    Public Sub Rueckgabe_mit_Reservierung_Beilagen_Gebuehr_und_Statistik()
        ' Medium 5 (KB, KIND) was lent 45 days ago; medium 7 (ALLG) is the reader's newest loan.
        Dim f = Leser1("UPDATE tBuch SET LNR=1, VERLDAT=" & Tag(-45) & ", BEILAG='1 CD' WHERE BUCHNR=5;" &
                       "UPDATE tBuch SET LNR=2, VERLDAT=" & Tag(-1) & " WHERE BUCHNR=6;" &
                       "INSERT INTO tBuch (BUCHNR, SYS, TITEL, LNR, VERLDAT) VALUES (7, 'ALLG', 'Buch sieben', 1, " & Tag(-2) & ");" &
                       "INSERT INTO tRes (LNR, BUCHNR) VALUES (2, 5);")
        ' Reader 1 holds media 5 and 7, reader 2 holds medium 6.
        Assert.Equal("2", Text(f.lblEntlAnzE))
        ' Reader 2 has reserved medium 5, so its return names that reader first; the notice about
        ' the enclosure in BEILAG follows.
        Dim d = Ui.Meldung(Eingabe(f.txtMediumE, "5"), "Dieses Medium ist reserviert für:" & vbNewLine & "Maier Max [2]")
        Ohne(Ui.Meldung(d, "Bitte achten Sie auf folgende BEILAGEN:" & vbNewLine & "1 CD"))
        ' The balance 5,50 is the same 45-day fee as in Gebuehr_bei_der_Rueckgabe; only medium 7
        ' is left on loan.
        Assert.Equal({"5,50", "1"}, {Text(f.lblSaldoE), Text(f.lblEntlAnzE)})
        ' Returning a reserved medium makes the reservation ready for 14 days from today.
        Assert.Equal(Today.AddDays(14), Sql("SELECT RESDAT FROM tRes WHERE BUCHNR=5;"))
        ' The return clears LNR and sets ARSALDO to 0.
        Assert.Equal(1L, Sql("SELECT Count(*) FROM tBuch WHERE BUCHNR=5 AND LNR IS NULL AND ARSALDO=0;"))
        ' The return writes one tStat row: medium, reader, lend and return dates, EZ3W, and
        ' system, top group and reader group; Trim drops the quotes that Tag adds.
        Assert.Equal("5|1|" & Tag(-45).Trim("'"c) & "|" & Tag(0).Trim("'"c) & "|2|KB|KIND|A",
                     Sql("SELECT BUCHNR||'|'||LNR||'|'||VERLDAT||'|'||RETDAT||'|'||EZ3W||'|'||SYS||'|'||OGR||'|'||LGR FROM tStat;"))
        ' A medium another reader has is not taken back.
        Ohne(Ui.Meldung(Eingabe(f.txtMediumE, "6"), "Dieses Medium ist noch vom Leser 2 entliehen!"))
        ' Medium 6 stays with reader 2.
        Assert.Equal(2L, Sql("SELECT LNR FROM tBuch WHERE BUCHNR=6;"))
    End Sub

    <Fact>
    Public Sub Abrechnen_bezahlt_und_nicht_bezahlt()
        ' The reader starts with a balance of 2 and holds medium 5 for 45 days.
        Dim f = Leser1("UPDATE tLeser SET SALDO=2 WHERE LNR=1;" &
                       "UPDATE tBuch SET LNR=1, VERLDAT=" & Tag(-45) & " WHERE BUCHNR=5;")
        Assert.Equal("2,00", Text(f.lblSaldoE))
        Ohne(Eingabe(f.txtMediumE, "5"))
        ' 7,50 = the earlier 2,00 + 5,50 for the 45 days.
        Assert.Equal("7,50", Text(f.lblSaldoE))
        ' Escape on a reader with a balance opens the payment form instead of just closing.
        Dim z = Assert.IsType(Of fMbnZahlen)(Ui.Taste(f.txtMediumE, Keys.Escape))
        Assert.Equal("7,50", Text(z.txtSaldo))
        ' Paying 5 of 7,50 leaves 2,50 in SALDO.
        Ui.Auf(Sub() z.txtSaldo.Text = "5")
        Ohne(Ui.Klick(z.cmdZahlen))
        Assert.Equal(2.5, Sql("SELECT SALDO FROM tLeser WHERE LNR=1;"))
        ' After the payment the reader is closed and the number field is empty.
        Assert.Equal("", Text(f.txtLNrE))
        Ohne(Eingabe(f.txtLNrE, "1"))
        Assert.Equal("2,50", Text(f.lblSaldoE))
        z = Assert.IsType(Of fMbnZahlen)(Ui.Taste(f.txtMediumE, Keys.Escape))
        ' Not paying leaves the balance as it was.
        Ohne(Ui.Klick(z.cmdNichtZahlen))
        Assert.Equal(2.5, Sql("SELECT SALDO FROM tLeser WHERE LNR=1;"))
        ' A credit can't be paid: Enter in the amount does nothing while "Zahlen" is off.
        f = Leser1("UPDATE tLeser SET SALDO=-3 WHERE LNR=1;")
        z = Assert.IsType(Of fMbnZahlen)(Ui.Taste(f.txtMediumE, Keys.Escape))
        ' With a negative balance, cmdZahlen is off from the start.
        Assert.False(Ui.Auf(Function() z.cmdZahlen.Enabled))
        Ohne(Ui.Taste(z.txtSaldo, Keys.Enter))
        Ohne(Ui.Klick(z.cmdNichtZahlen))
        Assert.Equal(-3.0, Sql("SELECT SALDO FROM tLeser WHERE LNR=1;"))
    End Sub

    <Fact>
    Public Sub Bemerkung_anfuegen()
        NeueUmgebung(Bestand & "UPDATE tLeser SET LBEM='Ausweis zeigen' WHERE LNR=1;")
        Dim f = Anmelden()
        Ohne(Ui.Meldung(Eingabe(f.txtLNrE, "1"), "Ausweis zeigen", DialogResult.No))
        ' The note form is answered with OK and the new text, which goes below the old note on a
        ' new line.
        Ohne(Ui.Antworte(Ui.Klick(f.cmdBemE), DialogResult.OK, "Zahlt nächstes Mal"))
        Assert.Equal("Ausweis zeigen" & vbCrLf & "Zahlt nächstes Mal", Sql("SELECT LBEM FROM tLeser WHERE LNR=1;"))
    End Sub

    <Fact>
    Public Sub Reservieren_mit_Pruefungen()
        ' Medium 5 is with reader 1, media 7 and 8 are with reader 2, and reader 2 has reserved 8,
        ' so each input below hits a different check.
        Dim f = Leser1("UPDATE tBuch SET LNR=1, VERLDAT=" & Tag(-1) & " WHERE BUCHNR=5;" &
                       "INSERT INTO tBuch (BUCHNR, SYS, TITEL, LNR, VERLDAT) VALUES (7, 'KB', 'Buch sieben', 2, " & Tag(-1) & ");" &
                       "INSERT INTO tBuch (BUCHNR, SYS, TITEL, LNR, VERLDAT) VALUES (8, 'KB', 'Buch acht', 2, " & Tag(-1) & ");" &
                       "INSERT INTO tRes (LNR, BUCHNR) VALUES (2, 8);")
        ' Clicks cmdResNeuE and answers its input box with OK and the given text.
        Dim Reserviere = Function(s As String) Ui.Antworte(Ui.Klick(f.cmdResNeuE), DialogResult.OK, s)
        Ohne(Ui.Meldung(Reserviere("x"), "Die Eigabe ist keine Zahl!"))
        Ohne(Ui.Meldung(Reserviere("99"), "Das Medium ist nicht im Bestand der Bücherei!"))
        Ohne(Ui.Meldung(Reserviere("6"), "Das Medium 6 ist nicht entliehen!"))
        Ohne(Ui.Meldung(Reserviere("5"), "an den aktuellen Benutzer verborgt!"))
        Ohne(Ui.Meldung(Reserviere("8"), "für den Leser Nr: 2 reserviert!"))
        ' Only 7 passes every check: it is lent, to another reader, and not yet reserved.
        Ohne(Reserviere("7"))
        ' The new reservation is stored without a ready date.
        Assert.Equal(1L, Sql("SELECT Count(*) FROM tRes WHERE LNR=1 AND BUCHNR=7 AND RESDAT IS NULL;"))
    End Sub

    <Fact>
    Public Sub Reservierungen_zeigen_und_loeschen()
        ' Medium 7 was ready until yesterday: that reservation is gone at the start.
        Dim f = Leser1("UPDATE tBuch SET LNR=2, VERLDAT=" & Tag(-1) & ";" &
                       "INSERT INTO tRes (LNR, BUCHNR) VALUES (1, 5);" &
                       "INSERT INTO tRes (LNR, BUCHNR) VALUES (1, 6);" &
                       "INSERT INTO tBuch (BUCHNR, SYS, TITEL) VALUES (7, 'KB', 'Buch sieben');" &
                       "INSERT INTO tRes (LNR, BUCHNR, RESDAT) VALUES (1, 7, " & Tag(-1) & ");")
        ' Reader 1 holds reservations for 5, 6 and 7; the list shows two rows, since 7's ready
        ' date ran out yesterday.
        Dim r = Assert.IsType(Of fMbnRes)(Ui.Klick(f.cmdResE))
        Assert.Equal(" Reservierte Medien für Huber Anna [1]", Text(r))
        Assert.Equal(2, Ui.Auf(Function() r.grdRes.RowCount))
        ' The second row is selected before the delete.
        Ui.Auf(Sub() r.grdRes.CurrentCell = r.grdRes.Rows(1).Cells(0))
        Ohne(Ui.Meldung(Ui.Klick(r.cmdResKill), "markierte Reservierung", DialogResult.Yes))
        ' Only medium 5 is left in tRes; medium 7's row is gone as well.
        Assert.Equal(5L, Sql("SELECT group_concat(BUCHNR) FROM tRes;"))
        ' The grid loses the deleted row at once.
        Assert.Equal(1, Ui.Auf(Function() r.grdRes.RowCount))
        Ohne(Ui.Klick(r.cmdResRet))
        ' A reader without reservations.
        Ohne(Ui.Taste(f.txtMediumE, Keys.Escape))
        Ohne(Eingabe(f.txtLNrE, "2"))
        Dim d = Ui.Klick(f.cmdResE)
        ' The form opens first; its Load shows the message and closes it.
        Assert.IsType(Of fMbnRes)(d)
        ' The form shows first; Warten gets the message that its Load raises afterwards.
        d = Ui.Warten()
        Ohne(Ui.Meldung(d, "Zur Zeit gibt es keine Reservierungen!"))
    End Sub

    <Fact>
    Public Sub Loeschen_der_letzten_Zeile_laesst_die_Reservierung_des_anderen_Lesers()
        ' Two readers reserved medium 6 (the program itself allows only one; older data may hold more).
        NeueUmgebung(Bestand & "UPDATE tBuch SET LNR=1, VERLDAT=" & Tag(-1) & ";" &
                     "INSERT INTO tRes (LNR, BUCHNR) VALUES (1, 5);" &
                     "INSERT INTO tRes (LNR, BUCHNR) VALUES (1, 6);" &
                     "INSERT INTO tRes (LNR, BUCHNR) VALUES (2, 6);")
        ' As Leiter, on tab tbVerwLgr with all reservations, so reader 2's row is shown too.
        Dim f = Anmelden(bLeiter:=True)
        Ui.Auf(Sub()
                   f.tbMbN.SelectedTab = f.tbVerwLgr
                   f.rbtResAlle.Checked = True
               End Sub)
        Dim r = Assert.IsType(Of fMbnRes)(Ui.Klick(f.cmdRes))
        ' Row 2 is reader 2's reservation of medium 6, the last row.
        Ui.Auf(Sub() r.grdRes.CurrentCell = r.grdRes.Rows(2).Cells(0))
        Ohne(Ui.Meldung(Ui.Klick(r.cmdResKill), "markierte Reservierung", DialogResult.Yes))
        ' Only reader 2's row goes; reader 1's reservation of the same medium stays.
        Assert.Equal("1-5,1-6", Sql("SELECT group_concat(LNR || '-' || BUCHNR) FROM tRes;"))
        ' After the last row is deleted, the selection moves up to row 1, the new last row.
        Assert.Equal(1, Ui.Auf(Function() r.grdRes.CurrentCell.RowIndex))
    End Sub

    <Fact>
    Public Sub Schon_gelesen_nach_einer_Entlehnung_fuer_1_2_3_und_5_Jahre()
        ' Reader 1 had medium 5 200, 500, 900 and 1500 days ago; reader 2's row must not count for
        ' reader 1.
        Dim f = Leser1("INSERT INTO tStat (BUCHNR, LNR, VERLDAT) VALUES (5, 1, " & Tag(-200) & ");" &
                       "INSERT INTO tStat (BUCHNR, LNR, VERLDAT) VALUES (5, 1, " & Tag(-500) & ");" &
                       "INSERT INTO tStat (BUCHNR, LNR, VERLDAT) VALUES (5, 1, " & Tag(-900) & ");" &
                       "INSERT INTO tStat (BUCHNR, LNR, VERLDAT) VALUES (5, 1, " & Tag(-1500) & ");" &
                       "INSERT INTO tStat (BUCHNR, LNR, VERLDAT) VALUES (6, 2, " & Tag(-200) & ");")
        ' Lending to a reader who allows the history checks it first.
        Ohne(Eingabe(f.txtMediumE, "6"))
        Dim w = Assert.IsType(Of fMbnWidEnt)(Ui.Klick(f.cmdGelesenE))
        ' By default lblAnz counts 3: 200, 500 and 900 days are inside the default range, 1500 is
        ' not.
        Assert.Equal("Entlehnungen von Huber Anna [1]", Text(w))
        Assert.Equal("3", Text(w.lblAnz))
        ' The grid has four columns, one of them named Titel.
        Assert.Equal(4, Ui.Auf(Function() w.grdWidEnt.ColumnCount))
        Assert.Equal("Buch fünf", Ui.Auf(Function() w.grdWidEnt.Rows(0).Cells("Titel").Value))
        ' One year takes only 200 days, two years 200 and 500, five years all four entries.
        For Each j In {(w.rbtJ1, "1"), (w.rbtJ2, "2"), (w.rbtJ5, "4")}
            Ohne(Ui.Tu(Sub() j.Item1.Checked = True))
            Assert.Equal(j.Item2, Text(w.lblAnz))
        Next
        Ohne(Ui.Klick(w.cmdRet))
        ' A reader who does not allow it.
        Ohne(Ui.Taste(f.txtMediumE, Keys.Escape))
        Ohne(Eingabe(f.txtLNrE, "2"))
        ' Reader 2 has no WIDENT, so the history is refused with a message.
        Ohne(Ui.Meldung(Ui.Klick(f.cmdGelesenE), "NICHT gestattet!"))
    End Sub

    ' Medium 5 (0,50 a week for 3 weeks, then 1,00; promotion 0,20 / 0,40 at factor 0,5) lent 45 days ago.
    Private Const Vor10 As String = "datetime(date('now','localtime'),'-10 days')"
    ''' <summary>
    ''' In30 and Vor3 follow the same pattern: attribute arguments must be constants, so Tag()
    ''' cannot be used in InlineData and SQLite works out the date instead.
    ''' </summary>
    Private Const In30 As String = "datetime(date('now','localtime'),'+30 days')"
    Private Const Vor3 As String = "datetime(date('now','localtime'),'-3 days')"

    ''' <summary>
    ''' Each row adds SQL to the 45-day loan of medium 5: 5,50 = 3 × 0,50 + 4 × 1,00, the 45 days
    ''' counting as 7 begun weeks; KULANZ 3 takes 3 days off, leaving 6 weeks, 1,50 + 3,00 = 4,50;
    ''' the promotion gives (3 × 0,20 + 4 × 0,40) × 0,5 = 1,10.
    ''' </summary>
    <Theory>
    <InlineData("", "5,50")>
    <InlineData("UPDATE tGeb SET KULANZ=3;", "4,50")>
    <InlineData("UPDATE tAkt SET AKTNAM='Sommer', AKTSTART=" & Vor10 & ", AKTEND=" & In30 & ", AKTAKT=1;", "1,10")>
    <InlineData("UPDATE tLeser SET JK=" & Vor10 & ";", "2,00")>
    <InlineData("UPDATE tLeser SET JK=" & In30 & ";", "")>
    <InlineData("UPDATE tLeser SET JK=" & In30 & "; UPDATE tSys SET SYSJK=1;", "5,50")>
    <InlineData("UPDATE tBuch SET ARDAT=" & Vor3 & ", ARSALDO=4;", "5,00")>
    <InlineData("UPDATE tGeb SET VORAUS=1;", "4,00")>
    <InlineData("UPDATE tGeb SET NOEURO=1;", "")>
    Public Sub Gebuehr_bei_der_Rueckgabe(sSql As String, sGebuehr As String)
        ' The case's SQL runs after the loan is set, so it can change the medium, the reader or
        ' the fee tables.
        Dim f = Leser1("UPDATE tBuch SET LNR=1, VERLDAT=" & Tag(-45) & " WHERE BUCHNR=5;" & sSql)
        Ohne(Eingabe(f.txtMediumE, "5"))
        ' Further rows: the last 2 of the weeks, after the time card ended 10 days ago, give 2,00;
        ' a valid card means no fee unless SYSJK=1; 4 from 3 days ago plus one week gives 5,00;
        ' 5,50 less the 1,50 paid in advance gives 4,00; NOEURO gives nothing. Empty means no
        ' balance.
        Assert.Equal(sGebuehr, Text(f.lblSaldoE))
    End Sub

    <Theory>
    <InlineData(0, 10, False, "Ab heute beginnt die Aktion:", 5.5)>
    <InlineData(-20, -1, True, "Ab heute endet die Aktion:", 1.1)>
    Public Sub Erstabrechnung_beim_Start_wenn_die_Aktion_beginnt_oder_endet(nVon As Integer, nBis As Integer, bAktiv As Boolean, sMeldung As String, fSaldo As Double)
        ' The same 45-day loan; the promotion either begins today, still inactive, or ended
        ' yesterday while still marked active.
        NeueUmgebung(Bestand & "UPDATE tBuch SET LNR=1, VERLDAT=" & Tag(-45) & " WHERE BUCHNR=5;" &
                     "UPDATE tAkt SET AKTNAM='Sommer', AKTSTART=" & Tag(nVon) & ", AKTEND=" & Tag(nBis) & ", AKTAKT=" & If(bAktiv, 1, 0) & ";")
        Dim start As fMbnStart = Nothing
        ' The load names the promotion in one message and settles the lent medium once.
        Ohne(Ui.Meldung(Starten(start), sMeldung & vbCrLf & "Sommer"))
        ' At the start the full 5,50 is settled before the promotion applies; at the end the
        ' settled amount is the promotion's 1,10.
        Assert.Equal(fSaldo, Sql("SELECT ARSALDO FROM tBuch WHERE BUCHNR=5;"))
        ' ARDAT records that the settlement was made today.
        Assert.Equal(Today, Sql("SELECT ARDAT FROM tBuch WHERE BUCHNR=5;"))
        ' AKTAKT flips: set when the promotion begins, cleared when it ends.
        Assert.Equal(Not bAktiv, Sql("SELECT AKTAKT FROM tAkt;"))
        ' Taken back today: the amount worked out at the start stands.
        Dim f = Assert.IsType(Of fMikroBibN)(Ui.Klick(start.cmdWeiter))
        Ohne(Eingabe(f.txtLNrE, "1"))
        Ohne(Eingabe(f.txtMediumE, "5"))
        ' The amount is formatted with the current culture, matching the comma shown in the label.
        Assert.Equal(fSaldo.ToString("0.00"), Text(f.lblSaldoE))
    End Sub
End Class
