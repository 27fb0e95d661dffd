' Provides a dialog with two modes. Mode "ST" deletes statistics rows dated up to 31 December of a
' chosen year from tStat and reloads the cached table. Any other mode hands the year, with
' "Inaktiv", to fMbnMahn.MahnlisteErstellen to list users who have borrowed nothing since then.
' JahrFestlegen must be called first, because the Load handler and the button read the mode it
' stores. If sQU is "JA", the action runs at once and no dialog is shown.
Imports System.Data.OleDb

Public Class fMbnStatKill
    Dim sMM As String
    Dim nJJ As Integer
    Public Sub JahrFestlegen(sMod As String, nJX As Integer, sQU As String)
        sMM = sMod
        nJJ = nJX
        If sMod <> "ST" Then
            If sQU = "JA" Then
                Call InaktiveLeserWeg(nJX)
                Exit Sub
            End If
        Else
            If sQU = "JA" Then
                Call StatKill(nJX)
                Exit Sub
            End If
        End If
        ' The Using block disposes the form once the modal dialog closes.
        Using Me
            ShowDialog()
        End Using

    End Sub

    Private Sub fMbnStatKill_Load(sender As Object, e As EventArgs) Handles Me.Load
        CenterToScreen()
        If sMM = "ST" Then
            ' The default year is five years back for statistics and three years back for inactive
            ' users.
            txtVorJahr.Text = CStr(Year(dHeute) - 5)
        Else
            Text = "Inaktive Benutzer löschen"
            txtVorJahr.Text = CStr(Year(dHeute) - 3)
            lbbStat1S.Text = "Benutzer die seit"
            lbbStat2S.Text = "nichts entlehnt haben"
            cmdStatKill.Text = "anzeigen"
        End If
    End Sub

    Private Sub cmdRet_Click(sender As Object, e As EventArgs) Handles cmdRet.Click
        Close()
    End Sub

    Private Sub cmdStatKill_Click(sender As Object, e As EventArgs) Handles cmdStatKill.Click
        Dim nJK As Integer
        ' The grey background resets the pink that a keystroke set, marking the entry as taken.
        txtVorJahr.BackColor = cGRAUH
        Try
            ' Non-numeric text such as "abc" makes CInt throw, so the dialog stays open for a
            ' correction.
            nJK = CInt(txtVorJahr.Text)
        Catch ex As Exception
            MsgBox("Sie müssen für das Jahr eine gültige Zahl eingeben!" & vbCrLf &
                   "Bitte korrigieren Sie die Eingabe",
                   MsgBoxStyle.Exclamation, "Die Jahreszahl ist ungültig (1)")
            Exit Sub
        End Try
        If sMM = "ST" Then
            Call StatKill(nJK)
        Else
            Call InaktiveLeserWeg(nJK)
        End If
    End Sub

    Private Sub StatKill(nJK As Integer)
        Dim sSql As String
        Dim dJahr As Date
        ' Only 1980 through last year pass, so in 2025 the year 2024 is accepted and 2025 is
        ' refused.
        If nJK < 1980 Or nJK > Year(dHeute) - 1 Then
            MsgBox("Sie müssen für das Jahr eine sinnvolle Zahl eingeben!" & vbCrLf &
                   "Bitte korrigieren Sie die Eingabe",
                   MsgBoxStyle.Exclamation, "Die Jahreszahl ist ungültig (2)")
            Exit Sub
        End If
        ' For example, 2019 gives 31.12.2019, and the "<=" below includes that whole day in the
        ' deletion.
        dJahr = CDate("31.12." & nJK)
        If MsgBox("Sind Sie sicher, dass Sie alle statistischen Daten" & vbCrLf &
              "vor dem " & Format(dJahr, "dd.MM.yyy") & vbCrLf &
              "für immer löschen wollen?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Statistikdaten löschen") = MsgBoxResult.No Then Exit Sub
        sSql = "DELETE FROM tStat WHERE VERLDAT <= " & DbDatum(dJahr) & ";"

        Dim bOK As Boolean = True
        Try
            Using oCmd As New OleDbCommand(sSql, cnDB)
                oCmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            bOK = False
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Löschen der Statistikdaten")
        End Try

        ' The cached table is refilled even when the DELETE failed, so it matches the database
        ' either way.
        dsDB.Tables("tStat").Clear()
        daStat.Fill(dsDB.Tables("tStat"))
        If bOK Then MsgBox("Statistikdaten gelöscht", MsgBoxStyle.Information, "Statistik bereinigen")
        Close()
    End Sub

    Private Sub InaktiveLeserWeg(nJK As Integer)
        If nJK < 1980 Or nJK > Year(dHeute) - 1 Then
            MsgBox("Sie müssen für das Jahr eine sinnvolle Zahl eingeben!" & vbCrLf &
                   "Bitte korrigieren Sie die Eingabe",
                   MsgBoxStyle.Exclamation, "Die Jahreszahl ist ungültig (3)")
            Exit Sub
        End If
        Dim sMod As String
        Dim sJah As String
        sMod = "Inaktiv"
        sJah = nJK.ToString
        ' Both arguments are passed as strings, with the year as text.
        My.Forms.fMbnMahn.MahnlisteErstellen(sMod, sJah)
        Close()
    End Sub

    Private Sub txtVorJahr_KeyDown(sender As Object, e As KeyEventArgs) Handles txtVorJahr.KeyDown
        txtVorJahr.BackColor = cROSA
        If e.KeyCode = Keys.Enter Then
            ' Enter runs the same check and action as the button.
            Call cmdStatKill_Click(sender, e)
        End If
    End Sub
End Class
