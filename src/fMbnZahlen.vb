' Lets the user settle a reader's outstanding balance. Abrechnen stores the balance, shows the
' form modally and disposes it afterwards. Paying subtracts the entered amount and writes the
' remainder to tLeser for the reader in sLNr. Declining writes the balance back unchanged. On
' closing, tLes is refilled so the changed balance shows.
Imports System.Data.OleDb
Imports System.Globalization

Public Class fMbnZahlen
    Dim fSaldo As Double

#Region "Sachen, die beim Laden und Entladen ablaufen"
    Public Sub Abrechnen(fOB As Double)
        Using Me
            fSaldo = fOB
            ShowDialog()
        End Using
    End Sub

    Private Sub fMbnZahlen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.CenterToScreen()
        ' Balances of 0.009 or less, including credits, show red and cannot be paid.
        If fSaldo > 0.009! Then
            txtSaldo.ForeColor = Color.Black
        Else
            txtSaldo.ForeColor = Color.Red
            cmdZahlen.Enabled = False
        End If
        txtSaldo.Text = Format(fSaldo, "0.00")
    End Sub

    Private Sub fMbnZahlen_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        dsDB.Tables("tLes").Clear()
        daLes.Fill(dsDB.Tables("tLes"))
    End Sub
#End Region

#Region "Zahlung übernehmen oder verweigern"
    Private Sub cmdNichtZahlen_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdNichtZahlen.Click
        SaldoSpeichern(DezimalPunkt(CStr(fSaldo)))
        Close()
    End Sub

    Private Sub cmdZahlen_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdZahlen.Click
        Dim fSaldoNeu As Double
        Dim fBezahlt As Double
        ' Non-numeric input leaves the form open without saving.
        If Not IsNumeric(DezimalKomma(txtSaldo.Text)) Then Exit Sub
        fBezahlt = CDbl(DezimalKomma(txtSaldo.Text))
        fSaldoNeu = fSaldo - fBezahlt
        ' Rounding noise snaps to zero, e.g. 12.50 minus 12.499 leaves 0.001, stored as 0.
        If fSaldoNeu < 0.005! And fSaldoNeu > -0.005! Then fSaldoNeu = 0
        SaldoSpeichern(DezimalPunkt(CStr(fSaldoNeu)))
        Close()
    End Sub

    Public Shared Sub SaldoSpeichern(sSX As String)
        Dim sSql As String
        sSql = "UPDATE tLeser SET SALDO = ? WHERE LNR = ?;"
        Try
            Using cmdX As New OleDbCommand(sSql, cnDB)
                cmdX.Parameters.AddWithValue("?", Double.Parse(sSX, CultureInfo.InvariantCulture))
                ' OleDb binds parameters by position, so this order must match the placeholders.
                cmdX.Parameters.AddWithValue("?", sLNr)
                cmdX.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            ' Errors are only shown, and callers still close the form.
            MsgBox(ex.Message, vbCritical, "Fehler beim Zahlen")
        End Try
    End Sub
#End Region

    Private Sub txtSaldo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSaldo.KeyDown
        If e.KeyCode = Keys.Enter AndAlso cmdZahlen.Enabled Then
            cmdZahlen_Click(cmdZahlen, e)
        End If
    End Sub
End Class
