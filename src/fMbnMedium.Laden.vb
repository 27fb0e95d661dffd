' The form shows one medium (book) record for changing, or takes in new media one after another.
' MediumAnzeigen sets bMedNeu from the number it is given and opens the form modally. The Load
' handler then fills the lists and either prepares a locked, empty entry waiting for a new number
' or loads the existing record. bKey records keystrokes since the last load or save and is checked
' when the user leaves. Saving either stores a new medium and resets the form for the next one, or
' stores the changes and closes.
Imports System.Data.OleDb

Partial Friend Class fMbnMedium
    Inherits System.Windows.Forms.Form

    '--------------------------------------------------------------------------
    '   Buchdaten anzeigen, ändern, neu anlegen
    '   Aus MikroBib 16.4ff (Pascal BuchOut1.pas)
    '
    '   Programmstand  2018-04-01
    ' ------------------------------------------------------------------------

    Public WithEvents txtPlatz As System.Windows.Forms.TextBox
    Public WithEvents lbbWabu As System.Windows.Forms.Label
    Public WithEvents lbbPlatz As System.Windows.Forms.Label
    Public WithEvents chkInv As System.Windows.Forms.CheckBox
    Public WithEvents chkMark As System.Windows.Forms.CheckBox
    Public WithEvents cmdINet As System.Windows.Forms.Button
    Public WithEvents txtIsbn As System.Windows.Forms.TextBox
    Public WithEvents lstSys As System.Windows.Forms.ComboBox
    Public WithEvents lblEdat As System.Windows.Forms.Label
    Public WithEvents lbbEntlJ As System.Windows.Forms.Label
    Public WithEvents lblEntlJ As System.Windows.Forms.Label
    Public WithEvents lblEntlA As System.Windows.Forms.Label
    Public WithEvents lbbEntlA As System.Windows.Forms.Label
    Public WithEvents lbbEdat As System.Windows.Forms.Label
    Public WithEvents lbbIsbn As System.Windows.Forms.Label
    Public WithEvents lbbSys As System.Windows.Forms.Label
    Public WithEvents txtBem As System.Windows.Forms.TextBox
    Public WithEvents lbbBem As System.Windows.Forms.Label
    Public WithEvents lbbSchlW As System.Windows.Forms.Label
    Public WithEvents txtSchlW As System.Windows.Forms.TextBox
    Public WithEvents lbbAnot As System.Windows.Forms.Label
    Public WithEvents txtAnot As System.Windows.Forms.TextBox
    Public WithEvents cmdAW1 As System.Windows.Forms.Button
    Public WithEvents cmdAW2 As System.Windows.Forms.Button
    Public WithEvents cmdAW3 As System.Windows.Forms.Button
    Public WithEvents txtBNr As System.Windows.Forms.TextBox
    Public WithEvents cmdNext As System.Windows.Forms.Button
    Public WithEvents cmdLast As System.Windows.Forms.Button
    Public WithEvents cmdRetM As System.Windows.Forms.Button
    Public WithEvents cmdInetTest As System.Windows.Forms.Button
    Public WithEvents cmdWRhe As System.Windows.Forms.Button
    Public WithEvents lstVerlag As ComboBox
    Public WithEvents cmdVLW As Button

    ''' <summary>
    ''' A number below 1 selects new entry; text that is no number makes CInt throw. For example "0"
    ''' sets bMedNeu, while "125" clears it and puts 125 into txtBNr before Load runs.
    ''' </summary>
    Public Sub MediumAnzeigen(ByVal sMNrX As String)
        ' The form is disposed as soon as the dialog closes, so an instance can be shown only
        ' once.
        Using Me

            ' Behandelt dieses Formular und kann ganz unterschiedliche Bedingungen erfüllen:
            '   - Anlegen eines neuen Mediums
            '   - Ändern eines vorhandenen Mediums
            'Die Variable bMedNeu bestimmt, in welcher Form das Formular gehandelt wird
            '------------Falls Neuanlegen ------------------------

            If CInt(sMNrX) < 1 Then
                bMedNeu = True
            Else
                bMedNeu = False
                txtBNr.Text = sMNrX
            End If

            ' The global flag flOBW decides which of the two radio buttons starts checked.
            If flOBW Then
                rbtOBW.Checked = True
            Else
                rbtZACK.Checked = True
            End If

            ' ShowDialog blocks until the form closes and raises Load first, so bMedNeu and txtBNr
            ' must already be set here.
            Me.ShowDialog()
        End Using
    End Sub

    Private Sub fMbnMedium_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CenterToScreen()
        Me.Cursor = Cursors.WaitCursor

        Call ListenFuellen()                ' Lesen der Listenfelder
        Call VerlagsListeFuellen()

        If flInterNet Then cmdINet.Enabled = True

        ' These values hold the author, series and publisher of the last stored new medium; each
        ' opening of the form starts with them empty.
        sA1W = ""
        sA2W = ""        'Autorenwechsler löschen
        sA3W = ""
        sRW = ""        'Reihenwechsler löschen
        sVlg = ""       'Verlagswechsler löschen
        '------------nix angeklickt--------------
        Call MedienFelderLeeren()                   ' Datenfelder löschen
        Call StatistikfelderEinAus()               ' Entsprechend voriger Konfiguration Statistikfelder ein/ausschalten

        ' In new mode the data fields stay disabled until a medium number has been entered, and
        ' cmdNext and cmdLast are the ways forward.
        If bMedNeu Then
            Me.Text = "Medium (Buch) neu anlegen"
            Call MedienFelderDeaktivieren()   ' Datenfelder inaktiviert bis BuchNr erfasst ist
            txtBNr.BackColor = cROSA     'Entry-Field eingeschaltet
            txtBNr.ReadOnly = False
            txtBNr.Text = ""

            cmdNext.Enabled = True
            cmdLast.Enabled = True

            txtBNr.Select()
        Else
            Me.Text = "Mediedaten anzeigen und ändern"
            Call MedienFelderNormalFarbe()    ' Datenfelder mit Normalfarbe beschicken
            txtBNr.ReadOnly = True
            ' Mono validates every field when the form closes: the shown number is no new one to check.
            txtBNr.CausesValidation = False
            cmdNext.Enabled = False
            cmdLast.Enabled = False
            cmdAW1.Enabled = False
            cmdAW2.Enabled = False
            cmdAW3.Enabled = False

            '--- Komplette Dateninfos da ----
            Call ZeigeMedienDaten()


            cmdRetM.Select()
        End If
        ' Reset after loading, so that only keys pressed from here on count as unsaved changes.
        bKey = False
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdRetM_Click(sender As Object, e As EventArgs) Handles cmdRetM.Click
        ' With unsaved keystrokes the user must confirm leaving; answering No keeps the form open
        ' with its data.
        If bKey Then
            If MsgBox("In einigen Feldern wurden Daten geändert," & vbNewLine &
                      "Möchten Sie die Eingabemaske dennoch verlassen" & vbNewLine &
                      "ohne diese Daten zu speichern (ja/nein)?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Offenene Mediendaten") = MsgBoxResult.Yes Then Me.Close()
        Else
            Me.Close()
        End If
    End Sub

    Private Sub cmdSav_Click(sender As Object, e As EventArgs) Handles cmdSav.Click

        Dim sTitInput As String = Trim(txtTitel.Text)

        ' If the required entries fail the check, nothing happens and the cursor is never changed.
        If EingabenOK() Then  ' Prüfen Pflichteinträge
            Me.Cursor = Cursors.WaitCursor

            If bMedNeu Then
                '-----------------Duplikattest
                If HatDuplikat(sTitInput) Then
                    If MsgBox("Es gibt bereits ein Medium mit gleichem Titel!" & vbNewLine &
                              "Wollen Sie dieses Medium trotzdem aufnehmen?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Möglicherweise ein Duplikat") = MsgBoxResult.No Then
                        Me.Cursor = Cursors.Default
                        Exit Sub
                    End If
                End If
                '----------wenn Ok, Wechsler merken und Eingabefelder     bei  neuen BÜchern   löschen
                sA1W = lstAutor.Text
                sA2W = lstAutor2.Text
                sA3W = lstAutor3.Text
                sRW = txtReihe.Text
                sVlg = lstVerlag.Text
                Call MediumNeuAnlegen()

                ' After storing, the form stays open, the fields are cleared and locked again, and
                ' txtBNr is ready for the next number; bKey is reset so leaving now gives no
                ' warning.
                Call MedienFelderLeeren()

                'Nach dem Speichern Für Neuaufnahme die Felder löschen ausser Listenfelder u ComboBoxen
                Call MedienFelderDeaktivieren()
                txtBNr.BackColor = cROSA     'Entry-Field eingeschaltet
                txtBNr.ReadOnly = False
                txtBNr.Text = ""
                txtBNr.Select()
                bKey = False
            Else
                ' Changes to an existing medium are stored and the form closes without asking.
                Call MediumSpeichern()
                Me.Close()
            End If

            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Any key, even one that changes nothing, marks the data as changed.
    ''' </summary>
    Private Sub txtBNr_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBNr.KeyDown
        '-----------------------
        ' Texrbox BuchNr   Keystrokes
        '-----------------------
        txtBNr.BackColor = cROSA
        txtBNr.ForeColor = Color.Black
        If e.KeyCode = Keys.Enter Then
            ' Enter moves focus out of the number box, which lets its Validating check run.
            lstMedArt.Select()
        End If
        bKey = True
    End Sub

    ''' <summary>
    ''' The mouse position, not the control getting focus, decides whether the check runs: if the
    ''' pointer is over cmdNext or cmdLast, for example while one of them is being clicked, the
    ''' method returns at once.
    ''' </summary>
    Private Sub txtBNr_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtBNr.Validating
        ' Wenn die Maus innnerhalb eines Buttons liegt, will der Bediener ein medium anzeigen, 
        ' Es muss geprüft werden, ob das anzuzeigende Medium vorhanden ist.
        Dim pointOne As Drawing.Point = cmdNext.PointToClient(Cursor.Position)
        Dim pointTwo As Drawing.Point = cmdLast.PointToClient(Cursor.Position)

        Dim v As Boolean = cmdNext.ClientRectangle.Contains(pointOne)
        Dim w As Boolean = cmdLast.ClientRectangle.Contains(pointTwo)

        If v = True Or w = True Then Exit Sub

        Dim oVal As Object = New Object
        ' The text goes through BarCode with EAN13 before the lookup, so the result of that call,
        ' not the raw text, is what gets counted.
        Dim sBNr As String = BarCode(txtBNr, EAN13).ToString

        ' OleDb binds parameters by position, so the "?" name given to AddWithValue has no effect.
        Dim sSQL As String = "SELECT Count(SYS) AS Anz FROM tBuch WHERE BUCHNR=?;"
        Dim int_NoExt As Integer

        Try
            Using cdbc As New OleDbCommand(sSQL, cnDB)
                cdbc.Parameters.AddWithValue("?", sBNr)
                int_NoExt = CInt(cdbc.ExecuteScalar())
            End Using

            ' A count of zero means the number is free; cmdNext_Click then runs with a fresh
            ' object as sender and the validation arguments as its event arguments, just as if
            ' Next had been clicked.
            If int_NoExt < 1 Then ' OK Mediennummer nicht vergeben
                cmdNext_Click(oVal, e) ' Wieder in cmdNext springen; während bMedNeu()  eben prüft, ob Medium vorhanden ist.
            Else
                Dim sMessage As String = "Die Mediennummer wird schon verwendet!" & vbNewLine &
                    "Bitte geben Sie eine andere Mediennummer ein."
                MsgBox(sMessage, MsgBoxStyle.Question, "Unzulässige Mediennummer")
                ' A number that is already used cancels validation, so the entry is refused.
                e.Cancel = True
                lstMedArt.Select()
            End If
        Catch ex As Exception
            ' On a database error only the message is shown; e.Cancel stays False, so focus moves
            ' on without the number having been checked.
            Dim ext_Message As String = "Fehler txtBNr_Validating()"
            MsgBox(ex.Message, MsgBoxStyle.Critical, ext_Message)
        End Try

    End Sub

End Class
