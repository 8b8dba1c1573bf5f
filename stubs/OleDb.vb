' Stand-in for Jet OLE DB on Mono. Mono has no OLE DB: its OleDbConnection throws
' NotImplementedException ("OleDb is not implemented"), even from the finalizer of one that was only
' created, which ends the process. These classes, declared in source, are taken over the framework's
' of the same name and hand the SQL to SQLite through Mono.Data.Sqlite; the .mdb files keep their
' names and are SQLite databases here. Only the members the program's code and its table adapters
' call are declared.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Opens the SQLite file named by the Data Source of a Jet connection string
    ''' ("Provider=...;Data Source=path;..."), quoted or not, with backslashes read as '/'. A missing
    ''' file fails, as in Jet: no empty database is created.
    ''' </summary>
    Public Class OleDbConnection
        Implements IDisposable

        Public Property ConnectionString As String

        ''' <summary>The open SQLite connection, or Nothing while closed.</summary>
        Friend Sqlite As SqliteConnection

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionString As String)
            Me.ConnectionString = connectionString
        End Sub

        Public Sub Open()
            Dim jet As New Common.DbConnectionStringBuilder()
            jet.ConnectionString = ConnectionString
            Dim cs As New SqliteConnectionStringBuilder()
            cs.DataSource = CStr(jet("Data Source")).Replace("\"c, "/"c)
            cs.FailIfMissing = True
            Dim cn As New SqliteConnection(cs.ToString())
            cn.Open()
            Sqlite = cn
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then
                Sqlite.Dispose()
                Sqlite = Nothing
            End If
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    ''' <summary>
    ''' SQL run on an open OleDbConnection. Each ? takes the next value of Parameters, in the order
    ''' they were added, as in Jet.
    ''' </summary>
    Public Class OleDbCommand
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection()

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        ''' <summary>The same command for SQLite, on the connection's open SQLite connection.</summary>
        Friend Function ToSqlite() As SqliteCommand
            Dim cmd As New SqliteCommand(CommandText, Connection.Sqlite)
            For Each v As Object In Parameters.Values
                cmd.Parameters.Add(New SqliteParameter() With {.Value = v})
            Next
            Return cmd
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = ToSqlite()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>The first column of the first row, DBNull for a null value, Nothing when no row.</summary>
        Public Function ExecuteScalar() As Object
            Using cmd As SqliteCommand = ToSqlite()
                Return cmd.ExecuteScalar()
            End Using
        End Function
    End Class

    ''' <summary>
    ''' The values of a command's ? marks. Jet binds them by position, so the name is not used.
    ''' </summary>
    Public Class OleDbParameterCollection
        Friend ReadOnly Values As New List(Of Object)

        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Values.Add(If(value, DBNull.Value))
        End Sub
    End Class

    ''' <summary>
    ''' Fills a DataTable from a select command: the rows are added and accepted, and result columns
    ''' the table lacks are added to it. A closed connection is opened for the fill and closed again.
    ''' </summary>
    Public Class OleDbDataAdapter
        Private ReadOnly SelectCommand As OleDbCommand

        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Dim cn As OleDbConnection = SelectCommand.Connection
            Dim wasClosed As Boolean = cn.Sqlite Is Nothing
            If wasClosed Then cn.Open()
            Try
                Using cmd As SqliteCommand = SelectCommand.ToSqlite(), da As New SqliteDataAdapter(cmd)
                    Return da.Fill(dataTable)
                End Using
            Finally
                If wasClosed Then cn.Close()
            End Try
        End Function
    End Class

End Namespace
