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
                    ' An empty password is kept empty: no password for this role.
                    cmd.Parameters.AddWithValue("@PW", If(sPW1 = "", "", PasswortHash(sPW1, "")))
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

    ''' <summary>
    ''' A password is stored as "PBKDF2$salt$hash", not in clear text. The salt is taken from
    ''' sGespeichert when it holds such a value, so the result can be compared with it; an empty
    ''' sGespeichert gets a new salt. A password stored in clear text by an earlier version comes
    ''' back unchanged, so it is still compared as it is.
    ''' </summary>
    Friend Shared Function PasswortHash(ByVal sPw As String, ByVal sGespeichert As String) As String
        Dim sTeile() As String = Split(sGespeichert, "$")
        Dim bSalz(15) As Byte
        If sTeile.Length = 3 AndAlso sTeile(0) = "PBKDF2" Then
            bSalz = Convert.FromBase64String(sTeile(1))
        ElseIf sGespeichert = "" Then
            Security.Cryptography.RandomNumberGenerator.Create().GetBytes(bSalz)
        Else
            Return sPw
        End If
        Using kdf As New Security.Cryptography.Rfc2898DeriveBytes(sPw, bSalz, 10000)
            Return "PBKDF2$" & Convert.ToBase64String(bSalz) & "$" & Convert.ToBase64String(kdf.GetBytes(32))
        End Using
    End Function
End Class
