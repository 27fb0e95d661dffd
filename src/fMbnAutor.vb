' Keeps the author list in table tAutor: shows it in a grid, filters it by substring, adds single
' names, imports names from the book records, deletes selected or all entries, and prints the
' list. Load adds a DataTable named "tAutor" to the shared data set dsDB, and FormClosing removes
' it again. Every change is sent straight to the database through cnDB. The local table is then
' cleared and refilled through daAut, and AnzahlAnzeigen updates the count and page labels; the
' view vAutor keeps its RowFilter across these refills. Printing passes the view and the page
' count through hDrInfo, and EndPrint resets those fields.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Public Class fMbnAutor
    Private daAut As OleDbDataAdapter
    Private vAutor As DataView
    Private drA As DR = New DR
    ''' <summary>
    ''' Print in cmdDruck_Click starts this document, which raises the PrintPage and EndPrint
    ''' handlers at the end of the class.
    ''' </summary>
    Private WithEvents DrPDA As PrintDocument = New PrintDocument

    Private Sub fMbnAutor_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim dtA As DataTable

        ' When flDruck is False, printing stays unavailable for as long as the form is open.
        If flDruck = False Then
            cmdDruck.Enabled = False
        End If

        'Start
        lblAnz.Text = ""
        lblSeiten.Text = ""
        txtSuch.Text = ""
        txtSuch.BackColor = cGRAUH

        Try
            Dim sql As String = "SELECT AUTOR FROM tAutor ORDER BY AUTOR;"
            daAut = New OleDbDataAdapter(sql, cnDB)
            ' The table is reached by this name throughout the form, and FormClosing removes it,
            ' so each new load can add "tAutor" again.
            dtA = dsDB.Tables.Add("tAutor")
            daAut.Fill(dtA)

            vAutor = New DataView(dsDB.Tables("tAutor"))
        Catch ex As Exception
            ' Even after a load error a view is still built, so the grid, the filter and
            ' AnzahlAnzeigen have a view to work on.
            dsDB.Tables("tAutor").Clear()
            vAutor = New DataView(dsDB.Tables("tAutor"))
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Laden der Autorenliste")
        End Try

        grdAutor.DataSource = vAutor

        AnzahlAnzeigen()

        cmdRet.Select()
    End Sub

    Private Sub fMbnAutor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        dsDB.Tables.Remove("tAutor")
        daAut.Dispose()
        vAutor.Dispose()
    End Sub

    Private Sub cmdRet_Click(sender As Object, e As EventArgs) Handles cmdRet.Click
        Me.Close()
    End Sub

    Private Sub cmdSuch_Click(sender As Object, e As EventArgs) Handles cmdSuch.Click

        ' FilterWert doubles single quotes and brackets wildcards, so the search text cannot end
        ' the filter literal or act as a pattern. The % on both sides makes it a substring match.
        ' For example, O'Neil gives AUTOR Like '%O''Neil%', and empty text gives '%%'.
        vAutor.RowFilter = "AUTOR Like '%" & fMikroBibN.FilterWert(Trim(txtSuch.Text)) & "%'"

        AnzahlAnzeigen()

        txtSuch.BackColor = cGRAUH

    End Sub

    Private Sub cmdSuchAlle_Click(sender As Object, e As EventArgs) Handles cmdSuchAlle.Click
        vAutor.RowFilter = ""

        AnzahlAnzeigen()

        txtSuch.Text = ""
        txtSuch.BackColor = cGRAUH
    End Sub

    Private Sub cmdAutor_Click(sender As Object, e As EventArgs) Handles cmdAutor.Click
        Dim strA As String
        Dim sql As String

        ' InputBox returns an empty string on Cancel, so Cancel and blank input both skip the
        ' insert.
        strA = Trim(InputBox("Einzutragender Autor:"))

        If strA <> "" Then
            sql = "INSERT INTO tAutor (AUTOR) VALUES(?);"
            Try
                Using cmdX As OleDbCommand = New OleDbCommand(sql, cnDB)
                    ' OleDb binds ? placeholders by position, not by name, so the order of the
                    ' added parameters is what counts.
                    cmdX.Parameters.AddWithValue("AUTOR", strA)
                    cmdX.ExecuteNonQuery()
                End Using
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Speichern des Autors")
            Finally
                ' The refill runs in Finally, so the grid shows the database state even after a
                ' failed insert.
                dsDB.Tables("tAutor").Clear()
                daAut.Fill(dsDB.Tables("tAutor"))

                AnzahlAnzeigen()
            End Try
        End If


    End Sub

    Private Sub cmdAutorAlle_Click(sender As Object, e As EventArgs) Handles cmdAutorAlle.Click

        Dim sql As String
        ' lbbInfo2 stays enabled while the three imports run and is disabled after them.
        lbbInfo2.Enabled = True
        Me.Cursor = Cursors.WaitCursor

        ' GROUP BY folds repeated book authors into one row, and HAVING drops nulls, empty strings
        ' and names already in tAutor. For example, books with AUTOR Mann, Mann and '' add one
        ' Mann, or nothing if Mann is already listed, so running the import again adds no
        ' duplicates.
        sql = "INSERT INTO tAutor (AUTOR) SELECT tBuch.AUTOR FROM tBuch GROUP BY tBuch.AUTOR HAVING ((tBuch.AUTOR Is Not Null) AND (tBuch.AUTOR <> '')  AND (tBuch.AUTOR NOT IN (SELECT AUTOR FROM tAUTOR)));"
        Try
            Using cmdX = New OleDbCommand(sql, cnDB)
                cmdX.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            ' Each insert has its own Try, so an error in one author column still lets the other
            ' columns be imported.
            MsgBox(Err.Description & vbNewLine & "[" & Err.Number & "]" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Fehler beim Ergänzen der Autorendatei 1")
            Err.Clear()
        Finally
            Me.Cursor = Cursors.Default
        End Try

        Me.Cursor = Cursors.WaitCursor

        ' This runs after the AUTOR import, so a name found in both columns is already in tAutor
        ' and is not added twice.
        sql = "INSERT INTO tAutor (AUTOR) SELECT tBuch.AUTOR2 FROM tBuch GROUP BY tBuch.AUTOR2 HAVING ((tBuch.AUTOR2 Is Not Null) AND (tBuch.AUTOR2 <> '')  AND (tBuch.AUTOR2 NOT IN (SELECT AUTOR FROM tAUTOR)));"
        Try
            Using cmdX = New OleDbCommand(sql, cnDB)
                cmdX.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(Err.Description & vbNewLine & "[" & Err.Number & "]" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Fehler beim Ergänzen der Autorendatei 2")
            Err.Clear()
        Finally
            Me.Cursor = Cursors.Default
        End Try

        Me.Cursor = Cursors.WaitCursor

        sql = "INSERT INTO tAutor (AUTOR) SELECT tBuch.AUTOR3 FROM tBuch GROUP BY tBuch.AUTOR3 HAVING ((tBuch.AUTOR3 Is Not Null) AND (tBuch.AUTOR3 <> '')  AND (tBuch.AUTOR3 NOT IN (SELECT AUTOR FROM tAUTOR)));"
        Try
            Using cmdX = New OleDbCommand(sql, cnDB)
                cmdX.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(Err.Description & vbNewLine & "[" & Err.Number & "]" & vbNewLine & ex.Message, MsgBoxStyle.Critical, "Fehler beim Ergänzen der Autorendatei 3")
            Err.Clear()
        Finally
            Me.Cursor = Cursors.Default
        End Try

        lbbInfo2.Enabled = False

        ' A single refill after all three inserts brings their results into the grid.
        dsDB.Tables("tAutor").Clear()
        daAut.Fill(dsDB.Tables("tAutor"))

        AnzahlAnzeigen()

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmdAutorKill_Click(sender As Object, e As EventArgs) Handles cmdAutorKill.Click
        Dim sql As String
        Dim z As Integer
        Dim strA As String
        Dim n As Integer
        Dim iSatz As Integer
        Dim aA() As String

        Try

            Me.Cursor = Cursors.WaitCursor

            n = grdAutor.SelectedRows.Count

            ' If this returns a negative index, Exit Sub leaves early, but the Finally block below
            ' still refills the table and sets the marker.
            iSatz = NaechsteMarkierung(grdAutor)
            If iSatz < 0 Then Exit Sub

            If n > 0 Then
                ReDim aA(n)

                ' All names are copied out of the selection first, and the DELETE statements run
                ' afterwards.
                For z = 0 To n - 1
                    aA(z) = Trim(grdAutor.SelectedRows(z).Cells("Autor").Value.ToString)
                Next


                For z = 0 To n - 1

                    strA = aA(z)
                    If strA <> "" Then

                        sql = "DELETE FROM tAutor WHERE AUTOR = ? ;"

                        Using cmdX As OleDbCommand = New OleDbCommand(sql, cnDB)
                            cmdX.Parameters.AddWithValue("AUTOR", strA)
                            cmdX.ExecuteNonQuery()
                        End Using

                    End If

                Next
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Löschen der Autorenliste")
        Finally
            Me.Cursor = Cursors.Default
            dsDB.Tables("tAutor").Clear()
            daAut.Fill(dsDB.Tables("tAutor"))
            AnzahlAnzeigen()

            ' The marker moves back by n-1 rows. For example, iSatz 5 with 3 rows deleted gives 3,
            ' and iSatz 1 with 3 rows gives -1, which is raised to 0.
            iSatz = iSatz - (n - 1)
            If iSatz < 0 Then iSatz = 0
            SetzeMarkierung(grdAutor, iSatz)

        End Try
    End Sub

    Private Sub cmdAotorKillAll_Click(sender As Object, e As EventArgs) Handles cmdAotorKillAll.Click
        Dim sql As String

        ' Only an explicit No cancels; Yes goes on to empty the whole table.
        If MsgBox("Sind Sie sicher, dass Sie die Vorgabeliste mit den" & vbNewLine & "Namen der Autoren vollständig löschen wollen?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Autorenliste leeren") = MsgBoxResult.No Then
            Exit Sub
        End If


        sql = "DELETE FROM tAutor;"

        Try
            Me.Cursor = Cursors.WaitCursor
            Using cmdX = New OleDbCommand(sql, cnDB)
                cmdX.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Löschen der Autorenliste")
        Finally
            Me.Cursor = Cursors.Default
            dsDB.Tables("tAutor").Clear()
            daAut.Fill(dsDB.Tables("tAutor"))
            lblAnz.Text = vAutor.Count.ToString
            AnzahlAnzeigen()
        End Try
    End Sub

    Private Sub grdAutor_DoubleClick(sender As Object, e As EventArgs) Handles grdAutor.DoubleClick
        Dim iSatz As Integer
        Dim sql As String
        Dim strA As String

        Try
            iSatz = NaechsteMarkierung(grdAutor)

            strA = ""
            If grdAutor.SelectedRows.Count > 0 Then
                ' Only the first selected row is deleted on a double-click.
                strA = Trim(grdAutor.SelectedRows(0).Cells("Autor").Value.ToString)
            End If

            If strA <> "" Then

                sql = "DELETE FROM tAutor WHERE AUTOR = ? ;"

                Using cmdX As OleDbCommand = New OleDbCommand(sql, cnDB)
                    cmdX.Parameters.AddWithValue("AUTOR", strA)
                    cmdX.ExecuteNonQuery()
                End Using
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in Autor löschen")
        Finally
            dsDB.Tables("tAutor").Clear()
            daAut.Fill(dsDB.Tables("tAutor"))
            AnzahlAnzeigen()
            ' The marker goes back to the index taken before the delete.
            SetzeMarkierung(grdAutor, iSatz)
        End Try
    End Sub

    Private Sub cmdDruck_Click(sender As Object, e As EventArgs) Handles cmdDruck.Click

        ' fMbnDruck reads hDrInfo while its dialog is open. An nSMax below 1 afterwards is treated
        ' as a cancelled print.
        hDrInfo.nLang = -1
        ' The count is halved before it is passed on. For example, 45 authors give 22.5, because /
        ' yields a Double.
        hDrInfo.nSMax = drA.Seiten(vAutor.Count / 2, 10)
        hDrInfo.vwX = vAutor
        fMbnDruck.ShowDialog()

        drA.sDrTitel = "Autorenliste"
        drA.bQuer = False

        If hDrInfo.nSMax < 1 Then
            MsgBox("Der Druck wurde Abgebrochen!", MsgBoxStyle.Information, "Drucken")
            Exit Sub
        End If

        drA.DruckerEinstellen(DrPDA)
        DrPDA.Print()

    End Sub
    Private Sub txtSuch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSuch.KeyDown
        ' Pink marks search text that has not been applied yet; cmdSuch and cmdSuchAlle set the
        ' grey colour back. Enter applies the search at once.
        txtSuch.BackColor = cROSA
        If e.KeyCode = Keys.Enter Then
            cmdSuch_Click(sender, e)
        End If
    End Sub

    Private Sub AnzahlAnzeigen()
        Dim nA As Integer

        ' The view's Count includes only rows that pass the current RowFilter, so after a search
        ' both labels show the filtered figures.
        nA = vAutor.Count

        lblAnz.Text = nA.ToString
        lblSeiten.Text = drA.Seiten(nA / 2, 10).ToString

    End Sub

    Private Sub DrPDA_PrintPage(sender As Object, e As PrintPageEventArgs) Handles DrPDA.PrintPage
        Dim g As Graphics

        'Zuerst eine neue Seite
        g = e.Graphics
        drA.NeueSeite(g)

        ' The title is drawn only when hDrInfo.nS is 1.
        If hDrInfo.nS = 1 Then
            g = e.Graphics
            drA.Titel(g)

        End If

        g = e.Graphics
        drA.DrAutoren(g)

        ' Another page is requested while hDrInfo.nS is still above zero after DrAutoren; zero or
        ' below ends the print job.
        If hDrInfo.nS > 0 Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

    End Sub

    Private Sub DrPDA_EndPrint(sender As Object, e As PrintEventArgs) Handles DrPDA.EndPrint

        ' These fields are reset once the job ends, so the next print starts from fresh values and
        ' the view is no longer referenced here.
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
