' Stand-in for the Access database engine (ACE/Jet through OLE DB), which can't be had here:
' turns the Access SQL the program sends into SQLite SQL (see OleDbConnection.vb).
Imports System.Globalization
Imports System.Text

Namespace Global.System.Data.OleDb

    Friend Module OleDbSql

        Private Enum Art
            Leer
            Wort
            Text
            Zeichen
        End Enum

        ''' <summary>Gives the SQLite statements for one Access statement; each ? becomes @p0, @p1, ...</summary>
        Friend Function Uebersetzen(sAccess As String) As List(Of String)
            Dim teile As New List(Of String), arten As New List(Of Art)
            Dim i As Integer = 0, nPar As Integer = 0
            Dim s As String = sAccess
            While i < s.Length
                Dim c As Char = s(i)
                If Char.IsWhiteSpace(c) Then
                    Dim j = i
                    While j < s.Length AndAlso Char.IsWhiteSpace(s(j)) : j += 1 : End While
                    teile.Add(" ") : arten.Add(Art.Leer) : i = j
                ElseIf c = "'"c OrElse c = """"c Then
                    Dim sb As New StringBuilder, j = i + 1
                    While j < s.Length
                        If s(j) = c Then
                            If j + 1 < s.Length AndAlso s(j + 1) = c Then
                                sb.Append(c) : j += 2 : Continue While
                            End If
                            Exit While
                        End If
                        sb.Append(s(j)) : j += 1
                    End While
                    teile.Add("'" & sb.ToString.Replace("'", "''") & "'") : arten.Add(Art.Text) : i = j + 1
                ElseIf c = "["c Then
                    Dim j = s.IndexOf("]"c, i)
                    If j < 0 Then j = s.Length - 1
                    teile.Add("[" & s.Substring(i + 1, j - i - 1).Replace(".", "].[") & "]") : arten.Add(Art.Wort) : i = j + 1
                ElseIf c = "#"c AndAlso s.IndexOf("#"c, i + 1) > 0 Then
                    Dim j = s.IndexOf("#"c, i + 1)
                    Dim d = Date.Parse(s.Substring(i + 1, j - i - 1), CultureInfo.InvariantCulture)
                    teile.Add("'" & d.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "' ") : arten.Add(Art.Text) : i = j + 1
                ElseIf c = "?"c Then
                    teile.Add("@p" & nPar) : arten.Add(Art.Wort) : nPar += 1 : i += 1
                ElseIf Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "."c Then
                    Dim j = i
                    While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "_"c OrElse s(j) = "."c) : j += 1 : End While
                    teile.Add(s.Substring(i, j - i)) : arten.Add(Art.Wort) : i = j
                Else
                    teile.Add(c) : arten.Add(Art.Zeichen) : i += 1
                End If
            End While

            Dim sLimit As String = ""
            For k = 0 To teile.Count - 1
                ' a & b: Access treats Null as "" when joining text
                If arten(k) = Art.Zeichen AndAlso teile(k) = "&" Then
                    teile(k) = "||"
                    For Each r In {-1, 1}
                        Dim m = k + r
                        If m >= 0 AndAlso m < teile.Count AndAlso arten(m) = Art.Leer Then m += r
                        If m >= 0 AndAlso m < teile.Count AndAlso Not teile(m).StartsWith("ifnull(") Then teile(m) = "ifnull(" & teile(m) & ",'')"
                    Next
                ElseIf arten(k) = Art.Wort AndAlso String.Equals(teile(k), "TOP", StringComparison.OrdinalIgnoreCase) AndAlso k + 2 < teile.Count AndAlso IsNumeric(teile(k + 2)) Then
                    ' Access TOP n also returns every row that ties with the n-th row in the ORDER
                    ' BY, whereas the LIMIT written here cuts the result at exactly n rows.
                    sLimit = " LIMIT " & teile(k + 2)
                    teile(k) = "" : teile(k + 2) = ""
                ElseIf arten(k) = Art.Wort AndAlso String.Equals(teile(k), "First", StringComparison.OrdinalIgnoreCase) AndAlso k + 1 < teile.Count AndAlso teile(k + 1) = "(" Then
                    ' First(x) becomes the bare (x). In an aggregate query SQLite takes such a
                    ' bare column from an arbitrary row of the group, not from the group's first
                    ' row as the Access First function does.
                    teile(k) = ""
                End If
            Next

            Dim sSql = String.Concat(teile).Trim()
            If sSql.EndsWith(";") Then sSql = sSql.Substring(0, sSql.Length - 1).TrimEnd()
            sSql &= sLimit

            Dim liste As New List(Of String)
            ' ALTER TABLE t ADD a x, b y: SQLite adds one column per statement
            Dim m2 = RegularExpressions.Regex.Match(sSql, "^(ALTER\s+TABLE\s+\S+\s+ADD\s+)(.*)$", RegularExpressions.RegexOptions.IgnoreCase Or RegularExpressions.RegexOptions.Singleline)
            If m2.Success Then
                Dim nTiefe = 0, nStart = 0, sRest = m2.Groups(2).Value
                For k = 0 To sRest.Length
                    If k = sRest.Length OrElse (sRest(k) = ","c AndAlso nTiefe = 0) Then
                        liste.Add(m2.Groups(1).Value & sRest.Substring(nStart, k - nStart).Trim())
                        nStart = k + 1
                    ElseIf sRest(k) = "("c Then
                        nTiefe += 1
                    ElseIf sRest(k) = ")"c Then
                        nTiefe -= 1
                    End If
                Next
            Else
                liste.Add(sSql)
            End If
            Return liste
        End Function

    End Module

End Namespace
