Imports System.Threading

''' <summary>
''' Runs the program's forms on one UI thread with a message loop, while the test drives them
''' from its own thread: it presses buttons and answers each dialog (MsgBox, InputBox, modal
''' forms, file dialogs) that a person would answer.
''' </summary>
Partial Friend NotInheritable Class Ui
    Private Shared ReadOnly bereit As New ManualResetEvent(False)
    Private Shared ctl As Control
    Private Shared nLaeuft As Integer
    ' The last started action: Warten waits for it, not for older ones still in a modal loop.
    Private Shared aktuell As New Threading.ManualResetEvent(True)
    ' Each dialog found, with the action that opened it: once the dialog is closed, that action
    ' goes on, and Warten waits for it in turn.
    Private Shared ReadOnly oeffner As New List(Of KeyValuePair(Of Form, ManualResetEvent))
    Private Shared fehler As Exception
    Private Shared ReadOnly gesehen As New HashSet(Of Form)
    ' Dialogs answered here: Mono hides one only when its modal loop ends, and the action that
    ' opened it goes on after that.
    Private Shared ReadOnly beantwortet As New HashSet(Of Form)

    ' Why the UI thread could not start: every later test fails with it at once.
    Private Shared fehlerStart As Exception

    ''' <summary>Starts the UI thread once (not in a Shared Sub New: the thread reads these fields).</summary>
    Private Shared Sub Starten()
        If ctl IsNot Nothing Then Return
        If fehlerStart Is Nothing Then
            ' The program is used with Austrian settings: dates as 31.12.2020.
            Globalization.CultureInfo.DefaultThreadCurrentCulture = New Globalization.CultureInfo("de-AT")
            ' Right after xvfb-run the X server may refuse a first connection now and then (seen when
            ' several runs start at once); Mono's Windows Forms would then fail for the whole run.
            Dim ende = Date.Now.AddSeconds(30)
            Dim x = XOpenDisplay(IntPtr.Zero)
            Do While x = IntPtr.Zero And Date.Now < ende
                Thread.Sleep(200)
                x = XOpenDisplay(IntPtr.Zero)
            Loop
            If x <> IntPtr.Zero Then XCloseDisplay(x)
            Dim t As New Thread(Sub()
                                    Try
                                        AddHandler Application.ThreadException, Sub(s, e) fehler = e.Exception
                                        Dim c As New Control()
                                        c.CreateControl()
                                        Dim h = c.Handle
                                        ctl = c
                                    Catch ex As Exception
                                        fehlerStart = ex
                                        Return
                                    Finally
                                        bereit.Set()
                                    End Try
                                    Do
                                        Application.Run()
                                    Loop
                                End Sub)
            t.IsBackground = True
            t.SetApartmentState(ApartmentState.STA)
            t.Start()
            bereit.WaitOne()
        End If
        ' A UI thread that could not start fails the test instead of leaving it waiting.
        If ctl Is Nothing Then Throw New InvalidOperationException("Keine Oberfläche: " & fehlerStart.GetBaseException().Message, fehlerStart)
    End Sub

    <Runtime.InteropServices.DllImport("libX11.so.6")>
    Private Shared Function XOpenDisplay(sName As IntPtr) As IntPtr
    End Function

    <Runtime.InteropServices.DllImport("libX11.so.6")>
    Private Shared Function XCloseDisplay(x As IntPtr) As Integer
    End Function

    ''' <summary>Runs f on the UI thread and gives its result.</summary>
    Public Shared Function Auf(Of T)(f As Func(Of T)) As T
        Starten()
        Return CType(ctl.Invoke(f), T)
    End Function

    Public Shared Sub Auf(a As Action)
        Starten()
        ctl.Invoke(a)
    End Sub

    ''' <summary>Starts a on the UI thread; gives the first dialog that opens, or Nothing once a is done.</summary>
    Public Shared Function Tu(a As Action) As Form
        Starten()
        Interlocked.Increment(nLaeuft)
        Dim fertig As New Threading.ManualResetEvent(False)
        aktuell = fertig
        ctl.BeginInvoke(New Action(Sub()
                                       Try
                                           a()
                                       Catch ex As Exception
                                           fehler = ex
                                       Finally
                                           Interlocked.Decrement(nLaeuft)
                                           fertig.Set()
                                       End Try
                                   End Sub))
        Return Warten()
    End Function

    ''' <summary>Presses a button as a user would.</summary>
    Public Shared Function Klick(b As Button) As Form
        Return Tu(Sub() b.PerformClick())
    End Function

    ''' <summary>Waits for the next dialog, or for the last started action to finish (Nothing),
    ''' and then for the actions whose dialogs it closed.</summary>
    Public Shared Function Warten() As Form
        Dim ende = Date.Now.AddSeconds(60)
        Do
            Thread.Sleep(20)
            Dim d = Auf(Function() NeuerDialog())
            If d IsNot Nothing Then
                ' Dialogs closed before this one was opened need no more waiting.
                Auf(Sub() oeffner.RemoveAll(Function(p) p.Key Is d OrElse p.Key.IsDisposed OrElse Not p.Key.Visible))
                oeffner.Add(New KeyValuePair(Of Form, ManualResetEvent)(d, aktuell))
                Return d
            End If
            If aktuell.WaitOne(0) Then
                Dim bSchliesst = Auf(Function()
                                         beantwortet.RemoveWhere(Function(f) f.IsDisposed OrElse Not f.Visible)
                                         Return beantwortet.Count > 0
                                     End Function)
                If bSchliesst Then Continue Do
                Dim weiter = Auf(Function() oeffner.Where(Function(p) p.Key.IsDisposed OrElse Not p.Key.Visible).ToList())
                oeffner.RemoveAll(Function(p) weiter.Contains(p))
                Dim offen = weiter.LastOrDefault(Function(p) Not p.Value.WaitOne(0))
                If offen.Value IsNot Nothing Then
                    aktuell = offen.Value
                    Continue Do
                End If
                Dim ex = Interlocked.Exchange(fehler, Nothing)
                If ex IsNot Nothing Then Throw New Exception("Fehler in der Oberfläche: " & ex.Message, ex)
                Return Nothing
            End If
        Loop Until Date.Now > ende
        Throw New TimeoutException("Keine Antwort der Oberfläche")
    End Function

    Private Shared Function NeuerDialog() As Form
        ' A dialog shown again (the same form object) counts as new once it was closed.
        gesehen.RemoveWhere(Function(f) f.IsDisposed OrElse Not f.Visible)
        For Each f As Form In Application.OpenForms
            If f.Modal AndAlso f.Visible AndAlso Not gesehen.Contains(f) Then
                gesehen.Add(f)
                Return f
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>The text a dialog shows: a MsgBox's message, else its labels.</summary>
    Public Shared Function Text(d As Form) As String
        Return Auf(Function()
                       Dim fi = d.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                       If fi IsNot Nothing Then Return CStr(fi.GetValue(d))
                       Return String.Join(vbLf, Alle(d).OfType(Of Label).Select(Function(l) l.Text))
                   End Function)
    End Function

    ''' <summary>Answers a dialog: the text goes in its text box (InputBox), then the button.</summary>
    Public Shared Function Antworte(d As Form, Optional r As DialogResult = DialogResult.OK, Optional sEingabe As String = Nothing) As Form
        Auf(Sub()
                If sEingabe IsNot Nothing Then Alle(d).OfType(Of TextBox).First().Text = sEingabe
                beantwortet.Add(d)
                d.DialogResult = r
            End Sub)
        Return Warten()
    End Function

    ''' <summary>Answers a MsgBox after checking that it says what is expected.</summary>
    Public Shared Function Meldung(d As Form, sErwartet As String, Optional r As DialogResult = DialogResult.OK) As Form
        Assert.NotNull(d)
        Assert.Contains(sErwartet, Text(d))
        Return Antworte(d, r)
    End Function

    ''' <summary>A key pressed in a control, as its KeyDown handler sees it.</summary>
    Public Shared Function Taste(c As Control, k As Keys) As Form
        Return Tu(Sub()
                      c.Focus()
                      GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                          Invoke(c, {New KeyEventArgs(k)})
                  End Sub)
    End Function

    ''' <summary>Answers an open or save file dialog with a path (Nothing: Cancel).</summary>
    Public Shared Function Datei(d As Form, sPfad As String) As Form
        Dim knopf = Function(sText As String) Alle(d).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = sText)
        Auf(Sub() beantwortet.Add(d))
        If sPfad Is Nothing Then Return Tu(Sub() knopf("Cancel").PerformClick())
        Return Tu(Sub()
                      Alle(d).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = sPfad
                      Alle(d).OfType(Of Button).First(Function(b) b.Text.Replace("&", "") = "Open" OrElse b.Text.Replace("&", "") = "Save").PerformClick()
                  End Sub)
    End Function

    Public Shared Function Alle(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(k) {k}.Concat(Alle(k)))
    End Function

    ''' <summary>Ends every form and modal loop left from a test.</summary>
    Public Shared Sub AllesSchliessen()
        Dim ende = Date.Now.AddSeconds(20)
        Do
            ' Dialogs left open are cancelled; each may open the next.
            Dim n = Auf(Function()
                            Dim offen = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f.Visible).ToList()
                            For Each f In offen
                                f.DialogResult = DialogResult.Cancel
                            Next
                            If offen.Count = 0 Then Application.Exit()
                            Return offen.Count + nLaeuft
                        End Function)
            If n = 0 Then Exit Do
            Thread.Sleep(50)
        Loop Until Date.Now > ende
        Auf(Sub()
                If Application.OpenForms.Count > 0 Then Throw New InvalidOperationException("Noch offen: " & Application.OpenForms(0).Text)
                gesehen.Clear()
                beantwortet.Clear()
                oeffner.Clear()
            End Sub)
        fehler = Nothing
    End Sub
End Class
