''' <summary>
''' Lets the user choose the working date held in dHeute, starting from today's date shown in
''' lblHeute. Most paths write dHeute and echo it into txtDHeute: the reset button copies today,
''' Enter in the text box takes a typed date, and each ordinary radio button adds a fixed number of
''' days to the parsed label text. The three MZ buttons instead count back from today into dMZ and
''' show that result without changing dHeute. Every handler except Load and cmdRet's ends by
''' focusing cmdRet, so a following Enter or Space presses it and closes the form.
''' </summary>
Public Class fDheute

    ''' <summary>
    ''' Holds the last backward-counted date from the MZ buttons; nothing in this class reads it
    ''' back.
    ''' </summary>
    Dim dMZ As DateTime

    Private Sub fDheute_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' This label text is the base that every later handler parses with CDate, so all offsets
        ' are counted from today as formatted here; the empty-label checks below only matter if
        ' this text was never set.
        lblHeute.Text = Format(Today, "d.M.yyyy")
        txtDHeute.Text = Format(dHeute, "d.M.yyyy")
        cmdRet.Select()
    End Sub

    Private Sub cmdRet_Click(sender As Object, e As EventArgs) Handles cmdRet.Click
        Me.Close()
    End Sub

    Private Sub cmdSetDHeute_Click(sender As Object, e As EventArgs) Handles cmdSetDHeute.Click
        If lblHeute.Text <> "" Then
            ' Sets dHeute back to today's date, undoing any offset or typed date.
            dHeute = CDate(lblHeute.Text)
            txtDHeute.Text = Format(dHeute, "d.M.yyyy")
        End If
        cmdRet.Select()
    End Sub

    ''' <summary>
    ''' Any key turns the box yellow to mark an edit not yet applied. Only Enter (key code 13)
    ''' parses the text into dHeute and turns it pink. Text that is not a date leaves dHeute and
    ''' the yellow colour as they are.
    ''' </summary>
    Private Sub txtDHeute_KeyDown(sender As Object, e As KeyEventArgs) Handles txtDHeute.KeyDown

        txtDHeute.BackColor = cGELB
        If e.KeyCode = Keys.Enter AndAlso IsDate(txtDHeute.Text) Then
            dHeute = CDate(txtDHeute.Text)
            txtDHeute.BackColor = cROSA
            cmdRet.Select()
        End If

    End Sub

    Private Sub rbt1W_CheckedChanged(sender As Object, e As EventArgs) Handles rbt1W.CheckedChanged

        If rbt1W.Checked AndAlso lblHeute.Text <> "" Then
            ' Offsets are whole days from today: from a Monday, seven days gives the next Monday.
            ' The box is filled with ToShortDateString, so its text follows the current culture's
            ' short date pattern rather than the d.M.yyyy used in Load.
            dHeute = CDate(lblHeute.Text).AddDays(7)
            txtDHeute.Text = dHeute.ToShortDateString
            cmdRet.Select()

        End If
    End Sub

    Private Sub rbt3W_CheckedChanged(sender As Object, e As EventArgs) Handles rbt3W.CheckedChanged

        If rbt3W.Checked AndAlso lblHeute.Text <> "" Then
            dHeute = CDate(lblHeute.Text).AddDays(21)
            txtDHeute.Text = dHeute.ToShortDateString
            cmdRet.Select()

        End If
    End Sub

    Private Sub rbt1Wminus_CheckedChanged(sender As Object, e As EventArgs) Handles rbt1Wminus.CheckedChanged

        If rbt1Wminus.Checked AndAlso lblHeute.Text <> "" Then
            ' Six days: from a Monday this lands on the Sunday before next Monday, while
            ' rbt1Wplus's eight lands on the Tuesday after it.
            dHeute = CDate(lblHeute.Text).AddDays(6)
            txtDHeute.Text = dHeute.ToShortDateString
            cmdRet.Select()
        End If
    End Sub

    Private Sub rbt1Wplus_CheckedChanged(sender As Object, e As EventArgs) Handles rbt1Wplus.CheckedChanged

        If rbt1Wplus.Checked AndAlso lblHeute.Text <> "" Then
            dHeute = CDate(lblHeute.Text).AddDays(8)
            txtDHeute.Text = dHeute.ToShortDateString
            cmdRet.Select()
        End If
    End Sub

    Private Sub rbt4W_CheckedChanged(sender As Object, e As EventArgs) Handles rbt4W.CheckedChanged

        If rbt4W.Checked AndAlso lblHeute.Text <> "" Then
            dHeute = CDate(lblHeute.Text).AddDays(28)
            txtDHeute.Text = dHeute.ToShortDateString
            cmdRet.Select()
        End If
    End Sub

    Private Sub rbtSoDo_CheckedChanged(sender As Object, e As EventArgs) Handles rbtSoDo.CheckedChanged
        ' Unlike the week buttons, this has no Checked test, so it also runs when the button is
        ' unchecked and sets dHeute to today plus 4 days again; rbtDoSo, rbtSoSoDo, rbtDoDoSo and
        ' rbtSoDoplus work the same way.
        If lblHeute.Text <> "" Then
            dHeute = CDate(lblHeute.Text).AddDays(4)
            txtDHeute.Text = dHeute.ToShortDateString
            cmdRet.Select()
        End If
    End Sub

    Private Sub rbtDoSo_CheckedChanged(sender As Object, e As EventArgs) Handles rbtDoSo.CheckedChanged


        If lblHeute.Text <> "" Then
            dHeute = CDate(lblHeute.Text).AddDays(3)
            txtDHeute.Text = dHeute.ToShortDateString
            cmdRet.Select()
        End If
    End Sub

    Private Sub rbtSoSoDo_CheckedChanged(sender As Object, e As EventArgs) Handles rbtSoSoDo.CheckedChanged

        If lblHeute.Text <> "" Then
            dHeute = CDate(lblHeute.Text).AddDays(14)
            txtDHeute.Text = dHeute.ToShortDateString
            cmdRet.Select()
        End If
    End Sub

    Private Sub rbtDoDoSo_CheckedChanged(sender As Object, e As EventArgs) Handles rbtDoDoSo.CheckedChanged

        If lblHeute.Text <> "" Then
            dHeute = CDate(lblHeute.Text).AddDays(10)
            txtDHeute.Text = dHeute.ToShortDateString
            cmdRet.Select()
        End If
    End Sub

    Private Sub rbtSoDoplus_CheckedChanged(sender As Object, e As EventArgs) Handles rbtSoDoplus.CheckedChanged

        If lblHeute.Text <> "" Then
            dHeute = CDate(lblHeute.Text).AddDays(5)
            txtDHeute.Text = dHeute.ToShortDateString
            cmdRet.Select()
        End If
    End Sub

    Private Sub rbtMZ4w_CheckedChanged(sender As Object, e As EventArgs) Handles rbtMZ4w.CheckedChanged
        If rbtMZ4w.Checked AndAlso lblHeute.Text <> "" Then
            ' 21 + 7 = 28 days back, four weeks before today; the 6w and 8w buttons subtract 42
            ' and 56. The result goes to dMZ and into the text box while dHeute keeps its previous
            ' value, so the box then shows a date that differs from dHeute.
            dMZ = CDate(lblHeute.Text).AddDays(-(21 + 7))
            txtDHeute.Text = dMZ.ToShortDateString
            cmdRet.Select()
        End If

    End Sub

    Private Sub rbzMZ6w_CheckedChanged(sender As Object, e As EventArgs) Handles rbzMZ6w.CheckedChanged
        If rbzMZ6w.Checked AndAlso lblHeute.Text <> "" Then
            dMZ = CDate(lblHeute.Text).AddDays(-(35 + 7))
            txtDHeute.Text = dMZ.ToShortDateString
            cmdRet.Select()
        End If
    End Sub

    Private Sub rbtMZ8w_CheckedChanged(sender As Object, e As EventArgs) Handles rbtMZ8w.CheckedChanged
        If rbtMZ8w.Checked AndAlso lblHeute.Text <> "" Then
            dMZ = CDate(lblHeute.Text).AddDays(-(49 + 7))
            txtDHeute.Text = dMZ.ToShortDateString
            cmdRet.Select()
        End If
    End Sub
End Class
