' Holds the program's shared state as module-level globals: database constants and the connection,
' DataSet, adapters and views, fee and period settings, printer info, and a set of flags.
' SetGlobals must run first, because it fills these fields with their start values. The rest are
' helpers that forms call: parsing amounts, numbers and barcodes from text boxes, converting
' between comma and point decimal forms, building Access date literals, and keeping a
' DataGridView's current row in place across reloads.
Imports System.Data.OleDb
Module mMbnGlobal

    Public hDrInfo As tyDrInfo
    ''' <summary>
    ''' Printer and print-run state, shared through hDrInfo and reset by SetGlobals, where nSMax =
    ''' -1 and sDrName = STANDARDDRUCKER.
    ''' </summary>
    Public Structure tyDrInfo
        Public sDrName As String ' Drucker matchcode
        Public nS As Integer ' Seitenzahl Arbeitsausdruck
        Public iX As Integer ' Index des gewählten Eintrags in composite listview
        Public nSMax As Integer ' Seiten max. des Arbeitsausdrucks
        Public nLang As Integer ' Breite 6/8 Zeichen
        Public sKenn As String ' "N": nicht zu inventarisieren, "Z" Zählzeichen
        Public vwX As DataView

    End Structure

    ' Pfade fest im Anwendungsordner Bibliothek
    Public Const CFGFIL As String = "MikroBibN.cfg"
    Public Const CFGPF As String = "Konf\"

    ' Datenbank in '.. /App/Data'
    Public Const DBTYPa As String = "Microsoft.Jet.OLEDB.4.0"
    Public Const DBNAMEa As String = "MikroBibN.mdb"
    Public Const DBTYPn As String = "Microsoft.ACE.OLEDB.12.0"
    Public Const DBNAMEn As String = "MikroBibN.accdb"
    ''' <summary>
    ''' Uses the description|patterns layout of a file dialog Filter, so both file extensions show
    ''' together.
    ''' </summary>
    Public Const DBFLT As String = "MikroBib-Datenbank(*.accdb;*.mdb)|*.accdb;*.mdb"
    Public Const DBBEZ As String = "++MikroBibNet++"
    '
    Public sCfgFil As String

    Public sDbFil As String
    Public sDbTyp As String
    Public sSavPfad As String

    Public dHeute As Date

    Public sPwU As String
    Public sPwA As String
    Public nXE As Integer
    Public sLNr As String   ' DB-Laufnummer
    Public nEMedKenn As Integer ' 0 neu, 1 Medium bereits vorhanden, 0 Warnung
    Public nJKwz As Integer  ' Gültigkeit JK
    Public nEBwz As Integer   ' Gültigkeit Vormerk
    Public nKulanz As Integer  ' Überziehung JK
    Public flNoEuro As Boolean
    Public flVoraus As Boolean
    Public fEinGeb As Double   ' Gebühr einmalig
    Public fJkGeb As Double    ' Gebühr Verein
    Public nGebZr1 As Integer   ' Gebührenzeitraum in Wochen
    '
    Public cnDB As New OleDbConnection

    Public dsDB As New DataSet
    '
    Public daEntl As OleDbDataAdapter
    Public vEntl As DataView
    ' Leser
    Public daLes As OleDbDataAdapter
    Public vLes As DataView
    ' Buch
    Public daBuch As OleDbDataAdapter
    Public vBuch As DataView
    ' Besitz
    Public daBen As OleDbDataAdapter
    Public vBen As DataView
    '
    Public daMed As OleDbDataAdapter
    Public vMed As DataView
    '
    Public daSYS As OleDbDataAdapter
    Public vSYS As DataView
    '
    Public daRes As OleDbDataAdapter
    Public daStat As OleDbDataAdapter

    Public bMitA As Boolean   ' von Aktion her gestartet
    '
    Public flDruck As Boolean
    Public flDrVrl As Boolean
    Public flInterNet As Boolean
    Public flAktion As Boolean
    '
    Public flExit As Boolean
    Public flOBW As Boolean   '   Overbooking-Warnung
    Public flNeuAR As Boolean   '   Ausleihe ! mit neuer AusleihRegel
    '
    Public Const STANDARDDRUCKER As String = "Standarddrucker"
    Public Const INTERNET As String = "internet"
    Public Const DRUCKER As String = "drucken"
    Public Const EAN8 As Integer = 8
    Public Const EAN13 As Integer = 13

    Public Const ZEILENJESEITE As Integer = 60
    '
    Public Sub SetGlobals()
        Dim sBsP As String = My.Application.Info.DirectoryPath & "\"


        '
        sDbFil = sBsP & "Data\MikroBibN.accdb"
        sSavPfad = sBsP & "Sav\"

        dHeute = Today
        sPwU = ""   ' PassWord User
        sPwA = ""   ' PassWord Admin
        nXE = -1    ' Anmelde-Rückgabe-Wert
        sLNr = ""
        nEMedKenn = 0
        nJKwz = 28   ' Gültigkeitsdauer JK
        nEBwz = 28   ' Gültigkeitsdauer Vormerkung

        nKulanz = 0
        flNoEuro = False
        flVoraus = True
        fEinGeb = 1
        fJkGeb = 1
        nGebZr1 = 1

        bMitA = True

        flDruck = False
        flDrVrl = False
        flInterNet = False
        flAktion = False
        '
        flExit = True

        flOBW = True
        flNeuAR = False
        With hDrInfo
            .sDrName = STANDARDDRUCKER
            .nSMax = -1
            .nS = 0
            .iX = 0
            .nLang = 0
            .sKenn = ""
            .vwX = Nothing
        End With

    End Sub

    ''' <summary>
    ''' Returns False with fB = 0 when the trimmed text is empty or longer than six characters.
    ''' Otherwise every '.' becomes ',' before Double.TryParse in the current culture, so "2.50" is
    ''' parsed as "2,50", which gives 2.5 under a comma-decimal culture.
    ''' </summary>
    Public Function Betrag(ByRef txtB As TextBox, ByRef fB As Double) As Boolean
        Dim bOk As Boolean

        Dim sB As String
        Dim nLen As Integer

        sB = Trim(txtB.Text)
        nLen = sB.Length
        If nLen < 1 Or nLen > 6 Then
            fB = 0
            bOk = False
        Else
            bOk = Double.TryParse(sB.Replace(".", ","), fB)
        End If

        Return bOk
    End Function

    ''' <summary>
    ''' Zero counts as valid. Text that fails to parse leaves nZ at 0 and returns False, and a
    ''' negative number is also forced to 0 with False.
    ''' </summary>
    Public Function PositiveZahl(ByRef txtZ As TextBox, ByRef nZ As Integer) As Boolean
        Dim bOk As Boolean

        bOk = Integer.TryParse(txtZ.Text, nZ)
        If nZ < 0 Then
            nZ = 0
            bOk = False
        End If
        Return bOk

    End Function

    ''' <summary>
    ''' Only the last '.' is removed as a thousands separator, and then the last ',' becomes '.'.
    ''' For example "1.234,5" becomes "1234,5" and then "1234.5". Text with no comma comes back
    ''' unchanged, even if it has dots. Because the parameter is ByRef, the caller's string is
    ''' changed as well.
    ''' </summary>
    Public Function DezimalPunkt(ByRef sZahl As String) As String
        '  Rückgabe Komma-Form wird in Punkt-Form umgewandelt
        Dim i As Integer
        '

        If Len(sZahl) > 0 Then
            i = InStrRev(sZahl, ",", -1)
            If i = 0 Then
                Return sZahl
            Else
                i = InStrRev(sZahl, ".", -1)
                If i > 0 Then
                    sZahl = Mid(sZahl, 1, i - 1) & Mid(sZahl, i + 1, 255)
                End If
                i = InStrRev(sZahl, ",", -1) ' sicher ist sicher
                If i > 0 Then
                    sZahl = Mid(sZahl, 1, i - 1) & "." & Mid(sZahl, i + 1, 255)
                End If
            End If
        End If
        Return sZahl

    End Function

    ''' <summary>
    ''' Same conversion as the string overload, but it works on a copy of the text, so the TextBox
    ''' itself is not changed.
    ''' </summary>
    Public Function DezimalPunkt(ByRef txtZahl As TextBox) As String
        '  Rückgabe Komma-Form wird in Punkt-Form umgewandelt
        Dim i As Integer
        Dim sZahl As String = txtZahl.Text
        '
        If Len(sZahl) > 0 Then
            i = InStrRev(sZahl, ",", -1)
            If i = 0 Then
                Return sZahl
            Else
                i = InStrRev(sZahl, ".", -1)
                If i > 0 Then
                    sZahl = Mid(sZahl, 1, i - 1) & Mid(sZahl, i + 1, 255)
                End If
                i = InStrRev(sZahl, ",", -1) ' sicher ist sicher
                If i > 0 Then
                    sZahl = Mid(sZahl, 1, i - 1) & "." & Mid(sZahl, i + 1, 255)
                End If
            End If
        End If
        Return sZahl

    End Function

    ''' <summary>
    ''' Only the last '.' becomes ','. For example "12.5" becomes "12,5". The caller's ByRef string
    ''' is changed as well.
    ''' </summary>
    Public Function DezimalKomma(ByRef sZahl As String) As String
        '  Rückgabe Punkt-Form wird in Komma-Form umgewandelt
        Dim i As Integer

        If Len(sZahl) > 0 Then
            i = InStrRev(sZahl, ".", -1)
            If i > 0 Then
                sZahl = Mid(sZahl, 1, i - 1) & "," & Mid(sZahl, i + 1, 255)
            End If
        End If
        Return sZahl

    End Function

    ''' <summary>
    ''' Returns -1 when nLBc is not EAN8 or EAN13, or when the length is wrong. EAN8 accepts 1 to 8
    ''' characters. EAN13 accepts up to 7 characters or exactly 13. A result of 0 means nothing
    ''' could be parsed. On a positive result the TextBox is rewritten with the plain number.
    ''' </summary>
    Public Function BarCode(ByRef txtBC As TextBox, ByVal nLBc As Integer) As Integer
        Dim nBC As Integer = -1
        Dim bcX As Integer
        Dim lenX As Integer

        Dim s1 As String
        Dim v As Integer

        Dim sBC As String
        sBC = Trim(txtBC.Text)
        nBC = -1
        s1 = ""
        '
        lenX = Len(sBC)
        If nLBc <> EAN8 And nLBc <> EAN13 Then
            Return nBC
        End If
        If nLBc = EAN8 Then
            If lenX < 1 Or lenX > nLBc Then Return nBC
        Else
            If lenX > 7 And lenX <> EAN13 Then Return nBC
        End If


        ' A full-length code loses its last character, and the first digit picks the rule. For
        ' "0000001234565", s1 is "000000123456" and the first digit is 0, so bcX = 123456. For
        ' "300000001234x", the first digit 3 triggers reading the last digit of s1, which is 4,
        ' and the first four characters "3000" give bcX = 3000.
        If lenX = nLBc Then
            s1 = Microsoft.VisualBasic.Left(sBC, lenX - 1)
            ' A first character that is not a digit leaves v at 0.
            Integer.TryParse(Microsoft.VisualBasic.Left(s1, 1), v)
            If v > 0 Then
                Integer.TryParse(Microsoft.VisualBasic.Right(s1, 1), v)
                Integer.TryParse(Microsoft.VisualBasic.Left(s1, v), bcX)
            Else
                Integer.TryParse(s1, bcX)
            End If
        Else
            ' Shorter input is taken as the number itself, so "42" gives 42.
            Integer.TryParse(sBC, bcX)
        End If
        nBC = bcX
        If bcX > 0 Then txtBC.Text = bcX.ToString
        Return nBC

    End Function

    ''' <summary>
    ''' Strips hyphens, dots and spaces from the trimmed ISBN. For example "3-12 345.67" becomes
    ''' "31234567". Empty or blank input returns "".
    ''' </summary>
    Public Function ISBNnr2(sISBN As String) As String
        Dim i As Integer
        Dim sIS As String = Trim(sISBN)
        Dim nLen As Integer = Len(sISBN)
        Dim s1 As String, s2 As String
        '
        If sIS = "" Then
            Return ""
        Else
            s2 = ""
            For i = 1 To nLen
                s1 = Mid(sIS, i, 1)
                If s1 <> "-" And s1 <> "." And s1 <> " " Then s2 = s2 + s1
            Next
        End If
        '
        Return s2

    End Function

    ''' <summary>
    ''' Builds a Jet/Access SQL date literal in #month/day/year# order, with no leading zeros. For
    ''' example 5 March 2024 becomes "#3/5/2024#".
    ''' </summary>
    Public Function DbDatum(ByVal dDat As Date) As String
        Dim sTaLB As String = CStr(dDat.Day)
        Dim sMoLB As String = CStr(dDat.Month)
        Dim sJaLB As String = CStr(dDat.Year)
        Return "#" & sMoLB & "/" & sTaLB & "/" & sJaLB & "#"
    End Function

    ''' <summary>
    ''' The string is converted with CType under the current culture, so it must be a date that
    ''' culture can read, or the conversion throws.
    ''' </summary>
    Public Function DbDatum(ByVal sDat As String) As String
        Return DbDatum(CType(sDat, Date))
    End Function

    ''' <summary>
    ''' Needs at least two grid rows, with RowCount - 1 &gt;= 1, or it returns False. Setting
    ''' CurrentCell to a neighbouring row and then back makes the grid leave and re-enter the
    ''' selected row. Row 0 uses row 1 for this because no row exists above it.
    ''' </summary>
    Public Function MarkierungUebernehmen(grdX As DataGridView) As Boolean
        ' Ausleih entl etc

        Dim nZ As Integer
        Dim nixM As Integer
        Dim bOk As Boolean = True
        '
        nZ = grdX.RowCount - 1
        If nZ < 1 Then
            bOk = False
        Else
            If grdX.SelectedRows.Count > 0 Then nixM = grdX.SelectedRows(0).Index

            Try
                If grdX.SelectedRows.Count > 0 Then
                    If nixM = 0 Then
                        grdX.CurrentCell = grdX.Rows(1).Cells(0)
                        grdX.CurrentCell = grdX.Rows(0).Cells(0)
                    Else
                        grdX.CurrentCell = grdX.Rows(nixM - 1).Cells(0)
                        grdX.CurrentCell = grdX.Rows(nixM).Cells(0)
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in MarkierungUebernehmen()")
            End Try
        End If
        Return bOk

    End Function

    ''' <summary>
    ''' Returns the first selected row index, or -1 when nothing is selected, capped at RowCount -
    ''' 2. For example with RowCount = 5 and row 4 selected, it returns 3. An exception shows a
    ''' message and returns the value reached so far.
    ''' </summary>
    Public Function NaechsteMarkierung(grdX As DataGridView) As Integer
        ' Markierung für nächste Aktion 

        Dim nP As Integer = 0
        Dim nM As Integer
        '
        Try
            nP = -1
            nM = grdX.RowCount - 2

            If grdX.SelectedRows.Count > 0 Then
                nP = grdX.SelectedRows(0).Index
            Else
                nP = -1
            End If
            If nP > nM Then
               nP = nM
            End If
            Return nP

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in NaechsteMarkierung()")
        End Try

        Return nP

    End Function
    ''' <summary>
    ''' Positions outside 0 to RowCount - 1, including -1 from NaechsteMarkierung, are ignored.
    ''' </summary>
    Public Sub SetzeMarkierung(grdX As DataGridView, nP As Integer)
        Dim nZ As Integer

        Try
            nZ = grdX.RowCount - 1
            If nP >= 0 And nP <= nZ Then
                grdX.CurrentCell = grdX.Rows(nP).Cells(0)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in SetzeMarkierung()")
        End Try

    End Sub

    ''' <summary>
    ''' The index is clamped against the DataView's row count, not the grid's. For example with
    ''' vDX.Count = 3 and iIx = 7, row 2 becomes current. An empty view leaves the grid untouched.
    ''' </summary>
    Public Sub IndexSetzen(grdX As DataGridView, iIx As Integer, vDX As DataView)
        Dim iZ As Integer

        Try
            iZ = vDX.Count
            If iZ > 0 Then
                If iIx > iZ - 1 Then iIx = iZ - 1
                If iIx < 0 Then iIx = 0
                If iIx < iZ Then grdX.CurrentCell = grdX.Rows(iIx).Cells(0)
            End If


        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in IndexSetzen()")
        End Try

    End Sub


End Module
