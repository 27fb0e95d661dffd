' Shows a dialog listing readers whose time card date (JK) or e-book date (EMED) falls in a chosen
' range, and can print that list. LeserAnzeige stores the list kind and dates in fields and then
' opens the form modally, so the Load handler can read them to pick a title, an info line and one
' of six Zeige routines. Each routine fills the shared dataset table tAnz and binds a DataView of
' it to the grid. Printing passes that view and a page count through the shared hDrInfo record,
' runs fMbnDruck, then drives the PrintDocument. Its PrintPage handler delegates drawing to
' drJKEB, and its EndPrint handler resets hDrInfo so the next print can start.
Imports System.Data.OleDb
Imports System.Drawing.Printing

Public Class fMbnJKEB
    ''' <summary>
    ''' PrintDocument whose PrintPage and EndPrint events are handled below; drJKEB configures it
    ''' before Print is called.
    ''' </summary>
    Dim WithEvents DrPDJkEb As New PrintDocument
    Dim drJKEB As New DR
    ''' <summary>
    ''' Range bounds set by LeserAnzeige; the ZK3, EB1 and EB3 lists use only dD1.
    ''' </summary>
    Dim dD1, dD2 As DateTime
    ''' <summary>
    ''' sA is the list kind code ("ZK1" to "EB3"); sSqZK and sSqEB are base queries that the Zeige
    ''' routines extend with a WHERE clause.
    ''' </summary>
    Dim sA, sSqZK, sSqEB As String
    Dim daAnz As OleDbDataAdapter
    Dim tAnz As DataTable
    Dim vAnz As DataView
    ''' <summary>
    ''' Entry point: the fields must be set before ShowDialog because the Load handler reads them,
    ''' and Using disposes the form once the dialog closes.
    ''' </summary>
    Sub LeserAnzeige(ByVal sArt As String, ByVal dDvon As DateTime, ByVal dDBis As DateTime)
        Using Me
            sA = sArt
            dD1 = dDvon
            dD2 = dDBis
            ShowDialog()
        End Using
    End Sub

    Private Sub fMbnJKEB_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sT, sI As String
        CenterToParent()
        lblAnz.Text = ""

        ' Both queries alias their date column as bisDatum, so time card and e-book lists give the
        ' grid and the print routine the same column names.
        sSqZK = "SELECT LNR, [FNAME] & ' ' & [VNAME] AS LName," &
            "[STRASSE] & ', ' & [ORT] AS LOrt,TEL,JK AS bisDatum FROM tLeser "
        sSqEB = "SELECT LNR, [FNAME] & ' ' & [VNAME] AS LName," &
            "[STRASSE] & ', ' & [ORT] AS LOrt,TEL,EMED AS bisDatum FROM tLeser "

        sI = dD1.ToShortDateString & " bis " & dD2.ToShortDateString

        ' Each case sets the window title and info line and loads the matching rows; the info line
        ' is printed as the subtitle on the first page.
        Select Case sA
            Case "ZK1"
                sT = "Abgelaufene Zeitkarten"
                sI = "In der Zeit von " & dD1.ToShortDateString & " bis " & dD2.ToShortDateString
                ZeigeZkAlt()
            Case "ZK2"
                sT = "Demnächst auslaufende Zeitkarten"
                sI = "In der Zeit von " & dD1.ToShortDateString & " bis " & dD2.ToShortDateString
                ZeigeZkBald()
            Case "ZK3"
                sT = "Aktive (gültige) Zeitkarten "
                sI = "Bis " & dD1.ToShortDateString
                ZeigeZkAktiv()
            Case "EB1"
                sT = "Abgelaufene E-Book Leser "
                sI = "Bis " & dD1.ToShortDateString
                ZeigeEbAlt()
            Case "EB2"
                sT = "Demnächst auslaufende E-Book Leser "
                sI = "In der Zeit von " & dD1.ToShortDateString & " bis " & dD2.ToShortDateString
                ZeigeEbBald()
            Case "EB3"
                sT = "Aktive E-Book Leser "
                sI = "Bis " & dD1.ToShortDateString
                ZeigeEbAktiv()
            ' An unknown code closes the form from within Load; the title and info line are still
            ' set below.
            Case Else
                sT = "Aufruffehler"
                sI = "Bitte dem Softwarebetreuer melden"
                MsgBox("Unzulässiger Aufruf von fMbnJKEB", MsgBoxStyle.Critical, "")
                Me.Close()
        End Select
        Text = sT
        lblInfo1.Text = sI

        ' flDruck is read here only; when it is False the print button stays disabled for the life
        ' of the dialog.
        If Not flDruck Then cmdDruck.Enabled = False

    End Sub

    Private Sub cmdRet_Click(sender As Object, e As EventArgs) Handles cmdRet.Click
        Close()
    End Sub

    Private Sub cmdDruck_Click(sender As Object, e As EventArgs) Handles cmdDruck.Click
        ' The grid row count drives both the empty check and the page count below.
        Dim iZn As Integer = grdAnz.RowCount
        If iZn < 1 Then
            MsgBox("Die Tabelle ist leer!" & vbCrLf &
                   "Der Druck wird abgebrochen.",
                   MsgBoxStyle.Information, "Keine Daten verfügbar")
            Exit Sub
        End If

        ' A non-empty sKenn marks a print job still running; EndPrint clears it, so only one job
        ' uses hDrInfo at a time.
        If hDrInfo.sKenn <> "" Then
            MsgBox("Es ist noch ein Druckvorgang aktiv." & vbCrLf &
                   "Bitte warten Sie bis der Ausdruck beendet ist und starten Sie dann den Druck neuerlich.",
                   MsgBoxStyle.Information, "Drucker besetzt")
            Exit Sub
        End If

        fMbnDruck.Text = Text

        '+++ Sammlung der Parameter für Druckvorbereitung
        hDrInfo.nLang = -1      'Vorerst keine Längenanpassung
        ' Rounds the page count up in most cases, e.g. with 40 lines per page, 41 rows give 41/40
        ' + 0.499 = 1.524, which becomes 2 pages, while 40 rows give 1.499, which becomes 1.
        hDrInfo.nSMax = CType((iZn) / ZEILENJESEITE + 0.499, Integer)
        ' The print routines read rows from this view, so the printed rows match what the grid
        ' shows.
        hDrInfo.vwX = vAnz
        '--- Ende Sammlung der Parameter für Druckvorbereitung

        fMbnDruck.ShowDialog()

        '- Abbruch wenn Vorbereitung gescheitert ist
        If hDrInfo.nSMax < 1 Then
            ' An nSMax below 1 after the preparation dialog returns means preparation was
            ' cancelled or failed, and nothing is printed.
            MsgBox("Der Druck wurde Abgebrochen!", MsgBoxStyle.Information, "Drucken")
            Exit Sub
        End If

        ' Set only once printing is certain, so a cancelled preparation never leaves the busy
        ' marker set.
        hDrInfo.sKenn = "JKEB"      'Kenner für die Form aus der gedruckt wird
        'Drucken
        drJKEB.sDrTitel = Text      'Die Überschrift
        drJKEB.bQuer = False        'Hochformat

        '+++ Drucken
        drJKEB.DruckerEinstellen(DrPDJkEb)
        DrPDJkEb.Print()
        '--- Ende drucken

    End Sub
    Private Sub ZeigeZkAlt()
        Try
            ' Both bounds are inclusive; DbDatum output is placed straight into the SQL text.
            Dim sWh As String = " WHERE (JK >= " & DbDatum(dD1) & ") AND (JK <= " & DbDatum(dD2) & ") ORDER BY JK;"
            Dim sAw As String = sSqZK & sWh
            daAnz = New OleDbDataAdapter(sAw, cnDB)
            Try
                ' Adding fails when tAnz already exists from an earlier list, so the catch empties
                ' it instead; without clearing, Fill would append to old rows.
                tAnz = dsDB.Tables.Add("tAnz")
            Catch ex As Exception
                dsDB.Tables("tAnz").Clear()
            End Try
            ' The adapter opens and closes cnDB itself if it is closed, and the count label shows
            ' the number of rows loaded.
            daAnz.Fill(dsDB.Tables("tAnz"))
            vAnz = New DataView(dsDB.Tables("tAnz"))
            grdAnz.DataSource = vAnz
            lblAnz.Text = vAnz.Count.ToString
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in ZeigeZkBald()")
        End Try
    End Sub
    Private Sub ZeigeZkBald()
        Try
            Dim sWh As String = " WHERE (JK >= " & DbDatum(dD1) & ") AND (JK <= " & DbDatum(dD2) & ") ORDER BY JK;"
            Dim sAw As String = sSqZK & sWh
            daAnz = New OleDbDataAdapter(sAw, cnDB)
            Try
                tAnz = dsDB.Tables.Add("tAnz")
            Catch ex As Exception
                dsDB.Tables("tAnz").Clear()
            End Try
            daAnz.Fill(dsDB.Tables("tAnz"))
            vAnz = New DataView(dsDB.Tables("tAnz"))
            grdAnz.DataSource = vAnz
            lblAnz.Text = vAnz.Count.ToString
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in ZeigeZkBald()")
        End Try
    End Sub
    Private Sub ZeigeZkAktiv()
        Try
            ' Lists every card whose JK date is on or after dD1, with no upper bound.
            Dim sWh As String = " WHERE JK >= " & DbDatum(dD1) & " ORDER BY JK;"
            Dim sAw As String = sSqZK & sWh
            daAnz = New OleDbDataAdapter(sAw, cnDB)
            Try
                tAnz = dsDB.Tables.Add("tAnz")
            Catch ex As Exception
                dsDB.Tables("tAnz").Clear()
            End Try
            daAnz.Fill(dsDB.Tables("tAnz"))
            vAnz = New DataView(dsDB.Tables("tAnz"))
            grdAnz.DataSource = vAnz
            lblAnz.Text = vAnz.Count.ToString
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in ZeigeZkAktiv()")
        End Try
    End Sub
    '
    Private Sub ZeigeEbAlt()
        Try
            ' Strictly before dD1, so a reader whose EMED equals dD1 counts as still active and
            ' appears in EB3 instead.
            Dim sWh As String = " WHERE EMED < " & DbDatum(dD1) & " ORDER BY EMED;"
            Dim sAw As String = sSqEB & sWh
            daAnz = New OleDbDataAdapter(sAw, cnDB)
            Try
                tAnz = dsDB.Tables.Add("tAnz")
            Catch ex As Exception
                dsDB.Tables("tAnz").Clear()
            End Try
            daAnz.Fill(dsDB.Tables("tAnz"))
            vAnz = New DataView(dsDB.Tables("tAnz"))
            grdAnz.DataSource = vAnz
            lblAnz.Text = vAnz.Count.ToString
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in ZeigeZkBald()")
        End Try

    End Sub
    Private Sub ZeigeEbBald()
        Try
            ' Same inclusive range as the time card lists, applied to EMED.
            Dim sWh As String = " WHERE (EMED >= " & DbDatum(dD1) & ") AND (EMED <= " & DbDatum(dD2) & ") ORDER BY EMED;"
            Dim sAw As String = sSqEB & sWh
            daAnz = New OleDbDataAdapter(sAw, cnDB)
            Try
                tAnz = dsDB.Tables.Add("tAnz")
            Catch ex As Exception
                dsDB.Tables("tAnz").Clear()
            End Try
            daAnz.Fill(dsDB.Tables("tAnz"))
            vAnz = New DataView(dsDB.Tables("tAnz"))
            grdAnz.DataSource = vAnz
            lblAnz.Text = vAnz.Count.ToString
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in ZeigeZkBald()")
        End Try
    End Sub
    Private Sub ZeigeEbAktiv()
        Try
            ' Complements EB1: together the two lists cover every row with a non-null EMED.
            Dim sWh As String = " WHERE EMED >= " & DbDatum(dD1) & " ORDER BY EMED;"
            Dim sAw As String = sSqEB & sWh
            daAnz = New OleDbDataAdapter(sAw, cnDB)
            Try
                tAnz = dsDB.Tables.Add("tAnz")
            Catch ex As Exception
                dsDB.Tables("tAnz").Clear()
            End Try
            daAnz.Fill(dsDB.Tables("tAnz"))
            vAnz = New DataView(dsDB.Tables("tAnz"))
            grdAnz.DataSource = vAnz
            lblAnz.Text = vAnz.Count.ToString
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in ZeigeZkBald()")
        End Try
    End Sub

    '+++ Drucken
    Private Sub DrPDJkEb_PrintPage(sender As Object, e As PrintPageEventArgs) Handles DrPDJkEb.PrintPage

        ' Called for each page; nS equal to 1 marks the first page, which alone gets title and
        ' subtitle.
        drJKEB.NeueSeite(e.Graphics)
        If hDrInfo.nS = 1 Then
            drJKEB.Titel(e.Graphics)
            drJKEB.UnterTitel(e.Graphics, lblInfo1.Text)
        End If
        drJKEB.DrJkEbListe(e.Graphics, grdAnz)

        ' The page counter nS is only read and reset in this form; printing continues while it
        ' stays above zero.
        If (hDrInfo.nS > 0) Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

    End Sub

    'Drucken beendet 
    Private Sub DrPDJkEb_EndPrint(sender As Object, e As PrintEventArgs) Handles DrPDJkEb.EndPrint

        'Druck beendet
        With hDrInfo
            ' Restores the idle state checked in cmdDruck_Click, including the empty sKenn that
            ' allows the next print.
            .nS = 0
            .nSMax = -1
            .iX = 0
            .nLang = 0
            .sKenn = ""
            .vwX = Nothing
        End With

    End Sub
End Class
