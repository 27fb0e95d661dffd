' Builds several kinds of reader lists in one modal dialog and offers actions on them. The lists
' are overdue loans before a date, first- and second-stage reminder lists, readers with open
' balances, readers with a reminder counter, inactive readers and e-book card holders.
' MahnlisteErstellen sets the mode nMM, the cutoff dM and the media filter sSYMA, then opens the
' dialog. The Load handler runs the SQL query for that mode into asLNE, tBenKill or vEB and then
' calls the matching display routine, which writes text lines into lstMahn. The buttons change
' meaning with nMM: raise or reset reminder counters, delete inactive readers, remove e-book
' cards, switch e-book sorting and filtering, print through DrPDMa, or export the list text. vLE
' is shared state: each routine filters it to one LNR and reads row 0, so the filter must be set
' before BenutzerDatenAnzeigen or BuchdatenAnzeigenAR runs.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Text

Friend Class fMbnMahn
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Used by both print buttons and by the PrintPage handler; its title and orientation are set
    ''' just before each print job.
    ''' </summary>
    Private drMa As New DR
    ''' <summary>
    ''' Declared WithEvents so the PrintPage and EndPrint handlers at the end of the class are bound
    ''' to it. The same document prints both the list and the reminder slips, told apart by
    ''' hDrInfo.sKenn.
    ''' </summary>
    Private WithEvents DrPDMa As New PrintDocument
    ''' <summary>
    ''' Built on the tBen table when the form object is created. InaktiveLeserLoeschen clears and
    ''' refills that same table object, so this view stays attached to it.
    ''' </summary>
    Dim vLE As New DataView(dsDB.Tables("tBen"))        'Leserdaten
    ''' <summary>
    ''' Reader numbers as strings, taken from the first column of the mode query. The routines for
    ''' modes 0 to 2 shrink it to the readers they actually list, and cmdMZplus_Click walks it
    ''' afterwards.
    ''' </summary>
    Dim asLNE() As String 'Array der LNr (aus DB abgefragt)
    ''' <summary>
    ''' Mode set only by MahnlisteErstellen: 0 loans before a date, 1/2 reminder stage, 3 balances,
    ''' 4 reminder counters, 5 inactive readers, 6 e-book readers. Load relies on it being set
    ''' first.
    ''' </summary>
    Dim nMM As Integer  'Art d Mahnung
    Dim dH As Date 'heutiges Datum
    ''' <summary>
    ''' Cutoff date whose meaning depends on the mode: the chosen date in mode 0, year end in mode
    ''' 5, and a value recomputed for every book in modes 1 and 2. The other modes keep the six-week
    ''' default.
    ''' </summary>
    Dim dM As Date 'Datum der außerhalb liegt
    ''' <summary>
    ''' "***" means all media types. Any other value is a MART value, used both as the SQL parameter
    ''' and in the vBeM row filter.
    ''' </summary>
    Dim sSYMA As String 'ART für die Mahnung
    Dim vEB As DataView 'wird für die E-Bookleser verwendet
    ''' <summary>
    ''' True while vEB is sorted by EMED; cmdMZplus_Click flips it.
    ''' </summary>
    Dim bEBook As Boolean   'sortiert die Ebooklesr nach Datum
    ''' <summary>
    ''' True while vEB shows cards with EMED on or after today; cmdDruckZettel_Click flips it.
    ''' </summary>
    Dim bEBanz As Boolean   'aktuelle E-Books, false=abgelaufene

    ''' <summary>
    ''' Public entry point. sA picks the mode, and sB supplies the year, date, media type or caption
    ''' text. The form is shown modally and disposed in Finally, so this instance can't be shown
    ''' again after the call returns. Example: sA "Mahnung 2" with sB "alle Medien" gives nMM 2,
    ''' keeps sSYMA "***" and sets dM to today.
    ''' </summary>
    Public Sub MahnlisteErstellen(sA As String, sB As String)
        Dim sX As String

        Try
            lblAnz.Text = ""    'Liste wird wieder aufgebaut
            dH = Today
            ' Default cutoff is 42 days, six weeks, before today; the branches below replace it
            ' for modes 0, 1, 2 and 5.
            dM = dH.AddDays(-42)    'Entlehnfrist + Amnestie
            sSYMA = "***"
            If sA = "Inaktiv" Then
                sX = "Benutzer die seit dem Jahr " & sB & " nichts mehr entlehnt haben"
                ' CDate reads "31.12." plus the year in the current culture. With a day-month-year
                ' culture this is the last day of that year, and readers whose ZULETZT is on or
                ' before it count as inactive.
                dM = CDate("31.12." & sB)
                nMM = 5
            ElseIf sA = "E-Book" Then
                sX = "Verwaltung der E-Book Leser " & sB
                nMM = 6
            ElseIf sA = "vor dem" Then
                sX = "Mahnliste für alle Entlehnungen " & sA & " " & sB
                ' The caller's date string becomes the loan cutoff that MahnungVorDemDatumAR
                ' compares VERLDAT against.
                dM = CDate(sB)
                nMM = 0
            ElseIf sA = "Schuldner" Then
                sX = "Mahnliste für " & sA & " " & sB
                nMM = 3
            ElseIf sA.StartsWith("Benutzer") Then
                sX = sA
                nMM = 4
            Else
                ' Every other sA is taken as a reminder stage, and only its last character
                ' decides: "1" gives stage 1, anything else stage 2.
                If sA.EndsWith("1") Then
                    sX = "Mahnliste für alle Entlehnungen vor der " & sA & " (" & sB & ")"  '1. Mahnung
                    nMM = 1
                Else
                    sX = "Mahnliste für alle Entlehnungen vor der " & sA & " (" & sB & ")"  '2. Mahnung
                    nMM = 2
                End If
                ' Only a placeholder here; MahnungenAnzeigenAR overwrites dM for every book from
                ' the tSys week values.
                dM = dH
                ' Only the exact text "alle Medien" keeps the all-media setting; any other sB,
                ' trimmed, becomes the MART filter.
                If sB <> "alle Medien" And nMM <> 0 Then
                    sSYMA = Trim(sB)
                End If
            End If

            Me.Text = sX
            ' ShowDialog raises Load, which reads nMM, dM and sSYMA as set above.
            Me.ShowDialog()

        Finally
            Me.Dispose()

        End Try
    End Sub

    ''' <summary>
    ''' Runs in two stages. First it builds and runs the query for nMM; then a second Select Case
    ''' calls the display routine. Mode 5 is displayed inside the query stage, and an empty result
    ''' in modes 0 to 4 ends the handler before the second stage.
    ''' </summary>
    Private Sub fMbnMahn_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' sLNr   als String
        ' nMM    Art der Mahnungen
        '        1,2=1.,2.Mahnung
        Dim nI As Integer = 0
        Dim sSQLL As String
        Dim sDa As String
        Dim tLes As New DataTable

        Me.CenterToScreen()     'zentriert das Formular
        dH = Today
        lblAnz.Text = ""  'Anzahl der Bücher löschen
        sSQLL = ""
        lstMahn.Items.Clear()   'einimal am Start löschen
        ' flDruck is a global switch; when it is False the list print button stays disabled for
        ' the whole dialog.
        If flDruck = False Then   'Drucken sperren
            cmdDruck.Enabled = False    'gesperrt
        End If
        ' An empty sKenn means no print job is running. Both print buttons refuse to start while
        ' it is set, and DrPDMa_EndPrint clears it.
        hDrInfo.sKenn = ""        'Druck ist frei
        bEBook = True
        bEBanz = True

        ' Leserdaten laden:
        Call DB.LadeLeserDaten()

        'SQL-String erstellen
        Select Case nMM
            Case 0  'Alle Entlehnungen vor ...
                sDa = DbDatum(dM)
                ' Mode 0 takes every reader with at least one tBuch row. The date test is applied
                ' later against tEntl in MahnungVorDemDatumAR, not in SQL.
                sSQLL = "SELECT LNR FROM tBuch GROUP BY LNR " & " HAVING LNR>0 ORDER BY LNR;"
            Case 1, 2  'Mahnungen 1.Stufe und 2.Stufe
                If sSYMA = "***" Then
                    sSQLL = "SELECT DISTINCT LNR FROM tBuch WHERE LNR>0 ORDER BY LNR;"
                Else
                    ' Joins tSys so that only readers holding media of the chosen MART are
                    ' returned. OleDb binds "?" placeholders by position, so the name given when
                    ' the parameter is added is only a label.
                    sSQLL = "SELECT LNR FROM tSys INNER JOIN tBuch ON tSys.SYS = tBuch.SYS " _
                            & "WHERE MART=? GROUP BY LNR HAVING LNR > 0 ORDER BY LNR;"
                End If

            Case 3  'Alle Schuldner des Schulsaldos

                ' Reminder slips, counter reset and counter increment don't apply to the balance
                ' list, so those buttons are switched off.
                cmdDruckZettel.Enabled = False      'Mahnzettel immer 1. oder 2. Liste
                cmdMahnKill.Enabled = False         'löscht nur Mahnungen
                cmdMZplus.Enabled = False           'Mahnzähler konnte emsr erhöht werden
                ' The LEFT JOIN with "tBuch.LNR Is Null" keeps only readers with no row in tBuch.
                ' SALDO > 0.009 keeps balances of at least one cent and drops values that are zero
                ' apart from rounding remainders.
                sSQLL = "SELECT tLeser.LNR FROM tLeser LEFT JOIN tBuch ON tLeser.LNR = tBuch.LNR " _
                            & "WHERE (tBuch.LNR Is Null) AND (tLeser.SALDO>0.009) ORDER BY tLeser.LNR;"

            Case 4  'alle Leser mit Mahnung
                cmdMZplus.Enabled = False
                cmdDruckZettel.Enabled = False
                ' Highest reminder counter first, with reader number as the tie-breaker.
                sSQLL = "SELECT LNR FROM tLeser WHERE MAHN>0 ORDER BY MAHN DESC,LNR;"

            Case 5  'inaktive Benutzer
                ' In this mode cmdMZplus deletes all listed readers (see cmdMZplus_Click). The
                ' query returns the address columns because InaktiveLeserAnzeigen reads the table
                ' rows directly instead of going through vLE.
                cmdMahnKill.Visible = False
                cmdDruckZettel.Visible = False
                cmdMZplus.Text = "Alle löschen"
                cmdDruck.Text = "Drucken"
                sDa = DbDatum(dM)
                lbbAnz.Text = "inaktive Benutzer"
                sSQLL = "SELECT LNR,ZULETZT,FNAME,VNAME,STRASSE,ORT,TEL FROM tLeser WHERE ZULETZT<=" & sDa _
                            & " ORDER BY ZULETZT,FNAME,VNAME;"
            ' In this mode cmdDruckZettel switches between active and expired cards, cmdMZplus
            ' switches the sort, and cmdMahnKill removes the selected card. The INNER JOIN on tPlz
            ' supplies PLZ, so readers whose ORT has no tPlz row are not listed.
            Case 6  'E-Book Leser
                cmdDruck.Text = "Drucken"
                cmdMahnKill.Text = "Markierte E-Book Karte löschen"
                lbbAnz.Text = "aktive E-Bookleser"
                cmdDruckZettel.Text = "Abgelaufene E-Books"
                bEBanz = True   'alle aktiven
                cmdDruckZettel.Visible = True
                cmdMZplus.Text = "Sortieren nach Name"
                'sortieren nach EMED (Ablaufdatum)
                sSQLL = "SELECT LNR,FNAME,VNAME,STRASSE,tLeser.ORT,PLZ,TEL,ANDAT,EMED,EMNR FROM tPlz INNER JOIN tLeser ON tPlz.ORT = tLeser.ORT WHERE EMED IS NOT NULL " _
                        & "ORDER BY EMED;"
        End Select

        Try
            ' Modes 0 to 4 share this path: fill tEL, then copy column 0 of every row into asLNE.
            If nMM < 5 Then
                Using daEL As New OleDbDataAdapter(sSQLL, cnDB)
                    If (nMM = 1 Or nMM = 2) And sSYMA <> "***" Then
                        daEL.SelectCommand.Parameters.AddWithValue("@MART", sSYMA)
                    End If
                    ' DataTableCollection.Add throws when a table named tEL is already in dsDB,
                    ' for example after an earlier opening of this dialog; the exception is
                    ' ignored.
                    Try
                        tLes = dsDB.Tables.Add("tEL")
                    Catch ex As Exception
                        'It already exists.
                    End Try
                    tLes.Clear()
                    daEL.Fill(tLes)
                    nI = tLes.Rows.Count
                    ' With no rows, every action button is disabled and Load returns, so no
                    ' display routine runs and lstMahn stays empty.
                    If nI < 1 Then
                        AllesAus()  'alles abschalten
                        Exit Sub    'alles leer
                    End If
                    ' Sized to the row count exactly; 3 rows give indices 0 to 2.
                    ReDim asLNE(nI - 1)
                    For I As Integer = 0 To nI - 1
                        asLNE(I) = tLes.Rows(I).Item(0).ToString
                    Next
                End Using

            ElseIf nMM = 6 Then 'E-Book Leser
                Using daEB As New OleDbDataAdapter(sSQLL, cnDB)
                    Try
                        ' When tEB already exists, the catch switches to the existing table, which
                        ' is then cleared before the new fill.
                        tLes = dsDB.Tables.Add("tEB")
                    Catch ex As Exception
                        'It already exists.
                        tLes = dsDB.Tables("tEB")
                    End Try
                    tLes.Clear()
                    daEB.Fill(tLes)
                    ' vEB starts sorted by expiry date and filtered to cards whose EMED is today
                    ' or later. Both settings stay on the view and are changed only by the two
                    ' toggle buttons.
                    vEB = New DataView(dsDB.Tables("tEB"))
                    vEB.Sort = "EMED"
                    sDa = DbDatum(dHeute)
                    vEB.RowFilter = "EMED>=" & sDa 'aktuelle
                End Using
            Else
                ' Reached for mode 5. If tBenKill already exists in dsDB, Add throws and the fresh
                ' local DataTable declared above is filled instead.
                Using daKill As New OleDbDataAdapter(sSQLL, cnDB)
                    Dim tBenKill As New DataTable
                    Try
                        tBenKill = dsDB.Tables.Add("tBenKill")
                    Catch ex As Exception
                        'It already exists.
                    End Try
                    daKill.Fill(tBenKill)
                    If tBenKill.Rows.Count < 1 Then    'alle bearbeitet
                        MsgBox("Es gibt keine inaktiven Leser", vbInformation, "Inaktive Leser anzeigen")
                        ' Setting DialogResult on a form shown with ShowDialog closes the dialog.
                        Me.DialogResult = DialogResult.Cancel
                    Else
                        Call InaktiveLeserAnzeigen(tBenKill)
                    End If
                End Using

            End If
        Catch ex As Exception
            ' A failure in any query is reported here, and the display stage below still runs.
            MsgBox(ex.Message, vbCritical, "Fehler in fMbnMahn_Load()")
        End Try

        ' Mahnung > => Alle Entlehnungen vor (Datum)
        Select Case nMM
			Case 0      'Alle vor dem Datum
				Call MahnungVorDemDatumAR()
			Case 1, 2   '1., 2. Mahnung
				Call MahnungenAnzeigenAR()
            Case 3  'Anzeige für die Schuldner
                Call SchuldnerAnzeigen()
            Case 4  'Anzeige für die Mahnzähler
                Call MahnzählerAnzeigen()
            Case 6  'E-Book Leser
                Call EBookAnzeigen()
            Case 5  'inaktive Benutzer
                'wird in fMbnMahn_Load() angezeigt
        End Select

    End Sub

    Private Sub cmdRet_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRet.Click
		Me.Close()  'Return ohne -1
    End Sub

    ''' <summary>
    ''' The meaning depends on nMM: in mode 6 it toggles the e-book sort, in mode 5 it deletes
    ''' inactive readers, and otherwise it raises the reminder counter of each listed reader by one.
    ''' </summary>
    Private Sub cmdMZplus_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMZplus.Click

        If nMM = 6 Then  'E-BookBook
            ' Only the sort changes; vEB keeps its RowFilter, so the active/expired choice
            ' survives the toggle.
            If bEBook = True Then
                bEBook = False
                vEB.Sort = "FNAME,VNAME"
                cmdMZplus.Text = "Sortieren nach Ablaufdatum"
            Else
                bEBook = True
                vEB.Sort = "EMED"
                cmdMZplus.Text = "Sortieren nach Name"
            End If
            Call EBookAnzeigen()
            Return
        End If

        ' Disabled before any work is done, and nothing in this class re-enables it, so the
        ' counters rise only once per dialog.
        cmdMZplus.Enabled = False       'Mahnzähler ist nur 1x plus
        If nMM = 5 Then Call InaktiveLeserLoeschen() : Exit Sub

        ' Alle Mahnzähle um 1 hochzählen:
        Try
            Dim iZA As Integer = 0
            Dim iML As Integer
            Dim sLNR As String
            Dim sSqlL As String
            'hat vorher Sub MahnungAnzeigen() das Array geladen
            For I As Integer = 0 To asLNE.Count - 1
                sLNR = asLNE(I).ToString
                vLE.RowFilter = "LNR=" & sLNR
                If vLE.Count > 0 Then
                    ' Same rule as the display routines: readers whose LGR starts with "x" or "X"
                    ' are skipped.
                    If UCase(vLE(0)("LGR").ToString).StartsWith("X") Then 'LoeschGrund
                        Continue For    'gelöscht
                    End If

                    ' The new value comes from the tBen copy loaded before the dialog opened, not
                    ' from the database. MAHN 2 becomes 3, and a NULL MAHN becomes 1.
                    If IsDBNull(vLE(0)("MAHN")) = False Then
                        iML = CInt(vLE(0)("MAHN")) + 1
                    Else
                        iML = 1     'erster Mahnzähler 1
                    End If
                    sSqlL = "UPDATE tLeser SET MAHN=" _
                            & CStr(iML) & " WHERE LNR=" & sLNR & ";"
                    'SQLite updaten:
                    Try
                        Using cmdX As New OleDbCommand(sSqlL, cnDB)
                            cmdX.ExecuteNonQuery()  'Tabellen updaten
                        End Using
                    Catch ex As Exception
                        MsgBox(ex.Message, vbCritical, "Fehler in Mahnzähler+1")
                    End Try
                    ' iZA counts each reader for whom an update was attempted; the counter is
                    ' raised after the inner Try whether or not it failed.
                    iZA += 1
                End If
            Next I

            MsgBox("Es wurden " & iZA.ToString & " Mahnzähler erhöht", vbInformation, "Mahnzähler bearbeiten")

        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Fehler in cmdMZplus()")
        End Try

    End Sub

    ''' <summary>
    ''' In mode 6 this clears the e-book card of the selected reader. In every other mode it sets
    ''' MAHN to 0 for all rows of tLeser, not only for the readers in the list.
    ''' </summary>
    Private Sub cmdMahnKill_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdMahnKill.Click
        ' Alle Mahnzähler auf 0 Setzen
        ' markierte ebook Leser löschen

        Dim sSqlL As String
        If nMM = 6 Then
            If lstMahn.Items.Count > 0 And lstMahn.SelectedIndex > -1 Then
                ' The reader number is taken from the first four characters of the selected line.
                ' EBookAnzeigen pads LNR to four characters on a reader's first line and starts
                ' the second line with five spaces, so selecting a second line gives "" and
                ' triggers the message below.
                Dim sLNR As String = Trim(lstMahn.Text.Substring(0, 4)) 'LNr aus der Text-zeile
                If sLNR = "" Then
                    MsgBox("Sie müssen eine Zeile mit einer Benutzernummer wählen!" & vbNewLine _
                        & "Die E-Book Karte wird nicht gelöscht!", vbInformation, "E-Book Karte löschen")
                    Exit Sub
                Else
                    ' Only EMED and EMNR are set to NULL; the reader row itself stays.
                    sSqlL = "UPDATE tLeser SET EMED = NULL, EMNR = Null" _
                                & " WHERE LNR=?;"

                End If

                'SqlLite bearbeiten
                Try
                    Using cmdE As New OleDbCommand(sSqlL, cnDB)
                        cmdE.Parameters.AddWithValue("@LNR", CInt(sLNR))
                        cmdE.ExecuteNonQuery()
                    End Using
                    ' Refills tEB in place without ORDER BY. vEB stays bound to the same table and
                    ' re-applies its own Sort and RowFilter, so EBookAnzeigen shows the refreshed
                    ' rows in the current order and filter.
                    sSqlL = "SELECT LNR,FNAME,VNAME,STRASSE,tLeser.ORT,PLZ,TEL,ANDAT,EMED,EMNR FROM tPlz INNER JOIN tLeser ON tPlz.ORT = tLeser.ORT WHERE EMED IS NOT NULL;"
                    Using cmdEE As New OleDbDataAdapter(sSqlL, cnDB)
                        dsDB.Tables("tEB").Clear()
                        cmdEE.Fill(dsDB.Tables("tEB"))
                    End Using
                    ' Once no reader holds a card any more, the list is emptied and every action
                    ' is disabled.
                    If dsDB.Tables("tEB").Rows.Count < 1 Then
                        lstMahn.Items.Clear()
                        AllesAus()
                        Exit Sub
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message, vbCritical, "Fehler in cmdMahnKill(1)")
                End Try
                Call EBookAnzeigen()
            End If
        Else    'Mahnzähler löschen
            sSqlL = "UPDATE tLeser SET MAHN=0;"
            'SqlLite Daten aktualisieren:
            Try
                Using cmdX As New OleDbCommand(sSqlL, cnDB)
                    cmdX.ExecuteNonQuery()  'Tabellen updaten
                End Using
            Catch ex As Exception
                MsgBox(ex.Message, vbCritical, "Fehler in cmdMahnKill(2)")
            End Try
            lstMahn.Items.Clear()   'Liste löschen
        End If
    End Sub

    Private Sub cmdDruck_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdDruck.Click

        ' Printing an empty list does nothing.
        If lstMahn.Items.Count < 1 Then Exit Sub

        If hDrInfo.sKenn <> "" Then
            MsgBox("Es ist noch ein Druckvorgang aktiv." & vbNewLine _
                    & "Bitte warten Sie bis der Ausdruck beendet ist und starten Sie dann den Druck neuerlich.",
                   vbExclamation, "Drucker besetzt")
            Exit Sub
        End If

        fMbnDruck.Text = Me.Text & " drucken"

        'Allgemeine Druckvarianten laden:
        hDrInfo.nLang = -1      'Druck Blindzeilen fix 3
        ' The print options dialog below may change nSMax; a value below 1 after it closes means
        ' the user cancelled.
        hDrInfo.nSMax = 0
        ' Adding 0.499 before CInt rounds the page count up in most cases: an item/page ratio of
        ' 2.4 becomes 2.899 and rounds to 3, while an exact 2.0 becomes 2.499 and stays 2.
        hDrInfo.nSMax = CInt((lstMahn.Items.Count / ZEILENJESEITE) + 0.499)   'es kann unter Umständen eine Seite zuviel kommen!

        fMbnDruck.ShowDialog()
        If hDrInfo.nSMax < 1 Then
            MsgBox("Der Druck wurde Abgebrochen!", vbInformation, "Drucken")
            Exit Sub
        End If

        ' Set before Print() so that DrPDMa_PrintPage picks the list layout and other print starts
        ' are refused until EndPrint clears it.
        hDrInfo.sKenn = "Mahnungen"
        drMa.sDrTitel = Me.Text
        drMa.bQuer = False    'Hochformat

        drMa.DruckerEinstellen(DrPDMa)
        DrPDMa.Print()
    End Sub

    ''' <summary>
    ''' In mode 6 this toggles the e-book view between expired and active cards. In the other modes
    ''' it prints reminder slips for the listed readers.
    ''' </summary>
    Private Sub cmdDruckZettel_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdDruckZettel.Click
        ' Konto als Kopie des Ausweises drucken
        ' Mahnzettel drucken

        ' E-Book Leser
        Dim sDa As String

        If nMM = 6 Then
            sDa = DbDatum(dHeute)
            If bEBanz = True Then
                bEBanz = False
                ' Only the RowFilter changes; the sort chosen with cmdMZplus is kept.
                vEB.RowFilter = "EMED<" & sDa   'abgelaufen
                lbbAnz.Text = "abgelaufene E-Books"
                cmdDruckZettel.Text = "Aktive E-Bookleser"
            Else
                bEBanz = True
                vEB.RowFilter = "EMED>=" & sDa   'aktuelle
                lbbAnz.Text = "Aktive E-Bookleser"
                cmdDruckZettel.Text = "Abgelaufene E-Books"
            End If
            Call EBookAnzeigen()
            Exit Sub
        End If
        'E-Book.... Ende

        If lstMahn.Items.Count < 1 Then Exit Sub

        If hDrInfo.sKenn <> "" Then
            MsgBox("Es ist noch ein Druckvorgang aktiv." & vbNewLine _
                    & "Bitte warten Sie bis der Ausdruck beendet ist und starten Sie dann den Druck neuerlich.",
                   vbExclamation, "Drucker besetzt")
            Exit Sub
        End If

        fMbnDruck.Text = "Mahnzettel für: " & Me.Text & " drucken"

        'Allgemeine Druckvarianten laden:
        hDrInfo.nLang = 3   'Formatdefinion, nur file Mahnzettel, Anzahl der Buchitems/Seite
        ' The page estimate takes the reader count shown in lblAnz, converted implicitly under
        ' Option Strict Off, and halves it. Five readers give 2.5 + 0.499 = 2.999, which rounds to
        ' 3.
        hDrInfo.nSMax = CInt((lblAnz.Text / 2) + 0.499)   'es kann unter Umständen eine Seite zuviel kommen!

        fMbnDruck.ShowDialog()
        If hDrInfo.nSMax < 1 Then
            MsgBox("Der Druck wurde Abgebrochen!", vbInformation, "Drucken")
            Exit Sub
        End If

        ' Makes DrPDMa_PrintPage take the slip branch instead of the list branch.
        hDrInfo.sKenn = "Mahnzettel"
        drMa.sDrTitel = Me.Text
        drMa.bQuer = False    'Hochformat

        drMa.DruckerEinstellen(DrPDMa)
        DrPDMa.Print()

    End Sub

    Private Sub cmdDateiExport_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdDateiExport.Click
        'Mahnliste als Datei exportieren
        If lstMahn.Items.Count < 1 Then
            MsgBox("Die Liste ist leer. Es wird nichts exportiert! ", vbExclamation, "Liste speichern")
            Exit Sub
        End If

        'Filename vorladen:
        Dim sDfile As String
        ' Suggested file name per mode; mode 6 and any unknown mode get "Nichts".
        Select Case nMM
            Case 0      'Alle vor dem Datum
                sDfile = "EntlehnungenVor"
            Case 1, 2   '1., 2. Mahnung
                sDfile = "Mahnungen"
            Case 3  'Anzeige für die Schuldner
                sDfile = "Schuldner"
            Case 4  'Anzeige für die Mahnzähler
                sDfile = "Mahnzähler" 'wann letzte Entlehnung
            Case 5   'inaktive Benutzer
                sDfile = "InaktiveBenutzer"
            Case Else
                sDfile = "Nichts"
        End Select

        Dim sFile As String = ""
        Dim myStream As IO.StreamWriter

        'Filename erfragen:
        Dim saveFileDialog1 As New SaveFileDialog()
        Try
            ' Asks again until a file name is chosen, unless the user confirms with Yes that
            ' saving should be cancelled.
            Do While sFile = ""
                With saveFileDialog1
                    .Title = Me.Text & " speichern"
                    .InitialDirectory = My.Application.Info.DirectoryPath
                    .Filter = "Textdatei (*.txt)|*.txt"
                    .CheckPathExists = True
                    .FileName = sDfile
                    If .ShowDialog() = DialogResult.OK Then
                        sFile = .FileName
                    End If
                End With
                If sFile = "" Then
                    If MsgBox("Wollen Sie die Speicherung abbrechen?", vbQuestion + vbYesNo, "Liste speichern abbrechen") = vbYes Then Exit Sub
                End If
            Loop
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Ungültiger Dateiname")
            Exit Sub
        End Try

        Try
            ' StreamWriter with only a path overwrites an existing file and writes UTF-8. The file
            ' gets the caption, the creation date and a separator, then each list line, then a
            ' closing separator.
            myStream = New IO.StreamWriter(sFile)
            'Falls gleiches File existiert, alle löschen und neu erstellen
            myStream.WriteLine(Me.Text)
            myStream.WriteLine("Erstellt am " & dHeute.ToString("dd.MM.yyyy"))
            myStream.WriteLine("------------------------------------------")
            'Ausleiher schreiben:
            For I As Integer = 0 To lstMahn.Items.Count - 1
                myStream.WriteLine(lstMahn.Items.Item(I))
            Next I
            myStream.WriteLine("------------------------------------------")
            myStream.Close()
            myStream.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Fehler beim Erstellen der Datei")
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Disables the four action buttons; closing and export stay available.
    ''' </summary>
    Private Sub AllesAus()
        ' alle Aktionen sperren
        cmdMZplus.Enabled = False
        cmdMahnKill.Enabled = False
        cmdDruck.Enabled = False
        cmdDruckZettel.Enabled = False
    End Sub

    ''' <summary>
    ''' Mode 0. For each reader in asLNE it filters tEntl to that reader, lists every loan with
    ''' VERLDAT on or before dM, and prints the reader header only before the first such loan. It
    ''' then appends a balance line made of the loan costs plus SALDO and shrinks asLNE to the
    ''' readers it listed.
    ''' </summary>
    Private Sub MahnungVorDemDatumAR()
        ' Anzeige aller Entlehnungen vor dem gewählten Datum
        ' sLNr   als String

        Dim iI As Integer
        Dim iJ As Integer   'Index der Entlehnungen
        Dim iEL As Integer  '# der entlehnten Bücher d Leser
        Dim dG As Double    'Gesamtkosten für DIESE d Benutzers
        Dim vBeM As New DataView(dsDB.Tables("tEntl"))  'dient nur lokal zur Auswertung (von vLEx übergeben)
        Dim sSM As String
        Dim sLNR As String
        Dim nanz As Integer
        Dim nI As Integer   'Anzahl der angezeigten Benutzer
        Dim S As String

        'Anzahl der Entlehner erfassen
        iI = asLNE.Count
        If iI < 1 Then AllesAus() : Exit Sub

        '2. Leser d die Bücher d bis dato entlehnt hat
        nI = 0
        For i As Integer = 0 To iI - 1
            sLNR = CStr(asLNE(i))
            ' Positions vLE on the reader; BenutzerDatenAnzeigen and BuchdatenAnzeigenAR read
            ' vLE(0).
            vLE.RowFilter = "LNR=" & sLNR
            If vLE.Count < 1 Then Continue For

            If UCase(vLE(0)("LGR").ToString).StartsWith("X") Then 'LoeschGrund
                Continue For    'gelöscht
            End If

            'Entlehnungen d Lesers maximal 4 also 0 bis 5 Bücher möglich
            vBeM.RowFilter = "LNR=" & sLNR  'Filtern des View vBem nach dem aktuellen Leser
            iEL = vBeM.Count '≥ 1  '# der entlehnten Bücher d Leser
            If iEL < 1 Then Continue For

            dG = 0
            nanz = 0
            ' S keeps the per-reader filter. Each pass narrows vBeM to one BUCHNR so that row 0 is
            ' that book, then restores S so that vBeM(iJ) indexes the reader's loans again on the
            ' next pass.
            S = vBeM.RowFilter
            Try
                For iJ = 0 To iEL - 1
                    sSM = vBeM(iJ)("BUCHNR").ToString    'Buch-NummerRowfilter
                    vBeM.RowFilter = "BUCHNR=" & sSM
                    'ist das Datum überschritten?
                    If CDate(vBeM(0)("VERLDAT")) <= dM Then
                        nanz += 1
                        If nanz = 1 Then
                            Call BenutzerDatenAnzeigen()
                            nI += 1
                            ' Shrinks asLNE in place; nI never exceeds i + 1, so only entries
                            ' already visited are overwritten. With readers A, B and C, where only
                            ' A and C are overdue, the array becomes A, C, C and is trimmed to A,
                            ' C below.
                            asLNE(nI - 1) = sLNR
                        End If
                        dG += BuchdatenAnzeigenAR(vBeM, vLE)
                    End If
                    vBeM.RowFilter = S
                Next iJ
            Catch ex As Exception
                MsgBox(ex.Message, vbCritical, "Fehler in MahnungVorDemDatumAR()")
            End Try

            'Kosten des Benutzers gesamt
            If IsDBNull(vLE(0)("SALDO")) = False Then
                dG += CDbl(vLE(0)("SALDO"))
            End If

            'Kosten des Benutzers gesamt
            If nanz > 0 Then
                lstMahn.Items.Add("     Saldo: " & Format(dG, "#0.00"))
                lstMahn.Items.Add(" ")
            End If

        Next i
        ' Keeps the first nI entries, the readers actually listed, for cmdMZplus_Click; lblAnz
        ' shows that number.
        ReDim Preserve asLNE(nI - 1)
        lblAnz.Text = nI.ToString
        vBeM.Dispose()
    End Sub

    ''' <summary>
    ''' Modes 1 and 2. This works like MahnungVorDemDatumAR, but the cutoff is computed per book
    ''' from the weeks in tSys (MAHN1 or MAHN2 for the book's SYS), and the loans can be limited to
    ''' one MART.
    ''' </summary>
    Private Sub MahnungenAnzeigenAR()
        ' Anzeige aller Mahnungen der 1ten und 2. Stufe:

        ' sLNr   als String
        Dim vBeM As New DataView(dsDB.Tables("tEntl"))  'dient nur lokal zur Auswertung (von vLEx übergeben)
        Dim sSYS As New DataView(dsDB.Tables("tSys"))
        Dim iI As Integer
        Dim iJ As Integer
        Dim iEL As Integer  '# der entlehnten Bücher d Leser
        Dim dG As Double    'Gesamtkosten für DIESE d Benutzers
        Dim sSM As String
        Dim sLNR As String
        Dim nanz As Integer
        Dim nI As Integer   'Anzahl der angezeigten Benutzer
        Dim sF As String
        Dim nR As Integer

        'Anzahl der Leser die die Mahnung betrifft:
        iI = asLNE.Count
        ' Anzahl der Bücher erfassen
        If iI < 1 Then AllesAus() : Exit Sub

        '2. Leser d die Bücher d bis dato entlehnt hat
        nI = 0
        For i As Integer = 0 To iI - 1
            sLNR = CStr(asLNE(i))
            vLE.RowFilter = "LNR=" & sLNR
            If vLE.Count < 1 Then Continue For

            If UCase(vLE(0)("LGR").ToString).StartsWith("X") Then 'LoeschGrund
                Continue For    'gelöscht
            End If

            Try
                If sSYMA = "***" Then
                    sF = "LNR=" & sLNR
                Else
                    ' With a media type set, only the reader's loans of that MART are checked.
                    sF = "(LNR=" & sLNR & ") AND (MART='" & sSYMA & "')" 'Mahnung für eine bestimmte Medienart
                End If
                vBeM.RowFilter = sF
            Catch ex As Exception
                MsgBox(ex.Message, vbCritical, "Fehler in MahnungenAnzeigenAR()")
                Exit Sub
            End Try

            iEL = vBeM.Count '≥ 1
            If iEL < 1 Then Continue For    'bereits zurück gegeben

            dG = 0
            nanz = 0
            'eigentlich nie mehr als ein Buch!
            For iJ = 0 To iEL - 1
                sSM = vBeM(iJ)("BUCHNR").ToString    'Buch-NummerRowfilter

                vBeM.RowFilter = "BUCHNR=" & sSM
                ' Looks up the book's SYS entry to find how many weeks may pass before this
                ' reminder stage applies.
                sSYS.RowFilter = "SYS='" & vBeM(0)("SYS").ToString & "'" 'Entlehnfrist der Systematik (7 Wochen *x)

                If sSYS.Count > 0 Then
                    If nMM = 1 Then
                        ' The weeks are turned into days: MAHN1 = 4 gives nR = 28, so a loan
                        ' counts when VERLDAT is 28 or more days before today.
                        nR = CInt(sSYS(0)("MAHN1")) * 7
                    Else
                        nR = CInt(sSYS(0)("MAHN2")) * 7
                    End If
                    ' Overwrites the dM field; after the routine it holds the cutoff of the last
                    ' book checked. A SYS with no tSys row falls back to 42 days.
                    dM = dHeute.AddDays(-nR) 'Grenzdatum für Anzeige
                Else
                    dM = dHeute.AddDays(-(7 * 6))
                End If

                'ist das Datum überschritten?
                If CDate(vBeM(0)("VERLDAT")) <= dM Then
                    nanz += 1
                    If nanz = 1 Then        'Leser anzeigen (lRRow)
                        Call BenutzerDatenAnzeigen()
                        nI += 1
                        asLNE(nI - 1) = sLNR
                    End If
                    dG += BuchdatenAnzeigenAR(vBeM, vLE)
                End If

                ' Restores the reader-level filter so that the next iJ indexes the reader's loans
                ' again.
                vBeM.RowFilter = sF
            Next iJ

            'Kosten des Benutzers gesamt
            If IsDBNull(vLE(0)("SALDO")) = False Then
                dG += CDbl(vLE(0)("SALDO"))
            End If

            'Kosten des Benutzers gesamt
            If nanz > 0 Then
                lstMahn.Items.Add("     Saldo: " & Format(dG, "#0.00"))
                lstMahn.Items.Add(" ")
            End If

        Next i
        ReDim Preserve asLNE(nI - 1)
        lblAnz.Text = nI.ToString
        vBeM.Dispose()
        sSYS.Dispose()
    End Sub

    ''' <summary>
    ''' Mode 3. lblAnz shows the number of queried debtors; BenutzerDatenAnzeigen adds the balance
    ''' line itself because nMM is 3.
    ''' </summary>
    Private Sub SchuldnerAnzeigen()
        ' Anzeige der Schuldner:
        Dim sZ As New System.Text.StringBuilder
        Dim iMA As Integer = asLNE.Count   'Anzahl der Schuldner
        Dim I As Integer
        Dim sLNR As String

        lblAnz.Text = iMA.ToString
        For I = 0 To iMA - 1
            sLNR = CStr(asLNE(I))
            vLE.RowFilter = "LNR=" & sLNR
            If vLE.Count > 0 Then
                Call BenutzerDatenAnzeigen()
            End If
        Next I
    End Sub

    ''' <summary>
    ''' Mode 4. Writes one line per reader: the number padded to four characters, LName and the
    ''' current counter as "MZ".
    ''' </summary>
    Private Sub MahnzählerAnzeigen()
        ' Anzeige der Mahnzähler:
        Dim iMA As Integer = asLNE.Count   'Anzahl der Mahnzähler
        Dim sLNR As String
        Dim S As String

        lblAnz.Text = iMA.ToString
        For I As Integer = 0 To iMA - 1
            sLNR = CStr(asLNE(I))
            vLE.RowFilter = "LNR=" & sLNR
            If vLE.Count > 0 Then
                S = CStr(vLE(0)("LNR")).PadLeft(4) & " " _
                    & vLE(0)("LName").ToString & "   (MZ = " & vLE(0).Item("MAHN").ToString & ")"
                lstMahn.Items.Add(S)
            End If
        Next I
    End Sub

    ''' <summary>
    ''' Mode 5. Reads the query table directly rather than vLE; a reader's phone number is shown
    ''' only when non-empty after trimming, and ZULETZT is shown as a short date.
    ''' </summary>
    Private Sub InaktiveLeserAnzeigen(tBenIA As DataTable)
        ' Anzeige der inaktiven Leser
        Dim sZ As New System.Text.StringBuilder

        lstMahn.Items.Clear()
        Dim lmIA As Integer = tBenIA.Rows.Count 'Anzahl der inaktiven Leser
        lblAnz.Text = lmIA.ToString
        Dim S As String
        For I As Integer = 0 To lmIA - 1
            sZ.Clear()

            sZ.Append(CStr(tBenIA.Rows(I)("LNR")).PadLeft(4) & " ")
            sZ.Append(tBenIA.Rows(I)("FNAME").ToString & " ")
            sZ.Append(tBenIA.Rows(I)("VNAME").ToString & ", ")
            sZ.Append(tBenIA.Rows(I)("STRASSE").ToString & ": ")
            sZ.Append(tBenIA.Rows(I)("ORT").ToString)

            If IsDBNull(tBenIA.Rows(I)("TEL")) = False Then
                S = tBenIA.Rows(I)("TEL").ToString
                S = Trim(S)
                If S <> "" Then sZ.Append(" [" & S & "]")
            End If

            If IsDBNull(tBenIA.Rows(I)("ZULETZT")) = False Then
                S = CDate(tBenIA.Rows(I)("ZULETZT")).ToShortDateString
                If S <> "" Then sZ.Append(" (seit: " & S & ")")
            End If
            lstMahn.Items.Add(sZ.ToString)
        Next I
    End Sub

    ''' <summary>
    ''' Deletes every tLeser row with ZULETZT on or before dM, the same test the listing query used,
    ''' so the rows listed at load time are the ones removed. Afterwards the global reader state is
    ''' reloaded, and tLes and tBen are refilled in place so that views on them such as vLE stay
    ''' attached.
    ''' </summary>
    Private Sub InaktiveLeserLoeschen()
        'Schleife alle inaktiven Leser löschen
        Dim tBenLoe As New DataTable
        Dim sDa As String
        Dim sSQLL As String

        sDa = DbDatum(dM)

        sSQLL = "DELETE FROM tLeser WHERE ZULETZT <= " & sDa & ";"


        'Benutzer in SqlLite löschen, Tabelle tLeser löschen, neu laden, Array vRben löschen und neu befüllen:
        Try
            Using cmdX As New OleDbCommand(sSQLL, cnDB)
                cmdX.ExecuteNonQuery()  'Leser löschen
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, vbCritical, "Fehler in InaktiveLeserLoeschen()")
        End Try

        'tLes und vrBen löschen und neu einlesen
        sLNr = "0"
        Call DB.LeserdatenInVLes()
        dsDB.Tables("tLes").Clear()
        daLes.Fill(dsDB.Tables("tLes"))
        dsDB.Tables("tBen").Clear()
        daBen.Fill(dsDB.Tables("tBen"))
        lstMahn.Items.Clear()   'liste löschen
        ' The list is gone and every action is disabled, so nothing can run twice against the
        ' deleted readers.
        Call AllesAus()     'alle Aktionen sperren

    End Sub

    ''' <summary>
    ''' Writes the current reader from vLE(0), so the caller must have filtered vLE to that reader.
    ''' The lines are the number, name, address and phone; an optional remark cut to 65 characters;
    ''' and in mode 3 the balance with the ZULETZT date.
    ''' </summary>
    Private Sub BenutzerDatenAnzeigen()
        ' Anzeige joinDbaaLe:
        Dim sDblck As New System.Text.StringBuilder
        Dim S As String

        sDblck.Clear()

        sDblck.Append(CStr(vLE(0)("LNR")).PadLeft(4) & " ")
        sDblck.Append(vLE(0)("LName").ToString & ", ")
        sDblck.Append(vLE(0)("LAdr").ToString)
        If IsDBNull(vLE(0)("TEL")) = False Then
            S = vLE(0)("TEL").ToString
            S = Trim(S)
            If S <> "" Then sDblck.Append(" [" & S & "]")
        End If

        ' weiter Punkt:
        lstMahn.Items.Add(sDblck.ToString)

        If IsDBNull(vLE(0)("LBEM")) = False Then
            S = vLE(0)("LBEM").ToString
            S = Trim(S)
            ' The remark is cut to its first 65 characters after trimming.
            If S.Length > 65 Then S = S.Substring(0, 65)
            If S <> "" Then     'Bemerkungen anzeigen
                lstMahn.Items.Add("     -> " & S)
            End If
        End If

        If nMM = 3 Then     'Schulden
            sDblck.Clear()
            sDblck.Append("     € " & Format(vLE(0).Item("SALDO"), "#0.00"))
            If IsDBNull(vLE(0).Item("ZULETZT")) = False Then
                sDblck.Append("  seit " & CDate(vLE(0).Item("ZULETZT")).ToShortDateString)
            End If
            lstMahn.Items.Add(sDblck.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Adds one line for the book in row 0 of vEM1, so the caller must have narrowed the view to
    ''' one BUCHNR. The line shows SYS cut to five characters, BUCHNR, the title cut to 35, the
    ''' lending date with the weeks since then, and the cost. It returns the value of BuchKostenAR
    ''' for vEM1, vLEx and flAktion, which the caller adds to the reader's total.
    ''' </summary>
    Private Function BuchdatenAnzeigenAR(vEM1 As DataView, vLEx As DataView) As Double
        ' Anzeige aller Entlehnungen
        'Vereinfacht nach funktionierender Logik:
        Dim sDblck As New System.Text.StringBuilder
        Dim sS As String    'String allg
        Dim sSys As String
        Dim dG As Date
        Dim dkW As Double   'Kosten/Woche
        Dim dG2 As Double   'GesAmtKosten des Titels
        'Alle Kostendaten löschen:
        sDblck.Clear()
        BuchdatenAnzeigenAR = 0.0
        'Buchnummer:
        sSys = CStr(vEM1(0)("SYS"))
        If sSys.Length > 5 Then sSys = sSys.Substring(0, 5)
        sDblck.Append("     " & sSys & " " & CStr(vEM1(0)("BUCHNR")))

        sS = CStr(vEM1(0)("TITEL"))
        If sS.Length > 35 Then
            sS = sS.Substring(0, 35)
        End If
        sDblck.Append(" " & sS)

        If IsDBNull(vEM1(0)("VERLDAT")) = False Then
            dG = CDate(vEM1(0)("VERLDAT"))
            ' Whole days since VERLDAT divided by 7 as a Double: 17 days give 2.43 weeks.
            dkW = CInt(DateDiff(DateInterval.Day, dG, dHeute)) / 7
            sDblck.Append(" {" & dG.ToShortDateString & "/" & Format(dkW, "0.00") & "}")
        End If

        dG2 = BuchKostenAR(vEM1, vLEx, flAktion)
        BuchdatenAnzeigenAR = dG2
        sDblck.Append(" <" & Format(dG2, "0.00") & ">") 'Kosten/Euro
        lstMahn.Items.Add(sDblck.ToString)

    End Function

    ''' <summary>
    ''' A variant that formats the line from the fields of rvEM but takes the cost from BuchKostenAR
    ''' over vBuch and vLE; the weeks are shown with one decimal.
    ''' </summary>
    Private Function BuchdatenAnzeigen(rvEM As DataRowView) As Double
        ' Anzeige aller Entlehnungen
        'Vereinfacht nach funktionierender Logik:

        Dim sDblck As New System.Text.StringBuilder
        Dim dg As Date
        Dim dkW As Double   'Kosten/Woche
        Dim dG2 As Double   'GesAmtKosten des Titels

        'Alle Kostendaten löschen:
        sDblck.Clear()
        BuchdatenAnzeigen = 0.0
        'Buchnummer:
        sDblck.Append("     " & CStr(rvEM("BUCHNR")))
        sDblck.Append(" " & rvEM("TITEL").ToString)

        If IsDBNull(rvEM("VERLDAT")) = False Then
            dg = CDate(rvEM("VERLDAT"))
            dkW = CInt(DateDiff(DateInterval.Day, dg, dHeute)) / 7
            sDblck.Append(" {" & dg.ToShortDateString & "/" & Format(dkW, "0.0") & "}")
        End If

        dG2 = BuchKostenAR(vBuch, vLE, flAktion)
        BuchdatenAnzeigen = dG2
        sDblck.Append(" <" & Format(dG2, "0.00") & ">") 'Kosten/Euro

        lstMahn.Items.Add(sDblck.ToString)

    End Function

    Private Sub EBookAnzeigen()
        Dim I As Integer
        ' Anzeige Mahnungen:
        Dim sDblck As New System.Text.StringBuilder
        Dim nM As Integer   'Leseranzahl

        nM = vEB.Count
        lblAnz.Text = nM.ToString
        If nM < 1 Then
            lstMahn.Items.Clear()  'Liste leeren
            Exit Sub
        End If
        lstMahn.Items.Clear()
        For I = 0 To nM - 1
            sDblck.Clear()

            sDblck.Append(vEB(I)("LNR").ToString.PadLeft(4) & " ")
            sDblck.Append(vEB(I)("FNAME").ToString & " ")
            sDblck.Append(vEB(I)("VNAME").ToString & "; ")
            sDblck.Append(vEB(I)("STRASSE").ToString & ", ")
            sDblck.Append(vEB(I)("PLZ").ToString & " ")
            sDblck.Append(vEB(I)("ORT").ToString & " [")
            sDblck.Append(vEB(I)("TEL").ToString & "]")
            lstMahn.Items.Add(sDblck.ToString)  'Zeile 1

            sDblck.Clear()

            Try
                Dim d As Date
                d = CDate(vEB(I)("EMED"))
                sDblck.Append("     " & d.ToString("d.M.yyyy"))
            Catch ex As Exception
                sDblck.Append("     ")
            End Try
            sDblck.Append("   BenNr.:" & vEB(I)("EMNR").ToString)

            Try
                Dim d As Date

                d = CDate(vEB(I)("ANDAT"))
                sDblck.Append("   Anmeldung:" & d.ToString("d.M.yyyy"))
            Catch ex As Exception
                sDblck.Append("   Anmeldung: unbekannt")
            End Try

            lstMahn.Items.Add(sDblck.ToString)  ' evt. Zeile 2
        Next

        lblAnz.Text = vEB.Count.ToString

    End Sub

    ''' <summary>
    ''' Chooses the page layout from hDrInfo.sKenn: slip pages without a header, or list pages with
    ''' the title on page 1 only. Printing continues while hDrInfo.nS is above zero after the page
    ''' is drawn.
    ''' </summary>
    Private Sub DrPDMa_PrintPage(sender As Object, e As PrintPageEventArgs) Handles DrPDMa.PrintPage
        ' Druck der Statistik
        If hDrInfo.sKenn = "Mahnzettel" Then
            drMa.NeueSeiteOhneText(e.Graphics)
            drMa.DrMahnzettel(e.Graphics)
        Else
            drMa.NeueSeite(e.Graphics)
            If hDrInfo.nS = 1 Then drMa.Titel(e.Graphics)
            drMa.DrMahnliste(e.Graphics)
        End If

        If hDrInfo.nS > 0 Then  'Seiten abarbeiten
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

    ''' <summary>
    ''' Resets the shared print state once the job ends; clearing sKenn lets both print buttons
    ''' start a new job.
    ''' </summary>
    Private Sub DrPDMa_EndPrint(sender As Object, e As PrintEventArgs) Handles DrPDMa.EndPrint
        With hDrInfo
            .nS = 0     'reset
            .nSMax = -1
            .iX = 0
            .nLang = 0
            .sKenn = ""
            .vwX = Nothing
        End With
    End Sub

End Class
