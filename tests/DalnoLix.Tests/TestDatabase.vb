Imports Mono.Data.Sqlite

' The program's connection strings (My.Settings) are shared by every test, so tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' A fresh data folder for a test: the database templates the build puts beside DalnoLix.exe are
''' copied into a new temporary folder, and the program's connection strings are pointed at the
''' copies. Fixture rows go in with parameterized SQL.
''' </summary>
Public Module TestDatabase
    Public Const DataFile As String = "tpData.mdb"
    Public Const NetworkFile As String = "tpNetwork.mdb"
    Public Const PCUserFile As String = "tpPCUser.mdb"

    ''' <summary>
    ''' Makes the folder with tpData.mdb, tpNetwork.mdb and tpPCUser.mdb in it and returns its path,
    ''' ending in a separator as tpDataPath.Root does.
    ''' </summary>
    Public Function Create() As String
        Dim app As String = AppDomain.CurrentDomain.BaseDirectory
        Dim folder As String = Path.Combine(Path.GetTempPath(), "DalnoLix-" & Guid.NewGuid().ToString("N")) & Path.DirectorySeparatorChar
        Directory.CreateDirectory(folder)
        File.Copy(Path.Combine(app, DataFile), folder & DataFile)
        File.Copy(Path.Combine(app, "Database", NetworkFile), folder & NetworkFile)
        File.Copy(Path.Combine(app, "Database", PCUserFile), folder & PCUserFile)
        Dim settings As Global.DalnoLix.My.MySettings = Global.DalnoLix.My.MySettings.Default
        settings("TPDataConnectionString") = Jet(folder & DataFile)
        settings("NetworkConnectionString") = Jet(folder & NetworkFile)
        settings("tpNetworkConnectionString") = Jet(folder & NetworkFile)
        settings("tpPCUserConnectionString") = Jet(folder & PCUserFile)
        Return folder
    End Function

    ''' <summary>A Jet connection string for the file, in the form the program keeps.</summary>
    Public Function Jet(ByVal file As String) As String
        Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=""" & file & """;Jet OLEDB:Database Password=x"
    End Function

    ''' <summary>Inserts one row into table: columns names them, values gives their values in order.</summary>
    Public Sub Insert(ByVal file As String, ByVal table As String, ByVal columns As String, ByVal ParamArray values() As Object)
        Scalar(file, "INSERT INTO " & table & " (" & columns & ") VALUES (" & String.Join(", ", values.Select(Function(v) "?")) & ")", values)
    End Sub

    ''' <summary>
    ''' Inserts into the tpData.mdb file the tblSystem row of an evaluation installation (serial
    ''' "Eval", auto lunch after 300 minutes), with the job or user-defined data prompt ("Job", three
    ''' digits) switched on as asked.
    ''' </summary>
    Public Sub InsertEvaluationSystem(ByVal file As String, Optional ByVal job1 As Boolean = False, Optional ByVal userDefined1 As Boolean = False)
        Insert(file, "tblSystem", "SerialNumber, RegistrationDate, FirstName, LastName, Company, Address1, Address2, City, State, PostalCode, Country, Email, Phone, " & _
               "TimeBeforeLunch, Job1Enable, UserDefined1Enable, Data1PromptText, Data1PromptLength", _
               "Eval", #1/1/2026#, "Ann", "Lee", "Acme", "1 Main St", "", "Springfield", "IL", "62701", "USA", "ann@example.com", "555-0100", 300, job1, userDefined1, "Job", 3)
    End Sub

    ''' <summary>Runs sql on the file with values for its ? marks in order; returns the first value found.</summary>
    Public Function Scalar(ByVal file As String, ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using cn As New SqliteConnection("Data Source=" & file & ";FailIfMissing=True")
            cn.Open()
            Using cmd As New SqliteCommand(sql, cn)
                For Each v As Object In values
                    cmd.Parameters.Add(New SqliteParameter() With {.Value = v})
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function
End Module
