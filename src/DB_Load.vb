' Loads the library database into the shared dataset dsDB through OleDb adapters on the shared
' connection cnDB, and checks and extends its schema. DatenbankLaden fills tEntl, tSys, tRes and
' tStat once. It also adds the empty tables tLes, tBuch, tBen and tMed with their views, which the
' loader methods later clear and refill, so it must run before those loaders. The OK methods probe
' a column by counting it and add it with ALTER TABLE when the probe fails with Err.Number 5. The
' remaining functions count matching rows with positional parameters, and the Sql helpers append
' quoted text, numbers or dates to a StringBuilder holding an SQL statement, writing NULL for
' empty input.
Option Explicit On
Imports System.Text

Imports System.Data.OleDb
Imports System.Drawing

''' <summary> 
''' Allgemeine Funktionen für die Arbeit mit Datensätzen.
''' </summary>
''' 
Partial Public Class DB

    #Region "DB_Inits"

    ''' <summary>
    ''' Builds all in-memory tables in one pass. DataTableCollection.Add throws when a table of that
    ''' name already exists, so a second call fails at the first Add and ends in the Catch. Any
    ''' exception also skips every later load, so later tables stay missing.
    ''' </summary>
    Public Shared Sub DatenbankLaden()

        Dim sSQ As String

        Try
            Cursor.Current = Cursors.WaitCursor

            ' ReiheBd joins REIHE, UREIHE and BAND with blanks; Access treats a Null operand of &
            ' as empty text, so missing parts leave extra spaces. Only rows with LNR above 0 are
            ' read, newest VERLDAT first.
            sSQ = "SELECT BUCHNR,TITEL,tBuch.SYS,UMFANG,BEILAG,[REIHE] & ' ' & [UREIHE] & ' ' & [BAND] AS ReiheBd," & _
                              "MART,VERLDAT,ARDAT,LNR,ENTLA,ENTLJ,OGR,SYSJK,ARSALDO" & _
                              " FROM tSys INNER JOIN tBuch ON tSys.SYS = tBuch.SYS" & _
                              " WHERE LNR>0 ORDER BY VERLDAT DESC;"

            daEntl = New OleDbDataAdapter(sSQ, cnDB)
            ' Fill needs the target table to exist, so it is added by name first; the adapter
            ' stays in the shared field daEntl.
            dsDB.Tables.Add("tEntl")

            daEntl.Fill(dsDB.Tables("tEntl"))

            vEntl = New DataView(dsDB.Tables("tEntl"))
            ' tLes, tBuch, tBen and tMed start empty here; only their views are created, and the
            ' loader methods below fill them.
            dsDB.Tables.Add("tLes")

            vLes = New DataView(dsDB.Tables("tLes"))

            dsDB.Tables.Add("tBuch")

            vBuch = New DataView(dsDB.Tables("tBuch"))

            dsDB.Tables.Add("tBen")

            vBen = New DataView(dsDB.Tables("tBen"))

            dsDB.Tables.Add("tMed")

            vMed = New DataView(dsDB.Tables("tMed"))

            ' The RIGHT JOIN keeps every tSys row, so a SYS whose OGR has no tOgr row still
            ' appears, with Null in the tOgr columns.
            sSQ = "SELECT SYS,SYSBEM,tSys.OGR,MART,MAHN1,MAHN2,SYSJK,BEZB1N,BEZB2N,BEZB1A,BEZB2A,SYSMK,RESD" & _
                        " FROM tOgr RIGHT JOIN tSys ON tOgr.OGR = tSys.OGR" & _
                        " ORDER BY SYS;"

            daSYS = New OleDbDataAdapter(sSQ, cnDB)
            dsDB.Tables.Add("tSys")

            daSYS.Fill(dsDB.Tables("tSys"))

            vSYS = New DataView(dsDB.Tables("tSys"))

            ' Nested inner joins list a reservation only if its reader, its book, the book's SYS
            ' and that SYS's OGR all exist; rows are sorted by reader, then book.
            sSQ = "SELECT tRes.LNR,[tLeser.FNAME] & ' ' & [tLeser.VNAME] AS LName," & _
                            "tRes.BUCHNR,TITEL,RESDAT,RESD" & _
                            " FROM (tOgr INNER JOIN tSys ON tOgr.OGR = tSys.OGR)" & _
                            " INNER JOIN (tLeser INNER JOIN (tBuch INNER JOIN tRes ON tBuch.BUCHNR = tRes.BUCHNR) ON tLeser.LNR = tRes.LNR) ON tSys.SYS = tBuch.SYS" & _
                            " ORDER BY tRes.LNR, tRes.BUCHNR;"
            ' tRes and tStat get no DataView here, unlike the tables above.
            daRes = New OleDbDataAdapter(sSQ, cnDB)
            dsDB.Tables.Add("tRes")

            daRes.Fill(dsDB.Tables("tRes"))

            'falls App2 genutzt wurde, aktualisieren. 
            sSQ = "SELECT BUCHNR,LNR,VERLDAT,RETDAT,EZ3W,SYS,OGR,LGR FROM tStat;"
            daStat = New OleDbDataAdapter(sSQ, cnDB)
            dsDB.Tables.Add("tStat")
            daStat.Fill(dsDB.Tables("tStat"))


        Catch ex As Exception
            ' The error is only shown and not rethrown, so the caller cannot tell that loading
            ' stopped part way.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Laden der Datenbank")
        Finally

            Cursor.Current = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Feld EMED vorhanden??
    ''' </summary>
    Public Shared Sub EBookLeserOK()

        Dim sSql As String
        Dim iEAnz As Integer

        ' Serves as a probe: if the column EMED does not exist, ExecuteScalar throws and the Catch
        ' adds the fields.
        sSql = "SELECT Count(EMED) AS LAnz FROM tLeser;"

        Try

            Using cmdEMAnz As New OleDbCommand(sSql, cnDB)
                iEAnz = CInt(cmdEMAnz.ExecuteScalar)
            End Using

        Catch ex As Exception

            ' Err.Number 5 is taken as a missing column, and both E-book fields are added in one
            ' ALTER TABLE. Any other error is only shown with its number and description.
            If Err.Number = 5 Then

                Dim sFehl As String

                sSql = "ALTER TABLE tLeser ADD EMED datetime, EMNR text(20);"

                Try

                    Using cmdSE As New OleDbCommand(sSql, cnDB)
                        cmdSE.ExecuteNonQuery()

                        sFehl = "Die Felder für E-Books wurden implementiert"
                        MsgBox(sFehl, MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "E-Book Verwaltung")

                    End Using

                Catch ex3 As Exception
                    sFehl = "Fehler beim Erstellen der E-Book Felder"
                    MsgBox(ex3.Message, MsgBoxStyle.Critical, sFehl)

                End Try

            Else

                Dim sF As String = CStr(Err.Number) & ": " & vbCrLf & Err.Description
                MsgBox(sF, MsgBoxStyle.Critical, "Fehler in E-BookLeserOK()")

            End If

        End Try

    End Sub

    ''' <summary>
    ''' Checks for table tBuchAus by counting its IDX values. Unlike the column checks, any failure
    ''' of the probe leads to CREATE TABLE.
    ''' </summary>
    Public Shared Sub TabelleTBuchAusDa()

        Dim iAusAn As Integer
        Dim sSql As String

        Try
            sSql = "SELECT Count(tBuchAus.IDX) AS AnzahlvonIDX FROM tBuchAus;"

            Using cmdEntlAnz As New OleDbCommand(sSql, cnDB)
                iAusAn = CInt(cmdEntlAnz.ExecuteScalar())
            End Using


        Catch ex As Exception

            Try

                ' Counter is the Access autonumber type, here also the primary key; SYS and OGR
                ' are limited to 12 and 10 characters.
                sSql = "CREATE TABLE tBuchAus (IDX Counter unique NOT NULL PRIMARY KEY,SYS text(12),OGR text(10), ZUDAT datetime,AUSDAT datetime);"

                Using cmdIndex As New OleDbCommand(sSql, cnDB)
                    cmdIndex.ExecuteNonQuery()

                End Using

            Catch ex2 As Exception

                MsgBox(CStr(Err.Number) & ": " & Err.Description, MsgBoxStyle.Critical, "Fehler in TBuchAusErzeugen()")
            End Try

            ' Resets the Err object so later Err.Number checks in other methods do not see this
            ' leftover error.
            Err.Clear()
        End Try



    End Sub


    ''' <summary>
    ''' OK für Leseverhalten: Vorhandensein des Feldes Buch.E3W, sonst erzeugen.
    ''' </summary>
    Public Shared Sub Entl3WTabOK()

        Dim sSql As String
        Dim iEAnz As Integer

        ' Same probe pattern as EBookLeserOK: the count is only a test of whether column E3W
        ' exists.
        sSql = "SELECT Count(E3W) AS EAnz FROM tBuch;"

        Try

            Using cmdEntlAnz As New OleDbCommand(sSql, cnDB)
                iEAnz = CInt(cmdEntlAnz.ExecuteScalar)
            End Using

        Catch ex As Exception
            ' Only Err.Number 5 leads to adding the column; other errors are reported and the
            ' schema is left unchanged.
            If Err.Number = 5 Then
                'Das Feld gibt es noch nicht
                Dim sFehl As String

                sSql = "ALTER TABLE tBuch ADD E3W integer;"

                Try

                    Using cmdSE As New OleDbCommand(sSql, cnDB)
                        cmdSE.ExecuteNonQuery()

                        sFehl = "Feld E3W wurde implementiert"
                        MsgBox(sFehl, MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Statistik-Feld")

                    End Using

                Catch ex3 As Exception
                    sFehl = "Fehler beim Erstellen des Feldes E3W"
                    MsgBox(ex3.Message, MsgBoxStyle.Critical, sFehl)

                End Try

            Else

                Dim sF As String = CStr(Err.Number) & ": " & vbCrLf & Err.Description
                MsgBox(sF, MsgBoxStyle.Critical, "Fehler in Entl3WTabOK()")
            End If

        End Try

    End Sub

    ''' <summary>
    ''' OK für Saldo ARSALDO: Vorhandensein des Feldes Buch.ARSALDO, sonst erzeugen.
    ''' </summary>
    Public Shared Sub ArSaldoOK()

        ' Adds ARSALDO when it is missing and, only for a newly added column, sets every row to
        ' 0.0 and raises the shared flag flNeuAR.
        Dim sSql As String
        Dim iMAnz As Integer
        Dim sFehl As String
        Dim flNeu As Boolean = False

        sSql = "SELECT Count(ARSALDO) AS ArAnz FROM tBuch;"

        Try

            Using cmdArAnz As New OleDbCommand(sSql, cnDB)
                iMAnz = CInt(cmdArAnz.ExecuteScalar)
            End Using

        Catch ex As Exception
            If Err.Number = 5 Then
                'Das Feld gibt es noch nicht


                sSql = "ALTER TABLE tBuch ADD ARSALDO double;"

                Try

                    Using cmdSE As New OleDbCommand(sSql, cnDB)
                        cmdSE.ExecuteNonQuery()

                        sFehl = "Feld ARSALDO wurde implementiert"
                        MsgBox(sFehl, MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Abrechnungsfeld")

                    End Using
                    ' Reached only if ExecuteNonQuery did not throw, so the UPDATE below runs only
                    ' after a successful ALTER.
                    flNeu = True
                Catch ex3 As Exception
                    sFehl = "Fehler beim Erstellen des Feldes ARSALDO"
                    MsgBox(ex3.Message, MsgBoxStyle.Critical, sFehl)

                End Try

            Else

                Dim sF As String = CStr(Err.Number) & ": " & vbCrLf & Err.Description
                MsgBox(sF, MsgBoxStyle.Critical, "Fehler in Entl3WTabOK()")
            End If

        End Try

        'Neues Feld, Saldo auf 0 setzen, sonst wird MIN als SQL-Funktion aufgerufen, Ergebnis 0 als NULL angezeigt usw.
        If flNeu Then
            flNeuAR = True
            ' With no WHERE clause this sets ARSALDO on every row of tBuch.
            sSql = "UPDATE tBuch SET ARSALDO = 0.0;"
            Try
                'AR nicht belasten!
                Using cmdAL As New OleDbCommand(sSql, cnDB)
                    cmdAL.ExecuteNonQuery()
                End Using

            Catch ex As Exception

                sFehl = "Fehler beim Füllen des Feldes ARSALDO"
                MsgBox(ex.Message, MsgBoxStyle.Critical, sFehl)


            End Try
        End If

    End Sub

    ''' <summary>
    ''' The reader number comes from the shared field sLNr, not from a parameter. Val reads leading
    ''' digits, e.g. "12a" gives 12 and "abc" gives 0, so no reader is found. Clearing first keeps
    ''' at most that reader's rows in tLes; the table must already exist from DatenbankLaden.
    ''' </summary>
    Public Shared Sub LeserdatenInVLes()

        dsDB.Tables("tLes").Clear()

        Dim sSql As String

        'Felder für Leser in EBookLeserOK()   EMED,EMNR
        sSql = "SELECT LNR, [FNAME] & ' ' & [VNAME] AS LName,[STRASSE] & ', ' & [ORT] AS LAdr," & _
               "MITLESER,tLeser.LGR,SALDO,JK,WIDENT,LENTLJ,LENTLA,ZULETZT,BEZMP,AKTMP,LBEM,EMED,EMNR" & _
               " FROM tLgr INNER JOIN tLeser ON tLgr.LGR = tLeser.LGR" & _
               " WHERE LNR=?;"

        daLes = New OleDbDataAdapter(sSql, cnDB)
        ' OleDb binds ? placeholders by position, so the parameter name is informational and the
        ' order of AddWithValue calls must match the SQL.
        daLes.SelectCommand.Parameters.AddWithValue("LNR", Val(sLNr))

        daLes.Fill(dsDB.Tables("tLes"))

    End Sub

    ''' <summary>
    ''' Works like LeserdatenInVLes but takes the book number as an argument; a new adapter replaces
    ''' daBuch on each call.
    ''' </summary>
    Public Shared Sub BuchdatenInVBuch(sBNr As String)

        dsDB.Tables("tBuch").Clear()

        Dim sSq As String = "SELECT BUCHNR,TITEL,tBuch.SYS,VERLDAT,ARDAT,LNR,ENTLA,ENTLJ,OGR,BEILAG,SYSJK,ARSALDO" & _
                             " FROM tSys INNER JOIN tBuch ON tSys.SYS = tBuch.SYS" & _
                             " WHERE BUCHNR=?;"

        daBuch = New OleDbDataAdapter(sSq, cnDB)
        daBuch.SelectCommand.Parameters.AddWithValue("BUCHNR", Val(sBNr))

        daBuch.Fill(dsDB.Tables("tBuch"))

    End Sub

    ''' <summary>
    ''' Reloads all readers into tBen, sorted by FNAME then VNAME. The inner join with tLgr drops
    ''' readers whose LGR has no tLgr row.
    ''' </summary>
    Public Shared Sub LadeLeserDaten()

        dsDB.Tables("tBen").Clear()

        'Wenn Copy&Paste-Fehler: tBen ist lesebereit und LNR indiziert.
        'Felder für Leser in EBookLeserOK()   EMED,EMNR
        Dim sSql As String = "SELECT LNR, [FNAME] & ' ' & [VNAME] AS LName,[STRASSE] & ', ' & [ORT] AS LAdr," & _
                              "MITLESER,tLeser.LGR,SALDO,ZULETZT,JK,LENTLA,LMARK,WIDENT,LENTLJ,LBEM,BEZMP,AKTMP," & _
                             "FNAME,VNAME,ORT,STRASSE,TEL,ANDAT,MAHN,EMED,EMNR" & _
                             " FROM tLgr INNER JOIN tLeser ON tLgr.LGR = tLeser.LGR" & _
                             " ORDER BY FNAME,VNAME;"

        daBen = New OleDbDataAdapter(sSql, cnDB)

        daBen.Fill(dsDB.Tables("tBen"))

    End Sub

    ''' <summary>
    ''' Reloads all books into tMed in database order. Books whose SYS has no tSys row are left out
    ''' by the inner join. TitRe is "TITEL, REIHE".
    ''' </summary>
    Public Shared Sub LadeBuchDaten()

        'tMed ist lesebereit und BUCHNR indiziert.

        dsDB.Tables("tMed").Clear()


        Dim sSqM As String = "SELECT BUCHNR,TITEL,[TITEL] & ', ' & [REIHE] AS TitRe,AUTOR,UMFANG,tBuch.SYS,PLATZ," & _
                                    "VERLDAT,ENTLA,WABU,LNR,BMARK,ENTLJ,MART" & _
                              " FROM tSys INNER JOIN tBuch ON tSys.SYS = tBuch.SYS;"

        daMed = New OleDbDataAdapter(sSqM, cnDB)

        daMed.Fill(dsDB.Tables("tMed"))

    End Sub


    ''' <summary> 
    ''' Gibt es den Leser noch oder wurde er aus der Bibliothek gelöscht?
    ''' </summary>
    ''' <param name="sLNx">LNR</param>
    ''' <returns>Leser ist bekannt?</returns>
    Public Shared Function LeserInBibliothek(sLNx As String) As Boolean
        ' Starts as False, so an error in the query also yields False after the message.
        LeserInBibliothek = False

        Dim sSqR As String
        Dim iRAnz As Integer
        Dim sFehl As String

        sSqR = "SELECT Count(LNR) AS LAnz FROM tLeser WHERE LNR=?;"

        Try

            Using cmdLAnz As New OleDbCommand(sSqR, cnDB)
                cmdLAnz.Parameters.AddWithValue("LNR", Val(sLNx))
                iRAnz = CInt(cmdLAnz.ExecuteScalar)
                If iRAnz >= 1 Then LeserInBibliothek = True
            End Using

        Catch ex As Exception
            sFehl = "Fehler beim Suchen eines Lesers"
            MsgBox(ex.Message, MsgBoxStyle.Critical, sFehl)

        End Try

    End Function


    ''' <summary>
    ''' In den letzten 5 Jahren schon einmal gelesen?
    ''' </summary>
    ''' <param name="sMNr">BUCHNR</param>
    ''' <returns>Leser hat in den letzten 5 Jahren das Buch gelesen</returns>
    Public Shared Function SchonGelesen(sMNr As String) As Boolean
        Dim sSql As String
        ' dHeute is shared; the limit lies five calendar years before it, and only VERLDAT
        ' strictly after the limit counts.
        Dim dGrenze As Date = dHeute.AddYears(-5)

        Try
            ' The date is built into the SQL text through DbDatum, while LNR (from shared sLNr)
            ' and BUCHNR are parameters bound in the order of the question marks.
            sSql = "SELECT Count(LNR) AS WAnz FROM tStat WHERE ((LNR=?) AND (BUCHNR=?) AND (VERLDAT>" & DbDatum(dGrenze) & "));"

            Using cmdLAnz As New OleDbCommand(sSql, cnDB)
                cmdLAnz.Parameters.AddWithValue("LNR", Val(sLNr))
                cmdLAnz.Parameters.AddWithValue("BUCHNR", Val(sMNr))
                If CInt(cmdLAnz.ExecuteScalar) > 0 Then
                    SchonGelesen = True
                Else
                    SchonGelesen = False
                End If
            End Using
        Catch ex As Exception
            SchonGelesen = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in SchonGelesen()")
        End Try

    End Function

    ''' <summary>
    ''' <para>Ist das Buch noch bekannt oder wurde es in der Zwischenzeit aus der Bibliothek ausgeschieden?</para>
    ''' </summary>
    ''' <param name="sBNx">BUCHNR des Buches</param>
    ''' <returns>Buch ist noch in der Datenbank bekannt</returns>
    Public Shared Function BuchInBibliothek(sBNx As String) As Boolean
        ' Starts as False, so a failed query also reports the book as unknown.
        BuchInBibliothek = False

        Dim sSqB As String
        Dim iBAnz As Integer
        Dim sFehl As String


        Try
            sSqB = "SELECT Count(BUCHNR) AS BAnz FROM tBuch WHERE BUCHNR=?;"

            Using cmdBAnz As New OleDbCommand(sSqB, cnDB)
                cmdBAnz.Parameters.AddWithValue("BUCHNR", Val(sBNx))
                iBAnz = CInt(cmdBAnz.ExecuteScalar)
                If iBAnz >= 1 Then BuchInBibliothek = True
            End Using
        Catch ex As Exception
            sFehl = "Fehler beim Suchen eines Buches"
            MsgBox(ex.Message, MsgBoxStyle.Critical, sFehl)

        End Try

    End Function

    ''' <summary> 
    ''' Textangaben für SQL-Statements aufbereiten - Strings bekommen Anführungszeichen, bei leeren Strings wird NULL eingetragen.
    ''' </summary>
    ''' <param name="sT">String aus einer TextBox</param>
    ''' <param name="sQ">der aktuelle String des SQL-Statements</param>
    Public Shared Sub SqlText(ByVal sT As String, _
                                 ByRef sQ As StringBuilder)
        ' Trimming first makes a blank-only string count as empty and become NULL.
        sT = Trim(sT)

        If sT <> "" Then
            sQ.Append("""")
            ' Embedded double quotes are doubled, e.g. ab"c is appended as "ab""c", so the text
            ' cannot end the SQL string literal early.
            sQ.Append(sT.Replace("""", """"""))
            sQ.Append("""")
        Else
            sQ.Append("NULL")
        End If
    End Sub

    ''' <summary> 
    ''' Zahlenangaben für SQL-Statements aufbereiten, leere Strings werden NULL.
    ''' </summary>
    ''' <param name="sT">String aus einer TextBox</param>
    ''' <param name="sQ">der aktuelle String des SQL-Statements</param>
    Public Shared Sub SqlZahl(sT As String, _
                              ByRef sQ As StringBuilder)
        sT = Trim(sT)

        ' Non-numeric input becomes NULL instead of breaking the statement; e.g. " 42 " appends 42
        ' and "abc" appends NULL.
        If sT <> "" And IsNumeric(sT) Then
            sQ.Append(sT)
        Else
            sQ.Append("NULL")
        End If
    End Sub

    ''' <summary> 
    ''' Datumsangaben für SQL-Statements aufbereiten, kurze Strings (leer, Platzhalter "#", Überschrift) werden NULL.
    ''' </summary>
    ''' <param name="sT">String aus einer TextBox</param>
    ''' <param name="sQ">der aktuelle String des SQL-Statements</param>
    Public Shared Sub SqlNullDatum(sT As String, _
                                   ByRef sQ As StringBuilder)
        sT = Trim(sT)

        ' Strings of five characters or fewer become NULL. Longer ones go through CDate, which
        ' throws for text that is not a date; there is no Catch here, so the caller receives the
        ' exception.
        If sT.Length > 5 Then
            sQ.Append(DbDatum(CDate(sT)))
        Else
            sQ.Append("NULL")
        End If

    End Sub

    ''' <summary>
    ''' Nur für Testzwecke
    ''' Zeigt in einer Liste Name und Anzahl der Datensätze an
    ''' </summary>
    ''' <param name="lstTab">die Liste</param>
    Public Shared Sub ZeigeGeladeneTabellen(lstTab As ListBox)
        ' Shows one entry per table in dsDB as "name : row count", e.g. "tSys : 12".
        Dim dtbl As DataTable

        lstTab.Items.Clear()
        For Each dtbl In dsDB.Tables
            lstTab.Items.Add(dtbl.TableName & " : " & CStr(dtbl.Rows.Count))
        Next
    End Sub

    #End Region

End Class
