' Writes database tables out as tab-separated text files into a given directory, one file per
' table and one private method per file. Each method takes the same path: it opens a StreamWriter
' that overwrites its file in the system default ANSI encoding, writes a fixed header line, runs a
' SELECT on the shared OleDb connection cnDB, and builds one line per row read in a StringBuilder.
' Each field is followed by a space and a tab, and the last field has no tab, so columns line up
' with the header by position. The methods share only cnDB, which must be open, and each closes
' its reader before returning, so they can be called one after another on that connection.
Partial Public Class fMikroBibN
    Inherits System.Windows.Forms.Form


#Region "Private Methode"

    ''' <summary>
    ''' Exports every row of tRes, ordered by LNR and then BUCHNR, to tRes.txt in sDir. For example,
    ''' a row with LNR 12, BUCHNR 345 and a null RESDAT becomes the line "12 ", tab, "345 ", tab,
    ''' followed by nothing.
    ''' </summary>
    Private Sub ResExport(ByVal sDir As String)
        Dim sSB As New System.Text.StringBuilder
        ' The False argument truncates any existing tRes.txt instead of appending to it. The path
        ' is joined with a backslash, so sDir is expected without a trailing separator.
        Dim swTRes As New System.IO.StreamWriter(sDir & "\tRes.txt", False, System.Text.Encoding.Default)

        Dim sSql As String
        Dim sZeile As String
        Dim sSp As String = vbTab

        ' The header names keep the same order as the appends in the loop below, and a reader of
        ' the file matches columns by that position.
        sZeile = "LNR " & sSp & "BUCHNR " & sSp & "RESDAT "
        swTRes.WriteLine(sZeile)

        ' The ORDER BY keeps the output stable between runs, so two exports of the same data can
        ' be compared line by line.
        sSql = "SELECT LNR,BUCHNR,RESDAT FROM tRes ORDER BY LNR,BUCHNR;"
        Using cmdTRes As New OleDb.OleDbCommand(sSql, cnDB)
            Dim dtrTRes As OleDb.OleDbDataReader

            dtrTRes = cmdTRes.ExecuteReader()
            ' If the table is empty, the loop is skipped and the file holds only the header line.
            If dtrTRes.HasRows Then
                Do While dtrTRes.Read() = True
                    ' The builder is reused across rows, so it is cleared here; without this each
                    ' line would also contain all the earlier rows.
                    sSB.Remove(0, sSB.Length)

                    sSB.Append(dtrTRes.Item("LNR") & " " & sSp)
                    sSB.Append(dtrTRes.Item("BUCHNR") & " " & sSp)
                    sZeile = ""
                    ' RESDAT is the only column in this export that is checked for DBNull. A null
                    ' becomes an empty field. Any other value goes through the implicit conversion
                    ' to String, so its text form follows that conversion.
                    If Not IsDBNull(dtrTRes.Item("RESDAT")) Then sZeile = dtrTRes.Item("RESDAT")
                    sSB.Append(sZeile)
                    swTRes.WriteLine(sSB.ToString)
                Loop
            End If
            ' The reader is closed before the command is disposed, which frees cnDB for the next
            ' export's command.
            dtrTRes.Close()
        End Using
        ' Close flushes the buffered text to disk. Until then, the file may be missing its last
        ' lines.
        swTRes.Close()
        swTRes.Dispose()
    End Sub

    ''' <summary>
    ''' Writes the tGeb header and at most one data line. Only the first row of the unordered SELECT
    ''' * is read, so if tGeb holds several rows, the database decides which one is exported.
    ''' </summary>
    Private Sub GebExport(ByVal sDir As String)
        Dim sSB As New System.Text.StringBuilder
        Dim swTGeb As New System.IO.StreamWriter(sDir & "\tGeb.txt", False, System.Text.Encoding.Default)

        Dim sSql As String
        Dim sZeile As String
        Dim sSp As String = vbTab

        sZeile = "KULANZ " & sSp & "VORAUS " & sSp & "EINGEB " & sSp & "JKGEB " & sSp & "NOEURO " & sSp & "GEBZR1 "
        swTGeb.WriteLine(sZeile)

        sSql = "SELECT * FROM tGeb;"
        Using cmdTGeb As New OleDb.OleDbCommand(sSql, cnDB)
            Dim dtrTGeb As OleDb.OleDbDataReader

            dtrTGeb = cmdTGeb.ExecuteReader()
            If dtrTGeb.HasRows Then
                ' HasRows guarantees that this single Read lands on a row, so its return value is
                ' not needed here.
                dtrTGeb.Read()
                sSB.Remove(0, sSB.Length)

                ' None of the six tGeb columns is checked for DBNull; each value is concatenated
                ' with the space and tab as it comes from the reader.
                sSB.Append(dtrTGeb.Item("KULANZ") & " " & sSp)
                sSB.Append(dtrTGeb.Item("VORAUS") & " " & sSp)
                sSB.Append(dtrTGeb.Item("EINGEB") & " " & sSp)
                sSB.Append(dtrTGeb.Item("JKGEB") & " " & sSp)
                sSB.Append(dtrTGeb.Item("NOEURO") & " " & sSp)
                ' GEBZR1 closes the line, so it gets no trailing space or tab.
                sSB.Append(dtrTGeb.Item("GEBZR1"))
                swTGeb.WriteLine(sSB.ToString)
            End If
            dtrTGeb.Close()
        End Using
        swTGeb.Close()
        swTGeb.Dispose()
    End Sub

    ''' <summary>
    ''' Applies the same one-row pattern as GebExport to the four listed tAkt columns. The SELECT
    ''' names its columns but has no ORDER BY, so the first row returned is the one written.
    ''' </summary>
    Private Sub AktExport(ByVal sDir As String)
        Dim sSB As New System.Text.StringBuilder
        Dim swTAkt As New System.IO.StreamWriter(sDir & "\tAkt.txt", False, System.Text.Encoding.Default)

        Dim sSql As String
        Dim sZeile As String
        Dim sSp As String = vbTab

        sZeile = "AKTNAM " & sSp & "AKTSTART " & sSp & "AKTEND " & sSp & "AKTAKT"
        swTAkt.WriteLine(sZeile)

        sSql = "SELECT AKTNAM,AKTSTART,AKTEND,AKTAKT FROM tAkt;"
        Using cmdTAkt As New OleDb.OleDbCommand(sSql, cnDB)
            Dim dtrTAkt As OleDb.OleDbDataReader

            dtrTAkt = cmdTAkt.ExecuteReader()
            If dtrTAkt.HasRows Then
                dtrTAkt.Read()
                sSB.Remove(0, sSB.Length)

                sSB.Append(dtrTAkt.Item("AKTNAM") & " " & sSp)
                sSB.Append(dtrTAkt.Item("AKTSTART") & " " & sSp)
                sSB.Append(dtrTAkt.Item("AKTEND") & " " & sSp)
                sSB.Append(dtrTAkt.Item("AKTAKT"))
                swTAkt.WriteLine(sSB.ToString)
            End If
            dtrTAkt.Close()
        End Using
        swTAkt.Close()
        swTAkt.Dispose()
    End Sub

    ''' <summary>
    ''' Writes the tCfg header and up to two data lines. The first row is written with all 15 header
    ''' columns. The second row is written with only its first seven, CFGIX through BIBMAIL.
    ''' </summary>
    Private Sub CfgExport(ByVal sDir As String)
        Dim sSB As New System.Text.StringBuilder
        Dim swTCfg As New System.IO.StreamWriter(sDir & "\tCfg.txt", False, System.Text.Encoding.Default)

        Dim sSql As String
        Dim sZeile As String
        Dim sSp As String = vbTab

        ' These 15 names describe the first data line only. The second data line stops after
        ' BIBMAIL.
        sZeile = "CFGIX " & sSp & "BIBBEZ " & sSp & "BIBORT " & sSp & "BIBADR " & sSp & "BIBTEL " & sSp & "BIBTEL2 " & sSp & "BIBMAIL " & sSp &
                "BIBWEB " & sSp & "BKZ " & sSp & "TMA " & sSp & "TRAEGER " & sSp & "PWADMIN " & sSp & "PWBETR " & sSp & "BIBENTL " & sSp & "BIBBEM"
        swTCfg.WriteLine(sZeile)

        sSql = "SELECT * FROM tCfg;"
        Using cmdTCfg As New OleDb.OleDbCommand(sSql, cnDB)
            Dim dtrTCfg As OleDb.OleDbDataReader

            dtrTCfg = cmdTCfg.ExecuteReader()
            If dtrTCfg.HasRows Then
                dtrTCfg.Read()
                sSB.Remove(0, sSB.Length)

                sSB.Append(dtrTCfg.Item("CFGIX") & " " & sSp)
                sSB.Append(dtrTCfg.Item("BIBBEZ") & " " & sSp)
                ' Each nullable column resets sZeile to an empty string before its check. Without
                ' the reset, a null would repeat the previous column's value.
                sZeile = ""
                If Not IsDBNull(dtrTCfg.Item("BIBORT")) Then sZeile = dtrTCfg.Item("BIBORT")
                sSB.Append(sZeile & " " & sSp)

                sZeile = ""
                If Not IsDBNull(dtrTCfg.Item("BIBADR")) Then sZeile = dtrTCfg.Item("BIBADR")
                sSB.Append(sZeile & " " & sSp)

                sZeile = ""
                If Not IsDBNull(dtrTCfg.Item("BIBTEL")) Then sZeile = dtrTCfg.Item("BIBTEL")
                sSB.Append(sZeile & " " & sSp)

                sZeile = ""
                If Not IsDBNull(dtrTCfg.Item("BIBTEL2")) Then sZeile = dtrTCfg.Item("BIBTEL2")
                sSB.Append(sZeile & " " & sSp)

                sZeile = ""
                If Not IsDBNull(dtrTCfg.Item("BIBMAIL")) Then sZeile = dtrTCfg.Item("BIBMAIL")
                sSB.Append(sZeile & " " & sSp)

                sZeile = ""
                If Not IsDBNull(dtrTCfg.Item("BIBWEB")) Then sZeile = dtrTCfg.Item("BIBWEB")
                sSB.Append(sZeile & " " & sSp)

                sZeile = ""
                If Not IsDBNull(dtrTCfg.Item("BKZ")) Then sZeile = dtrTCfg.Item("BKZ")
                sSB.Append(sZeile & " " & sSp)

                sZeile = ""
                If Not IsDBNull(dtrTCfg.Item("TMA")) Then sZeile = dtrTCfg.Item("TMA")
                sSB.Append(sZeile & " " & sSp)

                sZeile = ""
                If Not IsDBNull(dtrTCfg.Item("TRAEGER")) Then sZeile = dtrTCfg.Item("TRAEGER")
                sSB.Append(sZeile & " " & sSp)

                ' The password columns are never written as stored values. A non-null value is
                ' replaced by eight asterisks, and a null stays empty, so the file shows only
                ' whether a password is set.
                sZeile = "********"
                If IsDBNull(dtrTCfg.Item("PWADMIN")) Then sZeile = ""
                sSB.Append(sZeile & " " & sSp)

                ' PWBETR is masked the same way as PWADMIN.
                sZeile = "********"
                If IsDBNull(dtrTCfg.Item("PWBETR")) Then sZeile = ""
                sSB.Append(sZeile & " " & sSp)

                ' BIBENTL is appended without a DBNull check, unlike the columns around it.
                sSB.Append(dtrTCfg.Item("BIBENTL") & " " & sSp)

                sZeile = ""
                If Not IsDBNull(dtrTCfg.Item("BIBBEM")) Then sZeile = dtrTCfg.Item("BIBBEM")
                ' BIBBEM ends the first line with a space but no tab, which matches the last
                ' header name.
                sSB.Append(sZeile & " ")
                swTCfg.WriteLine(sSB.ToString)

                ' Moves to the next row of the unordered SELECT *. Its values are written as the
                ' second data line.
                dtrTCfg.Read()

                ' The builder is cleared again so that the second line starts empty. It repeats
                ' the first seven columns' pattern and ends at BIBMAIL, so this line has fewer
                ' fields than the header.
                sSB.Remove(0, sSB.Length)
                sSB.Append(dtrTCfg.Item("CFGIX") & " " & sSp)
                sSB.Append(dtrTCfg.Item("BIBBEZ") & " " & sSp)

                sZeile = ""
                If Not IsDBNull(dtrTCfg.Item("BIBORT")) Then sZeile = dtrTCfg.Item("BIBORT")
                sSB.Append(sZeile & " " & sSp)

                sZeile = ""
                If Not IsDBNull(dtrTCfg.Item("BIBADR")) Then sZeile = dtrTCfg.Item("BIBADR")
                sSB.Append(sZeile & " " & sSp)

                sZeile = ""
                If Not IsDBNull(dtrTCfg.Item("BIBTEL")) Then sZeile = dtrTCfg.Item("BIBTEL")
                sSB.Append(sZeile & " " & sSp)

                sZeile = ""
                If Not IsDBNull(dtrTCfg.Item("BIBTEL2")) Then sZeile = dtrTCfg.Item("BIBTEL2")
                sSB.Append(sZeile & " " & sSp)

                sZeile = ""
                If Not IsDBNull(dtrTCfg.Item("BIBMAIL")) Then sZeile = dtrTCfg.Item("BIBMAIL")
                sSB.Append(sZeile)
                swTCfg.WriteLine(sSB.ToString)

            End If
            dtrTCfg.Close()
        End Using
        swTCfg.Close()
        swTCfg.Dispose()
    End Sub

    ''' <summary>
    ''' Exports every row of tBuchWeg, ordered by BUCHNR, to tBuchLager.txt as 36 tab-separated
    ''' columns. The same header and null handling as the other exports apply.
    ''' </summary>
    Private Sub BuchLagerExport(ByVal sDir As String)
        Dim sSB As New System.Text.StringBuilder
        Dim swTBuchLager As New System.IO.StreamWriter(sDir & "\tBuchLager.txt", False, System.Text.Encoding.Default)

        Dim sSql As String
        Dim sZeile As String
        Dim sSp As String = vbTab

        ' The order of these 36 names must match the order of the appends in the loop. BBEM and
        ' PLATZEXT have no trailing space before their tab, unlike the other names.
        sZeile = "BUCHNR " & sSp &
                "SYS " & sSp &
                "PLATZ " & sSp &
                "AUTOR " & sSp &
                "AUTOR2 " & sSp &
                "AUTOR3 " & sSp &
                "VERF " & sSp &
                "PERS1 " & sSp &
                "PERS2 " & sSp &
                "PERS3 " & sSp &
                "TITEL " & sSp &
                "TITEL2 " & sSp &
                "BAND " & sSp &
                "REIHE " & sSp &
                "UREIHE " & sSp &
                "UMFANG " & sSp &
                "ISBN " & sSp &
                "VERLAG " & sSp &
                "VERLORT " & sSp &
                "AUFL " & sSp &
                "EJAHR " & sSp &
                "BEILAG " & sSp &
                "ZUDAT " & sSp &
                "LNR " & sSp &
                "VERLDAT " & sSp &
                "ARDAT " & sSp &
                "ENTLA " & sSp &
                "ENTLJ " & sSp &
                "WABU " & sSp &
                "INVENT " & sSp &
                "BMARK " & sSp &
                "ANNOT " & sSp &
                "SCHLW " & sSp &
                "BBEM" & sSp &
                "PLATZEXT" & sSp &
                "AUSDAT"
        swTBuchLager.WriteLine(sZeile)

        ' The rows come from tBuchWeg, even though the output file is named tBuchLager.txt.
        ' Ordering by BUCHNR keeps the lines in book-number order.
        sSql = "SELECT * FROM tBuchWeg ORDER BY BUCHNR;"
        Using cmdTBuchLag As New OleDb.OleDbCommand(sSql, cnDB)
            Dim dtrTBuchLager As OleDb.OleDbDataReader

            dtrTBuchLager = cmdTBuchLag.ExecuteReader()
            If dtrTBuchLager.HasRows Then
                Do While dtrTBuchLager.Read() = True
                    sSB.Remove(0, sSB.Length)

                    ' BUCHNR, SYS, TITEL, ENTLA, ENTLJ, INVENT and BMARK are appended without a
                    ' DBNull check. Every other column goes through the reset-and-check pattern
                    ' that starts below.
                    sSB.Append(dtrTBuchLager.Item("BUCHNR") & " " & sSp)
                    sSB.Append(dtrTBuchLager.Item("SYS") & " " & sSp)

                    ' Resetting sZeile before each check means that a null column yields an empty
                    ' field instead of the value of the column before it.
                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("PLATZ")) Then sZeile = dtrTBuchLager.Item("PLATZ")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("AUTOR")) Then sZeile = dtrTBuchLager.Item("AUTOR")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("AUTOR2")) Then sZeile = dtrTBuchLager.Item("AUTOR2")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("AUTOR3")) Then sZeile = dtrTBuchLager.Item("AUTOR3")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("VERF")) Then sZeile = dtrTBuchLager.Item("VERF")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("PERS1")) Then sZeile = dtrTBuchLager.Item("PERS1")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("PERS2")) Then sZeile = dtrTBuchLager.Item("PERS2")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("PERS3")) Then sZeile = dtrTBuchLager.Item("PERS3")
                    sSB.Append(sZeile & " " & sSp)

                    sSB.Append(dtrTBuchLager.Item("TITEL") & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("TITEL2")) Then sZeile = dtrTBuchLager.Item("TITEL2")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("BAND")) Then sZeile = dtrTBuchLager.Item("BAND")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("REIHE")) Then sZeile = dtrTBuchLager.Item("REIHE")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("UREIHE")) Then sZeile = dtrTBuchLager.Item("UREIHE")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("UMFANG")) Then sZeile = dtrTBuchLager.Item("UMFANG")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("ISBN")) Then sZeile = dtrTBuchLager.Item("ISBN")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("VERLAG")) Then sZeile = dtrTBuchLager.Item("VERLAG")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("VERLORT")) Then sZeile = dtrTBuchLager.Item("VERLORT")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("AUFL")) Then sZeile = dtrTBuchLager.Item("AUFL")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("EJAHR")) Then sZeile = dtrTBuchLager.Item("EJAHR")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("BEILAG")) Then sZeile = dtrTBuchLager.Item("BEILAG")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("ZUDAT")) Then sZeile = dtrTBuchLager.Item("ZUDAT")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    ' LNR is taken from the same row here. In this export it may be null and then
                    ' stays empty, while ResExport writes it unchecked.
                    If Not IsDBNull(dtrTBuchLager.Item("LNR")) Then sZeile = dtrTBuchLager.Item("LNR")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("VERLDAT")) Then sZeile = dtrTBuchLager.Item("VERLDAT")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("ARDAT")) Then sZeile = dtrTBuchLager.Item("ARDAT")
                    sSB.Append(sZeile & " " & sSp)

                    sSB.Append(dtrTBuchLager.Item("ENTLA") & " " & sSp)
                    sSB.Append(dtrTBuchLager.Item("ENTLJ") & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("WABU")) Then sZeile = dtrTBuchLager.Item("WABU")
                    sSB.Append(sZeile & " " & sSp)

                    sSB.Append(dtrTBuchLager.Item("INVENT") & " " & sSp)
                    sSB.Append(dtrTBuchLager.Item("BMARK") & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("ANNOT")) Then sZeile = dtrTBuchLager.Item("ANNOT")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("SCHLW")) Then sZeile = dtrTBuchLager.Item("SCHLW")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("BBEM")) Then sZeile = dtrTBuchLager.Item("BBEM")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("PLATZEXT")) Then sZeile = dtrTBuchLager.Item("PLATZEXT")
                    sSB.Append(sZeile & " " & sSp)

                    sZeile = ""
                    If Not IsDBNull(dtrTBuchLager.Item("AUSDAT")) Then sZeile = dtrTBuchLager.Item("AUSDAT")
                    ' AUSDAT is the last field, so it gets no trailing space or tab.
                    sSB.Append(sZeile)
                    swTBuchLager.WriteLine(sSB.ToString)
                Loop
            End If
            ' Closing the reader releases cnDB before the command is disposed at End Using.
            dtrTBuchLager.Close()
        End Using
        ' Close flushes the remaining buffered lines so that the file holds every exported row.
        swTBuchLager.Close()
        swTBuchLager.Dispose()
    End Sub

    Private Sub BeschreibungZurEntlehnung()
    End Sub

    Private Sub BeschreibungZurReservierung()
    End Sub

#End Region

End Class
