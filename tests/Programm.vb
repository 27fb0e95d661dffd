Imports Mono.Data.Sqlite

''' <summary>
''' Each test gets its own copy of the built empty database and its own backup folder; the
''' program's cfg file points at them, as a user's would.
''' </summary>
Friend Module Programm
    Public sOrdner As String

    Public ReadOnly Property ProgrammOrdner As String
        Get
            Return Path.GetDirectoryName(GetType(fMbnStart).Assembly.Location)
        End Get
    End Property

    Public Function CfgDatei() As String
        Return Path.Combine(ProgrammOrdner, "Konf", "MikroBibN.cfg")
    End Function

    ''' <summary>Replaces the line of one key in the cfg file.</summary>
    Public Sub Cfg(sSchluessel As String, sWert As String)
        File.WriteAllLines(CfgDatei(), File.ReadAllLines(CfgDatei()).Select(Function(z) If(z.StartsWith(sSchluessel & " "), sSchluessel & " = " & sWert, z)))
    End Sub

    Public Function DbDatei() As String
        Return Path.Combine(sOrdner, "Data", "MikroBibN.accdb")
    End Function

    ''' <summary>A fresh database and cfg file; sSql runs on the database first.</summary>
    Public Sub NeueUmgebung(Optional sSql As String = "")
        ' No loan open and no exit tab: the main form lets itself be closed.
        mMbnGlobal.nXE = -1
        mMbnGlobal.flExit = False
        Ui.AllesSchliessen()
        ' A new start makes new forms, as a new process would.
        Ui.Auf(Sub()
                   Dim formen = MikroBibN_17.My.MyProject.Forms
                   For Each p In formen.GetType().GetProperties().Where(Function(e) GetType(Form).IsAssignableFrom(e.PropertyType))
                       p.SetValue(formen, Nothing)
                   Next
               End Sub)
        sOrdner = Path.Combine(Path.GetTempPath(), "mbn-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Path.Combine(sOrdner, "Data"))
        Directory.CreateDirectory(Path.Combine(sOrdner, "Sav"))
        File.Copy(Path.Combine(ProgrammOrdner, "Data", "MikroBibN.accdb"), DbDatei())
        Directory.CreateDirectory(Path.Combine(ProgrammOrdner, "Konf"))
        File.WriteAllLines(CfgDatei(), {
            "Datenbank = " & DbDatei(), "Sicherung = " & Path.Combine(sOrdner, "Sav") & "/",
            "DruckerVE = ", "JKwz = 28", "EBwz = 28", "INet = ZACK"})
        If sSql <> "" Then Sql(sSql)
    End Sub

    ''' <summary>Runs SQL on the test's database file directly.</summary>
    Public Function Sql(sSql As String) As Object
        Using cn As New SqliteConnection("Data Source=" & DbDatei() & ";Version=3;")
            cn.Open()
            Using cmd As New SqliteCommand(sSql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Starts the program: its login form, with the load's dialogs answered by the caller.</summary>
    Public Function Starten(ByRef start As fMbnStart) As Form
        Dim f As fMbnStart = Nothing
        mMbnGlobal.dsDB = New DataSet
        Dim d = Ui.Tu(Sub()
                          ' The program finds Konf, Data and Sav beside its own exe, not beside the test host.
                          Dim app = MikroBibN_17.My.MyProject.Application
                          GetType(ApplicationServices.ApplicationBase).GetField("m_AssemblyInfo", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).
                              SetValue(app, New ApplicationServices.AssemblyInfo(GetType(fMbnStart).Assembly))
                          f = MikroBibN_17.My.MyProject.Forms.fMbnStart
                          f.Show()
                      End Sub)
        start = f
        Return d
    End Function

    ''' <summary>Starts the program and logs in; gives the main form, open on its tab Verleih.</summary>
    Public Function Anmelden(Optional bLeiter As Boolean = False, Optional sPw As String = "") As fMikroBibN
        Dim start As fMbnStart = Nothing
        Dim d = Starten(start)
        If d IsNot Nothing Then Assert.Fail("Unerwartete Meldung: " & Ui.Text(d))
        Ui.Auf(Sub()
                   start.rbtLeiter.Checked = bLeiter
                   start.rbtMitarbeiter.Checked = Not bLeiter
                   start.txtPw.Text = sPw
               End Sub)
        Return Assert.IsType(Of fMikroBibN)(Ui.Klick(start.cmdWeiter))
    End Function
End Module
