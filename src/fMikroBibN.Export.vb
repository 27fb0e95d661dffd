' Dumps several database tables, one per method, into tab-separated text files inside a chosen
' directory, each file named after its table. Every export method repeats the same steps: it
' creates or overwrites the file in the system default encoding, writes a header row of column
' names, and runs a SELECT on the shared connection cnDB, sorted by the table's key. It then
' builds each row in a reused StringBuilder and writes it as one line. The methods share no state
' apart from cnDB, which must already be open because none of them opens or closes it. No method
' depends on another having run first.
Imports System.Data.OleDb
Imports System.IO

Partial Public Class fMikroBibN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes every row of tBuch to tBuch.txt in sDir, ordered by BUCHNR, as 35 tab-separated
    ''' fields per line. Each field except the last is followed by a space and a tab, so a line
    ''' holds 34 tabs.
    ''' </summary>
    Private Sub BuchExport(sDir As String)
        Dim sbRecord As New Text.StringBuilder
        ' VB strings have no escape sequences, so "\tBuch.txt" is a backslash followed by the file
        ' name, not a tab. Passing False overwrites any existing file instead of appending to it.
        Dim swDat As New StreamWriter(sDir & "\tBuch.txt", False, System.Text.Encoding.Default)

        Dim t1 As String = vbTab  'Tabulator als default
        Dim sHeader As String
        Dim sVal As String
        Dim sSQL As String

        ' The header names must stay in the same order as the Append calls below. A reader of the
        ' file matches columns only by position. Most names carry a trailing space, so a consumer
        ' that splits on tabs should trim.
        sHeader = "BUCHNR " & t1 & "SYS " & t1 & "PLATZ " & t1 & "AUTOR " & t1 & "AUTOR2 " & t1 & "AUTOR3 " & t1 & "VERF " & t1 &
           "PERS1 " & t1 & "PERS2 " & t1 & "PERS3 " & t1 & "TITEL " & t1 & "TITEL2 " & t1 & "BAND " & t1 & "REIHE " & t1 & "UREIHE " & t1 & "UMFANG " & t1 &
           "ISBN " & t1 & "VERLAG " & t1 & "VERLORT " & t1 & "AUFL " & t1 & "EJAHR " & t1 & "BEILAG " & t1 &
           "ZUDAT " & t1 & "LNR " & t1 & "VERLDAT " & t1 & "ARDAT " & t1 & "ENTLA " & t1 & "ENTLJ " & t1 &
           "WABU " & t1 & "INVENT " & t1 & "BMARK " & t1 & "ANNOT " & t1 & "SCHLW " & t1 & "BBEM" & t1 & "ARSALDO"
        swDat.WriteLine(sHeader)

        ' Columns are read by name rather than by ordinal. The column order that SELECT * returns
        ' therefore has no effect on the output, which is fixed by the sequence of Append calls
        ' alone.
        sSQL = "SELECT * FROM tBuch ORDER BY BUCHNR;"
        Using myCommandBu As New OleDb.OleDbCommand(sSQL, cnDB)
            Dim myReaderBu As OleDb.OleDbDataReader = myCommandBu.ExecuteReader
            ' If the table is empty, the loop is skipped and the file holds only the header line.
            If myReaderBu.HasRows = True Then
                Do While myReaderBu.Read
                    ' The same builder is reused for every row. Clearing it here keeps each line
                    ' from carrying the text of all earlier rows.
                    sbRecord.Remove(0, sbRecord.Length)

                    ' BUCHNR and SYS are appended straight from the reader, without the IsDBNull
                    ' guard that the optional columns below use.
                    sbRecord.Append(myReaderBu("BUCHNR") & " " & t1)
                    sbRecord.Append(myReaderBu("SYS") & " " & t1)

                    ' For the optional columns, a database null becomes an empty string, so the
                    ' field comes out as a single space before the tab. For example, PLATZ null
                    ' followed by AUTOR "Muster" yields " \tMuster \t". Assigning the Object to
                    ' the String sVal relies on VB's implicit conversion.
                    sVal = ""
                    If Not IsDBNull(myReaderBu("PLATZ")) Then
                        sVal = myReaderBu("PLATZ")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("AUTOR")) Then
                        sVal = myReaderBu("AUTOR")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("AUTOR2")) Then
                        sVal = myReaderBu("AUTOR2")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("AUTOR3")) Then
                        sVal = myReaderBu("AUTOR3")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("VERF")) Then
                        sVal = myReaderBu("VERF")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("PERS1")) Then
                        sVal = myReaderBu("PERS1")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("PERS2")) Then
                        sVal = myReaderBu("PERS2")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("PERS3")) Then
                        sVal = myReaderBu("PERS3")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    ' TITEL is treated like BUCHNR and goes into the line without a null guard.
                    sbRecord.Append(myReaderBu("TITEL") & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("TITEL2")) Then
                        sVal = myReaderBu("TITEL2")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("BAND")) Then
                        sVal = myReaderBu("BAND")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("REIHE")) Then
                        sVal = myReaderBu("REIHE")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("UREIHE")) Then
                        sVal = myReaderBu("UREIHE")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("UMFANG")) Then
                        sVal = myReaderBu("UMFANG")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("ISBN")) Then
                        sVal = myReaderBu("ISBN")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("VERLAG")) Then
                        sVal = myReaderBu("VERLAG")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("VERLORT")) Then
                        sVal = myReaderBu("VERLORT")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("AUFL")) Then
                        sVal = myReaderBu("AUFL")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("EJAHR")) Then
                        sVal = myReaderBu("EJAHR")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("BEILAG")) Then
                        sVal = myReaderBu("BEILAG")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    ' ZUDAT, VERLDAT and ARDAT pass through the implicit conversion to String, so
                    ' any date or number values are written in the current culture's format. A
                    ' later import must parse them with the same culture.
                    If Not IsDBNull(myReaderBu("ZUDAT")) Then
                        sVal = myReaderBu("ZUDAT")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("LNR")) Then
                        sVal = myReaderBu("LNR")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("VERLDAT")) Then
                        sVal = myReaderBu("VERLDAT")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("ARDAT")) Then
                        sVal = myReaderBu("ARDAT")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    ' ENTLA and ENTLJ, like INVENT and BMARK further down, are appended without a
                    ' null guard.
                    sbRecord.Append(myReaderBu("ENTLA") & " " & t1)
                    sbRecord.Append(myReaderBu("ENTLJ") & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("WABU")) Then
                        sVal = myReaderBu("WABU")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sbRecord.Append(myReaderBu("INVENT") & " " & t1)
                    sbRecord.Append(myReaderBu("BMARK") & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("ANNOT")) Then
                        sVal = myReaderBu("ANNOT")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("SCHLW")) Then
                        sVal = myReaderBu("SCHLW")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderBu("BBEM")) Then
                        sVal = myReaderBu("BBEM")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    ' ARSALDO is the last field and gets no trailing space or tab, so the line
                    ' ends directly after its value.
                    If Not IsDBNull(myReaderBu("ARSALDO")) Then
                        sVal = myReaderBu("ARSALDO")
                    End If
                    sbRecord.Append(sVal)

                    swDat.WriteLine(sbRecord.ToString)
                Loop
            End If
            ' The reader is not in its own Using block, so it is closed explicitly before the
            ' command is disposed at End Using.
            myReaderBu.Close()
        End Using
        ' Closing the writer flushes the buffered text to disk. Until this runs, the file may be
        ' incomplete.
        swDat.Close()
        swDat.Dispose()
    End Sub

    ''' <summary>
    ''' Writes the single AUTOR column of tAutor to tAutor.txt, sorted alphabetically, one value per
    ''' line under an "AUTOR" header line. No tabs or padding are added.
    ''' </summary>
    Private Sub AutorExport(sDir As String)
        Dim swDat As New StreamWriter(sDir & "\tAutor.txt", False, System.Text.Encoding.Default)
        swDat.WriteLine("AUTOR")

        Dim sSQL As String
        sSQL = "SELECT AUTOR FROM tAutor ORDER BY AUTOR;"
        Using myCommandAut As New OleDb.OleDbCommand(sSQL, cnDB)
            Dim myReaderAut As OleDb.OleDbDataReader = myCommandAut.ExecuteReader
            If myReaderAut.HasRows = True Then
                Do While myReaderAut.Read
                    ' The value is passed to WriteLine as an Object, so the writer outputs its
                    ' ToString text. A DBNull value gives an empty line.
                    swDat.WriteLine(myReaderAut("AUTOR"))
                Loop
            End If
            myReaderAut.Close()
        End Using
        swDat.Close()
        swDat.Dispose()
    End Sub

    ''' <summary>
    ''' Exports tSys to tSys.txt, ordered by SYS, as 12 tab-separated fields per line. It uses the
    ''' same layout rules as BuchExport: a space and a tab after every field except the last.
    ''' </summary>
    Private Sub SysExport(sDir As String)
        Dim sbRecord As New Text.StringBuilder
        Dim swDat As New StreamWriter(sDir & "\tSys.txt", False, System.Text.Encoding.Default)

        Dim t1 As String = vbTab  'Tabulator als default
        Dim sHeader As String
        Dim sSQL As String
        Dim sVal As String

        ' Unlike the book header, this header ends with a trailing space after BEZB2A, while the
        ' data lines end directly after the BEZB2A value.
        sHeader = "SYS " & t1 & "SYSBEM " & t1 & "OGR " & t1 & "MART " & t1 &
           "MAHN1 " & t1 & "MAHN2 " & t1 & "SYSJK " & t1 & "SYSMK " & t1 &
           "BEZB1N " & t1 & "BEZB2N " & t1 & "BEZB1A " & t1 & "BEZB2A "
        swDat.WriteLine(sHeader)

        sSQL = "SELECT * FROM tSys ORDER BY SYS;"
        Using myCommandService As New OleDb.OleDbCommand(sSQL, cnDB)
            Dim myReaderService As OleDb.OleDbDataReader = myCommandService.ExecuteReader
            If myReaderService.HasRows = True Then
                Do While myReaderService.Read
                    sbRecord.Remove(0, sbRecord.Length)

                    ' SYSBEM is the only guarded column in this table. The other ten go into the
                    ' line exactly as the reader returns them.
                    sbRecord.Append(myReaderService("SYS") & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderService("SYSBEM")) Then
                        sVal = myReaderService("SYSBEM")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sbRecord.Append(myReaderService("OGR") & " " & t1)
                    sbRecord.Append(myReaderService("MART") & " " & t1)
                    sbRecord.Append(myReaderService("MAHN1") & " " & t1)
                    sbRecord.Append(myReaderService("MAHN2") & " " & t1)
                    sbRecord.Append(myReaderService("SYSJK") & " " & t1)
                    sbRecord.Append(myReaderService("SYSMK") & " " & t1)
                    sbRecord.Append(myReaderService("BEZB1N") & " " & t1)
                    sbRecord.Append(myReaderService("BEZB2N") & " " & t1)
                    sbRecord.Append(myReaderService("BEZB1A") & " " & t1)
                    ' BEZB2A closes the line without a separator, which gives 11 tabs per data
                    ' line.
                    sbRecord.Append(myReaderService("BEZB2A"))

                    swDat.WriteLine(sbRecord.ToString)
                Loop
            End If
            myReaderService.Close()
        End Using
        swDat.Close()
        swDat.Dispose()
    End Sub

    ''' <summary>
    ''' Exports the three columns of tOgr to tOgr.txt, ordered by OGR. The SELECT names its columns
    ''' explicitly, so other columns in the table are left out.
    ''' </summary>
    Private Sub OgrExport(sDir As String)
        Dim sbRecord As New Text.StringBuilder
        Dim swDat As New StreamWriter(sDir & "\tOgr.txt", False, System.Text.Encoding.Default)

        Dim t1 As String = vbTab  'Tabulator als default
        Dim sHeader As String
        Dim sSQL As String
        Dim sVal As String

        sHeader = "OGR " & t1 & "OGRBEM " & t1 & "RESD "
        swDat.WriteLine(sHeader)

        sSQL = "SELECT OGR,OGRBEM,RESD FROM tOgr ORDER BY OGR;"
        Using myCommandOgr As New OleDb.OleDbCommand(sSQL, cnDB)
            Dim myReaderOgr As OleDb.OleDbDataReader = myCommandOgr.ExecuteReader
            If myReaderOgr.HasRows = True Then
                Do While myReaderOgr.Read
                    sbRecord.Remove(0, sbRecord.Length)

                    sbRecord.Append(myReaderOgr("OGR") & " " & t1)

                    ' A null OGRBEM turns into a bare space. For example, OGR "X", OGRBEM null and
                    ' RESD 5 produce the line "X \t \t5".
                    sVal = ""
                    If Not IsDBNull(myReaderOgr("OGRBEM")) Then
                        sVal = myReaderOgr("OGRBEM")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    ' RESD ends the line and takes no trailing separator.
                    sbRecord.Append(myReaderOgr("RESD"))
                    swDat.WriteLine(sbRecord.ToString)
                Loop
            End If
            myReaderOgr.Close()
        End Using
        swDat.Close()
        swDat.Dispose()
    End Sub

    ''' <summary>
    ''' Writes the MART column of tMedArt to tMedArt.txt, one value per line under a "MART" header
    ''' line. It follows the same pattern as AutorExport.
    ''' </summary>
    Private Sub MedArtExport(sDir As String)
        Dim swDat As New StreamWriter(sDir & "\tMedArt.txt", False, System.Text.Encoding.Default)
        swDat.WriteLine("MART")
        Dim sSQL As String
        sSQL = "SELECT MART FROM tMedArt ORDER BY MART;"
        Using myCommandMart As New OleDb.OleDbCommand(sSQL, cnDB)
            Dim myReaderMart As OleDb.OleDbDataReader = myCommandMart.ExecuteReader
            If myReaderMart.HasRows = True Then
                Do While myReaderMart.Read
                    swDat.WriteLine(myReaderMart("MART"))
                Loop
            End If
            myReaderMart.Close()
        End Using
        swDat.Close()
        swDat.Dispose()
    End Sub

    ''' <summary>
    ''' Exports tLeser to tLeser.txt, ordered by LNR, as 21 tab-separated fields per line with 20
    ''' tabs. The header order and the Append order below must match field for field.
    ''' </summary>
    Private Sub LeserExport(sDir As String)
        Dim sbRecord As New Text.StringBuilder
        Dim swDat As New StreamWriter(sDir & "\tLeser.txt", False, System.Text.Encoding.Default)

        Dim t1 As String = vbTab  'Tabulator als default
        Dim sHeader As String
        Dim sVal As String
        Dim sSQL As String

        sHeader = "LNR " & t1 & "ANREDE " & t1 & "FNAME " & t1 & "VNAME " & t1 & "STRASSE " & t1 & "ORT " & t1 & "TEL " & t1 & "EMAIL " & t1 & "GEBDAT " & t1 &
                "ANDAT " & t1 & "LGR " & t1 & "MITLESER " & t1 & "MAHN " & t1 & "JK " & t1 & "WIDENT " & t1 & "LENTLJ " & t1 & "LENTLA " & t1 &
                "ZULETZT " & t1 & "SALDO " & t1 & "LMARK " & t1 & "LBEM "
        swDat.WriteLine(sHeader)

        sSQL = "SELECT * FROM tLeser ORDER BY LNR;"
        Using myCommandLeser As New OleDb.OleDbCommand(sSQL, cnDB)
            Dim myReaderLeser As OleDb.OleDbDataReader = myCommandLeser.ExecuteReader
            If myReaderLeser.HasRows = True Then
                Do While myReaderLeser.Read
                    sbRecord.Remove(0, sbRecord.Length)

                    ' LNR, FNAME, ANDAT and LGR are appended without a null guard. Every other
                    ' column here is guarded and falls back to an empty string.
                    sbRecord.Append(myReaderLeser("LNR") & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderLeser("ANREDE")) Then
                        sVal = myReaderLeser("ANREDE")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sbRecord.Append(myReaderLeser("FNAME") & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderLeser("VNAME")) Then
                        sVal = myReaderLeser("VNAME")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderLeser("STRASSE")) Then
                        sVal = myReaderLeser("STRASSE")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderLeser("ORT")) Then
                        sVal = myReaderLeser("ORT")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderLeser("TEL")) Then
                        sVal = myReaderLeser("TEL")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderLeser("EMAIL")) Then
                        sVal = myReaderLeser("EMAIL")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    ' GEBDAT, like the later date-like fields, is converted to String with the
                    ' current culture, so its written form depends on the machine's regional
                    ' settings.
                    If Not IsDBNull(myReaderLeser("GEBDAT")) Then
                        sVal = myReaderLeser("GEBDAT")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sbRecord.Append(myReaderLeser("ANDAT") & " " & t1)
                    sbRecord.Append(myReaderLeser("LGR") & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderLeser("MITLESER")) Then
                        sVal = myReaderLeser("MITLESER")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderLeser("MAHN")) Then
                        sVal = myReaderLeser("MAHN")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderLeser("JK")) Then
                        sVal = myReaderLeser("JK")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderLeser("WIDENT")) Then
                        sVal = myReaderLeser("WIDENT")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderLeser("LENTLJ")) Then
                        sVal = myReaderLeser("LENTLJ")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderLeser("LENTLA")) Then
                        sVal = myReaderLeser("LENTLA")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderLeser("ZULETZT")) Then
                        sVal = myReaderLeser("ZULETZT")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    ' SALDO goes through the same implicit String conversion, so any decimal
                    ' separator follows the current culture.
                    If Not IsDBNull(myReaderLeser("SALDO")) Then
                        sVal = myReaderLeser("SALDO")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderLeser("LMARK")) Then
                        sVal = myReaderLeser("LMARK")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderLeser("LBEM")) Then
                        sVal = myReaderLeser("LBEM")
                    End If
                    ' LBEM is the last field and is appended without a space or tab.
                    sbRecord.Append(sVal)

                    swDat.WriteLine(sbRecord.ToString)
                Loop
            End If
            myReaderLeser.Close()
        End Using
        swDat.Close()
        swDat.Dispose()
    End Sub

    ''' <summary>
    ''' Exports the three columns of tPlz to tPlz.txt. Only GEMEINDE is guarded against null; ORT
    ''' and PLZ are appended directly.
    ''' </summary>
    Private Sub PlzExport(sDir As String)
        Dim sbRecord As New Text.StringBuilder
        Dim swDat As New StreamWriter(sDir & "\tPlz.txt", False, System.Text.Encoding.Default)

        Dim t1 As String = vbTab  'Tabulator als default
        Dim sHeader As String
        Dim sVal As String
        Dim sSQL As String

        sHeader = "ORT " & t1 & "PLZ " & t1 & "GEMEINDE "
        swDat.WriteLine(sHeader)

        ' Rows are sorted by ORT rather than PLZ, so rows that share a postal code need not be
        ' adjacent in the output.
        sSQL = "SELECT ORT,PLZ,GEMEINDE FROM tPlz ORDER BY ORT;"
        Using myCommandSys As New OleDb.OleDbCommand(sSQL, cnDB)
            Dim myReaderSys As OleDb.OleDbDataReader = myCommandSys.ExecuteReader
            If myReaderSys.HasRows = True Then
                Do While myReaderSys.Read
                    sbRecord.Remove(0, sbRecord.Length)

                    sbRecord.Append(myReaderSys("ORT") & " " & t1)
                    sbRecord.Append(myReaderSys("PLZ") & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderSys("GEMEINDE")) Then
                        sVal = myReaderSys("GEMEINDE")
                    End If
                    sbRecord.Append(sVal)
                    swDat.WriteLine(sbRecord.ToString)
                Loop
            End If
            myReaderSys.Close()
        End Using
        swDat.Close()
        swDat.Dispose()
    End Sub

    ''' <summary>
    ''' Exports tLgr to tLgr.txt, ordered by LGR, as four tab-separated fields. Only LGRBEM is
    ''' guarded against null.
    ''' </summary>
    Private Sub LgrExport(sDir As String)
        Dim sbRecord As New Text.StringBuilder
        Dim swDat As New StreamWriter(sDir & "\tLgr.txt", False, System.Text.Encoding.Default)

        Dim t1 As String = vbTab  'Tabulator als default
        Dim sHeader As String
        Dim sVal As String
        Dim sSQL As String

        sHeader = "LGR " & t1 & "LGRBEM " & t1 & "BEZMP " & t1 & "AKTMP "
        swDat.WriteLine(sHeader)

        sSQL = "SELECT LGR,LGRBEM,BEZMP,AKTMP FROM tLgr ORDER BY LGR;"
        Using myCommandLgr As New OleDb.OleDbCommand(sSQL, cnDB)
            Dim myReaderLgr As OleDb.OleDbDataReader = myCommandLgr.ExecuteReader
            If myReaderLgr.HasRows = True Then
                Do While myReaderLgr.Read
                    sbRecord.Remove(0, sbRecord.Length)

                    sbRecord.Append(myReaderLgr("LGR") & " " & t1)

                    sVal = ""
                    If Not IsDBNull(myReaderLgr("LGRBEM")) Then
                        sVal = myReaderLgr("LGRBEM")
                    End If
                    sbRecord.Append(sVal & " " & t1)

                    sbRecord.Append(myReaderLgr("BEZMP") & " " & t1)
                    ' AKTMP closes the line and takes no separator, so each data line has three
                    ' tabs.
                    sbRecord.Append(myReaderLgr("AKTMP"))

                    swDat.WriteLine(sbRecord.ToString)
                Loop
            End If
            myReaderLgr.Close()
        End Using
        swDat.Close()
        swDat.Dispose()
    End Sub

    ''' <summary>
    ''' Exports tStat to tStat.txt as eight tab-separated fields. None of the columns is guarded
    ''' against null, so every value is appended as the reader returns it.
    ''' </summary>
    Private Sub StatExport(sDir As String)
        Dim sbRecord As New Text.StringBuilder
        Dim swDat As New StreamWriter(sDir & "\tStat.txt", False, System.Text.Encoding.Default)

        Dim t1 As String = vbTab  'Tabulator als default
        Dim sHeader As String
        Dim sSQL As String

        sHeader = "BUCHNR " & t1 & "LNR " & t1 & "VERLDAT " & t1 & "RETDAT " & t1 & "EZ3W " & t1 & "SYS " & t1 & "OGR " & t1 & "LGR"
        swDat.WriteLine(sHeader)

        ' This is the only export sorted in descending order, so the rows with the largest VERLDAT
        ' come first.
        sSQL = "SELECT * FROM tStat ORDER BY VERLDAT DESC;"
        Using myCommandStat As New OleDb.OleDbCommand(sSQL, cnDB)
            Dim myReaderStat As OleDb.OleDbDataReader = myCommandStat.ExecuteReader
            If myReaderStat.HasRows = True Then
                Do While myReaderStat.Read
                    sbRecord.Remove(0, sbRecord.Length)

                    ' The Append order must match the header: BUCHNR, LNR, VERLDAT, RETDAT, EZ3W,
                    ' SYS, OGR, LGR. The final LGR field is written without a trailing separator,
                    ' which gives seven tabs per line.
                    sbRecord.Append(myReaderStat("BUCHNR") & " " & t1)
                    sbRecord.Append(myReaderStat("LNR") & " " & t1)
                    sbRecord.Append(myReaderStat("VERLDAT") & " " & t1)
                    sbRecord.Append(myReaderStat("RETDAT") & " " & t1)
                    sbRecord.Append(myReaderStat("EZ3W") & " " & t1)
                    sbRecord.Append(myReaderStat("SYS") & " " & t1)
                    sbRecord.Append(myReaderStat("OGR") & " " & t1)
                    sbRecord.Append(myReaderStat("LGR"))
                    swDat.WriteLine(sbRecord.ToString)
                Loop
            End If
            myReaderStat.Close()
        End Using
        swDat.Close()
        swDat.Dispose()
    End Sub

End Class
