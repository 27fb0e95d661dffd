' Shows the unused medium or user numbers within the range typed on fMikroBibN, ten per list row,
' and can print them. On load it sets the caption from that range, disables printing when flDruck
' is False, and fills the list. Printing uses the shared hDrInfo: cmdDruck_Click refuses to start
' while sKenn is set, lets fMbnDruck set the page limit, then marks sKenn and prints. EndPrint
' clears hDrInfo again so a later print can start.
Imports System.Data.OleDb

Public Class fMbnFreiNum
    Private drFN As New DR
    Private WithEvents DrPdFN As New Printing.PrintDocument

    Private Sub fMbnFreiNum_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        CenterToScreen()

        With fMikroBibN
            Dim sS As String = .txtVonFN.Text
            Dim sB As String = .txtBisFN.Text
            If .rbtFreieBenutzer.Checked Then
                Text = "Nicht belegte Benutzernummern von " & sS & " bis " & sB
            Else
                Text = "Nicht belegte Mediennummern von " & sS & " bis " & sB
            End If
            lblAnz.Text = ""
            lblSeiten.Text = ""
        End With

        If flDruck = False Then
            cmdDruck.Enabled = False
        End If
        ListeFuellen()
    End Sub

    Private Sub cmdRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRet.Click
        Close()
    End Sub

    Private Sub cmdDruck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDruck.Click
        Dim sI As String

        ' sKenn stays non-empty from the start of a print until DrPdFN_EndPrint clears it.
        If hDrInfo.sKenn <> "" Then
            sI = "Es ist noch ein Druckvorgang aktiv." & vbCrLf _
                  & "Bitte warten Sie bis der Ausdruck beendet ist und starten Sie dann den Druck neuerlich."

            MsgBox(sI, MsgBoxStyle.Exclamation, "Drucker besetzt")
            Exit Sub
        End If

        If fMikroBibN.rbtFreieMedien.Checked Then
            sI = "Freie Mediennummern drucken"
        Else
            sI = "Freie Benutzernummern drucken"
        End If
        hDrInfo.nLang = -1
        hDrInfo.nSMax = 3   'höchstens 3 Seiten drucken 
        fMbnDruck.Text = sI
        fMbnDruck.ShowDialog()

        ' fMbnDruck reports a cancelled dialog by leaving nSMax below 1.
        If hDrInfo.nSMax < 1 Then
            sI = "Der Druck wurde Abgebrochen!"
            MsgBox(sI, MsgBoxStyle.Exclamation, "Drucken")
            Exit Sub
        End If

        drFN.sDrTitel = Text
        drFN.bQuer = False
        ' Set before Print so a second print is refused until EndPrint resets it.
        hDrInfo.sKenn = "FreieNummern"
        drFN.DruckerEinstellen(DrPdFN)
        DrPdFN.Print()

        Close()
    End Sub

    ' Füllt die Liste mit nicht belegten Nummern (Medien, Leser)
    Private Sub ListeFuellen()
        Dim ssR, ssv As String, sSQl As String
        Dim i, ivR, ibR As Integer
        Static ifirst As Boolean = False
        Dim iR, iZ As Integer
        Dim sB As System.Text.StringBuilder


        sB = New System.Text.StringBuilder
        Cursor = Cursors.WaitCursor
        i = 0

        With fMikroBibN
            ssv = Trim(.txtVonFN.Text)
            ssR = Trim(.txtBisFN.Text)

            ' Val reads the number at the start of each field, 0 for none, which the lines below
            ' raise to 1.
            ivR = CInt(Val(ssv))
            ibR = CInt(Val(ssR))

            If ivR < 1 Then ivR = 1
            ' The range always spans at least two numbers, so a "to" value below "from" is raised,
            ' e.g. 5 to 3 becomes 5 to 6.
            If ibR < ivR + 1 Then ibR = ivR + 1
            
            If .rbtFreieMedien.Checked Then
                sSQl = "SELECT BUCHNR FROM tBuch WHERE (BUCHNR>=?" & _
                            ") AND (BUCHNR<=?" & _
                            ") ORDER BY BUCHNR;"
            Else
                sSQl = "SELECT LNR FROM tLeser WHERE (LNR>=?" & _
                            ") AND (LNR<=?" & _
                            ") ORDER BY LNR;"
            End If
        End With

        lstNr.Items.Clear()

        ' The query returns the used numbers in ascending order, and the loop below merges them
        ' with the range in one pass.
        Using mcm As New OleDbCommand(sSQl, cnDB)
            mcm.Parameters.AddWithValue("@von", ivR)
            mcm.Parameters.AddWithValue("@bis", ibR)

            With mcm.ExecuteReader
                ' With no number in use (no row) every number of the range is free.
                    Cursor = Cursors.WaitCursor
                    iZ = 1
                    ' iR holds the next used number; once the reader runs out it keeps the last
                    ' one, which lies below every later k.
                    If .Read Then iR = .GetInt32(0)
                    ' Example: range 1 to 5 with used numbers 2 and 4 lists 1, 3 and 5.
                    For k = ivR To ibR
                        If iR = k Then
                            If .Read Then iR = .GetInt32(0)
                        Else
                            ' iZ counts the numbers in the current row, so a row is added once it
                            ' holds ten numbers of seven characters each.
                            iZ += 1 : i += 1
                            sB.Append(CStr(k).PadLeft(7))
                            If iZ > 10 Then
                                lstNr.Items.Add(sB.ToString)
                                iZ = 1 : sB.Remove(0, sB.Length)
                            End If
                        End If
                    Next

                    ' Adds the last, partly filled row.
                    If Trim(sB.ToString) <> "" Then lstNr.Items.Add(sB.ToString)

                    .Close()
            End With
        End Using

        Cursor = Cursors.Default
        lblAnz.Text = CStr(i)
        ' The page count is the free count divided by 580, e.g. 1160 free numbers give "2.0".
        lblSeiten.Text = Format(i / 580, "0.0") 'Seiten
    End Sub

    Private Sub DrPdFN_PrintPage(ByVal sender As Object,
                       ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles DrPdFN.PrintPage
        drFN.NeueSeite(e.Graphics)
        ' The title goes only on the page where hDrInfo.nS is 1.
        If hDrInfo.nS = 1 Then drFN.Titel(e.Graphics)
        drFN.DrFreieNummern(e.Graphics)

        ' Pages continue while hDrInfo.nS is above zero after DrFreieNummern.
        If hDrInfo.nS > 0 Then e.HasMorePages = True Else : e.HasMorePages = False

    End Sub

    Private Sub DrPdFN_EndPrint(sender As Object, e As Drawing.Printing.PrintEventArgs) Handles DrPdFN.EndPrint
        ' Resetting sKenn here lets cmdDruck_Click start a new print.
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
