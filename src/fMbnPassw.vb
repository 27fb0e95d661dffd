Imports System.Data.OleDb

Public Class fMbnPassw
    Private Sub fMbnPassw_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CenterToParent()
        If chkPW.Checked Then
            Text = "Neues Passwort für Bibliotheksleiter"
        Else
            Text = "Neues Passwort für Bibliotheksmitarbeiter"
        End If
        txtPW1.Text = ""
        txtPW2.Text = ""
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Dim sPW1 As String = Trim(txtPW1.Text)
        Dim sPW2 As String = Trim(txtPW2.Text)
        Dim sSQL As String
        If sPW1 = sPW2 Then
            If chkPW.Checked Then
                sSQL = "UPDATE tCfg SET PWADMIN=?;"
            Else
                sSQL = "UPDATE tCfg SET PWBETR=?;"
            End If
            Try
                Using cmd As OleDbCommand = New OleDbCommand(sSQL, cnDB)
                    cmd.Parameters.AddWithValue("@PW", sPW1)
                    cmd.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Speichern des Passwortes")
            End Try
        Else
            MsgBox("Die Eingaben in den beiden Passwortfeldern stimmen nicht überein!" & vbCrLf & "Das Passwort wurde nicht gespeichert!", MsgBoxStyle.Exclamation, "Ungültige Passworteingabe")
            Return
        End If
        Close()
    End Sub

    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click
        Close()
    End Sub
End Class
