' Builds one of six text reports from OleDb queries and shows it line by line in a list box inside
' a modal dialog, with an option to print it. The reports are: loans per group, a top-60 list of
' media, holdings, active readers, newly acquired media and expiring time cards.
' StatistikErstellen stores the report kind, modifier and date range in fields, sets the headings
' and calls ShowDialog. The Load handler then reads those fields to choose the method that fills
' the list, so the fields must be set before the dialog opens. The loan report first rewrites
' tBuch.E3W through BerechneE3W and then merges two grouped query results per group. Printing is
' coordinated through the shared hDrInfo record: the print button sets the page count and a busy
' marker, PrintPage draws pages while hDrInfo.nS is above zero, and EndPrint resets the record.
Option Explicit On
Imports System.Data.OleDb
Public Class fMbnStatistik
    ''' <summary>
    ''' Gets the report title and orientation before each print run and is called once per page by
    ''' the PrintPage handler.
    ''' </summary>
    Private drST As New DR
    ''' <summary>
    ''' Declared WithEvents so the PrintPage and EndPrint handlers below are bound to it.
    ''' </summary>
    Private WithEvents DrPDSt As New System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' Set only in StatistikErstellen; the Load handler dispatches on the codes EN, HL, MB, BS, NK
    ''' and JK, and any other value leaves the list empty.
    ''' </summary>
    Private sA As String                                    ' Art der Statistik
    Private sM As String                                    ' Modifikation (Obergruppe, Lesergruppe)
    Private dD1 As Date                                     ' Startdatum
    Private dD2 As Date                                     ' Endedatum

    ''' <summary>
    ''' Builds the heading from the kind and the modifier. For example, "EN" with "OG" gives
    ''' "Entlehnungen geordnet nach Obergruppen". Any other non-blank modifier is appended as "für
    ''' &lt;modifier&gt;", and an unknown kind gives "? ". The call blocks until the dialog closes.
    ''' </summary>
    Public Sub StatistikErstellen(ByVal sArt As String, ByVal sMod As String, ByVal dDvon As Date, ByVal dDBis As Date)
        ' The form is disposed when this block ends, after ShowDialog returns, so an instance can
        ' serve only one report.
        Using Me
            Dim sT As String                                ' Titeltext
            Dim sP As String                                ' Datum(parameter)-Text
            Dim sX As String = "?"

            ' These fields must be filled before ShowDialog, because the Load event raised inside
            ' ShowDialog reads them.
            sA = sArt                                       ' Merken für Load Prozedur
            sM = sMod                                       ' Merken für Load Prozedur
            dD1 = dDvon
            dD2 = dDBis
            sP = dD1.ToShortDateString & " bis " & dD2.ToShortDateString
            Select Case sArt
                Case "EN"
                    sT = "Entlehnungen "
                    sX = "für die Zeit von " & sP
                Case "HL"
                    sT = "Hitliste "
                    sX = "für die Zeit von " & sP & ", für zurückgegebene Medien"
                Case "MB"
                    sT = "Medienbestand "
                    ' The holdings report uses no date filter in its query, so only the end date
                    ' is shown.
                    sX = "Am " & dD2.ToShortDateString
                Case "BS"
                    sT = "Aktive Benutzer "
                    sX = "in der Zeit von " & sP
                Case "NK"
                    sT = "Neu gekaufte Medien "
                    sX = "in der Zeit von " & sP
                Case "JK"
                    sT = "Demnächst auslaufende Zeitkarten "
                    ' The lower bound of this report is today's date (dHeute in
                    ' AuslaufendeJahreskarten), so only the end date is shown here.
                    sX = "in der Zeit bis " & dDBis.ToShortDateString
                Case Else
                    sT = "? "
                    sX = "?"
            End Select

            ' fügt der Überschrift in lblStat den fehlenden Bereich und das Datum des Parameterformulars hinzu
            Select Case sMod
                Case "OG"
                    sT &= "geordnet nach Obergruppen"
                Case "SG"
                    sT &= "geordnet nach Systematikgruppen"
                Case "LG"
                    sT &= "geordnet nach Lesergruppen"
                Case Else
                    ' The hit list receives free text here. For example, "Alle Obergruppen"
                    ' produces "Hitliste für Alle Obergruppen".
                    If Trim(sMod) <> "" Then
                        sT &= "für " & sMod
                    End If
            End Select
            lblStat.Text = sT
            lblDat.Text = sX
            ' Load runs inside this call and fills lstStat before the dialog is shown.
            ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Centers the form, then fills the list with the report chosen by sA; sM and the dates are
    ''' read by each report method.
    ''' </summary>
    Private Sub fMbnStatistik_Load(sender As System.Object, e As EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
        Select Case sA
            Case "EN"
                EntlehnungenAnzeigen()
            Case "HL"
                Hitliste()
            Case "MB"
                MedienStatistik()
            Case "BS"
                BenutzerStatistik()
            Case "NK"
                AnkaufVonMedien()
            Case "JK"
                AuslaufendeJahreskarten()
        End Select
    End Sub

    ''' <summary>
    ''' Closing ends ShowDialog in StatistikErstellen, whose Using block then disposes the form.
    ''' </summary>
    Private Sub cmdRet_Click(sender As System.Object, e As EventArgs) Handles cmdRet.Click
        Me.Close()
    End Sub

    ' richtet Druckprozess ein
    Private Sub cmdDruck_Click(sender As System.Object, e As EventArgs) Handles cmdDruck.Click
        ' Printing starts only when the list has at least one line. The busy marker hDrInfo.sKenn
        ' blocks a second print until EndPrint clears it.
        If Me.lstStat.Items.Count >= 1 Then
            If hDrInfo.sKenn <> "" Then
                MsgBox("Es ist noch ein Druckvorgang aktiv." & vbCrLf & _
                        "Bitte warten Sie bis der Ausdruck beendet ist und starten Sie dann den Druck neuerlich.",
                        MsgBoxStyle.Exclamation, "Drucker besetzt")
                Exit Sub
            End If

            ' Druckanforderungsdialog
            fMbnDruck.Text = Me.lblStat.Text & " drucken"
            hDrInfo.nLang = -1                                      ' auf nicht-Hochformat setzen, damit es immer abgefragt wird
            hDrInfo.nSMax = 0
            ' Adding 0.499 makes a partial last page count as a whole page when the value is
            ' rounded. With 60 lines per page, 130 lines give 2.167 + 0.499 = 2.666, which rounds
            ' to 3 pages. An exact 120 lines gives 2.499, which rounds to 2.
            hDrInfo.nSMax = Me.lstStat.Items.Count() / ZEILENJESEITE + 0.499   ' Anzahl der Seiten max.60 Zeilen/Seite

            ' The dialog's result is read back only through hDrInfo.nSMax; a value below 1
            ' afterwards is treated as cancellation.
            fMbnDruck.ShowDialog()
            If hDrInfo.nSMax < 1 Then
                MsgBox("Der Druck wurde Abgebrochen!", MsgBoxStyle.Exclamation, "Drucken")
            Else
                ' Marks a print as active by storing the form caption; it stays set until
                ' DrPDSt_EndPrint clears it.
                hDrInfo.sKenn = Me.Text
                Me.drST.sDrTitel = Me.lblStat.Text
                drST.bQuer = False
                drST.DruckerEinstellen(Me.DrPDSt)
                ' Print raises PrintPage repeatedly until HasMorePages is False, then raises
                ' EndPrint.
                Me.DrPDSt.Print()
            End If
        End If
    End Sub

    ' generiert Strings welche in listBox angezeigt werden 
    Private Sub EntlehnungenAnzeigen()
        ' Produces one line per group of the chosen kind (SG, OG or LG), taken from the group
        ' table. Each line merges two grouped queries: loans recorded in tStat with their summed
        ' EZ3W, and tBuch rows that still carry a reader with their summed E3W. Columns are loans,
        ' three-week periods and their sum, followed by a totals line. Groups without data still
        ' appear, with zeros.
        Dim dvST As DataView
        Dim dvAB As DataView
        Dim dvGR As DataView
        Dim sSQL As String
        Dim sSQLb As String
        Dim sSQLc As String
        Dim sDT As String                                       ' Hilfsstring für Ausgabezeile
        Dim sDB As New Text.StringBuilder
        Dim nL As Integer = 0                                   ' Anzahl der Datensätze in Listbox
        Dim nEx As Integer
        Dim nE3W As Integer
        Dim nExb As Integer
        Dim nE3Wb As Integer
        Dim nExg As Integer = 0
        Dim nE3W_g As Integer = 0
        Dim sT As String                                    ' Entweder Übergruppe oder Systematik
        sSQL = ""
        sSQLb = ""
        sSQLc = ""
        Dim sFi As String                                       ' Filter-Bedingung für den Bereich
        Dim sG As String = ""
        Dim sK As String = ""
        Dim sZl As String
        Dim sZ As String = ""
        Dim d1 As String
        Dim d2 As String
        sT = ""
        ' The same SQL date literals are passed to BerechneE3W, which parses the end date back out
        ' of its string.
        d1 = DbDatum(dD1)
        d2 = DbDatum(dD2)
        ' Must run before the queries below, because sSQLb sums tBuch.E3W, which this call
        ' recomputes for exactly this date range.
        Me.BerechneE3W(d1, d2)
        ' Both ends are inclusive; the filter is shared by the tStat and tBuch queries.
        sFi = "(VERLDAT>=" & d1 & ") AND (VERLDAT<=" & d2 & ")"
        Me.Cursor = Cursors.WaitCursor
        Try
            Select Case sM
                Case "SG"
                    sSQLc = "SELECT SYS,SYSBEM from tSys ORDER BY SYS;"      ' Systematikgruppen als Anzahl-Schleife
                    sG = "SYS"                          ' enthält die Gruppeninfo im String
                    sK = "SYSBEM"
                    sT = "Syst."
                    sZ = "Sytematik  "

                    ' The inner join with tSys counts only tStat rows whose SYS also exists in
                    ' tSys.
                    sSQL = "SELECT tStat.SYS, Count(BUCHNR) AS nEX, Sum(EZ3W) AS n3W " & _
                           "FROM tStat INNER JOIN tSys ON tStat.SYS = tSys.SYS WHERE " & sFi & " GROUP BY tStat.SYS ORDER BY tStat.SYS;"

                    ' Only tBuch rows with a reader number above zero count, so media without a
                    ' reader contribute nothing.
                    sSQLb = "SELECT tBuch.SYS, Count(BUCHNR) AS nEXb, Sum(E3W) AS n3Wb " & _
                            "FROM tSys INNER JOIN tBuch ON tSys.SYS = tBuch.SYS " & _
                            "WHERE (LNR>0) AND " & sFi & " GROUP BY tBuch.SYS ORDER BY tBuch.SYS;"

                Case "OG"
                    sSQL = "SELECT OGR, Count(BUCHNR) AS nEX, Sum(EZ3W) AS n3W FROM tStat " & _
                           "WHERE " & sFi & " GROUP BY OGR ORDER BY OGR;"

                    sSQLb = "SELECT OGR, Count(BUCHNR) AS nEXb, Sum(E3W) AS n3Wb " & _
                            "FROM tSys INNER JOIN tBuch ON tSys.SYS = tBuch.SYS " & _
                            "WHERE " & sFi & " AND (LNR>0) " & _
                            "GROUP BY OGR ORDER BY OGR;"

                    sSQLc = "SELECT OGR,OGRBEM from tOGR ORDER BY OGR;"      ' Als Anzahl-Schleife
                    sG = "OGR"
                    sK = "OGRBEM"
                    sT = "OGrp."
                    sZ = "Obergruppe "
                Case "LG"
                    sSQL = "SELECT LGR, Count(BUCHNR) AS nEX, Sum(EZ3W) AS n3W FROM(tStat) " & _
                           "WHERE " & sFi & " GROUP BY LGR ORDER BY LGR;"

                    ' Groups by the reader group of the reader linked in tBuch, found through the
                    ' join with tLeser.
                    sSQLb = "SELECT LGR, Count(BUCHNR) AS nEXb, Sum(E3W) AS n3Wb " & _
                            "FROM tLeser INNER JOIN tBuch ON tLeser.LNR = tBuch.LNR " & _
                            "WHERE " & sFi & " AND (tBuch.LNR Is Not Null) " & _
                            "GROUP BY LGR ORDER BY LGR;"

                    sSQLc = "SELECT LGR,LGRBEM from tLGR ORDER BY LGR;"      ' Als Anzahl-Schleife
                    sG = "LGR"
                    sK = "LGRBEM"
                    sT = "LGrp."
                    sZ = "Lesergruppe"
            End Select
            ' This view drives the row loop, so the list follows the group table's order and
            ' contents rather than the query results.
            dvGR = DataViewErzeugen(sSQLc, "tGR")

            Me.lstStat.Items.Clear()
            Me.lstStat.Items.Add("     " & sT & "       " & sZ & "        Entl.   Entl-3W  Entl.ges.")
            Me.lstStat.Items.Add("--------------------------------------------------------------")

            dvST = DataViewErzeugen(sSQL, "tST")
            dvAB = DataViewErzeugen(sSQLb, "tBU")
            ' If the group table is empty, the two hint lines below replace the whole report.
            nL = dvGR.Count
            If nL > 0 Then
                Dim nGsum As Integer = 0
                Dim n3WGsum As Integer = 0
                For X = 0 To nL - 1
                    sDB.Clear()
                    sDT = dvGR.Item(X)(sG).ToString
                    sZl = Strings.Left(sDT, 12)
                    ' The description is cut to 22 characters and right-aligned in 23, which keeps
                    ' the number columns aligned.
                    sZ = Strings.Left(dvGR.Item(X)(sK).ToString, 22)
                    sDB.Append(sDT.PadLeft(10))
                    sDB.Append(sZ.PadLeft(23))
                    ' Both result views are filtered to the current group key, compared as text;
                    ' each grouped query yields at most one row per key.
                    dvST.RowFilter = sG & "='" & sDT & "'"
                    dvAB.RowFilter = sG & "='" & sDT & "'"
                    If dvST.Count > 0 Then
                        ' Item(0) is the only row for this key because of the GROUP BY; a missing
                        ' row means zero for both counts.
                        nEx = dvST.Item(0)("nEX")
                        nE3W = dvST.Item(0)("n3W")
                    Else
                        nEx = 0
                        nE3W = 0
                    End If
                    If dvAB.Count > 0 Then
                        nExb = dvAB.Item(0)("nEXb")
                        nE3Wb = dvAB.Item(0)("n3Wb")
                    Else
                        nExb = 0
                        nE3Wb = 0
                    End If
                    nExg = nEx + nExb
                    nE3W_g = nE3W + nE3Wb
                    sDB.Append(nExg.ToString.PadLeft(8))
                    sDB.Append(nE3W_g.ToString.PadLeft(10))
                    ' The last column adds loans and three-week periods. For example, 12 loans and
                    ' 5 periods give 17.
                    sDB.Append((nExg + nE3W_g).ToString.PadLeft(10))

                    lstStat.Items.Add(sDB.ToString)
                    ' Running totals feed the Summe line after the loop.
                    nGsum = nGsum + nExg
                    n3WGsum = n3WGsum + nE3W_g
                Next
                lstStat.Items.Add("--------------------------------------------------------------")
                sDB.Clear()
                ' The label is padded so that the totals fall under the same 8/10/10-wide number
                ' columns as the group lines.
                sDB.Append("     Summe                       ")
                sDB.Append(nGsum.ToString.PadLeft(8))
                sDB.Append(n3WGsum.ToString.PadLeft(10))
                sDB.Append((nGsum + n3WGsum).ToString.PadLeft(10))
                lstStat.Items.Add(sDB.ToString)
            Else
                Me.lstStat.Items.Add("Es gibt keine auswertbaren Daten!")
                Me.lstStat.Items.Add("Bitte kontollieren Sie den Statistikzeitraum.")
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in EntlehnungenAnzeigen()")
        Finally
            ' Restores the wait cursor set before the Try, whether or not an error occurred.
            Me.Cursor = Cursors.Default

        End Try
    End Sub
    ''' <summary>
    ''' Recomputes tBuch.E3W for the given range. First every row is set to 0. Then, for each row
    ''' loaned within the range that has a reader, E3W is set to the number of whole 21-day periods
    ''' from the loan date to the end date. An error in the reset step is reported, and the
    ''' recalculation still runs.
    ''' </summary>
    Public Sub BerechneE3W(sD1 As String, sD2 As String)
        Dim sSL As String = "UPDATE tBuch SET E3W =0;"
        Dim sSL2 As String
        Dim sW As String
        Dim drX As OleDbDataReader
        Dim d1 As Date
        Dim d2 As Date
        Dim dx As String
        Dim nE3W As Integer
        Try     ' E3W aller Datensätze zurücksetzen, damit sie für den Zeitraum neu berechnet werden
            Using Com As New OleDbCommand(sSL, cnDB)
                Com.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            Me.Cursor = Cursors.Default                     ' sanduhr aus
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in BerechneE3W()-1")
        End Try

        Try ' Dreiwochengrenzen für alle Datensätze des Zeitraumes neu berechnen
            sW = "(VERLDAT>=" & sD1 & ") AND (VERLDAT<=" & sD2 & ")"
            sSL = "SELECT BUCHNR,LNR,VERLDAT,E3W FROM tBuch WHERE " & sW & " AND (LNR Is Not Null);"
            Using Com As New OleDbCommand(sSL, cnDB)
                drX = Com.ExecuteReader()
                If drX.HasRows Then
                    ' The end date arrives as an SQL literal; the '#' characters are removed and
                    ' the rest is parsed in US format. If parsing fails, d2 becomes Date.MinValue,
                    ' every difference turns negative and is clamped to 0.
                    DateTime.TryParse(sD2.Replace("#", ""), New Globalization.CultureInfo("en-US"),
                                       Globalization.DateTimeStyles.None, d2)       ' aus der aufsteigenden Datenbank kommt Datum 14. Dez. als Mon 14. also mit Punkt das Amerikanische Format verlangen
                    dx = d2.ToShortDateString
                    Do While drX.Read
                        d1 = drX("VERLDAT")                                 ' Entlehnungsdatum
                        sW = drX("BUCHNR").ToString                         ' Buchnummer
                        ' Integer division by 21 counts only completed three-week periods. For
                        ' example, a loan on 1 March with an end date of 31 March gives 30 \ 21 =
                        ' 1.
                        nE3W = DateDiff(DateInterval.Day, d1, d2) \ 21      ' DREI-Wochenintervalle berechnen
                        ' Guards against loan dates after the end date, for example when parsing
                        ' failed.
                        If nE3W < 0 Then nE3W = 0
                        sSL2 = "UPDATE tBuch SET E3W = " & nE3W.ToString & " WHERE BUCHNR=" & sW & ";"
                        Try
                            Using ComU As New OleDbCommand(sSL2, cnDB)
                                ComU.ExecuteNonQuery()
                            End Using
                        Catch ex As Exception
                            ' A failed update for one book is reported and the loop continues with
                            ' the next one.
                            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler bei E3W Update")
                        End Try
                    Loop
                End If
                drX.Close()
            End Using
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler bei E3W Update 1")
        End Try

    End Sub

    ''' <summary>
    ''' Fills a named table in the shared dsDB and wraps it in a new DataView. Tables.Add throws
    ''' when the name already exists, and that error is swallowed, so a later call reuses and clears
    ''' the table. Distinct names (tGR, tST, tBU) let several views coexist.
    ''' </summary>
    Private Function DataViewErzeugen(sSQL As String, sDT As String) As DataView
        ' sDT = Bezeichnung der Datentabelle
        Try
            dsDB.Tables.Add(sDT)
        Catch ex As Exception
        End Try
        dsDB.Tables(sDT).Clear()
        Dim DataA As New OleDbDataAdapter(sSQL, cnDB)
        DataA.Fill(dsDB.Tables(sDT))
        DataViewErzeugen = New DataView(dsDB.Tables(sDT))
    End Function

    Private Sub Hitliste()
        Dim drX As OleDbDataReader
        Dim sSQL As String
        Dim sMB As New Text.StringBuilder
        Dim sT As String = ""
        Dim sBT As String
        Dim sD1 As String
        Dim sD2 As String
        Dim sO As String
        Dim sOx As String = Nothing
        Dim sBT2 As String
        sD1 = DbDatum(dD1)
        sD2 = DbDatum(dD2)
        Me.lstStat.Items.Clear()
        Me.lstStat.Items.Add("  Anz. Buch Nr.  Titel")
        Me.lstStat.Items.Add("-------------------------------------------------------------")
        sO = "(VERLDAT>=" & sD1 & ") AND (VERLDAT<=" & sD2 & ")"
        If sM = "Alle Obergruppen" Then
            ' Without a group filter, the 60 media with the most entries in tStat within the range
            ' are listed, highest count first.
            sSQL = "SELECT TOP 60 BUCHNR, Count(LNR) AS AnzBu FROM tStat WHERE " & sO & " GROUP BY BUCHNR ORDER BY Count(LNR) DESC;"
        Else
            ' A specific group is expected before the first "(" of the modifier. For example,
            ' "X(y)" gives "X". When there is no "(" or it comes first, the filter becomes an
            ' empty string.
            Dim nPars As Integer = InStr(sM, "(")       ' Parameterpos. in sM holen
            If nPars > 1 Then
                sOx = Strings.Left(sM, nPars - 1)       ' nur OBergruppe
            Else
                sOx = ""
            End If
            ' The single positional "?" receives sOx; OleDb ignores the parameter name "@OGR".
            sSQL = "SELECT TOP 60 BUCHNR, Count(LNR) AS AnzBu FROM tStat WHERE (OGR=?) AND " & sO & " GROUP BY BUCHNR ORDER BY Count(LNR) DESC;"
        End If

        Try
            Using Com As New OleDbCommand(sSQL, cnDB)        ' alle Uebergruppen seit Entlehungsdatum (nachträglich, auch während Anzeige) aufrufen
                ' sOx stays Nothing only in the "Alle Obergruppen" branch, whose query has no
                ' placeholder.
                If sOx IsNot Nothing Then Com.Parameters.AddWithValue("@OGR", sOx)
                drX = Com.ExecuteReader
                If drX.HasRows Then
                    Do While drX.Read
                        sMB.Clear()
                        sMB.Append(drX("AnzBu").ToString.PadLeft(6))
                        sBT = drX("BUCHNR").ToString                    ' enthält tatsächliche BNummer (auch wenn Medium später ausgeschieden wurde)
                        sMB.Append(sBT.PadLeft(9))
                        Try
                            ' The title is looked up per row. If no tBuch row exists,
                            ' ExecuteScalar returns Nothing and ToString throws, and the Catch
                            ' turns that into the removed-medium text.
                            sBT2 = "SELECT TITEL FROM tBuch WHERE BUCHNR=" & sBT & ";"
                            Using ComTi As New OleDbCommand(sBT2, cnDB)
                                sT = ComTi.ExecuteScalar.ToString       ' mit ExecuteReader und .Read Err 
                            End Using
                        Catch ex As Exception
                            sT = "---> Medium ausgeschieden <---"
                        End Try
                        sMB.Append(" " & sT)

                        Me.lstStat.Items.Add(sMB.ToString)
                    Loop
                Else
                    Me.lstStat.Items.Add("Es wurden keine Medien entlehnt!")
                End If
                drX.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in Hitliste()")
        End Try
    End Sub
    ''' <summary>
    ''' Counts all current tBuch rows per upper group (via tSys) or per SYS value, with no date
    ''' filter. Each line shows the group right-aligned in 12 characters and the count in 7,
    ''' followed by a Summe line.
    ''' </summary>
    Private Sub MedienStatistik()
        Dim drX As OleDbDataReader
        Dim sZ As String
        Dim sSQL As String
        Dim nMA As Integer
        Dim nM As Integer
        sSQL = ""
        Try
            Select Case sM
                Case "OG"
                    sSQL = "SELECT Count(BUCHNR) AS MedAnz, OGR As sGr FROM tSys INNER JOIN tBuch ON tSys.SYS = tBuch.SYS GROUP BY OGR ORDER BY OGR;"
                Case "SG"
                    sSQL = "SELECT Count(BUCHNR) AS MedAnz, SYS As sGR FROM tBuch GROUP BY SYS ORDER BY SYS;"
            End Select
            Using Com As New OleDbCommand(sSQL, cnDB)
                drX = Com.ExecuteReader
                nMA = 0
                Me.lstStat.Items.Clear()
                If drX.HasRows Then
                    Do While drX.Read
                        nM = drX("MedAnz")
                        nMA = nMA + nM
                        sZ = drX("sGr").ToString.PadLeft(12) & nM.ToString.PadLeft(7)
                        Me.lstStat.Items.Add(sZ)
                    Loop
                    Me.lstStat.Items.Add("-------------------")
                    Me.lstStat.Items.Add("Summe".PadLeft(12) & nMA.ToString.PadLeft(7))
                Else
                    Me.lstStat.Items.Clear()
                    ' When there are no media, a message is shown and the dialog is cancelled
                    ' during Load.
                    MsgBox("Zur Zeit gibt es noch keine Medien in der Bibliothek", MsgBoxStyle.Information, "Medienstatistik")
                    ' Setting DialogResult here ends the dialog that was opened with ShowDialog.
                    Me.DialogResult = DialogResult.Cancel
                End If
                drX.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in MedienStatistik()")
        End Try

    End Sub
    ''' <summary>
    ''' Same layout as MedienStatistik, but it counts only tBuch rows whose ZUDAT lies inclusively
    ''' between the start and end dates.
    ''' </summary>
    Private Sub AnkaufVonMedien()           ' aus der Statistik dieses Jahres
        Dim drX As OleDbDataReader
        Dim sZ As String
        Dim sSQL As String = ""
        Dim sD1 As String
        Dim sD2 As String
        Dim nM As Integer
        Dim nMA As Integer
        sD1 = DbDatum(dD1)
        sD2 = DbDatum(dD2)

        Select Case sM
            Case "OG"
                sSQL = "SELECT Count(BUCHNR) AS MedAnz,OGR As sGr FROM tSys INNER JOIN tBuch ON tSys.SYS = tBuch.SYS " & _
                        "WHERE ((ZUDAT>=" & sD1 & ") And (ZUDAT<=" & sD2 & " )) GROUP BY OGR ORDER BY OGR;"
            Case "SG"
                sSQL = "SELECT Count(BUCHNR) AS MedAnz,SYS As sGr FROM tBuch WHERE ((ZUDAT>=" & sD1 & ") And (ZUDAT<=" & sD2 & " )) GROUP BY SYS ORDER BY SYS;"
        End Select

        Try
            Using Com As New OleDbCommand(sSQL, cnDB)
                drX = Com.ExecuteReader
                nMA = 0
                Me.lstStat.Items.Clear()
                If drX.HasRows Then
                    Do While drX.Read
                        nM = drX("MedAnz")
                        nMA = nMA + nM
                        sZ = drX("sGr").ToString.PadLeft(12) & nM.ToString.PadLeft(7)
                        Me.lstStat.Items.Add(sZ)
                    Loop
                    Me.lstStat.Items.Add("-------------------")
                    Me.lstStat.Items.Add("Summe".PadLeft(12) & nMA.ToString.PadLeft(7))
                Else
                    Me.lstStat.Items.Clear()
                    Me.lstStat.Items.Add("Im oben angegebenen Zeitraum")
                    Me.lstStat.Items.Add("wurden keine neuen Medien angeschafft!")
                End If
                drX.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in AnkaufVonMedien()")
        End Try
    End Sub
    ''' <summary>
    ''' Loads all readers whose ZULETZT lies in the range into the table tLX. Then, for each reader
    ''' group in tLgr, it counts those readers and sums their MITLESER values. For example, readers
    ''' with 2, null and 1 give 3 readers, 3 co-readers and a total of 6.
    ''' </summary>
    Private Sub BenutzerStatistik()
        Dim dvLX As DataView
        Dim drX As OleDbDataReader
        Dim sDB As New Text.StringBuilder
        Dim sSQL As String
        Dim sLB As String
        Dim sLW As String
        Dim sL As String
        Dim sD1 As String
        Dim sD2 As String
        Dim nL As Integer
        Dim nLges As Integer
        Dim nMitges As Integer
        Dim nMittL As Integer
        sD1 = DbDatum(dD1)
        sD2 = DbDatum(dD2)
        sL = "(ZULETZT>=" & sD1 & ") AND (ZULETZT<=" & sD2 & ")"
        Me.lstStat.Items.Clear()
        Me.lstStat.Items.Add("     LGR  Bezeichnung                   Les. +  Mitl. = Lges")
        Me.lstStat.Items.Add("-------------------------------------------------------------")
        sSQL = "SELECT LNR,LGR,MITLESER,ZULETZT FROM tLeser WHERE " & sL & " ORDER BY LGR;"
        Try
            ' Same create-or-reuse pattern as DataViewErzeugen: the error from an existing table
            ' name is swallowed.
            dsDB.Tables.Add("tLX")
        Catch ex As Exception

        End Try
        dsDB.Tables("tLX").Clear()
        Dim DataA As New OleDbDataAdapter(sSQL, cnDB)
        DataA.Fill(dsDB.Tables("tLX"))
        dvLX = New DataView(dsDB.Tables("tLX"))
        nLges = 0
        nMitges = 0
        nMittL = 0
        sSQL = "SELECT LGR,LGRBEM FROM tLgr ORDER BY LGR;"
        Try
            Using ComX As New OleDbCommand(sSQL, cnDB)        ' alle Lesergruppen durchlaufen
                drX = ComX.ExecuteReader
                If drX.HasRows Then
                    Do While drX.Read
                        sDB.Clear()
                        sLB = drX("LGR").ToString
                        sLW = Strings.Left(drX("LGRBEM").ToString, 25)
                        sDB.Append(sLB.PadLeft(8))
                        sDB.Append((" (" & sLW & ")").PadRight(30))
                        ' Narrows the loaded readers to the current group; the view's Count is the
                        ' reader count for the line.
                        dvLX.RowFilter = "LGR='" & sLB & "'"
                        nL = dvLX.Count
                        If nL > 0 Then
                            nLges = nLges + nL
                            sDB.Append(nL.ToString.PadLeft(5))
                            ' The per-group sum restarts here, while nMittL carries the grand
                            ' total of co-readers.
                            nMitges = 0
                            For x = 0 To nL - 1
                                ' Readers without a MITLESER value add nothing to the sum.
                                If Not dvLX.Item(x)("MITLESER") Is DBNull.Value Then
                                    nMitges = nMitges + CInt(dvLX.Item(x)("MITLESER"))
                                End If
                            Next
                            If nMitges > 0 Then
                                nMittL = nMittL + nMitges
                                sDB.Append(nMitges.ToString.PadLeft(9))
                            Else
                                sDB.Append("        0")
                            End If
                            sDB.Append((nL + nMitges).ToString.PadLeft(8))
                        Else
                            ' The zeros are pre-padded to the same 5/9/8 widths as the number
                            ' columns.
                            sDB.Append("    0        0       0")
                        End If

                        lstStat.Items.Add(sDB.ToString)
                    Loop
                    lstStat.Items.Add("-------------------------------------------------------------")
                    ' The Summe line appears only if at least one group had readers; otherwise a
                    ' hint is shown.
                    If nLges > 0 Then
                        lstStat.Items.Add("   Summe                              " & nLges.ToString.PadLeft(5) & nMittL.ToString.PadLeft(9) & (nLges + nMittL).ToString.PadLeft(8))
                    Else
                        lstStat.Items.Add(" ")
                        lstStat.Items.Add("-> Es gibt keine aktiven Leser im angegebenen Zeitraum <-")
                    End If
                Else
                    lstStat.Items.Add("Es gibt keine eingetragenen Lesergruppen!")
                End If
                drX.Close()
            End Using

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "LeserStatistik()")
        End Try
    End Sub

    ''' <summary>
    ''' Lists readers whose JK date lies inclusively between today and the end date, earliest first.
    ''' Each line shows the number, the JK date, the name, the street and the phone number; the
    ''' start date dD1 is not used.
    ''' </summary>
    Private Sub AuslaufendeJahreskarten()
        Dim drK As OleDbDataReader
        Dim sSql As String
        Dim sJKE As String
        Dim sJKA As String
        Dim SB As New Text.StringBuilder
        Me.lstStat.Items.Clear()
        sJKE = DbDatum(dD2)
        sJKA = DbDatum(dHeute)
        '------ Lesername und Tel. und Straße
        sSql = "SELECT LNR,[FNAME] & ' ' & [VNAME] AS LName,STRASSE,TEL, JK FROM tLeser WHERE ((JK>= " & sJKA & ") And (JK<=" & sJKE & ")) ORDER BY JK;"
        Try
            Using Com As New OleDbCommand(sSql, cnDB)
                drK = Com.ExecuteReader
                If drK.HasRows Then
                    Do While drK.Read
                        SB.Clear()
                        SB.Append(drK("LNR").ToString.PadLeft(4))
                        SB.Append(" (" & CDate(drK("JK")).ToShortDateString & ") ")
                        SB.Append(drK("LName").ToString & ", ")
                        SB.Append(drK("STRASSE").ToString)
                        SB.Append(" [" & drK("TEL").ToString & "]")
                        Me.lstStat.Items.Add(SB.ToString)
                    Loop
                Else
                    Me.lstStat.Items.Add("Es gibt keine ablaufenden Zeitkarten")
                    Me.lstStat.Items.Add("für den oben genannten Zeitraum!")
                End If
                drK.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in AuslaufendeJahreskarten()")
        End Try

    End Sub

    ' Druckprozess --------------------------------------------------------------------------------------------
    Private Sub DrPDSt_PrintPage(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles DrPDSt.PrintPage
        ' löst die Seiten und ruft die verschiedenen Druckroutinen auf
        Me.drST.NeueSeite(e.Graphics)
        ' The page number is read from hDrInfo.nS after NeueSeite has run; the title is drawn only
        ' when it equals 1.
        If hDrInfo.nS = 1 Then                                          ' auf der ersten Seite wird der Titel gedruckt
            Me.drST.Titel(e.Graphics)
        End If
        Me.drST.DrStatistik(e.Graphics)
        ' Another page is requested while nS is above zero after DrStatistik; zero or less ends
        ' the job.
        If hDrInfo.nS > 0 Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

    ''' <summary>
    ''' Resets the shared print record after the job. Clearing sKenn releases the busy check in
    ''' cmdDruck_Click, and nSMax = -1 leaves no page count behind.
    ''' </summary>
    Private Sub DrPDSt_EndPrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles DrPDSt.EndPrint
        With hDrInfo
            .nS = 0
            .nSMax = -1
            .iX = 0
            .nLang = 0
            .sKenn = ""
            .vwX = Nothing
        End With
    End Sub
End Class
