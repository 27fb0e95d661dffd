Public Class fMbnAkGebSp
    Dim sExIm As String
    Dim sPfd As String                                          ' Nimmt das Verzeichnis der Datei auf (Import und Export)

    ' Übergabeparameter sind : "exp" für einen Export und "imp" für einen Import,
    '   "sPfad" den Pfad für die zu importierende oder zu exportierende Datei!
    Public Sub ExpImp(sExpImp As String, sPfad As String)
        ' Using Me disposes the form once ShowDialog returns, so each instance serves a single
        ' call.
        Using Me
            sExIm = sExpImp
            sPfd = sPfad                                        ' Verzeichnis des Datenbankzugriffes

            Me.ShowDialog()
        End Using
    End Sub

    Private Sub fMbnAkGebSp_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sInf As String = ""

        Me.CenterToParent()


        txtDateiName.Text = ""
        If sExIm = "exp" Then
            Me.Text = " Aktionsgebühren exportieren"
            cmdExImp.Text = "Exportieren"
            sInf = "Geben Sie hier den Namen der Datei für die Aktionsgebühren ein." & vbCrLf &
                   "Ohne Dateipfad und ohne Erweiterung"
            lblInfo.Text = sInf
            lblInfo2.Visible = False
            txtDateiName.ReadOnly = False
        Else
            Me.Text = " Aktionsgebühren importieren"
            cmdExImp.Text = "Importieren"
            sInf = "Klicken Sie in das Feld um eine Datei für den" & vbCrLf &
                   "Import von Aktionsgebühren zu wählen."
            lblInfo.Text = sInf
            lblInfo2.Visible = True
            ' For import the name comes only from the file dialog, so typing is blocked.
            txtDateiName.ReadOnly = True
        End If
        txtDateiName.Select()
    End Sub

    Private Sub fMbnAkGebSp_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub txtDateiName_Click(sender As Object, e As EventArgs) Handles txtDateiName.Click
        Dim sDn As String = ""

        ' Only "imp" opens the file dialog. Load and cmdExImp_Click treat every mode other than
        ' "exp" as import.
        If sExIm = "imp" Then
            sDn = HoleImportDatei(sPfd)                         ' Erfahre den Dateinamen mithilfe eines
            txtDateiName.Text = sDn                             ' Dateirequestors.
            ' A cancelled file choice ends the whole import.
            If sDn = "" Then Me.Close()
        End If

    End Sub

    ' Button "Exportieren" oder "Importieren".
    Private Sub cmdExImp_Click(sender As Object, e As EventArgs) Handles cmdExImp.Click
        Dim sMsg As String
        Dim s As String = ""
        Dim sDN As String = ""
        Dim sInh As String = ""

        Dim alFSp As New ArrayList  ' ArrayList zur Speicherung der Zeilen aus der Exportdatei
        Dim obj As Object           ' Nimmt ein enumeriertes ArrayList-Objekt auf

        '  Export
        If sExIm = "exp" Then
            s = Trim(txtDateiName.Text)
            If s.Length < 3 Then
                sMsg = "ACHTUNG!" & vbCrLf &
                       "Im Feld für den Dateinamen muss ein Text mit" & vbCrLf &
                       "mehr als drei und ohne Sonderzeichen stehen!"
                MsgBox(sMsg, MsgBoxStyle.Information, "Dateiname fehlt")
                Exit Sub
            End If

            ' sPfd must end with a path separator, because the name is joined to it directly.
            sDN = sPfd & s & ".agt"
            If IO.File.Exists(sDN) Then
                sMsg = "Die gewünschte Exportdatei existiert bereits!" & vbCrLf &
                       "Wollen Sie sie überschreiben (Ja) oder" & vbCrLf &
                       "einen anderen Namen wählen (Nein)?"
                If MsgBox(sMsg, MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "Datei überschreiben?") = MsgBoxResult.No Then
                    txtDateiName.Select()
                    Exit Sub
                End If
            End If

            sInh = SystematikAuslesen()                         ' Gebühren aus der tSys zusammenlesen
            If sInh = "" Then Exit Sub
            sMsg = DateiSpeichern(sDN, sInh)                    ' ... und in Datei speichern

            ' Info zur Datei anzeigen
            If sMsg.StartsWith("Die") Then
                MsgBox(sMsg, MsgBoxStyle.Information, "OK")
            End If
            Me.Close()
        Else

            '  Import
            sDN = Trim(txtDateiName.Text)
            If sDN = "" Then Exit Sub

            sMsg = "ACHTUNG!" & vbCrLf &
                   "Sollen die bestehenden Aktionsgebühren" & vbCrLf &
                   " wirklich durch die Neuen ersetzt werden (Ja)" & vbCrLf &
                   " oder soll der Import beendet werden? (Nein)?"
            ' The database is changed only after the user answers Yes.
            If MsgBox(sMsg, MsgBoxStyle.YesNo Or MsgBoxStyle.Information, "Gebühren ersetzen") = MsgBoxResult.Yes Then

                alFSp = DateiAuslesen(sDN)          ' Datei zeilenweise auslesen

                ' vorhandene Einträge der Tabelle mit den Werten aus der Exportdatei aktualisieren
                For Each obj In alFSp
                    Speichern(obj)
                Next obj

                sMsg = "Die Aktionsgebühren wurden ersetzt!"
                MsgBox(sMsg, MsgBoxStyle.Information, "OK")
                Me.Close()
            End If

            Me.Close()
        End If

    End Sub
    ' Button "Abbrechen
    Private Sub cmdRet_Click(sender As Object, e As EventArgs) Handles cmdRet.Click
        Me.Close()
    End Sub

#Region "Export der Aktionsgebühren"

    '  liefert den aktuellen Namen oder "keine Aktion"
    Private Function HoleAktionsname() As String
        Dim sAn As String = "keine Aktion"
        Dim sSq = "SELECT AKTNAM From tAkt;"

        Try
            Using cmd As New OleDb.OleDbCommand(sSq, cnDB)
                ' Only the first row's AKTNAM is used. If AKTNAM is DBNull the cast throws and the
                ' catch keeps the default name.
                sAn = cmd.ExecuteScalar
                If sAn Is Nothing OrElse sAn.Length < 1 Then sAn = "keine Aktion"
            End Using
        Catch ex As Exception
            Err.Clear()
        End Try
        Return sAn
    End Function

    Private Function SystematikAuslesen() As String
        Dim sSys As String
        Dim sB1 As String                                       ' Bezeichnung1 aus tSys
        Dim sB2 As String                                       ' Bezeichnung2 aus tSys
        Dim sSql As String = "SELECT SYS,BEZB1A,BEZB2A FROM tSys ORDER BY SYS;"
        Dim sb As New Text.StringBuilder
        Dim sTb As String = vbTab
        Dim sErg As String


        sb.Clear()
        Try
            ' Header
            With sb
                .Append("*** Aktionsgebühren Export (<")
                .Append(HoleAktionsname)
                .Append(">) vom " & dHeute.ToShortDateString & " ***" & vbCrLf)
            End With

            ' Zeilen zusammensetzen und an das aktuelle Ende hängen. Daraus wird die Exportdatei
            Using cmd As New OleDb.OleDbCommand(sSql, cnDB)
                Using rDr As OleDb.OleDbDataReader = cmd.ExecuteReader

                If rDr.HasRows Then                             ' Kann ausfallen, wenn bibINI falsch konfiguriert ist.
                    While rDr.Read                              ' Für Satz 1 ff
                        ' The numeric fields are turned into text in the current culture, so the
                        ' decimal separator may be a comma. Speichern converts it back on import.
                        sSys = rDr("SYS")
                        sB1 = rDr("BEZB1A")
                        sB2 = rDr("BEZB2A")

                        sb.Append(sSys & sTb & sB1 & sTb & sB2 & vbCrLf)
                    End While

                    ' The footer is written only when rows exist. Both header and footer start
                    ' with "*", so DateiAuslesen skips them.
                    sb.Append("*** Ende der Systematiktabelle ******")
                End If
                rDr.Close()
                End Using
            End Using

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in SystematikAuslesen()")
            sb.Clear()
        Finally
            Err.Clear()                                         ' Laufzeitfehler-Variable löschen
            ' After an error the builder is cleared, so an empty string is returned and the
            ' caller writes no file.
            sErg = sb.ToString                                  ' StringBuilder in String wandeln
        End Try
        Return sErg
        ' Die ergibt den Inhalt der Exportdatei
    End Function
    '   Erstellt die Datei.
    '   Gibt die Haupt-Info zur eigenen Prozedur zurück, von der aus diese Funktion aufgerufen wurde.
    Private Function DateiSpeichern(sDN As String, sInh As String) As String
        Dim sMsg As String = "???"

        Try                                                     ' Exportdatei erstellen
            ' An existing file is overwritten. The overwrite prompt in cmdExImp_Click must
            ' therefore come first.
            Dim sw As New IO.StreamWriter(sDN)
            sw.WriteLine(sInh)
            sw.Close()
            sMsg = "Die Aktionsgebühren wurden gespeichert!"
        Catch ex As Exception
            sMsg = "! Die Aktionsgebühren konnten NICHT gespeichert werden!" & vbCrLf & ex.Message
            MsgBox(sMsg, MsgBoxStyle.Critical, "Fehlerhafte Konfiguration")
        Finally
            DateiSpeichern = sMsg
        End Try
    End Function

    Private Function HoleImportDatei(sPfad As String) As String
        Dim oFSR As New OpenFileDialog                      ' Datei-SuchDialog
        Dim sDn As String = ""

        Try
            sDn = ""
            ' The loop ends only with a chosen file or a cancel. CheckFileExists makes the dialog
            ' itself reject names that do not exist.
            Do While sDn = ""
                oFSR.Title = "Auswahl einer Aktionsgebührendatei "
                oFSR.InitialDirectory = sPfad
                oFSR.Filter = "Aktionsgebührendatei(*.agt)|*.agt"
                oFSR.CheckFileExists = True                 ' Dateiname muss existieren
                oFSR.CheckPathExists = True                 ' Pfad muss existieren

                With oFSR                                   ' (hier nicht: Mehrfachauswahl erlaubt)
                    .ShowDialog()
                    sDn = .FileName                         ' holt den kompletten Namen mit der Datei-Endung

                    If sDn = "" Then
                        MsgBox("Sie haben die Suche abgebrochen!" & vbCrLf &
                               "Der Import der Aktionsgebühren wird beendet.", MsgBoxStyle.Exclamation, "Abbruch der Suche")
                        ' Exit Function returns Nothing, which VB treats as equal to "". The
                        ' caller reads this as a cancel.
                        Exit Function
                    End If
                End With
            Loop
            Return sDn
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Datenbankfehler")
            Return ""
        End Try
    End Function

    Private Function DateiAuslesen(sDatei As String) As ArrayList
        Dim sr As New IO.StreamReader(sDatei)
        Dim s As String = ""
        Dim alFs As New ArrayList                               ' ArrayList zur Speicherung der Dateizeilen
        Do
            s = sr.ReadLine                                     ' liest EINE Zeile
            If s IsNot Nothing Then                             ' und KEINE nach dem letzten Satz!
                ' Only lines starting with "*" are dropped. Empty lines are kept and passed on to
                ' Speichern.
                If Not s.StartsWith("*") Then                   ' Der Kommentar hat einen Sternchenanfang!
                    alFs.Add(s)                                 ' Zeile in ArrayList übergeben
                End If
            End If
        Loop Until s Is Nothing
        sr.Close()
        Return alFs
    End Function

    ' Nimmt eine Zeile zur Exportdatei entgegen.
    Private Sub Speichern(sZk As String)
        Dim sAkt As String
        Dim sBez1 As String
        Dim sBez2 As String
        Dim sSql As String
        Dim sSys As String
        Dim sTb As String = vbTab
        Dim i As Integer
        Dim z As Integer
        Dim l As Integer                                        ' Länge des übergebenen Strings
        Dim bSatzDa As Boolean = True
        Dim iAnz As Int32

        If sZk = "" Then Exit Sub
        ' Die Kommata in den Zahlen durch Punkte ersetzen für Datenbank
        sAkt = Replace(sZk, ",", ".")
        l = sAkt.Length
        ' InStr is 1-based and Substring 0-based. Example "AB\t2.50\t1.00": i=3, z=8, so SYS="AB",
        ' Bez1="2.50", Bez2="1.00". An empty line is skipped. A line with fewer than two tabs makes
        ' Substring throw, and that is not caught here.
        i = InStr(1, sAkt, sTb)                                 ' Pos des ersten Tabs holen
        z = InStr(i + 1, sAkt, sTb)                             ' Pos des 2. Tabs holen
        sSys = sAkt.Substring(0, i - 1)
        sBez1 = sAkt.Substring(i, z - i - 1)                    ' Bez1 lt. Datei
        sBez2 = sAkt.Substring(z, l - z)                        ' Bez2 lt. Datei

        ' Vorhandensein des auszulesenden Satzes ermitteln
        sSql = "SELECT Count(BEZB1A) AS Anz FROM tSys WHERE SYS=?;"
        Using cmd As New OleDb.OleDbCommand(sSql, cnDB)
            cmd.Parameters.AddWithValue("@SYS", sSys)
            iAnz = cmd.ExecuteScalar
            If iAnz < 1 Then bSatzDa = False
        End Using

        If bSatzDa = True Then
            ' Satz ersetzen
            sSql = "UPDATE tSys SET BEZB1A=?,BEZB2A=? WHERE SYS=?;"

            Try                                                 ' Aktualisieren oder Hinzufügen
                Using cmd As New OleDb.OleDbCommand(sSql, cnDB)
                    ' Val returns 0 for text that does not start with a number and stops at the
                    ' first character it cannot read.
                    cmd.Parameters.AddWithValue("@BEZB1A", Val(sBez1))
                    cmd.Parameters.AddWithValue("@BEZB2A", Val(sBez2))
                    cmd.Parameters.AddWithValue("@SYS", sSys)
                    cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                MsgBox("Fehler beim Überschreiben der Tabelle tSys" & vbCrLf & Err.Number.ToString & _
                                 vbCrLf & ex.Message, MsgBoxStyle.Critical, "Fehler in Speichern()")
                Err.Clear()
            End Try
        End If
    End Sub

#End Region

End Class
