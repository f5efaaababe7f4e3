' Stand-in for the OLE DB provider and the Jet engine, which exist only on Windows. It keeps the
' program's System.Data.OleDb calls working by handing them on to SQLite (Mono.Data.Sqlite), with
' only the members that the program calls.
Namespace System.Data.OleDb

    Public Class OleDbConnection
        Friend ReadOnly Sqlite As SqliteConnection

        ' Opens the file named by the Jet connection string's Data Source; a missing file is not created.
        Public Sub New(ByVal connectionString As String)
            Dim Jet As New Common.DbConnectionStringBuilder With {.ConnectionString = connectionString}
            Dim Source As String = CStr(Jet("Data Source")).Replace("\"c, IO.Path.DirectorySeparatorChar)
            Sqlite = New SqliteConnection(New SqliteConnectionStringBuilder With {.DataSource = Source, .FailIfMissing = True}.ToString())
        End Sub

        Public Sub Open()
            Sqlite.Open()
        End Sub
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Values As New List(Of Object)

        ' As in OLE DB, the name is not used: values bind to the ? marks in the order they were added.
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Values.Add(value)
        End Sub

        Public Sub Clear()
            Values.Clear()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public Property CommandText As String
        Public ReadOnly Property Parameters As New OleDbParameterCollection
        Private ReadOnly Connection As OleDbConnection

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        ' The two Jet forms that SQLite rejects: "select top N ..." and "update t a set a.col = ...".
        Friend Shared Function ToSqlite(ByVal Sql As String) As String
            Dim M As Match = Regex.Match(Sql, "^\s*select\s+top\s+(\d+)\s+(.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If M.Success Then Return "select " & M.Groups(2).Value & " limit " & M.Groups(1).Value
            M = Regex.Match(Sql, "^\s*update\s+(\w+)\s+(?!set\b)(\w+)\s+set\s", RegexOptions.IgnoreCase)
            If M.Success Then
                Sql = "update " & M.Groups(1).Value & " set " & Sql.Substring(M.Length)
                Return Regex.Replace(Sql, "\b" & M.Groups(2).Value & "\.", "", RegexOptions.IgnoreCase)
            End If
            Return Sql
        End Function

        Private Function Prepare() As SqliteCommand
            Dim Cmd As New SqliteCommand(ToSqlite(CommandText), Connection.Sqlite)
            For Each Value As Object In Parameters.Values
                Cmd.Parameters.Add(New SqliteParameter With {.Value = Value})
            Next
            Return Cmd
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using Cmd As SqliteCommand = Prepare()
                Return Cmd.ExecuteNonQuery()
            End Using
        End Function

        ' The rows are read at once, so a reader the program leaves open holds nothing in the database.
        Public Function ExecuteReader() As OleDbDataReader
            Dim Result As New OleDbDataReader
            Using Cmd As SqliteCommand = Prepare(), Reader As SqliteDataReader = Cmd.ExecuteReader()
                For I As Integer = 0 To Reader.FieldCount - 1
                    Result.Names.Add(Reader.GetName(I).ToLowerInvariant())
                Next
                While Reader.Read()
                    Dim Row(Reader.FieldCount - 1) As Object
                    Reader.GetValues(Row)
                    Result.Rows.Add(Row)
                End While
            End Using
            Return Result
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbDataReader
        Friend ReadOnly Names As New List(Of String)
        Friend ReadOnly Rows As New List(Of Object())
        Private Current As Integer = -1

        Public Function Read() As Boolean
            Current += 1
            Return Current < Rows.Count
        End Function

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return Rows(Current)(ordinal)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return Rows(Current)(Names.IndexOf(name.ToLowerInvariant()))
            End Get
        End Property

        Public Sub Close()
        End Sub
    End Class

End Namespace
