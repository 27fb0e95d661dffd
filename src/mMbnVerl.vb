' Shows a library user's account on the main form and handles lending, returns, reservations and
' overdue fees against an OleDb database. Every routine reads the current user and medium from the
' first row of the shared views vLes and vBuch and uses the user number in sLNr, so these must
' point at the right records before any call. Changes go straight to the database through cnDB.
' After reservation or statistics changes, the in-memory tables tRes and tStat in dsDB are cleared
' and refilled so later DataView lookups see the new rows. Fees come from BuchKostenAR, which
' splits a loan into two fee periods counted in whole weeks and scales them by the user's
' multiplier.
Imports System.Text
Imports System.Data.OleDb
Module mMbnVerl

    Private Structure tyEZ
        Dim nT1, nT2 As Integer
    End Structure

    ''' <summary>
    ''' Fills the user labels from vLes(0), greys or highlights them by value, and may delete the
    ''' user's note. It then runs the reservation, time card and e-book checks in that order. Any
    ''' exception is caught and shown in one message box.
    ''' </summary>
    Public Sub ZeigeBenutzerE()
        Try

            Dim s As String
            Dim sV As String
            Dim sSQL As String

            Dim n As Integer
            Dim nSld As Double
            Dim dtZul As Date

            With fMikroBibN

                'do we know this LNR?
                'this is always the case unless we have a fatal problem with out data file
                If vLes(0).Item("ZULETZT") IsNot System.DBNull.Value Then
                    dtZul = CDate(vLes(0).Item("ZULETZT"))
                    .lblZuletztE.Text = Format(dtZul, "d.M.yyyy")
                    .lblZuletztE.BackColor = cGRAUH
                End If

                .lblLgrE.Text = vLes(0).Item("LGR").ToString

                'available simultaneous books for this user
                If vLes(0).Item("MITLESER") IsNot System.DBNull.Value Then
                    n = CInt(vLes(0).Item("MITLESER"))
                    ' Zero or negative counts are not shown, so the label keeps its previous text
                    ' and colour.
                    If n > 0 Then
                        .lblMitLeserE.Text = n.ToString
                        .lblMitLeserE.BackColor = cGRAUH
                    End If
                End If

                'number of entitlements this year for this user
                If vLes(0).Item("LENTLJ") IsNot System.DBNull.Value Then
                    n = CInt(vLes(0).Item("LENTLJ"))
                    If n > 0 Then
                        .lblEntlJE.Text = n.ToString
                        .lblEntlJE.BackColor = cGRAUH
                    End If
                End If

                If vLes(0).Item("LENTLA") IsNot System.DBNull.Value Then
                    n = CInt(vLes(0).Item("LENTLA"))
                End If

                'show saldo
                If vLes(0).Item("SALDO") IsNot System.DBNull.Value Then
                    nSld = CDbl(vLes(0).Item("SALDO"))
                    ' The ±0.001 tolerance keeps rounding residue from showing as a debt; for
                    ' example a SALDO of 0.0004 is not displayed.
                    If nSld < -0.001 Or nSld > 0.001 Then
                        .lblSaldoE.Text = nSld.ToString("#0.00")
                        .lblSaldoE.BackColor = cROSA
                    End If
                End If

                'show note about user
                If vLes(0).Item("LBEM") IsNot System.DBNull.Value Then
                    s = Trim(vLes(0).Item("LBEM").ToString)
                    ' A note that is only blanks is treated as no note and causes no prompt.
                    If s <> "" Then
                        s = s & vbNewLine & vbNewLine & "Soll diese Information gelöscht werden?"
                        sV = "Information zum Benutzer"
                        ' The note is cleared in the database only when the librarian answers Yes;
                        ' a failed update shows its own error and the other checks still run.
                        If MsgBox(s, MsgBoxStyle.Question + MsgBoxStyle.YesNo, sV) = MsgBoxResult.Yes Then
                            'delete the entry from LBEM
                            sSQL = "UPDATE tLeser SET LBEM= NULL WHERE LNR=?;"
                            Try
                                Using cmUpd As New OleDbCommand(sSQL, cnDB)
                                    cmUpd.Parameters.AddWithValue("LNR", sLNr)
                                    cmUpd.ExecuteNonQuery()
                                End Using
                            Catch ex As Exception
                                sV = "Fehler beim Löschen einer Bemerkung"
                                MsgBox(ex.Message, MsgBoxStyle.Critical, sV)
                            End Try
                        End If
                    End If
                End If

                ' This runs after the balance step, so with flNoEuro set any balance shown above
                ' is blanked again.
                If flNoEuro Then
                    .lblSaldoE.Text = ""
                    .lblSaldoE.BackColor = cGRAU
                End If

                'reservation handling
                ZeigReservierungenE()

                'handling of a membership card
                ZeigeJahreskarteE()

                'handling of an e-Book membership
                ZeigeEBookE()

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in ZeigeBenutzerE")
        End Try
    End Sub

    ''' <summary>
    ''' Lists the current user's reservations from the cached tRes table and splits them in two
    ''' groups. Rows without RESDAT go to lblResE. Rows with RESDAT go to lblResDaE and into a
    ''' message box listing number and title. Both labels are reset first, so a user without
    ''' reservations shows empty grey labels.
    ''' </summary>
    Public Sub ZeigReservierungenE()
        Dim i, n As Integer
        Dim fR, fU As Boolean
        Dim sBR, sBU As New StringBuilder
        Dim sRes As New StringBuilder

        With fMikroBibN

            .lblResDaE.Text = ""
            .lblResDaE.BackColor = cGRAU
            .lblResE.Text = ""
            fMikroBibN.lblResE.BackColor = cGRAU

            'show reservations for librarian
            Using dvRes As New DataView(dsDB.Tables("tRes"))

                'find all reservations for user LNR ?
                dvRes.RowFilter = "LNR=" & sLNr
                n = dvRes.Count

                If n > 0 Then

                    sRes.Append("Folgende Reservierungen liegen zur Abholung bereit:" & vbNewLine & vbNewLine)

                    fR = False ' reservation expired
                    fU = False ' medium under reservation
                    For i = 0 To n - 1

                        ' A null RESDAT marks a reservation whose medium is still lent out;
                        ' IstDasMediumReserviert sets RESDAT on return and ReservierungIstEntlehnt
                        ' clears it again.
                        If dvRes.Item(i)("RESDAT") Is System.DBNull.Value Then
                            sBU.Append(dvRes.Item(i)("BUCHNR").ToString & ", ")
                            fU = True
                        Else
                            sBR.Append(dvRes.Item(i)("BUCHNR").ToString & ", ")
                            sRes.Append(dvRes.Item(i)("BUCHNR").ToString & ": ")
                            sRes.Append(dvRes.Item(i)("TITEL").ToString & vbNewLine)
                            fR = True
                        End If

                    Next i

                    If fR Then
                        ' The number lists keep their trailing ", ", for example "12, 47, ".
                        .lblResDaE.Text = sBR.ToString
                        .lblResDaE.BackColor = cROSA
                        MsgBox(sRes.ToString, MsgBoxStyle.Information, "Reservierungen")
                    End If

                    If fU Then
                        .lblResE.Text = sBU.ToString
                        .lblResE.BackColor = cGRAUH
                    End If

                End If

            End Using

        End With

    End Sub

    ''' <summary>
    ''' Shows the time card end date (JK) when it is today or later. If the card ends within nJKwz
    ''' days of today, a warning opens. For example, with nJKwz = 14 and a card ending in 10 days,
    ''' the date is shown in pink and the warning appears. A card that has already ended shows
    ''' nothing.
    ''' </summary>
    Public Sub ZeigeJahreskarteE()
        Dim dt1, dtS As Date

        With fMikroBibN

            If vLes(0).Item("JK") IsNot System.DBNull.Value Then
                dt1 = CDate(vLes(0).Item("JK"))

                If dt1 >= dHeute Then
                    .lblJKE.Text = Format(dt1, "d.M.yyyy")
                    .lblJKE.BackColor = cROSA
                    dtS = DateAdd("d", CDbl(nJKwz), dHeute)
                    If dt1 <= dtS Then
                        MsgBox("Die Zeitkarte läuft demnächst ab!" & vbNewLine & _
                                "Ablaufdatum: " & _
                                Format(dt1, "d.M.yyyy"), _
                                MsgBoxStyle.Information, "ACHTUNG")
                    End If
                End If

            End If

        End With

    End Sub

    ''' <summary>
    ''' Works like ZeigeJahreskarteE, using EMED and nEBwz. The difference is that an e-book card
    ''' that has already ended raises a critical message telling staff to inform the library head.
    ''' </summary>
    Public Sub ZeigeEBookE()
        Dim dt1, dtS As Date

        With fMikroBibN

            If vLes(0).Item("EMED") IsNot System.DBNull.Value Then
                dt1 = CDate(vLes(0).Item("EMED"))

                If dt1 >= dHeute Then
                    .lblEBookE.Text = Format(dt1, "d.M.yyyy")
                    .lblEBookE.BackColor = cROSA
                    dtS = DateAdd("d", CDbl(nEBwz), dHeute)
                    If dt1 <= dtS Then
                        MsgBox("Die E-Book Karte läuft demnächst ab!" & vbNewLine & _
                                "Ablaufdatum: " & _
                                Format(dt1, "d.M.yyyy"), _
                                MsgBoxStyle.Information, "ACHTUNG")
                    End If
                Else
                    MsgBox("Die E-Book Karte ist abgelaufen!" & vbNewLine &
                            "Ablaufdatum: " & Format(dt1, "d.M.yyyy"),
                            MsgBoxStyle.Critical, "ACHTUNG: Bib.Leiter verständigen")

                End If

            End If

        End With

    End Sub

    ''' <summary>
    ''' Runs when a medium comes back. If tRes holds a reservation for sBNr, it shows who reserved
    ''' it using the first matching row. It then sets the pickup deadline RESDAT for every
    ''' reservation of that medium and reloads tRes.
    ''' </summary>
    Public Sub IstDasMediumReserviert(ByVal sBNr As String)
        Dim sb As New StringBuilder

        'medium sBNr reserviert?
        Using dvRes As New DataView(dsDB.Tables("tRes"))

            'find reservation for medium with BUCHNR=sBNr
            dvRes.RowFilter = "BUCHNR=" & sBNr

            If dvRes.Count > 0 Then

                sb.Append("Dieses Medium ist reserviert für:" & vbNewLine)
                If dvRes.Item(0)("LName") IsNot System.DBNull.Value Then
                    sb.Append(dvRes.Item(0)("LName").ToString)
                End If
                sb.Append(" [")
                sb.Append(dvRes.Item(0)("LNR").ToString)
                sb.Append("]")
                MsgBox(sb.ToString, MsgBoxStyle.Information, "RESERVIERUNG!")

                Dim iT As Integer
                If dvRes.Item(0)("RESD") IsNot System.DBNull.Value Then
                    ' RESD is a number of weeks; it is multiplied by 7 below.
                    iT = CInt(dvRes.Item(0)("RESD"))
                Else
                    iT = 3 'standard in case parameter RESD is missing
                End If
                ' Adds days through OLE Automation date arithmetic; for example RESD = 3 gives
                ' today + 21 days, and the time of day of dHeute is kept.
                Dim dRDat As Date = Date.FromOADate(dHeute.ToOADate + iT * 7)

                Dim sSQL As String = "UPDATE tRes SET RESDAT = " & DbDatum(dRDat) & " WHERE BUCHNR = ?;"
                Try
                    Using cmRUpd As New OleDbCommand(sSQL, cnDB)
                        cmRUpd.Parameters.AddWithValue("BUCHNR", sBNr)
                        cmRUpd.ExecuteNonQuery()
                        ' Reloads tRes only after a successful update, so ZeigReservierungenE sees
                        ' the new RESDAT.
                        dsDB.Tables("tRes").Clear()
                        daRes.Fill(dsDB.Tables("tRes"))
                    End Using
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Critical, "Rückgabefehler: Reservierung")
                End Try

            End If
        End Using
    End Sub

    ''' <summary>
    ''' Reminds staff of the accessories noted in BEILAG for the current medium in vBuch(0). Null or
    ''' blank text shows nothing; the sBNr argument is not used here.
    ''' </summary>
    Public Sub ZeigeBeilagen(ByVal sBNr As String)

        If vBuch(0).Item("BEILAG") IsNot System.DBNull.Value Then
            If Trim(CStr(vBuch(0).Item("BEILAG"))) <> "" Then
                MsgBox("Bitte achten Sie auf folgende BEILAGEN:" & vbNewLine & _
                        CStr(vBuch(0).Item("BEILAG")), _
                        MsgBoxStyle.Information, "Beilagen kontrollieren!")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Records a return by clearing the borrower and the stored fee on the medium, then sets the
    ''' current user's last-visit date to today.
    ''' </summary>
    Public Sub BuchZurueck(ByVal sBNr As String)

        Dim sSQL As String

        sSQL = "UPDATE tBuch SET LNR = NULL, ARSALDO = 0 WHERE BUCHNR = ?;"
        Try
            Using cmDel As New OleDbCommand(sSQL, cnDB)
                cmDel.Parameters.AddWithValue("BUCHNR", sBNr)
                cmDel.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Rückgabefehler: LNR=NULL")
            ' If freeing the medium fails, the method stops here, so the user's ZULETZT is not
            ' changed for a return that did not happen.
            Return
        End Try
        sSQL = "UPDATE tLeser SET ZULETZT = " & DbDatum(dHeute) & "WHERE LNR = ?;"
        Try
            Using cmUpdZ As New OleDbCommand(sSQL, cnDB)
                cmUpdZ.Parameters.AddWithValue("LNR", sLNr)
                cmUpdZ.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Rückgabefehler: ZULETZT=Heute")
        End Try

    End Sub

    ''' <summary>
    ''' Adds one tStat row for the returned medium. The row holds the lending date, today as return
    ''' date, the system group, the medium group and the user group, then tStat is reloaded.
    ''' </summary>
    Public Sub StatistikAktualisieren(ByVal sBNr As String)
        Dim sSQL As String
        Dim sHeu As String = DbDatum(dHeute)
        ' Needs a non-null VERLDAT on the medium; otherwise CDate throws before anything is
        ' written.
        Dim dV As Date = CDate(vBuch(0).Item("VERLDAT"))
        Dim sVer As String = DbDatum(dV)
        Dim dW2 As Date = dHeute.AddDays(-1)
        ' EZ3W counts whole three-week blocks up to yesterday. For example, a medium lent 30 days
        ' ago gives 29 days, and 29 \ 21 = 1.
        Dim sEZ3W As String = CStr(CInt(DateDiff(DateInterval.Day, dV, dW2)) \ 21)

        Dim sSyst, sOGR, sLGR As String
        sSyst = vBuch(0).Item("SYS").ToString
        sOGR = vBuch(0).Item("OGR").ToString
        sLGR = vLes(0).Item("LGR").ToString
        sSQL = "INSERT INTO tStat " & _
                                "(BUCHNR,LNR,VERLDAT,RETDAT,EZ3W,SYS,OGR,LGR) " & _
                    "VALUES (" &
                    "?," & _
                    "?," & _
                    sVer & "," & _
                    sHeu & "," & _
                    sEZ3W & "," & _
                    "?," & _
                    "?," & _
                    "?);"
        Try
            Using cmUpdT As New OleDbCommand(sSQL, cnDB)
                cmUpdT.Parameters.AddWithValue("BUCHNR", sBNr)
                cmUpdT.Parameters.AddWithValue("LNR", sLNr)
                cmUpdT.Parameters.AddWithValue("SYS", sSyst)
                cmUpdT.Parameters.AddWithValue("OGR", sOGR)
                cmUpdT.Parameters.AddWithValue("LGR", sLGR)
                cmUpdT.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Rückgabefehler: Statistik")
        End Try
        'Clear dsDB tStat and update it with latest values
        dsDB.Tables("tStat").Clear()
        daStat.Fill(dsDB.Tables("tStat"))
    End Sub

    ''' <summary>
    ''' Decides whether a medium may be lent to the current user. It returns True if the medium is
    ''' not reserved, or if it is reserved for this same user, in which case the reservation is
    ''' deleted. If it is reserved for someone else, staff are asked: Yes keeps the reservation but
    ''' clears its RESDAT, and No returns False so the loan should not go ahead.
    ''' </summary>
    Public Function ReservierungInAusleihe(ByVal sMedNr As String) As Boolean
        Dim i As Integer
        Dim vR As Boolean = True

        i = MediumReserviert(sMedNr)

        If i <> 0 Then
            'medium is reserved
            If i = CInt(sLNr) Then
                ReservierungLoeschen(sMedNr)
            Else
                If MsgBox("Dieses Medium ist für den Leser " & i.ToString & " reserviert" & vbNewLine &
                    "Soll es trotzdem verliehen werden?", (MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical + MsgBoxStyle.DefaultButton2),
                    "Reserviertes Medium") = MsgBoxResult.Yes Then
                    ReservierungIstEntlehnt(sMedNr)
                Else
                    vR = False
                End If
            End If
        End If

        Return vR
    End Function

    ''' <summary>
    ''' Returns the LNR of the reservation for the medium, or 0 when none is found. With no matching
    ''' row ExecuteScalar returns Nothing, and CInt turns it into 0. Any error is shown and also
    ''' yields 0, so the medium is treated as not reserved.
    ''' </summary>
    Public Function MediumReserviert(ByVal sMedNr As String) As Integer
        Dim i As Integer = 0 ' no reservation
        Dim sSQL As String

        Try
            sSQL = "SELECT LNR FROM tRes WHERE BUCHNR=?;"
            Using cmResNr As New OleDbCommand(sSQL, cnDB)
                cmResNr.Parameters.AddWithValue("BUCHNR", sMedNr)
                i = CInt(cmResNr.ExecuteScalar)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in MediumReserviert()")
        End Try

        MediumReserviert = i

    End Function

    ''' <summary>
    ''' Deletes all reservations for the medium and reloads tRes; the reload runs even if the delete
    ''' failed.
    ''' </summary>
    Public Sub ReservierungLoeschen(ByVal sMedNr As String)
        Dim sSQL As String

        sSQL = "DELETE FROM tRes WHERE BUCHNR = ?;"
        Try
            Using cmDel As New OleDbCommand(sSQL, cnDB)
                cmDel.Parameters.AddWithValue("BUCHNR", sMedNr)
                cmDel.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in ReservierungLoeschen()")
        End Try
        'Clear dsDB tRes and update it with latest values
        dsDB.Tables("tRes").Clear()
        daRes.Fill(dsDB.Tables("tRes"))
    End Sub

    ''' <summary>
    ''' Keeps the reservation but clears its pickup deadline. This marks the medium as lent to
    ''' someone else, so ZeigReservierungenE lists it under lblResE.
    ''' </summary>
    Public Sub ReservierungIstEntlehnt(ByVal sMedNr As String)
        Dim sSQL As String

        sSQL = "UPDATE tRes SET RESDAT = NULL WHERE BUCHNR=?;"
        Try
            Using cmDel As New OleDbCommand(sSQL, cnDB)
                cmDel.Parameters.AddWithValue("BUCHNR", sMedNr)
                cmDel.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in ReservierungNochEntlehnt()")
        End Try
        'Clear dsDB tRes and update it with latest values
        dsDB.Tables("tRes").Clear()
        daRes.Fill(dsDB.Tables("tRes"))
    End Sub

    ''' <summary>
    ''' Returns a yes/no question when the current user has borrowed this medium before, or an empty
    ''' string when no check applies or no earlier loan exists. The check runs only when the user's
    ''' WIDENT flag is true. Callers can treat a non-empty result as the prompt to show.
    ''' </summary>
    Public Function Wiederentlehnung(ByVal sBNr As String) As String
        Dim s As String = ""
        Dim sSQL As String
        Dim fWiE As Boolean


        If vLes.Count <> 1 Then
            ' impossible situation
            fWiE = False
        Else
            ' CBool throws if WIDENT is null; the exception is not caught in this method.
            fWiE = CBool(vLes(0).Item("WIDENT"))
        End If

        s = ""

        'handle reentitlement
        If fWiE Then
            ' user account has been found and re-entitlement allowed
            Try
                ' The descending VERLDAT order makes row 0 the most recent earlier loan, and the
                ' join supplies its title.
                sSQL = "SELECT tStat.LNR,tStat.BUCHNR,tStat.VERLDAT,TITEL " & _
                            "FROM tStat INNER JOIN tBuch " & _
                                "ON tStat.BUCHNR = tBuch.BUCHNR " & _
                                "WHERE (tStat.LNR=?) AND (tStat.BUCHNR=?) " & _
                                "ORDER BY tStat.VERLDAT DESC;"
                Dim sT, sD As String
                Using adEKT As New OleDbDataAdapter(sSQL, cnDB)
                    adEKT.SelectCommand.Parameters.AddWithValue("LNR", sLNr)
                    adEKT.SelectCommand.Parameters.AddWithValue("BUCHNR", sBNr)
                    Dim ds As New DataTable
                    ds.Clear()

                    adEKT.Fill(ds)
                    If ds.Rows.Count > 0 Then
                        sT = ds.Rows(0).Item("TITEL").ToString

                        ' A statistics row without VERLDAT is reported with today's date.
                        If ds.Rows(0).Item("VERLDAT") Is System.DBNull.Value Then
                            sD = dHeute.ToShortDateString
                        Else
                            sD = CDate(ds.Rows(0).Item("VERLDAT")).ToShortDateString
                        End If
                        s = "Der aktuelle Benutzer hat das Medium" & _
                            vbNewLine & sBNr & ": """ & sT & """ schon einmal" & _
                            vbNewLine & "am " & sD & " entliehen." & _
                            vbNewLine & "Soll es trotzdem entlehnt werden?"

                    End If
                End Using
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in Wiederentlehnung()")
            End Try
        End If

        Wiederentlehnung = s

    End Function

    ''' <summary>
    ''' Records a loan in three independent steps, each with its own error message. First it sets
    ''' borrower, lending date and yearly and total counters on the medium. Then it sets last visit
    ''' and counters on the user. Finally it adds one to the library-wide loan count in tCfg. A
    ''' failure in one step does not stop the next.
    ''' </summary>
    Public Sub MediumVerborgen(ByVal sBNr As String)

        Dim nBE, nBA, nLE, nLA As Integer

        nBE = 0
        nBA = 0
        nLE = 0
        nLA = 0

        If vBuch.Count > 0 Then
            ' The new counters come from the cached rows plus one, for example ENTLJ 4 is written
            ' as 5; a null counter makes CInt throw before any update runs.
            nBE = CInt(vBuch(0).Item("ENTLJ")) + 1
            nBA = CInt(vBuch(0).Item("ENTLA")) + 1
        End If

        If vLes.Count > 0 Then
            nLE = CInt(vLes(0).Item("LENTLJ")) + 1
            nLA = CInt(vLes(0).Item("LENTLA")) + 1
        End If

        Dim nBKts As Integer
        Dim sSQL As String
        Dim sHeu As String = DbDatum(dHeute)

        sSQL = "UPDATE tBuch SET " & _
            "LNR=?," & _
            "VERLDAT=" & sHeu & "," & _
            "ENTLJ=" & nBE.ToString & "," & _
            "ENTLA=" & nBA.ToString & _
            " WHERE BUCHNR = ?;"
        Try
            Using cmUpd As New OleDbCommand(sSQL, cnDB)
                cmUpd.Parameters.AddWithValue("LNR", sLNr)
                cmUpd.Parameters.AddWithValue("BUCHNR", sBNr)
                cmUpd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in MediumVerborgen(1)")
        End Try
        sSQL = "UPDATE tLeser SET " & _
            "ZULETZT=" & sHeu & "," & _
            "LENTLJ=" & nLE.ToString & "," & _
            "LENTLA=" & nLA.ToString & _
            " WHERE LNR = ?;"
        Try
            Using cmUpd As New OleDbCommand(sSQL, cnDB)
                cmUpd.Parameters.AddWithValue("LNR", sLNr)
                cmUpd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in MediumVerborgen(2)")
        End Try

        'count the number of books and save it to cfg
        Try
            sSQL = "SELECT BIBENTL FROM tCfg WHERE CFGIX=1;"
            Using cmRK As New OleDbCommand(sSQL, cnDB)
                ' Reads and writes the global counter in two separate commands; CInt of Nothing
                ' gives 0 when row CFGIX = 1 is missing, so the update then writes 1 to no row.
                nBKts = CInt(cmRK.ExecuteScalar) + 1
            End Using
            sSQL = "UPDATE tCfg SET BIBENTL=" & nBKts.ToString & " WHERE CFGIX=1;"
            Using cmUpd As New OleDbCommand(sSQL, cnDB)
                cmUpd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in MediumVerborgen()")
        End Try

    End Sub

    ''' <summary>
    ''' Returns the user's fee multiplier, using AKTMP for the special price or BEZMP otherwise. It
    ''' returns 0 when flNoEuro is set. After rounding to three decimals, any value under 0.01
    ''' becomes 0; for example 0.0049 rounds to 0.005 and yields 0.
    ''' </summary>
    Private Function MultFaktorAR(ByVal vLx As DataView, ByVal bAkt As Boolean) As Double
        Dim d As Double = 0
        Dim dMultFakt As Double = 0

        If flNoEuro Then
            Return 0
        End If

        If bAkt Then
            d = CDbl(vLx(0).Item("AKTMP"))
        Else
            d = CDbl(vLx(0).Item("BEZMP"))
        End If
        d = Math.Round(d, 3)

        If d >= 0.01 Then
            dMultFakt = d
        End If

        Return dMultFakt
    End Function

    ''' <summary>
    ''' Returns the first day fees apply again after the user's time card, which is the day after
    ''' JK. If there is no card, or the medium's system has SYSJK set so the card does not cover it,
    ''' it returns a fixed fallback date instead.
    ''' </summary>
    Private Function ZeitKarteAR(ByVal vLx As DataView, ByVal vBx As DataView) As Date
        Dim dB As Date = CDate("1.1.2000")
        If Not IsDBNull(vLx(0).Item("JK")) Then
            If Not CBool(vBx(0).Item("SYSJK")) Then
                Dim dL As Date = CDate(vLx(0).Item("JK"))
                dB = DateAdd(DateInterval.Day, 1, dL)
            End If
        End If

        Return dB

    End Function

    ''' <summary>
    ''' Computes the first-period fee charged in advance. It is nGebZr1 weeks times the system's
    ''' weekly rate times the user's multiplier, for example 4 × 0.50 × 1 = 2.00. It returns 0 when
    ''' advance charging is off, the multiplier is 0, or the time card still covers today.
    ''' </summary>
    Public Function BuchKostenImVorausAR() As Double
        Dim dWochen As Double
        Dim dBez As Date

        If Not flVoraus Then
            Return 0
        End If

        Dim dMultFakt As Double = MultFaktorAR(vLes, flAktion)
        If dMultFakt < 0.01 Then
            Return 0
        End If

        dBez = ZeitKarteAR(vLes, vBuch)
        If dHeute <= dBez Then
            Return 0
        End If

        'calculate total amount for voraus
        Dim sSys As String = CStr(vBuch(0).Item("SYS"))
        ' vSYS is shared, so the filter is cleared again below; if no system row matches, dWochen
        ' stays 0 and so does the result.
        vSYS.RowFilter = "SYS='" & sSys & "'"
        If vSYS.Count > 0 Then
            If flAktion Then ' GZ1 Aktionspreis
                dWochen = CDbl(vSYS(0).Item("BEZB1A")) ' GZ1 Sys.wert
            Else
                dWochen = CDbl(vSYS(0).Item("BEZB1N")) ' GZ1 Sys.wert
            End If
        End If
        vSYS.RowFilter = ""

        Return nGebZr1 * dWochen * dMultFakt

    End Function

    ''' <summary>
    ''' Computes the fee owed on a medium so far. It adds whole weeks in the first fee period times
    ''' rate 1 and weeks after it times rate 2, applies the user's multiplier, and adds the stored
    ''' balance ARSALDO. Counting starts at the later of the time card end and the last calculation
    ''' date ARDAT. For example, with a loan on day 0, nGebZr1 = 4, today day 40, no card or ARDAT
    ''' and no grace: 4 × 0.50 + 2 × 1.00 = 4.00.
    ''' </summary>
    Public Function BuchKostenAR(ByRef vBx As DataView, ByRef vLx As DataView, ByVal bAkt As Boolean) As Double
        Dim d As Double = 0
        Dim dWAkt, dWKlt As Double
        Dim dWochen2 As Double
        Dim dB As Date
        Dim dAw As Date
        Dim d1 As Date
        Dim dAlt As Double

        ' Or evaluates both sides, but a negative count cannot occur, so this simply returns 0
        ' when either view is empty.
        If vBx.Count < 1 Or vLx.Count < 1 Then
            Return d
        End If

        Try
            'calculate the multiplication factor
            Dim dMultFakt As Double = MultFaktorAR(vLx, bAkt)
            If dMultFakt < 0.01 Then
                Return d
            End If

            dB = CDate(vBx(0).Item("VERLDAT"))
            ' d2 is the end of fee period 1, nGebZr1 weeks after the lending date.
            Dim d2 As Date = DateAdd(DateInterval.Day, nGebZr1 * 7, dB)

            'the book must already have been entitled
            'date of due-back must not be exceeded
            'alternative calculation date must not be exceeded
            'this avoid holding back / early cashback
            If dHeute < dB Or dHeute < dAw Then
                Return d
            End If

            'first WK for voraus
            If flVoraus And dB = dHeute Then
                Return -BuchKostenImVorausAR()
            End If

            'processing of ARSALDO if exists
            dAlt = 0
            If vBx(0).Item("ARSALDO") IsNot System.DBNull.Value Then
                dAlt = CDbl(vBx(0).Item("ARSALDO"))
            End If

            'user's holiday period ends calculation (both, "Teilfrei" or "Frei")
            d1 = ZeitKarteAR(vLx, vBx)

            'check if user's holidays exceed "book entitlement +1Woche" or "altdatum"
            If d1 >= CDate(dHeute) Then
                If dAlt < 0.01 Then
                    dAlt = 0
                End If
                Return dAlt
            End If

            'date for calculation of duration: holidays end or last calculation
            dAw = CDate("1.1.2000")
            If vBx(0).Item("ARDAT") IsNot System.DBNull.Value Then
                dAw = CDate(vBx(0).Item("ARDAT"))
            End If

            If dAw < d1 Then
                d1 = d1
            Else
                d1 = dAw
            End If

            Dim sSyst As String = vBx(0).Item("SYS").ToString

            vSYS.RowFilter = "SYS='" & sSyst & "'"

            If vSYS.Count > 0 Then

                If bAkt Then

                    dWAkt = CDbl(vSYS(0).Item("BEZB1A"))
                    dWKlt = CDbl(vSYS(0).Item("BEZB2A"))

                Else

                    dWAkt = CDbl(vSYS(0).Item("BEZB1N"))
                    dWKlt = CDbl(vSYS(0).Item("BEZB2N"))

                End If

            Else

                dWAkt = 0
                dWKlt = 0

            End If
            vSYS.RowFilter = ""


            ' WochenInGZ2 counts only days after d2, so the two periods do not overlap.
            dWochen2 = WochenInGZ2(d2, d1) * dWKlt

            d = (WochenInGZ1(dB, d2, d1) * dWAkt + dWochen2) * dMultFakt + dAlt

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in BuchkostenAR()")
        End Try

        Return d

    End Function

    ''' <summary>
    ''' Counts weeks charged in fee period 1, from the later of the lending date and the start date
    ''' up to the earlier of today and the period end. It is 0 when advance charging is on or the
    ''' start date lies after the period. CInt(days / 7 + 0.49) rounds any started week up: 1 day
    ''' gives 1, 7 gives 1, 8 gives 2, 0 gives 0.
    ''' </summary>
    Private Function WochenInGZ1(ByVal dV As Date, ByVal dV1 As Date, ByVal dAw As Date) As Integer
        Dim iTg As Integer

        If Not flVoraus Then

            Dim d1 As Date
            Dim d2 As Date
            Dim iT As Integer

            If dAw <= dV1 Then

                If dAw < dV Then
                    d1 = dV
                Else
                    d1 = dAw
                End If

                If dHeute < dV1 Then
                    d2 = dHeute
                Else
                    d2 = dV1
                End If

                iT = CInt(DateDiff(DateInterval.Day, d1, d2))

                If iT < 0 Then
                    iT = 0
                End If

                iTg = CInt(iT / 7 + 0.49)
            End If
        End If

        Return iTg
    End Function

    ''' <summary>
    ''' Counts weeks charged after fee period 1, from the later of its end and the start date up to
    ''' today. nKulanz grace days plus one are subtracted, while a grace of 0 subtracts nothing. For
    ''' example, with nKulanz = 2 and 10 days, 10 − 3 = 7 days gives 1 week. Started weeks round up
    ''' as in WochenInGZ1.
    ''' </summary>
    Private Function WochenInGZ2(ByVal dV1 As Date, ByVal dAw As Date) As Integer
        Dim iTg As Integer

        If dHeute > dV1 Then
            Dim iT As Integer
            Dim d1 As Date
            Dim iNK As Integer

            If dAw < dV1 Then
                d1 = dV1
            Else
                d1 = dAw
            End If

            iT = CInt(DateDiff(DateInterval.Day, d1, dHeute))

            iNK = nKulanz
            If iNK > 0 Then
                iNK = iNK + 1
            End If
            iT = iT - iNK
            If iT < 0 Then
                iT = 0
            End If

            iTg = CInt(iT / 7 + 0.49)
        End If

        Return iTg

    End Function

    ''' <summary>
    ''' Adds fB to the amount already shown in lblX and shows the sum in pink. A sum within ±0.005
    ''' clears the label and sets the caller's fB to 0 through ByRef. For example, "1,50" plus −1.5
    ''' gives 0, so the label is emptied.
    ''' </summary>
    Public Sub SaldoAnzeigen(ByRef lblX As Label, ByRef fB As Double)
        Dim fA As Double
        Dim sS As String

        sS = Trim(lblX.Text)
        sS = DezimalKomma(sS)
        If sS = "" Then
            fA = fB
        Else
            ' CDbl depends on the current culture, so the text returned by DezimalKomma must parse
            ' under it or an exception is raised.
            fA = CDbl(sS) + fB
        End If
        If fA > 0.005 Or fA < -0.005 Then
            lblX.BackColor = cROSA
            lblX.Text = Format(fA, "##0.00")
        Else
            fB = 0
            lblX.BackColor = cVRL
            lblX.Text = ""
        End If

    End Sub

End Module
