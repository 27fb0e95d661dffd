' A year-end dialog offers three actions: pruning statistics up to a chosen year, pruning readers
' up to a chosen year, and resetting this year's loan counters. Both pruning actions read a year
' from a text box and hand it to fMbnStatKill.JahrFestlegen with the code "ST" or "BN". The reset
' runs three UPDATE statements on cnDB and then refills the matching tables in dsDB. Pressing
' Enter in a year box triggers the same handler as its button.
Imports System.Data.OleDb

Public Class fMbnJahrEnd

    Private Sub fMbnJahrEnd_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        CenterToScreen()
        ' Defaults are derived from the year of dHeute: for year Y the statistics box starts at
        ' Y-5 and the reader box at Y-3.
        txtVorJahr.Text = Year(dHeute) - 5
        txtLeserJahr.Text = Year(dHeute) - 3

        ' When tab index 1 of fMikroBibN is active, only the reader cutoff remains usable, so
        ' focus moves to its box.
        If fMikroBibN.tbMbN.SelectedIndex = 1 Then
            'MBS
            cmdJM.Enabled = False
            cmdStatKill.Enabled = False
            txtVorJahr.Enabled = False
            cmdEntlHeuer0.Enabled = False
            txtLeserJahr.Select()
        End If

    End Sub

    Private Sub cmdRet_Click(sender As Object, e As EventArgs) Handles cmdRet.Click
        Me.Close()
    End Sub

    Private Sub cmdJM_Click(sender As Object, e As EventArgs) Handles cmdJM.Click

        MsgBox("Bitte wählen Sie die entsprechenden Schaltflächen" & vbCrLf _
                & "im Bereich 'Mahnung, Statistik'", vbOKOnly + vbInformation, "Jahresabschluss")

    End Sub

    Private Sub cmdStatKill_Click(sender As Object, e As EventArgs) Handles cmdStatKill.Click

        Dim iBisJ As Integer

        ' Resets the pink colour set by the KeyDown handler, marking the entry as taken.
        txtVorJahr.BackColor = cGRAUH

        Try
            ' CInt throws on text such as "abc", and the handler then stops before JahrFestlegen
            ' is called; numeric text such as "2019.6" is rounded to 2020 rather than rejected.
            iBisJ = CInt(txtVorJahr.Text)
        Catch ex As Exception
            MsgBox("Sie müssen für das Jahr eine gültige Zahl eingeben!" & vbCrLf _
                   & "Bitte korrigieren Sie die Eingabe", vbExclamation, "Die Jahreszahl ist ungültig (4)")
            Exit Sub
        End Try

        fMbnStatKill.JahrFestlegen("ST", iBisJ, "JA")

    End Sub

    Private Sub cmdEntlHeuer0_Click(sender As Object, e As EventArgs) Handles cmdEntlHeuer0.Click

        Dim Msg As String
        Dim sSQL As String
        Dim bFehler As Boolean = False

        Msg = "Wollen Sie die Entlehnungen für das laufende Jahr" & vbCrLf _
                & "für Benutzer und Medien auf Null setzen?"

        ' Answering No leaves both the database and dsDB untouched.
        If MsgBox(Msg, vbYesNo + vbQuestion, "Statistikdaten zurückstellen") = vbNo Then Exit Sub

        Me.Cursor = Cursors.WaitCursor

        'Leser
        sSQL = "UPDATE tLeser SET LENTLJ = 0;"

        ' Each UPDATE has its own Try, so a failure shows a message and sets bFehler but does not
        ' stop the following statements from running.
        Try

            Using cmd As OleDbCommand = New OleDbCommand(sSQL, cnDB)
                cmd.ExecuteNonQuery()
            End Using

        Catch ex As Exception
            bFehler = True
            Msg = "Fehler beim Zurückstellen der Leserdaten"
            MsgBox(ex.Message, vbCritical, Msg)
            Me.Cursor = Cursors.Default
        End Try

        'Bücher
        sSQL = "UPDATE tBuch SET ENTLJ = 0;"

        Try
            Using cmd As OleDbCommand = New OleDbCommand(sSQL, cnDB)
                cmd.ExecuteNonQuery()
            End Using

        Catch ex As Exception
            bFehler = True
            Msg = "Fehler beim Zurückstellen der Buchdaten"
            MsgBox(ex.Message, vbCritical, Msg)
            Me.Cursor = Cursors.Default
        End Try

        'Zentrale Daten
        sSQL = "UPDATE tCfg SET BIBENTL = 0 WHERE CFGIX=1;"

        ' Only the configuration row with CFGIX=1 has its total reset.
        Try
            Using cmd As OleDbCommand = New OleDbCommand(sSQL, cnDB)
                cmd.ExecuteNonQuery()
            End Using

        Catch ex As Exception
            bFehler = True
            Msg = "Fehler beim Zurückstellen der geamten Entlehnungen"
            MsgBox(ex.Message, vbCritical, Msg)
            Me.Cursor = Cursors.Default
        End Try

        ' Refills the in-memory copies so the forms show the zeroed counters; sLNr and the
        ' argument to BuchdatenInVBuch are set to "0" before those routines run, while tBen and
        ' tMed are only cleared here.
        Try
            'Entlehnungen
            dsDB.Tables("tEntl").Clear()
            daEntl.Fill(dsDB.Tables("tEntl"))

            'tLes, tBen, VLes
            sLNr = "0"
            LeserdatenInVLes()

            'Lesertabellen neu laden
            dsDB.Tables("tLes").Clear()
            daLes.Fill(dsDB.Tables("tLes"))
            dsDB.Tables("tBen").Clear()

            'tBuch, tBen, VBuch
            BuchdatenInVBuch("0")

            'Buchtabellen neu laden
            dsDB.Tables("tBuch").Clear()
            daBuch.Fill(dsDB.Tables("tBuch"))
            dsDB.Tables("tMed").Clear()

        Catch ex As Exception
            bFehler = True
            MsgBox(ex.Message, vbCritical, "Fehler in cmdEntlHeuer0()")
            Me.Cursor = Cursors.Default
        End Try

        Me.Cursor = Cursors.Default

        ' The success message appears only if none of the four Try blocks caught an error.
        If bFehler Then Exit Sub

        Msg = "Anzahl der Entlehnungen im heurige Jahr auf 0 gesetzt"

        MsgBox(Msg, vbInformation, "Entlehnungen heuer gelöscht")

    End Sub

    Private Sub cmd1JahresLeser_Click(sender As Object, e As EventArgs) Handles cmd1JahresLeser.Click

        Dim iBisJ As Integer

        Try
            iBisJ = CInt(txtLeserJahr.Text)
        Catch ex As Exception
            MsgBox("Sie müssen für das Jahr eine gültige Zahl eingeben!" & vbCrLf _
                   & "Bitte korrigieren Sie die Eingabe", vbExclamation, "Die Jahreszahl ist ungültig (4)")
            Exit Sub
        End Try

        fMbnStatKill.JahrFestlegen("BN", iBisJ, "JA")

    End Sub

    Private Sub txtVorJahr_KeyDown(sender As Object, e As KeyEventArgs) Handles txtVorJahr.KeyDown

        txtVorJahr.BackColor = cROSA

        ' Enter goes through the same validation and call as clicking the button.
        If e.KeyCode = Keys.Enter Then cmdStatKill_Click(sender, e)

    End Sub

    Private Sub txtLeserJahr_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLeserJahr.KeyDown

        txtLeserJahr.BackColor = cROSA

        If e.KeyCode = Keys.Enter Then cmd1JahresLeser_Click(sender, e)

    End Sub

End Class
