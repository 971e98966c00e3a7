' Stand-in for the Jet OLE DB provider (System.Data.OleDb and Microsoft.Jet.OLEDB.4.0), which Mono
' does not have. It holds only the members that the forms call and hands the work on to SQLite
' through Mono.Data.Sqlite. The Data Source of the connection string is a Windows path: the
' environment variable BRILENOR_DATABASE names the database file instead, and without it the file
' sits in the program's folder under the Data Source's file name. A missing file is made from
' BrileNor.sql beside the program. The Jet database password is not checked.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Private ReadOnly ConnectionString As String
        Friend Engine As SqliteConnection
        ' The reader last opened on this connection. Like Jet, closing the connection closes it.
        Friend Reader As OleDbDataReader

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Sub Open()
            If Engine IsNot Nothing Then Throw New InvalidOperationException("The connection is already open.")
            Dim file As String = Environment.GetEnvironmentVariable("BRILENOR_DATABASE")
            If String.IsNullOrEmpty(file) Then
                Dim source As String = ConnectionString.Split(New String() {"Data Source="}, StringSplitOptions.None)(1).Split(";"c)(0)
                file = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, source.Substring(source.LastIndexOf("\"c) + 1))
            End If
            Dim isNew As Boolean = Not IO.File.Exists(file)
            Engine = New SqliteConnection("Data Source=" & file)
            Engine.Open()
            If isNew Then
                Using schema As New SqliteCommand(IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BrileNor.sql")), Engine)
                    schema.ExecuteNonQuery()
                End Using
            End If
        End Sub

        Public Sub Close()
            If Reader IsNot Nothing Then Reader.Close()
            If Engine IsNot Nothing Then Engine.Close()
            Engine = Nothing
        End Sub
    End Class

    Public Class OleDbCommand
        Public Property Connection As OleDbConnection
        Public Property CommandText As String
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Function ExecuteReader() As OleDbDataReader
            Connection.Reader = New OleDbDataReader(Prepare().ExecuteReader())
            Return Connection.Reader
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using command As SqliteCommand = Prepare()
                Return command.ExecuteNonQuery()
            End Using
        End Function

        ' The values bind by position to the ? marks, as with OLE DB; their names are ignored.
        Private Function Prepare() As SqliteCommand
            Dim command As New SqliteCommand(CommandText, Connection.Engine)
            For Each value As Object In Parameters
                command.Parameters.Add(New SqliteParameter With {.Value = value})
            Next
            Return command
        End Function
    End Class

    Public Class OleDbParameterCollection
        Inherits List(Of Object)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Add(value)
        End Sub
    End Class

    Public Class OleDbDataReader
        Private ReadOnly Rows As SqliteDataReader

        Friend Sub New(ByVal rows As SqliteDataReader)
            Me.Rows = rows
        End Sub

        Public Function Read() As Boolean
            Return Rows.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return Rows(name)
            End Get
        End Property

        Public Sub Close()
            Rows.Close()
        End Sub
    End Class

End Namespace
