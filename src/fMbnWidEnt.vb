' Shows one reader's loans, joined with book titles and authors, for a chosen look-back period of
' one, two, three or five years before dHeute, in a grid, and can print them. EntlehndatenLaden
' queries tStat and tBuch for the current dVon and sLNr and refills the shared table tWE. The grid
' is bound to vWE, so each reload shows up in the grid at once. Printing goes through the DR
' helper and the shared hDrInfo state, which DrPDWE_EndPrint resets so a later print can start.
Imports System.Data.OleDb
Imports System.Drawing.Printing

Public Class fMbnWidEnt
    Private dVon As Date
    ''' <summary>
    ''' Set when the first load finds no rows; the Activated handler then closes the form.
    ''' </summary>
    Private bEnd As Boolean
    Private drWE As New DR
    Private WithEvents DrPDWE As New PrintDocument

    ''' <summary>
    ''' Only this form adds the table tWE to dsDB; vWE views it.
    ''' </summary>
    Private tT As DataTable = dsDB.Tables.Add("tWE")
    Private vWE As DataView = New DataView(dsDB.Tables("tWE"))

    Private Sub fMbnWidEnt_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        CenterToParent()
        Me.Text = "Entlehnungen von " & vLes(0)("LName").ToString & " [" & sLNr & "]"
        bEnd = False
        If Not flDruck Then cmdDruck.Enabled = False
        rbtJ3.Checked = True

        ' Default period of three years; with dHeute on 2 March of a year, dVon is 2 March three
        ' years earlier.
        dVon = dHeute.AddYears(-3)
        bEnd = Not EntlehndatenLaden()
        Me.grdWidEnt.DataSource = vWE

    End Sub
    Private Sub fMbnWidEnt_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
        If bEnd Then Me.Close()
    End Sub
    Private Sub cmdRet_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdRet.Click
        Me.Close()
    End Sub
    Private Sub cmdDruck_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdDruck.Click
        ' A non-empty sKenn means a print job is still running; DrPDWE_EndPrint clears it to empty
        ' again.
        If hDrInfo.sKenn <> "" Then
            MsgBox("Es ist noch ein Druckvorgang aktiv." & vbNewLine & _
                    "Bitte warten Sie bis der Ausdruck beendet ist und starten Sie dann den Druck neuerlich.", _
                     MsgBoxStyle.Information, "Drucker besetzt")
            Exit Sub
        End If
        ' Preset nSMax to 2 so that after the dialog any value below 1 can be read as a cancel.
        hDrInfo.nLang = -1
        hDrInfo.nSMax = 2
        fMbnDruck.ShowDialog()
        If hDrInfo.nSMax < 1 Then
            MsgBox("Der Druck wurde Abgebrochen!", _
                    MsgBoxStyle.Exclamation, "Drucken")
            Exit Sub
        End If

        ' The print routines read the rows from hDrInfo.vwX, so it must point at this view before
        ' Print starts.
        hDrInfo.vwX = vWE

        drWE.sDrTitel = Me.Text
        drWE.bQuer = False
        drWE.DruckerEinstellen(DrPDWE)
        DrPDWE.Print()
    End Sub
    Private Sub rbtJ1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbtJ1.CheckedChanged
        dVon = dHeute.AddYears(-1)
        EntlehndatenLaden()
    End Sub
    Private Sub rbtJ2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbtJ2.CheckedChanged
        dVon = dHeute.AddYears(-2)
        EntlehndatenLaden()
    End Sub
    Private Sub rbtJ3_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbtJ3.CheckedChanged
        dVon = dHeute.AddYears(-3)
        EntlehndatenLaden()
    End Sub
    Private Sub rbtJ5_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbtJ5.CheckedChanged
        dVon = dHeute.AddYears(-5)
        EntlehndatenLaden()
    End Sub
    Private Function EntlehndatenLaden() As Boolean
        Dim bOk As Boolean
        Dim sDatu As String
        Dim sSql As String
        Dim daX As OleDbDataAdapter

        ' The date goes into the SQL as literal text from DbDatum, while the reader number is
        ' passed through the positional OleDb placeholder.
        sDatu = DbDatum(dVon)

        sSql = "SELECT TITEL,AUTOR,tStat.BUCHNR, tStat.VERLDAT " & _
                "FROM tStat " & _
                "INNER JOIN tBuch ON tStat.BUCHNR = tBuch.BUCHNR WHERE ((tStat.VERLDAT >= " & sDatu & ")" & _
               " AND (tStat.LNR = ?)) " & _
               "ORDER BY tStat.VERLDAT DESC;"

        daX = New OleDbDataAdapter(sSql, cnDB)
        daX.SelectCommand.Parameters.AddWithValue("?", sLNr)
        ' Fill adds rows to what is already there, so the table is emptied first to hold only the
        ' current period.
        dsDB.Tables("tWE").Clear()
        daX.Fill(dsDB.Tables("tWE"))
        daX.Dispose()

        ' An empty result shows a message and returns False, but the count label is still set,
        ' here to 0.
        If vWE.Count < 1 Then
            MsgBox("Es gibt keine Auswertbaren Daten", _
                   MsgBoxStyle.Exclamation, Me.Text)
            bOk = False
        Else
            bOk = True
        End If
        lblAnz.Text = vWE.Count.ToString
        Return bOk

    End Function
    Private Sub DrPDWE_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles DrPDWE.PrintPage

        drWE.NeueSeite(e.Graphics)
        ' Only the first page gets the title.
        If hDrInfo.nS = 1 Then drWE.Titel(e.Graphics)

        drWE.DrWidEnt(e.Graphics)
        ' Printing goes on to another page while hDrInfo.nS stays above zero after DrWidEnt has
        ' drawn this one.
        If hDrInfo.nS > 0 Then e.HasMorePages = True Else e.HasMorePages = False
    End Sub
    Private Sub DrPDWE_EndPrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles DrPDWE.EndPrint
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
