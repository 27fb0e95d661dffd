' Stand-in for the two web catalogues of the ISBN lookup (INET.vb), which can't be reached here:
' the OBW search page and its MAB2 record by medium id, and the ZACK result page. A small HTTP
' server on 127.0.0.1 that the program reaches as its proxy (http_proxy=http://127.0.0.1:PORT),
' so the program's fixed addresses arrive here unchanged. It answers from its own catalogue file
' (katalog.txt beside it: MAB2 records), read anew for each request; an ISBN it doesn't hold gets
' a page with no hit. The pages have the layout INET.vb parses: INET.vb looks for the hit only
' from the 1000th character on, so each page starts with a head and a search form longer than that.
' Start: mono Katalog.exe [port [catalogue file]] (port 8017, katalog.txt beside the exe).
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

''' <summary>
''' Accepts loopback connections in an endless loop and hands each one to a thread-pool work item,
''' which reads the request line and the headers up to the first blank line, leaves any body unread,
''' and builds a full address from the Host header when the target is only a path. Seite splits the
''' query on both '&amp;' and ';', keeps the first value of a repeated key, and chooses one of three
''' page builders by host plus path; any other address, or a known one with the wrong action, gets a
''' 404 page. The builders read records through Saetze, which parses the catalogue file again on
''' every call: lines starting with '#' are skipped, a blank line ends a record, and any other line
''' longer than four characters splits into a four-character tag and its value. ISBNs match on field
''' 540a after both sides are cut down to digits and X, so an input with neither matches nothing.
''' Each reply carries Connection: close, and the connection is disposed after that one response.
''' </summary>
Module Katalog
    Private sDatei As String

    Sub Main(args As String())
        Dim nPort = If(args.Length > 0, CInt(args(0)), 8017)
        sDatei = If(args.Length > 1, args(1), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "katalog.txt"))
        Dim server As New TcpListener(IPAddress.Loopback, nPort)
        server.Start()
        Console.WriteLine("Katalog auf http://127.0.0.1:" & nPort & "/ mit " & sDatei)
        Do
            Dim client = server.AcceptTcpClient()
            ThreadPool.QueueUserWorkItem(Sub(o)
                                             ' A broken request or connection ends only its own answer.
                                             Try
                                                 Beantworte(client)
                                             Catch ex As Exception
                                                 Console.WriteLine("Fehler: " & ex.Message)
                                             End Try
                                         End Sub)
        Loop
    End Sub

    Private Sub Beantworte(client As TcpClient)
        Using client
            Dim strom = client.GetStream()
            Dim leser As New StreamReader(strom, Encoding.ASCII)
            Dim zeile = leser.ReadLine()
            If zeile Is Nothing Then Return
            Dim sHost = ""
            Dim kopf = leser.ReadLine()
            Do While Not String.IsNullOrEmpty(kopf)
                If kopf.StartsWith("Host:", StringComparison.OrdinalIgnoreCase) Then sHost = kopf.Substring(5).Trim()
                kopf = leser.ReadLine()
            Loop
            ' Through a proxy the request names the whole address; directly only the path.
            Dim sZiel = zeile.Split(" "c)(1)
            Dim uri As New Uri(If(sZiel.StartsWith("/"), "http://" & sHost & sZiel, sZiel))
            Dim nStatus = 200
            Dim sSeite = Seite(uri)
            If sSeite Is Nothing Then
                nStatus = 404
                sSeite = "<html><body>Nicht gefunden</body></html>"
            End If
            Console.WriteLine(nStatus & " " & uri.ToString())
            Dim inhalt = Encoding.UTF8.GetBytes(sSeite)
            Dim antwort = Encoding.ASCII.GetBytes("HTTP/1.1 " & nStatus & If(nStatus = 200, " OK", " Not Found") & vbCrLf &
                                                  "Content-Type: text/html; charset=utf-8" & vbCrLf &
                                                  "Content-Length: " & inhalt.Length & vbCrLf &
                                                  "Connection: close" & vbCrLf & vbCrLf)
            strom.Write(antwort, 0, antwort.Length)
            strom.Write(inhalt, 0, inhalt.Length)
        End Using
    End Sub

    Private Function Seite(uri As Uri) As String
        ' ZACK separates its parameters with ';', OBW with '&'.
        Dim q As New Dictionary(Of String, String)
        For Each teil In uri.Query.TrimStart("?"c).Split({"&"c, ";"c}, StringSplitOptions.RemoveEmptyEntries)
            Dim i = teil.IndexOf("="c)
            If i > 0 AndAlso Not q.ContainsKey(teil.Substring(0, i)) Then q(teil.Substring(0, i)) = Uri.UnescapeDataString(teil.Substring(i + 1).Replace("+", " "))
        Next
        Dim wert = Function(k As String) If(q.ContainsKey(k), q(k), "")
        Select Case uri.Host & uri.AbsolutePath
            Case "www.biblio.at/literatur/rezensionen/opac.html"
                If wert("action") = "search" Then Return ObwSuche(wert("isbn"))
            Case "www.biblio.at/rezonline/ajax.php"
                If wert("action") = "mab2" Then Return ObwMab(wert("medid"))
            Case "z3950.de/zack/cgi/nph-z1"
                Return Zack(wert("term_1"))
        End Select
        Return Nothing
    End Function

    ''' <summary>The records of the file: each a list of (tag with indicator, value).</summary>
    Private Function Saetze() As List(Of List(Of KeyValuePair(Of String, String)))
        Dim alle As New List(Of List(Of KeyValuePair(Of String, String)))
        Dim satz As List(Of KeyValuePair(Of String, String)) = Nothing
        For Each z In File.ReadAllLines(sDatei, Encoding.UTF8)
            If z.StartsWith("#") Then Continue For
            If z.Trim() = "" Then
                satz = Nothing
            ElseIf z.Length > 4 Then
                If satz Is Nothing Then
                    satz = New List(Of KeyValuePair(Of String, String))
                    alle.Add(satz)
                End If
                satz.Add(New KeyValuePair(Of String, String)(z.Substring(0, 4), z.Substring(4)))
            End If
        Next
        Return alle
    End Function

    Private Function Feld(satz As List(Of KeyValuePair(Of String, String)), sTag As String) As String
        Return satz.Where(Function(f) f.Key = sTag).Select(Function(f) f.Value).FirstOrDefault()
    End Function

    Private Function Felder(satz As List(Of KeyValuePair(Of String, String)), ParamArray tags As String()) As String()
        Return satz.Where(Function(f) tags.Contains(f.Key)).Select(Function(f) f.Value).ToArray()
    End Function

    Private Function NurZiffern(s As String) As String
        Return New String(s.Where(Function(c) Char.IsDigit(c) OrElse c = "X"c OrElse c = "x"c).ToArray()).ToUpper()
    End Function

    Private Function MitIsbn(sIsbn As String) As List(Of List(Of KeyValuePair(Of String, String)))
        Dim s = NurZiffern(sIsbn)
        Return Saetze().Where(Function(r) s <> "" AndAlso Felder(r, "540a").Any(Function(i) NurZiffern(i) = s)).ToList()
    End Function

    Private Function Html(s As String) As String
        Return s.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;")
    End Function

    Private Function Seitenkopf(sTitel As String, sFormular As String) As String
        Return "<!DOCTYPE html>" & vbLf & "<html lang=""de"">" & vbLf & "<head>" & vbLf &
            "<meta charset=""utf-8"">" & vbLf & "<title>" & sTitel & "</title>" & vbLf &
            "<style>" & vbLf &
            "body { font-family: Verdana, Arial, sans-serif; font-size: 13px; margin: 0 2em; color: #222; }" & vbLf &
            "h1 { font-size: 18px; border-bottom: 1px solid #999; padding-bottom: 4px; }" & vbLf &
            "form { background: #f2f2f2; padding: 8px 12px; margin-bottom: 1em; }" & vbLf &
            "label { display: inline-block; width: 14em; margin: 2px 0; }" & vbLf &
            "input[type=text] { width: 16em; }" & vbLf &
            ".hinweis { color: #666; font-size: 11px; }" & vbLf &
            ".treffer, .record { border-top: 1px dotted #999; padding: 6px 0; }" & vbLf &
            ".author, .title, .publisher, .year, .subjects { display: block; }" & vbLf &
            ".title { font-weight: bold; }" & vbLf &
            "</style>" & vbLf & "</head>" & vbLf & "<body>" & vbLf &
            "<h1>" & sTitel & "</h1>" & vbLf & sFormular &
            "<p class=""hinweis"">Gesucht wird in den Titeldaten der angegebenen Kataloge. Die ISBN kann " &
            "mit oder ohne Bindestriche eingegeben werden.</p>" & vbLf
    End Function

    Private Function Eingabe(sName As String, sWert As String) As String
        Return "<label>" & sName & "</label><input type=""text"" name=""" & sName & """ value=""" & Html(sWert) & """><br>" & vbLf
    End Function

    ''' <summary>OBW: a search page; each hit carries its medium id in id="medium-tabs-NNN".</summary>
    Private Function ObwSuche(sIsbn As String) As String
        Dim treffer = MitIsbn(sIsbn)
        Dim sb As New StringBuilder(Seitenkopf("Rezensionen: Suche im Katalog",
            "<form action=""opac.html"" method=""get"">" & vbLf &
            "<input type=""hidden"" name=""action"" value=""search"">" & vbLf &
            Eingabe("nachname", "") & Eingabe("vorname", "") & Eingabe("titel", "") &
            Eingabe("schlagwort1", "") & Eingabe("isbn", sIsbn) &
            "<input type=""submit"" value=""Suchen"">" & vbLf & "</form>" & vbLf))
        If treffer.Count = 0 Then
            sb.Append("<p>Keine Treffer.</p>" & vbLf)
        Else
            sb.Append("<p>" & treffer.Count & " Treffer</p>" & vbLf)
            For Each r In treffer
                sb.Append("<div class=""treffer"">" & vbLf &
                          "<h2>" & Html(Feld(r, "331 ")) & "</h2>" & vbLf &
                          "<p>" & Html(String.Join("; ", Felder(r, "100 ", "104 ", "108 "))) & "</p>" & vbLf &
                          "<div id=""medium-tabs-" & Feld(r, "001 ") & """ class=""medium-tabs""><a href=""/rezonline/ajax.php?action=mab2&amp;medid=" &
                          Feld(r, "001 ") & """>MAB2</a></div>" & vbLf & "</div>" & vbLf)
            Next
        End If
        sb.Append("</body>" & vbLf & "</html>" & vbLf)
        Return sb.ToString()
    End Function

    ''' <summary>OBW: the MAB2 record of one medium id, one field a line, letters and signs as entities.</summary>
    Private Function ObwMab(sId As String) As String
        Dim sb As New StringBuilder("<textarea name=""mab2"" rows=""30"" cols=""80"" readonly>" & vbLf)
        For Each r In Saetze().Where(Function(s) Feld(s, "001 ") = sId.Trim())
            For Each f In r
                sb.Append(f.Key & Entitaeten(f.Value) & vbLf)
            Next
        Next
        sb.Append("</textarea>" & vbLf)
        Return sb.ToString()
    End Function

    Private Function Entitaeten(s As String) As String
        Return s.Replace("&", "&amp;").Replace("<", "&lt;").Replace(">", "&gt;").Replace("Ä", "&Auml;").Replace("ä", "&auml;").
            Replace("Ö", "&Ouml;").Replace("ö", "&ouml;").Replace("Ü", "&Uuml;").Replace("ü", "&uuml;").Replace("ß", "&szlig;").
            Replace("é", "&eacute;").Replace("¬", "&not;").Replace(",", "&comma;").Replace(":", "&colon;").Replace(".", "&period;").
            Replace("[", "&lbrack;").Replace("]", "&rbrack;").Replace("?", "&quest;")
    End Function

    ''' <summary>ZACK: one result page; each record a block of classed fields, the first followed by span lk0.</summary>
    Private Function Zack(sIsbn As String) As String
        Dim treffer = MitIsbn(sIsbn)
        Dim sb As New StringBuilder(Seitenkopf("ZACK Gateway: Ergebnisse",
            "<form action=""nph-z1"" method=""get"">" & vbLf & Eingabe("term_1", sIsbn) &
            String.Join("", {"voeb", "gbv_oevk", "kobv_se", "gbv", "fub", "uni-duesseldorf"}.Select(Function(d) "<label>" & d & "</label><input type=""checkbox"" name=""d"" value=""" & d & """ checked><br>" & vbLf)) &
            "<input type=""submit"" name=""Action"" value=""Suchen"">" & vbLf & "</form>" & vbLf))
        sb.Append("<p>" & treffer.Count & " Treffer für " & Html(sIsbn) & "</p>" & vbLf)
        For i = 0 To treffer.Count - 1
            Dim r = treffer(i)
            Dim sTitel = Feld(r, "331 ")
            If Feld(r, "335 ") IsNot Nothing Then sTitel &= ": " & Feld(r, "335 ")
            If Feld(r, "359 ") IsNot Nothing Then sTitel &= " / " & Feld(r, "359 ")
            Dim sVerlag = String.Join(": ", {Feld(r, "410 "), Feld(r, "412 ")}.Where(Function(s) s IsNot Nothing))
            sb.Append("<div class=""record book"">" & vbLf &
                      "<span class=""author"">" & Html(String.Join("; ", Felder(r, "100 ", "104 ", "108 "))) & "</span>" & vbLf &
                      "<span class=""title"">" & Html(sTitel) & "</span>" & vbLf &
                      "<span class=""publisher"">" & Html(sVerlag) & "</span>" & vbLf &
                      "<span class=""year"">" & Html(If(Feld(r, "425 "), "")) & "</span>" & vbLf)
            Dim sw = Felder(r, "902 ").Select(Function(s) If(s.StartsWith("11."), s.Substring(3), s)).ToArray()
            If sw.Length > 0 Then sb.Append("<span class=""subjects"">" & Html(String.Join("; ", sw)) & "</span>" & vbLf)
            sb.Append("</div>" & vbLf & "<span id=""lk" & i & """><a href=""nph-z1?p=" & (i + 1) & ";f=full"">Vollanzeige</a></span>" & vbLf)
        Next
        sb.Append("</body>" & vbLf & "</html>" & vbLf)
        Return sb.ToString()
    End Function
End Module
