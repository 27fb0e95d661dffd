''' <summary>
''' Runs the program's start form end to end against a fresh environment. Each test calls
''' NeueUmgebung, often with SQL that seeds or alters the new database, then starts the login form
''' with Starten. It answers each dialog the load raises, in the order the program shows them,
''' usually with Ui.Meldung. Assertions read controls and the globals in mMbnGlobal, then check the
''' database with Sql. Several tests edit the cfg file before the start or delete it before ending,
''' to show what the program reads at start and writes back when it ends.
''' </summary>
Public Class StartTests
    Private Function Text(c As Control) As String
        Return Ui.Auf(Function() c.Text)
    End Function

    <Fact>
    Public Sub Anmelden_als_Mitarbeiter_oeffnet_den_Verleih()
        ' Reader 1 has two co-readers (MITLESER 2) and holds medium 5, so the start form counts
        ' one medium, one loan and one reader, the last shown as "1 (3)", which matches the reader
        ' plus his two co-readers.
        NeueUmgebung("INSERT INTO tLeser (LNR, FNAME, ORT, LGR, MITLESER) VALUES (1, 'Huber', 'Musterort', 'A', 2);" &
                     "INSERT INTO tBuch (BUCHNR, SYS, TITEL, LNR, VERLDAT) VALUES (5, 'ALLG', 'Buch', 1, '2026-12-01 00:00:00');")
        Dim start As fMbnStart = Nothing
        ' Null means the load raised no dialog: with a valid identifier and no staff message, the
        ' seeded database opens without a question.
        Assert.Null(Starten(start))
        Assert.Equal("Bibliothek (0-000)", Text(start.lblBibName))
        ' Only the start of the version line is compared, so anything the form appends after it
        ' does not matter.
        Assert.StartsWith("Version: V 1.4.5 vom 1.4.2020", Text(start.lblVersion))
        Assert.Equal("1", Text(start.lblMed))
        Assert.Equal("1 (3)", Text(start.lblBen))
        Assert.Equal("1", Text(start.lblEntl))
        ' With the default staff choice and an empty password, Weiter must lead straight to the
        ' main form.
        Dim f = Assert.IsType(Of fMikroBibN)(Ui.Klick(start.cmdWeiter))
        Assert.Equal(0, Ui.Auf(Function() f.tbMbN.SelectedIndex))
        Assert.True(mMbnGlobal.bMitA)
        ' For staff, cmdKillB stays off; the Leiter test below expects the same button on.
        Assert.False(Ui.Auf(Function() f.cmdKillB.Enabled))
    End Sub

    <Fact>
    Public Sub Leiter_mit_Passwort_falsches_wird_abgewiesen_Enter_meldet_an()
        ' PWADMIN is written as plain text, and the Leiter log-in below is accepted with that same
        ' text.
        NeueUmgebung("UPDATE tCfg SET PWADMIN='geheim';")
        Dim start As fMbnStart = Nothing
        Assert.Null(Starten(start))
        Ui.Auf(Sub()
                   start.rbtLeiter.Checked = True
                   start.txtPw.Text = "falsch"
               End Sub)
        ' A wrong password raises one message and leaves the start form open, so the same form
        ' takes the next try.
        Assert.Null(Ui.Meldung(Ui.Klick(start.cmdWeiter), "Ungültiges Passwort, Zugang verweigert!"))
        ' The date field's own content is kept, so it can be put back after the invalid-date
        ' check.
        Dim sHeute = Text(start.txtDatum)
        Ui.Auf(Sub()
                   start.txtPw.Text = "geheim"
                   ' January has 31 days, so 32.1 must be refused even though the password is now
                   ' right.
                   start.txtDatum.Text = "32.1.2027"
               End Sub)
        Assert.Null(Ui.Meldung(Ui.Klick(start.cmdWeiter), "Ungültiges Datum!"))
        Ui.Auf(Sub() start.txtDatum.Text = sHeute)
        ' Enter in the password field logs in the same way a click on cmdWeiter does.
        Dim f = Assert.IsType(Of fMikroBibN)(Ui.Taste(start.txtPw, Keys.Enter))
        Assert.False(mMbnGlobal.bMitA)
        Assert.True(Ui.Auf(Function() f.cmdKillB.Enabled))
    End Sub

    <Fact>
    Public Sub Fehlende_Datenbank_wird_gewaehlt_und_beim_Beenden_gemerkt()
        NeueUmgebung()
        ' A second copy of the empty database under another name; the program refuses it by its
        ' name, so the user is asked to choose again.
        Dim sAndere = Path.Combine(sOrdner, "Data", "Andere.accdb")
        File.Copy(DbDatei(), sAndere)
        ' The cfg now points at a file that does not exist, so the start must open the file
        ' dialog.
        Cfg("Datenbank", Path.Combine(sOrdner, "fehlt", "MikroBibN.accdb"))
        Dim start As fMbnStart = Nothing
        Dim d = Starten(start)
        Assert.Equal("Auswahl der MkroBibN Datenbank", Ui.Auf(Function() d.Text))
        ' After the refusal, answering No brings the file dialog back, where the right file is
        ' then chosen.
        d = Ui.Meldung(Ui.Datei(d, sAndere), "Der Datenbankname ist keine MikroBibN Datenbank!", DialogResult.No)
        Assert.Null(Ui.Datei(d, DbDatei()))
        ' Zero media shows that the database opened is the empty copy from NeueUmgebung.
        Assert.Equal("0", Text(start.lblMed))
        Assert.Null(Ui.Klick(start.cmdEnd))
        ' Ending writes the database that was chosen into the cfg, in place of the missing one.
        Assert.Contains("Datenbank = " & DbDatei(), File.ReadAllLines(CfgDatei()))
    End Sub

    <Fact>
    Public Sub Datenbank_ohne_Kennung_wird_abgelehnt()
        ' Changing BIBBEZ in row 2 of tCfg is enough to make the check fail; two messages follow,
        ' in this order, and the start then stops asking.
        NeueUmgebung("UPDATE tCfg SET BIBBEZ='Andere' WHERE CFGIX=2;")
        Dim start As fMbnStart = Nothing
        Dim d = Ui.Meldung(Starten(start), "ist keine gültige MikroBibN-Datenbank!")
        Assert.Null(Ui.Meldung(d, "hat keine gültige MikroBibN Kennung!"))
    End Sub

    <Fact>
    Public Sub Mitteilung_fuer_Mitarbeiter_wird_mit_Ja_geloescht()
        ' BIBBEM in row 1 holds a message for staff, which the load shows as a question.
        NeueUmgebung("UPDATE tCfg SET BIBBEM='Bitte Regal 3 aufräumen' WHERE CFGIX=1;")
        Dim start As fMbnStart = Nothing
        Dim d = Starten(start)
        Assert.Contains("Bitte Regal 3 aufräumen", Ui.Text(d))
        ' Yes deletes the message; afterwards the column holds an empty string, not NULL.
        Assert.Null(Ui.Antworte(d, DialogResult.Yes))
        Assert.Equal("", Sql("SELECT BIBBEM FROM tCfg WHERE CFGIX=1;"))
    End Sub

    <Fact>
    Public Sub Jahreswechsel_stellt_Entlehnungen_heuer_auf_null()
        ' BIBENTL of row 2 holds a past year, so the load detects a change of year.
        NeueUmgebung("UPDATE tCfg SET BIBENTL=2020 WHERE CFGIX=2;" &
                     "INSERT INTO tLeser (LNR, FNAME, ORT, LGR, LENTLJ) VALUES (1, 'Huber', 'Musterort', 'A', 7);" &
                     "INSERT INTO tBuch (BUCHNR, SYS, TITEL, ENTLJ, ENTLA) VALUES (5, 'ALLG', 'Buch', 4, 9);")
        Dim start As fMbnStart = Nothing
        Assert.Null(Ui.Meldung(Starten(start), "Jahreswechsel", DialogResult.Yes))
        Assert.Equal(0L, Sql("SELECT LENTLJ FROM tLeser;"))
        Assert.Equal(0L, Sql("SELECT ENTLJ FROM tBuch;"))
        ' ENTLA keeps its 9; only the counters for the current year go to 0.
        Assert.Equal(9L, Sql("SELECT ENTLA FROM tBuch;"))
        ' Row 2 of tCfg now carries the current year, so the next start does not ask again.
        Assert.Equal(CLng(Today.Year), Sql("SELECT BIBENTL FROM tCfg WHERE CFGIX=2;"))
    End Sub

    <Fact>
    Public Sub Einstellungen_werden_gelesen_und_beim_Beenden_geschrieben()
        NeueUmgebung()
        ' This backup path differs from the one NeueUmgebung writes, and it ends in "/" as the cfg
        ' lines do.
        Dim sSav = Path.Combine(sOrdner, "Sicher") & "/"
        Cfg("Sicherung", sSav)
        Cfg("DruckerVE", "PDF")
        Cfg("JKwz", "14")
        Cfg("EBwz", "21")
        Cfg("INet", "OBW")
        Dim start As fMbnStart = Nothing
        Assert.Null(Starten(start))
        Assert.Equal(sSav, mMbnGlobal.sSavPfad)
        Assert.Equal(14, mMbnGlobal.nJKwz)
        Assert.Equal(21, mMbnGlobal.nEBwz)
        Assert.True(mMbnGlobal.flOBW)
        ' The cfg is deleted after the start, so any file found below can only have been written
        ' when the program ended.
        File.Delete(CfgDatei())
        Assert.Null(Ui.Klick(start.cmdEnd))
        Dim z = File.ReadAllLines(CfgDatei())
        Assert.Contains("Sicherung = " & sSav, z)
        Assert.Contains("DruckerVE = PDF", z)
        Assert.Contains("JKwz = 14", z)
        Assert.Contains("EBwz = 21", z)
        Assert.Contains("INet = OBW", z)
    End Sub

    <Fact>
    Public Sub Alte_Datenbank_bekommt_die_neuen_Felder_und_die_Erstabrechnung()
        ' Drops four columns, as in an older database; the start adds each back with its own
        ' message, then adapts the database and reports success.
        NeueUmgebung("ALTER TABLE tLeser DROP COLUMN EMED; ALTER TABLE tLeser DROP COLUMN EMNR;" &
                     "ALTER TABLE tBuch DROP COLUMN E3W; ALTER TABLE tBuch DROP COLUMN ARSALDO;" &
                     "INSERT INTO tLeser (LNR, FNAME, ORT, LGR) VALUES (1, 'Huber', 'Musterort', 'A');" &
                     "INSERT INTO tBuch (BUCHNR, SYS, TITEL, LNR, VERLDAT) VALUES (5, 'ALLG', 'Buch', 1, '2026-12-01 00:00:00');")
        Dim start As fMbnStart = Nothing
        Dim d = Ui.Meldung(Starten(start), "Die Felder für E-Books wurden implementiert")
        d = Ui.Meldung(d, "Feld E3W wurde implementiert")
        d = Ui.Meldung(d, "Feld ARSALDO wurde implementiert")
        d = Ui.Meldung(d, "Die Datenbank wird angepasst.")
        Assert.Null(Ui.Meldung(d, "Die Datenbank wurde erfolgreich angepasst."))
        ' The restored reader columns exist but hold no values.
        Assert.Equal(0L, Sql("SELECT Count(EMED) + Count(EMNR) FROM tLeser;"))
        ' The WHERE clause is true for every row; the query fails if E3W is missing, and a count
        ' of 1 shows that ARSALDO was filled for the single medium.
        Assert.Equal(1L, Sql("SELECT Count(ARSALDO) FROM tBuch WHERE E3W IS NOT NULL OR E3W IS NULL;"))
        ' The first settlement at the start also dates the lent medium in ARDAT.
        Assert.NotNull(Sql("SELECT ARDAT FROM tBuch;"))
    End Sub
End Class
