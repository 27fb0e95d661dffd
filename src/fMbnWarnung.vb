''' <summary>
''' Shows a message in a modal dialog centred on its parent, and beeps twice each time the form
''' gains focus.
''' </summary>
Public Class fMbnWarnung
    Dim hTon As System.Media.SoundPlayer = New System.Media.SoundPlayer
    Public Sub Warnton(sMsg As String)

        'Warnton soll auf einer Form die Warnmeldung ausgeben und einen Warnton senden
        lblWarn.Text = sMsg
        ' Blocks the caller until the form is closed.
        Me.ShowDialog()
    End Sub

    Private Sub fMbnWarnung_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.CenterToParent()
    End Sub

    Private Sub fMbnWarnung_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs on every activation, so switching back to the dialog beeps again.
        Console.Beep(600, 200)
        Console.Beep(600, 200)
    End Sub

    Private Sub cmdEnd_Click(sender As Object, e As EventArgs) Handles cmdEnd.Click
        hTon.Stop()
        Me.Close()
    End Sub
End Class
