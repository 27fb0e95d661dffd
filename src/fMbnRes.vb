' Lists reservations from the shared tRes table in a grid, deletes the selected one, and prints
' the list. On load, the selected tab of fMikroBibN and its rbtRes option choose one of three row
' filters on a DataView. Deleting runs a parameterised DELETE against cnDB, refills tRes through
' daRes and puts the cursor back near the removed row. Printing goes through the shared hDrInfo
' record: a non-empty sKenn marks a job as running, fMbnDruck sets options, PrintPage draws
' through drRV, and EndPrint resets every field so the next job can start.
Option Explicit On
Imports System.Data.OleDb
Imports System.Drawing.Printing
Public Class fMbnRes

    ''' <summary>
    ''' Wraps the same tRes table that is later refilled, so the grid and the printout follow those
    ''' refills without rebinding.
    ''' </summary>
    Private vRes As New DataView(dsDB.Tables("tRes"))
    Private drRV As New DR

    Private WithEvents DrPdRV As New Printing.PrintDocument

    Private Sub fMbnRes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CenterToScreen()
        grdRes.AutoGenerateColumns = False
        Dim nKnd As Integer = fMikroBibN.tbMbN.SelectedIndex
        If Not flDruck Then cmdResDruck.Enabled = False
        Dim sRT As String
        If nKnd = 0 Then
            sRT = " Reservierte Medien für " + vLes(0)("LName").ToString + " " + "[" + sLNr.ToString + "]"
            Text = sRT
            ' If sLNr is zero or not numeric, no filter is set and every reservation stays
            ' visible.
            If Val(sLNr) > 0 Then vRes.RowFilter = "LNR = " + sLNr
        Else
            If fMikroBibN.rbtRes.Checked Then
                sRT = " Reservierte Medien die zur Ausgabe bereit liegen"
                Text = sRT
                ' Rows whose RESDAT is empty or on or before 1 Jan 2000 are excluded.
                vRes.RowFilter = "RESDAT > #01/01/2000#"
            Else
                sRT = " Alle reservierten Medien"
                Text = sRT
                vRes.RowFilter = ""
            End If
        End If
        If vRes.Count > 0 Then
            grdRes.DataSource = vRes
        Else
            MsgBox("Zur Zeit gibt es keine Reservierungen!", MsgBoxStyle.Information, sRT)
            ' With no rows the grid is never bound, and the caller gets Cancel instead of OK.
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub cmdResRet_Click(sender As Object, e As EventArgs) Handles cmdResRet.Click
        Call Me.Close()
    End Sub

    Private Sub cmdResKill_Click(sender As Object, e As EventArgs) Handles cmdResKill.Click
        Dim nErg As Integer
        If grdRes.SelectedRows.Count = 0 Then Exit Sub
        nErg = MsgBox("Sind sie sicher, dass Sie die markierte Reservierung" + vbNewLine _
                      + "löschen wollen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo,
                        "Reservierung löschen")
        If nErg = vbNo Then Exit Sub
        Dim nRow As Integer = grdRes.SelectedRows(0).Index
        ' Column 2 is BuchNr and column 0 LNr, so only the selected reader's reservation of this
        ' medium is deleted.
        Dim oBUCHNR As Object = grdRes.Rows(nRow).Cells(2).Value
        ' OleDb binds "?" markers by position, not by name, so the two AddWithValue calls must
        ' stay in this order.
        Dim sSQL As String = "DELETE FROM tRes" _
                             & " WHERE BUCHNR = ? AND LNR = ?;"
        Try
            Using cmd As OleDbCommand = New OleDbCommand(sSQL, cnDB)
                cmd.Parameters.AddWithValue("@BUCHNR", oBUCHNR)
                cmd.Parameters.AddWithValue("@LNR", grdRes.Rows(nRow).Cells(0).Value)
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Fehler beim Löschen von Reservierungen")
        End Try
        ' This refill also runs when the DELETE failed, so the grid always shows the database
        ' state.
        dsDB.Tables("tRes").Clear()
        daRes.Fill(dsDB.Tables("tRes"))
        Select Case grdRes.RowCount
            Case 0
            Case > 0
                ' Example: with 5 rows, deleting index 4 leaves 4 rows, and 4 <= 4 selects index
                ' 3; deleting index 2 selects index 1.
                If nRow <= grdRes.RowCount Then
                    If nRow > 0 Then
                        ' nRow ist nicht mehr da, aber ich ich gehe eins weniger nach oben 
                        grdRes.CurrentCell = grdRes.Rows(nRow - 1).Cells(0)
                    Else
                        ' Gelöscht wurde die 1. Zeile
                        grdRes.CurrentCell = grdRes.Rows(0).Cells(0)
                    End If
                Else
                    ' das ist die letzte 
                    grdRes.CurrentCell = grdRes.Rows(grdRes.RowCount - 1).Cells(0)
                End If
        End Select
    End Sub

    Private Sub cmdResDruck_Click(sender As Object, e As EventArgs) Handles cmdResDruck.Click
        If hDrInfo.sKenn <> "" Then
            MsgBox("Es ist noch ein Druckvorgang aktiv." + vbNewLine _
                   + "Bitte warten Sie bis der Ausdruck beendet ist und starten Sie dann den Druck neuerlich.",
                   MsgBoxStyle.Exclamation, "Drucker besetzt")
            Exit Sub
        End If
        fMbnDruck.Text = "Reservierungen Drucken"
        ' These values are preset before the dialog; afterwards, an nSMax below 1 is treated as
        ' cancelled.
        hDrInfo.nLang = -1
        hDrInfo.nSMax = 3
        drRV.sDrTitel = "Reservierungen"
        fMbnDruck.ShowDialog()
        If hDrInfo.nSMax < 1 Then
            MsgBox("Der Druck wurde Abgebrochen!", MsgBoxStyle.Exclamation, "Drucken")
            Exit Sub
        End If
        drRV.bQuer = False
        ' Setting sKenn blocks any further print start until EndPrint clears it.
        hDrInfo.sKenn = "Reservierungen"
        hDrInfo.vwX = vRes
        drRV.DruckerEinstellen(DrPdRV)
        DrPdRV.Print()
        Call Me.Close()
    End Sub

    Private Sub DrPdRV_PrintPage(sender As Object, e As PrintPageEventArgs) Handles DrPdRV.PrintPage
        drRV.NeueSeite(e.Graphics)
        If hDrInfo.nS = 1 Then drRV.Titel(e.Graphics)
        drRV.DrReservierungen(e.Graphics)

        ' Pages keep coming only while nS is still above zero after DrReservierungen has drawn.
        If hDrInfo.nS > 0 Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub

    Private Sub DrPdRV_EndPrint(sender As Object, e As PrintEventArgs) Handles DrPdRV.EndPrint
        ' Clearing sKenn and vwX here releases the shared print state, and this runs even when
        ' printing ends early.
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
