' Saves the library settings, backs up and compacts the database file, runs the print document's
' page loop, and handles keyboard navigation and colouring for the form's input boxes. Saving
' writes two rows of tCfg through the shared connection cnDB: row 1 from the library text boxes,
' row 2 from three check boxes and the e-book field. Backup and compaction both get their target
' name from SicherungsDateinamenErzeugen, which reads sSavPfad and sDbFil, so sSavPfad must hold
' the backup folder before either runs. Printing is steered by hDrInfo: PrintPage dispatches on
' its sKenn, and EndPrint resets it for the next job. Each field's KeyDown marks the box with
' cROSA and moves focus along a fixed chain on Enter, while the ...Normalfarbe methods set the
' boxes back to cVRL.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Text

Partial Public Class fMikroBibN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when both the name box and the place box hold at least one non-space
    ''' character. Otherwise it collects one line per missing field, adds a closing line, shows
    ''' everything in a single warning box and returns False.
    ''' </summary>
    Private Function BibliotheksDatenOK() As Boolean
        '---------------------------------------------
        Dim sMsg As New StringBuilder("", 200)
        Dim flOK As Boolean
        '-
        flOK = True
        If Len(Trim(txtBibBez.Text)) < 1 Then
            sMsg.Append("Es ist keine Bibliotheksbezeichnung definiert!")
            flOK = False
        End If
        If Len(Trim(txtBibOrt.Text)) < 1 Then
            ' The newline is added only when the name message is already in the buffer, so a
            ' missing place alone produces no leading blank line.
            If Not flOK Then sMsg.Append(vbNewLine)
            sMsg.Append("Es ist kein Bibliotheksort definiert!")
            flOK = False
        End If
        If Not flOK Then
            sMsg.Append(vbNewLine)
            sMsg.Append("Die Bibliotheksdaten werden nicht gespeichert")
            '-
            MsgBox(sMsg.ToString, MsgBoxStyle.Exclamation, "Bibliotheksdsdaten unvollständig")
            '-
        End If
        '-
        BibliotheksDatenOK = flOK
        '-
    End Function
    ''' <summary>
    ''' Writes the form's library data into two tCfg rows, each in its own Try, so a failure in the
    ''' first update still lets the second one run. Row CFGIX=1 takes the text boxes as OleDb
    ''' parameters. Row CFGIX=2 gets the check boxes as fixed words and the e-book number in BKZ.
    ''' </summary>
    Private Sub BibliotheksdatenSpeichern()
        '-------------------------------------------------------
        Dim sDruck As String
        Dim sDrVrl As String
        Dim sInet As String
        Dim nKz As Integer
        Dim nTma As Short
        Dim sAnzeige As New StringBuilder(1000)
        '-
        sAnzeige.Append("UPDATE tCfg SET BIBBEZ=?")
        sAnzeige.Append(",BIBORT=?")
        sAnzeige.Append(",BIBADR=?")
        sAnzeige.Append(",BIBTEL=?")
        sAnzeige.Append(",BIBTEL2=?")
        sAnzeige.Append(",BIBMAIL=?")
        sAnzeige.Append(",BIBWEB=?")
        '-
        Integer.TryParse(txtBkz.Text, nKz)
        If nKz > 111 Then
            sAnzeige.Append(",BKZ=")
            sAnzeige.Append(nKz.ToString)
        Else
            sAnzeige.Append(",BKZ=0")
        End If
        '-
        Short.TryParse(txtTma.Text, nTma)
        If nTma > 0 Then
            sAnzeige.Append(",TMA=")
            sAnzeige.Append(nTma.ToString)
        Else
            sAnzeige.Append(",TMA=0")
        End If
        sAnzeige.Append(",TRAEGER=?")
        sAnzeige.Append(",BIBBEM=?")
        ' Only the first configuration row is touched by this statement.
        sAnzeige.Append(" WHERE CFGIX=1;")
        '-
        '------------
        Try
            '------------
            Using dbCmd As New OleDbCommand(sAnzeige.ToString, cnDB)
                '------------
                dbCmd.Parameters.AddWithValue("@BIBBEZ", txtBibBez.Text)
                dbCmd.Parameters.AddWithValue("@BIBORT", txtBibOrt.Text)
                dbCmd.Parameters.AddWithValue("@BIBADR", txtBibAdr.Text)
                dbCmd.Parameters.AddWithValue("@BIBTEL", txtBibTel1.Text)
                dbCmd.Parameters.AddWithValue("@BIBTEL2", txtBibTel2.Text)
                dbCmd.Parameters.AddWithValue("@BIBMAIL", txtBibMail.Text)
                dbCmd.Parameters.AddWithValue("@BIBWEB", txtBibWeb.Text)
                dbCmd.Parameters.AddWithValue("@TRAEGER", txtTraeger.Text)
                dbCmd.Parameters.AddWithValue("@BIBBEM", txtBibBem.Text)
                dbCmd.ExecuteNonQuery()
                '------------
            End Using
            '------------
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Speichern der Bibliotheksdaten")
        End Try
        '----------Ausleihe---------------------------$
        sDruck = ""
        sDrVrl = ""
        sInet = ""
        '-
        If chkDruck.Checked Then sDruck = "drucken"
        If chkDruckV.Checked Then sDrVrl = "drucken"
        If chkInet.Checked Then sInet = "internet"
        '---------------------------------$
        '-
        sAnzeige.Remove(0, sAnzeige.Length)
        sAnzeige.Append("UPDATE tCfg SET BIBTEL2='")
        sAnzeige.Append(sDruck)
        sAnzeige.Append("',BIBMAIL='")
        sAnzeige.Append(sInet)
        sAnzeige.Append("',BIBWEB='")
        sAnzeige.Append(sDrVrl)
        '-
        Integer.TryParse(txtEBookKenn.Text, nKz)
        If nKz > 1000 Then
            sAnzeige.Append("',BKZ=")
            sAnzeige.Append(nKz.ToString)
        Else
            sAnzeige.Append("',BKZ=0")
        End If
        ' The leading space separates the number from WHERE, giving for example ...',BKZ=0 WHERE
        ' CFGIX=2;
        sAnzeige.Append(" WHERE CFGIX=2;")
        '-
        MsgBox("Achtung!" & vbNewLine &
               "Die gespeicherten Änderungen werden erst " & vbNewLine &
               "nach einem NEUSTART von MikroBibN wirksam!", MsgBoxStyle.Information, "ACHTUNG!")
        '------------
        Try
            '------------
            Using dbCmd As New OleDbCommand(sAnzeige.ToString, cnDB)
                '------------
                dbCmd.ExecuteNonQuery()
                '------------
            End Using
            '------------
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Speichern der Bibliotheksdaten")
        End Try
        '------------
    End Sub
    ''' <summary>
    ''' Closes the form without a backup, after setting flExit to False the same way cmdSichern
    ''' does.
    ''' </summary>
    Private Sub CmdEnde_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEnde.Click
        '--------------------------------------------------------------------------------------------------
        flExit = False
        '-
        Me.Close()
        '-------------------
    End Sub
    ''' <summary>
    ''' Backs up the database and closes the form. It takes the folder from lblSav, builds the dated
    ''' file name, deletes files older than five months from that folder and then copies sDbFil
    ''' there.
    ''' </summary>
    Private Sub cmdSichern_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdSichern.Click
        '-------------------------------------------------
        Dim sNeu As String
        ' The Catch ex below reuses this local variable instead of declaring its own.
        Dim ex As Exception
        '-
        sSavPfad = Trim(lblSav.Text)
        sNeu = SicherungsDateinamenErzeugen()
        '-----------------------------------$
        '-
        Try
            '-
            If sNeu = sDbFil Then
                MsgBox("Pfad und Name der Datenbank und der Sicherungsdatei" & vbNewLine &
                       "sind identisch!" & vbNewLine &
                       "Bitte sichern Sie die Datenbank unter einen anderen Namen!", MsgBoxStyle.Exclamation, "Fehler beim Sichern der Datenbank")
                Exit Sub
            End If
            '-
            Me.Cursor = Cursors.WaitCursor
            ' Old files are pruned before the copy. AlteDateienWeg catches its own errors, so the
            ' copy still runs when pruning fails.
            AlteDateienWeg()
            FileCopy(sDbFil, sNeu)
            '-----------------------
            flExit = False
            Me.Close()
            '-
        Catch ex
            MsgBox(ex.Message & vbNewLine & vbNewLine &
                   "Bitte beenden Sie das Programm mit [Ende ohne Sicherung]." & vbNewLine &
                   "Starten Sie MikroBibN erneut als Leiter." & vbNewLine &
                   "Wählen Sie dann [Datenbank unter anderen Namen sichern].",
                   MsgBoxStyle.Critical, "Fehler beim Sichern")
        Finally
            '------------
            Me.Cursor = Cursors.Default
            '-
        End Try
        '-
    End Sub
    ''' <summary>
    ''' Compacts the database into a temporary file Tmp&lt;name&gt; in the backup folder, copies
    ''' that file back over sDbFil and then writes a dated backup of the result. The data set is
    ''' disposed and cnDB is closed before compacting, and nothing here reopens them. .accdb files
    ''' go through a late-bound DAO engine, and .mdb files through JRO with connection strings built
    ''' from sDbTyp. Any other extension stops before the connection is touched.
    ''' </summary>
    Private Sub cmdKompakt_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdKompakt.Click
        '-------------------------------------------------------------------------------------------------
        Dim dbEng As Object
        Dim Extensions As String
        Dim Dateiname As String
        Dim jrosource As String                 ' sDbF
        Dim jrodest As String                        ' sSF
        Dim sMB As String
        Dim sTmp As String
        Dim sSav As String
        Dim neuExt As String

        Try
            Me.Cursor = Cursors.WaitCursor
            '-
            Extensions = Path.GetExtension(sDbFil)
            Dateiname = System.IO.Path.GetFileName(sDbFil)
            sTmp = sSavPfad
            ' For example, sSavPfad D:\Sich and sDbFil C:\Bib\bib.mdb give sSav
            ' D:\Sich\Tmpbib.mdb.
            If Strings.Right(sTmp, 1) <> "\" Then sTmp = sTmp & "\"
            sSav = sTmp & "Tmp" & Dateiname
            ' Compaction needs a destination file that does not yet exist, so a leftover temporary
            ' file is deleted first.
            If File.Exists(sSav) Then Kill(sSav)
            '-
            '--------------------------------------
            If Extensions = ".accdb" Then
                '--------------------------------------
                dbEng = CreateObject("DAO.DBEngine.120")
                '-
                dsDB.Dispose()  'Close DB
                cnDB.Close()
                dbEng.CompactDatabase(sDbFil, sSav)
                '--------------------------------------
            ElseIf Extensions = ".mdb" Then
                '-
                Dim jroEng As New JRO.JetEngine
                Dim cnNeu As New OleDbConnection
                '----------------------------
                jrosource = "Provider=" & sDbTyp & "; Data Source=" & sDbFil & ";"
                jrodest = "Provider=" & sDbTyp & "; Data Source=" & sSav & ";"
                '----------------------------
                dsDB.Dispose()  'Close DB
                cnDB.Close()
                jroEng.CompactDatabase(jrosource, jrodest)
                '--------------------------------------
            Else
                '--------------------------------------
                sMB = Extensions & " ist kein gültiges Datenbankformat!" & vbNewLine &
                        "Es erfolgt keine Komprimierung!"
                MsgBox(sMB, MsgBoxStyle.Exclamation, "Komprimierung abgebrochen")
                ' Exit Sub inside the Try still runs Finally, so the cursor is reset.
                Exit Sub
                '-
            End If
            ' The compacted copy replaces the original, and then a dated backup of the compacted
            ' file is written; with dHeute on 15 March that is D:\Sich\0315bib.mdb.
            FileCopy(sSav, sDbFil)
            neuExt = SicherungsDateinamenErzeugen()
            FileCopy(sDbFil, neuExt)      'Database save
            '- Buttons
            cmdKompakt.Enabled = False
            cmdSichernNeu.Enabled = False
            cmdSichern.Enabled = False
            '-
            sMB = "Die Datenbank wurde komprimiert, bereinigt und gesichert." & vbNewLine &
                  "Bitte beenden Sie Das Programm mit 'Ende ohne Sicherung'."
            '-
            MsgBox(sMB, MsgBoxStyle.Information, "Datenbank bereinigen")
            '-
        Catch ex As Exception
            '-
            sMB = "Fehler beim Kompaktieren der Datenbank"
            MsgBox(ex.Message, MsgBoxStyle.Critical, sMB)
            '-
        Finally
            '-------------------------------------
            Me.Cursor = Cursors.Default
            '-
        End Try
        '-
    End Sub
    ''' <summary>
    ''' Lets the user pick a new backup folder and shows it in lblSav; nothing is copied here.
    ''' Cancelling returns early, and Finally still disposes the dialog.
    ''' </summary>
    Private Sub cmdSichernNeu_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdSichernNeu.Click
        '----------------------------------------------------------------
        '--- Sicherungspfad neu bestimmen
        '--------------------------------------------------------
        Dim sMsg As String
        Dim ex As Exception
        Dim fDial As New FolderBrowserDialog
        '-
        Try
            fDial.Description = "Ordner zur Datensicherung"
            fDial.ShowNewFolderButton = True
            If fDial.ShowDialog() <> DialogResult.OK Then Exit Sub
            '-
            sSavPfad = fDial.SelectedPath
            lblSav.Text = sSavPfad
            MsgBox("Bitte vergessen Sie nicht die Daten noch zu sichern." &
                    "Drücken Sie 'Sichern & beenden'", MsgBoxStyle.Information, "Hinweis")
            '-
        Catch ex
            sMsg = "Fehler bei der Auswahl des Ordners für die Sicherung"
            MsgBox(ex.Message, MsgBoxStyle.Critical, sMsg)
        Finally
            fDial.Dispose()
        End Try
        '-
    End Sub
    ''' <summary>
    ''' Builds the backup path from the backup folder, the two-digit month and day of dHeute, and
    ''' the file name of sDbFil. For example, dHeute 5 March, sSavPfad D:\Sich and sDbFil
    ''' C:\Bib\bib.mdb give D:\Sich\0305bib.mdb. The year is not part of the name, so the same day
    ''' in another year yields the same name.
    ''' </summary>
    Private Function SicherungsDateinamenErzeugen() As String
        '---------------------------------------------------------
        Dim sTg, sMo As String
        Dim sNeu As String
        Dim fi As FileInfo
        '-
        sTg = dHeute.Day.ToString("00")
        sMo = dHeute.Month.ToString("00")
        ' This changes the shared sSavPfad itself, not just a local copy. An empty sSavPfad
        ' becomes a single backslash, which is the root of the current drive.
        If Strings.Right(sSavPfad, 1) <> "\" Then sSavPfad = sSavPfad & "\"
        ' Only the Name of the FileInfo is used.
        fi = My.Computer.FileSystem.GetFileInfo(sDbFil)
        sNeu = sSavPfad & sMo & sTg & fi.Name
        '-
        SicherungsDateinamenErzeugen = sNeu
    End Function
    ''' <summary>
    ''' Deletes every file in the backup folder whose last write time is older than the cutoff,
    ''' whatever its name or extension, and leaves subfolders alone. Any error, such as a missing
    ''' folder or a locked file, stops the loop at that file. The error is shown in a message box
    ''' and goes no further.
    ''' </summary>
    Private Sub AlteDateienWeg()
        '-----------------------------------------------
        ' alle Dateien älter 5 Monate löschen
        '----------------------------------------------------------------------
        Dim diSav As DirectoryInfo
        Dim fiSicher As FileInfo
        Dim dfm As DateTime
        Dim sTmp As String
        Dim sMsg As String
        '-
        dfm = DateAdd("m", -5, Today)
        Try
            diSav = New DirectoryInfo(sSavPfad)
            For Each fiSicher In diSav.GetFiles()
                sTmp = fiSicher.Name
                If fiSicher.LastWriteTime < dfm Then
                    fiSicher.Delete()
                End If
            Next
            '-
        Catch ex As Exception
            sMsg = "Fehler beim Löschen alter Dateien!"
            MsgBox(ex.Message, MsgBoxStyle.Critical, sMsg)
            Err.Clear()
        End Try
        '-
    End Sub
    ''' <summary>
    ''' Disables print buttons according to flDruck and flDrVrl. If bMitA is set, flDruck is first
    ''' forced to False, which also changes the shared flag for later readers. This method only ever
    ''' disables buttons and never enables them.
    ''' </summary>
    Private Sub DruckenEinstellen()
        '-----------------------------
        If bMitA Then flDruck = False
        If Not flDruck Then
            cmdDruckB.Enabled = False
            cmdDruckM.Enabled = False
            cmdDruckGebBasis.Enabled = False     'Drucken in Liste
            cmdBibDruck.Enabled = False
        End If
        If Not flDrVrl Then
            cmdDruckE.Enabled = False
        End If
        '-
    End Sub
    Private Sub DrPdDR_BeginPrint(sender As Object, e As PrintEventArgs) Handles DrPdDR.BeginPrint
    End Sub
    ''' <summary>
    ''' Called once per page. It starts a new page through drDR and draws the title only when
    ''' hDrInfo.nS equals 1. It then chooses the drawing routine from sKenn, with nLang = 1
    ''' selecting the long form for Benutzer and Medien. Another page is requested while nS is above
    ''' 0 after drawing. An unknown sKenn sets it to -1, which makes that page the last.
    ''' </summary>
    Private Sub DrPdDR_PrintPage(sender As Object, e As PrintPageEventArgs) Handles DrPdDR.PrintPage
        '----------------------------------------------------------------------------------------------
        drDR.NeueSeite(e.Graphics)
        If hDrInfo.nS = 1 Then drDR.Titel(e.Graphics)
        '-
        Select Case hDrInfo.sKenn
            Case "Entlehnungen"
                drDR.DrEntlehnungen(e.Graphics)
            Case "Benutzer"
                If hDrInfo.nLang = 1 Then
                    drDR.DrBenutzerLang(e.Graphics)
                Else
                    drDR.DrBenutzerKurz(e.Graphics)
                End If
            Case "Medien"
                If hDrInfo.nLang = 1 Then
                    drDR.DrMedienLang(e.Graphics)
                Else
                    drDR.DrMedienKurz(e.Graphics)
                End If
            Case "Bibliotheksdaten"
                drDR.DrBibData(e.Graphics)
            Case Else
                hDrInfo.nS = -1
        End Select
        '-
        If hDrInfo.nS > 0 Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
        '-----------------------
    End Sub
    ''' <summary>
    ''' Runs at the end of every print job, including a cancelled one, and resets hDrInfo so the
    ''' next job starts with nS 0, nSMax -1, an empty sKenn and no vwX.
    ''' </summary>
    Private Sub DrPdDR_EndPrint(sender As Object, e As PrintEventArgs) Handles DrPdDR.EndPrint
        '---------------------------------------------------------------------------------------
        With hDrInfo
            .nS = 0
            .nSMax = -1
            .iX = 0
            .nLang = 0
            .sKenn = ""
            .vwX = Nothing
        End With
        '-
    End Sub
    ''' <summary>
    ''' Draws a tab header of tbMbN by hand. The selected tab is filled with its page's back colour
    ''' and all other tabs with WhiteSmoke. The text is centred horizontally and vertically, in
    ''' 11-point type for tabs 0, 1, 2 and 6 and 9-point for the rest.
    ''' </summary>
    Public Sub TabKopf(sender As Object, e As DrawItemEventArgs)
        '------------------------------------------------------------------
        Dim nHg As Integer
        Dim nBr As Integer
        Dim nWzH As Single
        Dim tabP As TabPage
        Dim nY As Single
        '-
        Dim TabO As Graphics = e.Graphics
        tabP = tbMbN.TabPages(e.Index)
        Dim rect As Rectangle = e.Bounds

        Dim brush As Brush
        Dim br As New SolidBrush(Color.Black)
        Dim strf As New StringFormat
        Dim fNmt As Font = tbMbN.Font
        '-
        nHg = e.Bounds.Height - 2
        nBr = e.Bounds.Width
        '-
        Const sSchrift As String = "Microsoft Sans Serif"
        Const nSchriftG As Integer = 11
        Const nSchriftK As Integer = 9
        '-
        With e
            Select Case .Index
                Case 0 To 2, 6
                    fNmt = New Font(sSchrift, nSchriftG, FontStyle.Regular)
                Case Else
                    fNmt = New Font(sSchrift, nSchriftK, FontStyle.Regular)
            End Select
            nWzH = TabO.MeasureString(tabP.Text, fNmt).Height
            nY = .Bounds.Height
            ' Vertical centring: bounds Y 2, height 24 and a text height of 18 give nY = 2 + (24 -
            ' 18) / 2 = 5.
            nY = .Bounds.Y + (nY - nWzH) / 2
        End With
        '-
        Dim rectF1 As New RectangleF(e.Bounds.X, nY, CType(nBr, Single), CType(nHg, Single))
        strf.Alignment = StringAlignment.Center
        ' The fill rectangle is shifted 4 pixels right and made 4 narrower, so its left edge stays
        ' unpainted, while the text rectangle keeps the full header width.
        rect.Location = New Point(rect.X + 4, rect.Y)
        rect.Size = New Size(rect.Width - 4, rect.Height)
        If tbMbN.SelectedIndex = e.Index Then
            brush = New SolidBrush(tabP.BackColor)
        Else
            brush = New SolidBrush(Color.WhiteSmoke)
        End If
        '-
        TabO.FillRectangle(brush, rect)
        TabO.DrawString(tabP.Text, fNmt, br, rectF1, strf)
        brush.Dispose()
        br.Dispose()
        strf.Dispose()
        '-
    End Sub
    ''' <summary>
    ''' Any key, Enter included, turns the box cROSA; LostFocus turns it cGRUENH again.
    ''' </summary>
    Private Sub txtVonS_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtVonS.KeyDown
        '-------------------------------------------------------------------------------------------------
        Dim dh As Date
        '-
        txtVonS.BackColor = cROSA
        ' Enter rewrites the date as d.M.yyyy without leading zeros and moves on to the search
        ' button. CDate parses with the current culture; text that is not a date stays as it is.
        If eventArgs.KeyCode = Keys.Enter AndAlso IsDate(txtVonS.Text) Then
            dh = CDate(txtVonS.Text)
            txtVonS.Text = Format(dh, "d.M.yyyy")
            cmdEntlS.Select()
        End If
    End Sub
    Private Sub txtVonS_LostFocus(eventSender As Object, eventArgs As EventArgs) Handles txtVonS.LostFocus
        '------------------------------------------------------------------------------------
        txtVonS.BackColor = cGRUENH
    End Sub
    ''' <summary>
    ''' Handles the end date the same way as txtVonS, including the reformatting and the move to
    ''' cmdEntlS.
    ''' </summary>
    Private Sub txtBisS_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtBisS.KeyDown
        '-------------------------------------------------------------------------------------------------
        Dim dh As Date
        '-
        txtBisS.BackColor = cROSA
        If eventArgs.KeyCode = Keys.Enter AndAlso IsDate(txtBisS.Text) Then
            dh = CDate(txtBisS.Text)
            txtBisS.Text = Format(dh, "d.M.yyyy")
            cmdEntlS.Select()
        End If
    End Sub
    Private Sub txtBisS_LostFocus(eventSender As Object, eventArgs As EventArgs) Handles txtBisS.LostFocus
        '------------------------------------------------------------------------------------
        txtBisS.BackColor = cGRUENH
    End Sub
    ''' <summary>
    ''' Enter chain for the action fields runs from name to start to end and then to cmdAktSav, and
    ''' every key marks the box as edited.
    ''' </summary>
    Private Sub txtAktName_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtAktName.KeyDown
        '-------------------------------------------------------------------------------------------------
        txtAktName.BackColor = cROSA
        If eventArgs.KeyCode = Keys.Enter Then
            txtAktAnf.Select()
        End If
    End Sub
    Private Sub txtAktAnf_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtAktAnf.KeyDown
        '-------------------------------------------------------------------------------------------------
        txtAktAnf.BackColor = cROSA
        If eventArgs.KeyCode = Keys.Enter Then
            txtAktEnd.Select()
        End If
    End Sub
    Private Sub txtAktEnd_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtAktEnd.KeyDown
        '-------------------------------------------------------------------------------------------------
        txtAktEnd.BackColor = cROSA
        If eventArgs.KeyCode = Keys.Enter Then
            cmdAktSav.Select()
        End If
    End Sub
    ''' <summary>
    ''' While bMitA is set, the fee fields react to no key at all, so neither the colour nor the
    ''' focus changes. The Enter chain runs txtEinGeb, txtJkGeb, txtKulanz, txtGebZr1, then
    ''' cmdSavGebBasis.
    ''' </summary>
    Private Sub txtEinGeb_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtEinGeb.KeyDown
        '---------------------------------------------------------------------------------------------------
        If bMitA Then Exit Sub
        txtEinGeb.BackColor = cROSA
        If eventArgs.KeyCode = Keys.Enter Then
            txtJkGeb.Select()
        End If
    End Sub
    Private Sub txtJkGeb_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtJkGeb.KeyDown
        '-------------------------------------------------------------------------------------------------
        If bMitA Then Exit Sub
        txtJkGeb.BackColor = cROSA
        If eventArgs.KeyCode = Keys.Enter Then
            txtKulanz.Select()
        End If
    End Sub
    Private Sub txtKulanz_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtKulanz.KeyDown
        '---------------------------------------------------------------------------------------------------
        If bMitA Then Exit Sub
        txtKulanz.BackColor = cROSA
        If eventArgs.KeyCode = Keys.Enter Then
            txtGebZr1.Select()
        End If
    End Sub
    Private Sub txtGebZr1_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtGebZr1.KeyDown
        '---------------------------------------------------------------------------------------------------
        If bMitA Then Exit Sub
        txtGebZr1.BackColor = cROSA
        If eventArgs.KeyCode = Keys.Enter Then
            cmdSavGebBasis.Select()
        End If
    End Sub
    ''' <summary>
    ''' Sets both range boxes back to cVRL, undoing the cROSA mark from their KeyDown handlers.
    ''' </summary>
    Private Sub FreinumNormalfarbe()
        '----------------------------
        txtVonFN.BackColor = cVRL
        txtBisFN.BackColor = cVRL
    End Sub
    ''' <summary>
    ''' Enter moves from the lower bound to the upper bound and then on to cmdFreieNummern.
    ''' </summary>
    Private Sub txtVonFN_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtVonFN.KeyDown
        '-------------------------------------------------------------------------------------------------
        txtVonFN.BackColor = cROSA
        If eventArgs.KeyCode = Keys.Enter Then
            txtBisFN.Select()
        End If
    End Sub
    Private Sub txtBisFN_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtBisFN.KeyDown
        '-------------------------------------------------------------------------------------------------
        txtBisFN.BackColor = cROSA
        If eventArgs.KeyCode = Keys.Enter Then
            cmdFreieNummern.Select()
        End If
    End Sub
    ''' <summary>
    ''' Sets every library data box back to cVRL after the cROSA marking applied by its KeyDown.
    ''' </summary>
    Private Sub BibDataNormalfarbe()
        '---------------------------
        txtBibBez.BackColor = cVRL
        txtBibOrt.BackColor = cVRL
        txtBibAdr.BackColor = cVRL
        txtBibTel1.BackColor = cVRL
        txtBibTel2.BackColor = cVRL
        txtBibMail.BackColor = cVRL
        txtBibWeb.BackColor = cVRL
        txtBibTel2.BackColor = cVRL
        txtBibMail.BackColor = cVRL
        txtBkz.BackColor = cVRL
        txtTma.BackColor = cVRL
        txtTraeger.BackColor = cVRL
        txtBibBem.BackColor = cVRL
    End Sub
    ''' <summary>
    ''' Enter moves through the library fields in the same order as the row-1 UPDATE columns: name,
    ''' place, address, two phones, mail, web, BKZ, TMA, Traeger and remarks, then cmdBibSav. With
    ''' bMitA set, keys are ignored, as in the fee fields.
    ''' </summary>
    Private Sub txtBibBez_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtBibBez.KeyDown
        '---------------------------------------------------------------------------------------------------
        If bMitA Then Exit Sub
        txtBibBez.BackColor = cROSA
        If eventArgs.KeyCode = Keys.Enter Then
            txtBibOrt.Select()
        End If
    End Sub
    Private Sub txtBibOrt_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtBibOrt.KeyDown
        '-------------------------------------------------------------------------------------------------
        If bMitA Then Exit Sub
        txtBibOrt.BackColor = cROSA
        If eventArgs.KeyCode = Keys.Enter Then
            txtBibAdr.Select()
        End If
    End Sub
    Private Sub txtBibAdr_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtBibAdr.KeyDown
        '-------------------------------------------------------------------------------------------------
        If bMitA Then Exit Sub
        txtBibAdr.BackColor = cROSA
        If eventArgs.KeyCode = Keys.Enter Then
            txtBibTel1.Select()
        End If
    End Sub
    Private Sub txtBibTel1_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtBibTel1.KeyDown
        '-------------------------------------------------------------------------------------------------
        If bMitA Then Exit Sub
        txtBibTel1.BackColor = cROSA
        If eventArgs.KeyCode = Keys.Enter Then
            txtBibTel2.Select()
        End If
    End Sub
    Private Sub txtBibTel2_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtBibTel2.KeyDown
        '-------------------------------------------------------------------------------------------------
        If bMitA Then Exit Sub
        txtBibTel2.BackColor = cROSA
        If eventArgs.KeyCode = Keys.Enter Then
            txtBibMail.Select()
        End If
    End Sub
    Private Sub txtBibMail_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtBibMail.KeyDown
        '-------------------------------------------------------------------------------------------------
        If bMitA Then Exit Sub
        txtBibMail.BackColor = cROSA
        If eventArgs.KeyCode = Keys.Enter Then
            txtBibWeb.Select()
        End If
    End Sub
    Private Sub txtBibWeb_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtBibWeb.KeyDown
        '-------------------------------------------------------------------------------------------------
        If bMitA Then Exit Sub
        txtBibWeb.BackColor = cROSA
        If eventArgs.KeyCode = Keys.Enter Then
            txtBkz.Select()
        End If
    End Sub
    ''' <summary>
    ''' BibliotheksdatenSpeichern saves any value of 111 or below typed here, as well as non-numeric
    ''' text, as 0.
    ''' </summary>
    Private Sub txtBkz_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtBkz.KeyDown
        '-------------------------------------------------------------------------------------------------
        If bMitA Then Exit Sub
        txtBkz.BackColor = cROSA
        If eventArgs.KeyCode = Keys.Enter Then
            txtTma.Select()
        End If
    End Sub
    ''' <summary>
    ''' BibliotheksdatenSpeichern saves zero, negative or non-numeric text typed here as 0.
    ''' </summary>
    Private Sub txtTma_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtTma.KeyDown
        '-------------------------------------------------------------------------------------------------
        If bMitA Then Exit Sub
        txtTma.BackColor = cROSA
        If eventArgs.KeyCode = Keys.Enter Then
            txtTraeger.Select()
        End If
    End Sub
    Private Sub txtTraeger_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtTraeger.KeyDown
        '-------------------------------------------------------------------------------------------------
        If bMitA Then Exit Sub
        txtTraeger.BackColor = cROSA
        If eventArgs.KeyCode = Keys.Enter Then
            txtBibBem.Select()
        End If
    End Sub
    ''' <summary>
    ''' Enter on the last field only moves focus to cmdBibSav; saving still needs that button.
    ''' </summary>
    Private Sub txtBibBem_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtBibBem.KeyDown
        '-------------------------------------------------------------------------------------------------
        If bMitA Then Exit Sub
        txtBibBem.BackColor = cROSA
        If eventArgs.KeyCode = Keys.Enter Then
            cmdBibSav.Select()
        End If
    End Sub
End Class
