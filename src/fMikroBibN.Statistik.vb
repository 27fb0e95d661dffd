' Serves the statistics page of the main form and two further tasks: checking and copying a medium
' that is to be moved out, and saving the promotion data. The report buttons read the date boxes
' txtVonS and txtBisS and the option buttons, turn them into a report code plus a selection, and
' hand them to fMbnStatistik.StatistikErstellen or fMbnMahn.MahnlisteErstellen. The period option
' buttons compute txtVonS from txtBisS, so BerichtsZeitenEinstellen must fill txtBisS before it
' checks one of them. LstMedArtFuellen and LstOgrFuellen load the selection lists from the shared
' connection cnDB. AlAuslagerungOK queries tBuch and tRes for one medium, and AuslagernSql turns
' that medium's DataView row into INSERT text for tBuchWeg. cmdAktSav validates the promotion name
' and dates and writes them to tAkt.
Partial Public Class fMikroBibN
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the medium is neither lent nor reserved. The two tables are checked
    ''' in order, tBuch first and then tRes. Every refusal and every database error is shown in a
    ''' message box, so callers only have to act on the Boolean.
    ''' </summary>
    Private Function AlAuslagerungOK(ByVal nMedNr As Integer) As Boolean
        Dim bOk As Boolean
        Dim sSQL As String

        bOk = True
        'Wurde das Medium zwischenzeitlich entliehen?
        Try
            ' A lent medium has an LNR above zero. ExecuteScalar yields Nothing when no row
            ' matches, and CInt(Nothing) is 0 in VB, so a medium that is not lent passes this
            ' test.
            sSQL = "SELECT BUCHNR FROM tBuch WHERE (BUCHNR=" & nMedNr.ToString & ") AND (LNR>0);"
            Using olecmd = New OleDb.OleDbCommand(sSQL, cnDB)
                If CInt(olecmd.ExecuteScalar()) > 0 Then
                    MsgBox("Das Medium " & nMedNr.ToString & " ist zur Zeit entliehen!" & vbCrLf &
                           "Es kann daher nicht ausgelagert werden.", MsgBoxStyle.Exclamation, "Medium auslagern (1)")
                    bOk = False
                    ' Returning here skips the reservation query, so a lent medium produces
                    ' exactly one message.
                    Return bOk
                End If
            End Using
        Catch ex As Exception
            ' An exception here shows the message and the medium is not approved for moving out.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in AlAuslagerungOK(1)")
            bOk = False
            Return bOk
        End Try

        'Wurde das Medium zwischenzeitlich reserviert?
        Try
            ' Any row in tRes for this number blocks the move, whatever its LNR. As above, no
            ' matching row gives Nothing and therefore 0.
            sSQL = "SELECT BUCHNR FROM tRes WHERE BUCHNR=" & nMedNr.ToString & ";"
            Using olecmd = New OleDb.OleDbCommand(sSQL, cnDB)
                If CInt(olecmd.ExecuteScalar()) > 0 Then
                    MsgBox("Das Medium " & nMedNr.ToString & " ist noch reserviert!" & vbCrLf &
                           "Es kann daher nicht ausgelagert werden.", MsgBoxStyle.Exclamation, "Medium auslagern")
                    bOk = False
                    ' Exit Try also leaves the Using block, which still disposes the command
                    ' before the final Return.
                    Exit Try
                End If
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in AlAuslagerungOK(2)")
            bOk = False
        End Try

        Return bOk
    End Function

    ''' <summary>
    ''' Returns the statement as text and does not execute it. When the view holds no row with this
    ''' BUCHNR, the result is an empty string, so the caller can test for that before running it.
    ''' </summary>
    Private Function AuslagernSql(ByVal nMedNr As Integer, ByVal vBU As DataView, ByVal sLager As String) As String
        ' AuslagernSql = Text des Strings, der das Medium der Nummer nMedNr 
        '                vom Format der tBuch in das der tBuchWeg tabelle 
        '                überträgt

        Dim sBmp As System.Text.StringBuilder

        'String tInsert löschen
        sBmp = New System.Text.StringBuilder
        sBmp.Clear()

        ' The RowFilter set below stays on the caller's DataView after return, so vBU shows only
        ' this medium until the caller changes the filter again.
        Try
            'View tdBuch auf das Medium filtern, welches ausgelagert werden soll
            vBU.RowFilter = "BUCHNR=" & nMedNr.ToString

            'Wurde das Medium gefunden?
            If vBU.Count > 0 Then
                ' There are 36 column names here and 36 values appended below, and the two lists
                ' must stay in the same order. Adding or moving a column means changing both.
                sBmp.Append("INSERT INTO tBuchWeg (BUCHNR,SYS,PLATZ,AUTOR,AUTOR2,")
                sBmp.Append("AUTOR3,VERF,PERS1,PERS2,PERS3,TITEL,TITEL2,[BAND],")
                sBmp.Append("REIHE,UREIHE,UMFANG,ISBN,VERLAG,VERLORT,AUFL,EJAHR,")
                sBmp.Append("BEILAG,ZUDAT,LNR,VERLDAT,ARDAT,ENTLA,ENTLJ,WABU,")
                sBmp.Append("INVENT,BMARK,ANNOT,SCHLW,BBEM,PLATZEXT,AUSDAT")
                sBmp.Append(") VALUES(")

                'BuchNr ist das Identifikationsfeld und kann daher nicht DBNull
                'sein.
                sBmp.Append(vBU(0).Item("BUCHNR").ToString & ",")

                'SYS
                sBmp.Append(SqlText(vBU(0).Item("SYS").ToString) & ",")

                'Platz
                If vBU(0).Item("PLATZ") Is DBNull.Value Then
                    ' Every nullable text column follows this pattern: DBNull becomes the SQL
                    ' keyword NULL, and anything else goes through SqlText as a quoted literal. An
                    ' empty string therefore stays "" and does not become NULL.
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(SqlText(vBU(0).Item("PLATZ").ToString) & ",")
                End If

                'AUTOR
                If vBU(0).Item("AUTOR") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(SqlText(vBU(0).Item("AUTOR").ToString) & ",")
                End If

                'AUTOR2
                If vBU(0).Item("AUTOR2") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(SqlText(vBU(0).Item("AUTOR2").ToString) & ",")
                End If

                'AUTOR3
                If vBU(0).Item("AUTOR3") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(SqlText(vBU(0).Item("AUTOR3").ToString) & ",")
                End If

                'VERF
                If vBU(0).Item("VERF") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(SqlText(vBU(0).Item("VERF").ToString) & ",")
                End If

                'PERS1
                If vBU(0).Item("PERS1") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(SqlText(vBU(0).Item("PERS1").ToString) & ",")
                End If

                'PERS2
                If vBU(0).Item("PERS2") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(SqlText(vBU(0).Item("PERS2").ToString) & ",")
                End If

                'PERS3
                If vBU(0).Item("PERS3") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(SqlText(vBU(0).Item("PERS3").ToString) & ",")
                End If

                'TITEL
                sBmp.Append(SqlText(vBU(0).Item("TITEL").ToString) & ",")

                'TITEL2
                If vBU(0).Item("TITEL2") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(SqlText(vBU(0).Item("TITEL2").ToString) & ",")
                End If

                'BAND
                If vBU(0).Item("BAND") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(SqlText(vBU(0).Item("BAND").ToString) & ",")
                End If

                'REIHE
                If vBU(0).Item("REIHE") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(SqlText(vBU(0).Item("REIHE").ToString) & ",")
                End If

                'UREIHE
                If vBU(0).Item("UREIHE") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(SqlText(vBU(0).Item("UREIHE").ToString) & ",")
                End If

                'UMFANG
                If vBU(0).Item("UMFANG") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(SqlText(vBU(0).Item("UMFANG").ToString) & ",")
                End If

                'ISBN
                If vBU(0).Item("ISBN") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(SqlText(vBU(0).Item("ISBN").ToString) & ",")
                End If

                'VERLAG
                If vBU(0).Item("VERLAG") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(SqlText(vBU(0).Item("VERLAG").ToString) & ",")
                End If

                'VERLORT
                If vBU(0).Item("VERLORT") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(SqlText(vBU(0).Item("VERLORT").ToString) & ",")
                End If

                'AUFL
                If vBU(0).Item("AUFL") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(SqlText(vBU(0).Item("AUFL").ToString) & ",")
                End If

                'EJAHR
                If vBU(0).Item("EJAHR") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    ' EJAHR is written without quotes, so the value goes in as a number literal.
                    sBmp.Append(vBU(0).Item("EJAHR").ToString & ",")
                End If

                'BEILAG
                If vBU(0).Item("BEILAG") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(SqlText(vBU(0).Item("BEILAG").ToString) & ",")
                End If

                'ZUDAT
                If vBU(0).Item("ZUDAT") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    ' Date columns pass their text through mMbnGlobal.DbDatum instead of SqlText,
                    ' so they get whatever date literal DbDatum builds rather than a quoted
                    ' string.
                    sBmp.Append(mMbnGlobal.DbDatum(vBU(0).Item("ZUDAT").ToString) & ",")
                End If

                'LNR 
                '1. keine Entlehnungen bitte aus tdBuch übertragen
                '2. Aufgerufen wird dieses Unterprogramm allerdings 
                ' in Entlehnung löschen und dort wird bereits tdBUCH
                ' nach Löschen aller Entlehnungen neu abgefüllt.
                sBmp.Append("NULL,")

                'VERLDAT
                If vBU(0).Item("VERLDAT") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(mMbnGlobal.DbDatum(vBU(0).Item("VERLDAT").ToString) & ",")
                End If

                'ARDAT
                If vBU(0).Item("ARDAT") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(mMbnGlobal.DbDatum(vBU(0).Item("ARDAT").ToString) & ",")
                End If

                'ENTLA
                sBmp.Append(vBU(0).Item("ENTLA").ToString & ",")

                'ENTLJ
                sBmp.Append(vBU(0).Item("ENTLJ").ToString & ",")

                'WABU
                If vBU(0).Item("WABU") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(SqlText(vBU(0).Item("WABU").ToString) & ",")
                End If

                'INVENT
                sBmp.Append(vBU(0).Item("INVENT").ToString & ",")

                'BMARK
                sBmp.Append(vBU(0).Item("BMARK").ToString & ",")

                'ANNOT
                If vBU(0).Item("ANNOT") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(SqlText(vBU(0).Item("ANNOT").ToString) & ",")
                End If

                'SCHLW
                If vBU(0).Item("SCHLW") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(SqlText(vBU(0).Item("SCHLW").ToString) & ",")
                End If

                'BBEM
                If vBU(0).Item("BBEM") Is DBNull.Value Then
                    sBmp.Append("NULL,")
                Else
                    sBmp.Append(SqlText(vBU(0).Item("BBEM").ToString) & ",")
                End If

                'Platzext
                sBmp.Append("'" & sLager.Replace("'", "''") & "',")

                'AUSDAT
                sBmp.Append(mMbnGlobal.DbDatum(dHeute) & ");")
            End If

        Catch ex As Exception
            ' Errors are only shown here and not rethrown, so the caller always receives a string.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in AuslagenSql()")
        End Try

        Return sBmp.ToString
    End Function

    ''' <summary>
    ''' Example: the text ab"c becomes "ab""c". The doubled quote keeps the literal from ending
    ''' before its real closing quote.
    ''' </summary>
    Private Function SqlText(ByVal sWert As String) As String
        ' Textwert als SQL-Literal in doppelten Anführungszeichen
        Return """" & sWert.Replace("""", """""") & """"
    End Function

    ''' <summary>
    ''' Asks fMbnMahn for the reminder-counter list. The second argument is today's date as short
    ''' text, unless the medium-type filter is on, in which case the selected medium type replaces
    ''' it.
    ''' </summary>
    Private Sub cmdMzListenS_Click(sender As Object, e As EventArgs) Handles cmdMzListenS.Click
        Dim sMahnBer As String
        Dim sMedium As String

        sMahnBer = "Benutzer mit einem Mahnzählerstand > 0"
        sMedium = dHeute.ToShortDateString
        If chkMedienArtS.Checked Then sMedium = lstMedArtS.Text
        fMbnMahn.MahnlisteErstellen(sMahnBer, sMedium)
    End Sub

    Private Sub cmdMahnS_Click(sender As Object, e As EventArgs) Handles cmdMahnS.Click
        Dim sMahnBer As String
        Dim sMedium As String

        ' Only a checked rbtMahn1S gives period 1, and every other state leads to period 2.
        If rbtMahn1S.Checked Then
            sMahnBer = "Mahnfrist 1"
        Else
            sMahnBer = "Mahnfrist 2"
        End If

        ' "alle Medien" is the selection unless the medium-type filter is checked, as in the other
        ' reminder buttons.
        sMedium = "alle Medien"
        If chkMedienArtS.Checked Then sMedium = lstMedArtS.Text
        fMbnMahn.MahnlisteErstellen(sMahnBer, sMedium)
    End Sub

    Private Sub cmdSchuldnerS_Click(sender As Object, e As EventArgs) Handles cmdSchuldnerS.Click
        Dim sMahnBer As String
        Dim sMedium As String

        ' The debtor list gets "ohne Entlehnungen" as its selection unless a medium type is
        ' chosen.
        sMahnBer = "Schuldner"
        sMedium = "ohne Entlehnungen"
        If chkMedienArtS.Checked Then sMedium = lstMedArtS.Text
        fMbnMahn.MahnlisteErstellen(sMahnBer, sMedium)
    End Sub

    Private Sub cmdVorDemS_Click(sender As Object, e As EventArgs) Handles cmdVorDemS.Click
        ' The text of txtVorDemS is passed on without any date check. BerichtsZeitenEinstellen
        ' fills it with the date one month before dHeute.
        fMbnMahn.MahnlisteErstellen("vor dem", txtVorDemS.Text)
    End Sub

    Private Sub cmdEntlS_Click(sender As Object, e As EventArgs) Handles cmdEntlS.Click
        Dim dVon As Date
        Dim dBis As Date
        Dim sBer As String

        Try
            'Gemeinsam für alle "EN" - Berichte sind VON und BIS-Daten
            dVon = CDate(txtVonS.Text)
            dBis = CDate(txtBisS.Text)

            ' "SG" is the default selection, and the two option buttons replace it with "OG" or
            ' "LG" before the "EN" report is requested.
            sBer = "SG"
            If rbtOgrES.Checked Then sBer = "OG"
            If rbtLgrES.Checked Then sBer = "LG"
            fMbnStatistik.StatistikErstellen("EN", sBer, dVon, dBis)
        Catch ex As Exception
            MsgBox("Entweder das Feld 'von' oder das Feld 'bis' enthält kein Datum!", MsgBoxStyle.Information, "Fehlerhafte Eingabe")
        End Try
    End Sub

    Private Sub cmdHitS_Click(sender As Object, e As EventArgs) Handles cmdHitS.Click
        Dim sOgr As String
        Dim dVon As Date
        Dim dBis As Date

        Try
            'Gemeinsam für alle "HL" - Berichte sind VON, BIS und OGR
            dVon = CDate(txtVonS.Text)
            dBis = CDate(txtBisS.Text)

            ' The list text is passed on unchanged as the group argument, for example "Alle
            ' Obergruppen" or an entry in the "OGR (OGRBEM)" form built by LstOgrFuellen.
            sOgr = lstOgrS.Text
            fMbnStatistik.StatistikErstellen("HL", sOgr, dVon, dBis)
        Catch ex As Exception
            MsgBox("Entweder das Feld 'von' oder das Feld 'bis' enthält kein Datum!", MsgBoxStyle.Information, "Fehlerhafte Eingabe")
        End Try
    End Sub

    Private Sub cmdMedienS_Click(sender As Object, e As EventArgs) Handles cmdMedienS.Click
        Dim sBer As String
        Dim dVon As Date
        Dim dBis As Date

        Try
            'Gemeinsam für alle "MB" - Berichte sind VON und BIS-Daten
            dVon = CDate(txtVonS.Text)
            dBis = Today

            sBer = "SG"
            If rbtOgrS.Checked Then sBer = "OG"
            ' The stock is today's: the heading shows the second date. txtBisS is not read.
            fMbnStatistik.StatistikErstellen("MB", sBer, dVon, dBis)
        Catch ex As Exception
            MsgBox("Entweder das Feld 'von' oder das Feld 'bis' enthält kein Datum!", MsgBoxStyle.Information, "Fehlerhafte Eingabe")
        End Try
    End Sub

    Private Sub cmdBenutzerS_Click(sender As Object, e As EventArgs) Handles cmdBenutzerS.Click
        Dim dVon As Date
        Dim dBis As Date

        Try
            'Gemeinsam für alle "BS" - Berichte sind VON und BIS-Daten
            dVon = CDate(txtVonS.Text)
            dBis = CDate(txtBisS.Text)

            ' The "BS" report takes no sub-selection, so an empty string is passed.
            fMbnStatistik.StatistikErstellen("BS", "", dVon, dBis)
        Catch ex As Exception
            MsgBox("Entweder das Feld 'von' oder das Feld 'bis' enthält kein Datum!", MsgBoxStyle.Information, "Fehlerhafte Eingabe")
        End Try
    End Sub

    Private Sub cmdNeuKaufS_Click(sender As Object, e As EventArgs) Handles cmdNeuKaufS.Click
        Dim sBer As String
        Dim dVon As Date
        Dim dBis As Date

        Try
            'Gemeinsam für alle "NK" - Berichte sind VON und BIS-Daten
            dVon = CDate(txtVonS.Text)
            dBis = CDate(txtBisS.Text)

            sBer = "SG"
            ' rbtOgrMS switches the "NK" report from "SG" to "OG".
            If rbtOgrMS.Checked Then sBer = "OG"
            fMbnStatistik.StatistikErstellen("NK", sBer, dVon, dBis)
        Catch ex As Exception
            MsgBox("Entweder das Feld 'von' oder das Feld 'bis' enthält kein Datum!", MsgBoxStyle.Information, "Fehlerhafte Eingabe")
        End Try
    End Sub

    Private Sub cmdStstistikKillS_Click(sender As Object, e As EventArgs) Handles cmdStstistikKillS.Click
        fMbnStatKill.JahrFestlegen("ST", -1, "TB")
    End Sub

    Private Sub chkMedienArtS_CheckedChanged(sender As Object, e As EventArgs) Handles chkMedienArtS.CheckedChanged
        ' Turning the filter on preselects the first medium type, which requires LstMedArtFuellen
        ' to have added at least one entry. Turning it off only clears the text, because the
        ' report buttons read lstMedArtS only while the box is checked.
        If chkMedienArtS.Checked Then
            lstMedArtS.Enabled = True
            lstMedArtS.Text = lstMedArtS.Items(0).ToString
        Else
            lstMedArtS.Enabled = False
            lstMedArtS.Text = ""
        End If
    End Sub

    Private Sub rbtBereichS_CheckedChanged(sender As Object, e As EventArgs) Handles rbtBereichS.CheckedChanged
        ' Choosing a free range empties the start date, colours it cROSA and puts the focus there
        ' for manual entry.
        If rbtBereichS.Checked Then
            txtVonS.Text = ""
            txtVonS.BackColor = cROSA
            txtVonS.Select()
        End If
    End Sub

    Private Sub rbtTagS_CheckedChanged(sender As Object, e As EventArgs) Handles rbtTagS.CheckedChanged
        Dim dVon As Date

        ' All period buttons share this shape. They act only when txtBisS holds a date, and
        ' otherwise txtVonS keeps its value. They grey txtVonS, set it to the end date minus the
        ' period in d.M.yyyy form, and move the focus to cmdEntlS. For a single day the start
        ' equals the end, so 15.3.2024 gives 15.3.2024.
        If rbtTagS.Checked AndAlso IsDate(txtBisS.Text) Then
            txtVonS.BackColor = cGRAU
            ' Only runs when txtBisS holds a date.
            dVon = CDate(txtBisS.Text)
            txtVonS.Text = Format(dVon, "d.M.yyyy")
            cmdEntlS.Select()
        End If
    End Sub

    Private Sub rbtWocheS_CheckedChanged(sender As Object, e As EventArgs) Handles rbtWocheS.CheckedChanged
        Dim dVon As Date

        If rbtWocheS.Checked AndAlso IsDate(txtBisS.Text) Then
            txtVonS.BackColor = cGRAU
            dVon = CDate(txtBisS.Text)
            ' Example: an end date of 15.3.2024 gives a start date of 8.3.2024.
            dVon = dVon.AddDays(-7)
            txtVonS.Text = Format(dVon, "d.M.yyyy")
            cmdEntlS.Select()
        End If
    End Sub

    Private Sub rbtMonatS_CheckedChanged(sender As Object, e As EventArgs) Handles rbtMonatS.CheckedChanged
        Dim dVon As Date

        If rbtMonatS.Checked AndAlso IsDate(txtBisS.Text) Then
            txtVonS.BackColor = cGRAU
            dVon = CDate(txtBisS.Text)
            ' AddMonths clamps to the last day of the shorter month, so an end date of 31.3.2024
            ' gives a start date of 29.2.2024.
            dVon = dVon.AddMonths(-1)
            txtVonS.Text = Format(dVon, "d.M.yyyy")
            cmdEntlS.Select()
        End If
    End Sub

    Private Sub rbtJahrS_CheckedChanged(sender As Object, e As EventArgs) Handles rbtJahrS.CheckedChanged
        Dim dVon As Date

        If rbtJahrS.Checked AndAlso IsDate(txtBisS.Text) Then
            txtVonS.BackColor = cGRAU
            dVon = CDate(txtBisS.Text)
            ' AddYears keeps day and month, except that 29 February becomes 28 February in a
            ' non-leap year. An end date of 29.2.2024 therefore gives 28.2.2023.
            dVon = dVon.AddYears(-1)
            txtVonS.Text = Format(dVon, "d.M.yyyy")
            cmdEntlS.Select()
        End If
    End Sub

    Private Sub rbt2JahrS_CheckedChanged(sender As Object, e As EventArgs) Handles rbt2JahrS.CheckedChanged
        Dim dVon As Date

        If rbt2JahrS.Checked AndAlso IsDate(txtBisS.Text) Then
            txtVonS.BackColor = cGRAU
            dVon = CDate(txtBisS.Text)
            ' Example: an end date of 15.3.2024 gives a start date of 15.3.2022.
            dVon = dVon.AddYears(-2)
            txtVonS.Text = Format(dVon, "d.M.yyyy")
            cmdEntlS.Select()
        End If
    End Sub

    Private Sub rbt3JahrS_CheckedChanged(sender As Object, e As EventArgs) Handles rbt3JahrS.CheckedChanged
        Dim dVon As Date

        If rbt3JahrS.Checked AndAlso IsDate(txtBisS.Text) Then
            txtVonS.BackColor = cGRAU
            dVon = CDate(txtBisS.Text)
            ' Example: an end date of 15.3.2024 gives a start date of 15.3.2021.
            dVon = dVon.AddYears(-3)
            txtVonS.Text = Format(dVon, "d.M.yyyy")
            cmdEntlS.Select()
        End If
    End Sub

    Private Sub rbt5JahrS_CheckedChanged(sender As Object, e As EventArgs) Handles rbt5JahrS.CheckedChanged
        Dim dVon As Date

        If rbt5JahrS.Checked AndAlso IsDate(txtBisS.Text) Then
            txtVonS.BackColor = cGRAU
            dVon = CDate(txtBisS.Text)
            ' Example: an end date of 15.3.2024 gives a start date of 15.3.2019.
            dVon = dVon.AddYears(-5)
            txtVonS.Text = Format(dVon, "d.M.yyyy")
            cmdEntlS.Select()
        End If
    End Sub

    Private Sub rbt10JahrS_CheckedChanged(sender As Object, e As EventArgs) Handles rbt10JahrS.CheckedChanged
        Dim dVon As Date

        If rbt10JahrS.Checked AndAlso IsDate(txtBisS.Text) Then
            txtVonS.BackColor = cGRAU
            dVon = CDate(txtBisS.Text)
            ' Example: an end date of 15.3.2024 gives a start date of 15.3.2014.
            dVon = dVon.AddYears(-10)
            txtVonS.Text = Format(dVon, "d.M.yyyy")
            cmdEntlS.Select()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds lstMedArtS from tMedArt in ascending MART order and selects the first entry.
    ''' chkMedienArtS_CheckedChanged relies on that first entry being present.
    ''' </summary>
    Private Sub LstMedArtFuellen()
        Dim sSQL As String

        sSQL = "SELECT MART FROM tMedArt ORDER BY MART;"

        'Medienart-Liste aufbauen
        lstMedArtS.Items.Clear()
        Try
            Using olecmd = New OleDb.OleDbCommand(sSQL, cnDB)
                Dim dr As OleDb.OleDbDataReader = olecmd.ExecuteReader

                If dr.HasRows Then
                    Do While dr.Read
                        lstMedArtS.Items.Add(dr.Item("MART").ToString)
                    Loop
                End If
                dr.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in LstMedArtFuellen()")
        End Try
        ' With an empty list, SelectedIndex = 0 throws. The empty Catch absorbs this, so a table
        ' with no medium types leaves the list blank without a message.
        Try
            lstMedArtS.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LstOgrFuellen()
        Dim sSQL As String
        Dim sOgrDaten As String

        sSQL = "SELECT OGR,OGRBEM FROM tOgr ORDER BY OGR;"

        lstOgrS.Items.Clear()
        ' This fixed first entry means the list is never empty, so index 0 always exists and the
        ' default selection is all groups.
        lstOgrS.Items.Add("Alle Obergruppen")
        Try
            Using olecmd = New OleDb.OleDbCommand(sSQL, cnDB)
                Dim dr As OleDb.OleDbDataReader = olecmd.ExecuteReader()

                If dr.HasRows Then
                    Do While dr.Read
                        ' Each entry reads "OGR (OGRBEM)"; for example, group 3 with remark Kinder
                        ' gives "3 (Kinder)". cmdHitS passes this display text on unchanged.
                        sOgrDaten = dr.Item("OGR").ToString & " (" & dr.Item("OGRBEM").ToString & ")"
                        lstOgrS.Items.Add(sOgrDaten)
                    Loop
                End If
                dr.Close()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in LstOgrFuellen()")
        End Try
        Try
            lstOgrS.SelectedIndex = 0
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sets the default report period from one month before dHeute up to dHeute. txtBisS must be
    ''' filled before rbtMonatS is checked, because its CheckedChanged handler derives txtVonS from
    ''' it. If rbtMonatS was already checked, no event fires and the value set below stands, and it
    ''' is the same date.
    ''' </summary>
    Private Sub BerichtsZeitenEinstellen()

        ' Example: a dHeute of 31.3.2024 puts 29.2.2024 into both start fields.
        txtVorDemS.Text = Format(dHeute.AddMonths(-1), "d.M.yyyy")
        txtVonS.Text = Format(dHeute.AddMonths(-1), "d.M.yyyy")
        txtBisS.Text = dHeute.ToShortDateString
        rbtMonatS.Checked = True
    End Sub

    ''' <summary>
    ''' Stores the promotion name and its start and end dates in tAkt. Nothing is written unless the
    ''' name is present and not KEINEAKTION, both dates parse, and the end is not before the start.
    ''' </summary>
    Private Sub cmdAktSav_Click(sender As Object, e As EventArgs) Handles cmdAktSav.Click
        Dim sSql As String
        Dim sAktName As String
        Dim sDbAnf As String
        Dim sDbEnd As String
        Dim bOk As Boolean
        Dim dAktAnf As Date
        Dim dAktEnd As Date

        bOk = True
        If IsDBNull(txtAktName.Text) Then bOk = False
        If IsDBNull(txtAktAnf.Text) Then bOk = False
        If IsDBNull(txtAktEnd.Text) Then bOk = False
        If bOk Then
            If Trim(txtAktName.Text) = "" Then bOk = False
            If Trim(txtAktAnf.Text) = "" Then bOk = False
            If Trim(txtAktEnd.Text) = "" Then bOk = False
            ' A name equal to KEINEAKTION is refused in the same way as an empty one.
            If Trim(txtAktName.Text) = KEINEAKTION Then bOk = False
        End If
        If Not bOk Then
            MsgBox("Einige Angaben zur Aktion sind ungültig " &
                   "oder fehlen!" & "Die Aktion wird nicht gespeichert!", MsgBoxStyle.Exclamation, "Aktion speichern")
            Exit Sub
        End If

        'Aktionsdaten
        'Aktionsname
        sAktName = Trim(txtAktName.Text)
        'Welt-Datum DbDatum sortiert richtig, die MediaBibN-Datumsangabe
        ' nicht.
        Try
            ' An unparsable date jumps to the catch before sDbAnf or sDbEnd is used.
            dAktAnf = CDate(txtAktAnf.Text)
            sDbAnf = DbDatum(dAktAnf)
            dAktEnd = CDate(txtAktEnd.Text)
            sDbEnd = DbDatum(dAktEnd)
        Catch ex As Exception
            MsgBox("Mindestens ein Datum ist ungültig!" & "Die Aktion wird" & " nicht gespeichert!", MsgBoxStyle.Exclamation, "Aktion speichern")
            Exit Sub
        End Try
        ' The boxes are rewritten in d.M.yyyy form before the order check, so the user sees the
        ' parsed dates even when the save is refused.
        txtAktAnf.Text = dAktAnf.ToString("d.M.yyyy")
        txtAktEnd.Text = dAktEnd.ToString("d.M.yyyy")
        ' Equal start and end dates pass, and only an end before the start is refused.
        If dAktEnd < dAktAnf Then
            MsgBox("Der Aktionsbeginn muss vor dem Aktionsanfang liegen!" & "Die Aktion wird nicht gespeichert!", MsgBoxStyle.Exclamation, "Aktion speichern")
            Exit Sub
        End If

        ' The name goes in as an OleDb parameter bound to the ? by position, since OleDb ignores
        ' the name @AKTNAM. The two dates are inlined as DbDatum text. With no WHERE clause, every
        ' row of tAkt receives these values.
        sSql = "UPDATE tAkt SET AKTNAM=?,AKTSTART=" & sDbAnf & ",AKTEND=" & sDbEnd & ";"
        Try
            Using olecmd = New OleDb.OleDbCommand(sSql, cnDB)
                olecmd.Parameters.AddWithValue("@AKTNAM", sAktName)
                olecmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Speichern der Aktionsdaten")
            Exit Sub
        End Try

        ' ZeigeAktion runs only after a successful update, because every failure above exits the
        ' method first.
        ZeigeAktion()
        MsgBox("Diese Aktion wird erst ab dem nächsten" & vbCrLf & "NEUSTART dieses Programmes wirksam!", MsgBoxStyle.Information, "Neue Aktion speichern")
    End Sub
End Class
