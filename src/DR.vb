' Draws the program's printed reports with System.Drawing onto the Graphics of one printed page at
' a time. All methods share a running vertical position _hZ and the text-area bounds _LR, _RR, _OR
' and _UR. DruckerEinstellen has to run first: it loads the library name, resets the page counter
' and resume row in hDrInfo, and sets orientation and margins. For each page, NeueSeite or
' NeueSeiteOhneText prepares the Graphics and counts the page, then Titel, UnterTitel and one Dr…
' report method draw below the header. The list reports continue at row hDrInfo.iX, and when _hZ
' reaches _UR they store the next row in iX and return with nS still positive. When the rows run
' out, or nS has reached nSMax, they set nS to -1 and iX to 0.
Imports MikroBibN_17.mMbnGlobal
Imports System.Text
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Public Class DR
    ''' <summary>
    ''' Scale factor from millimetres to the drawing units used for every X and Y position here.
    ''' Column offsets are written as millimetres times M2P, so 3 * M2P is a gap of about 11.76
    ''' units.
    ''' </summary>
    Private Const M2P As Single = 3.9215686    ' Millimeter in Point
    ''' <summary>
    ''' 20 mm in drawing units (20 × 3.9215686 ≈ 78.43). DrBenutzerLang uses it as the width of its
    ''' LGR column and of its ZULETZT column.
    ''' </summary>
    Private Const LIRA As Single = M2P * 20
    Private Const RERA As Single = M2P * 10
    Private Const OBRA As Single = M2P * 15
    Private Const UNRA As Single = M2P * 15
    '
    Public sDrTitel As String = ""  ' Titel (136x8) = 1088
    ''' <summary>
    ''' Read by DruckerEinstellen, so it has to be set before that call. True switches the
    ''' PrintDocument to landscape and selects the wider margin set.
    ''' </summary>
    Public bQuer As Boolean = False ' Querformat ?
    '
    ' Variablen
    '
    Private _sBibName As String = "? Bibliothek ?"
    ''' <summary>
    ''' Y position of the next line to draw. Every drawing method reads and advances it, and the
    ''' list reports compare it with _UR to decide that a page is full.
    ''' </summary>
    Private _hZ As Single           ' Drucker Position Y
    ''' <summary>
    ''' _LR and _RR are the left and right X bounds of the text area. Left-aligned text starts at
    ''' _LR, and right-aligned (Far) text ends at _RR.
    ''' </summary>
    Private _LR As Single
    Private _RR As Single
    ''' <summary>
    ''' _OR is the Y of the header line. _UR is the Y limit at which the list reports break the
    ''' page, and FussZeile places its line just above it.
    ''' </summary>
    Private _OR As Single
    Private _UR As Single
    '
    Public Sub New()
        sDrTitel = "???"
        bQuer = False
        ' Starting values only. DruckerEinstellen overwrites all four bounds with
        ' orientation-specific values, and the report layouts are built for those values.
        _LR = 98.0
        _RR = 59.0
        _OR = 59.0
        _UR = 59.0

        ' The running position starts at the header line. NeueSeite moves it below the header on
        ' every page.
        _hZ = _OR
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Hilfsfunktionen
    '
    Public Function Seiten(ByVal nZ As Integer, ByVal nSG As Integer) As Integer
        ' Estimates the page count for nZ data lines of height nSG. The first page holds about 560
        ' / nSG lines and each later page about 540 / nSG. The Integer assignments round the
        ' Double results, and the offsets -0.49, +0.49 and +1.49 turn that rounding into a floor
        ' or a ceiling.
        Dim nS As Integer = 0

        ' No data lines means no pages. It returns 0 without dividing by nSG.
        If nZ < 1 Then Return nS
        Try
            ' Example with nSG = 20: 560/20 - 0.49 = 27.51 rounds to 28 lines on page 1, and
            ' 540/20 - 0.49 = 26.51 rounds to 27 lines on each later page.
            Dim nZ1 As Integer = 560 / nSG - 0.49    ' Daten auf 1. Seite
            Dim nZa As Integer = 540 / nSG - 0.49    ' Daten auf Folgeseiten
            ' With the values above, nZ = 10 fits on page 1: 10/28 + 0.49 ≈ 0.85 rounds to 1. nZ =
            ' 100 does not fit: (100 - 28)/27 + 1.49 ≈ 4.16 rounds to 4 pages. One line over page
            ' 1 gives 1/27 + 1.49 ≈ 1.53, which is 2 pages.
            If nZ <= nZ1 Then
                nS = nZ / nZ1 + 0.49
            Else
                nS = (nZ - nZ1) / nZa + 1.49
            End If
            Return nS

        Catch ex As Exception
            ' With nSG = 0, 560 / nSG is infinite, and converting it to Integer raises
            ' OverflowException. That lands here, and the function returns 0 after the message
            ' box.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "DR.Seiten")
        End Try
        Return 0
    End Function
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Drucker einstellen - Werte aus Drucker ermitteln
    '
    Public Sub DruckerEinstellen(ByRef DrPD As PrintDocument)
        Try
            ' Lesen : Bibliotheksname setzen
            Dim sSQL As String = "SELECT BIBBEZ FROM tCfg WHERE CFGIX=1;"
            Using obj As New OleDb.OleDbCommand(sSQL, cnDB)
                ' ExecuteScalar returns Nothing when no row matches. The Length test below then
                ' throws, and the catch skips the rest of this method, so printer, orientation and
                ' margins stay as they were.
                _sBibName = obj.ExecuteScalar
            End Using

            ' A stored empty name gets a fixed replacement, so the page header does not come out
            ' blank.
            If _sBibName.Length < 1 Then _sBibName = "Unbekannte Bibliothek"

            '
            ' Parameter einstellen
            '
            With hDrInfo
                ' Without a positive page limit the method returns here. The counter reset,
                ' printer name, orientation and margins below are then all skipped.
                If .nSMax < 1 Then Exit Sub
                If .nSMax > 50 Then .nSMax = 500
                ' Each report starts at counter 0 and row 0. NeueSeite turns the 0 into page 1,
                ' which is the value the report methods test when they add their first-page
                ' subtitle.
                .nS = 0    ' Seite
                .iX = 0    ' Datensatz auf Seite
            End With

            With DrPD
                ' An empty printer name keeps the printer the PrintDocument already has.
                If hDrInfo.sDrName <> "" Then
                    .PrinterSettings.PrinterName = hDrInfo.sDrName
                End If
                If bQuer = True Then
                    .DefaultPageSettings.Landscape = True
                    ' Landscape text area is 1077.88 - 42.82 ≈ 1035 units wide. The header line is
                    ' at 66.43 and the body ends at 772.31.
                    _LR = 42.82353F
                    _RR = 1077.8824F

                    _OR = 66.43137F
                    _UR = 772.3137F    '  24.07.2018

                Else    ' Hochformat
                    .DefaultPageSettings.Landscape = False
                    ' Portrait text area is 756.31 - 66.43 ≈ 690 units wide and runs from 46.82
                    ' down to 1093.88, about 1047 units.
                    _LR = 66.43137F
                    _RR = 756.3137F

                    _OR = 46.82353F    '  24.07.2018
                    _UR = 1093.8824F
                End If
            End With

        Catch ex As Exception
            ' A failure in the query or in the printer settings is shown under this caption.
            ' Settings after the failing step are not applied.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Bibliotheksname?")
        End Try
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Neue Druckerseite: Kopfzeile, Fusszeile
    '
    Public Sub NeueSeite(ByRef gr As Graphics)
        ' Starts a page. It draws the library name at the left and the date with the page number
        ' right-aligned at the right, both on the _OR line, then moves _hZ just below this header.
        Dim sSeitenNr As String
        Dim B As New SolidBrush(Color.Black)
        Dim F As New Font("Tahoma", 11)
        Dim sf As New StringFormat

        ' The page number is nS + 1 because the counter is raised only at the end. After
        ' DruckerEinstellen has set nS to 0, the first page reads "Seite 1" and leaves nS at 1.
        sSeitenNr = Now.ToShortDateString _
           & "   Seite " & (hDrInfo.nS + 1).ToString
        With gr
            ' Mono draws the page's units (1/100 inch) as points: scaled back, the page fits the paper.
            If Type.GetType("Mono.Runtime") IsNot Nothing Then .Transform = New Matrix(0.72F, 0, 0, 0.72F, 0, 0)
            ' Text
            .SmoothingMode = SmoothingMode.AntiAlias
            .TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias

            sf.Alignment = StringAlignment.Near
            .DrawString(_sBibName, F, B, _LR, _OR, sf)

            ' Far alignment makes _RR the right end of the string, so date and page number close
            ' flush with the right bound.
            sf.Alignment = StringAlignment.Far
            .DrawString(sSeitenNr, F, B, _RR, _OR, sf)

            ' danach statt UnTerTitel (k.Titel)
            _hZ = _OR + .MeasureString("WfggfW", F).Height + 5     '  24.07.2018 5.0

        End With
        ' Report methods treat nS = 1 as the first page and stop once nS reaches hDrInfo.nSMax.
        ' Each printed page therefore has to pass through this method or NeueSeiteOhneText exactly
        ' once.
        hDrInfo.nS += 1   ' Seitenzähler erhöhen
    End Sub

    ''' <summary>
    ''' Does the same Graphics preparation and page counting as NeueSeite, but draws no header and
    ''' leaves _hZ unchanged. The page content then starts wherever _hZ already stands, or where the
    ''' report method itself places it.
    ''' </summary>
    Public Sub NeueSeiteOhneText(ByRef gr As Graphics)
        With gr
            If Type.GetType("Mono.Runtime") IsNot Nothing Then .Transform = New Matrix(0.72F, 0, 0, 0.72F, 0, 0)
            .SmoothingMode = SmoothingMode.AntiAlias
            .TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
        End With
        hDrInfo.nS += 1   ' Seitenzähler erhöhen
    End Sub

    ' A line across the text width at _hZ. Mono brings a line's units to the paper itself, unlike
    ' text: the page's scale from NeueSeite must not act on it a second time.
    Private Sub Linie(ByRef gr As Graphics)
        ' Keeps the current transform so that text drawn after the line still gets the scale set
        ' for the page.
        Dim mT As Matrix = gr.Transform
        gr.ResetTransform()
        ' Runs across the whole text width, from _LR to _RR at the current _hZ. Callers add the
        ' space above and below it themselves.
        gr.DrawLine(Pens.Black, _LR, _hZ, _RR, _hZ)
        gr.Transform = mT
    End Sub
    '
    ' Datenbereich beschreiben
    '
    Public Sub Titel(ByRef gr As Graphics)
        ' Draws sDrTitel in bold 14 pt, centred between the bounds and 10 units below the current
        ' position. It then moves _hZ down one measured line plus 5.
        Dim B As New SolidBrush(Color.Black)
        Dim mX As Single, mF As SizeF
        Dim F As New Font("Tahoma", 14, FontStyle.Bold)
        Dim sf As New StringFormat

        If sDrTitel.Length < 1 Then sDrTitel = "??? Unbekannt ???"
        If sDrTitel.Length > 60 Then sDrTitel = Left(sDrTitel, 60)

        sf.Alignment = StringAlignment.Center
        ' Centre X of the text area, e.g. in portrait (66.43 + 756.31) / 2 ≈ 411.37. Center
        ' alignment spreads the title evenly around it.
        mX = (_LR + _RR) / 2
        _hZ += 10
        With gr
            .DrawString(sDrTitel, F, B, mX, _hZ, sf)
            _hZ += gr.MeasureString("WfggfW", F).Height + 5     '  24.07.2018 + 5.0
        End With
    End Sub

    Public Sub UnterTitel(ByRef gr As Graphics, ByVal sUT As String)
        ' Draws a bold 11 pt line at the left bound, 10 units below the current position, and
        ' leaves _hZ one line plus 5 lower. Empty text prints a placeholder, and text over 70
        ' characters is cut. Callers often add their own spacing before and after, which comes on
        ' top of these amounts.
        Dim B As New SolidBrush(Color.Black)
        Dim mF As SizeF
        Dim F As New Font("Tahoma", 11, FontStyle.Bold)
        Dim sf As New StringFormat

        If Len(sUT) < 1 Then sUT = "Test"
        If Len(sUT) > 70 Then sUT = Left(sUT, 70)

        sf.Alignment = StringAlignment.Near
        _hZ += 10
        With gr
            .DrawString(sUT, F, B, _LR, _hZ, sf)
            _hZ += gr.MeasureString("WfggfW", F).Height + 5     '  24.07.2018 + 5.0
        End With
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Text als Zeile(n) schreiben
    '
    Public Sub DrTextZeile(ByRef gr As Graphics, ByVal sTX As String)
        ' Prints sTX three times on consecutive lines at the left bound, each one measured line
        ' plus 5 below the previous one, and leaves _hZ after the third. Empty input is replaced
        ' and longer input is cut to 80 characters first.
        Dim B As New SolidBrush(Color.Black)
        Dim dZeilenabst As Single
        Dim F As New Font("Tahoma", 11)
        Dim sf As New StringFormat

        If Len(sTX) < 1 Then sTX = "Text Test"
        If Len(sTX) > 80 Then sTX = Left(sTX, 80)

        sf.Alignment = StringAlignment.Near
        With gr
            dZeilenabst = .MeasureString("WfggfW", F).Height + 5     '  24.07.2018 + 5.0
            .DrawString(sTX, F, B, _LR, _hZ, sf) : _hZ += dZeilenabst
            .DrawString(sTX, F, B, _LR, _hZ, sf) : _hZ += dZeilenabst
            .DrawString(sTX, F, B, _LR, _hZ, sf) : _hZ += dZeilenabst
        End With
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '
    Public Sub FussZeile(ByRef gr As Graphics, ByVal sFZ As String)
        ' Places the footer so that its 10 pt line ends at _UR. _hZ is set to the footer's own
        ' line and not advanced, so anything drawn after this call starts on that same line.
        Dim B As New SolidBrush(Color.Black)
        Dim mF As SizeF
        Dim F As New Font("Tahoma", 10)
        Dim sf As New StringFormat

        If Len(sFZ) < 1 Then sFZ = "Fußzeile nicht angegeben"
        If Len(sFZ) > 60 Then sFZ = Left(sFZ, 60)

        sf.Alignment = StringAlignment.Near
        With gr
            mF = .MeasureString("WfggfW", F)
            _hZ = _UR - mF.Height
            .DrawString(sFZ, F, B, _LR, _hZ, sf)
        End With
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Datenbereich beschreiben
    '
    ' Druckausgaben für Einzelprogramme
    '
    Public Sub DrEntlehnungen(ByRef gr As Graphics)
        ' Lists the rows of vEntl, one loan per line with book number, title and the loan date as
        ' dd.MM.yyyy. It resumes at row hDrInfo.iX.
        Dim B As New SolidBrush(Color.Black)
        Dim mX As Single, mF As SizeF, dZeilenabst As Single
        Dim F As New Font("Tahoma", 10, FontStyle.Italic)
        Dim F1 As New Font("Tahoma", 10)
        Dim sf As New StringFormat
        '
        Dim mAnzahl As Integer, mI As Integer
        Dim sBuchNr As String, sTitel As String, sD As String, sLserName As String
        Dim LrX As Single, LsX As Single, LtX As Single   ' Lesernummer-, Lesername-, Titelstartposition
        Dim mF10 As Single    ' Feldbreite für [88]8888
        Dim FenBr As Single
        '
        If hDrInfo.nS = 1 Then
            ' On the first page only, the reader name shown in the main form's list becomes a
            ' subtitle. An empty name prints no subtitle.
            sLserName = fMikroBibN.lstNameE.Text
            If sLserName <> "" Then
                _hZ += dZeilenabst
                UnterTitel(gr, "für: " & sLserName)
                _hZ += dZeilenabst
            End If
        End If
        '
        LrX = _LR
        ' Book numbers are right-aligned on LsX, so their column is as wide as six digits in the
        ' italic header font. The title starts 3 mm further right, and the date starts 70 mm after
        ' the title start.
        mF = gr.MeasureString("888888", F)
        LsX = LrX + mF.Width
        LtX = LsX + 3 * M2P
        FenBr = LtX + 70 * M2P
        ' The row step is the font's line spacing on this Graphics, without the extra 5 that the
        ' heading methods add.
        dZeilenabst = F1.GetHeight(gr)
        sf.Alignment = StringAlignment.Far    ' L
        gr.DrawString("Buch Nr.", F, B, LsX, _hZ, sf)
        sf.Alignment = StringAlignment.Near
        gr.DrawString("Titel", F, B, LtX, _hZ, sf)
        _hZ += (dZeilenabst + 2)     '  24.07.2018 + 2.0 (nur mehr Leerzeile loswerden
        '
        mAnzahl = vEntl.Count
        If mAnzahl > 0 Then
            With hDrInfo
                ' Continues with the row after the last one printed on the previous page. On the
                ' first page iX is 0, because DruckerEinstellen or the end of the previous report
                ' reset it.
                For mI = .iX To mAnzahl - 1
                    sBuchNr = vEntl(mI).Item("BUCHNR").ToString
                    sf.Alignment = StringAlignment.Far    ' L
                    gr.DrawString(sBuchNr, F1, B, LsX, _hZ, sf)
                    sTitel = vEntl(mI).Item("TITEL").ToString
                    sf.Alignment = StringAlignment.Near     ' L
                    gr.DrawString(sTitel, F1, B, LtX, _hZ, sf)
                    sD = ""
                    ' A missing loan date leaves the cell empty. DBNull has to be tested before
                    ' CDate, because CDate cannot convert it.
                    If vEntl(mI).Item("VERLDAT") IsNot DBNull.Value Then
                        sD = Format(CDate(vEntl(mI).Item("VERLDAT")), "dd.MM.yyyy")
                    End If
                    gr.DrawString(sD, F1, B, FenBr, _hZ, sf)
                    _hZ += dZeilenabst
                    ' Page full: iX keeps the next row and the method returns with nS unchanged,
                    ' so the report is still running. At the page limit nSMax the loop is left
                    ' instead, and the lines after it end the report. If the row just drawn was
                    ' the last one (e.g. mI = 9 of 10 rows, 9 + 2 > 10), nS becomes -1 and the
                    ' report counts as finished.
                    If _hZ >= _UR Then
                        .iX = mI + 1
                        If .nS >= .nSMax Then Exit For
                        If mI + 2 > mAnzahl Then .nS = -1
                        Exit Sub
                    End If
                Next
                _hZ += dZeilenabst
                ' Normal end: nS = -1 marks the report as finished, and iX = 0 prepares the next
                ' report.
                .nS = -1
                .iX = 0
            End With
        End If
        ' Also reached when vEntl is empty, so a report without rows ends after the current page
        ' with only its header printed.
        hDrInfo.nS = -1
        hDrInfo.iX = 0
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '
    ' Druckausgaben für Einzelprogramme
    '
    ' Subroutinen für die Berichte
    '
    Public Sub DrBenutzerKurz(ByRef gr As Graphics)

        ' Prints one line per reader in vBen: number right-aligned, then name, address 40 mm after
        ' the name start, and phone right-aligned at _RR.
        Dim B As New SolidBrush(Color.Black)
        Dim mX As Single, mF As SizeF, dZeilenabst As Single
        Dim F As New Font("Tahoma", 10, FontStyle.Italic)
        Dim F1 As New Font("Tahoma", 10)
        Dim sf As New StringFormat
        '
        Dim mAnzahl As Integer, mI As Integer
        mAnzahl = vBen.Count
        ' An empty view ends the report at once, before any column header is drawn.
        If mAnzahl < 1 Then
            hDrInfo.nS = -1
            hDrInfo.iX = 0
            Exit Sub
        End If
        '
        Dim sLFI As String = vBen.RowFilter.ToString
        Dim sLNr As String, sLName As String, sLAdr As String, sTel As String
        Dim LrX As Single, LsX As Single, LtX As Single   ' Lesernummer-, Lesername-, Leseradresse-, Telefonstartposition

        If hDrInfo.nS = 1 Then     ' Sonderfall personifizierte Liste Leser - kann nie 2 Seiten
            If sLFI <> "" Then
                _hZ += dZeilenabst
                UnterTitel(gr, "Flilter: " & sLFI)
                _hZ += dZeilenabst
            End If
        End If
        '
        LrX = _LR
        ' Reader numbers are right-aligned in a field four digits wide in the italic header font.
        ' The name starts 3 mm after that field.
        mF = gr.MeasureString("8888", F)
        LsX = LrX + mF.Width
        LtX = LsX + 3 * M2P
        dZeilenabst = F1.GetHeight(gr)
        sf.Alignment = StringAlignment.Far    ' L
        gr.DrawString("Nr.", F, B, LsX, _hZ, sf)        ' Lesernummer
        sf.Alignment = StringAlignment.Near
        gr.DrawString("Name", F, B, LtX, _hZ, sf)
        gr.DrawString("Adresse", F, B, LtX + (40 * M2P), _hZ, sf)
        sf.Alignment = StringAlignment.Far
        gr.DrawString("Tel. Nr.", F, B, _RR, _hZ, sf)
        _hZ += (dZeilenabst + 2)     '  24.07.2018 + 2.0 (nur mehr Leerzeile loswerden
        '
        Try
            If mAnzahl > 0 Then
                With hDrInfo
                    For mI = .iX To mAnzahl - 1
                        sLNr = vBen(mI).Item("LNR").ToString      ' Lesernummer
                        sf.Alignment = StringAlignment.Far
                        gr.DrawString(sLNr, F1, B, LsX, _hZ, sf)
                        sLName = vBen(mI).Item("LName").ToString     ' Lesername
                        sf.Alignment = StringAlignment.Near
                        gr.DrawString(sLName, F1, B, LtX, _hZ, sf)
                        sLAdr = ""     ' Leseradresse
                        ' A null address or phone prints as an empty cell. LNR and LName go
                        ' through ToString directly, which gives an empty string for DBNull.
                        If vBen(mI).Item("LAdr") IsNot DBNull.Value Then sLAdr = vBen(mI).Item("LAdr").ToString
                        gr.DrawString(sLAdr, F1, B, LtX + (40 * M2P), _hZ, sf)
                        sTel = "" ' Telefon
                        If vBen(mI).Item("TEL") IsNot DBNull.Value Then sTel = vBen(mI).Item("TEL").ToString
                        sf.Alignment = StringAlignment.Far
                        gr.DrawString(sTel, F1, B, _RR, _hZ, sf)

                        _hZ += dZeilenabst
                        ' Same page-break rule as DrEntlehnungen: on a full page iX keeps the next
                        ' row; at nSMax or after the last row the report ends.
                        If _hZ >= _UR Then
                            .iX = mI + 1
                            If .nS >= .nSMax Then Exit For
                            If mI + 2 > mAnzahl Then .nS = -1
                            Exit Sub
                        End If
                    Next
                    _hZ += dZeilenabst
                    .nS = -1
                    .iX = 0
                End With
            End If

        Catch ex As Exception
            ' An exception on any row shows its message and then falls through to the
            ' end-of-report lines, so the remaining readers are not printed.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Benutzer drucken (kurz)")
        End Try
        hDrInfo.nS = -1
        hDrInfo.iX = 0

    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '
    Public Sub DrBenutzerLang(ByRef gr As Graphics)
        ' Prints each reader in vBen on two lines. The first line matches the short list (number,
        ' name, address, phone). The second holds LGR, MITLESER, the JK date, the ZULETZT date,
        ' the EMED date and SALDO.
        Dim B As New SolidBrush(Color.Black)
        Dim mX As Single, mF As SizeF, dZeilenabst As Single
        Dim F As New Font("Tahoma", 10, FontStyle.Italic)
        Dim F1 As New Font("Tahoma", 10)
        Dim sf As New StringFormat
        '
        Dim mAnzahl As Integer, mI As Integer
        mAnzahl = vBen.Count
        If mAnzahl < 1 Then
            hDrInfo.nS = -1
            hDrInfo.iX = 0
            Exit Sub
        End If
        '
        Dim sLNr As String, sLName As String, sLAdr As String, sLGr As String, sTel As String, sMitleser As String, sLJK As String, sZuletztAu As String, sEMED As String, sSaldo As String
        Dim LrX As Single, LsX As Single, LtX As Single   ' Lesernummer-, Lesername-, Leseradresse-, Telefonstartposition
        Dim LtTel As Single                               ' Leser Telefonnummer
        Dim LtLgr As Single, LtML As Single, LtJK As Single, LtZA As Single, LtEBUch As Single, LtSaldo As Single
        '
        If hDrInfo.nS = 1 Then     ' Sonderfall personifizierte Liste Leser - kann nie 2 Seiten
            ' The filter subtitle is added on the first page only, as in the short list.
            Dim sLFI As String = vBen.RowFilter.ToString
            If sLFI <> "" Then
                _hZ += dZeilenabst
                UnterTitel(gr, "Flilter: " & sLFI)
                _hZ += dZeilenabst
            End If
        End If

        LrX = _LR
        mF = gr.MeasureString("8888", F)
        LsX = LrX + mF.Width
        LtX = LsX + 3 * M2P
        LtTel = _RR
        '
        LtLgr = LtX
        ' Second-line columns, measured from the name start: LGR gets 20 mm, MITLESER 25 mm, JK 30
        ' mm and ZULETZT 20 mm, then EMED follows. SALDO is right-aligned at _RR.
        LtML = LtLgr + LIRA
        LtJK = LtML + 25 * M2P
        LtZA = LtJK + 30 * M2P
        LtEBUch = LtZA + LIRA
        LtSaldo = _RR
        '
        dZeilenabst = F1.GetHeight(gr)
        sf.Alignment = StringAlignment.Far    ' L
        gr.DrawString("Nr.", F, B, LsX, _hZ, sf)        ' Lesernummer
        sf.Alignment = StringAlignment.Near
        gr.DrawString("Name", F, B, LtX, _hZ, sf)
        gr.DrawString("Adresse", F, B, LtX + (40 * M2P), _hZ, sf)
        sf.Alignment = StringAlignment.Far
        gr.DrawString("Tel. Nr.", F, B, LtTel, _hZ, sf)
        ' The column header uses two lines to match the two lines of each record. Each header line
        ' gets the row step plus 2.
        _hZ += (dZeilenabst + 2)     '  24.07.2018 + 2.0 (nur mehr Leerzeile loswerden
        '
        sf.Alignment = StringAlignment.Near    ' L
        gr.DrawString("L. Gr.", F, B, LtLgr, _hZ, sf)
        gr.DrawString("Mitleser", F, B, LtML, _hZ, sf)
        gr.DrawString("Jahresk.", F, B, LtJK, _hZ, sf)
        gr.DrawString("zuletzt", F, B, LtZA, _hZ, sf)
        gr.DrawString("E-Book", F, B, LtEBUch, _hZ, sf)
        sf.Alignment = StringAlignment.Far
        gr.DrawString("Saldo", F, B, LtSaldo, _hZ, sf)
        _hZ += (dZeilenabst + 2)     '  24.07.2018 + 2.0 (nur mehr Leerzeile loswerden
        '
        Try
            If mAnzahl > 0 Then
                With hDrInfo
                    For mI = .iX To mAnzahl - 1
                        sLNr = vBen(mI).Item("LNR").ToString    ' Lesernummer
                        sf.Alignment = StringAlignment.Far
                        gr.DrawString(sLNr, F1, B, LsX, _hZ, sf)
                        sLName = vBen(mI).Item("LName").ToString    ' Lesername
                        sf.Alignment = StringAlignment.Near
                        gr.DrawString(sLName, F1, B, LtX, _hZ, sf)
                        sLAdr = ""
                        If vBen(mI).Item("LAdr") IsNot DBNull.Value Then sLAdr = vBen(mI).Item("LAdr").ToString
                        gr.DrawString(sLAdr, F1, B, LtX + (40 * M2P), _hZ, sf)
                        sTel = "" ' Telefon
                        If vBen(mI).Item("TEL") IsNot DBNull.Value Then sTel = vBen(mI).Item("TEL").ToString
                        sf.Alignment = StringAlignment.Far
                        gr.DrawString(sTel, F1, B, LtTel, _hZ, sf)
                        _hZ += dZeilenabst
                        ' Zweite Datenzeile
                        sf.Alignment = StringAlignment.Near
                        sLGr = "" ' Lesergruppe
                        If vBen(mI).Item("LGR") IsNot DBNull.Value Then sLGr = vBen(mI).Item("LGR").ToString
                        gr.DrawString(sLGr, F1, B, LtLgr, _hZ, sf)
                        sMitleser = "" ' Mitleser
                        If vBen(mI).Item("MITLESER") IsNot DBNull.Value Then sMitleser = vBen(mI).Item("MITLESER").ToString
                        gr.DrawString(sMitleser, F1, B, LtML, _hZ, sf)
                        sLJK = "" ' Jahreskarte
                        ' The three date columns print as dd.MM.yyyy and stay empty when null.
                        ' CDate needs the null test first, because it cannot convert DBNull.
                        If vBen(mI).Item("JK") IsNot DBNull.Value Then sLJK = Format(CDate(vBen(mI).Item("JK")), "dd.MM.yyyy")
                        gr.DrawString(sLJK, F1, B, LtJK, _hZ, sf)
                        '
                        sZuletztAu = ""    ' zuletzt
                        If vBen(mI).Item("ZULETZT") IsNot DBNull.Value Then sZuletztAu = Format(CDate(vBen(mI).Item("ZULETZT")), "dd.MM.yyyy")
                        gr.DrawString(sZuletztAu, F1, B, LtZA, _hZ, sf)
                        '
                        sEMED = ""
                        If vBen(mI).Item("EMED") IsNot DBNull.Value Then sEMED = Format(CDate(vBen(mI).Item("EMED")), "dd.MM.yyyy")
                        gr.DrawString(sEMED, F1, B, LtEBUch, _hZ, sf)

                        sf.Alignment = StringAlignment.Far
                        sSaldo = ""
                        ' The balance is shown with two decimals and right-aligned on _RR, e.g.
                        ' 3.5 prints as 3.50.
                        If vBen(mI).Item("SALDO") IsNot DBNull.Value Then sSaldo = Format(CDbl(vBen(mI).Item("SALDO")), "#0.00")
                        gr.DrawString(sSaldo, F1, B, LtSaldo, _hZ, sf)

                        _hZ += dZeilenabst
                        ' The page check runs only after both lines, so a reader is never split
                        ' across two pages. The record that triggers the break can reach past _UR
                        ' by up to one line.
                        If _hZ >= _UR Then
                            .iX = mI + 1
                            If .nS >= .nSMax Then Exit For
                            If mI + 2 > mAnzahl Then .nS = -1
                            Exit Sub
                        End If
                    Next
                    _hZ += dZeilenabst
                    .nS = -1
                    .iX = 0
                End With
            End If

        Catch ex As Exception
            ' An exception shows its message and then ends the report through the lines below.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Benutzer drucken (lang)")
        End Try
        hDrInfo.nS = -1
        hDrInfo.iX = 0

    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Datenbereich beschreiben
    ' Druckausgaben für Einzelprogramme
    '
    ' Subroutinen für die Berichte
    ' fMedienverwaltung
    '  DruckenMedien
    '
    Public Sub DrMedienKurz(ByRef gr As Graphics)

        ' Prints one line per medium in vMed with the columns book number, title, AUTOR, SYS,
        ' PLATZ and UMFANG. It resumes at iX with the shared page-break rule.
        Dim B As New SolidBrush(Color.Black)
        Dim mX As Single, mF As SizeF, dZeilenabst As Single
        Dim F As New Font("Tahoma", 10, FontStyle.Italic)
        Dim F1 As New Font("Tahoma", 10)
        Dim sf As New StringFormat
        '
        Dim mAnzahl As Integer, mI As Integer
        Dim sNr As String, sBuchNr As String, sTitel As String, sSys As String, sPlatz As String, sUmfang As String
        Dim LrX As Single, LsX As Single, LtX As Single, LuX As Single, LvX As Single, LwX As Single, LxX As Single
        Dim mF10 As Single    ' Feldbreite für [88]8888
        '
        If hDrInfo.nS = 1 Then     ' Sonderfall personifizierte Liste Leser
            ' On the first page, vMed's filter becomes the subtitle so the printout names the
            ' selection.
            Dim sLFI As String = vMed.RowFilter.ToString
            If sLFI <> "" Then
                _hZ += dZeilenabst
                UnterTitel(gr, "Flilter: " & sLFI)
                _hZ += dZeilenabst
            End If
        End If

        LrX = _LR   ' Buch Nr.
        mF = gr.MeasureString("888888", F)
        LsX = LrX + mF.Width
        LtX = LsX + 3 * M2P
        ' Column starts, measured from the title: title 85 mm, AUTOR 35 mm, SYS and PLATZ 15 mm
        ' each, then UMFANG. DrawString gets no layout box here, so longer text can run into the
        ' next column.
        LuX = LtX + 85 * M2P
        LvX = LuX + 35 * M2P
        LwX = LvX + 15 * M2P
        LxX = LwX + 15 * M2P
        dZeilenabst = F1.GetHeight(gr)
        sf.Alignment = StringAlignment.Far    ' L
        gr.DrawString("Nr.", F, B, LsX, _hZ, sf)
        sf.Alignment = StringAlignment.Near
        gr.DrawString("Titel", F, B, LtX, _hZ, sf)
        gr.DrawString("Autor", F, B, LuX, _hZ, sf)
        gr.DrawString("System.", F, B, LvX, _hZ, sf)
        gr.DrawString("Platz", F, B, LwX, _hZ, sf)
        gr.DrawString("Umf.", F, B, LxX, _hZ, sf)
        _hZ += (dZeilenabst + 2)     '  24.07.2018 + 2.0 (nur mehr Leerzeile loswerden
        '
        mAnzahl = vMed.Count
        If mAnzahl > 0 Then
            With hDrInfo
                For mI = .iX To mAnzahl - 1
                    sBuchNr = vMed(mI).Item("BUCHNR").ToString    ' Buchnummer
                    sf.Alignment = StringAlignment.Far
                    gr.DrawString(sBuchNr, F1, B, LsX, _hZ, sf)
                    sTitel = vMed(mI).Item("TITEL").ToString    ' Haupttitel
                    sf.Alignment = StringAlignment.Near     ' L
                    gr.DrawString(sTitel, F1, B, LtX, _hZ, sf)
                    Dim sAutor As String = "- - - "     ' Autor
                    ' A null author prints "- - - " instead of an empty cell.
                    If vMed(mI).Item("AUTOR") IsNot DBNull.Value Then sAutor = vMed(mI).Item("AUTOR").ToString
                    gr.DrawString(sAutor, F1, B, LuX, _hZ, sf)
                    sSys = vMed(mI).Item("SYS").ToString  ' Systematik
                    gr.DrawString(sSys, F1, B, LvX, _hZ, sf)
                    sPlatz = vMed(mI).Item("PLATZ").ToString    ' Platz
                    gr.DrawString(sPlatz, F1, B, LwX, _hZ, sf)
                    sUmfang = vMed(mI).Item("UMFANG").ToString    ' Umfang

                    gr.DrawString(sUmfang, F1, B, LxX, _hZ, sf)
                    _hZ += dZeilenabst
                    ' Same page-break rule as the other list reports, checked after every medium.
                    If _hZ >= _UR Then
                        .iX = mI + 1
                        If .nS >= .nSMax Then Exit For
                        If mI + 2 > mAnzahl Then .nS = -1
                        Exit Sub
                    End If
                Next
                _hZ += dZeilenabst
                .nS = -1
                .iX = 0
            End With
        End If
        hDrInfo.nS = -1
        hDrInfo.iX = 0
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '
    Public Sub DrMedienLang(ByRef gr As Graphics)
        ' Prints a detailed block of up to seven lines per medium. Instead of reading vMed
        ' directly, it queries tBuch again with vMed's filter and sort into the dataset table tMX,
        ' so every column of tBuch is available for the block.
        Dim B As New SolidBrush(Color.Black)
        Dim mX As Single, mF As SizeF, dZeilenabst As Single
        Dim F As New Font("Tahoma", 10, FontStyle.Italic)
        Dim F1 As New Font("Tahoma", 10)
        Dim sf As New StringFormat
        Dim sC As New StringBuilder
        '
        Dim mAnzahl As Integer, mI As Integer
        ' The view's RowFilter and Sort are pasted into the SQL text. They must therefore also be
        ' valid as WHERE and ORDER BY clauses for the OLE DB provider. The title column sorts by
        ' the computed TitRe; tBuch itself is sorted by TITEL.
        Dim sFilter As String = vMed.RowFilter
        Dim sSort As String = Replace(vMed.Sort, "TitRe", "TITEL")

        ' sql für medien holen
        Dim sSql As String = "SELECT * FROM tBuch"
        ' Example: filter SYS = 'X' with sort TitRe gives SELECT * FROM tBuch WHERE SYS = 'X'
        ' ORDER BY TITEL;
        If sFilter <> "" Then sSql &= " WHERE " & sFilter
        If sSort <> "" Then
            sSql &= " ORDER BY " & sSort & ";"
        Else
            sSql &= ";"
        End If

        Dim oda As New OleDb.OleDbDataAdapter(sSql, cnDB)

        Try
            ' The first call creates tMX in dsDB. On later calls Add throws because the name
            ' already exists, and the table is cleared instead, so Fill does not append to rows
            ' left from an earlier page.
            dsDB.Tables.Add("tMX")
        Catch ex As Exception
            dsDB.Tables("tMX").Clear()
        End Try
        ' The query runs on every call, so once per printed page, and iX indexes into this fresh
        ' result. The result must come back in the same order on each page for the resume row to
        ' be right.
        oda.Fill(dsDB.Tables("tMX"))

        Dim vwX As New DataView(dsDB.Tables("tMX"))

        Dim sNr As String, sBuchNr As String, sTitel As String, sSys As String, sPlatz As String, sUmfang As String
        Dim dPrdp As Double
        Dim sVerf As String
        Dim LrX As Single, LsX As Single, LtX As Single, LuX As Single, LvX As Single, LwX As Single
        Dim mF10 As Single    ' Feldbreite für [88]8888
        '
        If hDrInfo.nS = 1 Then     ' Sonderfall personifizierte Liste Leser
            If sFilter <> "" Then
                _hZ += dZeilenabst
                UnterTitel(gr, "Flilter: " & sFilter)
                _hZ += dZeilenabst
            End If
        End If

        LrX = _LR    ' Buch Nr.
        mF = gr.MeasureString("888888", F)
        LsX = LrX + mF.Width   ' Buch Nr. rechtsbündig
        LtX = LsX + 3 * M2P   ' Buchtitel

        ' PLATZ in the header row and WABU on the ISBN line are right-aligned 3 units inside the
        ' right bound.
        LuX = _RR - 3 ' Platz
        dZeilenabst = F1.GetHeight(gr)


        sf.Alignment = StringAlignment.Far    ' Buchnummer und Platznummer
        ' The column header mirrors the block layout: one caption line for each possible record
        ' line, with "Erg. Bib." on the ISBN line where WABU appears in the data.
        gr.DrawString("Nr.", F, B, LsX, _hZ, sf)
        gr.DrawString("Platz", F, B, LuX, _hZ, sf)

        sf.Alignment = StringAlignment.Near    ' Zweite Kopfzeile
        gr.DrawString("Titel, Untertitel", F, B, LtX, _hZ, sf)
        sVerf = "Autor 1 bis 3"                ' Autor aufbauen aus 3 Eintraegen
        _hZ += dZeilenabst : gr.DrawString(sVerf, F, B, LtX, _hZ, sf)

        sVerf = "Beteiligte Personen"
        _hZ += dZeilenabst : gr.DrawString(sVerf, F, B, LtX, _hZ, sf)

        sVerf = "Verfasserangabe"
        _hZ += dZeilenabst : gr.DrawString(sVerf, F, B, LtX, _hZ, sf)

        sVerf = "Systematik, Reihe, Unterreihe, Band"    ' Systematik-Reihe-Band
        _hZ += dZeilenabst : gr.DrawString(sVerf, F, B, LtX, _hZ, sf)

        sVerf = "EAN/ISBN, Umfang, Verlag, Verlagssort" ' ISBN-Umfang-Verlag
        _hZ += dZeilenabst : gr.DrawString(sVerf, F, B, LtX, _hZ, sf)

        sf.Alignment = StringAlignment.Far
        gr.DrawString("Erg. Bib.", F, B, LuX, _hZ, sf)

        sf.Alignment = StringAlignment.Near
        sVerf = "Ankauf, Ersch. Jahr, Auflage"    ' Ankaufsdatum-Erscheinungsjahr-Auflage
        _hZ += dZeilenabst : gr.DrawString(sVerf, F, B, LtX, _hZ, sf)

        _hZ += (dZeilenabst + M2P * 2)     '  24.07.2018 + 2.0 (nur mehr Leerzeile loswerden
        ' Two millimetres of space on each side of the separator line under the header.
        Linie(gr) : _hZ += M2P * 2     '  24.07.2018 + 2.0 (nur mehr Leerzeile loswerden

        mAnzahl = vwX.Count
        If mAnzahl > 0 Then
            Dim sC6 As String
            Dim sWbw As String

            With hDrInfo
                For mI = .iX To mAnzahl - 1
                    ' sC is reused for every line of the block, so it is emptied before each one.
                    sC.Clear()

                    sBuchNr = vwX(mI).Item("BUCHNR").ToString    ' Buchnummer
                    sf.Alignment = StringAlignment.Far
                    gr.DrawString(sBuchNr, F1, B, LsX, _hZ, sf)

                    If vwX(mI).Item("PLATZ") IsNot DBNull.Value Then
                        sNr = vwX(mI).Item("PLATZ").ToString
                        gr.DrawString(sNr, F1, B, LuX, _hZ, sf)
                    End If

                    sf.Alignment = StringAlignment.Near
                    ' Title and a non-empty subtitle are joined with a comma, e.g. TITEL "A" and
                    ' TITEL2 "B" print as "A, B".
                    sC.Append(vwX(mI).Item("TITEL").ToString)    ' Haupttitel
                    If vwX(mI).Item("TITEL2") IsNot DBNull.Value Then   ' Untertitel
                        sWbw = vwX(mI).Item("TITEL2").ToString
                        If sWbw <> "" Then sC.Append(", " & vwX(mI).Item("TITEL2").ToString)
                    End If
                    gr.DrawString(sC.ToString, F1, B, LtX, _hZ, sf)

                    ' Verfasserangaben
                    sC.Clear()
                    ' AUTOR, AUTOR2 and AUTOR3 are joined with commas. The line and its step down
                    ' appear only when the result is non-empty, so a record takes between one and
                    ' seven text lines.
                    If vwX(mI).Item("AUTOR") IsNot DBNull.Value Then    ' Titelverfasser
                        sWbw = vwX(mI).Item("AUTOR").ToString
                        If sWbw <> "" Then sC.Append(sWbw)
                    End If
                    If vwX(mI).Item("AUTOR2") IsNot DBNull.Value Then    ' Titelverfasser 2
                        sWbw = vwX(mI).Item("AUTOR2").ToString
                        If sWbw <> "" Then sC.Append(", " & sWbw)
                    End If
                    If vwX(mI).Item("AUTOR3") IsNot DBNull.Value Then    ' Titelverfasser 3
                        sWbw = vwX(mI).Item("AUTOR3").ToString
                        If sWbw <> "" Then sC.Append(", " & sWbw)
                    End If
                    sWbw = sC.ToString
                    If sWbw <> "" Then
                        _hZ += dZeilenabst
                        gr.DrawString(sWbw, F1, B, LtX, _hZ, sf)
                    End If


                    ' Beteiligte p1 - p3
                    sC.Clear()
                    If vwX(mI).Item("PERS1") IsNot DBNull.Value Then    ' Beteiligte 1
                        sWbw = vwX(mI).Item("PERS1").ToString
                        If sWbw <> "" Then sC.Append(sWbw)
                    End If
                    If vwX(mI).Item("PERS2") IsNot DBNull.Value Then    ' Beteiligte 2
                        sWbw = vwX(mI).Item("PERS2").ToString
                        If sWbw <> "" Then sC.Append(", " & sWbw)
                    End If
                    If vwX(mI).Item("PERS3") IsNot DBNull.Value Then    ' Beteiligte 3
                        sWbw = vwX(mI).Item("PERS3").ToString
                        If sWbw <> "" Then sC.Append(", " & sWbw)
                    End If
                    sWbw = sC.ToString
                    If sWbw <> "" Then
                        _hZ += dZeilenabst
                        gr.DrawString(sWbw, F1, B, LtX, _hZ, sf)
                    End If

                    ' Verfasserangabe
                    sC.Clear()
                    If vwX(mI).Item("VERF") IsNot DBNull.Value Then    ' VERFASSERANGABE
                        sWbw = vwX(mI).Item("VERF").ToString
                        If sWbw <> "" Then
                            _hZ += dZeilenabst
                            gr.DrawString(sWbw, F1, B, LtX, _hZ, sf)
                        End If
                    End If


                    sC.Clear()           ' Systematik, Reihe, Unterreihe, Band
                    ' SYS is appended without a null test. StringBuilder.Append of DBNull adds
                    ' DBNull's ToString, an empty string.
                    sC.Append(vwX(mI).Item("SYS"))    ' Systematik
                    If vwX(mI).Item("REIHE") IsNot DBNull.Value Then    ' Reihe
                        sWbw = vwX(mI).Item("REIHE").ToString
                        If sWbw <> "" Then sC.Append(", " & sWbw)
                    End If
                    If vwX(mI).Item("UREIHE") IsNot DBNull.Value Then    ' Unterreihe
                        sWbw = vwX(mI).Item("UREIHE").ToString
                        If sWbw <> "" Then sC.Append(", " & sWbw)
                    End If
                    If vwX(mI).Item("BAND") IsNot DBNull.Value Then    ' Band
                        sWbw = vwX(mI).Item("BAND").ToString
                        If sWbw <> "" Then sC.Append(", " & sWbw)
                    End If
                    sWbw = sC.ToString
                    If sWbw <> "" Then
                        _hZ += dZeilenabst
                        gr.DrawString(sWbw, F1, B, LtX, _hZ, sf)
                    End If

                    ' Ausgabe ISBN, Umfang, Verlag, Verlagsort
                    sC.Remove(0, sC.Length)
                    If vwX(mI).Item("ISBN") IsNot DBNull.Value Then    ' ISBN
                        sWbw = vwX(mI).Item("ISBN").ToString
                        If sWbw <> "" Then sC.Append(sWbw)
                    End If
                    If vwX(mI).Item("UMFANG") IsNot DBNull.Value Then    ' UMFANG
                        sWbw = vwX(mI).Item("UMFANG").ToString
                        If sWbw <> "" Then sC.Append(", " & sWbw)
                    End If
                    If vwX(mI).Item("VERLAG") IsNot DBNull.Value Then    ' Verlag
                        sWbw = vwX(mI).Item("VERLAG").ToString
                        If sWbw <> "" Then sC.Append(", " & sWbw)
                    End If
                    If vwX(mI).Item("VERLORT") IsNot DBNull.Value Then    ' Verlagsort
                        sWbw = vwX(mI).Item("VERLORT").ToString
                        If sWbw <> "" Then sC.Append(", " & sWbw)
                    End If
                    sWbw = sC.ToString
                    ' WABU goes on the ISBN line at the right edge. That line is printed when
                    ' either the ISBN group or WABU has text.
                    If vwX(mI).Item("WABU") IsNot DBNull.Value Then    ' Wanderbuch möglich
                        sC6 = vwX(mI).Item("WABU").ToString
                    Else
                        sC6 = ""
                    End If
                    If sWbw <> "" Or sC6 <> "" Then
                        _hZ += dZeilenabst
                        gr.DrawString(sWbw, F1, B, LtX, _hZ, sf)
                        sf.Alignment = StringAlignment.Far
                        gr.DrawString(sC6, F1, B, LuX, _hZ, sf)
                    End If


                    ' Resets the right alignment set for WABU. Without this, the following line
                    ' would end at LtX instead of starting there.
                    sf.Alignment = StringAlignment.Near
                    sC.Clear()
                    If vwX(mI).Item("ZUDAT") IsNot DBNull.Value Then    ' Ankaufsdatum
                        sWbw = vwX(mI).Item("ZUDAT").ToString
                        If sWbw <> "" Then sC.Append(sWbw)
                    End If
                    If vwX(mI).Item("EJAHR") IsNot DBNull.Value Then    ' Erscheinungsjahr
                        sWbw = vwX(mI).Item("EJAHR").ToString
                        If sWbw <> "" Then sC.Append(", " & sWbw)
                    End If
                    If vwX(mI).Item("AUFL") IsNot DBNull.Value Then    ' Auflage
                        sWbw = vwX(mI).Item("AUFL").ToString
                        If sWbw <> "" Then sC.Append(", " & sWbw)
                    End If
                    sWbw = sC.ToString
                    If sWbw <> "" Then
                        _hZ += dZeilenabst
                        gr.DrawString(sWbw, F1, B, LtX, _hZ, sf)
                    End If
                    ' Each record closes with 1 mm of space, a separator line and another 1 mm,
                    ' and only then comes the page check. A block is therefore not split across
                    ' pages.
                    _hZ += (dZeilenabst + M2P)
                    Linie(gr) : _hZ += M2P
                    If _hZ >= _UR Then
                        .iX = mI + 1
                        If .nS >= .nSMax Then Exit For
                        If mI + 2 > mAnzahl Then .nS = -1
                        Exit Sub
                    End If
                Next
                _hZ += dZeilenabst
                .nS = -1
                .iX = 0
            End With
        End If
        hDrInfo.nS = -1
        hDrInfo.iX = 0
        ' The view is disposed at the end of the report. tMX stays in dsDB and is cleared by the
        ' next call.
        vwX.Dispose()
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '
    Public Sub DrStatistik(ByRef gr As Graphics)
        Dim I As Integer, J As Integer, sZeile As String
        ' Prints the finished lines of the statistics form's list, one per line. Courier New is
        ' monospaced, so column alignment built into the strings is kept.
        Dim B As New SolidBrush(Color.Black)
        Dim F1 As New Font("Courier New", 11)
        Dim sf As New StringFormat
        '
        Dim sText As String
        Dim mF As Single = F1.GetHeight(gr)  ' Zeilenabstand dafür

        sf.Alignment = StringAlignment.Near
        I = fMbnFreiNum.lstNr.Items.Count
        sText = Trim(fMbnStatistik.lblDat.Text)

        ' A non-blank date label becomes a subtitle, with one line of space above and below it. It
        ' is drawn on every page.
        If sText <> "" Then
            _hZ += mF
            UnterTitel(gr, sText)
            _hZ += mF
        End If

        I = fMbnStatistik.lstStat.Items.Count
        If I > 0 Then
            _hZ += mF
            With hDrInfo
                For J = .iX To I - 1
                    sZeile = fMbnStatistik.lstStat.Items(J).ToString
                    gr.DrawString(sZeile, F1, B, _LR, _hZ, sf)  ' Zeile ausgeben
                    _hZ += mF
                    ' Same page-break rule as the other list reports. There is no extra step after
                    ' the last line.
                    If _hZ >= _UR Then
                        .iX = J + 1
                        If .nS >= .nSMax Then Exit For
                        If J + 2 > I Then .nS = -1
                        Exit Sub
                    End If
                Next
                .nS = -1
                .iX = 0
            End With
        End If
        hDrInfo.nS = -1
        hDrInfo.iX = 0
    End Sub

    Public Sub DrBibData(ByRef gr As Graphics)
        ' Prints one page of the library's settings, read directly from the main form's text boxes
        ' and check boxes. There is no page check, so all lines have to fit on the page.
        Dim B As New SolidBrush(Color.Black)
        Dim F As New Font("Tahoma", 11, FontStyle.Italic)
        Dim F1 As New Font("Tahoma", 11)
        Dim F2 As New Font("Tahoma", 11, FontStyle.Bold)
        Dim sf As New StringFormat
        '
        Dim sWert As String
        Dim dXR As Single
        Dim mF As Single ' Zeilenabstand

        ' A second column starts 80 mm right of the bound. E-mail with web address, and the
        ' printing flag with the internet flag, each share one line.
        dXR = _LR + 80 * M2P
        mF = F1.GetHeight(gr)  ' Zeilenabstand dafür
        sf.Alignment = StringAlignment.Near
        _hZ += mF
        UnterTitel(gr, "Bibliotheksdaten")
        _hZ += mF
        With fMikroBibN
            sWert = "Bezeichnung der Bibliothek: "
            Dim sBez As String = Trim(.txtBibBez.Text)
            If sBez = "" Then sBez = "Die Bibliothek hat keine Bezeichnung"
            gr.DrawString(sWert & sBez, F1, B, _LR, _hZ, sf)
            _hZ += mF
            '
            sWert = "Adresse: " & .txtBibAdr.Text & ", " & .txtBibOrt.Text
            gr.DrawString(sWert, F1, B, _LR, _hZ, sf)
            _hZ += mF
            '
            sWert = "Telefon 1,2 : " & .txtBibTel1.Text & ", " & .txtBibTel2.Text
            gr.DrawString(sWert, F1, B, _LR, _hZ, sf)
            _hZ += mF
            '
            sWert = "E-Mail: " & .txtBibMail.Text
            ' No step down after the e-mail line, because the web address is drawn on the same
            ' line in the second column.
            gr.DrawString(sWert, F1, B, _LR, _hZ, sf)
            '
            sWert = "Internet: " & .txtBibWeb.Text
            gr.DrawString(sWert, F1, B, dXR, _hZ, sf)
            _hZ += mF
            '
            sWert = "BKZ = ROZ+LZL --- TMA: " & .txtBkz.Text & " --- " & .txtTma.Text
            gr.DrawString(sWert, F1, B, _LR, _hZ, sf)
            _hZ += mF
            '
            sWert = "E-Book Kennzahl (NÖ): " & .txtEBookKenn.Text
            gr.DrawString(sWert, F1, B, _LR, _hZ, sf)
            _hZ += mF
            '
            If .chkDruck.Checked Then
                sWert = "Drucken erlaubt"
            Else
                sWert = "Drucken gesperrt"
            End If
            gr.DrawString(sWert, F1, B, _LR, _hZ, sf)
            '

            If .chkInet.Checked Then
                sWert = "Internetzugang vorhanden"
            Else
                sWert = "Kein Internetzugang"
            End If
            gr.DrawString(sWert, F1, B, dXR, _hZ, sf)
            _hZ += mF
            '
            sWert = "Träger: " & .txtTraeger.Text
            gr.DrawString(sWert, F1, B, _LR, _hZ, sf)
            _hZ += mF
            '
            sWert = "Bemerkungen zur Bibliothek: "
            Dim sBem As String = Trim(.txtBibBem.Text)
            If sBem = "" Then sBem = "Zur Bibliothek sind keine Bemerkungen eingetragen"
            gr.DrawString(sWert & sBem, F1, B, _LR, _hZ, sf)
            _hZ += mF
            '
            sWert = "Programmversion: " & .lblVersion.Text & " vom " & .lblVersDat.Text
            gr.DrawString(sWert, F1, B, _LR, _hZ, sf)
            _hZ += mF
            '
            sWert = "Datenbankinstallation am " & .lblInst.Text
            gr.DrawString(sWert, F1, B, _LR, _hZ, sf)
            _hZ += mF
        End With

        _hZ += mF
        _hZ += mF

        UnterTitel(gr, "Gebühren Grundeinstellung")
        _hZ += mF
        With fMikroBibN
            ' The free-of-charge sentence is drawn in bold. The fee settings below are printed in
            ' either case.
            If .chkNoEuro.Checked Then
                sWert = "Es werden keine Gebühren verrechnet, alle Medien können kostenlos entlehnt werden."
                gr.DrawString(sWert, F2, B, _LR, _hZ, sf)
            Else
                sWert = "Lesegebühren werden eingehoben"
                gr.DrawString(sWert, F1, B, _LR, _hZ, sf)
            End If
            _hZ += mF
            '
            If .chkVoraus.Checked Then
                sWert = "Die Gebühren werden für den Entlehnzeitraum 1, im voraus eingehoben."
            Else
                sWert = "Die Gebühren werden bei Rückgabe der Medien verrechnet"
            End If
            gr.DrawString(sWert, F1, B, _LR, _hZ, sf)
            _hZ += mF
            '
            sWert = "Der Entlehnzeitraum 1 beträgt " & .txtGebZr1.Text & " Wochen"
            gr.DrawString(sWert, F1, B, _LR, _hZ, sf)
            _hZ += mF
            '
            sWert = "Bei der Berechnung der Gebühren wird eine Kulanzfrist von " & .txtKulanz.Text & " berücksichtigt"
            gr.DrawString(sWert, F1, B, _LR, _hZ, sf)
            _hZ += mF
            '
            sWert = "Die Einschreibgebühren beträgt: " & .txtEinGeb.Text & " €"
            gr.DrawString(sWert, F1, B, _LR, _hZ, sf)
            _hZ += mF
            '
            sWert = "Die Gebühren für eine Zeitkarte beträgt: " & .txtJkGeb.Text & " €"
            gr.DrawString(sWert, F1, B, _LR, _hZ, sf)
            _hZ += mF
            '
        End With
        ' Ends the report after this one call.
        hDrInfo.nS = -1
        hDrInfo.iX = 0
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '
    ' Mahnliste drucken
    '
    Public Sub DrMahnliste(ByRef gr As Graphics)
        ' Prints the entries of the reminder list as they are, one per Courier New line, resuming
        ' at iX with the shared page-break rule.
        Dim sMahnung As String
        Dim I As Integer, J As Integer, mF As Single
        Dim B As New SolidBrush(Color.Black)
        Dim F1 As New Font("Courier New", 10)
        Dim sf As New StringFormat
        '
        J = 0
        I = fMbnMahn.lstMahn.Items.Count
        ' An empty list ends the report before anything is drawn.
        If I < 1 Then
            hDrInfo.nS = -1
            hDrInfo.iX = 0
            Exit Sub
        End If
        mF = F1.GetHeight(gr)
        sf.Alignment = StringAlignment.Near

        ' One line plus 4 units of space before the first entry on every page.
        _hZ += mF + 4     '  24.07.2018 + 4.0

        '
        With hDrInfo
            For J = .iX To I - 1
                sMahnung = fMbnMahn.lstMahn.Items(J).ToString
                ' Entries may contain line breaks. Replacing CRLF with a space keeps each entry on
                ' one printed line, so the one-line step of _hZ matches what is drawn.
                sMahnung = sMahnung.Replace(vbCrLf, " ")
                gr.DrawString(sMahnung, F1, B, _LR, _hZ, sf)
                _hZ += mF
                If _hZ >= _UR Then
                    .iX = J + 1
                    If .nS >= .nSMax Then Exit For
                    If J + 2 > I Then .nS = -1
                    Exit Sub
                End If
            Next
            .nS = -1
            .iX = 0
        End With
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '
    ' Mahnzettel drucken
    '
    Public Sub DrMahnzettel(ByRef gr As Graphics)
        ' Prints reminder slips, two per page: an upper slip starting at Y 239.22 and a lower one
        ' at 811.76. The lines of fMbnMahn.lstMahn drive it. A line that does not start with four
        ' spaces opens a new slip with its header data; a line that starts with four spaces is a
        ' book line of the current slip.
        Dim sMahnung As String, sSpaltenA As String, sSpaltenB As String
        Dim I As Integer, J As Integer, mF As Single

        ' Set to True once a slip has printed its overflow notice. Each slip header resets it.
        Dim bSchNeu As Boolean = False
        '
        Dim B As New SolidBrush(Color.Black)
        Dim F1 As New Font("Tahoma", 10)
        Dim sf As New StringFormat
        '
        Dim sKopf As String, sSaldo As String, sBef As String, nK As Integer, nE As Integer, nP As Integer, sLesern As String, sBuchn As String, sLart As String, sJKart As String
        '
        Dim nSpalte As Integer   ' 0=oben  1=unten
        Dim X As Single, Xl As Single, Xr As Single

        ' nSpalte counts slip headers on this page: 0 places the next slip in the upper half, 1 in
        ' the lower half, and 2 means the page is full.
        nSpalte = 0
        J = 0
        I = fMbnMahn.lstMahn.Items.Count
        If I < 1 Then
            hDrInfo.nS = -1
            hDrInfo.iX = 0
            Exit Sub
        End If

        sKopf = "Mahnung vom " & dHeute.ToShortDateString
        mF = F1.GetHeight(gr)
        sf.Alignment = StringAlignment.Near

        ' Xl is the end of a four-character field after the bound. Xr lies between the
        ' right-aligned reader number and the left-aligned book number.
        Xl = _LR + gr.MeasureString("8888", F1).Width
        Xr = _LR + gr.MeasureString("      88888", F1).Width

        ' The top of each page is left blank. Both halves start at fixed positions that do not
        ' depend on _OR.
        _hZ = 239.21568F    ' Kopfteil frei lassen

        ' und wenn die Zeile mit Leser- und / oder Buchdaten beginnt ?
        '
        With hDrInfo
            For J = .iX To I - 1
                sMahnung = fMbnMahn.lstMahn.Items(J).ToString

                If sMahnung.StartsWith(Space(4)) Then    ' Buchdaten
                    Try
                        sLesern = "?"
                        sBuchn = "???"
                        sLart = ""
                        ' The trimmed text decides the kind of book line: "Saldo" lines are
                        ' skipped, and "->" lines are printed unchanged at Xl.
                        sSpaltenA = Trim(sMahnung)  ' Nur Mahnungsdaten prüfen
                        If sSpaltenA.StartsWith("Saldo") Then Continue For

                        If sSpaltenA.StartsWith("->") Then
                            sf.Alignment = StringAlignment.Near
                            gr.DrawString(sSpaltenA, F1, B, Xl, _hZ, sf)
                            _hZ += mF
                            Continue For
                        End If
                        ' A book line is parsed as reader number, space, book number, "{", text,
                        ' "/". For "7 42{abcdef/x" this gives reader 7, book 42 and " (seit
                        ' abcdef)". The "seit" part needs at least five characters between "{" and
                        ' "/".
                        nK = InStr(sSpaltenA, " ")    ' Leerzeichen suchen
                        If nK > 0 Then sLesern = Left(sSpaltenA, nK - 1)    ' Lesernummer
                        ' Without a space nK is 0, and InStr with start 0 raises an exception. The
                        ' catch reports it and that line is skipped.
                        nE = InStr(nK, sSpaltenA, "{")
                        If nE > 0 Then sBuchn = Mid(sSpaltenA, nK + 1, nE - nK - 1)    ' Buchnummer
                        nP = InStr(nE, sSpaltenA, "/")
                        If nP > nE + 5 Then sLart = " (seit " & Mid(sSpaltenA, nE + 1, nP - nE - 1) & ")"

                        ' And binds tighter than Or, so this tests the upper band 239.22–517.65 or
                        ' the lower band 811.76–1105.88. Book lines are drawn only while the
                        ' slip's position is inside its band.
                        If _hZ >= 239.21568F And _hZ <= 517.64703F Or _hZ >= 811.7647F And _hZ <= 1105.8823F Then
                            ' Nur Buchdaten drucken, wenn sie wirklich vorhanden sind
                            If Not bSchNeu Then
                                sf.Alignment = StringAlignment.Far
                                gr.DrawString(sLesern, F1, B, Xr, _hZ, sf)
                                sf.Alignment = StringAlignment.Near
                                gr.DrawString(sBuchn & sLart, F1, B, Xr, _hZ, sf)
                                _hZ += mF
                            End If
                        Else    ' Folgeseite und auszuweisen "es gibt noch welche"
                            ' Outside the bands, one "... es gibt noch weitere fällige Medien ..."
                            ' line is printed instead. bSchNeu then stays True until the next
                            ' header, so later book lines of this slip are not drawn.
                            If Not bSchNeu Then
                                sBuchn = " ... es gibt noch weitere fällige Medien ..."
                                sf.Alignment = StringAlignment.Near
                                gr.DrawString(sBuchn, F1, B, Xr, _hZ, sf)
                                _hZ += mF
                                bSchNeu = True
                            End If
                        End If


                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in Zeile mit Buchdaten")
                    End Try
                Else    ' =======   Kopfdaten fürs Mahnen drucken
                    Try
                        ' Third header on a page: iX keeps this line and the method returns with
                        ' nS unchanged, so this slip starts the next page. No nSMax check applies
                        ' in this report.
                        Select Case nSpalte
                            Case 0
                                _hZ = 239.21568F    ' Kopfteil oben
                            Case 1
                                _hZ = 811.7647F    ' Kopfteil unten
                            Case Else
                                hDrInfo.iX = J : Exit Sub
                        End Select
                        sf.Alignment = StringAlignment.Near
                        gr.DrawString(sKopf, F1, B, _LR, _hZ, sf)
                        _hZ += mF
                        ' The header line is split: its first four characters are right-aligned
                        ' ending at Xl, and the rest starts at Xl.
                        sSaldo = Left(sMahnung, 4)
                        sf.Alignment = StringAlignment.Far
                        gr.DrawString(sSaldo, F1, B, Xl, _hZ, sf)
                        sBef = Mid(sMahnung, 5)
                        sf.Alignment = StringAlignment.Near
                        gr.DrawString(sBef, F1, B, Xl, _hZ, sf)
                        _hZ += mF
                        nSpalte += 1
                        bSchNeu = False
                    Catch ex As Exception
                        MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in Zeile mit Leserdaten")
                    End Try

                End If
            Next
            ' All list lines consumed, so the report is finished.
            .nS = -1
            .iX = 0
        End With
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Systematiken drucken
    '
    Public Sub DrSystematik(ByRef gr As Graphics)
        ' Prints the systematics table tSys from dsDB, one row per line in eleven columns, most of
        ' them centred on their X position. It resumes at iX with the shared page-break rule.
        Dim B As New SolidBrush(Color.Black)
        Dim F As New Font("Tahoma", 11, FontStyle.Italic)
        Dim F1 As New Font("Tahoma", 11)
        Dim sf As New StringFormat
        Dim X As Single, mF As Single
        Dim mAnz As Integer, mI As Integer

        Dim sSys As String, sBez As String, sMa As String, sMahn1 As String,
            sMahn2 As String, sJk As String,
            sB1n As String, sB2n As String, sB1a As String, sB2a As String
        '
        Dim LsX As Single, LtX As Single, LuX As Single, LvX As Single, LwX As Single
        Dim LxX As Single, LyX As Single, Lzx As Single, LaX As Single, LbX As Single, LmF As Single, LdX As Single

        ' LmF is half the width of "WWWWW", so the centred SYS column sits half a field right of
        ' the bound. The columns from MZ1 onward are 15 mm apart, centre to centre.
        LmF = gr.MeasureString("WWWWW", F).Width / 2   ' halbe Feldlänge
        LsX = _LR + LmF   ' Syst
        LtX = LsX + LmF + 3 * M2P    ' Bezeichnung
        LuX = LtX + 72 * M2P    ' Obergruppe
        LvX = LuX + 33 * M2P    ' Medienart
        LwX = LvX + 28 * M2P    ' MZ1
        LxX = LwX + 15 * M2P    ' MZ2
        LyX = LxX + 15 * M2P    ' JK
        Lzx = LyX + 15 * M2P    ' B1N
        LaX = Lzx + 15 * M2P    ' B2N
        LbX = LaX + 15 * M2P    ' B1A
        LdX = LbX + 15 * M2P    ' B2A

        mF = F1.GetHeight(gr)
        sf.Alignment = StringAlignment.Center    ' L
        gr.DrawString("Syst.", F, B, LsX, _hZ, sf)
        sf.Alignment = StringAlignment.Near
        gr.DrawString("Systematik", F, B, LtX, _hZ, sf)
        sf.Alignment = StringAlignment.Center
        gr.DrawString("Obergruppe", F, B, LuX, _hZ, sf)
        gr.DrawString("Medienart", F, B, LvX, _hZ, sf)
        gr.DrawString("MZ1", F, B, LwX, _hZ, sf)
        gr.DrawString("MZ2", F, B, LxX, _hZ, sf)
        gr.DrawString("JK", F, B, LyX, _hZ, sf)
        gr.DrawString("B1N", F, B, Lzx, _hZ, sf)
        gr.DrawString("B2N", F, B, LaX, _hZ, sf)
        gr.DrawString("B1A", F, B, LbX, _hZ, sf)
        gr.DrawString("B2A", F, B, LdX, _hZ, sf)
        _hZ += (mF + 2)     '  24.07.2018 + 2.0

        Dim DataTableX As DataTable = dsDB.Tables("tSys")
        mAnz = DataTableX.Rows.Count

        With hDrInfo

            If mAnz > 0 Then
                For mI = .iX To mAnz - 1

                    sSys = DataTableX.Rows(mI).Item("SYS").ToString
                    sf.Alignment = StringAlignment.Center    ' zentriert

                    gr.DrawString(sSys, F1, B, LsX, _hZ, sf)
                    sBez = DataTableX.Rows(mI).Item("SYSBEM").ToString
                    sf.Alignment = StringAlignment.Near    ' L
                    gr.DrawString(sBez, F1, B, LtX, _hZ, sf)
                    sBez = DataTableX.Rows(mI).Item("OGR").ToString
                    sf.Alignment = StringAlignment.Center
                    gr.DrawString(sBez, F1, B, LuX, _hZ, sf)
                    sMa = DataTableX.Rows(mI).Item("MART").ToString
                    gr.DrawString(sMa, F1, B, LvX, _hZ, sf)
                    sMahn1 = DataTableX.Rows(mI).Item("MAHN1").ToString
                    gr.DrawString(sMahn1, F1, B, LwX, _hZ, sf)
                    sMahn2 = DataTableX.Rows(mI).Item("MAHN2").ToString
                    gr.DrawString(sMahn2, F1, B, LxX, _hZ, sf)

                    sJk = DataTableX.Rows(mI).Item("SYSJK").ToString
                    ' SYSJK is compared with the text "True", so a Boolean True prints X. Anything
                    ' else, null included, prints nothing.
                    If sJk = "True" Then
                        sJk = "X"
                    Else
                        sJk = ""
                    End If
                    gr.DrawString(sJk, F1, B, LyX, _hZ, sf)

                    ' "0.##" drops trailing zeros, e.g. 2 prints as 2 and 2.50 as 2.5.
                    sB1n = CDbl(DataTableX.Rows(mI).Item("BEZB1N")).ToString("0.##")
                    gr.DrawString(sB1n, F1, B, Lzx, _hZ, sf)
                    sB2n = CDbl(DataTableX.Rows(mI).Item("BEZB2N")).ToString("0.##")
                    gr.DrawString(sB2n, F1, B, LaX, _hZ, sf)
                    sB1a = CDbl(DataTableX.Rows(mI).Item("BEZB1A")).ToString("0.##")
                    gr.DrawString(sB1a, F1, B, LbX, _hZ, sf)
                    sB2a = CDbl(DataTableX.Rows(mI).Item("BEZB2A")).ToString("0.##")
                    gr.DrawString(sB2a, F1, B, LdX, _hZ, sf)

                    _hZ += mF
                    If _hZ >= _UR Then
                        .iX = mI + 1
                        If .nS >= .nSMax Then Exit For
                        If mI + 2 > mAnz Then .nS = -1
                        Exit Sub
                    End If
                Next
                _hZ += mF
                .nS = -1
                .iX = 0
            End If
            DataTableX = Nothing
        End With
        hDrInfo.nS = -1
        hDrInfo.iX = 0
    End Sub
    '
    ' Medienart drucken
    '
    Public Sub DrMedienart(ByRef gr As Graphics)
        ' Lists the MedArt cell of each grid row under an italic heading. There is no page check,
        ' so the whole list has to fit on the current page.
        Dim B As New SolidBrush(Color.Black)
        Dim F As New Font("Tahoma", 11, FontStyle.Italic)
        Dim F1 As New Font("Tahoma", 11)
        Dim sf As New StringFormat
        Dim X As Single, mF As Single
        Dim mAnz As Integer, mI As Integer

        Dim sTX As String

        sf.Alignment = StringAlignment.Near    ' L
        With gr
            ' The line step is the measured height of the italic heading font, and the data rows
            ' use it too.
            mF = .MeasureString("WfggfW", F).Height
            .DrawString("Medienart", F, B, _LR, _hZ, sf)

            _hZ += mF + 2     '  24.07.2018 + 2.0 (nur mehr Leerzeile loswerden

            mAnz = fMbnOgrMa.grdMArt.RowCount
            '
            If mAnz > 0 Then
                For mI = 0 To mAnz - 1
                    sTX = fMbnOgrMa.grdMArt.Rows(mI).Cells("MedArt").Value.ToString
                    .DrawString(sTX, F1, B, _LR, _hZ, sf)
                    _hZ += mF
                Next
            End If

        End With
        '
        hDrInfo.nS = -1
        hDrInfo.iX = 0
    End Sub
    '
    ' Gruppenmerkmal drucken
    '
    Public Sub DrObergruppe(ByRef gr As Graphics)
        ' Three-column list of the group grid: code centred, description starting 3 mm after the
        ' code field, reservation duration right-aligned 100 mm after the description start. There
        ' is no page check.
        Dim B As New SolidBrush(Color.Black)
        Dim F As New Font("Tahoma", 11, FontStyle.Italic)
        Dim F1 As New Font("Tahoma", 11)
        Dim sf As New StringFormat
        Dim X As Single, mF As Single
        Dim mAnz As Integer, mI As Integer

        Dim sTX As String
        Dim LrX As Single, LsX As Single, LuX As Single, mF5 As Single   ' Spaltenbreite halbe Feldlänge

        With gr
            ' mF5 is half the width of eight "W"s, which is the centre offset of the code column.
            mF5 = .MeasureString("WWWWWWWW", F).Width / 2   ' halbe Feldlänge
            LrX = _LR + mF5
            LsX = LrX + mF5 + 3 * M2P
            LuX = LsX + 100 * M2P
            mF = .MeasureString("WfggfW", F).Height

            sf.Alignment = StringAlignment.Center    ' L
            .DrawString("Ob.Gr.", F, B, LrX, _hZ, sf)
            sf.Alignment = StringAlignment.Near
            .DrawString("Obergruppe", F, B, LsX, _hZ, sf)
            sf.Alignment = StringAlignment.Far
            .DrawString("Res.Dauer", F, B, LuX, _hZ, sf)

            _hZ += (mF + 2)     '  24.07.2018 + 2.0 (nur mehr Leerzeile loswerden

            mAnz = fMbnOgrMa.grdOgr.RowCount
            '
            If mAnz > 0 Then
                For mI = 0 To mAnz - 1
                    sTX = fMbnOgrMa.grdOgr.Rows(mI).Cells("Ogr").Value.ToString
                    sf.Alignment = StringAlignment.Center    ' L
                    .DrawString(sTX, F1, B, LrX, _hZ, sf)
                    sTX = fMbnOgrMa.grdOgr.Rows(mI).Cells("OgrBem").Value.ToString
                    sf.Alignment = StringAlignment.Near
                    .DrawString(sTX, F1, B, LsX, _hZ, sf)
                    sTX = fMbnOgrMa.grdOgr.Rows(mI).Cells("ResD").Value.ToString
                    sf.Alignment = StringAlignment.Far     ' L
                    .DrawString(sTX, F1, B, LuX, _hZ, sf)
                    _hZ += mF
                Next
            End If

        End With
        '
        hDrInfo.nS = -1
        hDrInfo.iX = 0
    End Sub
    '
    ' LeserGruppen drucken
    '
    Public Sub DrLesergruppe(ByRef gr As Graphics)
        ' Prints the reader-group table tLgr: group code centred, description, and the normal and
        ' current multipliers centred under their headings. There is no page check.
        Dim B As New SolidBrush(Color.Black)
        Dim F As New Font("Tahoma", 11, FontStyle.Italic)
        Dim F1 As New Font("Tahoma", 11)
        Dim sf As New StringFormat
        Dim X As Single, mF As Single
        Dim mAnz As Integer, mI As Integer

        Dim sLg As String, sLgB As String, sNo As String, sA As String
        Dim LsX As Single, LtX As Single, LuX As Single, LvX As Single, LmF As Single, LmF2 As Single   ' Spaltenbreite halbe Feldlänge

        With gr
            LmF = .MeasureString("Leser Gr.", F).Width / 2   ' halbe Feldlänge
            LmF2 = .MeasureString("Mult. Norm.", F).Width / 2   ' halbe Feldlänge
            LsX = _LR + LmF
            LtX = LsX + LmF + 3 * M2P
            ' LuX is the centre of the normal-multiplier column: 62 mm after the code centre plus
            ' half its heading width. LvX follows one heading width and 3 mm later.
            LuX = LsX + 62 * M2P + LmF2
            LvX = LuX + 2 * LmF2 + 3 * M2P
            mF = .MeasureString("WfggfW", F).Height

            sf.Alignment = StringAlignment.Center    ' Lesergruppe nur kurz
            .DrawString("Leser Gr.", F, B, LsX, _hZ, sf)
            sf.Alignment = StringAlignment.Near
            .DrawString("Leser Gruppe", F, B, LtX, _hZ, sf)
            sf.Alignment = StringAlignment.Center    ' Multiplikatoren
            .DrawString("Mult. Norm.", F, B, LuX, _hZ, sf)
            .DrawString("Mult. Akt.", F, B, LvX, _hZ, sf)
            _hZ += (mF + 2)     '  24.07.2018 + 2.0 (nur mehr Leerzeile loswerden

            mAnz = dsDB.Tables("tLgr").Rows.Count
            If mAnz > 0 Then
                For mI = 0 To mAnz - 1
                    sLg = dsDB.Tables("tLgr").Rows(mI).Item("LGR").ToString
                    sf.Alignment = StringAlignment.Center
                    .DrawString(sLg, F1, B, LsX, _hZ, sf)
                    sLgB = dsDB.Tables("tLgr").Rows(mI).Item("LGRBEM").ToString
                    sf.Alignment = StringAlignment.Near    ' Bezeichnung der Lesergruppe
                    .DrawString(sLgB, F1, B, LtX, _hZ, sf)
                    ' "#0.0" keeps one decimal, e.g. 2 prints as 2.0 and 0.5 as 0.5.
                    sNo = Format(dsDB.Tables("tLgr").Rows(mI).Item("BEZMP"), "#0.0")     ' Multiplikator Norm
                    sf.Alignment = StringAlignment.Center
                    .DrawString(sNo, F1, B, LuX, _hZ, sf)

                    sA = Format(dsDB.Tables("tLgr").Rows(mI).Item("AKTMP"), "#0.0")      ' Multiplikator eventuell aktionsspezifisch
                    .DrawString(sA, F1, B, LvX, _hZ, sf)

                    _hZ += mF
                Next
            End If
        End With
        '
        hDrInfo.nS = -1
        hDrInfo.iX = 0
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '
    ' Postleitzahlenverzeichnis
    '
    Public Sub DrPostleitzahlen(ByRef gr As Graphics)
        ' Prints tOrt as columns for postal code, place and municipality, the municipality 62 mm
        ' after the place. There is no page check.
        Dim B As New SolidBrush(Color.Black)
        Dim F As New Font("Tahoma", 11, FontStyle.Italic)
        Dim F1 As New Font("Tahoma", 11)
        Dim sf As New StringFormat
        Dim X As Single, mF As Single
        Dim mAnz As Integer, mI As Integer

        Dim sPLZ As String, sOrt As String, sGmd As String
        Dim LrX As Single, LsX As Single, LtX As Single
        LrX = _LR

        With gr
            mF = .MeasureString("8888", F).Width   ' Feldbreite PLZ
            LsX = LrX + mF
            LtX = LsX + 3 * M2P
            mF = .MeasureString("WfggfW", F).Height

            sf.Alignment = StringAlignment.Far    ' L
            .DrawString("PLZ", F, B, LsX, _hZ, sf)

            sf.Alignment = StringAlignment.Near
            .DrawString("Ort", F, B, LtX, _hZ, sf)
            .DrawString("Gemeinde", F, B, LtX + 62 * M2P, _hZ, sf)

            _hZ += (mF + 2)     '  24.07.2018 + 2.0 (nur mehr Leerzeile loswerden

            Dim DataTableX As DataTable = dsDB.Tables("tOrt")
            mAnz = DataTableX.Rows.Count
            If mAnz > 0 Then
                For mI = 0 To mAnz - 1
                    ' PLZ is padded to four characters and right-aligned on LsX, so shorter codes
                    ' end at the same X as four-digit ones.
                    sPLZ = DataTableX.Rows(mI).Item("PLZ").ToString.PadLeft(4)
                    sf.Alignment = StringAlignment.Far
                    .DrawString(sPLZ, F1, B, LsX, _hZ, sf)
                    sOrt = DataTableX.Rows(mI).Item("ORT").ToString
                    sf.Alignment = StringAlignment.Near
                    .DrawString(sOrt, F1, B, LtX, _hZ, sf)
                    sGmd = DataTableX.Rows(mI).Item("GEMEINDE").ToString
                    .DrawString(sGmd, F1, B, LtX + 62 * M2P, _hZ, sf)

                    _hZ += mF
                Next
            End If
            DataTableX = Nothing
        End With
        '
        hDrInfo.nS = -1
        hDrInfo.iX = 0
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '
    ' Reservierungen drucken
    '
    Public Sub DrReservierungen(ByRef gr As Graphics)
        ' Prints the reservations in hDrInfo.vwX as reader number and name, book number and title,
        ' and expiry date. ToTable copies the rows in the view's filter and sort order. There is
        ' no page check.
        Dim B As New SolidBrush(Color.Black)
        Dim F As New Font("Tahoma", 11, FontStyle.Italic)
        Dim F1 As New Font("Tahoma", 11)
        Dim sf As New StringFormat
        Dim X As Single, mF As Single
        Dim mAnz As Integer, mI As Integer
        '
        Dim sLeserNr As String, sLeserN As String, sBuchNr As String, sBuchT As String, sDat As String
        '
        Dim LsX As Single, LtX As Single, LuX As Single
        Dim LvX As Single, LwX As Single, LxX As Single

        LsX = _LR
        mF = gr.MeasureString("Leser Nr.", F).Width
        LtX = LsX + mF
        LuX = LtX + 3 * M2P
        mF = gr.MeasureString("Buch Nr.", F).Width
        ' LvX, the right end of the book number, lies 40 mm plus the width of "Buch Nr." after the
        ' name start, which leaves 40 mm for names.
        LvX = LuX + 40 * M2P + mF
        LwX = LvX + 3 * M2P
        LxX = _RR
        mF = F1.GetHeight(gr)   ' Zeilenabstand
        sf.Alignment = StringAlignment.Far    ' L
        gr.DrawString("Leser Nr.", F, B, LtX, _hZ, sf)
        sf.Alignment = StringAlignment.Near
        gr.DrawString("Name", F, B, LuX, _hZ, sf)
        sf.Alignment = StringAlignment.Far    ' L
        gr.DrawString("Buch Nr.", F, B, LvX, _hZ, sf)
        sf.Alignment = StringAlignment.Near
        gr.DrawString("Titel", F, B, LwX, _hZ, sf)
        sf.Alignment = StringAlignment.Far    ' L
        gr.DrawString("Ablaufdatum", F, B, LxX, _hZ, sf)
        _hZ += (mF + 2)     '  24.07.2018 + 2.0 (nur mehr Leerzeile loswerden

        Dim DataTableX As DataTable = hDrInfo.vwX.ToTable()
        mAnz = DataTableX.Rows.Count
        If mAnz > 0 Then
            For mI = 0 To mAnz - 1
                ' Format with "0" prints the number without decimals, e.g. 12 prints as 12.
                sLeserNr = Format(DataTableX.Rows(mI).Item("LNR"), "0")
                sf.Alignment = StringAlignment.Far    ' L
                gr.DrawString(sLeserNr, F1, B, LtX, _hZ, sf)
                sLeserN = DataTableX.Rows(mI).Item("LName").ToString
                sf.Alignment = StringAlignment.Near
                gr.DrawString(sLeserN, F1, B, LuX, _hZ, sf)

                sBuchNr = Format(DataTableX.Rows(mI).Item("BUCHNR"), "0")
                sf.Alignment = StringAlignment.Far    ' L
                gr.DrawString(sBuchNr, F1, B, LvX, _hZ, sf)
                sBuchT = DataTableX.Rows(mI).Item("TITEL").ToString
                sf.Alignment = StringAlignment.Near
                gr.DrawString(sBuchT, F1, B, LwX, _hZ, sf)
                sDat = ""
                ' A null expiry date prints an empty cell. CDate is applied only to non-null
                ' values.
                If DataTableX.Rows(mI).Item("RESDAT") IsNot DBNull.Value Then sDat = Format(CDate(DataTableX.Rows(mI).Item("RESDAT")), "dd.MM.yyyy")
                sf.Alignment = StringAlignment.Far    ' L
                gr.DrawString(sDat, F1, B, LxX, _hZ, sf)

                _hZ += mF
            Next
        End If
        DataTableX = Nothing
        hDrInfo.nS = -1
        hDrInfo.iX = 0
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '
    ' Autorenliste drucken
    '
    Public Sub DrAutoren(ByRef gr As Graphics)
        ' Prints the AUTOR column of hDrInfo.vwX in two columns 80 mm apart. Even row indexes go
        ' left, odd ones go right, and the line advances after each right-hand entry.
        Dim B As New SolidBrush(Color.Black)
        Dim F1 As New Font("Tahoma", 11)
        Dim sf As New StringFormat
        '
        Dim sA1 As String   ' Autor
        Dim mF As Single    ' Zeilenhöhe
        Dim LrX As Single, LsX As Single   ' Spalten L und R Start
        Dim mAnz As Integer, mI As Integer
        '
        LrX = _LR           ' linke Spalte
        LsX = _LR + 80 * M2P   ' rechte Spalte

        mF = F1.GetHeight(gr)
        sf.Alignment = StringAlignment.Near

        With hDrInfo
            mAnz = .vwX.Count

            If mAnz > 0 Then
                For mI = .iX To mAnz - 1
                    sA1 = .vwX(mI).Item("AUTOR").ToString
                    ' Parity uses the absolute row index, and a page can only fill after a
                    ' right-hand entry. The next page therefore resumes at an even index and
                    ' starts in the left column again.
                    If mI Mod 2 = 0 Then
                        gr.DrawString(sA1, F1, B, LrX, _hZ, sf)
                    Else
                        gr.DrawString(sA1, F1, B, LsX, _hZ, sf)
                        _hZ += mF
                    End If
                    If _hZ >= _UR Then
                        .iX = mI + 1
                        If .nS >= .nSMax Then Exit For
                        If mI + 2 > mAnz Then .nS = -1
                        Exit Sub
                    End If
                Next
                ' With an odd number of authors the last one stands alone on the left. This extra
                ' step moves past it.
                _hZ += mF
                .nS = -1
                .iX = 0
            End If
        End With

        hDrInfo.nS = -1
        hDrInfo.iX = 0
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '
    Public Sub DrFreieNummern(ByRef gr As Graphics)
        ' Prints each item of the free-number list on its own Courier New line, starting one line
        ' below the current position. It uses the shared resume and page-break rule.
        Dim B As New SolidBrush(Color.Black)
        Dim F1 As New Font("Courier New", 11)
        Dim sf As New StringFormat     '
        Dim X As Single, mF As Single
        Dim mAnz As Integer, mI As Integer
        Dim sTX As String

        mF = F1.GetHeight(gr)
        sf.Alignment = StringAlignment.Near
        ' An empty list skips the loop and ends the report through the lines below.
        mAnz = fMbnFreiNum.lstNr.Items.Count
        If mAnz > 0 Then
            _hZ += mF
            With hDrInfo
                For mI = .iX To mAnz - 1
                    sTX = fMbnFreiNum.lstNr.Items(mI).ToString
                    gr.DrawString(sTX, F1, B, _LR, _hZ, sf)
                    _hZ += mF
                    If _hZ >= _UR Then
                        .iX = mI + 1
                        If .nS >= .nSMax Then Exit For
                        If mI + 2 > mAnz Then .nS = -1
                        Exit Sub
                    End If
                Next
            End With
        End If
        hDrInfo.nS = -1
        hDrInfo.iX = 0
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Datenbereich beschreiben
    ' Drucken eines Berichtes ohne Spalten x*n
    ' Berichte erhalten die Daten fertig aufbereitet und als Protokoll-Listbox mitgegeben
    '
    Public Sub DrExportImport(ByRef gr As Graphics, ByVal lstX As Windows.Forms.ListBox)
        ' Same line printer as DrFreieNummern, but for the ListBox the caller passes, so a
        ' prepared log list can be printed as it is.
        Dim B As New SolidBrush(Color.Black)
        Dim F1 As New Font("Courier New", 11)
        Dim sf As New StringFormat     '
        Dim X As Single, mF As Single
        Dim mAnz As Integer, mI As Integer
        Dim sTX As String

        mF = F1.GetHeight(gr)
        sf.Alignment = StringAlignment.Near
        mAnz = lstX.Items.Count
        If mAnz > 0 Then
            _hZ += mF
            With hDrInfo
                For mI = .iX To mAnz - 1
                    sTX = lstX.Items(mI).ToString
                    gr.DrawString(sTX, F1, B, _LR, _hZ, sf)
                    _hZ += mF
                    If _hZ >= _UR Then
                        .iX = mI + 1
                        If .nS >= .nSMax Then Exit For
                        If mI + 2 > mAnz Then .nS = -1
                        Exit Sub
                    End If
                Next
            End With
        End If
        hDrInfo.nS = -1
        hDrInfo.iX = 0
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Datenbereich beschreiben
    '
    ' Subroutinen für die Berichte
    ' Wanderbibliothek
    '
    Public Sub DrWanderBibliothek(ByRef gr As Graphics)
        Dim B As New SolidBrush(Color.Black)
        Dim F1 As New Font("Courier New", 11)
        Dim sf As New StringFormat     '
        Dim X As Single, mF As Single
        Dim mAnz As Integer, mI As Integer
        Dim sTX As String

        ' The subtitle naming the selected identifier is drawn on every page, before the rows that
        ' continue at iX.
        UnterTitel(gr, "Für die Kennung " & fMbnWabu.lstWabuArt.Text)
        mF = F1.GetHeight(gr)
        sf.Alignment = StringAlignment.Near
        mAnz = fMbnWabu.lstWaBu.Items.Count
        If mAnz > 0 Then
            _hZ += mF
            With hDrInfo
                For mI = .iX To mAnz - 1
                    sTX = fMbnWabu.lstWaBu.Items(mI).ToString
                    gr.DrawString(sTX, F1, B, _LR, _hZ, sf)
                    _hZ += mF
                    If _hZ >= _UR Then
                        .iX = mI + 1
                        If .nS >= .nSMax Then Exit For
                        If mI + 2 > mAnz Then .nS = -1
                        Exit Sub
                    End If
                Next
            End With
        End If
        hDrInfo.nS = -1
        hDrInfo.iX = 0
    End Sub

    Public Sub DrInventar(ByRef gr As Graphics)
        ' Prints the inventory view hDrInfo.vwX with a line that names the filter fields filled in
        ' the inventory form. That line and the column header are repeated on each page.
        Dim B As New SolidBrush(Color.Black)
        Dim F As New Font("Tahoma", 11, FontStyle.Italic)
        Dim F1 As New Font("Tahoma", 11)
        Dim sf As New StringFormat
        Dim X As Single, mF As Single
        Dim mAnz As Integer, mI As Integer
        '
        Dim bFilterOK As Boolean = False
        With fMbnInventur
            Dim sBuchNr As String, sTitel As String, sAutor As String, sSys As String, sPlatz As String, sWbw As String
            Dim LmF As Single, LsX As Single, LtX As Single, LuX As Single, LvX As Single

            ' Book numbers are right-aligned on the width of "8.888.888". The title gets 50 mm and
            ' AUTOR 40 mm, then SYS follows.
            LmF = gr.MeasureString("8.888.888", F).Width  ' Feldbreite Buchnummer
            LsX = _LR + LmF
            LtX = LsX + 3 * M2P
            LuX = LtX + 50 * M2P     '  Buchtitel
            LvX = LuX + 40 * M2P    ' Medienart

            ' Text und Label
            mF = F1.GetHeight(gr)
            sf.Alignment = StringAlignment.Near
            sWbw = "Filter :"
            ' Each non-blank filter box adds its label and value, e.g. "Filter : Von Nr. 10 bis
            ' Nr. 20". If none is filled, the no-filter sentence replaces the text.
            sTitel = Trim(.txtVonNr.Text)
            If sTitel <> "" Then
                bFilterOK = True
                sWbw &= " Von Nr. " & sTitel
            End If
            sTitel = Trim(.txtBisNr.Text)
            If sTitel <> "" Then
                bFilterOK = True
                sWbw &= " bis Nr. " & sTitel
            End If
            sTitel = Trim(.txtTitel.Text)
            If sTitel <> "" Then
                bFilterOK = True
                sWbw &= " Titel: " & sTitel
            End If
            sTitel = Trim(.txtAutor.Text)
            If sTitel <> "" Then
                bFilterOK = True
                sWbw &= " Autor: " & sTitel
            End If
            sTitel = Trim(.txtSys.Text)
            If sTitel <> "" Then
                bFilterOK = True
                sWbw &= " Syst.: " & sTitel
            End If
            sTitel = Trim(.txtPlatzS.Text)
            If sTitel <> "" Then
                bFilterOK = True
                sWbw &= " Platz: " & sTitel
            End If
            If Not bFilterOK Then sWbw = "Es ist kein Filter aktiv, es werden alle Medien angezeigt."
            gr.DrawString(sWbw, F, B, _LR, _hZ, sf)

            ' Two lines of space under the filter text.
            _hZ += mF * 2.0
            '
            mF = F1.GetHeight(gr)

            sf.Alignment = StringAlignment.Far    ' L
            gr.DrawString("Buch Nr.", F, B, LsX, _hZ, sf)
            sf.Alignment = StringAlignment.Near
            gr.DrawString("Titel", F, B, LtX, _hZ, sf)
            gr.DrawString("Autor", F, B, LuX, _hZ, sf)
            gr.DrawString("Syst.", F, B, LvX, _hZ, sf)
            gr.DrawString("Platz", F, B, _RR, _hZ, sf)

            _hZ += mF + M2P * 2.0
            '
            With hDrInfo
                mAnz = .vwX.Count

                For mI = .iX To mAnz - 1
                    sf.Alignment = StringAlignment.Far    ' L
                    sBuchNr = .vwX(mI).Item("BUCHNR").ToString    ' Buchnummer
                    gr.DrawString(sBuchNr, F1, B, LsX, _hZ, sf)

                    sf.Alignment = StringAlignment.Near
                    sTitel = .vwX(mI).Item("TITEL").ToString    ' Haupttitel
                    ' Titles are cut to 40 characters; the title column is 50 mm wide.
                    If sTitel.Length > 40 Then sTitel = Left(sTitel, 40)
                    gr.DrawString(sTitel, F1, B, LtX, _hZ, sf)

                    sAutor = ""
                    If .vwX(mI).Item("AUTOR") IsNot DBNull.Value Then sAutor = .vwX(mI).Item("AUTOR").ToString    ' Autor
                    gr.DrawString(sAutor, F1, B, LuX, _hZ, sf)
                    sSys = .vwX(mI).Item("SYS").ToString     ' Systematik
                    gr.DrawString(sSys, F1, B, LvX, _hZ, sf)
                    sPlatz = ""
                    If .vwX(mI).Item("PLATZ") IsNot DBNull.Value Then sPlatz = .vwX(mI).Item("PLATZ").ToString    ' Signatur
                    gr.DrawString(sPlatz, F1, B, _RR, _hZ, sf)

                    _hZ += mF
                    ' Same page-break rule as the other list reports. There is no separate check
                    ' for an empty view; the loop simply does not run.
                    If _hZ >= _UR Then
                        .iX = mI + 1
                        If .nS >= .nSMax Then Exit For
                        If mI + 2 > mAnz Then .nS = -1
                        Exit Sub
                    End If
                Next
                _hZ += mF
                .nS = -1
                .iX = 0
            End With

        End With
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '
    ' Drucken der widerrufenen Buchentlehnungen für JK und eBooks
    '
    Public Sub DrWidEnt(ByRef gr As Graphics)
        ' Prints revoked loans from hDrInfo.vwX: title from the bound, AUTOR 85 mm further right,
        ' medium number right-aligned just before the date field, and the date right-aligned at
        ' _RR.
        Dim B As New SolidBrush(Color.Black)
        Dim F As New Font("Tahoma", 11, FontStyle.Italic)
        Dim F1 As New Font("Tahoma", 11)
        Dim sf As New StringFormat
        Dim X As Single, mF As Single
        Dim mAnz As Integer, mI As Integer
        '
        Dim sTi As String, sAu As String, sBuchNr As String, sDatum As String
        '
        Dim LsX As Single, LtX As Single, LuX As Single, LvX As Single
        Dim LmF As Single

        LmF = gr.MeasureString("  24.12.2000", F).Width   ' Feldbreite Datum
        LsX = _LR           ' Start der ersten Spalte
        LtX = LsX + 85 * M2P
        LvX = _RR
        ' LuX is one sample date width, with two leading spaces, left of _RR. The medium number
        ' therefore ends where the date column begins.
        LuX = _RR - LmF    ' Position von rechts
        mF = F1.GetHeight(gr)   ' Zeilenabstand

        sf.Alignment = StringAlignment.Near    ' L
        gr.DrawString("Titel", F, B, LsX, _hZ, sf)
        gr.DrawString("Autor", F, B, LtX, _hZ, sf)
        sf.Alignment = StringAlignment.Far    ' L
        gr.DrawString("Verl.Dat.", F, B, _RR, _hZ, sf)
        gr.DrawString("Med.Nr.", F, B, LuX, _hZ, sf)
        _hZ += (mF + 2)     '  24.07.2018 + 2.0 (nur mehr Leerzeile loswerden

        With hDrInfo
            mAnz = .vwX.Count

            If mAnz > 0 Then
                For mI = .iX To mAnz - 1
                    sf.Alignment = StringAlignment.Near
                    sTi = .vwX(mI).Item("TITEL").ToString
                    gr.DrawString(sTi, F1, B, _LR, _hZ, sf)
                    ' A missing author prints "---".
                    If .vwX(mI).Item("AUTOR") Is DBNull.Value Then
                        sAu = "---"
                    Else
                        sAu = .vwX(mI).Item("AUTOR").ToString
                    End If
                    gr.DrawString(sAu, F1, B, LtX, _hZ, sf)
                    sf.Alignment = StringAlignment.Far
                    sBuchNr = .vwX(mI).Item("BUCHNR").ToString
                    gr.DrawString(sBuchNr, F1, B, LuX, _hZ, sf)
                    ' VERLDAT goes through CDate directly, so each row needs a date there.
                    sDatum = Format(CDate(.vwX(mI).Item("VERLDAT")), "dd.MM.yyyy")
                    gr.DrawString(sDatum, F1, B, _RR, _hZ, sf)

                    _hZ += mF
                    If _hZ >= _UR Then
                        .iX = mI + 1
                        If .nS >= .nSMax Then Exit For
                        If mI + 2 > mAnz Then .nS = -1
                        Exit Sub
                    End If
                Next
                _hZ += mF
                .nS = -1
                .iX = 0
            End If

        End With
        hDrInfo.nS = -1
        hDrInfo.iX = 0
    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '
    ' Ausgelagert für IST Tag ausgelagert für             (anzahl, datum)
    ' rest ausgelagert für (buchnr, Titel, Autor, Sign)     <= Tag and Saldo =0
    '
    Public Sub DrAusgelagert(ByRef gr As Graphics, ByVal grdAus As DataGridView)
        ' Prints the rows of the passed grid by column position: 0 number, 1 title, 2 author, 3
        ' systematics, 5 date. Column 4 is not printed. It resumes at iX with the shared
        ' page-break rule.
        Dim B As New SolidBrush(Color.Black)
        Dim F As New Font("Tahoma", 10, FontStyle.Italic)
        Dim F1 As New Font("Tahoma", 10)
        Dim sf As New StringFormat
        Dim X As Single, mF As Single
        Dim mAnz As Integer, mI As Integer
        '
        Dim sBN As String, sT As String, sA As String, sS As String, sD As String

        Dim LsX As Single, LtX As Single, LuX As Single, LvX As Single, LwX As Single
        '
        LsX = _LR + gr.MeasureString("888888", F).Width
        LtX = LsX + 3 * M2P
        LuX = LtX + 85 * M2P
        LvX = LuX + 40 * M2P
        LwX = _RR
        mF = F1.GetHeight(gr)

        sf.Alignment = StringAlignment.Far
        gr.DrawString("Nr.", F, B, LsX, _hZ, sf)
        sf.Alignment = StringAlignment.Near
        gr.DrawString("Titel", F, B, LtX, _hZ, sf)
        gr.DrawString("Autor", F, B, LuX, _hZ, sf)
        gr.DrawString("System.", F, B, LvX, _hZ, sf)
        sf.Alignment = StringAlignment.Far
        gr.DrawString("Datum", F, B, LwX, _hZ, sf)
        '
        _hZ += (mF + 2)     '  24.07.2018 + 2.0 (nur mehr Leerzeile loswerden
        mAnz = grdAus.RowCount
        If mAnz > 0 Then
            For mI = hDrInfo.iX To mAnz - 1      ' Grid enthält auch Summenzeile
                With grdAus.Rows(mI)
                    sBN = grdAus(0, mI).Value.ToString
                    sf.Alignment = StringAlignment.Far
                    gr.DrawString(sBN, F1, B, LsX, _hZ, sf)
                    sT = grdAus(1, mI).Value.ToString     ' Titel links
                    sf.Alignment = StringAlignment.Near
                    gr.DrawString(sT, F1, B, LtX, _hZ, sf)
                    ' A space is appended so that Trim can test for a blank author, which then
                    ' prints "- - - ".
                    sA = grdAus(2, mI).Value.ToString & " "   ' Autor links
                    If Trim(sA) = "" Then sA = "- - - "
                    gr.DrawString(sA, F1, B, LuX, _hZ, sf)
                    sS = grdAus(3, mI).Value.ToString  ' Systematik und Signatur
                    gr.DrawString(sS, F1, B, LvX, _hZ, sf)
                    ' The date comes from column 5 through CDate, so that cell has to hold a value
                    ' CDate accepts.
                    sD = CDate(grdAus(5, mI).Value).ToShortDateString & " "   ' Datum
                    If Trim(sD) = "" Then sD = "??.??.??"
                    sf.Alignment = StringAlignment.Far
                    gr.DrawString(sD, F1, B, LwX, _hZ, sf)
                    _hZ += mF

                    ' Same page-break rule as the other list reports, applied through hDrInfo
                    ' directly.
                    If _hZ >= _UR Then
                        hDrInfo.iX = mI + 1
                        If hDrInfo.nS >= hDrInfo.nSMax Then Exit For
                        If mI + 2 > mAnz Then hDrInfo.nS = -1
                        Exit Sub
                    End If
                End With

            Next
            _hZ += mF
            hDrInfo.nS = -1
            hDrInfo.iX = 0
        End If
        hDrInfo.nS = -1
        hDrInfo.iX = 0
    End Sub
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '
    ' Jahreskarten und E-Books Liste drucken
    '
    Public Sub DrJkEbListe(ByVal gr As Graphics, ByVal grdJKEB As DataGridView)
        ' Lists annual-card and e-book readers from the passed grid: number, name cut to 20
        ' characters, place cut to 50, phone right-aligned before the date field, and the date
        ' right-aligned at _RR.
        Dim B As New SolidBrush(Color.Black)
        Dim F As New Font("Tahoma", 10, FontStyle.Italic)
        Dim F1 As New Font("Tahoma", 10)
        Dim sf As New StringFormat
        Dim X As Single, mF As Single
        Dim mAnz As Integer, mI As Integer
        '
        Dim sLNR As String, sLN As String, sLO As String, sTel As String, sDatum As String

        Dim LsX As Single, LtX As Single, LuX As Single, LwX As Single, LxX As Single
        LsX = _LR + gr.MeasureString("88888", F).Width
        LtX = LsX + 3 * M2P
        LuX = LtX + 40 * M2P
        ' LwX leaves room for one date plus a space at the right edge. The phone number ends
        ' there.
        LwX = _RR - gr.MeasureString("22.12.2088 ", F).Width
        LxX = _RR
        mF = F1.GetHeight(gr)

        sf.Alignment = StringAlignment.Far    ' L
        gr.DrawString("Nr.", F, B, LsX, _hZ, sf)
        sf.Alignment = StringAlignment.Near
        gr.DrawString("Name", F, B, LtX, _hZ, sf)
        gr.DrawString("Ort", F, B, LuX, _hZ, sf)
        sf.Alignment = StringAlignment.Far    ' L
        gr.DrawString("Tel. Nr.", F, B, LwX, _hZ, sf)
        gr.DrawString("Datum", F, B, LxX, _hZ, sf)
        _hZ += (mF + 2)     '  24.07.2018 + 2.0 (nur mehr Leerzeile loswerden
        '
        mAnz = grdJKEB.RowCount
        If mAnz > 0 Then
            For mI = hDrInfo.iX To mAnz - 1
                With grdJKEB.Rows(mI)
                    sLNR = grdJKEB(0, mI).Value.ToString
                    sf.Alignment = StringAlignment.Far
                    gr.DrawString(sLNR, F1, B, LsX, _hZ, sf)

                    ' Mid(…, 1, 20) keeps at most the first 20 characters; shorter names pass
                    ' unchanged.
                    sLN = Mid(grdJKEB(1, mI).Value.ToString, 1, 20)
                    sf.Alignment = StringAlignment.Near
                    gr.DrawString(sLN, F1, B, LtX, _hZ, sf)

                    sLO = Mid(grdJKEB(2, mI).Value.ToString, 1, 50)
                    gr.DrawString(sLO, F1, B, LuX, _hZ, sf)

                    sTel = grdJKEB(3, mI).Value.ToString
                    sf.Alignment = StringAlignment.Far
                    gr.DrawString(sTel, F1, B, LwX, _hZ, sf)
                    sDatum = CDate(grdJKEB(4, mI).Value).ToShortDateString
                    gr.DrawString(sDatum, F1, B, LxX, _hZ, sf)
                    _hZ += mF

                    ' Same page-break rule as the other list reports: on a full page iX keeps the
                    ' next row; at nSMax or after the last row the report ends.
                    If _hZ >= _UR Then
                        hDrInfo.iX = mI + 1
                        If hDrInfo.nS >= hDrInfo.nSMax Then Exit For
                        If mI + 2 > mAnz Then hDrInfo.nS = -1
                        Exit Sub
                    End If
                End With

            Next
            _hZ += mF
            hDrInfo.nS = -1
            hDrInfo.iX = 0
        End If
        hDrInfo.nS = -1
        hDrInfo.iX = 0
    End Sub
End Class
