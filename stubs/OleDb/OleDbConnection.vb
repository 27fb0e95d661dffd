' Stand-in for the Access database engine (ACE/Jet through OLE DB), which can't be had here.
' The System.Data.OleDb classes the program calls, with only the members it calls. Each
' statement goes on to SQLite through Mono.Data.Sqlite; the database file keeps its Access
' name but is an SQLite file. OleDbSql.vb turns the Access SQL into SQLite SQL.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Enum OleDbType
        [Integer] = 3
        VarWChar = 202
    End Enum

    Public NotInheritable Class OleDbConnection
        Implements IDisposable

        Public Property ConnectionString As String = ""
        Friend Sqlite As SqliteConnection
        Friend ReadOnly OffeneLeser As New List(Of OleDbDataReader)
        Private Shared flFunktionen As Boolean

        ''' <summary>The file named in "Data Source=", with the platform's separator.</summary>
        Friend Shared Function Datei(sVerbindung As String, Optional ByRef sProvider As String = "") As String
            Dim sDatei As String = ""
            For Each sTeil In sVerbindung.Split(";"c)
                Dim i = sTeil.IndexOf("="c)
                If i < 0 Then Continue For
                Dim sName = sTeil.Substring(0, i).Trim().ToLowerInvariant()
                If sName = "provider" Then sProvider = sTeil.Substring(i + 1).Trim()
                If sName = "data source" Then sDatei = sTeil.Substring(i + 1).Trim()
            Next
            Return sDatei.Replace("\"c, IO.Path.DirectorySeparatorChar)
        End Function

        Public Sub Open()
            Dim sProvider As String = ""
            Dim sDatei = Datei(ConnectionString, sProvider)
            If Not sProvider.Equals("Microsoft.ACE.OLEDB.12.0", StringComparison.OrdinalIgnoreCase) AndAlso
               Not sProvider.Equals("Microsoft.Jet.OLEDB.4.0", StringComparison.OrdinalIgnoreCase) Then
                Throw New InvalidOperationException("Der '" & sProvider & "'-Provider ist nicht auf dem lokalen Computer registriert.")
            End If
            ' A missing file gives InvalidOperationException in this stub, whereas the Access
            ' provider reports it as an OleDbException.
            If Not IO.File.Exists(sDatei) Then Throw New InvalidOperationException("Die Datei '" & sDatei & "' wurde nicht gefunden.")
            If Not flFunktionen Then
                SqliteFunction.RegisterFunction(GetType(AccessLike))
                SqliteFunction.RegisterFunction(GetType(AccessVergleich))
                flFunktionen = True
            End If
            Sqlite = New SqliteConnection("Data Source=" & sDatei & ";Version=3;")
            Sqlite.Open()
        End Sub

        Public Sub Close()
            For Each rd In OffeneLeser.ToArray()
                rd.Close()
            Next
            If Sqlite IsNot Nothing Then Sqlite.Close()
            Sqlite = Nothing
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        ''' <summary>Writes a compacted copy of an SQLite file (JRO and DAO CompactDatabase).</summary>
        Friend Shared Sub Kompaktieren(sQuelle As String, sZiel As String)
            sQuelle = sQuelle.Replace("\"c, IO.Path.DirectorySeparatorChar)
            sZiel = sZiel.Replace("\"c, IO.Path.DirectorySeparatorChar)
            If Not IO.File.Exists(sQuelle) Then Throw New IO.FileNotFoundException("Die Datenbank wurde nicht gefunden.", sQuelle)
            If IO.File.Exists(sZiel) Then Throw New IO.IOException("Die Datenbank '" & sZiel & "' ist bereits vorhanden.")
            Using cn As New SqliteConnection("Data Source=" & sQuelle & ";Version=3;")
                cn.Open()
                Using cmd As New SqliteCommand("VACUUM INTO @ziel;", cn)
                    cmd.Parameters.AddWithValue("@ziel", sZiel)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub
    End Class

    ''' <summary>Access compares text in LIKE without regard to case, umlauts included.</summary>
    <SqliteFunction(Name:="like", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class AccessLike
        Inherits SqliteFunction

        Public Overrides Function Invoke(args As Object()) As Object
            If IsDBNull(args(0)) OrElse IsDBNull(args(1)) OrElse args(0) Is Nothing OrElse args(1) Is Nothing Then Return DBNull.Value
            ' % and _ are the wildcards; a one-character list such as [_] stands for that character.
            Dim sMuster = "^" & Regex.Replace(CStr(args(0)), "\[(.)\]|.", Function(m) If(m.Groups(1).Success, Regex.Escape(m.Groups(1).Value),
                If(m.Value = "%", ".*", If(m.Value = "_", ".", Regex.Escape(m.Value)))), RegexOptions.Singleline) & "$"
            ' Only a one-character list such as [_] is understood here. A list of several
            ' characters, a range like [a-c] or a negated list like [!x] is matched as literal
            ' text, whereas Access matches one character from the list.
            Return If(Regex.IsMatch(Convert.ToString(args(1), CultureInfo.InvariantCulture), sMuster,
                                    RegexOptions.IgnoreCase Or RegexOptions.Singleline Or RegexOptions.CultureInvariant), 1, 0)
        End Function
    End Class

    ''' <summary>Access ignores trailing spaces when it compares text: 'ALLG ' = 'ALLG'. SQLite's
    ''' NOCASE (the text keys' collation) is replaced by the same comparison of the trimmed texts.</summary>
    <SqliteFunction(Name:="NOCASE", FuncType:=FunctionType.Collation)>
    Friend Class AccessVergleich
        Inherits SqliteFunction

        Public Overrides Function Compare(s1 As String, s2 As String) As Integer
            Dim Klein = Function(s As String) New String(s.TrimEnd(" "c).Select(Function(c) If(c >= "A"c AndAlso c <= "Z"c, ChrW(AscW(c) + 32), c)).ToArray())
            Return String.CompareOrdinal(Klein(s1), Klein(s2))
        End Function
    End Class

    Public NotInheritable Class OleDbParameter
        Public Property ParameterName As String
        Public Property OleDbType As OleDbType = OleDbType.VarWChar
        Public Property Value As Object
    End Class

    Public NotInheritable Class OleDbParameterCollection
        Private ReadOnly liste As New List(Of OleDbParameter)

        Public Function Add(sName As String, typ As OleDbType) As OleDbParameter
            Dim p As New OleDbParameter With {.ParameterName = sName, .OleDbType = typ}
            liste.Add(p)
            Return p
        End Function

        Public Function AddWithValue(sName As String, wert As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.ParameterName = sName, .Value = wert}
            liste.Add(p)
            Return p
        End Function

        Friend ReadOnly Property Eintraege As List(Of OleDbParameter)
            Get
                Return liste
            End Get
        End Property
    End Class

    Public NotInheritable Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(sSql As String, cn As OleDbConnection)
            CommandText = sSql
            Connection = cn
        End Sub

        ''' <summary>The SQLite commands of the statement, parameters bound by position.</summary>
        Friend Function Befehle() As List(Of SqliteCommand)
            If Connection Is Nothing OrElse Connection.Sqlite Is Nothing Then
                Throw New InvalidOperationException("Die Verbindung wurde nicht geöffnet.")
            End If
            Dim liste As New List(Of SqliteCommand)
            For Each sSql In OleDbSql.Uebersetzen(CommandText)
                Dim cmd As New SqliteCommand(sSql, Connection.Sqlite)
                Binden(cmd)
                liste.Add(cmd)
            Next
            Return liste
        End Function

        Friend Sub Binden(cmd As SqliteCommand)
            cmd.Parameters.Clear()
            For i = 0 To Parameters.Eintraege.Count - 1
                Dim p = Parameters.Eintraege(i)
                Dim wert As Object = If(p.Value, DBNull.Value)
                If p.OleDbType = OleDbType.Integer AndAlso Not IsDBNull(wert) Then wert = CInt(wert)
                cmd.Parameters.AddWithValue("@p" & i, wert)
            Next
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Dim n As Integer = 0
            For Each cmd In Befehle()
                Using cmd
                    n += cmd.ExecuteNonQuery()
                End Using
            Next
            Return n
        End Function

        Public Function ExecuteScalar() As Object
            Using rd = ExecuteReader()
                If Not rd.Read() Then Return Nothing
                Return rd(0)
            End Using
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Dim cmd = Befehle()(0)
            Return New OleDbDataReader(cmd.ExecuteReader(), Connection)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public NotInheritable Class OleDbDataReader
        Implements IDisposable

        Private ReadOnly rd As SqliteDataReader
        Private ReadOnly cn As OleDbConnection
        Private ReadOnly nummern As New Dictionary(Of String, Integer)(StringComparer.OrdinalIgnoreCase)
        Private flZeile As Boolean

        Friend Sub New(leser As SqliteDataReader, verbindung As OleDbConnection)
            rd = leser
            cn = verbindung
            cn.OffeneLeser.Add(Me)
            ' SQLite names a column taken through a bracketed join "LNR:1"; Access calls it LNR.
            ' A name that occurs twice is known as table.column, as in Access.
            Dim schema As DataTable = Nothing
            Dim liste = Enumerable.Range(0, rd.FieldCount).Select(Function(k) Regex.Replace(rd.GetName(k), ":\d+$", "")).ToList()
            ReDim Namen(rd.FieldCount - 1)
            For i = 0 To rd.FieldCount - 1
                Dim sName = liste(i)
                If liste.Where(Function(n) String.Equals(n, sName, StringComparison.OrdinalIgnoreCase)).Count() > 1 Then
                    If schema Is Nothing Then schema = rd.GetSchemaTable()
                    sName = schema.Rows(i)("BaseTableName").ToString & "." & schema.Rows(i)("BaseColumnName").ToString
                End If
                Namen(i) = sName
                nummern(sName) = i
            Next
        End Sub

        Friend ReadOnly Namen As String()

        Friend ReadOnly Property Leser As SqliteDataReader
            Get
                Return rd
            End Get
        End Property

        Public ReadOnly Property HasRows As Boolean
            Get
                Return rd.HasRows
            End Get
        End Property

        Public Function Read() As Boolean
            flZeile = rd.Read()
            Return flZeile
        End Function

        Default Public ReadOnly Property Item(i As Integer) As Object
            Get
                If Not flZeile Then Throw New InvalidOperationException("Es sind keine Daten für die Zeile/Spalte vorhanden.")
                Return rd.GetValue(i)
            End Get
        End Property

        Default Public ReadOnly Property Item(sName As String) As Object
            Get
                Dim i As Integer
                If Not nummern.TryGetValue(sName, i) Then Throw New IndexOutOfRangeException(sName)
                Return Item(i)
            End Get
        End Property

        Public Function GetInt32(i As Integer) As Integer
            ' CInt converts the value here, so a Long, a Double or numeric text is accepted and a
            ' fraction is rounded. OleDbDataReader.GetInt32 does no conversion and throws
            ' InvalidCastException unless the value already is an Int32.
            Return CInt(Item(i))
        End Function

        Public Sub Close()
            rd.Close()
            cn.OffeneLeser.Remove(Me)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    Public NotInheritable Class OleDbDataAdapter
        Implements IDisposable

        Public Property SelectCommand As OleDbCommand
        Public Property ContinueUpdateOnError As Boolean
        Friend ReadOnly Sqlite As New SqliteDataAdapter

        Public Sub New(sSql As String, cn As OleDbConnection)
            SelectCommand = New OleDbCommand(sSql, cn)
        End Sub

        Public Sub New(cmd As OleDbCommand)
            SelectCommand = cmd
        End Sub

        ''' <summary>Points the SQLite adapter at the select command, keeping one command object.</summary>
        Private Sub Vorbereiten()
            If Sqlite.SelectCommand Is Nothing Then
                Sqlite.SelectCommand = SelectCommand.Befehle()(0)
            Else
                Sqlite.SelectCommand.Connection = SelectCommand.Connection.Sqlite
                SelectCommand.Binden(Sqlite.SelectCommand)
            End If
        End Sub

        ''' <summary>Adds the rows of the select command to t, and the columns t lacks.</summary>
        Public Function Fill(t As DataTable) As Integer
            ' This stub needs the connection to be open already, whereas DbDataAdapter.Fill opens
            ' a closed connection itself and closes it again. Each row is also added as a new row,
            ' whereas DbDataAdapter.Fill refreshes a row whose primary key t already holds.
            Dim n As Integer = 0
            Using rd = SelectCommand.ExecuteReader()
                For i = 0 To rd.Namen.Length - 1
                    If Not t.Columns.Contains(rd.Namen(i)) Then t.Columns.Add(rd.Namen(i), rd.Leser.GetFieldType(i))
                Next
                t.BeginLoadData()
                While rd.Leser.Read()
                    Dim z = t.NewRow()
                    For i = 0 To rd.Namen.Length - 1
                        z(rd.Namen(i)) = rd.Leser.GetValue(i)
                    Next
                    t.Rows.Add(z)
                    z.AcceptChanges()
                    n += 1
                End While
                t.EndLoadData()
            End Using
            Return n
        End Function

        Public Function Update(t As DataTable) As Integer
            ' As with Fill, the connection must already be open here, whereas DbDataAdapter.Update
            ' opens a closed connection itself.
            Vorbereiten()
            Sqlite.ContinueUpdateOnError = ContinueUpdateOnError
            Return Sqlite.Update(t)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Sqlite.Dispose()
        End Sub
    End Class

    Public NotInheritable Class OleDbCommandBuilder
        Private ReadOnly builder As SqliteCommandBuilder

        Public Sub New(da As OleDbDataAdapter)
            builder = New SqliteCommandBuilder(da.Sqlite)
        End Sub
    End Class

End Namespace

Namespace Global.JRO
    ''' <summary>Stand-in for the Jet compaction engine: a compacted copy of the database file.</summary>
    Public Class JetEngine
        Public Sub CompactDatabase(SourceConnection As String, Destconnection As String)
            Global.System.Data.OleDb.OleDbConnection.Kompaktieren(Global.System.Data.OleDb.OleDbConnection.Datei(SourceConnection),
                                                                   Global.System.Data.OleDb.OleDbConnection.Datei(Destconnection))
        End Sub
    End Class
End Namespace

Namespace Global.DAO
    ''' <summary>Stand-in for the DAO engine that CreateObject("DAO.DBEngine.120") gives.</summary>
    <Global.System.Runtime.InteropServices.ProgId("DAO.DBEngine.120")>
    Public Class DBEngine
        Public Sub CompactDatabase(SrcName As String, DstName As String)
            Global.System.Data.OleDb.OleDbConnection.Kompaktieren(SrcName, DstName)
        End Sub
    End Class
End Namespace
