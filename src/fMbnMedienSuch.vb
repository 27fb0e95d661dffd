' Searches the tBuch table for media by one of four criteria (author, title, EAN/ISBN number or
' other text fields) and lists matching rows in lstErgebnis, with the count in lblGefunden. Typing
' into a search box raises that box's Boolean flag, colours the box, and disables and clears the
' other three, so only one criterion is active at a time. cmdSuch_Click, also reached by pressing
' Enter in any box, runs the matching ...Zeigen method. That method builds a LIKE query, for two
' criteria through AutorenFilter or SonstFilter driven by the check boxes, and reads it through
' the connection cnDB. After each search SuchFelderNormalfarbe resets the flags and frames; Escape
' or cmdLeer clears everything.
Imports System.Text
Imports System.Data.OleDb

Public Class fMbnMedienSuch

    ''' <summary>
    ''' Flags for the Autor, Titel, Isbn and Sonstiges searches. The KeyDown handlers or
    ''' cmdSuch_Click set them, cmdSuch_Click reads them to decide which ...Zeigen runs, and
    ''' SuchFelderNormalfarbe resets them to False. Locals named bS in AutorenFilter, SonstigeZeigen
    ''' and SonstFilter hide the field bS and never change it.
    ''' </summary>
    Dim bA, bT, bI, bS As Boolean

    Private Sub fMbnMedienSuch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.CenterToScreen()                  'CenterScreen
        ' The flags are cleared here and again inside SuchFelderNormalfarbe.
        ' AuswahlGrundeinstellung must also run, so that the default check boxes give both filter
        ' builders at least one condition.
        bA = False
        bT = False
        bI = False
        bS = False
        Call SuchFelderLeeren()
        Call SuchFelderNormalfarbe()
        Call AuswahlGrundeinstellung()

    End Sub

    Private Sub cmdRet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRet.Click
        Me.Close()
    End Sub

    Private Sub cmdSuch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSuch.Click
        ' Only the first non-empty box, in the order Autor, Titel, Isbn, Sonst, raises its flag
        ' here. A flag already set by a KeyDown handler stays True: pressing a key in an empty
        ' txtAutor and then clicking Suchen still routes to AutorenZeigen, which then reports that
        ' nothing was entered.
        If Trim(txtAutor.Text) <> "" Then
            bA = True                       ' Autor
        ElseIf Trim(txtTitel.Text) <> "" Then
            bT = True                       ' Titel
        ElseIf Trim(txtIsbn.Text) <> "" Then
            bI = True                       ' Isbn
        ElseIf Trim(txtSonst.Text) <> "" Then
            bS = True
        End If

        ' The result list and count are cleared before the search method adds its header and rows.
        ' Usually only one flag is set, because KeyDown empties the other boxes. If several were
        ' True, each method would append to the same list, and the label would show the last
        ' method's count.
        If bA Or bT Or bI Or bS Then
            lstErgebnis.Items.Clear()
            lblGefunden.Text = ""
            If bA Then Call AutorenZeigen()
            If bT Then Call TitelZeigen()
            If bI Then Call IsbnZeigen()
            If bS Then Call SonstigeZeigen()
            ' Resetting flags, colours and frames after every search lets the user pick a new
            ' criterion straight away.
            Call SuchFelderNormalfarbe()
        Else
            ' With nothing entered, the boxes are emptied and the flags reset, which puts the form
            ' back in its start state.
            MsgBox("Es wurde keine Auswahl getroffen!", MsgBoxStyle.Exclamation, "Suchen")
            Call SuchFelderLeeren()
            Call SuchFelderNormalfarbe()
        End If

    End Sub

    Private Sub cmdLeer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLeer.Click
        ' This is a full reset: it re-enables the frames (SuchFelderNormalfarbe does so too),
        ' empties the boxes and the count, resets flags and colours, and clears the results.
        frmAutor.Enabled = True
        frmTitel.Enabled = True
        frmIsbn.Enabled = True
        frmSonst.Enabled = True
        Call SuchFelderLeeren()
        Call SuchFelderNormalfarbe()
        lstErgebnis.Items.Clear()
    End Sub

    ''' <summary>
    ''' Disables all four search frames and greys each box with cGRAU, the same colour the KeyDown
    ''' handlers give to locked criteria.
    ''' </summary>
    Private Sub AlleFelderDeaktivieren()
        frmAutor.Enabled = False
        txtAutor.BackColor = cGRAU
        frmTitel.Enabled = False
        txtTitel.BackColor = cGRAU
        frmIsbn.Enabled = False
        txtIsbn.BackColor = cGRAU
        frmSonst.Enabled = False
        txtSonst.BackColor = cGRAU
    End Sub

    ''' <summary>
    ''' Clears only the input boxes and the count label; the caller handles flags, colours and the
    ''' result list.
    ''' </summary>
    Private Sub SuchFelderLeeren()
        txtAutor.Text = ""
        txtTitel.Text = ""
        txtIsbn.Text = ""
        txtSonst.Text = ""
        lblGefunden.Text = ""
    End Sub

    Private Sub SuchFelderNormalfarbe()
        '-- Auswahl- und Eingabefelder wieder freigeben;
        '-- Boolean-Stati wieder aufnullen;
        bA = False
        bT = False
        bI = False
        bS = False
        frmAutor.Enabled = True
        frmTitel.Enabled = True
        frmIsbn.Enabled = True
        frmSonst.Enabled = True
        ' cMED is the normal background. The KeyDown handlers use cROSA for the active box and
        ' cGRAU for the locked ones.
        txtAutor.BackColor = cMED
        txtTitel.BackColor = cMED
        txtIsbn.BackColor = cMED
        txtSonst.BackColor = cMED
    End Sub

    Private Sub AuswahlGrundeinstellung()
        '-- Grundeinstellung des Programms bei Aufruf;
        chkAutor.Checked = True
        chkPerson.Checked = False
        chkVerfasser.Checked = False
        chkBeilag.Checked = True
        chkBem.Checked = False
        chkSchlw.Checked = False
        chkAnnot.Checked = False
    End Sub

    ''' <summary>
    ''' Lists rows whose author-related fields match txtAutor. It adds a two-line header and one
    ''' line per row to lstErgebnis and writes the row count to lblGefunden. Which columns are
    ''' searched depends on chkAutor, chkPerson and chkVerfasser, through AutorenFilter.
    ''' </summary>
    Public Sub AutorenZeigen()
        '-- Medien nach Autor auflisten;
        Dim sSqlAus, sSAus, sMsg, sAus As String
        Dim nB As Integer

        '-- SQL-Eingabe des Benutzers;
        sAus = Trim(txtAutor.Text)

        '-- Wenn nichts eingegeben wurde, Meldung;
        If sAus = "" Then
            sMsg = "Es wurde kein Autor gesucht," & vbNewLine & _
                   "daher wird auch nichts angezeigt!"
            MsgBox(sMsg, MsgBoxStyle.Information, "Nach Autoren suchen")
            Exit Sub
        End If
        ' Doubling single quotes keeps an input like l'eau from ending the SQL string literal; it
        ' becomes l''eau inside the pattern. This must happen before AutorenFilter puts the text
        ' into the condition.
        sAus = sAus.Replace("'", "''")

        '-- SQL-Abfrage erstellen;
        sSAus = AutorenFilter(sAus)

        '-- Wenn keine Auswahl getroffen wurde, Meldung;
        If sSAus = "" Then
            sMsg = "Es wurde keine Auswahl angehakt," & vbNewLine & _
                   "daher wird auch nichts angezeigt!"
            MsgBox(sMsg, MsgBoxStyle.Information, "Nach Autoren suchen")
            Exit Sub
        End If

        '-- mögliche Auswahl der gewünschten Ausgabefelder;
        '-- übersichtliches Aufzählen von Autoren ohne Beiziehung von Titel und ISBN-Nummer;
        sMsg = " Med.Nr Autor 1: Titel"
        ' The header is added before the query runs, so it stays in the list even when a database
        ' error stops the read.
        lstErgebnis.Items.Add(sMsg)
        sMsg = "---------------------------------------------------------------"
        lstErgebnis.Items.Add(sMsg)

        Try
            ' Example with only chkAutor checked and input abc: WHERE ((AUTOR Like '%abc%') OR
            ' (AUTOR2 Like '%abc%') OR (AUTOR3 Like '%abc%')) ORDER BY BUCHNR. The % on both sides
            ' makes each test a contains match, and any % or _ the user types also acts as a LIKE
            ' wildcard.
            sSqlAus = "SELECT AUTOR,TITEL,BUCHNR FROM tBuch WHERE " & _
                      sSAus & " ORDER BY BUCHNR;"
            ' cnDB is used as it stands, so it must already be open. Otherwise ExecuteReader
            ' throws, and the Catch below shows the message.
            Using cmd As New OleDbCommand(sSqlAus, cnDB)
                ' The reader exists only inside this With block and is closed explicitly before
                ' the Using disposes the command.
                With cmd.ExecuteReader
                    nB = 0
                    ' With no rows the loop is skipped, nB stays 0, and the label shows 0.
                    If .HasRows Then
                        ' Each line is BUCHNR padded on the left to 7 characters, a space, AUTOR,
                        ' a colon and TITEL. For example, BUCHNR 42 becomes five spaces followed
                        ' by 42, which lines numbers up under the Med.Nr header.
                        Do While .Read()
                            '-- aufgefundene Datensätze als Liste anzeigen;
                            sMsg = .Item("BUCHNR").ToString.PadLeft(7) & " " & _
                                   .Item("AUTOR").ToString & ": " & _
                                   .Item("TITEL").ToString
                            lstErgebnis.Items.Add(sMsg)
                            nB = nB + 1
                        Loop
                    End If
                    .Close()
                End With
            End Using
            ' The count is written only after reading finishes. If an exception is thrown, the
            ' label keeps the empty text set in cmdSuch_Click.
            lblGefunden.Text = nB.ToString

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in Autoren suchen")
        End Try

    End Sub

    ''' <summary>
    ''' Builds the WHERE condition for the author search from the already escaped text, one
    ''' parenthesised group per checked box. It returns an empty string when sAut is empty or no box
    ''' is checked, and AutorenZeigen treats that as no selection.
    ''' </summary>
    Private Function AutorenFilter(ByVal sAut As String) As String
        '-- Filter für Autorensuche erstellen;
        Dim sSAus As String
        Dim builder As New StringBuilder

        sSAus = ""
        If sAut <> "" Then
            ' This local tracks whether a group has already been appended, so OR is written only
            ' between groups. For example, chkAutor plus chkVerfasser gives ((AUTOR ...) OR
            ' (AUTOR2 ...) OR (AUTOR3 ...)) OR (VERF Like '%x%').
            Dim bS As Boolean = False
            '-- Filter erstellen;
            If chkAutor.Checked Then
                bS = True
                builder.Append("((AUTOR Like '%" & sAut & "%') OR ")
                builder.Append("(AUTOR2 Like '%" & sAut & "%') OR ")
                builder.Append("(AUTOR3 Like '%" & sAut & "%'))")
            End If
            If chkPerson.Checked Then
                '-- Wenn noch was vorher geht, "OR" dazustellen;
                If bS Then builder.Append(" OR ")
                bS = True
                builder.Append("((PERS1 Like '%" & sAut & "%') OR ")
                builder.Append("(PERS2 Like '%" & sAut & "%') OR ")
                builder.Append("(PERS3 Like '%" & sAut & "%'))")
            End If
            If chkVerfasser.Checked Then
                '-- Wenn noch was vorher geht, "OR" dazustellen;
                If bS Then builder.Append(" OR ")
                bS = True
                builder.Append("(VERF Like '%" & sAut & "%')")
            End If
            sSAus = builder.ToString
        End If

        AutorenFilter = sSAus

    End Function

    ''' <summary>
    ''' Lists rows whose TITEL, TITEL2, REIHE or UREIHE contains txtTitel. No check boxes are
    ''' involved, so all four LIKE tests are always appended to the condition.
    ''' </summary>
    Public Sub TitelZeigen()

        '-- Medien nach Titel auflisten;
        Dim sSqlTit, sTit, sMsg As String
        Dim nB As Integer
        Dim builder As New StringBuilder

        '-- SQL-Eingabe des Benutzers;
        sTit = Trim(txtTitel.Text)

        '-- Wenn nichts eingegeben wurde, Meldung;
        If sTit = "" Then
            sMsg = "Es wurde kein Titel gesucht," & vbNewLine & _
                   "daher wird auch nichts angezeigt!"
            MsgBox(sMsg, MsgBoxStyle.Information, "Nach Titel suchen")
            Exit Sub
        End If
        ' Quotes are doubled as in AutorenZeigen, before the text is inserted into the four
        ' patterns.
        sTit = sTit.Replace("'", "''")

        '-- mögliche Auswahl der gewünschten Ausgabefelder;
        sMsg = " Med.Nr Titel / Untertitel, Autor 1"
        lstErgebnis.Items.Add(sMsg)
        sMsg = "---------------------------------------------------------------"
        lstErgebnis.Items.Add(sMsg)

        '-- SQL-Abfrage erstellen;
        builder.Append("(TITEL Like '%" & sTit & "%') OR ")
        builder.Append("(TITEL2 Like '%" & sTit & "%') OR ")
        builder.Append("(REIHE Like '%" & sTit & "%') OR")
        builder.Append("(UREIHE Like '%" & sTit & "%')")

        Try
            sSqlTit = "SELECT BUCHNR,TITEL,TITEL2,REIHE,UREIHE FROM tBuch WHERE " & _
                      builder.ToString & " ORDER BY BUCHNR;"
            Using cmd As New OleDbCommand(sSqlTit, cnDB)
                With cmd.ExecuteReader
                    nB = 0
                    If .HasRows Then
                        ' Each line shows BUCHNR padded to 7, TITEL, TITEL2, then REIHE and UREIHE
                        ' joined by " > ". A null column comes back as DBNull, whose ToString is
                        ' empty, so the separators still appear around it.
                        Do While .Read()
                            '-- aufgefundene Datensätze als Liste anzeigen;
                            sMsg = .Item("BUCHNR").ToString.PadLeft(7) & " " & _
                                   .Item("TITEL").ToString & ", " & _
                                   .Item("TITEL2").ToString & ": " & _
                                   .Item("REIHE").ToString & " > " & _
                                   .Item("UREIHE").ToString
                            lstErgebnis.Items.Add(sMsg)
                            nB = nB + 1
                        Loop
                    End If
                    .Close()
                End With
            End Using
            ' As in the other searches, the count appears only when the whole read succeeded.
            lblGefunden.Text = nB.ToString

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in Titel suchen")
        End Try

    End Sub

    ''' <summary>
    ''' Lists rows whose ISBN contains txtIsbn as a substring, showing BUCHNR, TITEL and the ISBN in
    ''' parentheses. A partial entry such as 3-12 matches only ISBNs containing that exact character
    ''' sequence, hyphens included, as stored.
    ''' </summary>
    Public Sub IsbnZeigen()

        '-- Medien nach EAN/ISBN-Nummer auflisten;
        Dim sSqlIsb, sIsb, sMsg As String
        Dim nB As Integer

        '-- SQL-Eingabe des Benutzers;
        sIsb = Trim(txtIsbn.Text)

        '-- Wenn nichts eingegeben wurde, Meldung;
        If sIsb = "" Then
            sMsg = "Es wurde keine EAN/ISBN-Nummer gesucht," & vbNewLine & _
                   "daher wird auch nichts angezeigt!"
            MsgBox(sMsg, MsgBoxStyle.Information, "Nach EAN/ISBN-Nummern suchen")
            Exit Sub
        End If
        sIsb = sIsb.Replace("'", "''")

        '-- mögliche Auswahl der gewünschten Ausgabefelder;
        sMsg = " Med.Nr Titel  (EAN/ISBN-Nummer)"
        lstErgebnis.Items.Add(sMsg)
        sMsg = "---------------------------------------------------------------"
        lstErgebnis.Items.Add(sMsg)

        Try
            ' The condition is written inline as a single LIKE test, with no filter helper and no
            ' check boxes.
            sSqlIsb = "SELECT BUCHNR,TITEL,ISBN FROM tBuch WHERE ISBN Like '%" & sIsb & "%' ORDER BY BUCHNR;"
            Using cmd As New OleDbCommand(sSqlIsb, cnDB)
                With cmd.ExecuteReader
                    nB = 0
                    If .HasRows Then
                        Do While .Read()
                            '-- aufgefundene Datensätze als Liste anzeigen;
                            sMsg = .Item("BUCHNR").ToString.PadLeft(7) & " " & _
                                   .Item("TITEL").ToString & " (" & _
                                   .Item("ISBN").ToString & ")"
                            lstErgebnis.Items.Add(sMsg)
                            nB = nB + 1
                        Loop
                    End If
                    .Close()
                End With
            End Using
            lblGefunden.Text = nB.ToString

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in ISBN suchen")
        End Try

    End Sub

    ''' <summary>
    ''' Searches BEILAG, BBEM, SCHLW and ANNOT for txtSonst, restricted to the columns whose check
    ''' boxes are ticked. The same four boxes decide the header text, the condition built by
    ''' SonstFilter and the columns printed in each row, so these three stay in step.
    ''' </summary>
    Public Sub SonstigeZeigen()

        '-- Medien nach Sonstigem auflisten;
        Dim sSqlSo, sSSo, sSo, sMsg As String
        Dim nB As Integer
        ' This local records whether any column is ticked. It hides the class field bS, so the
        ' Sonstiges search flag is left untouched.
        Dim bS As Boolean
        Dim builder As New StringBuilder

        '-- SQL-Eingabe des Benutzers;
        sSo = Trim(txtSonst.Text)
        bS = False

        '-- Wenn nichts eingegeben wurde, Meldung;
        If sSo = "" Then
            sMsg = "Das Feld Sonstiges ist leer," & vbNewLine & _
                   "daher wird auch nichts angezeigt!"
            MsgBox(sMsg, MsgBoxStyle.Information, "Nach Sonstigem suchen")
            Exit Sub
        End If
        sSo = sSo.Replace("'", "''")

        '-- mögliche Auswahl der gewünschten Ausgabefelder;
        builder.Append("Med.Nr Titel: ")
        If chkBeilag.Checked Then
            builder.Append("Beilagen - ")
            bS = True
        End If
        If chkBem.Checked Then
            builder.Append("Bemerkungen - ")
            bS = True
        End If
        If chkSchlw.Checked Then
            builder.Append("Schlagworte - ")
            bS = True
        End If
        If chkAnnot.Checked Then
            builder.Append("Annotation")
            bS = True
        End If
        ' This is checked before any header is added, so an empty selection leaves the list blank.
        ' Passing the check also guarantees that SonstFilter returns a non-empty condition.
        If bS = False Then
            sMsg = "Es wurde keine Auswahl angehakt," & vbNewLine & _
                   "daher wird auch nichts angezeigt!"
            MsgBox(sMsg, MsgBoxStyle.Information, "Nach Sonstigem suchen")
            Exit Sub
        End If
        lstErgebnis.Items.Add(builder.ToString)
        sMsg = "---------------------------------------------------------------"
        lstErgebnis.Items.Add(sMsg)

        '-- SQL-Abfrage erstellen;
        sSSo = SonstFilter(sSo)

        Try
            sSqlSo = "SELECT BUCHNR,TITEL,AUTOR,BEILAG,BBEM,SCHLW,ANNOT FROM tBuch WHERE " & _
                      sSSo & " ORDER BY BUCHNR;"
            Using cmd As New OleDbCommand(sSqlSo, cnDB)
                With cmd.ExecuteReader
                    nB = 0
                    If .HasRows Then
                        Do While .Read()
                            '-- aufgefundene Datensätze als Liste anzeigen;
                            builder.Remove(0, builder.Length)
                            builder.Append(.Item("BUCHNR").ToString.PadLeft(7) & " ")
                            builder.Append(.Item("TITEL").ToString & ": ")
                            ' Columns are appended in the same order as in the header. With chkBem
                            ' and chkAnnot ticked, a row reads like "     17 Titel: Bemerkung -
                            ' Annotation".
                            If chkBeilag.Checked Then builder.Append(.Item("BEILAG").ToString & " - ")
                            If chkBem.Checked Then builder.Append(.Item("BBEM").ToString & " - ")
                            If chkSchlw.Checked Then builder.Append(.Item("SCHLW").ToString & " - ")
                            If chkAnnot.Checked Then builder.Append(.Item("ANNOT").ToString)
                            sMsg = builder.ToString
                            lstErgebnis.Items.Add(sMsg)
                            nB = nB + 1
                        Loop
                    End If
                    .Close()
                End With
            End Using
            lblGefunden.Text = nB.ToString

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler in 'Sonstiges' suchen")
        End Try

    End Sub
    ''' <summary>
    ''' Joins one LIKE test per ticked column with OR; for example, chkBem and chkAnnot give (BBEM
    ''' Like '%x%') OR (ANNOT Like '%x%'). It returns an empty string when sSo is empty or no box is
    ''' ticked.
    ''' </summary>
    Private Function SonstFilter(ByVal sSo As String) As String
        '-- Filter für Suche nach Sonstigem erstellen;
        Dim sSSo As String
        Dim builder As New StringBuilder

        sSSo = ""
        If sSo <> "" Then
            Dim bS As Boolean = False
            '-- Filter erstellen;
            If chkBeilag.Checked Then
                bS = True
                builder.Append("(BEILAG Like '%" & sSo & "%')")
            End If
            If chkBem.Checked Then
                '-- Wenn noch was vorher geht, "OR" dazustellen;
                If bS Then builder.Append(" OR ")
                bS = True
                builder.Append("(BBEM Like '%" & sSo & "%')")
            End If
            If chkSchlw.Checked Then
                '-- Wenn noch was vorher geht, "OR" dazustellen;
                If bS Then builder.Append(" OR ")
                bS = True
                builder.Append("(SCHLW Like '%" & sSo & "%')")
            End If
            If chkAnnot.Checked Then
                '-- Wenn noch was vorher geht, "OR" dazustellen;
                If bS Then builder.Append(" OR ")
                bS = True
                builder.Append("(ANNOT Like '%" & sSo & "%')")
            End If
            If bS Then sSSo = builder.ToString
        End If

        SonstFilter = sSSo

    End Function

    '-- Subs für Textbox-Handling;
    Private Sub txtAutor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtAutor.KeyDown
        '-- Freigabe der Sucheingabe;
        txtAutor.BackColor = cROSA
        ' KeyDown fires for every key, including Enter and Escape, so this lock-out runs first
        ' each time. Clearing the other boxes means the If/ElseIf in cmdSuch_Click can only pick
        ' txtAutor. Enter then calls cmdSuch_Click directly, passing the key event as its
        ' EventArgs.
        bA = True
        '-- Deaktivierung der anderen Suchmöglichkeiten;
        frmTitel.Enabled = False
        txtTitel.BackColor = cGRAU
        frmIsbn.Enabled = False
        txtIsbn.BackColor = cGRAU
        frmSonst.Enabled = False
        txtSonst.BackColor = cGRAU
        '-- alle sich noch befindlichen Eingaben leeren;
        txtTitel.Text = ""
        txtIsbn.Text = ""
        txtSonst.Text = ""
        '-- "Return" = =Eingabetaste gleich "suchen";
        If e.KeyCode = Keys.Enter Then Call cmdSuch_Click(cmdSuch, e)
        '-- alles Leeren und gesamtes Formular initialisieren;
        If e.KeyCode = Keys.Escape Then
            ' Escape undoes the lock-out that was just applied and resets flags, boxes, colours
            ' and results, the same steps cmdLeer_Click performs.
            frmAutor.Enabled = True
            frmTitel.Enabled = True
            frmIsbn.Enabled = True
            frmSonst.Enabled = True
            Call SuchFelderLeeren()
            Call SuchFelderNormalfarbe()
            lstErgebnis.Items.Clear()
        End If
    End Sub

    Private Sub txtTitel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtTitel.KeyDown
        '-- Freigabe der Sucheingabe;
        txtTitel.BackColor = cROSA
        ' Same pattern as txtAutor_KeyDown, with bT and txtTitel as the active criterion and the
        ' other three frames locked and emptied.
        bT = True
        '-- Deaktivierung der anderen Suchmöglichkeiten;
        frmAutor.Enabled = False
        txtAutor.BackColor = cGRAU
        frmIsbn.Enabled = False
        txtIsbn.BackColor = cGRAU
        frmSonst.Enabled = False
        txtSonst.BackColor = cGRAU
        '-- alle sich noch befindlichen Eingaben leeren;
        txtAutor.Text = ""
        txtIsbn.Text = ""
        txtSonst.Text = ""
        '-- "Return" = =Eingabetaste gleich "suchen";
        If e.KeyCode = Keys.Enter Then Call cmdSuch_Click(cmdSuch, e)
        '-- alles Leeren und gesamtes Formular initialisieren;
        If e.KeyCode = Keys.Escape Then
            frmAutor.Enabled = True
            frmTitel.Enabled = True
            frmIsbn.Enabled = True
            frmSonst.Enabled = True
            Call SuchFelderLeeren()
            Call SuchFelderNormalfarbe()
            lstErgebnis.Items.Clear()
        End If
    End Sub

    Private Sub txtIsbn_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIsbn.KeyDown
        '-- Freigabe der Sucheingabe;
        txtIsbn.BackColor = cROSA
        ' Same pattern with bI and txtIsbn. Because the other boxes are cleared, a later Enter or
        ' Suchen click reaches only IsbnZeigen.
        bI = True
        '-- Deaktivierung der anderen Suchmöglichkeiten;
        frmAutor.Enabled = False
        txtAutor.BackColor = cGRAU
        frmTitel.Enabled = False
        txtTitel.BackColor = cGRAU
        frmSonst.Enabled = False
        txtSonst.BackColor = cGRAU
        '-- alle sich noch befindlichen Eingaben leeren;
        txtAutor.Text = ""
        txtTitel.Text = ""
        txtSonst.Text = ""
        '-- "Return" = =Eingabetaste gleich "suchen";
        If e.KeyCode = Keys.Enter Then Call cmdSuch_Click(cmdSuch, e)
        '-- alles Leeren und gesamtes Formular initialisieren;
        If e.KeyCode = Keys.Escape Then
            frmAutor.Enabled = True
            frmTitel.Enabled = True
            frmIsbn.Enabled = True
            frmSonst.Enabled = True
            Call SuchFelderLeeren()
            Call SuchFelderNormalfarbe()
            lstErgebnis.Items.Clear()
        End If
    End Sub

    Private Sub txtSonst_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSonst.KeyDown
        '-- Freigabe der Sucheingabe;
        txtSonst.BackColor = cROSA
        ' This bS is the class field, unlike the locals of the same name in SonstigeZeigen and the
        ' filter builders; setting it is what routes cmdSuch_Click to SonstigeZeigen.
        bS = True
        '-- Deaktivierung der anderen Suchmöglichkeiten;
        frmAutor.Enabled = False
        txtAutor.BackColor = cGRAU
        frmTitel.Enabled = False
        txtTitel.BackColor = cGRAU
        frmIsbn.Enabled = False
        txtIsbn.BackColor = cGRAU
        '-- alle sich noch befindlichen Eingaben leeren;
        txtAutor.Text = ""
        txtTitel.Text = ""
        txtIsbn.Text = ""
        '-- "Return" = =Eingabetaste gleich "suchen";
        If e.KeyCode = Keys.Enter Then Call cmdSuch_Click(cmdSuch, e)
        '-- alles Leeren und gesamtes Formular initialisieren;
        If e.KeyCode = Keys.Escape Then
            frmAutor.Enabled = True
            frmTitel.Enabled = True
            frmIsbn.Enabled = True
            frmSonst.Enabled = True
            Call SuchFelderLeeren()
            Call SuchFelderNormalfarbe()
            lstErgebnis.Items.Clear()
        End If
    End Sub

End Class
