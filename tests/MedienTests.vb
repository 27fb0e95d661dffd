''' <summary>
''' Tab Medien and the media forms: search, add, edit, reserve, renumber, store out,
''' delete, mark, supplementary libraries, export, import, systematics, groups, inventory,
''' stored-out media and authors.
''' </summary>
Public Class MedienTests
    ' Two readers; media 1 and 5 on the shelf, 2 lent to reader 1; 3 is a CD of its own systematic.
    Private Const Medien As String =
        "INSERT INTO tLeser (LNR, FNAME, VNAME, ORT, LGR) VALUES (1, 'Huber', 'Anna', 'Musterort', 'A'), (2, 'Maier', 'Karl', 'Musterort', 'A');" &
        "INSERT INTO tMedArt VALUES ('CD'); INSERT INTO tOgr VALUES ('KJ', 'Kinder', 2);" &
        "INSERT INTO tSys (SYS, SYSBEM, OGR, MART, MAHN1, MAHN2, BEZB1N, BEZB2N, BEZB1A, BEZB2A) VALUES ('KM', 'Kindermusik', 'KJ', 'CD', 2, 4, 0.5, 0.5, 0.5, 0.5);" &
        "INSERT INTO tBuch (BUCHNR, SYS, TITEL, AUTOR, PLATZ) VALUES (1, 'ALLG', 'Der Hobbit', 'Tolkien', 'R1'), (2, 'ALLG', 'Momo', 'Ende', 'R2')," &
        " (3, 'KM', 'Kinderlieder', 'Zuckowski', 'C1'), (5, 'ALLG', 'Die unendliche Geschichte', 'Ende', 'R2');" &
        "UPDATE tBuch SET LNR=1, VERLDAT='2026-12-01 00:00:00' WHERE BUCHNR=2;"

    ''' <summary>Logs in and opens the tab Medien.</summary>
    Private Function MedienTab(Optional bLeiter As Boolean = True) As fMikroBibN
        Return Tab(2, bLeiter)
    End Function

    ''' <summary>
    ''' Reads the count label of the Medien tab, through Ui.Auf like every other control access in
    ''' these tests, so tests can compare it after each search or deletion.
    ''' </summary>
    Private Function Anzahl(f As fMikroBibN) As String
        Return Ui.Auf(Function() f.lblAnzM.Text)
    End Function

    ''' <summary>Searches with one field filled; gives the count shown.</summary>
    Private Function Suche(f As fMikroBibN, feld As TextBox, sWert As String) As String
        ' Every search field is emptied first, so a value left from an earlier call cannot narrow
        ' the next search; only the one field passed in carries a filter.
        Ui.Auf(Sub()
                   For Each t In {f.txtVonNrM, f.txtBisNrM, f.txtTitelM, f.txtAutorM, f.txtSysM, f.txtPlatzM, f.txtWabuM, f.txtArt, f.txtLNrM}
                       t.Text = ""
                   Next
                   feld.Text = sWert
               End Sub)
        ' Enter in the filled field starts the search, and the null result asserts that no message
        ' box follows it. The count is read only afterwards.
        Assert.Null(Ui.Taste(feld, Keys.Enter))
        Return Anzahl(f)
    End Function

    ''' <summary>Highlights the grid row of a medium number.</summary>
    Private Sub Zeile(f As fMikroBibN, nNr As Integer)
        Ui.Auf(Sub()
                   ' First throws if no grid row has that number in column BNr, so a test fails at
                   ' once when the medium it wants to act on is not listed.
                   Dim r = f.grdMed.Rows.Cast(Of DataGridViewRow).First(Function(z) CInt(z.Cells("BNr").Value) = nNr)
                   ' Setting the current cell also moves the current row, and the tab's buttons
                   ' (show, reserve, renumber, delete) act on that row.
                   f.grdMed.CurrentCell = r.Cells(0)
               End Sub)
    End Sub

    <Fact>
    Public Sub Medien_suchen_nach_Feldern_Leser_und_Markierung()
        ' Medium 5 gets the supplementary library EB7 and medium 3 the mark, so each search field
        ' below has exactly one known target.
        NeueUmgebung(Medien & "UPDATE tBuch SET WABU='EB7' WHERE BUCHNR=5; UPDATE tBuch SET BMARK=1 WHERE BUCHNR=3;")
        Dim f = MedienTab(False)
        ' The four media 1, 2, 3 and 5 are all listed before any filter is set.
        Assert.Equal("4", Anzahl(f))
        ' Lower-case "ende" finds Momo and Die unendliche Geschichte, so the author match ignores
        ' case.
        Assert.Equal("2", Suche(f, f.txtAutorM, "ende"))
        Assert.Equal("1", Suche(f, f.txtTitelM, "hobbit"))
        ' Only medium 3 has the systematic KM.
        Assert.Equal("1", Suche(f, f.txtSysM, "km"))
        ' Media 2 and 5 both stand at R2.
        Assert.Equal("2", Suche(f, f.txtPlatzM, "R2"))
        Assert.Equal("1", Suche(f, f.txtWabuM, "EB7"))
        ' CD is not stored on the medium; it comes from the systematic KM, so the type search goes
        ' through the systematic.
        Assert.Equal("1", Suche(f, f.txtArt, "CD"))
        ' The bracket gives no match rather than an error, so it is not taken as a pattern class.
        Assert.Equal("0", Suche(f, f.txtArt, "C[D"))
        ' The counts follow the loan state: "e" finds the one lent medium 2, and "n" finds the
        ' three not lent (1, 3 and 5). A reader name search could not give 3 here, since only
        ' medium 2 is on loan.
        Assert.Equal("1", Suche(f, f.txtLNrM, "e"))
        Assert.Equal("3", Suche(f, f.txtLNrM, "n"))
        ' A reader number finds the media lent to that reader, here only medium 2.
        Assert.Equal("1", Suche(f, f.txtLNrM, "1"))
        ' The reader filter is cleared by hand because Suche is not used here. Only the range from
        ' 2 to 5 is left.
        Ui.Auf(Sub()
                   f.txtLNrM.Text = ""
                   f.txtVonNrM.Text = "2"
                   f.txtBisNrM.Text = "5"
               End Sub)
        ' Enter in the "bis" field starts the range search. Numbers 2 to 5 give 2, 3 and 5,
        ' because there is no medium 4.
        Assert.Null(Ui.Taste(f.txtBisNrM, Keys.Enter))
        Assert.Equal("3", Anzahl(f))
        ' The "all" button drops every filter, so the count goes back to 4.
        Assert.Null(Ui.Klick(f.cmdAlleM))
        Assert.Equal("4", Anzahl(f))
        ' The mark filter lists only medium 3, which was marked during setup.
        Assert.Null(Ui.Klick(f.cmdMarkM))
        Assert.Equal("1", Anzahl(f))
    End Sub

    <Fact>
    Public Sub Mediensuche_weist_ungueltige_Nummern_ab()
        NeueUmgebung(Medien)
        Dim f = MedienTab(False)
        Ui.Auf(Sub() f.txtBisNrM.Text = "5")
        ' An upper bound without a lower one is refused before any query runs.
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdSuchM), "Das Feld 'von Nr.' ist leer"))
        Ui.Auf(Sub() f.txtVonNrM.Text = "x")
        ' A non-numeric lower bound is refused. The message text is checked exactly as the form
        ' shows it.
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdSuchM), "Das Feld 'von Nr.' enthält eine ungültigen Wert!"))
        Ui.Auf(Sub() f.txtVonNrM.Text = "1")
        Ui.Auf(Sub() f.txtBisNrM.Text = "y")
        ' With a valid lower bound, the upper bound is checked the same way.
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdSuchM), "Das Feld 'bis Nr.' enthält eine ungültigen Wert!"))
    End Sub

    <Fact>
    Public Sub Detailsuche_nach_Autor_Titel_ISBN_und_Sonstigem()
        ' ISBN and keyword are set on medium 2 only, so the ISBN search and the keyword search
        ' each have one target.
        NeueUmgebung(Medien & "UPDATE tBuch SET ISBN='9783522202602', SCHLW='Zeitdiebe' WHERE BUCHNR=2;")
        Dim f = MedienTab(False)
        Dim s = Assert.IsType(Of fMbnMedienSuch)(Ui.Klick(f.cmdSuchDetailM))
        ' The helper clears the detail form with cmdLeer, fills one field, searches and returns
        ' the count label. Clearing first keeps earlier criteria out of each search.
        Dim treffer = Function(feld As TextBox, sWert As String) As String
                          Ui.Auf(Sub()
                                     s.cmdLeer.PerformClick()
                                     feld.Text = sWert
                                 End Sub)
                          Assert.Null(Ui.Klick(s.cmdSuch))
                          Return Ui.Auf(Function() s.lblGefunden.Text)
                      End Function
        Assert.Equal("2", treffer(s.txtAutor, "Ende"))
        ' Besides the count, the result list must name Momo, one of the two Ende titles.
        Assert.Contains(Ui.Auf(Function() s.lstErgebnis.Items.Cast(Of String).ToList()), Function(z) z.Contains("Momo"))
        Assert.Equal("1", treffer(s.txtTitel, "hobbit"))
        Assert.Equal("1", treffer(s.txtIsbn, "9783522202602"))
        ' With the keyword box ticked, the "other" field searches the keyword column. The part
        ' "zeitdieb" in lower case finds "Zeitdiebe".
        Ui.Auf(Sub() s.chkSchlw.Checked = True)
        Assert.Equal("1", treffer(s.txtSonst, "zeitdieb"))
        Ui.Auf(Sub() s.cmdLeer.PerformClick())
        ' With every field empty the search is refused with its own message.
        Assert.Null(Ui.Meldung(Ui.Klick(s.cmdSuch), "Es wurde keine Auswahl getroffen!"))
        Ui.Auf(Sub()
                   s.chkAutor.Checked = False
                   s.txtAutor.Text = "Ende"
               End Sub)
        ' A filled author field whose box is unticked counts as nothing selected. It gets a
        ' different message from the all-empty case.
        Assert.Null(Ui.Meldung(Ui.Klick(s.cmdSuch), "Es wurde keine Auswahl angehakt"))
        Assert.Null(Ui.Klick(s.cmdRet))
    End Sub

    ''' <summary>Picks the type and the first systematic of a new medium and fills the title.</summary>
    Private Sub Ausfuellen(m As fMbnMedium, sTitel As String)
        Ui.Auf(Sub()
                   ' IndexOf gives -1 when "Buch" is absent, and SelectedIndex -1 clears the
                   ' selection. A missing type would therefore surface later as a validation
                   ' message, not as an exception here.
                   m.lstMedArt.SelectedIndex = m.lstMedArt.Items.IndexOf("Buch")
                   ' The type is chosen before the systematic. The tests then expect index 0 to be
                   ' ALLG, not the CD systematic KM.
                   m.lstSys.SelectedIndex = 0
                   m.txtTitel.Text = sTitel
               End Sub)
    End Sub

    <Fact>
    Public Sub Neues_Medium_mit_Nummernhilfen_Wiederholung_und_Duplikatfrage()
        ' The author "Ende, Michael" is put into tAutor, so the form's author list can hold it
        ' when the test types it.
        NeueUmgebung(Medien & "INSERT INTO tAutor VALUES ('Ende, Michael');")
        Dim f = MedienTab()
        Dim m = Assert.IsType(Of fMbnMedium)(Ui.Klick(f.cmdNeuM))
        ' "Last" proposes one past the highest number in use: 5 + 1 gives 6.
        Assert.Null(Ui.Klick(m.cmdLast))
        Assert.Equal("6", Ui.Auf(Function() m.txtBNr.Text))
        Ausfuellen(m, "Jim Knopf")
        Assert.Equal("ALLG: Allgemein", Ui.Auf(Function() m.lstSys.Text))
        Ui.Auf(Sub()
                   m.lstAutor.Text = "Ende, Michael"
                   m.txtReihe.Text = "Lummerland"
                   m.lstVerlag.Text = "Thienemann; Stuttgart"
                   m.txtEJahr.Text = "1960"
                   m.txtIsbn.Text = "978-3-522-17684-1"
               End Sub)
        ' cmdVA builds the full author name from the list entry, turning "Ende, Michael" into
        ' "Michael Ende".
        Assert.Null(Ui.Klick(m.cmdVA))
        Assert.Equal("Michael Ende", Ui.Auf(Function() m.txtVerf.Text))
        Assert.Null(Ui.Klick(m.cmdSav))
        ' Saving splits "Thienemann; Stuttgart" at the semicolon into publisher and place. It also
        ' removes the hyphens from 978-3-522-17684-1, which gives 9783522176841.
        Assert.Equal("ALLG|Jim Knopf|Ende, Michael|Michael Ende|Thienemann|Stuttgart|1960|9783522176841",
                     Sql("SELECT SYS||'|'||TITEL||'|'||AUTOR||'|'||VERF||'|'||VERLAG||'|'||VERLORT||'|'||EJAHR||'|'||ISBN FROM tBuch WHERE BUCHNR=6;"))
        ' The form stays open for the next one; "next free" from 1 finds 3 taken, so 4.
        Ui.Auf(Sub() m.txtBNr.Text = "1")
        ' "Next free" counts upward from the typed number and skips numbers already in use.
        Assert.Null(Ui.Klick(m.cmdNext))
        Assert.Equal("4", Ui.Auf(Function() m.txtBNr.Text))
        Ausfuellen(m, "Momo")
        ' The three repeat buttons bring back the author, series and publisher of the medium saved
        ' before, as the next assertion checks.
        Ui.Auf(Sub() m.cmdAW1.PerformClick())
        Ui.Auf(Sub() m.cmdWRhe.PerformClick())
        Ui.Auf(Sub() m.cmdVLW.PerformClick())
        Assert.Equal("Ende, Michael|Lummerland|Thienemann; Stuttgart", Ui.Auf(Function() m.lstAutor.Text & "|" & m.txtReihe.Text & "|" & m.lstVerlag.Text))
        ' "Momo" already exists as medium 2, so saving asks about the duplicate title. Answering
        ' No must leave number 4 unused.
        Assert.Null(Ui.Meldung(Ui.Klick(m.cmdSav), "Es gibt bereits ein Medium mit gleichem Titel!", DialogResult.No))
        Assert.Equal(0L, Sql("SELECT Count(*) FROM tBuch WHERE BUCHNR=4;"))
        ' The same save, answered Yes, stores the duplicate title under number 4.
        Assert.Null(Ui.Meldung(Ui.Klick(m.cmdSav), "Es gibt bereits ein Medium mit gleichem Titel!", DialogResult.Yes))
        Assert.Equal("Momo", Sql("SELECT TITEL FROM tBuch WHERE BUCHNR=4;"))
        Assert.Null(Ui.Klick(m.cmdRetM))
        ' After closing the form the grid is reloaded. It shows 1 to 6, since 4 and 6 were added.
        Assert.Equal(6, Ui.Auf(Function() f.grdMed.RowCount))
        ' Without media yet the next number after the last is 1.
        NeueUmgebung()
        ' The empty environment has no media, so "last" starts numbering at 1.
        m = Assert.IsType(Of fMbnMedium)(Ui.Klick(MedienTab().cmdNeuM))
        Assert.Null(Ui.Klick(m.cmdLast))
        Assert.Equal("1", Ui.Auf(Function() m.txtBNr.Text))
    End Sub

    <Fact>
    Public Sub Neues_Medium_Eingaben_werden_geprueft()
        NeueUmgebung(Medien)
        Dim f = MedienTab()
        Dim m = Assert.IsType(Of fMbnMedium)(Ui.Klick(f.cmdNeuM))
        Ui.Auf(Sub() m.txtBNr.Text = "2")
        ' Enter in the number field checks it at once; 2 is taken, so a message appears.
        Assert.Null(Ui.Meldung(Ui.Taste(m.txtBNr, Keys.Enter), "Die Mediennummer wird schon verwendet!"))
        Ui.Auf(Sub() m.txtBNr.Text = "7")
        ' 7 is free, so Enter brings no message.
        Assert.Null(Ui.Taste(m.txtBNr, Keys.Enter))
        Ui.Auf(Sub()
                   ' Index 0 picks a media type, but no systematic is chosen, which the systematic
                   ' message below expects.
                   m.lstMedArt.SelectedIndex = 0
                   m.txtZudat.Text = "32.13.2026"
                   m.txtEJahr.Text = "neu"
                   m.txtIsbn.Text = "123"
               End Sub)
        ' Saving collects every input error into a single dialog rather than stopping at the first
        ' one.
        Dim d = Ui.Klick(m.cmdSav)
        Dim sText = Ui.Text(d)
        ' The five messages cover the missing systematic, the missing title, the day 32 and month
        ' 13 in the date, the year "neu" and the three-digit ISBN.
        For Each s In {"Die Systematikbezeichnung fehlt!", "Der Titel muss angegeben werden!", "Das Ankaufsdatum muss ein gültiges Datum sein!",
                       "Das Erscheinungsjahr muss eine Zahl sein!", "Die ISBN / EAN Nummer ist zu kurz oder zu lang!"}
            Assert.Contains(s, sText)
        Next
        ' After the error dialog is dismissed, nothing is stored under number 7.
        Assert.Null(Ui.Antworte(d))
        Assert.Equal(0L, Sql("SELECT Count(*) FROM tBuch WHERE BUCHNR=7;"))
        ' Leaving the form with unsaved input asks first; Yes closes it anyway.
        Assert.Null(Ui.Meldung(Ui.Klick(m.cmdRetM), "Möchten Sie die Eingabemaske dennoch verlassen", DialogResult.Yes))
    End Sub

    <Fact>
    Public Sub Medium_bearbeiten_und_speichern_auch_als_Mitarbeiter()
        NeueUmgebung(Medien & "UPDATE tBuch SET ZUDAT='2020-03-01 00:00:00'; UPDATE tBuch SET VERLAG='Thienemann', VERLORT='Stuttgart' WHERE BUCHNR=2;" &
                     "INSERT INTO tMedArt VALUES ('DVD''s'); INSERT INTO tSys (SYS, SYSBEM, OGR, MART, MAHN1, MAHN2, BEZB1N, BEZB2N, BEZB1A, BEZB2A) VALUES ('FI', 'Filme', 'KJ', 'DVD''s', 2, 4, 0.5, 0.5, 0.5, 0.5);")
        ' Logged in with False, editing a medium must still work.
        Dim f = MedienTab(False)
        Zeile(f, 2)
        Dim m = Assert.IsType(Of fMbnMedium)(Ui.Klick(f.cmdZeigM))
        ' The form shows the reader number of the loan, joins publisher and place with "; ", and
        ' writes the date without leading zeros: 2020-03-01 becomes 1.3.2020.
        Assert.Equal("Momo|ALLG: Allgemein|1|Thienemann; Stuttgart|1.3.2020",
                     Ui.Auf(Function() m.txtTitel.Text & "|" & m.lstSys.Text & "|" & m.lblLeser.Text & "|" & m.lstVerlag.Text & "|" & m.txtZudat.Text))
        Ui.Auf(Sub()
                   m.txtTitel.Select()
                   m.txtTitel.Text = "Momo oder die Zeitdiebe"
                   m.lstSys.SelectedIndex = m.lstSys.Items.IndexOf("ALLG: Allgemein")
               End Sub)
        ' Saving an existing medium closes the form, unlike saving a new one, which keeps the form
        ' open.
        Assert.Null(Ui.Klick(m.cmdSav))
        Assert.False(Ui.Auf(Function() m.Visible))
        ' The loan and the acquisition date survive the edit, and the joined publisher text is
        ' split back into its two columns.
        Assert.Equal("Momo oder die Zeitdiebe|ALLG|1|2020-03-01 00:00:00|Thienemann|Stuttgart", Sql("SELECT TITEL||'|'||SYS||'|'||LNR||'|'||ZUDAT||'|'||VERLAG||'|'||VERLORT FROM tBuch WHERE BUCHNR=2;"))
        ' A double-click on a row opens the same form.
        Zeile(f, 1)
        ' OnDoubleClick is protected, so reflection raises it on the grid. The form it opens is
        ' returned for the next checks.
        m = Assert.IsType(Of fMbnMedium)(Ui.Tu(Sub() GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.grdMed, {EventArgs.Empty})))
        Assert.Equal("Der Hobbit", Ui.Auf(Function() m.txtTitel.Text))
        ' A medium without publisher and place keeps both empty; another media type, even one with an apostrophe, keeps the acquisition date.
        Ui.Auf(Sub()
                   ' Switching to the DVD's type and its systematic FI tests a type name with an
                   ' apostrophe in the save path.
                   m.txtTitel.Select()
                   m.txtTitel.Text = "Der kleine Hobbit"
                   m.lstMedArt.SelectedIndex = m.lstMedArt.Items.IndexOf("DVD's")
                   m.lstSys.SelectedIndex = m.lstSys.Items.IndexOf("FI: Filme")
               End Sub)
        Assert.Null(Ui.Klick(m.cmdSav))
        ' ifnull makes the check pass whether the empty publisher and place are stored as NULL or
        ' as empty text.
        Assert.Equal("Der kleine Hobbit||", Sql("SELECT TITEL||'|'||ifnull(VERLAG,'')||'|'||ifnull(VERLORT,'') FROM tBuch WHERE BUCHNR=1;"))
        Assert.Equal("FI|2020-03-01 00:00:00", Sql("SELECT SYS||'|'||ZUDAT FROM tBuch WHERE BUCHNR=1;"))
    End Sub

    <Fact>
    Public Sub Ausgewaehltes_Medium_fuer_einen_Leser_reservieren()
        NeueUmgebung(Medien)
        Dim f = MedienTab(False)
        Zeile(f, 2)
        ' Reserving the lent medium 2 first asks for the reader number in an input dialog.
        Dim d = Ui.Klick(f.cmdResM)
        Assert.Contains("für den Benutzer mit der nachfolgenden Nummer reservieren", Ui.Text(d))
        ' OK with "2" reserves it for reader 2, who is not the borrower.
        Assert.Null(Ui.Antworte(d, DialogResult.OK, "2"))
        Assert.Equal(1L, Sql("SELECT Count(*) FROM tRes WHERE BUCHNR=2 AND LNR=2;"))
        Zeile(f, 1)
        ' Moving to another row and back reloads the reservation label for medium 2.
        Zeile(f, 2)
        Assert.Equal("2", Ui.Auf(Function() f.lblResM.Text))
        ' A second reservation is refused, and the message names the reader already holding it,
        ' with name and number.
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdResM), "ist bereits für den Leser Nr:Maier Karl [2]  reserviert!"))
    End Sub

    <Fact>
    Public Sub Reservierung_wird_geprueft()
        NeueUmgebung(Medien)
        Dim f = MedienTab(False)
        Zeile(f, 1)
        ' Medium 1 is on the shelf, so there is nothing to reserve.
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdResM), "ist nicht entliehen!"))
        Zeile(f, 2)
        ' Each invalid answer is refused after the input dialog. In turn these are a non-number,
        ' reader 77 who does not exist, and reader 1, who holds the medium himself.
        Assert.Null(Ui.Meldung(Ui.Antworte(Ui.Klick(f.cmdResM), DialogResult.OK, "abc"), "keine gültige Benutzernummer"))
        Assert.Null(Ui.Meldung(Ui.Antworte(Ui.Klick(f.cmdResM), DialogResult.OK, "77"), "NICHT Mitglied in dieser Bibliothek"))
        Assert.Null(Ui.Meldung(Ui.Antworte(Ui.Klick(f.cmdResM), DialogResult.OK, "1"), "hat das Medium zur Zeit selbst entlehnt!"))
        ' None of the refused attempts may leave a row in tRes.
        Assert.Equal(0L, Sql("SELECT Count(*) FROM tRes;"))
    End Sub

    <Fact>
    Public Sub Mediennummer_tauschen_auch_in_der_Statistik()
        ' A statistics row for medium 1 lets the test check that renumbering also reaches tStat.
        NeueUmgebung(Medien & "INSERT INTO tStat (BUCHNR, LNR, SYS) VALUES (1, 2, 'ALLG');")
        Dim f = MedienTab()
        Zeile(f, 1)
        ' The renumbering asks for confirmation first and then for the new number.
        Dim d = Ui.Meldung(Ui.Klick(f.cmdMedNrNeuM), "Sind Sie sicher, dass Sie die Mediennummer 1 durch eine andere ersetzen wollen?", DialogResult.Yes)
        Assert.Null(Ui.Antworte(d, DialogResult.OK, "9"))
        Assert.Equal("Der Hobbit", Sql("SELECT TITEL FROM tBuch WHERE BUCHNR=9;"))
        ' The single tStat row now carries 9, so the statistics follow the new number.
        Assert.Equal(9L, Sql("SELECT BUCHNR FROM tStat;"))
        Assert.Equal(0L, Sql("SELECT Count(*) FROM tBuch WHERE BUCHNR=1;"))
        ' The grid still lists four media: the same medium, now under number 9.
        Assert.Equal(4, Ui.Auf(Function() f.grdMed.RowCount))
    End Sub

    <Fact>
    Public Sub Mediennummer_tauschen_wird_abgelehnt()
        ' Medium 3 gets a supplementary library, 5 a reservation, and 8 and 1 rows in tBuchWeg.
        ' Each gives one way for renumbering to be refused.
        NeueUmgebung(Medien & "UPDATE tBuch SET WABU='EB7' WHERE BUCHNR=3; INSERT INTO tRes (BUCHNR, LNR) VALUES (5, 2);" &
                     "INSERT INTO tBuchWeg (BUCHNR, SYS, TITEL) VALUES (8, 'ALLG', 'Alt'); INSERT INTO tBuchWeg (BUCHNR, SYS, TITEL) VALUES (1, 'ALLG', 'Alt');")
        Dim f = MedienTab()
        Zeile(f, 2)
        ' Each medium in turn is refused for its reason: 2 on loan, 3 in a supplementary library,
        ' 5 reserved, and 1 stored out. Medium 1 is refused even though it is also still in tBuch.
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdMedNrNeuM), "ist zur Zeit entlehnt!"))
        Zeile(f, 3)
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdMedNrNeuM), "gehört einer Ergänzungsbücherei!"))
        Zeile(f, 5)
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdMedNrNeuM), "ist reserviert!"))
        Zeile(f, 1)
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdMedNrNeuM), "ist ausgelagert!"))
        ' With the stored-out row of 1 removed, medium 1 can be renumbered, so the checks on the
        ' new number can be reached.
        Sql("DELETE FROM tBuchWeg WHERE BUCHNR=1;")
        ' The lambda clicks, answers Yes to the question and types the new number. It returns
        ' whatever dialog comes next.
        Dim neu = Function(sNr As String) Ui.Antworte(Ui.Meldung(Ui.Klick(f.cmdMedNrNeuM), "Sind Sie sicher", DialogResult.Yes), DialogResult.OK, sNr)
        Assert.Null(Ui.Meldung(neu("x"), "Die eingegebene Mediennummer ist keine Zahl!"))
        ' The new number is refused when it is already used in tBuch (5) or in tBuchWeg (8).
        Assert.Null(Ui.Meldung(neu("5"), "Das Medium mit der Nummer 5 ist schon vorhanden!"))
        Assert.Null(Ui.Meldung(neu("8"), "Das Medium mit der Nummer 8 ist ausgelagert!"))
        ' Answering No at the question stops at once, and medium 1 keeps its number.
        Assert.Null(Ui.Antworte(Ui.Klick(f.cmdMedNrNeuM), DialogResult.No))
        Assert.Equal(1L, Sql("SELECT Count(*) FROM tBuch WHERE BUCHNR=1;"))
    End Sub

    ''' <summary>Ticks the mark box of a medium in the grid, as a click in the column "M" does.</summary>
    Private Sub Ankreuzen(f As fMikroBibN, nNr As Integer)
        ' The row is selected first, so CurrentRow points at the medium to tick.
        Zeile(f, nNr)
        Ui.Auf(Sub()
                   ' Column BM is the mark column, the "M" of the summary.
                   f.grdMed.CurrentCell = f.grdMed.CurrentRow.Cells("BM")
                   For Each s In {"OnKeyDown", "OnKeyUp"}
                       ' A check box cell toggles on the space key, which the grid handles across
                       ' key down and key up. Both methods are protected, so reflection calls
                       ' them. Ticking a marked row this way unticks it.
                       GetType(DataGridView).GetMethod(s, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f.grdMed, {New KeyEventArgs(Keys.Space)})
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub Markierte_Medien_auslagern_entlehnte_bleiben()
        ' Date and remark on medium 1 let the test check that both are copied into tBuchWeg.
        NeueUmgebung(Medien & "UPDATE tBuch SET ZUDAT='2020-03-01 00:00:00', BBEM='Rücken geklebt' WHERE BUCHNR=1;")
        Dim f = MedienTab(False)
        Ankreuzen(f, 1)
        Ankreuzen(f, 2)
        ' With marks set, storing out asks for a place in an input dialog.
        Dim d = Ui.Klick(f.cmdAusM)
        Assert.Contains("Auslagerungsort:", Ui.Text(d))
        ' The count announced covers all marked media, including the lent one that will be
        ' refused.
        d = Ui.Meldung(Ui.Antworte(d, DialogResult.OK, "Keller"), "Es werden 2 Medien ausgelagert.")
        d = Ui.Meldung(d, "Das Medium 2 ist zur Zeit entliehen!")
        ' The summary counts the media stored out and those that could not be stored out: 1 and 1.
        Assert.Null(Ui.Meldung(d, "Es wurden 1 Medien ausgelagert." & vbCrLf & "1 Medien konnten nicht ausgelagert werden."))
        ' The stored-out row keeps title, date and remark, takes the entered place, and gets today
        ' at midnight as the date of storing out.
        Assert.Equal("Der Hobbit|Keller|2020-03-01 00:00:00|Rücken geklebt|" & Today.ToString("yyyy-MM-dd") & " 00:00:00",
                     Sql("SELECT TITEL||'|'||PLATZEXT||'|'||ZUDAT||'|'||BBEM||'|'||AUSDAT FROM tBuchWeg WHERE BUCHNR=1;"))
        ' The stored-out medium is moved, not copied: it leaves tBuch.
        Assert.Equal(0L, Sql("SELECT Count(*) FROM tBuch WHERE BUCHNR=1;"))
        ' The list is reloaded after storing out, so the count falls from 4 to 3.
        Assert.Equal("3", Anzahl(f))
    End Sub

    <Fact>
    Public Sub Auslagern_ohne_Markierung_oder_Ort_bricht_ab()
        NeueUmgebung(Medien)
        Dim f = MedienTab(False)
        ' Without any marks, no place is asked for.
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdAusM), "Es gibt keine markierten Medien!"))
        Ankreuzen(f, 1)
        ' Cancelling the place dialog ends with a message, and tBuchWeg stays empty.
        Assert.Null(Ui.Meldung(Ui.Antworte(Ui.Klick(f.cmdAusM), DialogResult.Cancel), "Es wird nichts ausgelagert."))
        Assert.Equal(0L, Sql("SELECT Count(*) FROM tBuchWeg;"))
    End Sub

    <Fact>
    Public Sub Hervorgehobenes_Medium_loeschen_mit_Sperren()
        ' Medium 3 gets a supplementary library and 5 a reservation, to trigger the delete
        ' barriers.
        NeueUmgebung(Medien & "UPDATE tBuch SET WABU='EB7' WHERE BUCHNR=3; INSERT INTO tRes (BUCHNR, LNR) VALUES (5, 2);")
        Dim f = MedienTab()
        Zeile(f, 2)
        ' A lent medium cannot be deleted at all.
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdKillM), "ist noch entlehnt"))
        Zeile(f, 5)
        ' A reserved medium cannot be deleted either.
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdKillM), "ist noch reserviert."))
        Zeile(f, 3)
        ' For a medium of a supplementary library the delete only asks. No keeps all four media.
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdKillM), "Ergänzungsbibliothek mit der Kennung: EB7", DialogResult.No))
        Assert.Equal(4L, Sql("SELECT Count(*) FROM tBuch;"))
        ' The same question answered Yes deletes medium 3.
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdKillM), "Soll es trotzdem gelöscht werden?", DialogResult.Yes))
        Zeile(f, 1)
        ' Medium 1 has no barrier, so it is deleted without a question.
        Assert.Null(Ui.Klick(f.cmdKillM))
        Assert.Equal("2,5", Sql("SELECT group_concat(BUCHNR) FROM tBuch;"))
        ' After the two deletions the grid is reloaded: 2 and 5 are left.
        Assert.Equal("2", Anzahl(f))
    End Sub

    <Fact>
    Public Sub Angezeigte_markieren_demarkieren_und_markierte_loeschen()
        NeueUmgebung(Medien)
        Dim f = MedienTab()
        Assert.Equal("2", Suche(f, f.txtAutorM, "Ende"))
        ' "Mark displayed" marks only the rows the current search lists, here 2 and 5.
        Assert.Null(Ui.Klick(f.cmdAlleMarkM))
        Assert.Equal("2,5", Sql("SELECT group_concat(BUCHNR) FROM tBuch WHERE BMARK;"))
        ' Unmarking clears the mark on every medium.
        Assert.Null(Ui.Klick(f.cmdDemarkM))
        Assert.Equal(0L, Sql("SELECT Count(*) FROM tBuch WHERE BMARK;"))
        Assert.Null(Ui.Klick(f.cmdAlleM))
        Ankreuzen(f, 1)
        Ankreuzen(f, 3)
        ' Deleting the marked asks once with the count of marked media. Yes deletes 1 and 3.
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdKillListM), "Sollen die 2 markierten", DialogResult.Yes))
        Assert.Equal("2,5", Sql("SELECT group_concat(BUCHNR) FROM tBuch;"))
        Assert.Equal("2", Anzahl(f))
        ' "_" in the search is the character itself, in the list and in the database's marks.
        NeueUmgebung(Medien & "INSERT INTO tBuch (BUCHNR, SYS, TITEL) VALUES (7, 'ALLG', 'Teil_1'), (8, 'ALLG', 'Teil 1');")
        f = MedienTab()
        ' "Teil_1" finds only medium 7. Were "_" a LIKE wildcard, "Teil 1" (medium 8) would match
        ' as well, and the count would be 2.
        Assert.Equal("1", Suche(f, f.txtTitelM, "Teil_1"))
        Assert.Null(Ui.Klick(f.cmdAlleMarkM))
        Assert.Equal("7", Sql("SELECT group_concat(BUCHNR) FROM tBuch WHERE BMARK;"))
    End Sub

    <Fact>
    Public Sub Markierte_loeschen_wird_abgebrochen()
        NeueUmgebung(Medien)
        Dim f = MedienTab()
        ' Without marks, deleting the marked stops with a message.
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdKillListM), "Es wurden keine Medien markiert"))
        Ankreuzen(f, 1)
        Ankreuzen(f, 2)
        ' Media 1 and 2 are marked, and 2 is lent. After Yes the whole deletion is refused, so
        ' medium 1 is not deleted either, as the count of 4 shows.
        Assert.Null(Ui.Meldung(Ui.Meldung(Ui.Klick(f.cmdKillListM), "Sollen die 2 markierten", DialogResult.Yes), "sind 1 noch entliehen"))
        Assert.Equal(4L, Sql("SELECT Count(*) FROM tBuch;"))
        Assert.Equal("1", Suche(f, f.txtLNrM, "1"))
        ' While a reader filter is active, "mark displayed" is refused.
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdAlleMarkM), "Sie können die Medien eines Lesers nicht markieren!"))
    End Sub

    <Fact>
    Public Sub Medien_einer_Ergaenzungsbibliothek_entfernen()
        ' EB1 holds media 1 and 2, and EB2 holds medium 5. Medium 2 is on loan.
        NeueUmgebung(Medien & "UPDATE tBuch SET WABU='EB1' WHERE BUCHNR IN (1, 2); UPDATE tBuch SET WABU='EB2' WHERE BUCHNR=5;")
        Dim f = MedienTab()
        Dim w = Assert.IsType(Of fMbnWabu)(Ui.Klick(f.cmdKillWabuM))
        ' The labels count all supplementary media, then the lent ones, then the returned ones: 3
        ' = 1 + 2, across both libraries.
        Assert.Equal("3|1|2", Ui.Auf(Function() w.lblSum.Text & "|" & w.lblEntl.Text & "|" & w.lblRet.Text))
        Ui.Auf(Sub() w.lstWabuArt.SelectedIndex = w.lstWabuArt.Items.IndexOf("EB1"))
        Ui.Auf(Sub() w.rbtEntl.Checked = True)
        ' Filtered to EB1 and lent, only medium 2 is listed. Its number is right-aligned to six
        ' characters.
        Assert.Equal({"     2: Momo"}, Ui.Auf(Function() w.lstWaBu.Items.Cast(Of String).ToArray()))
        Ui.Auf(Sub() w.rbtRet.Checked = True)
        ' Filtered to EB1 and returned, only medium 1 is listed.
        Assert.Equal({"     1: Der Hobbit"}, Ui.Auf(Function() w.lstWaBu.Items.Cast(Of String).ToArray()))
        ' The delete removes only the media listed, so lent 2 of EB1 and 5 of EB2 stay.
        Assert.Null(Ui.Klick(w.cmdKill))
        Assert.Equal("2,3,5", Sql("SELECT group_concat(BUCHNR) FROM tBuch;"))
        Assert.Null(Ui.Klick(w.cmdRet))
        ' After the list form closes, the main grid is reloaded with three rows.
        Assert.Equal(3, Ui.Auf(Function() f.grdMed.RowCount))
    End Sub

    <Fact>
    Public Sub Ohne_Ergaenzungsbibliothek_schliesst_sich_die_Liste()
        NeueUmgebung(Medien)
        Dim f = MedienTab()
        ' The list form is shown before its Load reports that there is nothing to list.
        Dim d = Ui.Klick(f.cmdKillWabuM)
        ' When the click returns the list form itself, the message follows only after its Load, so
        ' the test waits for that next dialog.
        If TypeOf d Is fMbnWabu Then d = Ui.Warten()
        Assert.Null(Ui.Meldung(d, "Es gibt keine Medien die einer"))
        ' The form's default instance must be hidden once the message has been answered.
        Assert.False(Ui.Auf(Function() MikroBibN_17.My.MyProject.Forms.fMbnWabu.Visible))
    End Sub

    ''' <summary>Exports from the open export form in the chosen format; gives the file's lines.</summary>
    Private Function Exportieren(x As fMbnExport, rbt As RadioButton, sDatei As String) As String()
        ' The format is picked by its radio button. The count label is cleared so that a new count
        ' can show that the export has finished.
        Ui.Auf(Sub()
                   rbt.Checked = True
                   x.lblAnz.Text = ""
               End Sub)
        ' Ui.Datei answers the save dialog with the given path. Nachher then asserts that no
        ' dialog follows and that the count label has been filled again.
        Assert.Null(Nachher(Ui.Datei(Ui.Klick(x.cmdExport), sDatei), Function() x.lblAnz.Text <> ""))
        ' The file is read back only after the export has finished, which Nachher asserted.
        Return File.ReadAllLines(sDatei)
    End Function

    ''' <summary>The next dialog after a file dialog, or Nothing once the action that opened it ended as
    ''' the condition says.</summary>
    Private Function Nachher(d As Form, fertig As Func(Of Boolean)) As Form
        ' Only when no dialog follows must the condition hold. If a dialog does come, it goes back
        ' unchecked, so the caller can assert its text.
        If d Is Nothing Then Assert.True(Ui.Auf(fertig))
        Return d
    End Function

    <Fact>
    Public Sub Medien_als_Text_und_MAB2_exportieren()
        ' ISBN and acquisition date on medium 2 fill known positions in both export formats.
        NeueUmgebung(Medien & "UPDATE tBuch SET ISBN='9783522202602', ZUDAT='2020-03-01 00:00:00' WHERE BUCHNR=2;")
        Dim f = MedienTab()
        ' The Ende search leaves media 2 and 5 in the grid, and the export takes that filter.
        Assert.Equal("2", Suche(f, f.txtAutorM, "Ende"))
        Dim x = Assert.IsType(Of fMbnExport)(Ui.Klick(f.cmdExportM))
        Dim z = Exportieren(x, x.rbtStrPkt, Path.Combine(sOrdner, "Medien.txt"))
        ' The second line of the file records the active filter as a SQL LIKE condition.
        Assert.Equal("*** Mit Filter: (AUTOR Like '%Ende%')", z(1))
        Assert.StartsWith("* Med.Nr.;Syst.;Platz;Autor1;", z(3))
        ' A record pads the number to eight characters and separates fields with semicolons. It
        ' writes dates as day.month.year, here 01.03.2020 and the loan date 01.12.2026.
        Assert.Equal("       2;ALLG;R2;Ende;;;;Momo;;;;;;;;;9783522202602;;;;;;01.03.2020;01.12.2026;?.?.?;0;0;;;;;", z(4))
        Assert.StartsWith("       5;", z(5))
        Assert.Equal("2", Ui.Auf(Function() x.lblAnz.Text))
        ' The library code entered on the form is written into each exported record, as the tab
        ' export below shows.
        Ui.Auf(Sub() x.txtWabu.Text = "EB9")
        z = Exportieren(x, x.rbtTab, Path.Combine(sOrdner, "EB9.txt"))
        Assert.Contains(vbTab & "EB9" & vbTab, z(4))
        z = Exportieren(x, x.rbtMAB, Path.Combine(sOrdner, "Medien.mab"))
        ' In MAB2 each record starts with "### " and the padded number. Author, title and ISBN
        ' follow under the field codes 100, 331 and 501a, and an empty line separates records.
        Assert.Equal({"### " & "2".PadLeft(8), "  100  Ende", "  331  Momo", "  501a 9783522202602", "", "### " & "5".PadLeft(8)}, z.Skip(3).Take(6).ToArray())
        Assert.Null(Ui.Klick(x.cmdRet))
    End Sub

    <Fact>
    Public Sub MAB2_Export_schreibt_jede_Nummer_zu_ihrem_Medium()
        ' Medium 4's systematic was deleted: it is not listed, but the export reads tBuch itself.
        NeueUmgebung(Medien & "INSERT INTO tBuch (BUCHNR, SYS, TITEL) VALUES (4, 'XX', 'Ohne Systematik');")
        ' No search is made, so all five media are exported.
        Dim f = MedienTab()
        Dim x = Assert.IsType(Of fMbnExport)(Ui.Klick(f.cmdExportM))
        Dim z = Exportieren(x, x.rbtMAB, Path.Combine(sOrdner, "Medien.mab"))
        ' Numbers and titles are taken in file order, so pairing them by position checks that each
        ' record carries its own title.
        Dim nummern = z.Where(Function(s) s.StartsWith("### ")).Select(Function(s) s.Substring(4).Trim())
        Dim titel = z.Where(Function(s) s.StartsWith("  331  ")).Select(Function(s) s.Substring(7))
        ' After sorting, medium 4 appears with its own title even though its systematic XX is not
        ' in tSys.
        Assert.Equal({"1 Der Hobbit", "2 Momo", "3 Kinderlieder", "4 Ohne Systematik", "5 Die unendliche Geschichte"},
                     nummern.Zip(titel, Function(n, t) n & " " & t).OrderBy(Function(s) s).ToArray())
        ' The file ends with the end marker line.
        Assert.Equal("*** Ende ----------------------------------------------", z.Last())
    End Sub

    <Fact>
    Public Sub Nur_markierte_Medien_exportieren_wenn_gewuenscht()
        NeueUmgebung(Medien & "UPDATE tBuch SET BMARK=1 WHERE BUCHNR IN (1, 3);")
        Dim f = MedienTab()
        ' With two marked media the export first asks whether to export only those. No opens no
        ' form.
        Assert.Null(Ui.Meldung(Ui.Klick(f.cmdExportM), "Es gibt 2 markierte Medien!", DialogResult.No))
        ' Answering Yes opens the export form limited to the marked media.
        Dim x = Assert.IsType(Of fMbnExport)(Ui.Meldung(Ui.Klick(f.cmdExportM), "Es gibt 2 markierte Medien!", DialogResult.Yes))
        Dim z = Exportieren(x, x.rbtTab, Path.Combine(sOrdner, "Markiert.txt"))
        ' The records start at the fifth line. Only 1 and 3 are there, and the end marker follows
        ' directly.
        Assert.Equal({"1", "3"}, z.Skip(4).Take(2).Select(Function(s) s.Split(ControlChars.Tab)(0).Trim()).ToArray())
        Assert.Equal("*** Ende ----------------------------------------------", z(6))
        Assert.Null(Ui.Klick(x.cmdRet))
    End Sub

    ''' <summary>A line of the text export: number, systematic, title and the other fields, each closed by the separator.</summary>
    Private Function ImportZeile(sNr As String, sSys As String, sTitel As String, Optional sTrenner As String = vbTab) As String
        ' The array has 32 slots, 0 to 31. Number, systematic, place, author, title and year are
        ' set, and all the others stay Nothing.
        Dim felder(31) As String
        felder(0) = sNr : felder(1) = sSys : felder(2) = "R9" : felder(3) = "Autor " & sNr : felder(7) = sTitel : felder(20) = "1999"
        ' Nothing becomes empty text, and the separator also closes the last field. A line of 32
        ' fields therefore has 32 separators.
        Return String.Join(sTrenner, felder.Select(Function(s) If(s, ""))) & sTrenner
    End Function

    Private Function Importieren(i As fMbnImport, sZeilen As String()) As Form
        ' The import file is written anew on each call. The count label is cleared so Nachher can
        ' see the import finish.
        Dim sDatei = Path.Combine(sOrdner, "Import.txt")
        File.WriteAllLines(sDatei, sZeilen)
        Ui.Auf(Sub() i.lblAnzOk.Text = "")
        ' The file dialog is answered with that path. Whatever dialog follows is returned so the
        ' caller can check its text.
        Return Nachher(Ui.Datei(Ui.Klick(i.cmdImport), sDatei), Function() i.lblAnzOk.Text <> "")
    End Function

    <Fact>
    Public Sub Medien_importieren_ueberspringen_versetzen_anhaengen()
        NeueUmgebung(Medien)
        Dim f = MedienTab()
        Dim i = Assert.IsType(Of fMbnImport)(Ui.Klick(f.cmdImportM))
        ' The asterisk line is not imported. Number 1 already exists, so only 20 is taken.
        Assert.Null(Importieren(i, {"*** Kopfzeile", ImportZeile("1", "ALLG", "Doppelt"), ImportZeile("20", "KM", "Neu")}))
        ' The list shows the skipped number with a leading asterisk, and the imported one padded
        ' and followed by its title.
        Assert.Equal({"*      1", "     20 Neu"}, Ui.Auf(Function() i.lstImport.Items.Cast(Of String).ToArray()))
        ' The two counts are the imported and the skipped lines: one each.
        Assert.Equal("1|1", Ui.Auf(Function() i.lblAnzOk.Text & "|" & i.lblAnzX.Text))
        ' The import sets today at midnight as acquisition date. The library code stays empty
        ' while the field on the form is empty.
        Assert.Equal("KM|R9|Autor 20|Neu|1999|" & Today.ToString("yyyy-MM-dd") & " 00:00:00|",
                     Sql("SELECT SYS||'|'||PLATZ||'|'||AUTOR||'|'||TITEL||'|'||EJAHR||'|'||ZUDAT||'|'||WABU FROM tBuch WHERE BUCHNR=20;"))
        Ui.Auf(Sub()
                   i.rbtVersatz.Checked = True
                   i.txtVersatz.Text = "100"
                   i.rbtStrPkt.Checked = True
                   i.txtWabu.Text = "EB3"
               End Sub)
        ' An offset of 100 moves number 1 to 101. The semicolon separator and the code EB3 come
        ' from the form.
        Assert.Null(Importieren(i, {ImportZeile("1", "ALLG", "Versetzt", ";")}))
        Assert.Equal("Versetzt|EB3", Sql("SELECT TITEL||'|'||WABU FROM tBuch WHERE BUCHNR=101;"))
        Ui.Auf(Sub()
                   i.rbtHinten.Checked = True
                   i.rbtTab.Checked = True
                   i.txtWabu.Text = ""
               End Sub)
        ' "Append" numbers after the highest in use: 101 + 1 gives 102.
        Assert.Null(Importieren(i, {ImportZeile("1", "ALLG", "Hinten")}))
        Assert.Equal("Hinten", Sql("SELECT TITEL FROM tBuch WHERE BUCHNR=102;"))
        Assert.Null(Ui.Klick(i.cmdRet))
        ' The main grid lists 1, 2, 3, 5, 20, 101 and 102.
        Assert.Equal(7, Ui.Auf(Function() f.grdMed.RowCount))
    End Sub

    <Fact>
    Public Sub Import_bricht_ohne_Titel_oder_Systematik_ab()
        NeueUmgebung(Medien)
        Dim f = MedienTab()
        Dim i = Assert.IsType(Of fMbnImport)(Ui.Klick(f.cmdImportM))
        Assert.Null(Ui.Meldung(Importieren(i, {ImportZeile("30", "ALLG", "Gut"), ImportZeile("31", "ALLG", ""), ImportZeile("32", "ALLG", "Nie")}),
                               "Der Titel fehlt in der Importdatei!"))
        ' An empty systematic stops the import the same way.
        Assert.Null(Ui.Meldung(Importieren(i, {ImportZeile("33", "", "Ohne")}), "Die Systematik fehlt in der Importdatei!"))
        Assert.Equal("30", Sql("SELECT group_concat(BUCHNR) FROM tBuch WHERE BUCHNR>=30;"))
        ' A short line whose last field has no separator: that field and the ones after it stay empty.
        Assert.Null(Importieren(i, {String.Join(vbTab, {"34", "ALLG", "R9", "Autor", "", "", "", "Kurz", "", "", "X"})}))
        ' The short line is imported with its title. The ignored trailing field leaves the later
        ' columns empty.
        Assert.Equal("Kurz|||", Sql("SELECT TITEL||'|'||ifnull(PERS2,'')||'|'||ifnull(PERS3,'')||'|'||WABU FROM tBuch WHERE BUCHNR=34;"))
        Ui.Auf(Sub()
                   i.rbtVersatz.Checked = True
                   i.txtVersatz.Text = ""
               End Sub)
        ' An empty offset is refused before anything is imported.
        Assert.Null(Ui.Meldung(Importieren(i, {ImportZeile("35", "ALLG", "Versetzt")}), "Der Versatz ist keine ganze Zahl!"))
        Assert.Equal(0L, Sql("SELECT Count(*) FROM tBuch WHERE TITEL='Versetzt';"))
        ' Nothing answers the file dialog as cancelled. The condition False makes Nachher fail if
        ' no question follows.
        Assert.Null(Ui.Meldung(Nachher(Ui.Datei(Ui.Klick(i.cmdImport), Nothing), Function() False),
                               "Wollen Sie die Suche nach einer Medienimportdatei beenden?", DialogResult.Yes))
    End Sub

    ''' <summary>Logs in and opens a tab of the main form.</summary>
    Private Function Tab(iTab As Integer, Optional bLeiter As Boolean = True) As fMikroBibN
        ' A new login is made for each tab, and its rights depend on bLeiter.
        Dim f = Anmelden(bLeiter)
        ' Switching the tab must not raise any dialog.
        Assert.Null(Ui.Tu(Sub() f.tbMbN.SelectedIndex = iTab))
        Return f
    End Function

    ''' <summary>Types a value into a grid cell as a user does, and leaves the cell.</summary>
    Private Sub Eintippen(g As DataGridView, iZeile As Integer, sSpalte As String, sWert As String)
        Ui.Auf(Sub()
                   ' Editing starts on the named cell. BeginEdit(True) selects its whole content,
                   ' so the new text replaces it.
                   g.CurrentCell = g.Rows(iZeile).Cells(sSpalte)
                   g.BeginEdit(True)
                   g.EditingControl.Text = sWert
                   ' EndEdit commits the text to the cell, so the grid's save and reset buttons
                   ' see the change.
                   g.EndEdit()
               End Sub)
    End Sub

    Private Function Spalte(g As DataGridView, sSpalte As String) As String
        ' The formatted cell values are the text the user sees, joined with commas in row order.
        Return Ui.Auf(Function() String.Join(",", g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(sSpalte).FormattedValue.ToString())))
    End Function

    <Fact>
    Public Sub Systematik_neu_bearbeiten_zuruecknehmen_loeschen_und_angleichen()
        NeueUmgebung(Medien)
        ' Tab index 4 holds the systematic and group buttons, opened with full rights.
        Dim f = Tab(4)
        Dim y = Assert.IsType(Of fMbnSys)(Ui.Klick(f.cmdSysGeb))
        Assert.Equal("ALLG,KM", Spalte(y.grdSys, "Sys"))
        Assert.Equal("2", Ui.Auf(Function() y.lblAnz.Text))
        Ui.Auf(Sub()
                   y.txtSys.Text = "ROM"
                   y.txtSysBem.Text = "Romane"
                   y.lstMedArt.SelectedIndex = y.lstMedArt.Items.IndexOf("Buch")
                   y.lstOgr.SelectedIndex = 0
                   y.txtMahn1.Text = "3"
                   y.txtMahn2.Text = "5"
                   ' The fees are typed with a decimal comma. They are stored as 0.5, 1.0, 0.2 and
                   ' 0.4.
                   y.txtB1N.Text = "0,5"
                   y.txtB2N.Text = "1"
                   y.txtB1A.Text = "0,2"
                   y.txtB2A.Text = "0,4"
               End Sub)
        Assert.Null(Ui.Klick(y.cmdSav))
        Assert.Equal("Romane|ALLG|Buch|3|5|0.5|1.0|0.2|0.4", Sql("SELECT SYSBEM||'|'||OGR||'|'||MART||'|'||MAHN1||'|'||MAHN2||'|'||BEZB1N||'|'||BEZB2N||'|'||BEZB1A||'|'||BEZB2A FROM tSys WHERE SYS='ROM';"))
        Assert.Equal("ALLG,KM,ROM", Spalte(y.grdSys, "Sys"))
        ' Edit in the grid and save; undo an edit that was not saved.
        Eintippen(y.grdSys, 2, "SysBem", "Romane, Erzählungen")
        ' Row 2 is ROM, so saving the grid writes its new description.
        Assert.Null(Ui.Klick(y.cmdSavTab))
        Assert.Equal("Romane, Erzählungen", Sql("SELECT SYSBEM FROM tSys WHERE SYS='ROM';"))
        Eintippen(y.grdSys, 2, "Mahn1", "9")
        Assert.Null(Ui.Klick(y.cmdResetTab))
        ' The unsaved 9 in ROM's Mahn1 is undone by the reset, leaving 3.
        Assert.Equal("4,2,3", Spalte(y.grdSys, "Mahn1"))
        ' The highlighted row's periods and fees go to every row.
        Ui.Auf(Sub() y.grdSys.CurrentCell = y.grdSys.Rows(2).Cells(0))
        ' The periods and the fees are copied in two steps, each confirmed. The highlighted row is
        ' set again before each step.
        Assert.Null(Ui.Meldung(Ui.Klick(y.cmdAllMahn), "Mahnzeiträume", DialogResult.Yes))
        Ui.Auf(Sub() y.grdSys.CurrentCell = y.grdSys.Rows(2).Cells(0))
        Assert.Null(Ui.Meldung(Ui.Klick(y.cmdAllGeb), "Gebühren", DialogResult.Yes))
        ' After both steps all three systematics carry ROM's values 3, 5, 0.5, 1, 0.2 and 0.4.
        Assert.Equal(3L, Sql("SELECT Count(*) FROM tSys WHERE MAHN1=3 AND MAHN2=5 AND BEZB1N=0.5 AND BEZB2N=1 AND BEZB1A=0.2 AND BEZB2A=0.4;"))
        Ui.Auf(Sub() y.grdSys.CurrentCell = y.grdSys.Rows(2).Cells(0))
        ' Deleting the highlighted row removes ROM.
        Assert.Null(Ui.Klick(y.cmdKill))
        Assert.Equal("ALLG,KM", Spalte(y.grdSys, "Sys"))
        Assert.Null(Ui.Klick(y.cmdRet))
        ' Opened again, every systematic is listed once.
        y = Assert.IsType(Of fMbnSys)(Ui.Klick(f.cmdSysGeb))
        ' Reopening the form lists each systematic once and counts 2.
        Assert.Equal("ALLG,KM", Spalte(y.grdSys, "Sys"))
        Assert.Equal("2", Ui.Auf(Function() y.lblAnz.Text))
        Assert.Null(Ui.Klick(y.cmdRet))
    End Sub

    <Fact>
    Public Sub Systematik_Eingaben_und_Speicherfehler_werden_gemeldet()
        NeueUmgebung(Medien)
        Dim f = Tab(4)
        Dim y = Assert.IsType(Of fMbnSys)(Ui.Klick(f.cmdSysGeb))
        Ui.Auf(Sub()
                   ' The code has 17 characters, over the limit of 12. The other fields are left
                   ' empty or out of range.
                   y.txtSys.Text = "VIEL_ZU_LANGE_SYS"
                   y.txtMahn1.Text = "53"
                   y.txtMahn2.Text = "x"
                   y.txtB1N.Text = "11"
               End Sub)
        ' Every input error appears together in one dialog.
        Dim d = Ui.Klick(y.cmdSav)
        Dim sText = Ui.Text(d)
        For Each s In {"Die Systematik darf nur 12 Zeichen haben!", "Es ist keine Beschreibung definiert!", "Es ist keine Medienart definiert!",
                       "Der Mahnzeitraum 1 ist länger als 1 Jahr!", "Der Mahnzeitraum 2 ist ungültig!", "Die Gebühr 1N ist > 10 €!"}
            Assert.Contains(s, sText)
        Next
        Assert.Null(Ui.Antworte(d))
        NeueUmgebung(Medien)
        f = Tab(4)
        y = Assert.IsType(Of fMbnSys)(Ui.Klick(f.cmdSysGeb))
        ' A row changed by someone else meanwhile is not overwritten: the save counts it as failed.
        Eintippen(y.grdSys, 1, "SysBem", "Musik für Kinder")
        ' Both rows are changed in the grid, and then KM is changed directly in the database.
        Eintippen(y.grdSys, 0, "SysBem", "Alles")
        Sql("UPDATE tSys SET SYSBEM='Anders' WHERE SYS='KM';")
        ' Only the KM row, changed meanwhile, fails to save. The error count is 1 and ALLG is
        ' stored.
        Assert.Null(Ui.Meldung(Ui.Klick(y.cmdSavTab), "Beim Speichern ist 1 Fehler aufgetreten!"))
        Assert.Equal("Alles|Anders", Sql("SELECT group_concat(SYSBEM, '|') FROM tSys;"))
    End Sub

    <Fact>
    Public Sub Systematik_ist_fuer_Mitarbeiter_nur_zu_sehen()
        NeueUmgebung(Medien)
        Dim f = Tab(4, False)
        Dim y = Assert.IsType(Of fMbnSys)(Ui.Klick(f.cmdSysGeb))
        ' With the restricted login, every button that could change a systematic is disabled.
        Assert.False(Ui.Auf(Function() y.cmdSav.Enabled Or y.cmdSavTab.Enabled Or y.cmdKill.Enabled Or y.cmdAllGeb.Enabled Or y.cmdAllMahn.Enabled))
        Assert.Null(Ui.Klick(y.cmdRet))
    End Sub

    <Fact>
    Public Sub Obergruppen_und_Medienarten_pflegen()
        NeueUmgebung(Medien)
        Dim f = Tab(4)
        ' The form keeps top groups and media types side by side.
        Dim o = Assert.IsType(Of fMbnOgrMa)(Ui.Klick(f.cmdOgrMa))
        Assert.Equal("ALLG,KJ", Spalte(o.grdOgr, "Ogr"))
        Ui.Auf(Sub()
                   o.txtOgr.Text = "SACH"
                   o.txtOgrBem.Text = "Sachbuch"
                   o.txtResD.Text = "4"
               End Sub)
        ' The new top group is stored with its description and reservation days.
        Assert.Null(Ui.Klick(o.cmdOgrNeu))
        Assert.Equal("Sachbuch|4", Sql("SELECT OGRBEM||'|'||RESD FROM tOgr WHERE OGR='SACH';"))
        Eintippen(o.grdOgr, 2, "OgrBem", "Sachbücher")
        Assert.Null(Ui.Klick(o.cmdOgrSav))
        Assert.Equal("Sachbücher", Sql("SELECT OGRBEM FROM tOgr WHERE OGR='SACH';"))
        Eintippen(o.grdOgr, 2, "ResD", "9")
        Assert.Null(Ui.Klick(o.cmdResetOgr))
        ' Reset restores 4 for SACH. ALLG and KJ keep 3 and 2.
        Assert.Equal("3,2,4", Spalte(o.grdOgr, "ResD"))
        Ui.Auf(Sub() o.grdOgr.CurrentCell = o.grdOgr.Rows(2).Cells(0))
        Assert.Null(Ui.Klick(o.cmdOgrKill))
        Assert.Equal("ALLG,KJ", Spalte(o.grdOgr, "Ogr"))
        ' The input fields are empty again, so a new group is refused.
        Assert.Null(Ui.Meldung(Ui.Klick(o.cmdOgrNeu), "Es ist keine Obergruppe definiert!"))
        ' Media types: new, an empty one is refused, delete; the last of each cannot be deleted.
        Ui.Auf(Sub() o.txtMArt.Text = "DVD")
        ' The new type DVD is added to the grid after Buch and CD.
        Assert.Null(Ui.Klick(o.cmdMaNeu))
        Assert.Equal("Buch,CD,DVD", Spalte(o.grdMArt, "MedArt"))
        Assert.Null(Ui.Meldung(Ui.Klick(o.cmdMaNeu), "Das Feld Medieart darf nicht leer sein!"))
        Ui.Auf(Sub() o.grdMArt.CurrentCell = o.grdMArt.Rows(2).Cells(0))
        Assert.Null(Ui.Klick(o.cmdMaKill))
        Assert.Equal("Buch,CD", Spalte(o.grdMArt, "MedArt"))
        ' The direct deletes leave one top group and one media type, so the reopened form reaches
        ' the last-item rule.
        Sql("DELETE FROM tMedArt WHERE MART='CD'; DELETE FROM tOgr WHERE OGR='KJ';")
        Assert.Null(Ui.Klick(o.cmdRet))
        o = Assert.IsType(Of fMbnOgrMa)(Ui.Klick(f.cmdOgrMa))
        Assert.Null(Ui.Meldung(Ui.Klick(o.cmdOgrKill), "Die letzte Obergruppe kann nicht gelöscht werden!"))
        Assert.Null(Ui.Meldung(Ui.Klick(o.cmdMaKill), "Die letzte Medienart kann nicht gelöscht werden!"))
        Assert.Null(Ui.Klick(o.cmdRet))
    End Sub

    ''' <summary>Scans a number in the inventory; gives the warning shown, or Nothing.</summary>
    Private Function Scannen(v As fMbnInventur, sNr As String) As String
        ' Return in the number field makes the scan.
        Ui.Auf(Sub() v.txtMedium.Text = sNr)
        Dim d = Ui.Taste(v.txtMedium, Keys.Return)
        ' No dialog means the scan was accepted.
        If d Is Nothing Then Return Nothing
        Dim s = Ui.Text(d)
        ' A warning is closed with cmdEnd. CType throws if another form appears, which also fails
        ' the test.
        Assert.Null(Ui.Klick(CType(d, fMbnWarnung).cmdEnd))
        Return s
    End Function

    <Fact>
    Public Sub Inventur_beginnen_scannen_und_suchen()
        NeueUmgebung(Medien & "UPDATE tBuch SET INVENT=1 WHERE BUCHNR=3;")
        Dim f = Tab(5, False)
        Dim v = Assert.IsType(Of fMbnInventur)(Ui.Klick(f.cmdInventur))
        ' Starting anew asks first and then confirms that the inventory can begin.
        Dim d = Ui.Meldung(Ui.Klick(v.cmdInvNeu), "Sind Sie sicher, dass Sie eine Inventur NEU beginnen wollen?", DialogResult.Yes)
        Assert.Null(Ui.Meldung(d, "Die Inventur kann jetzt gestartet werden."))
        ' The new inventory clears medium 3's old flag and flags only the lent medium 2.
        Assert.Equal("2", Sql("SELECT group_concat(BUCHNR) FROM tBuch WHERE INVENT;"))
        Assert.Null(Scannen(v, "5"))
        ' The scan shows the title of 5, and the inventoried count grows from 1 to 2.
        Assert.Equal("Die unendliche Geschichte|2", Ui.Auf(Function() v.lblTitel.Text & "|" & v.lblAnzIV.Text))
        ' Scanning 5 again, or scanning an unknown or non-numeric code, each gives a warning and
        ' leaves the flags unchanged.
        Assert.Contains("ist bereits inventarisiert!", Scannen(v, "5"))
        Assert.Contains("ist nicht im Bestand der Bibliothek!", Scannen(v, "77"))
        Assert.Contains("Der Mediencode wurde nicht angenommen!", Scannen(v, "x"))
        Assert.Equal("2,5", Sql("SELECT group_concat(BUCHNR) FROM tBuch WHERE INVENT;"))
        ' The missing ones, then a search among them.
        Ui.Auf(Sub() v.rbtNI.Checked = True)
        ' The "not inventoried" view lists 1 and 3.
        Assert.Equal("1,3", Spalte(v.grdInv, "BNr"))
        Ui.Auf(Sub() v.txtTitel.Text = "hobbit")
        Assert.Null(Ui.Klick(v.cmdSuch))
        Assert.Equal("1", Spalte(v.grdInv, "BNr"))
        ' "All" drops the title search and counts both missing media again.
        Assert.Null(Ui.Klick(v.cmdAlle))
        Assert.Equal("2", Ui.Auf(Function() v.lblAnz.Text))
        Assert.Null(Ui.Klick(v.cmdRet))
    End Sub

    <Fact>
    Public Sub Ausgelagerte_Medien_auslagern_zurueckholen_suchen_loeschen_exportieren()
        ' Medium 5 is reserved, so storing it out must be refused.
        NeueUmgebung(Medien & "INSERT INTO tRes (BUCHNR, LNR) VALUES (5, 2);")
        Dim f = Tab(5, False)
        Dim a = Assert.IsType(Of fMbnAusgelagert)(Ui.Klick(f.cmdAuslagern))
        Ui.Auf(Sub()
                   a.rbtAus.Checked = True
                   a.txtAPlatz.Text = "Dachboden"
                   a.txtMedium.Text = "1"
               End Sub)
        ' Return stores out the typed number at once.
        Assert.Null(Ui.Taste(a.txtMedium, Keys.Return))
        Ui.Auf(Sub() a.txtMedium.Text = "3")
        ' The button does the same for the typed number 3.
        Assert.Null(Ui.Klick(a.cmdAuslagerung))
        Assert.Equal("1,3", Sql("SELECT group_concat(BUCHNR) FROM tBuchWeg WHERE PLATZEXT='Dachboden';"))
        ' Both media left tBuch, and only 2 and 5 remain there.
        Assert.Equal("2,5", Sql("SELECT group_concat(BUCHNR) FROM tBuch;"))
        Assert.Equal("1,3", Spalte(a.grdMed, "BNr"))
        ' On loan, reserved or already out: refused.
        For Each s In {"2", "5", "1"}
            ' Each refused number gives a dialog, which is answered so the loop can go on.
            Ui.Auf(Sub() a.txtMedium.Text = s)
            Dim d = Ui.Taste(a.txtMedium, Keys.Return)
            Assert.NotNull(d)
            Assert.Null(Ui.Antworte(d))
        Next
        ' Bring one back (a second time is refused), search, export, delete one and the marked ones.
        Ui.Auf(Sub()
                   ' "Bring back" moves 3 from tBuchWeg into tBuch with its title and systematic.
                   a.rbtEin.Checked = True
                   a.txtMedium.Text = "3"
               End Sub)
        Assert.Null(Ui.Taste(a.txtMedium, Keys.Return))
        Assert.Equal("Kinderlieder|KM", Sql("SELECT TITEL||'|'||SYS FROM tBuch WHERE BUCHNR=3;"))
        Ui.Auf(Sub() a.txtMedium.Text = "3")
        ' A second return of 3 finds it no longer stored out and gives a dialog.
        Assert.Null(Ui.Antworte(Ui.Taste(a.txtMedium, Keys.Return)))
        Ui.Auf(Sub()
                   a.rbtAus.Checked = True
                   a.txtMedium.Text = "3"
               End Sub)
        ' Medium 3 is stored out again, so both media are there for the search and deletion steps.
        Assert.Null(Ui.Taste(a.txtMedium, Keys.Return))
        Ui.Auf(Sub() a.txtTitel.Text = "hobbit")
        Assert.Null(Ui.Klick(a.cmdSuch))
        Assert.Equal("1", Spalte(a.grdMed, "BNr"))
        ' The stored-out form opens the same export form, filtered to the one medium found.
        Dim x = Assert.IsType(Of fMbnExport)(Ui.Klick(a.cmdExport))
        Dim z = Exportieren(x, x.rbtTab, Path.Combine(sOrdner, "Lager.txt"))
        ' The tab record begins with number, systematic and place of medium 1.
        Assert.StartsWith("       1" & vbTab & "ALLG" & vbTab & "R1", z(4))
        ' As many values as headings.
        Assert.Equal(z(3).Split(ControlChars.Tab).Length, z(4).Split(ControlChars.Tab).Length)
        Assert.Null(Ui.Klick(x.cmdRet))
        ' "All" clears the title search, listing 1 and 3 again.
        Assert.Null(Ui.Klick(a.cmdAlle))
        Assert.Equal("1,3", Spalte(a.grdMed, "BNr"))
        Ui.Auf(Sub() a.grdMed.CurrentCell = a.grdMed.Rows(0).Cells(0))
        ' Row 0 is medium 1, so deleting it leaves 3.
        Assert.Null(Ui.Klick(a.cmdKill))
        Assert.Equal("3", Spalte(a.grdMed, "BNr"))
        Assert.Null(Ui.Klick(a.cmdAlleMark))
        ' Marking all and deleting the marked removes 3, and tBuchWeg ends empty.
        Assert.Null(Ui.Meldung(Ui.Klick(a.cmdKillM), "Sollen die 1 markierten", DialogResult.Yes))
        Assert.Equal(0L, Sql("SELECT Count(*) FROM tBuchWeg;"))
        Assert.Null(Ui.Klick(a.cmdRet))
    End Sub

    <Fact>
    Public Sub Autorenliste_suchen_ergaenzen_und_loeschen()
        ' A second author on medium 1 and "Ende" in tAutor give known input for collecting names.
        NeueUmgebung(Medien & "UPDATE tBuch SET AUTOR2='Tolkien, Christopher' WHERE BUCHNR=1; INSERT INTO tAutor VALUES ('Ende');")
        Dim f = Tab(5)
        Dim a = Assert.IsType(Of fMbnAutor)(Ui.Klick(f.cmdAutorenListe))
        ' A name typed in the input dialog is added to the list.
        Assert.Null(Ui.Antworte(Ui.Klick(a.cmdAutor), DialogResult.OK, "Lindgren, Astrid"))
        Assert.Null(Ui.Klick(a.cmdAutorAlle))
        ' Collecting from the media adds Tolkien, Tolkien, Christopher and Zuckowski. "Ende" is
        ' already there and stays single, so five names result.
        Assert.Equal("Ende,Lindgren, Astrid,Tolkien,Tolkien, Christopher,Zuckowski", Sql("SELECT group_concat(AUTOR) FROM (SELECT AUTOR FROM tAutor ORDER BY AUTOR);"))
        Ui.Auf(Sub() a.txtSuch.Text = "tol*")
        Assert.Null(Ui.Klick(a.cmdSuch))
        ' The asterisk is matched as a character, not as a wildcard, so nothing is found.
        Assert.Equal("", Spalte(a.grdAutor, "Autor"))
        Ui.Auf(Sub() a.txtSuch.Text = "tolk")
        Assert.Null(Ui.Klick(a.cmdSuch))
        ' "tolk" in lower case finds both Tolkien entries.
        Assert.Equal("Tolkien,Tolkien, Christopher", Spalte(a.grdAutor, "Autor"))
        Ui.Auf(Sub() a.grdAutor.CurrentCell = a.grdAutor.Rows(1).Cells(0))
        ' Row 1 is "Tolkien, Christopher", and only that name is deleted.
        Assert.Null(Ui.Klick(a.cmdAutorKill))
        Assert.Equal(0L, Sql("SELECT Count(*) FROM tAutor WHERE AUTOR='Tolkien, Christopher';"))
        Assert.Null(Ui.Klick(a.cmdSuchAlle))
        ' Listing all counts the four names left.
        Assert.Equal("4", Ui.Auf(Function() a.lblAnz.Text))
        ' Deleting the whole list asks first. Yes empties tAutor.
        Assert.Null(Ui.Meldung(Ui.Klick(a.cmdAotorKillAll), "vollständig löschen", DialogResult.Yes))
        Assert.Equal(0L, Sql("SELECT Count(*) FROM tAutor;"))
        Assert.Null(Ui.Klick(a.cmdRet))
        ' Opened again the list is loaded anew.
        a = Assert.IsType(Of fMbnAutor)(Ui.Klick(f.cmdAutorenListe))
        Assert.Null(Ui.Klick(a.cmdRet))
    End Sub

    <Fact>
    Public Sub Nach_Medienart_gesucht_markieren_und_nach_Titel_sortiert_exportieren()
        NeueUmgebung(Medien)
        Dim f = MedienTab()
        ' Lower-case "cd" finds medium 3 through its systematic's type.
        Assert.Equal("1", Suche(f, f.txtArt, "cd"))
        Assert.Null(Ui.Klick(f.cmdAlleMarkM))
        Assert.Equal("3", Sql("SELECT group_concat(BUCHNR) FROM tBuch WHERE BMARK;"))
        Assert.Null(Ui.Klick(f.cmdDemarkM))
        ' "buch" finds the three books 1, 2 and 5.
        Assert.Equal("3", Suche(f, f.txtArt, "buch"))
        ' A click on the title header sorts the list; the export follows that order.
        Ui.Auf(Sub() GetType(DataGridView).GetMethod("OnColumnHeaderMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                   Invoke(f.grdMed, {New DataGridViewCellMouseEventArgs(f.grdMed.Columns("BTitel").Index, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))}))
        Dim x = Assert.IsType(Of fMbnExport)(Ui.Klick(f.cmdExportM))
        Dim z = Exportieren(x, x.rbtTab, Path.Combine(sOrdner, "Buecher.txt"))
        ' Sorted by title, Der Hobbit (1) comes before Die unendliche Geschichte (5) and Momo (2).
        ' The export keeps that order instead of number order.
        Assert.Equal({"1", "5", "2"}, z.Skip(4).Take(3).Select(Function(s) s.Split(ControlChars.Tab)(0).Trim()).ToArray())
        Assert.Null(Ui.Klick(x.cmdRet))
    End Sub
End Class
