' Looks up the bibliographic data of a book by ISBN from one of two web catalogs and returns it as
' a tyBuchDaten. SucheISBN picks the source by flOBW. The first path loads a search page, extracts
' a medium number, loads that medium's tagged record text, decodes entities, maps its tag lines
' onto the fields via Mab2Buch and MabText, and then caps field lengths. The second path loads a
' result page, cuts out the record block and reads fields between fixed HTML markers. HoleWebText
' performs every download and reports any failure as "---", which each of its callers checks.
Imports System.Net

Public Class INET

#Region "Konstanten, Typen"
    Private Const TIMOUT As Int16 = 2
    ''' <summary>
    ''' Removed from the cut-out record HTML of the second path before its fields are parsed.
    ''' </summary>
    Private Const KART As String = "¬"
    Private Const OBWIP As String = "78.46.148.248"

    Private Const OBWURL1 As String = "http://www.biblio.at/literatur/rezensionen/opac.html"
    Private Const OBWURL2 As String = "?action=search&nachname=&isbn="
    ''' <summary>
    ''' The trimmed ISBN goes between OBWURL and OBWURL3 to build the first path's search request.
    ''' </summary>
    Private Const OBWURL As String = OBWURL1 & OBWURL2

    Private Const OBWURL3 As String = "&vorname=&schlagwort1=&titel="
    ''' <summary>
    ''' The extracted medium number is appended to this; the response is the tagged record text that
    ''' Mab2Buch reads.
    ''' </summary>
    Private Const OBWMAB As String = "http://www.biblio.at/rezonline/ajax.php?action=mab2&medid="
    Private Const ZKIP As String = "85.214.56.24"
    Private Const ZKURL1 As String = "http://z3950.de/zack/cgi/nph-z1"
    Private Const ZKURL2 As String = "?p=1;f=text;e=B;s=f;term_1="
    ''' <summary>
    ''' The second path requests ZKURL &amp; trimmed ISBN &amp; ZKURL3.
    ''' </summary>
    Private Const ZKURL As String = ZKURL1 & ZKURL2
    Private Const ZKURL3 As String = ";use_1=7;use_5=100;bool_1=%40and;term_2=;use_2=4;use_6=1;d=voeb;d=gbv_oevk;d=kobv_se;d=gbv;d=fub;d=uni-duesseldorf;r=10;dup=1;.cgifields2=bool_1;Action=Suchen;.cgifields=d"

    ''' <summary>
    ''' Value type, so an assignment such as hResult = hBuch copies every field. All fields are
    ''' Strings. Neither parser assigns sISBN, so it keeps the "" from BuchLeer in every result.
    ''' </summary>
    Public Structure tyBuchDaten
#Region "Objekte des Mediums"
        Public sISBN As String
        Public sTitel As String
        Public sTitel2 As String
        Public sReihe As String
        Public sBand As String
        Public sAutor As String
        Public sAutor2 As String
        Public sAutor3 As String
        Public sPers1 As String
        Public sPers2 As String
        Public sPers3 As String
        Public sVerf As String
        Public sVerlag As String
        Public sVerlOrt As String
        Public sUmfang As String
        Public sBeilag As String
        Public sAufl As String
        Public sEJahr As String
        Public sBBem As String
        Public sSw As String
#End Region
    End Structure

#End Region ' Konstanten, Typen
#Region "Such-Funktionen"
    Public Shared Function SucheISBN(sISBN As String) As tyBuchDaten
        Dim wc As New WebClient
        Dim sHtml As String
        Dim hResult, hBuch As tyBuchDaten
        Dim iIdx1, iIdx2 As Integer
        Dim sObwId, sMab As String

        'Struktur der bibliotheksspezifischen Mediendaten leeren, Titel ungültig
        BuchLeer(hBuch)
        ' hResult keeps this copy until a path finishes, so every early Return yields the emptied
        ' record with sTitel "---".
        hBuch.sTitel = "---"
        hResult = hBuch

        iIdx1 = 1
        iIdx2 = 1
        sObwId = "0"
        sMab = "---"
        If flOBW Then
            sHtml = HoleWebText(OBWURL & Trim(sISBN) & OBWURL3)
            If sHtml <> "---" Then
                'OEBIB Webseite, sObwId ist eine 6-7-stellige Mediennummer
                iIdx1 = InStr(1000, sHtml, "id=""medium-tabs-", CompareMethod.Text) + 15
                iIdx2 = InStr(iIdx1 + 1, sHtml, """ class", CompareMethod.Text) - 1
                If iIdx1 > 10 And iIdx2 > iIdx1 Then
                    sObwId = sHtml.Substring(iIdx1, iIdx2 - iIdx1)
                Else
                    sHtml = "---"
                    Return hResult
                End If
                'hier muss sMab = mab sein
                sMab = HoleWebText(OBWMAB & Trim(sObwId))
                If sMab = "---" Then
                    Return hResult
                End If
                sMab = HTML2Umlaut(sMab)
                ' Only this path calls BegrenzeTextLaenge. The second path returns its fields at
                ' whatever length the page delivers.
                hBuch = Mab2Buch(sMab)
                BegrenzeTextLaenge(hBuch)
                hResult = hBuch
            End If
        Else
            'ZACK Webseite, hier ist sHtml gleich die fertige Web-Buchanzeige
            sHtml = HoleWebText(ZKURL & Trim(sISBN) & ZKURL3)
            If sHtml <> "---" Then
                'Leer oder gültig
                iIdx1 = InStr(1000, sHtml, "class=""record book""", CompareMethod.Text)
                ' The record block runs from the "record book" marker up to the lk0 span. Both
                ' searches start late (1000 and iIdx1 + 10), so a marker before those positions is
                ' not found.
                iIdx2 = InStr(iIdx1 + 10, sHtml, "span id=""lk0""", CompareMethod.Text)
                If iIdx1 > 10 And iIdx2 > iIdx1 Then
                    sHtml = sHtml.Substring(iIdx1, iIdx2 - iIdx1)
                Else
                    sHtml = "---"
                    Return hResult
                End If
                'Ergebnis liegt vor
                sHtml = sHtml.Replace(KART, "")
                sHtml = sHtml.Replace("&amp;", "&")
                ' Fills hBuch in place. If its parsing throws, it shows a message box and returns
                ' normally, so the fields it set before the error are returned alongside those
                ' still holding their emptied values.
                HoleBuchdatenZack(sHtml, hBuch)
                hResult = hBuch
            End If
        End If
        Return hResult
    End Function

    Private Shared Sub BuchLeer(ByRef hBuch As tyBuchDaten)
        hBuch.sISBN = ""
        hBuch.sTitel = ""
        hBuch.sTitel2 = ""
        hBuch.sReihe = ""
        hBuch.sBand = ""
        hBuch.sAutor = ""
        hBuch.sAutor2 = ""
        hBuch.sAutor3 = ""
        hBuch.sPers1 = ""
        hBuch.sPers2 = ""
        hBuch.sPers3 = ""
        hBuch.sVerf = ""
        hBuch.sVerlag = ""
        hBuch.sVerlOrt = ""
        hBuch.sUmfang = ""
        hBuch.sBeilag = ""
        hBuch.sAufl = ""
        hBuch.sEJahr = ""
        hBuch.sBBem = ""
        hBuch.sSw = ""
    End Sub

    ''' <summary>
    ''' Each failure of the download, whether network, HTTP or URL, is caught and turned into the
    ''' string "---". Callers test for that value instead of handling exceptions.
    ''' </summary>
    Private Shared Function HoleWebText(sUrl As String) As String
        Dim wc As New WebClient  ' WebClient.DownloadFile hatte leichte Verzögerungen!
        With wc
        Try
            .Encoding = System.Text.Encoding.Default 'Windows-1252
            ' NoCacheNoStore makes each lookup go to the server and keeps the response out of the
            ' cache.
            .CachePolicy = New System.Net.Cache.RequestCachePolicy(System.Net.Cache.RequestCacheLevel.NoCacheNoStore)
            HoleWebText = wc.DownloadString(sUrl)
        Catch ex As Exception
            HoleWebText = "---"
        End Try
    End With
    End Function

    ''' <summary>
    ''' Reads author, title, publisher, year and subjects from the record block in that order. Every
    ''' marker is searched from position 20. Each offset adds the marker length minus one to the
    ''' 1-based InStr result, which gives the 0-based index after the marker. The following "&lt;/"
    ''' minus one gives the 0-based index of the closing "&lt;".
    ''' </summary>
    Private Shared Sub HoleBuchdatenZack(sHtml As String, ByRef hBuch As tyBuchDaten)
        'Buch-Daten mit einfachen/schnellen String-Methoden aus dem HTML-Text lesen
        Try
            Dim iTag As Integer = 20
            Dim iIdx1, iIdx2, iIdx3, iIdx4 As Integer

            ' The marker is 9 characters long. If it starts at position 50, iIdx1 = 58, the
            ' 0-based index of the first author character.
            iIdx1 = InStr(iTag, sHtml, """author"">", CompareMethod.Text) + 8
            iIdx2 = InStr(iIdx1, sHtml, "</", CompareMethod.Text) - 1

            AutorTrennen(sHtml.Substring(iIdx1, iIdx2 - iIdx1), hBuch)
            'ISBN nicht im Lagerverwaltungsfenster

            iIdx1 = InStr(iTag, sHtml, """title"">", CompareMethod.Text) + 7
            iIdx4 = InStr(iIdx1, sHtml, "</", CompareMethod.Text) - 1
            TitelTrennen(sHtml.Substring(iIdx1, iIdx4 - iIdx1), hBuch)

            ' The marker is 12 characters long, so +10 lands on its closing ">". The substring
            ' therefore starts at iIdx1 + 1 and, with length iIdx2 - iIdx1, includes the "<" of
            ' the closing tag. VerlagTrennen's Length - 2 drops that character again.
            iIdx1 = InStr(iTag, sHtml, """publisher"">", CompareMethod.Text) + 10
            iIdx2 = InStr(iIdx1, sHtml, "</", CompareMethod.Text) - 1
            VerlagTrennen(sHtml.Substring(iIdx1 + 1, iIdx2 - iIdx1), hBuch)

            iIdx2 = InStr(iTag, sHtml, """year"">", CompareMethod.Text) + 6
            iIdx3 = InStr(iIdx2, sHtml, "</", CompareMethod.Text) - 1
            Dim sEjahr As String = sHtml.Substring(iIdx2, iIdx3 - iIdx2)
            hBuch.sEJahr = sEjahr

            'Struktur nicht ganz klar, Wichtig ist alleine der Beschreibungstext
            iIdx1 = InStr(iTag, sHtml, """subjects"">", CompareMethod.Text) + 10
            iIdx3 = InStr(iIdx1, sHtml, "</", CompareMethod.Text) - 1
            Dim sSw As String
            ' If "subjects" is missing, iIdx1 becomes 0 + 10 = 10. That is not past the year
            ' position, so sSw becomes "". Subjects are read only when their marker lies after the
            ' year.
            If iIdx1 > iIdx2 + 7 Then
                sSw = sHtml.Substring(iIdx1, iIdx3 - iIdx1)
            Else
                sSw = ""
            End If
            hBuch.sSw = sSw
        Catch ex As Exception
            MsgBox("Fehler in der Reihenfolge der Mediendaten" & vbCrLf & ex.Message, vbCritical, "Suchfehler")
        End Try

    End Sub

    ''' <summary>
    ''' Splits at the first ";" found from position 2 onward, provided its 0-based index is above 2.
    ''' For example, "Mann, Thomas;Mann, Heinrich" has ";" at index 12, giving sAutor "Mann, Thomas"
    ''' and sAutor2 "Mann, Heinrich". Any further authors stay in sAutor2, and sAutor3 is untouched.
    ''' </summary>
    Private Shared Sub AutorTrennen(sA As String, ByRef hBuch As tyBuchDaten)
        Dim iIdx1, iL As Integer

        iL = sA.Length - 1
        iIdx1 = InStr(2, sA, ";", CompareMethod.Text) - 1
        If iIdx1 > 2 Then
            hBuch.sAutor = sA.Substring(0, iIdx1)
            hBuch.sAutor2 = sA.Substring(iIdx1 + 1, iL - iIdx1)
        Else
            hBuch.sAutor = sA
            hBuch.sAutor2 = ""
        End If
    End Sub

    ''' <summary>
    ''' The text after "/" becomes sVerf. The text before it is split at ":". Example: "Haus: Roman
    ''' / Meier" has ":" at position 5 and "/" at 13. That gives sVerf " Meier", sT1 "Haus: Roman ",
    ''' sTitel "Haus:" (the colon is kept) and sTitel2 " Roman ".
    ''' </summary>
    Private Shared Sub TitelTrennen(sT As String, ByRef hBuch As tyBuchDaten)
        Dim iIdx1, iIdx2 As Integer
        Dim iL As Integer
        Dim sT1 As String

        iL = sT.Length
        'Zerlege: verfremdung = "ein Abend mensch zu sein; Brecht, Bertolt:/ Brecht, Bertolt [Mitarb.] Romane, Gedichte, Dramen, Schriften zur Politik und Gesellschaft."
        'mit Titel: Titel1 : Titel2 = Verfremdung
        iIdx1 = InStr(2, sT, ":", CompareMethod.Text)
        'Titel = Titel1
        iIdx2 = InStr(2, sT, "/", CompareMethod.Text)
        If iIdx2 > 2 Then
            hBuch.sVerf = sT.Substring(iIdx2, iL - iIdx2)
            sT1 = sT.Substring(0, iIdx2 - 1)
        Else
            hBuch.sVerf = ""
            sT1 = sT
        End If
        If iIdx1 > 2 Then
            iL = sT1.Length
            hBuch.sTitel2 = sT1.Substring(iIdx1, iL - iIdx1)
            hBuch.sTitel = sT1.Substring(0, iIdx1)
        Else ' kein Titel2
            hBuch.sTitel = sT1
            hBuch.sTitel2 = ""
        End If
    End Sub

    ''' <summary>
    ''' Example: "Berlin: Verlag&lt;" has length 15, so iL = 13, and ":" at position 7 gives iIdx1 =
    ''' 6. sVerlOrt becomes "Berlin" and sVerlag becomes Substring(7, 7) = " Verlag", leaving out
    ''' the trailing "&lt;".
    ''' </summary>
    Private Shared Sub VerlagTrennen(sV As String, ByRef hBuch As tyBuchDaten)
        Dim iIdx1, iL As Integer

        iL = sV.Length - 2
        iIdx1 = InStr(2, sV, ":", CompareMethod.Text) - 1
        If iIdx1 > 2 Then
            hBuch.sVerlOrt = sV.Substring(0, iIdx1)
            hBuch.sVerlag = sV.Substring(iIdx1 + 1, iL - iIdx1)
        Else
            hBuch.sVerlOrt = sV
            hBuch.sVerlag = ""
        End If
    End Sub

    ''' <summary>
    ''' Applied only to the record text of the first path before Mab2Buch. &amp;not; is dropped
    ''' entirely, &amp;eacute; becomes a plain "e", and the square-bracket entities become spaces.
    ''' </summary>
    Private Shared Function HTML2Umlaut(sHtml As String) As String
        ' &amp; is replaced before the umlaut entities, so a doubly escaped "&amp;auml;" also ends
        ' as "ä". Entities not listed stay as they are.
        Return sHtml.Replace("&not;", "").Replace("&amp;", "&").Replace("&Auml;", "Ä").Replace("&auml;", "ä").Replace("&Ouml;", "Ö").Replace("&ouml;", "ö").Replace("&Uuml;", "Ü").Replace("&uuml;", "ü").Replace("&szlig;", "ß").Replace("&eacute;", "e").Replace("&comma;", ",").Replace("&colon;", ":").Replace("&period;", ".").Replace("&rsqb;", "]").Replace("&lbrack;", " ").Replace("&rbrack;", " ").Replace("&quest;", "?")
    End Function

    ''' <summary>
    ''' Fills each field from the record line carrying the given tag. Every field except sISBN gets
    ''' a String, "" when the tag is absent, which BegrenzeTextLaenge relies on when it reads
    ''' .Length.
    ''' </summary>
    Private Shared Function Mab2Buch(ByRef sMab As String) As tyBuchDaten
        Dim hBuch As tyBuchDaten
        Dim sT, sA, sB As String
        BuchLeer(hBuch)

        sA = Trim(MabText(sMab, "100"))
        sB = MabText(sMab, "100b")
        ' If tag 100 is empty, the 100b value becomes the author and sPers1 stays empty.
        If sA <> "" Then
            hBuch.sAutor = sA
            hBuch.sPers1 = sB
        Else
            hBuch.sAutor = sB
            hBuch.sPers1 = ""
        End If
        hBuch.sAutor2 = MabText(sMab, "104")
        hBuch.sPers2 = MabText(sMab, "104b")
        hBuch.sAutor3 = MabText(sMab, "108")
        hBuch.sPers3 = MabText(sMab, "108b")
        hBuch.sTitel = Trim(MabText(sMab, "331")) 'Hauptreihe nur Titel 1
        sT = Trim(MabText(sMab, "335")) 'Hauptreihe nur Titel 1
        'Roman = römischen Zahlen für Band N oder weggelassen
        If sT.ToUpper = "ROMAN" Then
            sT = ""
        End If
        hBuch.sTitel2 = sT 'Hauptreihe nur Titel 1
        hBuch.sVerf = MabText(sMab, "359")
        hBuch.sReihe = MabText(sMab, "360")
        hBuch.sBand = MabText(sMab, "455")
        hBuch.sAufl = MabText(sMab, "403")
        sT = MabText(sMab, "410") 'Wiederholung in Verlag
        ' The square brackets are removed from the place text before it is stored in sVerlOrt.
        sT = sT.Replace("[", "")
        sT = sT.Replace("]", "")
        hBuch.sVerlOrt = sT
        hBuch.sVerlag = MabText(sMab, "412")
        hBuch.sEJahr = MabText(sMab, "425")
        hBuch.sUmfang = MabText(sMab, "433")
        hBuch.sBBem = MabText(sMab, "501")
        hBuch.sBeilag = MabText(sMab, "529")

        hBuch.sSw = FindeObwStichwort(sMab)
        Mab2Buch = hBuch
    End Function

    ''' <summary>
    ''' Returns the rest of the line after the 4-character tag, or "". Example: for "331 Titel"
    ''' followed by vbLf, "331 " is found at 2 in the LF-prefixed text, the next LF in sMAB is at
    ''' 10, and Mid(sMAB, 5, 5) = "Titel".
    ''' </summary>
    Private Shared Function MabText(ByRef sMAB As String, ByRef sM As String) As String
        Dim sT As String = ""
        Dim i1, iNl As Integer
        Dim sNewLine As String = vbLf

        If sM.Length < 4 Then
            ' A 3-character tag gets a trailing space so that "100" does not also match "100b".
            ' With a literal argument, only the temporary passed ByRef is changed.
            sM = sM & " " 'Tags immer auf 4 Stellen
        End If
        iNl = 0
        ' The leading vbLf shifts every position by one. i1 is thus the 1-based position in sMAB
        ' of the tag plus one, and i1 + 3 is the first character after the tag. The first
        ' occurrence anywhere is taken, not only one at a line start.
        i1 = InStr(1, sNewLine & sMAB, sM, CompareMethod.Text)
        If i1 > 0 Then
            iNl = InStr(i1, sMAB, sNewLine, CompareMethod.Binary)
            ' A value is taken only if a vbLf follows and the line holds more than the tag, so a
            ' last line without a terminating vbLf yields "".
            If i1 > 1 And iNl - i1 > 4 Then
                sT = Mid(sMAB, i1 + 3, iNl - i1 - 3)
            End If
        End If
        MabText = sT
    End Function

    ''' <summary>
    ''' Takes everything from the first "902 11." up to "&lt;/text" and turns each later "902 11."
    ''' inside it into "; ". For example, "902 11.Krimi" LF "902 11.Wien&lt;/text" becomes "Krimi",
    ''' the LF, then "; Wien". Line breaks stay in the result.
    ''' </summary>
    Private Shared Function FindeObwStichwort(sMAB As String) As String
        'Im MAB-Text die Schlagwörter extrahieren
        Dim sSw As String = ""
        Dim iIdx1, iIdx2 As Integer

        FindeObwStichwort = ""
        iIdx1 = InStr(2, sMAB, "902 11.", CompareMethod.Text)
        ' Catches both not-found (0) and matches in the first 10 characters.
        If iIdx1 < 11 Then
            Exit Function
        End If
        iIdx2 = InStr(iIdx1, sMAB, "</text", CompareMethod.Text)
        ' "902 11." has 7 characters, so +6 gives the 0-based index after it. The -1 gives the
        ' 0-based index of "<".
        iIdx1 = iIdx1 + 6
        iIdx2 = iIdx2 - 1
        If iIdx2 > iIdx1 Then
            'String-Addition ohne CType hier ok, sind schon Strings, Length ist Integer
            sSw = sSw + sMAB.Substring(iIdx1, iIdx2 - iIdx1)
        End If
        sSw = sSw.Replace("902 11.", "; ")
        FindeObwStichwort = sSw
    End Function

    ''' <summary>
    ''' Truncates the fields to fixed maximum lengths: 39 for authors, persons and publisher, 29 for
    ''' place, 19 for edition, 79 for each title and 249 for sVerf. Other fields are not limited.
    ''' Every field it reads must be non-null, which Mab2Buch guarantees.
    ''' </summary>
    Private Shared Sub BegrenzeTextLaenge(ByRef hBuch As tyBuchDaten)
        Dim sT As String
        If hBuch.sAutor.Length > 39 Then
            sT = hBuch.sAutor
            hBuch.sAutor = sT.Substring(0, 39)
        End If
        If hBuch.sAutor2.Length > 39 Then
            sT = hBuch.sAutor2
            hBuch.sAutor2 = sT.Substring(0, 39)
        End If
        If hBuch.sAutor3.Length > 39 Then
            sT = hBuch.sAutor3
            hBuch.sAutor3 = sT.Substring(0, 39)
        End If

        'Personen
        If hBuch.sPers1.Length > 39 Then
            sT = hBuch.sPers1
            hBuch.sPers1 = sT.Substring(0, 39)
        End If
        If hBuch.sPers2.Length > 39 Then
            sT = hBuch.sPers2
            hBuch.sPers2 = sT.Substring(0, 39)
        End If
        If hBuch.sPers3.Length > 39 Then
            sT = hBuch.sPers3
            hBuch.sPers3 = sT.Substring(0, 39)
        End If

        'Lidnr,  nicht überprüft
        'Verf,  nicht überprüft
        'Literaturverzeichnis,  nicht überprüft
        If hBuch.sVerf.Length > 249 Then
            sT = hBuch.sVerf
            hBuch.sVerf = sT.Substring(0, 249)
        End If

        'Titel
        If hBuch.sTitel.Length > 79 Then
            sT = hBuch.sTitel
            hBuch.sTitel = sT.Substring(0, 79)
        End If
        If hBuch.sTitel2.Length > 79 Then
            sT = hBuch.sTitel2
            hBuch.sTitel2 = sT.Substring(0, 79)
        End If

        'Verlag
        If hBuch.sVerlag.Length > 39 Then
            sT = hBuch.sVerlag
            hBuch.sVerlag = sT.Substring(0, 39)
        End If
        If hBuch.sVerlOrt.Length > 29 Then
            sT = hBuch.sVerlOrt
            hBuch.sVerlOrt = sT.Substring(0, 29)
        End If
        If hBuch.sAufl.Length > 19 Then
            sT = hBuch.sAufl
            hBuch.sAufl = sT.Substring(0, 19)
        End If
    End Sub

    Private Function SucheIP(sUrl As String) As String

        SucheIP = ""
    End Function

    Private Function HoleHttpText(sUrl As String) As String
        HoleHttpText = "---"
    End Function

    Private Sub DoMAB2()
    End Sub

    Private Shared Function StripTitel(ByRef sTitel As String) As String
        'Verfremdet Verf; Brecht, Bertolt / Brecht, Bertolt [Mitarb.] ...
        StripTitel = ""
    End Function

    Private Sub DieWichtigstenMAB2codes()
        'Siehe  IMOB_Sibiliographic_Data/Bibliographic_Data.pdf
    End Sub

    Private Sub TestISBN()
        fMbnMedium.txtIsbn.Text = "9783453266247"
        fMbnMedium.txtIsbn.Text = "3-547-71056-1"
        fMbnMedium.txtIsbn.Text = "3-257-06474-8"
        fMbnMedium.txtIsbn.Text = "9783785725351"
        fMbnMedium.txtIsbn.Text = "9783770775514"
        fMbnMedium.txtIsbn.Text = "9783407793331"
        fMbnMedium.txtIsbn.Text = "9783896031853"
        fMbnMedium.txtIsbn.Text = "9783480219032" 'Grimm
        fMbnMedium.txtIsbn.Text = "3772358748"
        fMbnMedium.txtIsbn.Text = "9782222222222"
    End Sub
#End Region
End Class
