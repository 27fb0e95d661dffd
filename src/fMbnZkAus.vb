''' <summary>
''' Lets the user open reader listings for time cards and e-books by passing a listing code (ZK1 to
''' ZK3, EB1 to EB3) and a date range to fMbnJKEB.LeserAnzeige. It also lets the user change the two
''' look-ahead periods that the "expiring soon" listings use. Those periods live in the shared nJKwz
''' and nEBwz as day counts but are shown and edited in weeks, so every display divides by 7 and
''' every save multiplies by 7. An edit box turns cROSA on any key press and returns to cBLAUH once
''' cmdVwzOK has validated and stored the values. Each listing handler catches its own exceptions
''' and reports them in a message box.
''' </summary>
Public Class fMbnZkAus
    Private Sub fMbnZkAus_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.CenterToParent()
        ' Index 1 preselects the one-month range that cmdZeitKAus reads.
        Me.lstZeit.SelectedIndex = 1
        ' CInt rounds the week count, so nJKwz = 14 shows "2 Wochen", and a day count that is not
        ' a multiple of 7, such as 10, shows as 1.
        Me.lblZKzeit.Text = CInt(nJKwz / 7).ToString + " Wochen"
        Me.lblEBzeit.Text = CInt(nEBwz / 7).ToString + " Wochen"
        Me.txtJKwz.Text = CInt(nJKwz / 7).ToString
        Me.txtEBwz.Text = CInt(nEBwz / 7).ToString
        ' Light blue marks both boxes as matching the stored values, and the KeyDown handlers
        ' switch a box to pink once it is edited.
        Me.txtJKwz.BackColor = cBLAUH
        Me.txtEBwz.BackColor = cBLAUH
    End Sub

    Private Sub cmdRet_Click(sender As Object, e As EventArgs) Handles cmdRet.Click
        Me.Close()
    End Sub

    Private Sub cmdZeitKAus_Click(sender As Object, e As EventArgs) Handles cmdZeitKAus.Click
        ' Zeitkarten, die vor der angegebenen Zeit abgelaufen sind
        Try
            Dim dtVon, dtBis As Date
            Dim dtToday As Date = Today
            ' The range reaches back from today: index 0 goes back one year, index 1 one month and
            ' index 2 fourteen days.
            Select Case Me.lstZeit.SelectedIndex
                Case 0
                    dtVon = dtToday.AddYears(-1)
                Case 1
                    dtVon = dtToday.AddMonths(-1)
                Case 2
                    dtVon = dtToday.AddDays(-14)
                ' Index 3 lands here, and so does -1 when nothing is selected, giving seven days.
                Case Else
                    dtVon = dtToday.AddDays(-7)
            End Select
            dtBis = dtToday
            fMbnJKEB.LeserAnzeige("ZK1", dtVon, dtBis)
        Catch ex As Exception
            MsgBox("Unerwarteter Fehler:" + vbCrLf + ex.Message, MsgBoxStyle.Critical,
                   "Fehler in cmdZeitKAus_Click()")
        End Try
    End Sub

    Private Sub cmdZeitKBald_Click(sender As Object, e As EventArgs) Handles cmdZeitKBald.Click
        ' Zeitkarten, die demnächst ablaufen
        Try
            Dim dtZeitVon, dtZeitBis As Date
            dtZeitVon = Today
            ' Zeitgrenze berechnen
            dtZeitBis = dtZeitVon.AddDays(nJKwz)
            fMbnJKEB.LeserAnzeige("ZK2", dtZeitVon, dtZeitBis)
        Catch ex As Exception
            MsgBox("Unerwarteter Fehler:" + vbCrLf + ex.Message, MsgBoxStyle.Critical,
                   "Fehler in cmdZeitKBald_Click()")
        End Try
    End Sub

    Private Sub cmdZeitAktiv_Click(sender As Object, e As EventArgs) Handles cmdZeitAktiv.Click
        ' Gültige Zeitkarten
        Try
            Dim dtZeitVon, dtZeitBis As Date
            ' Both bounds are today, so only the code "ZK3" sets this listing apart from the
            ' others.
            dtZeitVon = Today
            dtZeitBis = Today
            fMbnJKEB.LeserAnzeige("ZK3", dtZeitVon, dtZeitBis)
        Catch ex As Exception
            MsgBox("Unerwarteter Fehler:" + vbCrLf + ex.Message, MsgBoxStyle.Critical,
                   "Fehler in cmdZeitAktiv_Click()")
        End Try
    End Sub

    Private Sub cmdEBookAus_Click(sender As Object, e As EventArgs) Handles cmdEBookAus.Click
        ' Abgelaufene E-Books
        Try
            Dim dtZeitVon, dtZeitBis As Date
            ' Both bounds are today here too, and the code "EB1" alone chooses the listing.
            dtZeitVon = Today
            dtZeitBis = Today
            fMbnJKEB.LeserAnzeige("EB1", dtZeitVon, dtZeitBis)
        Catch ex As Exception
            MsgBox("Unerwarteter Fehler:" + vbCrLf + ex.Message, MsgBoxStyle.Critical,
                   "Fehler in cmdEBookAus_Click()")
        End Try
    End Sub

    Private Sub cmdEBookBald_Click(sender As Object, e As EventArgs) Handles cmdEBookBald.Click
        ' E-Books, die demnächst ablaufen
        Try
            Dim dtZeitVon, dtZeitBis As Date
            dtZeitVon = Today
            ' Zeitgrenze berechnen
            dtZeitBis = dtZeitVon.AddDays(nEBwz)
            fMbnJKEB.LeserAnzeige("EB2", dtZeitVon, dtZeitBis)
        Catch ex As Exception
            MsgBox("Unerwarteter Fehler:" + vbCrLf + ex.Message, MsgBoxStyle.Critical,
                   "Fehler in cmdZeitKBald_Click()")
        End Try
    End Sub

    Private Sub cmdEBookAktiv_Click(sender As Object, e As EventArgs) Handles cmdEBookAktiv.Click
        ' Vorhandene (aktive) E-Books
        Try
            Dim dtZeitVon, dtZeitBis As Date
            dtZeitVon = Today
            dtZeitBis = Today
            fMbnJKEB.LeserAnzeige("EB3", dtZeitVon, dtZeitBis)
        Catch ex As Exception
            MsgBox("Unerwarteter Fehler:" + vbCrLf + ex.Message, MsgBoxStyle.Critical,
                   "Fehler in cmdEBookAktiv_Click()")
        End Try
    End Sub

    Private Sub cmdVwzOK_Click(sender As Object, e As EventArgs) Handles cmdVwzOK.Click
        ' Nothing is stored unless both boxes pass, and the error text names every failing box.
        Dim sErr As String = ZeitenOK()
        If sErr <> "" Then
            MsgBox(sErr, MsgBoxStyle.Critical, "Unzulässige Zeitangaben")
            Exit Sub
        End If
        ' The text has already been checked to convert to an integer from 2 to 8, so the stored
        ' day counts range from 14 to 56.
        nJKwz = CInt(Me.txtJKwz.Text) * 7
        nEBwz = CInt(Me.txtEBwz.Text) * 7
        ' Redisplaying from the stored values keeps the label and the box showing the same
        ' normalized number.
        Me.lblZKzeit.Text = CInt(nJKwz / 7).ToString + " Wochen"
        Me.lblEBzeit.Text = CInt(nEBwz / 7).ToString + " Wochen"
        Me.txtJKwz.Text = CInt(nJKwz / 7).ToString
        Me.txtEBwz.Text = CInt(nEBwz / 7).ToString
        Me.txtJKwz.BackColor = cBLAUH
        Me.txtEBwz.BackColor = cBLAUH
    End Sub

    Private Sub txtJKwz_KeyDown(sender As Object, e As KeyEventArgs) Handles txtJKwz.KeyDown
        txtJKwz.BackColor = cROSA
    End Sub

    Private Sub txtEBwz_KeyDown(sender As Object, e As KeyEventArgs) Handles txtEBwz.KeyDown
        txtEBwz.BackColor = cROSA
    End Sub

    ''' <summary>
    ''' Returns an empty string when both boxes hold numbers from 2 to 8, and otherwise returns one
    ''' message per failing box, joined by line breaks.
    ''' </summary>
    Private Function ZeitenOK() As String
        Dim nJKw, nEBw As Integer
        Dim sErr As String = ""
        Try
            nJKw = CInt(txtJKwz.Text)
        Catch ex As Exception
            sErr = "Die Zeit für Zeitkarten muss eine Zahl sein!"
        End Try
        Try
            nEBw = CInt(txtEBwz.Text)
        Catch ex As Exception
            If sErr <> "" Then sErr += vbCrLf
            sErr += "Die Zeit für E-Books muss eine Zahl sein!"
        End Try
        ' If either conversion fails, the range checks are skipped, because the failed box would
        ' leave its number at 0 and add a second, misleading message.
        If sErr <> "" Then
            ZeitenOK = sErr
            Exit Function
        End If
        ' Both limits are inclusive, so 2 and 8 pass while 1 and 9 fail.
        If nJKw < 2 Or nJKw > 8 Then
            If sErr <> "" Then sErr += vbCrLf
            sErr += "Die Zeit für Zeitkarten muss zwischen 2 und 8 liegen!"
        End If
        If nEBw < 2 Or nEBw > 8 Then
            If sErr <> "" Then sErr += vbCrLf
            sErr += "Die Zeit für E-Books muss zwischen 2 und 8 liegen!"
        End If
        ZeitenOK = sErr
    End Function
End Class
