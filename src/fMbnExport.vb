' Exports a list of library records to a text file, either as delimiter-separated columns or as
' tagged MAB-style records, and shows one line per exported record in lstExport for counting and
' printing. Export stores the export kind, the caller's view, its filter and the sort, then shows
' the form modally. cmdExport_Click asks for a file name through ExportDateiName and hands off to
' one of five writers, chosen by sArt and rbtMAB. The media writers re-query tBuch or tBuchWeg
' into a dsDB table, while the user and stored-media MAB writers walk vXX directly. Printing
' relies on the shared hDrInfo record: a non-empty sKenn blocks a new job until DrPdEX_EndPrint
' clears it.
Option Strict On
Option Explicit On

Imports System.Text
Imports System.Data.OleDb
Imports System.IO
Imports System.Drawing.Printing

Public Class fMbnExport
   ''' <summary>
   ''' Print helper. cmdDruck_Click configures it before printing, and DrPdEX_PrintPage calls it for
   ''' every page.
   ''' </summary>
   Private drEX As DR = New DR
   ''' <summary>
   ''' Declared WithEvents so that the PrintPage and EndPrint handlers below are attached to this
   ''' document.
   ''' </summary>
   Private WithEvents DrPdEX As PrintDocument = New PrintDocument
   ''' <summary>
   ''' The caller's view. Its RowFilter becomes sFlt, and the user and stored-media MAB writers read
   ''' its rows directly in its current sort order.
   ''' </summary>
   Private vXX As DataView = New DataView
   ''' <summary>
   ''' Export kind. "Benutzer" and "Ausgelagert" pick their own writers, and any other value falls
   ''' through to the media writers.
   ''' </summary>
   Private sArt As String
   ''' <summary>
   ''' Filter text. It is shown in lblExpFilter, written into the file headers, and used as the SQL
   ''' WHERE clause by the query-based writers.
   ''' </summary>
   Private sFlt As String
   ''' <summary>
   ''' Sort expression. The query-based writers append it as ORDER BY; an empty value means no ORDER
   ''' BY at all.
   ''' </summary>
   Private sSrt As String
   Private sDateiname As String

   ''' <summary>
   ''' The entry point for callers. Using Me disposes the form once ShowDialog returns, so a given
   ''' instance serves only one dialog session.
   ''' </summary>
   Public Sub Export(ByVal sArtE As String, ByVal vXE As DataView, ByVal sSrtX As String)
      Using Me
         sArt = sArtE
         vXX = vXE
         sFlt = vXX.RowFilter
         sSrt = sSrtX
         ' User and stored-media exports disable the Wabu field and the MAB option. Only the media
         ' branch below enables them and gives the field the cGRUENH background.
         If sArt = "Benutzer" Then
            Me.Text = "Benutzerdaten exportieren"
            lbbWabu.Enabled = False
            txtWabu.Enabled = False
            txtWabu.BackColor = cGRAU
            rbtMAB.Enabled = False
         ElseIf sArt = "Ausgelagert" Then
            Me.Text = "Daten von ausgelagerten Medien exportieren"
            lbbWabu.Enabled = False
            txtWabu.Enabled = False
            txtWabu.BackColor = cGRAU
            rbtMAB.Enabled = False
         Else
            Me.Text = "Mediendaten exportieren"
            lbbWabu.Enabled = True
            txtWabu.Enabled = True
            txtWabu.BackColor = cGRUENH
            rbtMAB.Enabled = True
         End If
         ' Blocks until the form closes. All export and print work happens inside the button
         ' handlers while the dialog is open.
         Me.ShowDialog()
      End Using
   End Sub

   ''' <summary>
   ''' Runs on each load, so every dialog session starts with an empty list and an empty count.
   ''' </summary>
   Private Sub fMbnExport_Load(sender As Object, e As EventArgs) Handles Me.Load
      Me.CenterToScreen()
      lstExport.Items.Clear()
      txtWabu.Text = ""
      lblAnz.Text = ""
   End Sub

   ''' <summary>
   ''' Runs on every activation and refills the label from sFlt. Because a blank filter gets a fixed
   ''' message instead, the label is never empty afterwards. This matters because the user export
   ''' header and the printed subtitle both read this label.
   ''' </summary>
   Private Sub fMbnExport_Activated(sender As Object, e As EventArgs) Handles Me.Activated
      If Trim(sFlt) <> "" Then
         lblExpFilter.Text = sFlt
      Else
         lblExpFilter.Text = "Es ist kein Filter aktiv"
      End If
   End Sub

   Private Sub cmdRet_Click(sender As Object, e As EventArgs) Handles cmdRet.Click
      Me.Close()
   End Sub

   ''' <summary>
   ''' Builds a default file name, lets the user confirm or change it, then runs the matching
   ''' writer. Example: txtWabu is empty, sArt is "Benutzer" and text mode is selected, so the
   ''' proposed name is "Benutzer.txt".
   ''' </summary>
   Private Sub cmdExport_Click(sender As Object, e As EventArgs) Handles cmdExport.Click
      Dim sT As String, sDtN As String, sWabu As String
      lstExport.Items.Clear()
      sWabu = Trim(txtWabu.Text)
      If sWabu = "" Then sWabu = sArt
      If rbtMAB.Checked Then
         sDtN = sWabu & ".mab"
      Else
         sDtN = sWabu & ".txt"
      End If
      ' An empty result means the save dialog was cancelled, in which case nothing is written and
      ' the count label is left as it was.
      sDtN = ExportDateiName(sDtN)
      If sDtN <> "" Then
         ' The separator is a tab by default. rbtStrPkt switches it to a semicolon, and the MAB
         ' writers ignore it entirely.
         sT = "" & vbTab
         If rbtStrPkt.Checked Then sT = ";"
         Me.Cursor = Cursors.WaitCursor
         If sArt = "Benutzer" Then
            BenutzerASCIIexport(sT, sDtN)
         ElseIf sArt = "Ausgelagert" Then
            If rbtMAB.Checked Then
               LagerMedienMabExport(sDtN)
            Else
               LagerMedienASCIIexport(sT, sDtN)
            End If
         Else
            If rbtMAB.Checked Then
               MedienMabExport(sDtN)
            Else
               MedienASCIIexport(sT, sDtN)
            End If
         End If
         ' The count comes from lstExport, which each writer refills one entry per row. If a
         ' writer fails partway through, the count shows the rows listed before the failure.
         lblAnz.Text = lstExport.Items.Count.ToString
         Me.Cursor = Cursors.Default
      End If
   End Sub

   ''' <summary>
   ''' Prints the current export list. It refuses to print when the list is empty or when
   ''' hDrInfo.sKenn shows that an earlier job is still running.
   ''' </summary>
   Private Sub cmdDruck_Click(sender As Object, e As EventArgs) Handles cmdDruck.Click
      If lstExport.Items.Count < 1 Then
         MsgBox("Die Export- / Importliste ist leer!" & vbCrLf & "der Druck wird abgebrochen.", MsgBoxStyle.Information, "Die Liste ist leer")
         Exit Sub
      End If
      If hDrInfo.sKenn <> "" Then
         MsgBox("Es ist noch ein Druckvorgang aktiv." & vbCrLf & "Bitte warten Sie bis der Ausdruck beendet ist und starten Sie dann den Druck neuerlich.", MsgBoxStyle.Information, "Drucker besetzt")
         Exit Sub
      End If
      fMbnDruck.Text = "Exportliste drucken"
      ' Resets the shared print fields before showing fMbnDruck. That dialog can change nSMax, and
      ' a value below 1 afterwards is treated as a cancel.
      hDrInfo.nLang = -1
      hDrInfo.nSMax = drEX.Seiten(lstExport.Items.Count, 10)
      hDrInfo.vwX = Nothing
      fMbnDruck.ShowDialog()
      If hDrInfo.nSMax < 1 Then
         MsgBox("Der Druck wurde Abgebrochen!", MsgBoxStyle.Information, "Drucken")
         Exit Sub
      End If
      ' sKenn is set only after the dialog has been confirmed, so a cancelled print leaves no
      ' blocker behind. DrPdEX_EndPrint clears it again.
      hDrInfo.sKenn = "Export"
      drEX.sDrTitel = Me.Text
      drEX.bQuer = False
      drEX.DruckerEinstellen(DrPdEX)
      ' Print raises PrintPage repeatedly until the handler sets HasMorePages to False, and then
      ' raises EndPrint.
      DrPdEX.Print()
   End Sub

   ''' <summary>
   ''' The MAB writers never read txtWabu, so the field and its label are hidden in MAB mode. Its
   ''' text still feeds the default file name in cmdExport_Click.
   ''' </summary>
   Private Sub rbtMAB_CheckedChanged(sender As Object, e As EventArgs) Handles rbtMAB.CheckedChanged
      If rbtMAB.Checked Then
         txtWabu.Visible = False
         lbbWabu.Visible = False
      Else
         txtWabu.Visible = True
         lbbWabu.Visible = True
      End If
   End Sub

   ''' <summary>
   ''' Returns the chosen path, or "" when the user cancels. With AddExtension and DefaultExt set, a
   ''' name typed without an extension gets .mab or .txt depending on the mode. The dialog starts in
   ''' the application's folder.
   ''' </summary>
   Private Function ExportDateiName(ByVal sD As String) As String
      Dim saveFD As New SaveFileDialog, sDtN As String = ""
      Dim sT As String, sEx As String
      If rbtMAB.Checked Then
         sT = "Medien in MAB-2 Exportdatei speichern"
         sEx = ".mab"
      Else
         sT = sArt & " in ASCII Exportdatei speichern"
         sEx = ".txt"
      End If
      With saveFD
         .AddExtension = True
         .DefaultExt = sEx
         .Title = sT
         .FileName = sD
         .Filter = "Alle Dateien (*.*)|*.*"
         .FilterIndex = 0
         .CheckPathExists = True
         .InitialDirectory = My.Application.Info.DirectoryPath
         If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
            sDtN = .FileName
         Else
            sDtN = ""
         End If
      End With
      Return sDtN
   End Function

   ''' <summary>
   ''' Writes three header lines and a column header row that starts with "*". It then writes one
   ''' separator-joined line for each row of vXX, in view order. Each row also adds a short "number:
   ''' name" entry to lstExport, so the file and the list stay in step.
   ''' </summary>
   Private Sub BenutzerASCIIexport(ByVal sT As String, ByVal sD As String)
      Dim sw As StreamWriter
      Dim nI As Integer, nN As Integer, nL As Integer
      Dim sb As New StringBuilder("", 1000)
      Me.Cursor = Cursors.WaitCursor
      Try
         ' The False argument overwrites any existing file instead of appending to it.
         sw = New StreamWriter(sD, False, System.Text.Encoding.Default)
         sw.WriteLine("*** Benutzerdatenexport vom " & dHeute.ToShortDateString)
         ' The filter line copies lblExpFilter, so an unfiltered export records the "no filter"
         ' message rather than an empty value.
         sw.WriteLine("*** Mit Filter: " & lblExpFilter.Text)
         sw.WriteLine("*-------------------------------------------------------")
         nN = vXX.Count
         If nN > 0 Then
            sb.Append("* Ben.Nr." & sT & "Name" & sT & "Adresse" & sT)
            sb.Append("Tel.Nr." & sT & "Gruppe" & sT & "Mitleser" & sT & "seit" & sT)
            sb.Append("Zeitkarte" & sT & "Entl.Heuer" & sT & "Entl.Ges." & sT)
            sb.Append("Zuletzt" & sT & "Saldo" & sT & "Bemerkung" & sT)
            sb.Append("E-Book Dat." & sT & "E-Book Nr.")
            sw.WriteLine(sb.ToString)
            lstExport.Items.Clear()
            For nL = 0 To (nN - 1)
               sb.Remove(0, sb.Length)
               ' CInt throws when LNR is null or not numeric. The Catch below then reports that
               ' the file could not be created.
               nI = CInt(vXX(nL).Item("LNR"))
               ' PadLeft(4) right-aligns the number without truncating it. For example, 7 becomes
               ' "   7: " and 12345 stays at five digits.
               sb.Append(nI.ToString.PadLeft(4) & ": ")
               sb.Append(vXX(nL).Item("LName").ToString)
               lstExport.Items.Add(sb.ToString)
               sb.Remove(0, sb.Length)
               nI = CInt(vXX(nL).Item("LNR"))
               sb.Append(nI.ToString.PadLeft(4) & sT)
               sb.Append(vXX(nL).Item("LName").ToString & sT)
               sb.Append(vXX(nL).Item("LAdr").ToString & sT)
               ' Null columns get fixed placeholders so the column count never changes: "---" for
               ' the phone, "0" for counts, "?.?.?" for dates and "0,00" for the balance.
               If IsDBNull(vXX(nL).Item("TEL")) = False Then
                  sb.Append(vXX(nL).Item("TEL").ToString & sT)
               Else
                  sb.Append("---" & sT)
               End If
               sb.Append(vXX(nL).Item("LGR").ToString & sT)
               If IsDBNull(vXX(nL).Item("MITLESER")) = False Then
                  sb.Append(vXX(nL).Item("MITLESER").ToString & sT)
               Else
                  sb.Append("0" & sT)
               End If
               If IsDBNull(vXX(nL).Item("ANDAT")) = False Then
                  sb.Append(CDate(vXX(nL).Item("ANDAT")).ToShortDateString & sT)
               Else
                  sb.Append("?.?.?" & sT)
               End If
               If IsDBNull(vXX(nL).Item("JK")) = False Then
                  sb.Append(CDate(vXX(nL).Item("JK")).ToShortDateString & sT)
               Else
                  sb.Append("?.?.?" & sT)
               End If
               If IsDBNull(vXX(nL).Item("LENTLJ")) = False Then
                  sb.Append(vXX(nL).Item("LENTLJ").ToString & sT)
               Else
                  sb.Append("0" & sT)
               End If
               If IsDBNull(vXX(nL).Item("LENTLA")) = False Then
                  sb.Append(vXX(nL).Item("LENTLA").ToString & sT)
               Else
                  sb.Append("0" & sT)
               End If
               If IsDBNull(vXX(nL).Item("ZULETZT")) = False Then
                  sb.Append(CDate(vXX(nL).Item("ZULETZT")).ToShortDateString & sT)
               Else
                  sb.Append("?.?.?" & sT)
               End If
               If IsDBNull(vXX(nL).Item("SALDO")) = False Then
                  ' Format uses the current culture's decimal separator. Under a German culture,
                  ' 3.5 becomes "3,50", which matches the literal fallback used below.
                  sb.Append(Format(CDbl(vXX(nL).Item("SALDO")), "#0.00") & sT)
               Else
                  sb.Append("0,00" & sT)
               End If
               sb.Append(vXX(nL).Item("LBEM").ToString & sT)
               If IsDBNull(vXX(nL).Item("EMED")) = False Then
                  sb.Append(CDate(vXX(nL).Item("EMED")).ToShortDateString & sT)
               Else
                  sb.Append(" " & sT)
               End If
               ' EMNR is the last column, so it gets no trailing separator. When it is null, the
               ' line simply ends after the separator that follows the E-book date.
               If IsDBNull(vXX(nL).Item("EMNR")) = False Then
                  sb.Append(vXX(nL).Item("EMNR").ToString)
               End If
               sw.WriteLine(sb.ToString)
            Next nL
         End If
         sw.WriteLine("*** Ende ----------------------------------------------")
         sw.Close()
      Catch ex As Exception
         MsgBox(ex.Message & vbCrLf & "Die Datei " & sD & " kann nicht erzeugt werden!", vbExclamation, "Benutzer ASCII-Export")
      Finally
         Me.Cursor = Cursors.Default
      End Try
   End Sub

   ''' <summary>
   ''' Re-queries tBuch instead of reading vXX rows. The view's RowFilter text is used unchanged as
   ''' the SQL WHERE clause, so it has to be valid both as a DataView filter and as database SQL.
   ''' </summary>
   Private Sub MedienASCIIexport(ByVal sT As String, ByVal sD As String)
      Dim sql As String, sWabu As String
      Dim dao As OleDbDataAdapter
      Dim dtt As DataTable
      Dim vm As DataView
      Dim sw As StreamWriter
      Dim nI As Integer, nN As Integer, nL As Integer
      Dim sb As New StringBuilder("", 1000)
      Me.Cursor = Cursors.WaitCursor
      sWabu = Trim(txtWabu.Text)
      sFlt = vXX.RowFilter
      Try
         If sFlt = "" Then
            sql = "SELECT * FROM tBuch"
         Else
            ' Example: a filter of "SYS = 'A'" with sSrt "TITEL" produces "SELECT * FROM tBuch
            ' WHERE SYS = 'A' ORDER BY TITEL;".
            sql = "SELECT * FROM tBuch WHERE " & sFlt
         End If
         If sSrt = "" Then
            sql += ";"
         Else
            sql += " ORDER BY " & sSrt & ";"
         End If
         dao = New OleDbDataAdapter(sql, cnDB)
         ' Tables.Add throws when dsDB already holds a "tME" table from an earlier export. The
         ' Catch then empties that table before refilling it, because Fill would otherwise add the
         ' new rows to the old ones.
         Try
            dtt = dsDB.Tables.Add("tME")
            dao.Fill(dtt)
         Catch ex As Exception
            dsDB.Tables("tME").Clear()
            dao.Fill(dsDB.Tables("tME"))
         End Try
         ' The view has no sort of its own, so rows keep the order set by the query's ORDER BY.
         vm = New DataView(dsDB.Tables("tME"))
         sw = New StreamWriter(sD, False, System.Text.Encoding.Default)
         sw.WriteLine("*** Mediendatenexport vom " & dHeute.ToShortDateString)
         ' Unlike the user export, this header uses the raw filter text, and it writes a separate
         ' line when no filter is set.
         If sFlt <> "" Then
            sw.WriteLine("*** Mit Filter: " & sFlt)
         Else
            sw.WriteLine("*** Export aller Mediendaten")
         End If
         sw.WriteLine("*-------------------------------------------------------")
         nN = vm.Count
         If nN > 0 Then
            sb.Append("* Med.Nr." & sT & "Syst." & sT & "Platz" & sT)
            sb.Append("Autor1" & sT & "Autor2" & sT & "Autor3" & sT)
            sb.Append("Verfasser" & sT & "Titel" & sT & "Untertitel" & sT)
            sb.Append("Pers.1" & sT & "Pers.2" & sT & "Pers.3" & sT)
            sb.Append("Band" & sT & "Reihe" & sT & "Unterreihe" & sT)
            sb.Append("Umfang" & sT & "ISBN / EAN" & sT & "Verlag" & sT)
            sb.Append("Verl.Ort" & sT & "Auflage" & sT & "Jahr" & sT)
            sb.Append("Beilagen" & sT & "seit" & sT & "Entlehnt" & sT)
            sb.Append("Abr.Dat." & sT & "Entl.Ges." & sT & "Entl.Heuer" & sT)
            sb.Append("Erg.Bib." & sT & "Annotation" & sT)
            sb.Append("Schlagwort" & sT & "Bemerkung" & sT)
            sw.WriteLine(sb.ToString)
            sb.Remove(0, sb.Length)
            lstExport.Items.Clear()
            For nL = 0 To (nN - 1)
               sb.Remove(0, sb.Length)
               nI = CInt(vm(nL).Item("BUCHNR"))
               sb.Append(nI.ToString.PadLeft(8) & ": ")
               ' Appending the object uses its string form. A null title therefore leaves only the
               ' padded number and colon in the list entry.
               sb.Append(vm(nL).Item("TITEL"))
               lstExport.Items.Add(sb.ToString)
               sb.Remove(0, sb.Length)
               sb.Append(nI.ToString.PadLeft(8) & sT)
               sb.Append(vm(nL).Item("SYS").ToString & sT)
               sb.Append(vm(nL).Item("PLATZ").ToString & sT)
               sb.Append(vm(nL).Item("AUTOR").ToString & sT)
               sb.Append(vm(nL).Item("AUTOR2").ToString & sT)
               sb.Append(vm(nL).Item("AUTOR3").ToString & sT)
               sb.Append(vm(nL).Item("VERF").ToString & sT)
               sb.Append(vm(nL).Item("TITEL").ToString & sT)
               sb.Append(vm(nL).Item("TITEL2").ToString & sT)
               sb.Append(vm(nL).Item("PERS1").ToString & sT)
               sb.Append(vm(nL).Item("PERS2").ToString & sT)
               sb.Append(vm(nL).Item("PERS3").ToString & sT)
               sb.Append(vm(nL).Item("BAND").ToString & sT)
               sb.Append(vm(nL).Item("REIHE").ToString & sT)
               sb.Append(vm(nL).Item("UREIHE").ToString & sT)
               sb.Append(vm(nL).Item("UMFANG").ToString & sT)
               sb.Append(vm(nL).Item("ISBN").ToString & sT)
               sb.Append(vm(nL).Item("VERLAG").ToString & sT)
               sb.Append(vm(nL).Item("VERLORT").ToString & sT)
               sb.Append(vm(nL).Item("AUFL").ToString & sT)
               sb.Append(vm(nL).Item("EJAHR").ToString & sT)
               sb.Append(vm(nL).Item("BEILAG").ToString & sT)
               If IsDBNull(vm(nL).Item("ZUDAT")) = False Then
                  sb.Append(CDate(vm(nL).Item("ZUDAT")).ToShortDateString & sT)
               Else
                  sb.Append("?.?.?" & sT)
               End If
               If IsDBNull(vm(nL).Item("VERLDAT")) = False Then
                  sb.Append(CDate(vm(nL).Item("VERLDAT")).ToShortDateString & sT)
               Else
                  sb.Append("?.?.?" & sT)
               End If
               If IsDBNull(vm(nL).Item("ARDAT")) = False Then
                  sb.Append(CDate(vm(nL).Item("ARDAT")).ToShortDateString & sT)
               Else
                  sb.Append("?.?.?" & sT)
               End If
               sb.Append(vm(nL).Item("ENTLA").ToString & sT)
               sb.Append(vm(nL).Item("ENTLJ").ToString & sT)
               ' A non-empty txtWabu replaces every row's WABU value. Otherwise each row's own
               ' WABU is written, or an empty column when it is null.
               If sWabu = "" Then
                  If IsDBNull(vm(nL).Item("WABU")) = False Then
                     sb.Append(vm(nL).Item("WABU").ToString & sT)
                  Else
                     sb.Append(sT)
                  End If
               Else
                  sb.Append(sWabu & sT)
               End If
               sb.Append(vm(nL).Item("ANNOT").ToString & sT)
               sb.Append(vm(nL).Item("SCHLW").ToString & sT)
               sb.Append(vm(nL).Item("BBEM").ToString & sT)
               sw.WriteLine(sb.ToString)
            Next nL
         End If
         ' vm is disposed only on success. The "tME" table keeps its rows in dsDB until the next
         ' export clears it in the Catch above.
         sw.WriteLine("*** Ende ----------------------------------------------")
         sw.Close()
         vm.Dispose()
      Catch ex As Exception
         MsgBox(ex.Message & vbCrLf & "Die Datei " & sD & " kann nicht erzeugt werden!", vbExclamation, "Medien ASCI-Export")
      Finally
         Me.Cursor = Cursors.Default
      End Try
   End Sub

   ''' <summary>
   ''' Runs the same tBuch query as the ASCII media export, but takes the filter from the shared
   ''' vMed view's RowFilter, not from vXX. It writes one tagged block per record instead of one
   ''' line.
   ''' </summary>
   Private Sub MedienMabExport(ByVal sD As String)
      Dim sql As String, sMab As String
      Dim dao As OleDbDataAdapter
      Dim dtt As DataTable
      Dim vm As DataView
      Dim sw As StreamWriter
      Dim nI As Integer, nN As Integer, nL As Integer
      Dim sb As New StringBuilder("", 1000)
      Me.Cursor = Cursors.WaitCursor
      ' The filter read here is stored in sFlt, so it also becomes the filter shown in this file's
      ' header.
      sFlt = vMed.RowFilter
      Try
         If sFlt = "" Then
            sql = "SELECT * FROM tBuch"
         Else
            sql = "SELECT * FROM tBuch WHERE " & sFlt
         End If
         If sSrt = "" Then
            sql += ";"
         Else
            sql += " ORDER BY " & sSrt & ";"
         End If
         dao = New OleDbDataAdapter(sql, cnDB)
         Try
            dtt = dsDB.Tables.Add("tME")
            dao.Fill(dtt)
         Catch ex As Exception
            dsDB.Tables("tME").Clear()
            dao.Fill(dsDB.Tables("tME"))
         End Try
         vm = New DataView(dsDB.Tables("tME"))
         sw = New StreamWriter(sD, False, System.Text.Encoding.Default)
         sw.WriteLine("*** MAB2 Mediendatenexport vom " & dHeute.ToShortDateString)
         If sFlt <> "" Then
            sw.WriteLine("*** Mit Filter: " & sFlt)
         Else
            sw.WriteLine("*** Export aller Mediendaten")
         End If
         sw.WriteLine("*-------------------------------------------------------")
         nN = vm.Count
         If nN > 0 Then
            Me.Cursor = Cursors.WaitCursor
            lstExport.Items.Clear()
            For nL = 0 To (nN - 1)
               sb.Remove(0, sb.Length)
               nI = CInt(vm(nL).Item("BUCHNR"))
               sb.Append(nI.ToString.PadLeft(8) & ": ")
               sb.Append(vm(nL).Item("TITEL"))
               lstExport.Items.Add(sb.ToString)
               sb.Remove(0, sb.Length)
               ' Each block opens with "### " and the padded record number. Example: BUCHNR 42
               ' gives "###       42".
               sb.Append("### " & nI.ToString.PadLeft(8) & vbCrLf)
               ' Each field becomes one line made of two spaces, a tag padded to five characters
               ' and the value, such as "  331  " followed by the title. Fields whose string form
               ' is empty, including nulls, are left out entirely.
               sMab = vm(nL).Item("AUTOR").ToString		' Autor 100
               If sMab <> "" Then sb.Append("  100  " & sMab & vbCrLf)
               sMab = vm(nL).Item("AUTOR2").ToString		' Autor 104
               If sMab <> "" Then sb.Append("  104  " & sMab & vbCrLf)
               sMab = vm(nL).Item("AUTOR3").ToString		' Autor 108
               If sMab <> "" Then sb.Append("  108  " & sMab & vbCrLf)
               sMab = vm(nL).Item("PERS1").ToString		' Person 1 100b
               If sMab <> "" Then sb.Append("  100b " & sMab & vbCrLf)
               sMab = vm(nL).Item("PERS2").ToString		' Person 2 104b
               If sMab <> "" Then sb.Append("  104b " & sMab & vbCrLf)
               sMab = vm(nL).Item("PERS3").ToString		' Person 3 108b
               If sMab <> "" Then sb.Append("  108b " & sMab & vbCrLf)
               sMab = vm(nL).Item("TITEL").ToString		' Titel 331
               If sMab <> "" Then sb.Append("  331  " & sMab & vbCrLf)
               sMab = vm(nL).Item("TITEL2").ToString		' Titel 335
               If sMab <> "" Then sb.Append("  335  " & sMab & vbCrLf)
               sMab = vm(nL).Item("VERF").ToString		' Verfasser 359
               If sMab <> "" Then sb.Append("  359  " & sMab & vbCrLf)
               sMab = vm(nL).Item("REIHE").ToString		' Reihentitel 360
               If sMab <> "" Then sb.Append("  360  " & sMab & vbCrLf)
               sMab = vm(nL).Item("AUFL").ToString		' Auflage 403
               If sMab <> "" Then sb.Append("  403  " & sMab & vbCrLf)
               sMab = vm(nL).Item("VERLORT").ToString		' Verlagsort 410
               If sMab <> "" Then sb.Append("  410  " & sMab & vbCrLf)
               sMab = vm(nL).Item("VERLAG").ToString		' Verlag 412
               If sMab <> "" Then sb.Append("  412  " & sMab & vbCrLf)
               sMab = vm(nL).Item("UMFANG").ToString		' Umfang 433
               If sMab <> "" Then sb.Append("  433  " & sMab & vbCrLf)
               sMab = vm(nL).Item("BAND").ToString		' Bandangabe 455
               If sMab <> "" Then sb.Append("  455  " & sMab & vbCrLf)
               sMab = vm(nL).Item("BEILAG").ToString		' Beilagen 501
               If sMab <> "" Then sb.Append("  501  " & sMab & vbCrLf)
               sMab = vm(nL).Item("ISBN").ToString		' ISBN / EAN 501a
               If sMab <> "" Then sb.Append("  501a " & sMab & vbCrLf)
               sMab = vm(nL).Item("ANNOT").ToString		' Annotation 705c
               If sMab <> "" Then sb.Append("  705c " & sMab & vbCrLf)
               sMab = vm(nL).Item("SCHLW").ToString	' Schlagworte 902
               If sMab <> "" Then sb.Append("  902  " & sMab & vbCrLf)
               ' The block already ends in vbCrLf, so WriteLine adds a blank line that separates
               ' one record from the next.
               sw.WriteLine(sb.ToString)
               sb.Remove(0, sb.Length)
            Next nL
         End If
         sw.WriteLine("*** Ende ----------------------------------------------")
         sw.Close()
         vm.Dispose()
         ' Once the file is written, the temporary table's rows and the adapter are released.
         ' Later exports either add "tME" again or reach the Clear and refill path.
         dsDB.Tables("tME").Clear()
         dsDB.Tables("tME").Dispose()
         dao.Dispose()
      Catch ex As Exception
         MsgBox(ex.Message & vbCrLf & "Die Datei " & sD & " kann nicht erzeugt werden!", vbExclamation, "Medien MAB2-Export")
      Finally
         Me.Cursor = Cursors.Default
      End Try
   End Sub

   ''' <summary>
   ''' Same layout and placeholders as MedienASCIIexport, but the rows are read from tBuchWeg into a
   ''' separate "tAL" table. The Add, catch, Clear and refill pattern below works the same way.
   ''' </summary>
   Private Sub LagerMedienASCIIexport(ByVal sT As String, ByVal sD As String)
      Dim sql As String, sWabu As String
      Dim sw As StreamWriter
      Dim nI As Integer, nN As Integer, nL As Integer
      Dim dao As OleDbDataAdapter
      Dim dtt As DataTable
      Dim vl As DataView
      Dim sb As New StringBuilder("", 1000)
      Me.Cursor = Cursors.WaitCursor
      sWabu = Trim(txtWabu.Text)
      sFlt = vXX.RowFilter
      Try
         If sFlt = "" Then
            sql = "SELECT * FROM tBuchWeg"
         Else
            sql = "SELECT * FROM tBuchWeg WHERE " & sFlt
         End If
         If sSrt = "" Then
            sql += ";"
         Else
            sql += " ORDER BY " & sSrt & ";"
         End If
         dao = New OleDbDataAdapter(sql, cnDB)
         Try
            ' On the first export "tAL" is created. Any later export finds it already there and
            ' takes the Catch path, which clears it and refills it.
            dtt = dsDB.Tables.Add("tAL")
            dao.Fill(dtt)
         Catch ex As Exception
            dsDB.Tables("tAL").Clear()
            dao.Fill(dsDB.Tables("tAL"))
         End Try
         vl = New DataView(dsDB.Tables("tAL"))
         sw = New StreamWriter(sD, False, System.Text.Encoding.Default)
         sw.WriteLine("*** Ausgelagerte Medien, expotiert am " & dHeute.ToShortDateString)
         If sFlt <> "" Then
            sw.WriteLine("*** Mit Filter: " & sFlt)
         Else
            sw.WriteLine("*** Export aller Mediendaten")
         End If
         sw.WriteLine("*-------------------------------------------------------")
         nN = vl.Count
         If nN > 0 Then
            sb.Append("* Med.Nr." & sT & "Syst." & sT & "Platz" & sT)
            sb.Append("Autor1" & sT & "Autor2" & sT & "Autor3" & sT)
            sb.Append("Verfasser" & sT & "Titel" & sT & "Untertitel" & sT)
            sb.Append("Pers.1" & sT & "Pers.2" & sT & "Pers.3" & sT)
            sb.Append("Band" & sT & "Reihe" & sT & "Unterreihe" & sT)
            sb.Append("Umfang" & sT & "ISBN / EAN" & sT & "Verlag" & sT)
            sb.Append("Verl.Ort" & sT & "Auflage" & sT & "Jahr" & sT)
            sb.Append("Beilagen" & sT & "seit" & sT & "Entlehnt" & sT)
            sb.Append("Abr.Dat." & sT & "Entl.Ges." & sT & "Entl.Heuer" & sT)
            sb.Append("Erg.Bib." & sT & "Annotation" & sT)
            sb.Append("Schlagwort" & sT & "Bemerkung" & sT)
            sw.WriteLine(sb.ToString)
            sb.Remove(0, sb.Length)
            lstExport.Items.Clear()
            For nL = 0 To (nN - 1)
               sb.Remove(0, sb.Length)
               nI = CInt(vl(nL).Item("BUCHNR"))
               sb.Append(nI.ToString.PadLeft(8) & ": ")
               sb.Append(vl(nL).Item("TITEL"))
               lstExport.Items.Add(sb.ToString)
               sb.Remove(0, sb.Length)
               sb.Append(nI.ToString.PadLeft(8) & sT)
               sb.Append(vl(nL).Item("SYS").ToString & sT)
               sb.Append(vl(nL).Item("PLATZ").ToString & sT)
               sb.Append(vl(nL).Item("AUTOR").ToString & sT)
               sb.Append(vl(nL).Item("AUTOR2").ToString & sT)
               sb.Append(vl(nL).Item("AUTOR3").ToString & sT)
               sb.Append(vl(nL).Item("VERF").ToString & sT)
               sb.Append(vl(nL).Item("TITEL").ToString & sT)
               sb.Append(vl(nL).Item("TITEL2").ToString & sT)
               sb.Append(vl(nL).Item("PERS1").ToString & sT)
               sb.Append(vl(nL).Item("PERS2").ToString & sT)
               sb.Append(vl(nL).Item("PERS3").ToString & sT)
               sb.Append(vl(nL).Item("BAND").ToString & sT)
               sb.Append(vl(nL).Item("REIHE").ToString & sT)
               sb.Append(vl(nL).Item("UREIHE").ToString & sT)
               sb.Append(vl(nL).Item("UMFANG").ToString & sT)
               sb.Append(vl(nL).Item("ISBN").ToString & sT)
               sb.Append(vl(nL).Item("VERLAG").ToString & sT)
               sb.Append(vl(nL).Item("VERLORT").ToString & sT)
               sb.Append(vl(nL).Item("AUFL").ToString & sT)
               sb.Append(vl(nL).Item("EJAHR").ToString & sT)
               sb.Append(vl(nL).Item("BEILAG").ToString & sT)
               If IsDBNull(vl(nL).Item("ZUDAT")) = False Then
                  sb.Append(CDate(vl(nL).Item("ZUDAT")).ToShortDateString & sT)
               Else
                  sb.Append("?.?.?" & sT)
               End If
               If IsDBNull(vl(nL).Item("VERLDAT")) = False Then
                  sb.Append(CDate(vl(nL).Item("VERLDAT")).ToShortDateString & sT)
               Else
                  sb.Append("?.?.?" & sT)
               End If
               If IsDBNull(vl(nL).Item("ARDAT")) = False Then
                  sb.Append(CDate(vl(nL).Item("ARDAT")).ToShortDateString & sT)
               Else
                  sb.Append("?.?.?" & sT)
               End If
               sb.Append(vl(nL).Item("ENTLA").ToString & sT)
               sb.Append(vl(nL).Item("ENTLJ").ToString & sT)
               ' WABU is appended without a null check. A DBNull's string form is empty, so a null
               ' still yields an empty column.
               If sWabu = "" Then
                  sb.Append(vl(nL).Item("WABU").ToString & sT)
               Else
                  sb.Append(sWabu & sT)
               End If
               sb.Append(vl(nL).Item("ANNOT").ToString & sT)
               sb.Append(vl(nL).Item("SCHLW").ToString & sT)
               sb.Append(vl(nL).Item("BBEM").ToString & sT)
               sw.WriteLine(sb.ToString)
            Next nL
         End If
         sw.WriteLine("*** Ende ----------------------------------------------")
         sw.Close()
      Catch ex As Exception
         MsgBox(ex.Message & vbCrLf & "Die Datei " & sD & " kann nicht erzeugt werden!", vbExclamation, "Lager-Medien ASCI-Export")
      Finally
         Me.Cursor = Cursors.Default
      End Try
   End Sub

   ''' <summary>
   ''' Runs no query. It walks vXX in its current order and writes the same tagged block format as
   ''' MedienMabExport. The header uses sFlt as it was last stored.
   ''' </summary>
   Private Sub LagerMedienMabExport(ByVal sD As String)
      Dim sMab As String
      Dim sw As StreamWriter
      Dim nI As Integer, nN As Integer, nL As Integer
      Dim sb As New StringBuilder("", 1000)
      Me.Cursor = Cursors.WaitCursor
      Try
         sw = New StreamWriter(sD, False, System.Text.Encoding.Default)
         sw.WriteLine("*** MAB2 Mediendatenexport vom " & dHeute.ToShortDateString)
         If sFlt <> "" Then
            sw.WriteLine("*** Mit Filter: " & sFlt)
         Else
            sw.WriteLine("*** Export aller Mediendaten")
         End If
         sw.WriteLine("*-------------------------------------------------------")
         nN = vXX.Count
         If nN > 0 Then
            Me.Cursor = Cursors.WaitCursor
            lstExport.Items.Clear()
            For nL = 0 To (nN - 1)
               sb.Remove(0, sb.Length)
               ' As in the other writers, a null or non-numeric BUCHNR throws here. The Catch then
               ' reports the failure, and the list keeps the rows added so far.
               nI = CInt(vXX(nL).Item("BUCHNR"))
               sb.Append(nI.ToString.PadLeft(8) & ": ")
               sb.Append(vXX(nL).Item("TITEL"))
               lstExport.Items.Add(sb.ToString)
               sb.Remove(0, sb.Length)
               sb.Append("### " & nI.ToString.PadLeft(8) & vbCrLf)
               sMab = vXX(nL).Item("AUTOR").ToString		' Autor 100
               If sMab <> "" Then sb.Append("  100  " & sMab & vbCrLf)
               sMab = vXX(nL).Item("AUTOR2").ToString		' Autor 104
               If sMab <> "" Then sb.Append("  104  " & sMab & vbCrLf)
               sMab = vXX(nL).Item("AUTOR3").ToString		' Autor 108
               If sMab <> "" Then sb.Append("  108  " & sMab & vbCrLf)
               sMab = vXX(nL).Item("PERS1").ToString		' Person 1 100b
               If sMab <> "" Then sb.Append("  100b " & sMab & vbCrLf)
               sMab = vXX(nL).Item("PERS2").ToString		' Person 2 104b
               If sMab <> "" Then sb.Append("  104b " & sMab & vbCrLf)
               sMab = vXX(nL).Item("PERS3").ToString		' Person 3 108b
               If sMab <> "" Then sb.Append("  108b " & sMab & vbCrLf)
               sMab = vXX(nL).Item("TITEL").ToString		' Titel 331
               If sMab <> "" Then sb.Append("  331  " & sMab & vbCrLf)
               sMab = vXX(nL).Item("TITEL2").ToString		' Titel 335
               If sMab <> "" Then sb.Append("  335  " & sMab & vbCrLf)
               sMab = vXX(nL).Item("VERF").ToString		' Verfasser 359
               If sMab <> "" Then sb.Append("  359  " & sMab & vbCrLf)
               sMab = vXX(nL).Item("REIHE").ToString		' Reihentitel 360
               If sMab <> "" Then sb.Append("  360  " & sMab & vbCrLf)
               sMab = vXX(nL).Item("AUFL").ToString		' Auflage 403
               If sMab <> "" Then sb.Append("  403  " & sMab & vbCrLf)
               sMab = vXX(nL).Item("VERLORT").ToString		' Verlagsort 410
               If sMab <> "" Then sb.Append("  410  " & sMab & vbCrLf)
               sMab = vXX(nL).Item("VERLAG").ToString		' Verlag 412
               If sMab <> "" Then sb.Append("  412  " & sMab & vbCrLf)
               sMab = vXX(nL).Item("UMFANG").ToString		' Umfang 433
               If sMab <> "" Then sb.Append("  433  " & sMab & vbCrLf)
               sMab = vXX(nL).Item("BAND").ToString		' Bandangabe 455
               If sMab <> "" Then sb.Append("  455  " & sMab & vbCrLf)
               sMab = vXX(nL).Item("BEILAG").ToString		' Beilagen 501
               If sMab <> "" Then sb.Append("  501  " & sMab & vbCrLf)
               sMab = vXX(nL).Item("ISBN").ToString		' ISBN / EAN 501a
               If sMab <> "" Then sb.Append("  501a " & sMab & vbCrLf)
               sMab = vXX(nL).Item("ANNOT").ToString		' Annotation 705c
               If sMab <> "" Then sb.Append("  705c " & sMab & vbCrLf)
               sMab = vXX(nL).Item("SCHLW").ToString	' Schlagworte 902
               If sMab <> "" Then sb.Append("  902  " & sMab & vbCrLf)
               sw.WriteLine(sb.ToString)
               sb.Remove(0, sb.Length)
            Next nL
         End If
         sw.WriteLine("*** Ende ----------------------------------------------")
         sw.Close()
      Catch ex As Exception
         MsgBox(ex.Message & vbCrLf & "Die Datei " & sD & " kann nicht erzeugt werden!", vbExclamation, "Medien MAB2-Export")
      Finally
         Me.Cursor = Cursors.Default
      End Try
   End Sub

   ''' <summary>
   ''' Each page starts fresh and draws the title and the filter subtitle, then hands lstExport to
   ''' the helper to draw. Because lblExpFilter is never blank after activation, the subtitle is
   ''' always printed.
   ''' </summary>
   Private Sub DrPdEX_PrintPage(sender As Object, e As PrintPageEventArgs) Handles DrPdEX.PrintPage
      Dim sTitel As String
      drEX.NeueSeite(e.Graphics)
      drEX.Titel(e.Graphics)
      sTitel = Trim(lblExpFilter.Text)
      If sTitel <> "" Then
         drEX.UnterTitel(e.Graphics, "Filter: " & sTitel)
      End If
      drEX.DrExportImport(e.Graphics, lstExport)
      ' Another page is requested while hDrInfo.nS is above zero. The page-drawing call above is
      ' what changes that value.
      If hDrInfo.nS > 0 Then
         e.HasMorePages = True
      Else
         e.HasMorePages = False
      End If
   End Sub

   ''' <summary>
   ''' Runs once the job ends. It resets every shared print field, and clearing sKenn lets
   ''' cmdDruck_Click accept the next print job.
   ''' </summary>
   Private Sub DrPdEX_EndPrint(sender As Object, e As PrintEventArgs) Handles DrPdEX.EndPrint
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
