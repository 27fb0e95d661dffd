''' <summary>
''' The ISBN lookup in the web catalogues, against the running stand-in (stubs/Katalog).
''' The program's WebClient reaches it as its proxy: KATALOG_PROXY, else http://127.0.0.1:8017.
''' </summary>
Public Class KatalogTests
    ''' <summary>
    ''' Sets the process-wide default proxy, so the program's web requests during these tests reach
    ''' the catalogue stub, with KATALOG_PROXY overriding the local default. xUnit builds a fresh
    ''' instance for each test, so this also restores the proxy after the test that points it at
    ''' port 9.
    ''' </summary>
    Public Sub New()
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy(If(Environment.GetEnvironmentVariable("KATALOG_PROXY"), "http://127.0.0.1:8017"))
    End Sub

    ''' <summary>The administrator's switch "Internet" is set; the new-medium form from the Medien tab.</summary>
    Private Function NeuesMedium() As fMbnMedium
        ' Turns the Internet switch on in the fresh database and makes OBW the preselected
        ' catalogue, which the first test checks through rbtOBW.
        NeueUmgebung("UPDATE tCfg SET BIBMAIL='internet' WHERE CFGIX=2;")
        Cfg("INet", "OBW")
        Dim f = Anmelden(bLeiter:=True)
        Ui.Auf(Sub() f.tbMbN.SelectedTab = f.tbMed)
        Return Assert.IsType(Of fMbnMedium)(Ui.Klick(f.cmdNeuM))
    End Function

    <Fact>
    Public Sub Internet_fuellt_das_Medium_aus_OBW_und_aus_ZACK()
        Dim m = NeuesMedium()
        Dim feld = Function(c As Control) Ui.Auf(Function() c.Text)
        Assert.True(Ui.Auf(Function() m.rbtOBW.Checked AndAlso m.cmdINet.Enabled))
        Ui.Auf(Sub() m.txtIsbn.Text = "978-3-7017-1234-2")
        Assert.Null(Ui.Klick(m.cmdINet))
        ' The hyphenated input comes back as its 13 bare digits: 978-3-7017-1234-2 becomes
        ' 9783701712342.
        Assert.Equal("9783701712342", feld(m.txtIsbn))
        Assert.Equal("Die Brücke über die Mur", feld(m.txtTitel))
        Assert.Equal("Grüner, Lena", feld(m.lstAutor))
        Assert.Equal("Weiß, Thomas", feld(m.lstAutor2))
        Assert.Equal("Murtal-Verlag; Graz", feld(m.lstVerlag))
        Assert.Equal("2019", feld(m.txtEJahr))
        Assert.Equal("312 S.", feld(m.txtUmfang))
        Assert.Equal("2. Aufl.", feld(m.txtAufl))

        Ui.Auf(Sub()
                   m.rbtZACK.Checked = True
                   m.txtIsbn.Text = "9783852860015"
               End Sub)
        Assert.Null(Ui.Klick(m.cmdINet))
        ' The radio choice is mirrored in the global flOBW, the same flag the last test sets
        ' directly to pick a catalogue.
        Assert.False(mMbnGlobal.flOBW)
        ' Leading and trailing spaces from the catalogue answer are expected to stay in the fields
        ' as delivered.
        Assert.Equal("Wiener Kaffeehäuser ", feld(m.txtTitel))
        Assert.Equal("Berger, Franz", feld(m.lstAutor))
        Assert.Equal("", feld(m.lstAutor2))
        Assert.Equal(" Huber & Sohn; Wien", feld(m.lstVerlag))
        Assert.Equal("2021", feld(m.txtEJahr))
        Assert.Equal("Wien", feld(m.txtSchlW))
    End Sub

    <Fact>
    Public Sub Leere_und_unbekannte_ISBN_aendern_nichts()
        Dim m = NeuesMedium()
        Assert.Null(Ui.Meldung(Ui.Klick(m.cmdINet), "Es wurder keine EAN/ISBN Nummer angegeben!"))
        Ui.Auf(Sub() m.txtIsbn.Text = "9783990000991")
        ' This ISBN is unknown in both catalogues, so OBW and ZACK give the same message and the
        ' title stays empty.
        Assert.Null(Ui.Meldung(Ui.Klick(m.cmdINet), "Zum Buch wurden keine Daten gefunden!"))
        Ui.Auf(Sub() m.rbtZACK.Checked = True)
        Assert.Null(Ui.Meldung(Ui.Klick(m.cmdINet), "Zum Buch wurden keine Daten gefunden!"))
        Assert.Equal("", Ui.Auf(Function() m.txtTitel.Text))
    End Sub

    <Fact>
    Public Sub Ohne_erreichbaren_Katalog_bleibt_der_Titel_ungueltig()
        ' Nothing listens on port 9 of this machine: every request fails.
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:9")
        ' A failed request yields a result whose title is ---, not an exception, for either
        ' catalogue.
        For Each bObw In {True, False}
            mMbnGlobal.flOBW = bObw
            Assert.Equal("---", INET.SucheISBN("9783701712342").sTitel)
        Next
    End Sub
End Class
