''' <summary>
''' Print jobs on the PDF printer (CUPS with cups-pdf): each job becomes a PDF in ~/PDF, read back
''' with pdftotext.
''' </summary>
Public Class DruckTests
    ''' <summary>
    ''' This is the cups-pdf output folder in the home directory. Pdfs and NeuesPdf find the new
    ''' print jobs here by their write times.
    ''' </summary>
    Private Shared ReadOnly sPdfOrdner As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
    Private Const Leser As String = "INSERT INTO tLeser (LNR, FNAME, VNAME, ORT, STRASSE, TEL, LGR) VALUES (1, 'Huber', 'Anna', 'Musterort', 'Gasse 1', '0664 123', 'A'), (2, 'Berger', 'Max', 'Musterort', 'Weg 2', '0664 456', 'A');"
    Private Const Medien As String = "INSERT INTO tBuch (BUCHNR, SYS, TITEL, AUTOR, PLATZ, UMFANG) VALUES (5, 'ALLG', 'Der Zauberberg', 'Mann', 'R1', '300'), (6, 'ALLG', 'Das Schloss', 'Kafka', 'R2', '200');"
    ''' <summary>
    ''' Book 5 is lent to reader 1 and book 6 to reader 2. A print for reader 1 must therefore list
    ''' "Der Zauberberg" but not "Das Schloss", which is what the loan tests check.
    ''' </summary>
    Private Const Entlehnt As String = "UPDATE tBuch SET LNR=1, VERLDAT='2026-01-10 00:00:00' WHERE BUCHNR=5; UPDATE tBuch SET LNR=2, VERLDAT='2026-01-12 00:00:00' WHERE BUCHNR=6;"

    ''' <summary>The database with printing on (administrator's switches "Drucken" and "Drucken am Verleih").</summary>
    Private Shared Function Leiter(Optional sSql As String = "") As fMikroBibN
        ' The test's own statements are appended after the switch update, so they run in the same
        ' setup before the login.
        NeueUmgebung("UPDATE tCfg SET BIBTEL2='drucken', BIBWEB='drucken' WHERE CFGIX=2;" & sSql)
        Return Anmelden(bLeiter:=True)
    End Function

    ''' <summary>Presses "Drucken" in the print dialog d; gives the text of the PDF printed then, pages split by form feed.</summary>
    Private Shared Function Drucke(d As Form, Optional bLang As Boolean = False, Optional sSeiten As String = Nothing) As String
        ' Assert.IsType fails the test unless d is exactly fMbnDruck. The long form and the page
        ' limit are set before t0 is taken, so that only the job of the button press counts.
        Dim dr = Assert.IsType(Of fMbnDruck)(d)
        Ui.Auf(Sub()
                   If bLang Then dr.rbtDrLang.Checked = True
                   If sSeiten IsNot Nothing Then dr.txtSeitenMaximal.Text = sSeiten
               End Sub)
        ' UTC is used because Pdfs compares t0 with LastWriteTimeUtc. Any PDF written before this
        ' moment is ignored.
        Dim t0 = Date.UtcNow
        ' Other tests take the result of a click as the form it opened, so Nothing here means that
        ' the print button opened no further form.
        Assert.Null(Ui.Klick(dr.cmdDruck))
        Return NeuesPdf(t0)
    End Function

    ''' <summary>The PDFs written since t0.</summary>
    Private Shared Function Pdfs(t0 As Date) As FileInfo()
        ' Before the first job there may be no folder at all. An empty array is given then,
        ' instead of the exception that GetFiles would throw.
        If Not Directory.Exists(sPdfOrdner) Then Return {}
        ' The files are sorted oldest first, so LastOrDefault in NeuesPdf and Last in the tests
        ' give the newest one.
        Return New DirectoryInfo(sPdfOrdner).GetFiles("*.pdf").Where(Function(x) x.LastWriteTimeUtc >= t0).OrderBy(Function(x) x.LastWriteTimeUtc).ToArray()
    End Function

    ''' <summary>The text of the last PDF written since t0, once the queue is empty.</summary>
    Private Shared Function NeuesPdf(t0 As Date) As String
        ' The folder is polled every 300 ms for up to 60 s. A new PDF alone is not enough: "lpstat
        ' -o PDF" must also print nothing, so the file is not read while the queue still holds the
        ' job. With -layout, pdftotext keeps the columns aligned, and the " +" patterns of the
        ' tests rely on that.
        Dim ende = Date.Now.AddSeconds(60)
        Do
            Threading.Thread.Sleep(300)
            Dim f = Pdfs(t0).LastOrDefault()
            If f IsNot Nothing AndAlso Lauf("lpstat", "-o PDF") = "" Then Return Lauf("pdftotext", "-layout """ & f.FullName & """ -")
        Loop Until Date.Now > ende
        Throw New TimeoutException("Kein PDF gedruckt")
    End Function

    Private Shared Function Lauf(sProg As String, sArg As String) As String
        ' RedirectStandardOutput requires UseShellExecute to be False. The output is read to its
        ' end before WaitForExit, so a full pipe cannot block the child process. Only standard
        ' output is returned, and the exit code is not looked at.
        Using p = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo(sProg, sArg) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim s = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return s
        End Using
    End Function

    ''' <summary>Presses a button of the main form on its own tab.</summary>
    Private Shared Function Klick(f As fMikroBibN, b As Button) As Form
        ' The loop walks up the parents to the enclosing TabPage and selects it, so the button's
        ' tab is showing when the button is pressed. For a button on no TabPage, c becomes Nothing
        ' and c.Parent throws NullReferenceException.
        Ui.Auf(Sub()
                   Dim c As Control = b
                   Do Until TypeOf c Is TabPage
                       c = c.Parent
                   Loop
                   f.tbMbN.SelectedTab = CType(c, TabPage)
               End Sub)
        Return Ui.Klick(b)
    End Function

    ''' <summary>Reader 1 at the lending desk.</summary>
    Private Shared Sub AmVerleih(f As fMikroBibN)
        ' Typing 1 and pressing Enter must give Nothing, i.e. no message or form may come up for
        ' reader 1.
        Ui.Auf(Sub() f.txtLNrE.Text = "1")
        Assert.Null(Ui.Taste(f.txtLNrE, Keys.Enter))
    End Sub

    <Fact>
    Public Sub Entlehnungen_des_Lesers()
        Dim f = Leiter(Leser & Medien & Entlehnt)
        AmVerleih(f)
        Dim s = Drucke(Ui.Klick(f.cmdDruckE))
        Assert.Contains("Entlehnungen", s)
        Assert.Contains("Der Zauberberg", s)
        Assert.DoesNotContain("Das Schloss", s)
    End Sub

    <Fact>
    Public Sub Leserliste_kurz_und_lang()
        Dim f = Leiter(Leser)
        Dim s = Drucke(Klick(f, f.cmdDruckB))
        Assert.Contains("Benutzerdaten", s)
        Assert.Contains("Huber", s)
        Assert.Contains("Berger", s)
        ' The same button is pressed a second time, now with the long form, which adds the
        ' "Mitleser" part. Both readers must appear in both prints.
        s = Drucke(Klick(f, f.cmdDruckB), bLang:=True)
        Assert.Contains("Mitleser", s)
        Assert.Contains("Berger", s)
    End Sub

    <Fact>
    Public Sub Medienliste_kurz_und_lang()
        Dim f = Leiter(Medien)
        Dim s = Drucke(Klick(f, f.cmdDruckM))
        Assert.Contains("Mediendaten", s)
        Assert.Contains("Der Zauberberg", s)
        Assert.Contains("Das Schloss", s)
        ' t0 is taken after the short print, so that Pdfs(t0).Last() below is the long list and
        ' not the short one.
        Dim t0 = Date.UtcNow
        s = Drucke(Klick(f, f.cmdDruckM), bLang:=True)
        Assert.Contains("Kafka", s)
        Assert.Contains("Das Schloss", s)
        ' The lines under the heading and under the first medium lie between the text lines and span the text's width.
        Dim sPdf = Pdfs(t0).Last().FullName
        ' Both sources measure down from the top of the page. The pdftotext boxes are given in
        ' points, and Linien converts its pixels to points. l(0) must lie between the heading
        ' ("Auflage") and the first row ("Zauberberg"), and l(1) between the first medium's extent
        ' "300" and "Schloss". The left end of l(0) must be within 3 pt of "Bibliothek", and its
        ' right end between 3 pt short of and 6 pt past the end of "Platz".
        Dim l = Linien(sPdf)
        Dim sBoxen = Lauf("pdftotext", "-bbox -f 1 -l 1 """ & sPdf & """ -")
        Assert.InRange(l(0).Y, Wort(sBoxen, "Auflage").Bottom, Wort(sBoxen, "Zauberberg").Top)
        Assert.InRange(l(1).Y, Wort(sBoxen, "300").Bottom, Wort(sBoxen, "Schloss").Top)
        Assert.InRange(l(0).Left, Wort(sBoxen, "Bibliothek").Left - 3, Wort(sBoxen, "Bibliothek").Left + 3)
        Assert.InRange(l(0).Right, Wort(sBoxen, "Platz").Right - 3, Wort(sBoxen, "Platz").Right + 6)
        ' Sorted by the title column, as a click on its header does.
        Ui.Auf(Sub() f.grdMed.Sort(f.grdMed.Columns("BTitel"), ComponentModel.ListSortDirection.Descending))
        s = Drucke(Klick(f, f.cmdDruckM), bLang:=True)
        Assert.True(s.IndexOf("Der Zauberberg") < s.IndexOf("Das Schloss"))
    End Sub

    ''' <summary>A word's box, in points, from the output of pdftotext -bbox.</summary>
    Private Shared Function Wort(sBoxen As String, sWort As String) As Drawing.RectangleF
        ' The regex takes the first word whose text is exactly sWort. sWort goes in unescaped, so
        ' it must hold no regex special characters. If no word matches, the groups are empty and
        ' Single.Parse throws FormatException.
        Dim m = Text.RegularExpressions.Regex.Match(sBoxen,
                                                    "xMin=""([\d.]+)"" yMin=""([\d.]+)"" xMax=""([\d.]+)"" yMax=""([\d.]+)"">" & sWort & "<")
        Dim z = Function(i As Integer) Single.Parse(m.Groups(i).Value, Globalization.CultureInfo.InvariantCulture)
        Return Drawing.RectangleF.FromLTRB(z(1), z(2), z(3), z(4))
    End Function

    ''' <summary>The horizontal lines on page 1 of a PDF, top down, in points.</summary>
    Private Shared Function Linien(sPdf As String) As List(Of Drawing.RectangleF)
        ' The page is rendered at 144 dpi, that is 2 pixels per point, so dividing by 2 below
        ' gives points. With -singlefile, pdftoppm writes Seite.png without a page-number suffix.
        Dim sBild = Path.Combine(sOrdner, "Seite")
        Lauf("pdftoppm", "-r 144 -f 1 -l 1 -singlefile -gray -png """ & sPdf & """ """ & sBild & """")
        Dim l As New List(Of Drawing.RectangleF), bVorher = False
        Using bm As New Drawing.Bitmap(sBild & ".png")
            For y = 0 To bm.Height - 1
                ' 200 dark pixels (100 points) in a row are a line; the rows right below it belong to it.
                Dim n = 0, iVon = -1, iBis = -1
                For x = 0 To bm.Width - 1
                    ' n counts the dark pixels in an unbroken run. Once a run reaches 200, iVon is
                    ' set once to where that first long run began (x - 199), and iBis moves on to
                    ' one past the last dark pixel of any long run in the row.
                    n = If(bm.GetPixel(x, y).GetBrightness() < 0.6F, n + 1, 0)
                    If n >= 200 Then
                        If iVon < 0 Then iVon = x - 199
                        iBis = x + 1
                    End If
                Next
                ' Only a row whose previous row held no line starts an entry. A line drawn over
                ' pixel rows 300 to 302 therefore gives one rectangle, at y = 150 pt.
                If iVon >= 0 And Not bVorher Then l.Add(Drawing.RectangleF.FromLTRB(iVon / 2.0F, y / 2.0F, iBis / 2.0F, y / 2.0F))
                bVorher = iVon >= 0
            Next
        End Using
        Return l
    End Function

    <Fact>
    Public Sub Bibliotheksdaten_mit_den_Gebuehren()
        ' Fee row GEBZR1 = 3 is expected to print as "Der Entlehnzeitraum 1 beträgt 3 Wochen". The
        ' next test repeats this setup but reaches the printout from the fees button.
        Dim f = Leiter("UPDATE tCfg SET BIBBEZ='Stadtbücherei Au' WHERE CFGIX=1; INSERT INTO tGeb (KULANZ, EINGEB, JKGEB, GEBZR1) VALUES (0, 0, 0, 3);")
        Dim s = Drucke(Klick(f, f.cmdBibDruck))
        Assert.Contains("Bibliotheksinformationen", s)
        Assert.Contains("Bezeichnung der Bibliothek: Stadtbücherei Au", s)
        Assert.Contains("Der Entlehnzeitraum 1 beträgt 3 Wochen", s)
    End Sub

    <Fact>
    Public Sub Gebuehren_mit_den_Bibliotheksdaten()
        Dim f = Leiter("UPDATE tCfg SET BIBBEZ='Stadtbücherei Au' WHERE CFGIX=1; INSERT INTO tGeb (KULANZ, EINGEB, JKGEB, GEBZR1) VALUES (0, 0, 0, 3);")
        Dim s = Drucke(Klick(f, f.cmdDruckGebBasis))
        Assert.Contains("Bezeichnung der Bibliothek: Stadtbücherei Au", s)
        Assert.Contains("Der Entlehnzeitraum 1 beträgt 3 Wochen", s)
    End Sub

    <Fact>
    Public Sub Abbrechen_druckt_nichts_und_der_naechste_Druck_geht()
        Dim f = Leiter(Leser & Medien & Entlehnt)
        AmVerleih(f)
        Dim t0 = Date.UtcNow
        ' t0 is taken before the dialog opens, so any PDF from the cancelled dialog would also be
        ' counted below.
        Dim d = Assert.IsType(Of fMbnDruck)(Ui.Klick(f.cmdDruckE))
        ' Back from the long form the page limit is rounded up to whole short pages.
        Ui.Auf(Sub()
                   d.rbtDrLang.Checked = True
                   d.txtSeitenMaximal.Text = "10"
                   d.rbtDrKurz.Checked = True
               End Sub)
        ' Ten long pages typed and then switched back to short must show 2.
        Assert.Equal("2", Ui.Auf(Function() d.txtSeitenMaximal.Text))
        ' Cancelling must show exactly this message text. Assert.Single then proves that only the
        ' second print wrote a PDF.
        Assert.Null(Ui.Meldung(Ui.Klick(d.cmdRet), "Der Druck wurde Abgebrochen!"))
        Assert.Contains("Der Zauberberg", Drucke(Ui.Klick(f.cmdDruckE)))
        Assert.Single(Pdfs(t0))
    End Sub

    <Fact>
    Public Sub Reservierungen_des_Lesers()
        ' Reader 1 reserves book 5 and reader 2 book 6, so reader 1's list must hold only "Der
        ' Zauberberg".
        Dim f = Leiter(Leser & Medien & "INSERT INTO tRes (LNR, BUCHNR) VALUES (1, 5), (2, 6);")
        AmVerleih(f)
        Dim r = Assert.IsType(Of fMbnRes)(Ui.Klick(f.cmdResE))
        Dim s = Drucke(Ui.Klick(r.cmdResDruck))
        Assert.Contains("Reservierungen", s)
        Assert.Contains("Der Zauberberg", s)
        Assert.DoesNotContain("Das Schloss", s)
    End Sub

    <Fact>
    Public Sub Gelesene_Medien_des_Lesers()
        ' The loan date is set relative to today, so the row's age does not depend on the day the
        ' test runs. WIDENT = 1 is set for every reader.
        Dim f = Leiter(Leser & Medien & "UPDATE tLeser SET WIDENT=1;" &
                       "INSERT INTO tStat (BUCHNR, LNR, VERLDAT) VALUES (6, 1, '" & Today.AddMonths(-2).ToString("yyyy-MM-dd") & " 00:00:00');")
        AmVerleih(f)
        Dim w = Assert.IsType(Of fMbnWidEnt)(Ui.Klick(f.cmdGelesenE))
        Dim s = Drucke(Ui.Klick(w.cmdDruck))
        Assert.Contains("Entlehnungen von Huber Anna", s)
        Assert.Contains("Das Schloss", s)
    End Sub

    ''' <summary>The reminder form with all loans before 1.1.2027.</summary>
    Private Shared Function Mahnliste(f As fMikroBibN) As fMbnMahn
        ' 1.1.2027 is later than both loan dates (2026-01-10 and 2026-01-12), so both loans are on
        ' the reminder list.
        Ui.Auf(Sub() f.txtVorDemS.Text = "01.01.2027")
        Return Assert.IsType(Of fMbnMahn)(Klick(f, f.cmdVorDemS))
    End Function

    <Fact>
    Public Sub Mahnliste_und_Mahnzettel()
        Dim f = Leiter(Leser & Medien & Entlehnt)
        Dim m = Mahnliste(f)
        Dim s = Drucke(Ui.Klick(m.cmdDruck))
        Assert.Contains("Mahnliste für alle Entlehnungen vor dem", s)
        Assert.Contains("Der Zauberberg", s)
        Assert.Contains("Das Schloss", s)
        s = Drucke(Ui.Klick(m.cmdDruckZettel))
        Assert.Contains("Huber", s)
        Assert.Contains("Berger", s)
    End Sub

    ''' <summary>Reader 1 with n lent media "Titel 1" to "Titel n"; the reminder list has n + 3 lines.</summary>
    Private Shared Function VieleEntlehnt(n As Integer) As String
        ' The recursive CTE counts i from 1 to n. For n = 70 it inserts books 1001 to 1070, titled
        ' "Titel 1" to "Titel 70", all lent to reader 1 on the same day.
        Return "INSERT INTO tLeser (LNR, FNAME, VNAME, ORT, LGR) VALUES (1, 'Huber', 'Anna', 'Musterort', 'A');" &
               "WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i+1 FROM n WHERE i<" & n & ") INSERT INTO tBuch (BUCHNR, SYS, TITEL, LNR, VERLDAT) " &
               "SELECT 1000+i, 'ALLG', 'Titel ' || i, 1, '2026-01-10 00:00:00' FROM n;"
    End Function

    Private Shared Function Seiten(s As String) As String()
        ' pdftotext ends every page with a form feed. Without the TrimEnd, "a\fb\f" would split
        ' into three parts, the last one empty, instead of {"a", "b"}.
        Return s.TrimEnd(ControlChars.FormFeed).Split(ControlChars.FormFeed)
    End Function

    <Fact>
    Public Sub Lange_Liste_geht_auf_der_naechsten_Seite_weiter_bis_zur_Seitengrenze()
        Dim m = Mahnliste(Leiter(VieleEntlehnt(70)))
        Dim p = Seiten(Drucke(Ui.Klick(m.cmdDruck)))
        Assert.Equal(2, p.Length)
        ' The " {" after the number keeps "Titel 1" apart from "Titel 10" to "Titel 19".
        Assert.Contains("Titel 1 {", p(0))
        ' Page 1 holds the reader's line and Titel 1 to 61 (those below the paper's edge under Mono are cut off).
        Assert.Contains("Titel 62 {", p(1).Split(ControlChars.Lf).First(Function(z) z.Contains("Titel")))
        Assert.Contains("Titel 70 {", p(1))
        Assert.DoesNotContain("Titel 1 {", p(1))
        ' A page limit of 1 must stop the print after page 1, so the titles that page 2 held are
        ' missing.
        p = Seiten(Drucke(Ui.Klick(m.cmdDruck), sSeiten:="1"))
        Assert.Single(p)
        Assert.DoesNotContain("Titel 70 {", p(0))
    End Sub

    <Fact>
    Public Sub Liste_die_genau_eine_Seite_fuellt_druckt_keine_leere_Seite()
        ' 59 titles make 62 lines (n + 3). The print must have one page only, with no empty page
        ' after it.
        Dim m = Mahnliste(Leiter(VieleEntlehnt(59)))
        Assert.Single(Seiten(Drucke(Ui.Klick(m.cmdDruck))))
    End Sub

    <Fact>
    Public Sub Statistik_Medienbestand()
        Dim f = Leiter(Medien)
        Ui.Auf(Sub() f.txtVonS.Text = "01.01.2026")
        Dim st = Assert.IsType(Of fMbnStatistik)(Klick(f, f.cmdMedienS))
        Dim s = Drucke(Ui.Klick(st.cmdDruck))
        Assert.Contains("Medienbestand", s)
        Assert.Contains("ALLG", s)
    End Sub

    <Fact>
    Public Sub Systematik_quer()
        Dim f = Leiter("INSERT INTO tSys (SYS, SYSBEM, OGR, MART, MAHN1, MAHN2, BEZB1N, BEZB2N, BEZB1A, BEZB2A) VALUES ('ROM', 'Romane', 'ALLG', 'Buch', 4, 8, 0, 0, 0, 0);")
        Dim sy = Assert.IsType(Of fMbnSys)(Klick(f, f.cmdSysGeb))
        Dim t0 = Date.UtcNow
        Dim s = Drucke(Ui.Klick(sy.cmdDruck))
        Assert.Contains("Systematik und Gebühren", s)
        Assert.Contains("Romane", s)
        ' pdfinfo reports the page size as width x height, so 841 before 595 means a landscape
        ' page.
        Assert.Contains("841 x 595", Lauf("pdfinfo", """" & Pdfs(t0).Last().FullName & """"))
    End Sub

    <Fact>
    Public Sub Obergruppen_und_alle_Medienarten()
        Dim f = Leiter("INSERT INTO tMedArt (MART) VALUES ('DVD'); INSERT INTO tOgr (OGR, OGRBEM, RESD) VALUES ('KIND', 'Kinderbücher', 2);")
        Dim o = Assert.IsType(Of fMbnOgrMa)(Klick(f, f.cmdOgrMa))
        Dim s = Drucke(Ui.Klick(o.cmdDruck))
        Assert.Contains("Buch", s)
        Assert.Contains("DVD", s)
        Assert.Contains("Kinderbücher", s)
    End Sub

    <Fact>
    Public Sub Lesergruppen_und_Orte()
        Dim f = Leiter("INSERT INTO tLgr (LGR, LGRBEM, BEZMP, AKTMP) VALUES ('K', 'Kinder', 1, 1); INSERT INTO tPlz (ORT, PLZ) VALUES ('Au', 6874);")
        Dim l = Assert.IsType(Of fMbnLgrOrt)(Klick(f, f.cmdLgrOrt))
        Dim s = Drucke(Ui.Klick(l.cmdDruck))
        Assert.Contains("Lesergruppen und Orte", s)
        Assert.Contains("Kinder", s)
        Assert.Contains("6874", s)
    End Sub

    <Fact>
    Public Sub Freie_Mediennummern()
        Dim f = Leiter(Medien)
        Ui.Auf(Sub()
                   f.rbtFreieMedien.Checked = True
                   f.txtVonFN.Text = "1"
                   f.txtBisFN.Text = "9"
               End Sub)
        Dim fn = Assert.IsType(Of fMbnFreiNum)(Klick(f, f.cmdFreieNummern))
        Dim s = Drucke(Ui.Klick(fn.cmdDruck))
        Assert.Contains("Nicht belegte Mediennummern von 1 bis 9", s)
        ' Books 5 and 6 exist, so the free numbers from 1 to 9 are 1, 2, 3, 4, 7, 8 and 9. The "
        ' +" pattern allows for any column spacing.
        Assert.Matches("1 +2 +3 +4 +7 +8 +9", s)
    End Sub

    <Fact>
    Public Sub Inventur()
        ' Only book 5 is marked as inventoried, so book 6 must not be printed.
        Dim f = Leiter(Medien & "UPDATE tBuch SET INVENT=1 WHERE BUCHNR=5;")
        Dim i = Assert.IsType(Of fMbnInventur)(Klick(f, f.cmdInventur))
        Dim s = Drucke(Ui.Klick(i.cmdDruck))
        Assert.Contains("Bereits inventarisierte Medien", s)
        ' Every column on the paper, the last one ("Syst." before "Platz") whole.
        Assert.Matches("Buch Nr\. +Titel +Autor +Syst\. +Platz", s)
        Assert.Matches("5 +Der Zauberberg +Mann +ALLG +R1", s)
        Assert.DoesNotContain("Das Schloss", s)
    End Sub

    <Fact>
    Public Sub Ausgelagerte_Medien_auf_zwei_Seiten()
        ' 80 removed media are more than one page holds. The trailing space in "Titel 1 " keeps it
        ' apart from "Titel 10" and up on page 2.
        Dim f = Leiter("WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i+1 FROM n WHERE i<80) INSERT INTO tBuchWeg (BUCHNR, SYS, TITEL, AUTOR, PLATZEXT, AUSDAT) " &
                       "SELECT 1000+i, 'ALLG', 'Titel ' || i, 'Autor', 'Lager', '2026-03-01 00:00:00' FROM n;")
        Dim a = Assert.IsType(Of fMbnAusgelagert)(Klick(f, f.cmdAuslagern))
        Dim p = Seiten(Drucke(Ui.Klick(a.cmdDruck)))
        Assert.Equal(2, p.Length)
        Assert.Contains("Titel 1 ", p(0))
        Assert.DoesNotContain("Titel 1 ", p(1))
        Assert.Contains("Titel 80", p(1))
    End Sub

    <Fact>
    Public Sub Autorenliste()
        Dim f = Leiter("INSERT INTO tAutor (AUTOR) VALUES ('Kafka'), ('Mann');")
        Dim a = Assert.IsType(Of fMbnAutor)(Klick(f, f.cmdAutorenListe))
        Dim s = Drucke(Ui.Klick(a.cmdDruck))
        Assert.Contains("Autorenliste", s)
        Assert.Contains("Kafka", s)
        Assert.Contains("Mann", s)
    End Sub

    <Fact>
    Public Sub Ergaenzungsbibliothek()
        Dim f = Leiter(Medien & "UPDATE tBuch SET WABU='Land' WHERE BUCHNR=6;")
        Dim w = Assert.IsType(Of fMbnWabu)(Klick(f, f.cmdKillWabuM))
        Dim s = Drucke(Ui.Klick(w.cmdDruck))
        Assert.Contains("Zur Rückgabe bereite Medien", s)
        Assert.Contains("Das Schloss", s)
        Assert.DoesNotContain("Der Zauberberg", s)
    End Sub

    <Fact>
    Public Sub Auslaufende_Zeitkarten_auf_zwei_Seiten()
        ' 80 readers get a time card that ends 10 days from today. "Leser1 X" does not match
        ' "Leser10 X", so the check sees reader 1 alone.
        Dim f = Leiter("WITH RECURSIVE n(i) AS (SELECT 1 UNION ALL SELECT i+1 FROM n WHERE i<80) INSERT INTO tLeser (LNR, FNAME, VNAME, ORT, LGR, JK) " &
                       "SELECT i, 'Leser' || i, 'X', 'Musterort', 'A', '" & Today.AddDays(10).ToString("yyyy-MM-dd") & " 00:00:00' FROM n;")
        Dim z = Assert.IsType(Of fMbnZkAus)(Klick(f, f.cmdJkEnd))
        Dim j = Assert.IsType(Of fMbnJKEB)(Ui.Klick(z.cmdZeitKBald))
        Dim p = Seiten(Drucke(Ui.Klick(j.cmdDruck)))
        Assert.Equal(2, p.Length)
        Assert.Contains("Leser1 X", p(0))
        Assert.DoesNotContain("Leser1 X", p(1))
        Assert.Contains("Leser80 X", p(1))
    End Sub

    <Fact>
    Public Sub Exportliste()
        Dim f = Leiter(Leser)
        Dim x = Assert.IsType(Of fMbnExport)(Klick(f, f.cmdExportB))
        ' The export is written to Benutzer.txt first, and the list of exported readers is printed
        ' afterwards.
        Assert.Null(Ui.Datei(Ui.Klick(x.cmdExport), Path.Combine(sOrdner, "Benutzer.txt")))
        Dim s = Drucke(Ui.Klick(x.cmdDruck))
        Assert.Contains("Benutzerdaten exportieren", s)
        Assert.Contains("1: Huber Anna", s)
        Assert.Contains("2: Berger Max", s)
    End Sub

    <Fact>
    Public Sub Importliste()
        Dim f = Leiter(Medien)
        Dim sDatei = Path.Combine(sOrdner, "Import.txt")
        ' Each line holds a number, a tab, "ALLG", six tabs, a title and 25 tabs. Book 5 already
        ' exists and 7 does not. Range(8, 79) adds the numbers 8 to 86, so the file has 81 lines
        ' in all.
        File.WriteAllLines(sDatei, {"5" & vbTab & "ALLG" & New String(ControlChars.Tab, 6) & "Doppelt" & New String(ControlChars.Tab, 25),
                                    "7" & vbTab & "ALLG" & New String(ControlChars.Tab, 6) & "Der Process" & New String(ControlChars.Tab, 25)}.
                       Concat(Enumerable.Range(8, 79).Select(Function(n) n & vbTab & "ALLG" & New String(ControlChars.Tab, 6) & "Titel " & n & New String(ControlChars.Tab, 25))))
        Dim i = Assert.IsType(Of fMbnImport)(Klick(f, f.cmdImportM))
        Assert.Null(Ui.Datei(Ui.Klick(i.cmdImport), sDatei))
        ' 81 lines go on on a second page.
        Dim p = Seiten(Drucke(Ui.Klick(i.cmdDruck)))
        Assert.Equal(2, p.Length)
        Assert.Matches("\* +5", p(0))
        Assert.Matches("7 Der Process", p(0))
        Assert.Matches("86 Titel 86", p(1))
    End Sub
End Class
