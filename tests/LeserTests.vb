''' <summary>Jobs 15-22, 24, 58-60: tab Benutzer and the reader forms.</summary>
Public Class LeserTests
    ' Huber Anna (1, note, time card), Maier Bert (2, marked, reservation), Huber Carl (3, a loan).
    Private Const Leser As String =
        "INSERT INTO tLeser (LNR, FNAME, VNAME, STRASSE, ORT, LGR, LBEM, JK) VALUES (1, 'Huber', 'Anna', 'Hauptstraße 1', 'Musterort', 'A', 'Zahlt bar', '2030-01-31 00:00:00');" &
        "INSERT INTO tLeser (LNR, FNAME, VNAME, STRASSE, ORT, LGR, LMARK) VALUES (2, 'Maier', 'Bert', 'Gasse 2', 'Musterort', 'A', 1);" &
        "INSERT INTO tLeser (LNR, FNAME, VNAME, STRASSE, ORT, LGR) VALUES (3, 'Huber', 'Carl', 'Weg 3', 'Musterort', 'A');" &
        "INSERT INTO tBuch (BUCHNR, SYS, TITEL, LNR, VERLDAT) VALUES (5, 'ALLG', 'Buch', 3, '2026-12-01 00:00:00');" &
        "INSERT INTO tBuch (BUCHNR, SYS, TITEL) VALUES (6, 'ALLG', 'Heft');" &
        "INSERT INTO tRes (LNR, BUCHNR) VALUES (2, 5);"

    Private Function Benutzer(Optional bLeiter As Boolean = False) As fMikroBibN
        Dim f = Anmelden(bLeiter)
        Ui.Auf(Sub() f.tbMbN.SelectedIndex = 1)
        Return f
    End Function

    Private Shared Function Text(c As Control) As String
        Return Ui.Auf(Function() c.Text)
    End Function

    Private Shared Sub Zeile(f As fMikroBibN, nLnr As Integer)
        Ui.Auf(Sub()
                   For Each r As DataGridViewRow In f.grdBen.Rows
                       If CInt(r.Cells("LNr").Value) = nLnr Then f.grdBen.CurrentCell = r.Cells(0)
                   Next
               End Sub)
    End Sub

    Private Shared Function Datum(d As Date) As String
        Return d.ToString("d.M.yyyy")
    End Function

    <Fact>
    Public Sub Leser_suchen_und_Details_sehen()
        NeueUmgebung(Leser)
        Dim f = Benutzer()
        Assert.Equal("3", Text(f.lblAnzB))
        Ui.Auf(Sub() f.txtNameB.Text = "hub")
        Assert.Null(Ui.Taste(f.txtNameB, Keys.Enter))
        Assert.Equal("2", Text(f.lblAnzB))
        Zeile(f, 1)
        Assert.Equal("Zahlt bar", Text(f.lblBemB))
        Assert.Equal("31.01.2030", Text(f.lblJKB))
        Zeile(f, 3)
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
        Dim l = Assert.IsType(Of fMbnLeser)(Ui.Klick(f.cmdNeuB))
        Ui.Auf(Sub() l.txtLNr.Text = "2")
        Assert.Null(Ui.Klick(l.cmdNext))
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
                              l.chkLMark.Checked = True
                              l.txtLBem.Text = "Neu"
                          End Sub))
        Assert.Equal("23454", Text(l.txtEMNr))
        Assert.Null(Ui.Klick(l.cmdSav))
        Assert.Equal("", Text(l.txtLNr))
        Assert.Null(Ui.Klick(l.cmdLast))
        Assert.Equal("5", Text(l.txtLNr))
        Assert.Null(Ui.Meldung(Ui.Klick(l.cmdRetB), "ohne diese Daten zu speichern", DialogResult.Yes))
        Assert.Equal("Frau|Berger|Eva|Platz 4|Musterort|A|0123|eva@example.org|1990-02-01 00:00:00|2|1.5|1|1|Neu|23454",
                     Sql("SELECT ANREDE||'|'||FNAME||'|'||VNAME||'|'||STRASSE||'|'||ORT||'|'||LGR||'|'||TEL||'|'||EMAIL||'|'||GEBDAT||'|'||MITLESER||'|'||SALDO||'|'||WIDENT||'|'||LMARK||'|'||LBEM||'|'||EMNR FROM tLeser WHERE LNR=4;"))
        Assert.Equal(Today.AddYears(1), CDate(Sql("SELECT JK FROM tLeser WHERE LNR=4;")))
        Assert.Equal(Today.AddMonths(6), CDate(Sql("SELECT EMED FROM tLeser WHERE LNR=4;")))
        Assert.Equal(Today, CDate(Sql("SELECT ANDAT FROM tLeser WHERE LNR=4;")))
        Assert.Equal(4, Ui.Auf(Function() f.grdBen.RowCount))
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
        Assert.Equal(3L, Sql("SELECT Count(*) FROM tLeser;"))
    End Sub

    <Fact>
    Public Sub Leser_bearbeiten_Zeitkarte_rechnet_Entlehnungen_ab()
        Dim sVerl = Today.AddDays(-70).ToString("yyyy-MM-dd 00:00:00")
        NeueUmgebung(Leser & "UPDATE tSys SET BEZB1N=0.5, BEZB2N=1; UPDATE tLeser SET LMARK=1 WHERE LNR=3;" &
                     "UPDATE tBuch SET VERLDAT='" & sVerl & "' WHERE BUCHNR=5;")
        Dim f = Benutzer()
        Zeile(f, 3)
        Dim l = Assert.IsType(Of fMbnLeser)(Ui.Klick(f.cmdZeigB))
        Assert.Equal("Huber", Text(l.txtFName))
        Assert.Equal("Musterort, 1000", Text(l.lstOrt))
        Assert.Equal("A: Allgemein", Text(l.lstLgr))
        Assert.Contains("     5 Buch", Ui.Auf(Function() l.lstEntl.Items(0).ToString))
        Assert.True(Ui.Auf(Function() l.chkLMark.Checked))
        Ui.Auf(Sub()
                   l.chkLMark.Checked = False
                   l.txtFName.Text = "Hofer"
                   l.txtJK.Text = Datum(Today.AddYears(1))
               End Sub)
        Assert.Null(Ui.Taste(l.txtJK, Keys.Enter))
        Assert.Null(Ui.Klick(l.cmdSav))
        Assert.Equal("Hofer|0", Sql("SELECT FNAME||'|'||LMARK FROM tLeser WHERE LNR=3;"))
        Assert.Equal(Today.AddYears(1), CDate(Sql("SELECT JK FROM tLeser WHERE LNR=3;")))
        Assert.Equal(Today, CDate(Sql("SELECT ARDAT FROM tBuch WHERE BUCHNR=5;")))
        Assert.Equal(9.5, Sql("SELECT ARSALDO FROM tBuch WHERE BUCHNR=5;"))
    End Sub

    <Fact>
    Public Sub Bemerkung_eintragen_und_loeschen()
        NeueUmgebung(Leser)
        Dim f = Benutzer()
        Zeile(f, 2)
        Assert.Null(Ui.Meldung(Ui.Antworte(Ui.Klick(f.cmdBemB), DialogResult.OK, ""), "Es wurde keine Bemerkung eingetragen!"))
        Assert.Null(Ui.Antworte(Ui.Klick(f.cmdBemB), DialogResult.OK, "Ruft an"))
        Assert.Equal("Ruft an", Sql("SELECT LBEM FROM tLeser WHERE LNR=2;"))
        Assert.Equal("Bemerkung löschen", Text(f.cmdBemB))
        Assert.Null(Ui.Klick(f.cmdBemB))
        Assert.Equal("", Sql("SELECT LBEM FROM tLeser WHERE LNR=2;"))
        Assert.Equal("", Text(f.lblBemB))
    End Sub

    <Fact>
    Public Sub Zeitkarte_bezahlen_und_loeschen()
        NeueUmgebung(Leser)
        Dim f = Benutzer()
        Zeile(f, 2)
        Assert.Equal("Zeitkarte bezahlen", Text(f.cmdJKB))
        Assert.Null(Ui.Antworte(Ui.Klick(f.cmdJKB), DialogResult.OK, Datum(Today.AddMonths(3))))
        Assert.Equal(Today.AddMonths(3), CDate(Sql("SELECT JK FROM tLeser WHERE LNR=2;")))
        Zeile(f, 1)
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
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdKillB), "hat noch Medien entliehen"))
        Zeile(f, 2)
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdKillB), "Die Reservierung wird gelöscht!"))
        Assert.Equal(0L, Sql("SELECT Count(*) FROM tRes;"))
        Assert.Equal("1,3", Sql("SELECT group_concat(LNR) FROM tLeser;"))
        Assert.Equal("2", Text(f.lblAnzB))
    End Sub

    <Fact>
    Public Sub Markierte_Leser_loeschen()
        NeueUmgebung(Leser & "INSERT INTO tLeser (LNR, FNAME, ORT, LGR) VALUES (4, 'Zach', 'Musterort', 'A');")
        Dim f = Benutzer(bLeiter:=True)
        Ui.Auf(Sub() f.txtNameB.Text = "huber")
        Assert.Null(Ui.Klick(f.cmdSuchB))
        Assert.Null(Ui.Klick(f.cmdAlleMarkB))
        Assert.Equal(3L, Sql("SELECT Count(*) FROM tLeser WHERE LMARK;"))
        Assert.Null(Ui.Meldung(Ui.Meldung(Ui.Klick(f.cmdKillListB), "Sollen die 3 markierten", DialogResult.Yes),
                               "haben noch Medien entlehnt"))
        Assert.Equal(4L, Sql("SELECT Count(*) FROM tLeser;"))
        Assert.Null(Ui.Klick(f.cmdDemarkB))
        Assert.Equal("2", Sql("SELECT group_concat(LNR) FROM tLeser WHERE LMARK;"))
        Assert.Null(Ui.Klick(f.cmdAlleB))
        Zeile(f, 4)
        Ui.Auf(Sub() f.grdBen.CurrentRow.Cells("LMarkB").Value = True)
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdKillListB), "Sollen die 2 markierten", DialogResult.Yes))
        Assert.Equal("1,3", Sql("SELECT group_concat(LNR) FROM tLeser;"))
        Assert.Equal(0L, Sql("SELECT Count(*) FROM tRes;"))
        Assert.Equal("2", Text(f.lblAnzB))
    End Sub
End Class
