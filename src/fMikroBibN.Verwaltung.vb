' Backs the administration tab of the main form. It extends or ends the current promotion through
' updates on tAkt, and it validates fee base data before replacing the single row in tGeb. It
' loads promotion, fee and library settings into the controls, prints library information, exports
' all database tables as text files, and opens the related dialogs. All SQL runs on the shared
' connection cnDB. Promotion and fee values used at runtime come from globals such as flAktion,
' fEinGeb and nKulanz, which these handlers never update, so saved changes only take effect after
' a restart. Print handlers share hDrInfo, drDR and DrPdDR, and a non-empty hDrInfo.sKenn means a
' print job is running.
Option Explicit On
Imports System.IO
Partial Public Class fMikroBibN
    Inherits System.Windows.Forms.Form

#Region "Aktion"

    Private Sub cmdAktWeiter_Click(sender As Object, e As EventArgs) Handles cmdAktWeiter.Click
        Dim sSql, sdAktEnd, sAktEnd As String, dAktEnd, dNeu As Date

        ' The current end date is read back from the text box that ZeigeAktion filled from tAkt.
        dAktEnd = CDate(txtAktEnd.Text)
        ' InputBox returns an empty string on Cancel, so CDate fails and cancelling takes the same
        ' path as an invalid date.
        sAktEnd = InputBox("Bitte geben Sie für das Ende der Aktion" & vbNewLine _
                          & "ein neues Datum ein", "Neues Aktionsende", "")
        Try
            dNeu = CDate(sAktEnd)
            sdAktEnd = DbDatum(dNeu)
        Catch ex As Exception
            MsgBox("Sie haben kein gültiges Datum eingegeben!" & vbNewLine _
                   & "Die Aktion wird nicht verlängert!", MsgBoxStyle.Critical, "Aktion kann nicht verlängert werden")
            Err.Clear()
            Exit Sub
        End Try
        ' The new date must be strictly later; with a current end of 31.3., entering 31.3. is
        ' refused and 1.4. is accepted.
        If dNeu <= dAktEnd Then
            MsgBox("Das neue Datum für das Ende der Aktion muss" & vbNewLine _
                   & "nach dem bisherigen Aktionsende liegen!" & vbNewLine _
                   & "Die Aktion wird nicht verlängert!", MsgBoxStyle.Critical, "Aktion kann nicht verlängert werden")
            Err.Clear()
            Exit Sub

        End If
        ' The UPDATE has no WHERE clause and changes every row of tAkt; ZeigeAktion only ever
        ' reads the first row, so the table is used as a single record.
        sSql = "UPDATE tAkt SET AKTEND=" & sdAktEnd & ";"

        Try
            Using com As New OleDb.OleDbCommand(sSql, cnDB)
                com.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Ändern der Aktionsdaten")
            Exit Sub
        End Try

        ' Only the text box is updated; flAktion and the other loaded promotion values stay
        ' unchanged until the next start.
        txtAktEnd.Text = dNeu.ToShortDateString
        MsgBox("Die Verlängerung der aktuellen Aktion" & vbNewLine _
               & "wird erst ab dem nächsten" & vbNewLine _
               & vbNewLine _
               & "NEUSTART von MikroBibN wirksam!", MsgBoxStyle.Information, "Aktion verlängern")
    End Sub

    Private Sub cmdAktEnd_Click(sender As Object, e As EventArgs) Handles cmdAktEnd.Click
        Dim sSql, sDat As String
        ' Any answer other than No continues; the dialog offers only Yes and No.
        If MsgBox("Sind Sie Sicher, dass Sie die aktuelle Aktion " & vbNewLine _
                  & "mit dem heutigen Datum beenden wollen?", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Aktion beenden") = MsgBoxResult.No Then Exit Sub
        ' Ending writes the fixed date 1.1.2000 as both start and end, together with the name
        ' 'keine Aktion'; AKTAKT is not touched.
        sDat = DbDatum(CDate("1.1.2000"))
        sSql = "UPDATE tAkt SET AKTNAM='keine Aktion',AKTSTART=" & sDat & ",AKTEND=" & sDat & ";"
        Try
            Using com As New OleDb.OleDbCommand(sSql, cnDB)
                com.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Speichern der Aktionsdaten")
            Exit Sub
        End Try
        MsgBox("Die Beendigung der Aktion wird erst ab dem nächsten" & vbNewLine _
               & "NEUSTART dieses Programmes wirksam!", MsgBoxStyle.Information, "Neue Aktion speichern")

    End Sub

#End Region

#Region "Gebühren"

    Private Sub cmdJKG_Click(sender As Object, e As EventArgs) Handles cmdJKG.Click
        MsgBox("Zum Bezahlen einer Zeitkarte wechseln Sie Bitte" & vbNewLine _
               & "zur Registerkarte 'Benutzer' und drücken Sie dort" & vbNewLine _
               & "nach der Auswahl des entsprechenden Benutzeres" & vbNewLine _
               & "die Schaltfläche 'Zeitkarte bezahlen'.", MsgBoxStyle.Information, "Zeitkarte bezahlen")

    End Sub

#End Region

#Region "Ogr-Ma"

    Private Sub cmdOgrMa_Click(sender As Object, e As EventArgs) Handles cmdOgrMa.Click

        fMbnOgrMa.ShowDialog()

    End Sub

#End Region

#Region "Systemdaten"

    Private Sub cmdSysGeb_Click(sender As Object, e As EventArgs) Handles cmdSysGeb.Click
        fMbnSys.ShowDialog()
    End Sub

    Private Sub cmdAkGebExp_Click(sender As Object, e As EventArgs) Handles cmdAkGebExp.Click
        Dim sKonfPath As String

        ' Export and import both use the Konf folder below the executable's directory; only the
        ' mode string passed to ExpImp differs.
        sKonfPath = My.Application.Info.DirectoryPath & "\Konf\"
        fMbnAkGebSp.ExpImp("exp", sKonfPath)

    End Sub

    Private Sub cmdAkGebImp_Click(sender As Object, e As EventArgs) Handles cmdAkGebImp.Click
        Dim sKonfPath As String

        sKonfPath = My.Application.Info.DirectoryPath & "\Konf\"
        fMbnAkGebSp.ExpImp("imp", sKonfPath)

    End Sub

#End Region

#Region "Systemdaten - Reiter Gebühren"

    Private Sub cmdSavGebBasis_Click(sender As Object, e As EventArgs) Handles cmdSavGebBasis.Click
        Dim sB As New System.Text.StringBuilder("", 1000)
        ' bStr stays True until a field fails, and it also decides whether a line break is needed
        ' before the next error text.
        Dim bStr As Boolean = True
        Dim fEin, fJk As Double
        Dim nKulanz, nGebZr1 As Integer
        ' The defaults are overwritten by each valid field, and any invalid field aborts before
        ' the SQL is built, so the defaults never reach the database.
        Dim sEinGeb As String = "1"
        Dim sJkGeb As String = "10"
        Dim sKulanz As String = "0"
        Dim sGebZr1 As String = "1"
        Dim sNoEuro As String = "False"
        Dim sVoraus As String = "True"
        Dim sSql, sSql2, sMeld As String

        If Not Betrag(txtEinGeb, fEin) Then
            sB.Append("Die Einschreibgebühr ist ungültig!")
            bStr = False
        Else
            ' The SQL literal comes from DezimalPunkt applied to the text box; the parsed fEin
            ' only serves Betrag's validity check.
            sEinGeb = DezimalPunkt(txtEinGeb)
        End If

        If Not Betrag(txtJkGeb, fJk) Then
            If Not bStr Then sB.Append(vbNewLine)
            sB.Append("Die Gebühr für die Zeitkarte ist ungültig!")
            bStr = False
        Else
            sJkGeb = DezimalPunkt(txtJkGeb)
        End If

        ' PositiveZahl validates both period fields, and the resulting integers are written as
        ' plain numbers.
        If Not PositiveZahl(txtKulanz, nKulanz) Then
            If Not bStr Then sB.Append(vbNewLine)
            sB.Append("Der Kulanzzeitraum ist ungültig!")
            bStr = False
        Else
            sKulanz = CStr(nKulanz)
        End If

        If Not PositiveZahl(txtGebZr1, nGebZr1) Then
            If Not bStr Then sB.Append(vbNewLine)
            sB.Append("Der Gebührenzeitraum 1 ist ungültig!")
            bStr = False
        Else
            sGebZr1 = CStr(nGebZr1)
        End If

        ' If, for example, the card fee and the Kulanz field are both invalid, the message shows
        ' those two lines followed by the closing line.
        If Not bStr Then
            sB.Append(vbNewLine)
            sB.Append("Die Daten werden nicht gespeichert!")
            MsgBox(sB.ToString, MsgBoxStyle.Exclamation, "Unvollständige Gebühren-Grunddaten")
            Exit Sub

        End If

        ' Boolean.ToString yields True or False, and these are placed unquoted in the INSERT as
        ' the values for NOEURO and VORAUS.
        sNoEuro = chkNoEuro.Checked.ToString
        sVoraus = chkVoraus.Checked.ToString

        ' Deleting first and then inserting keeps tGeb at exactly one row of base data.
        sSql2 = "DELETE FROM tGeb;"
        sSql = "INSERT INTO tGeb (KULANZ,VORAUS,EINGEB,JKGEB,NOEURO,GEBZR1)  VALUES (" _
                & sKulanz & "," & sVoraus & "," & sEinGeb & "," & sJkGeb & "," & sNoEuro & "," & sGebZr1 & ");"


        Try
            Using com As New OleDb.OleDbCommand(sSql2, cnDB)
                com.ExecuteNonQuery()
            End Using

            Using com As New OleDb.OleDbCommand(sSql, cnDB)
                com.ExecuteNonQuery()
            End Using
            ' After a successful save, all four fields are reset to the normal background colour
            ' cVRL.
            txtEinGeb.BackColor = cVRL
            txtJkGeb.BackColor = cVRL
            txtKulanz.BackColor = cVRL
            txtGebZr1.BackColor = cVRL

            sMeld = "Achtung!" & vbNewLine _
                    & "Die gespeicherten Änderungen werden erst " & vbNewLine _
                    & "nach einem NEUSTART von MikroBibN wirksam!"
            MsgBox(sMeld, MsgBoxStyle.Information, "ACHTUNG!")
        Catch ex As Exception
            sMeld = "Fehler beim Speichern der Gebühren-Basisdaten"
            MsgBox(ex.Message, MsgBoxStyle.Critical, sMeld)
            Exit Sub
        End Try

    End Sub

    Private Sub cmdDruckGebBasis_Click(sender As Object, e As EventArgs) Handles cmdDruckGebBasis.Click

        ' A non-empty sKenn marks a running print job; this handler sets it just before printing,
        ' so a second start is refused here.
        If Not (hDrInfo.sKenn = "") Then
            MsgBox("Es ist noch ein Druckvorgang aktiv." & vbNewLine &
                   "Bitte warten Sie bis der Ausdruck beendet ist und starten Sie dann den Druck neuerlich.",
                   MsgBoxStyle.Exclamation, "Drucker besetzt")
            Exit Sub
        End If

        ' nSMax is preset to 1, and a value below 1 after the dialog closes is treated as
        ' cancellation.
        hDrInfo.nLang = -1
        hDrInfo.nSMax = 1
        ' The library fields are reloaded before the print dialog opens.
        BibliotheksDatenAnzeigen()
        fMbnDruck.Text = "Gebühren Basisdaten drucken"
        fMbnDruck.ShowDialog()
        If hDrInfo.nSMax < 1 Then
            MsgBox("Der Druck wurde Abgebrochen!", MsgBoxStyle.Exclamation, "Drucken")
            Exit Sub
        End If

        drDR.sDrTitel = "Bibliotheksinformationen"
        drDR.bQuer = False

        ' sKenn is set only after the cancel check, so a cancelled dialog leaves the printer
        ' marked free.
        hDrInfo.sKenn = "Bibliotheksdaten"
        drDR.DruckerEinstellen(DrPdDR)
        DrPdDR.Print()


    End Sub

#End Region

#Region "Systemdaten - Reiter Aktion"

    ''' <summary>
    ''' flAktion decides the editing mode. With an active promotion, only extend and end are
    ''' enabled. Otherwise name, start and end are editable and saving is enabled. The stored values
    ''' are then loaded from tAkt in either case.
    ''' </summary>
    Private Sub ZeigeAktion()
        Dim sSql As String

        If flAktion Then
            lblAkt.Text = "Aktion aktiv"
            lblAkt.BackColor = cROT
            lblAkt.ForeColor = Color.Yellow
            txtAktName.BackColor = cROT
            txtAktName.ForeColor = Color.Yellow
            cmdAktEnd.Enabled = True
            cmdAktWeiter.Enabled = True
            cmdAktSav.Enabled = False
            txtAktName.Enabled = False
            txtAktAnf.Enabled = False
            txtAktEnd.Enabled = False
        Else
            lblAkt.Text = "Keine Aktion aktiv"
            lblAkt.BackColor = cGRAUH
            lblAkt.ForeColor = Color.Black
            txtAktName.BackColor = cGRAUH
            txtAktName.ForeColor = Color.Black
            cmdAktEnd.Enabled = False
            cmdAktWeiter.Enabled = False
            cmdAktSav.Enabled = True
            txtAktName.Enabled = True
            txtAktAnf.Enabled = True
            txtAktEnd.Enabled = True
        End If

        ' Only the first row is read; if tAkt is empty, the text boxes keep their previous
        ' contents.
        sSql = "SELECT AKTNAM,AKTSTART,AKTEND,AKTAKT FROM tAkt;"
        Using com As New OleDb.OleDbCommand(sSql, cnDB)
            Dim dr As OleDb.OleDbDataReader
            dr = com.ExecuteReader
            If dr.HasRows Then
                dr.Read()
                txtAktName.Text = CStr(dr.Item("AKTNAM"))
                txtAktAnf.Text = CStr(dr.Item("AKTSTART"))
                txtAktEnd.Text = CStr(dr.Item("AKTEND"))
            End If
            dr.Close()
        End Using

    End Sub

#End Region

#Region "Systemdaten - Reiter Gebühren"

    ''' <summary>
    ''' Fills the fields from the globals loaded at start, not from tGeb, so values saved by
    ''' cmdSavGebBasis_Click only appear here after a restart.
    ''' </summary>
    Private Sub ZeigeGebBasis()

        If flNoEuro Then chkNoEuro.Checked = True Else chkNoEuro.Checked = False
        If flVoraus Then chkVoraus.Checked = True Else chkVoraus.Checked = False
        ' The format always shows two decimals, for example 2.5 becomes 2.50 and 0 becomes 0.00.
        txtEinGeb.Text = Format(fEinGeb, "##0.00")
        txtEinGeb.BackColor = cVRL
        txtJkGeb.Text = Format(fJkGeb, "##0.00")
        txtJkGeb.BackColor = cVRL
        txtKulanz.Text = nKulanz.ToString
        txtKulanz.BackColor = cVRL
        txtGebZr1.Text = nGebZr1.ToString
        txtGebZr1.BackColor = cVRL

    End Sub

#End Region

#Region "Systemdaten - Restart"

    Private Sub cmdRes_Click(sender As Object, e As EventArgs) Handles cmdRes.Click

        fMbnRes.ShowDialog()

    End Sub

#End Region

#Region "Systemdaten - Freie Nummern"

    Private Sub cmdFreieNummern_Click(sender As Object, e As EventArgs) Handles cmdFreieNummern.Click

        ' The free-number display colours are reset before the dialog opens.
        FreinumNormalfarbe()
        fMbnFreiNum.ShowDialog()

    End Sub

#End Region

#Region "Systemdaten - Autorenliste"

    Private Sub cmdAutorList_Click(sender As System.Object, e As System.EventArgs) Handles cmdAutorenListe.Click

        fMbnAutor.ShowDialog()

    End Sub

#End Region

#Region "Systemdaten - Passwort"

    Private Sub cmdPwU_Click(sender As Object, e As EventArgs) Handles cmdPwU.Click
        ' The same password dialog serves both cases; the checkbox is set before ShowDialog, so
        ' the dialog sees the chosen mode when it opens.
        fMbnPassw.chkPW.Checked = False ' Benutzer
        fMbnPassw.ShowDialog()

    End Sub

    Private Sub cmdPwA_Click(sender As Object, e As EventArgs) Handles cmdPwA.Click
        fMbnPassw.chkPW.Checked = True  ' Administrator
        fMbnPassw.ShowDialog()

    End Sub

#End Region

#Region "Systemdaten - Jahresabschluss"

    Private Sub cmdJahrAb_Click(sender As Object, e As EventArgs) Handles cmdJahrAb.Click

        fMbnJahrEnd.ShowDialog()

    End Sub

#End Region

#Region "Systemdaten - Inventur"

    Private Sub cmdInventur_Click(sender As Object, e As EventArgs) Handles cmdInventur.Click

        fMbnInventur.ShowDialog()

    End Sub

#End Region

#Region "Systemdaten - Auslagerung"

    Private Sub cmdAuslagern_Click(sender As Object, e As EventArgs) Handles cmdAuslagern.Click

        fMbnAusgelagert.ShowDialog()


    End Sub

#End Region

#Region "Systemdaten - Export"

    ''' <summary>
    ''' Only shows information; the second, detailed message appears only when the user answers Yes.
    ''' </summary>
    Private Sub cmdExcel_Click(sender As Object, e As EventArgs) Handles cmdExcel.Click
        Dim sMeld As String

        sMeld = "Verwenden Sie für einen Export der Bibliotheksdaten nach Excel" & vbNewLine _
                & "die Schaltfläche [Datenexport]." & vbNewLine _
                & vbNewLine _
                & "Wollen Sie mehr zum Export der Daten nach Excel erfahren," & vbNewLine _
                & "dann drücken sie 'Ja'."

        If MsgBox(sMeld, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Exel Export") = MsgBoxResult.No Then Exit Sub

        sMeld = "Der Datenexport erzeugt für jede Tabelle in der Datenbank" & vbNewLine _
                & "eine Textdatei mit der Erweiterung '.txt'. Die Werte der einzelnen" & vbNewLine _
                & "Spalten sind durch ein Tab-Zeichen getrennt." & vbNewLine _
                & "Öffnen Sie die gewünschte Datei durch einen Doppelklick," & vbNewLine _
                & "markieren Sie alle Einträge z.B. mit '<Strg> a' und kopieren" & vbNewLine _
                & "Sie die Daten z.B. mit '<Strg> c' in die Zwischenablage." & vbNewLine _
                & "Von dort können Sie die Daten problemlos z.B. mit '<Strg> v'" & vbNewLine _
                & "in Excel oder Word einfügen." & vbNewLine _
                & vbNewLine _
                & "Der direkte Export in Excel braucht sehr lange!" & vbNewLine _
                & "Der hier vorgeschlagene Weg ist erheblich schneller." & vbNewLine _
                & "Er funktioniert auch unter OpenOffice und vielen anderen Programmen."

        MsgBox(sMeld, MsgBoxStyle.Information, "Exel Export")
    End Sub

    Private Sub cmdExport_Click(sender As Object, e As EventArgs) Handles cmdExport.Click
        Dim sMeld, sExpPath As String

        sMeld = "Alle Tabellen der Datenbank MikroBibN.mdb werden exportiert. " & vbNewLine _
              & "Der Export erfolgt in Form von Textdateien in ein Unterverzeichnis """ _
              & "\Exp"" unter dem Verzeichnis der Datenbank." _
              & " Für jede Tabelle wird eine eigene Datei mit dem Namen der Tabelle" _
              & " und der Erweiterung "".txt"" angelegt. Vorhandene Dateien mit gleichem " _
              & "Namen werden ohne Warnung überschrieben. Die Inhalte der einzelnen " _
              & "Felder sind durch das Zeichen <Tab> getrennt. Die 1. Zeile in jeder " _
              & "Datei enthält die Namen der Felder." & vbNewLine _
              & "Der Export kann etwas dauern." & vbNewLine _
              & vbNewLine _
              & "Wollen Sie den Export jetzt starten ?"

        Try
            ' The question is inside the Try, so the Finally block also restores the cursor when
            ' the user answers No.
            If MsgBox(sMeld, MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Datenbank Export") = MsgBoxResult.No Then Exit Sub

            Cursor = Cursors.WaitCursor

            Dim sVz As String = Path.GetDirectoryName(sDbFil)
            ' Export files go into the Exp folder next to the database file sDbFil.
            sExpPath = Path.GetDirectoryName(sDbFil) & "\Exp"

            Dim dirInfo As DirectoryInfo = New IO.DirectoryInfo(sExpPath)
            ' DirectoryInfo.Create does nothing if the folder already exists, so repeated exports
            ' reuse it.
            dirInfo.Create()

            ' The tables are exported in this fixed order; the first exception skips the remaining
            ' exports, and files already written stay in place.
            BuchExport(sExpPath)
            AutorExport(sExpPath)
            SysExport(sExpPath)
            OgrExport(sExpPath)
            MedArtExport(sExpPath)
            LeserExport(sExpPath)
            PlzExport(sExpPath)
            LgrExport(sExpPath)
            StatExport(sExpPath)
            ResExport(sExpPath)
            GebExport(sExpPath)
            AktExport(sExpPath)
            CfgExport(sExpPath)
            BuchLagerExport(sExpPath)


            sMeld = "Der Datenexport wurde erfolgreich abgeschlossen"
            MsgBox(sMeld, MsgBoxStyle.Information, "Datenbank Export")
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in cmdExport")
            Exit Sub
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

#End Region

#Region "Systemdaten - JahrAb - Küllanzzeit ablaufend"

    Private Sub cmdJkEnd_Click(sender As Object, e As EventArgs) Handles cmdJkEnd.Click

        fMbnZkAus.ShowDialog()

    End Sub

#End Region

#Region "Systemdaten - JahrAb - Mahnliste E-Book"

    Private Sub cmdEBook_Click(sender As Object, e As EventArgs) Handles cmdEBook.Click

        ' The E-Book reminder list is labelled with today's date in parentheses, taken from
        ' dHeute.
        fMbnMahn.MahnlisteErstellen("E-Book", "(" & dHeute.ToShortDateString & ")")

    End Sub

#End Region

#Region "Systemdaten Bibliothek - eigene Orte"

    Private Sub cmdLgrOrt_Click(sender As Object, e As EventArgs) Handles cmdLgrOrt.Click
        fMbnLgrOrt.OrtLgrAnzeigen(7)

    End Sub


#End Region

#Region "Systemdaten - Bibliothek - Bibliotheksdaten"

    ''' <summary>
    ''' Clearing first ensures that columns which are NULL in tCfg show as empty instead of keeping
    ''' earlier values.
    ''' </summary>
    Private Sub BibliotheksFelderLeeren()
        txtBibBez.Text = ""
        txtBibOrt.Text = ""
        txtBibAdr.Text = ""
        txtBibTel1.Text = ""
        txtBibTel2.Text = ""
        txtBibMail.Text = ""
        txtBibWeb.Text = ""
        txtBkz.Text = ""
        txtTma.Text = ""
        txtEBookKenn.Text = ""
        txtTraeger.Text = ""
        txtBibBem.Text = ""

        lblVersion.Text = ""
        lblVersDat.Text = ""
        lblInst.Text = ""
        chkDruck.Checked = False
        chkDruckV.Checked = False
        chkInet.Checked = False
    End Sub

    Private Sub BibliotheksFelderZugang()

        ' Only the locking case is handled; when bMitA is False, nothing is changed, so the fields
        ' keep their current read-only state.
        If bMitA Then
            txtBibBez.ReadOnly = True
            txtBibOrt.ReadOnly = True
            txtBibAdr.ReadOnly = True
            txtBibTel1.ReadOnly = True
            txtBibTel2.ReadOnly = True
            txtBibMail.ReadOnly = True
            txtBibWeb.ReadOnly = True
            txtBkz.ReadOnly = True
            txtTma.ReadOnly = True
            txtTraeger.ReadOnly = True
            txtBibBem.ReadOnly = True
            chkDruck.Enabled = False
            chkDruckV.Enabled = False
            chkInet.Enabled = False
        End If

    End Sub


    ''' <summary>
    ''' tCfg is read in CFGIX order. The first row holds the library details. The second row reuses
    ''' the same columns for version, version date, installation text and option flags, so the
    ''' column names do not describe the second row's contents.
    ''' </summary>
    Private Sub BibliotheksDatenAnzeigen()
        Dim sSql As String
        Dim nBkz As Integer


        BibliotheksFelderLeeren()

        sSql = "SELECT BIBBEZ,BIBORT,BIBADR,BIBTEL,BIBTEL2,BIBMAIL,BIBWEB,BKZ,TMA,TRAEGER,BIBBEM " _
             & "FROM tCfg ORDER BY CFGIX;"
        Using com As New OleDb.OleDbCommand(sSql, cnDB)
            Dim dr As OleDb.OleDbDataReader
            dr = com.ExecuteReader
            If dr.HasRows Then
                dr.Read() ' 1. Datensatz lesen
                ' BIBBEZ is the only column read without a DBNull check.
                txtBibBez.Text = CStr(dr.Item("BIBBEZ"))

                If Not IsDBNull(dr.Item("BIBORT")) Then txtBibOrt.Text = CStr(dr.Item("BIBORT"))
                If Not IsDBNull(dr.Item("BIBADR")) Then txtBibAdr.Text = CStr(dr.Item("BIBADR"))
                If Not IsDBNull(dr.Item("BIBTEL")) Then txtBibTel1.Text = CStr(dr.Item("BIBTEL"))
                If Not IsDBNull(dr.Item("BIBTEL2")) Then txtBibTel2.Text = CStr(dr.Item("BIBTEL2"))
                If Not IsDBNull(dr.Item("BIBMAIL")) Then txtBibMail.Text = CStr(dr.Item("BIBMAIL"))
                If Not IsDBNull(dr.Item("BIBWEB")) Then txtBibWeb.Text = CStr(dr.Item("BIBWEB"))
                If Not IsDBNull(dr.Item("BKZ")) Then txtBkz.Text = CStr(dr.Item("BKZ"))
                If Not IsDBNull(dr.Item("TMA")) Then txtTma.Text = CStr(dr.Item("TMA"))
                If Not IsDBNull(dr.Item("TRAEGER")) Then txtTraeger.Text = CStr(dr.Item("TRAEGER"))
                If Not IsDBNull(dr.Item("BIBBEM")) Then txtBibBem.Text = CStr(dr.Item("BIBBEM"))

                dr.Read() ' 2. Datensatz lesen
                ' From here on, the columns belong to the second row: BIBORT is the version,
                ' BIBADR the version date and BIBTEL the installation text.
                If Not IsDBNull(dr.Item("BIBORT")) Then lblVersion.Text = CStr(dr.Item("BIBORT"))
                If Not IsDBNull(dr.Item("BIBADR")) Then lblVersDat.Text = CStr(dr.Item("BIBADR"))
                If Not IsDBNull(dr.Item("BIBTEL")) Then lblInst.Text = CStr(dr.Item("BIBTEL"))
                If Not IsDBNull(dr.Item("BIBTEL2")) Then
                    ' An option is checked only when its column holds exactly drucken or internet;
                    ' any other value leaves it unchecked, as cleared above.
                    If CStr(dr.Item("BIBTEL2")) = "drucken" Then chkDruck.Checked = True
                End If
                If Not IsDBNull(dr.Item("BIBMAIL")) Then
                    If CStr(dr.Item("BIBMAIL")) = "internet" Then chkInet.Checked = True
                End If
                If Not IsDBNull(dr.Item("BIBWEB")) Then
                    If CStr(dr.Item("BIBWEB")) = "drucken" Then chkDruckV.Checked = True
                End If
                ' BKZ of the second row is the E-Book identifier; 0 or NULL shows an empty field,
                ' while 5 shows 5.
                nBkz = 0
                If Not IsDBNull(dr.Item("BKZ")) Then nBkz = CInt(dr.Item("BKZ"))
                If nBkz > 0 Then
                    txtEBookKenn.Text = CStr(nBkz)
                Else
                    txtEBookKenn.Text = ""
                End If
            End If
            dr.Close()
        End Using

    End Sub

    Private Sub cmdBibSav_Click(sender As Object, e As EventArgs) Handles cmdBibSav.Click

        ' Field colours are reset before validation, so only fields that fail the new check are
        ' marked.
        BibDataNormalfarbe()
        If BibliotheksDatenOK() Then BibliotheksdatenSpeichern()

    End Sub

    Private Sub cmdBibDruck_Click(sender As Object, e As EventArgs) Handles cmdBibDruck.Click


        ' Same busy check and dialog sequence as cmdDruckGebBasis_Click, but here the fee fields
        ' are refreshed before the dialog opens.
        If Not (hDrInfo.sKenn = "") Then
            MsgBox("Es ist noch ein Druckvorgang aktiv." & vbNewLine &
                   "Bitte warten Sie bis der Ausdruck beendet ist und starten Sie dann den Druck neuerlich.",
                   MsgBoxStyle.Exclamation, "Drucker besetzt")
            Exit Sub
        End If

        hDrInfo.nLang = -1
        hDrInfo.nSMax = 1
        ZeigeGebBasis()
        fMbnDruck.Text = "Bibliotheksdaten drucken"
        fMbnDruck.ShowDialog()
        If hDrInfo.nSMax < 1 Then
            MsgBox("Der Druck wurde Abgebrochen!", MsgBoxStyle.Exclamation, "Drucken")
            Exit Sub
        End If

        drDR.sDrTitel = "Bibliotheksinformationen"
        drDR.bQuer = False

        hDrInfo.sKenn = "Bibliotheksdaten"
        drDR.DruckerEinstellen(DrPdDR)
        DrPdDR.Print()


    End Sub

#End Region

End Class
