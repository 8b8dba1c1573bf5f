Option Strict Off

''' <summary>
''' Builds the tables of the typed DataSets. Columns are given as "Name TYPE" pairs, with the types
''' of the schema in Database\*.sql: DOUBLE, INTEGER, YESNO, DATETIME and TEXT.
''' </summary>
Friend Module tpDataSetMod
    Friend Function tpAddTable(ByVal ds As DataSet, ByVal name As String, ByVal columns As String) As DataTable
        Dim table As DataTable = ds.Tables.Add(name)
        For Each column As String In columns.Split(","c)
            Dim part() As String = column.Trim().Split(" "c)
            Select Case part(1)
                Case "DOUBLE" : table.Columns.Add(part(0), GetType(Double))
                Case "INTEGER" : table.Columns.Add(part(0), GetType(Integer))
                Case "YESNO" : table.Columns.Add(part(0), GetType(Boolean))
                Case "DATETIME" : table.Columns.Add(part(0), GetType(Date))
                Case Else : table.Columns.Add(part(0), GetType(String))
            End Select
        Next
        Return table
    End Function
End Module

''' <summary>
''' What the table adapters share: a Connection on the current My.Settings string of their database
''' (the code may point it elsewhere), ClearBeforeFill, and SQL run through the Jet stand-in with the
''' values for its ? marks in order.
''' </summary>
Public MustInherit Class tpTableAdapter
    Inherits System.ComponentModel.Component

    Public Property ClearBeforeFill As Boolean = True
    Public Property Connection As OleDb.OleDbConnection

    Protected Sub New(ByVal setting As String)
        Connection = New OleDb.OleDbConnection(CStr(My.Settings(setting)))
    End Sub

    Private Function Command(ByVal sql As String, ByVal values() As Object) As OleDb.OleDbCommand
        Dim cmd As New OleDb.OleDbCommand(sql, Connection)
        For Each v As Object In values
            cmd.Parameters.AddWithValue("?", v)
        Next
        Return cmd
    End Function

    ''' <summary>Adds the rows of the query to table, emptied first when ClearBeforeFill is set.</summary>
    Protected Function FillTable(ByVal table As DataTable, ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        If ClearBeforeFill Then table.Clear()
        Return New OleDb.OleDbDataAdapter(Command(sql, values)).Fill(table)
    End Function

    ''' <summary>A new table of the given name holding the rows of the query.</summary>
    Protected Function GetTable(ByVal name As String, ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim table As New DataTable(name)
        Call New OleDb.OleDbDataAdapter(Command(sql, values)).Fill(table)
        Return table
    End Function

    ''' <summary>The value of the query, or Nothing for no row or a null, as the designer's scalar queries answer.</summary>
    Protected Function Scalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Connection.Open()
        Try
            Dim value As Object = Command(sql, values).ExecuteScalar()
            Return If(IsDBNull(value), Nothing, value)
        Finally
            Connection.Close()
        End Try
    End Function

    ''' <summary>Runs the statement and returns the number of rows it changed.</summary>
    Protected Function Execute(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        Connection.Open()
        Try
            Return Command(sql, values).ExecuteNonQuery()
        Finally
            Connection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Saves the added rows of table (INSERT) and its changed rows (UPDATE where the key column
    ''' holds the row's original key) into the database table of the same name, then accepts the
    ''' changes. Every column of table is written. The code deletes no rows, so none are removed.
    ''' </summary>
    Protected Function SaveRows(ByVal table As DataTable, ByVal key As String) As Integer
        Dim cols() As String = (From c As DataColumn In table.Columns Select "[" & c.ColumnName & "]").ToArray()
        Dim insertSql As String = "INSERT INTO " & table.TableName & " (" & String.Join(", ", cols) & ") VALUES (" & _
            String.Join(", ", Enumerable.Repeat("?", cols.Length)) & ")"
        Dim updateSql As String = "UPDATE " & table.TableName & " SET " & String.Join(" = ?, ", cols) & " = ? WHERE [" & key & "] = ?"
        Dim count As Integer = 0
        Connection.Open()
        Try
            For Each r As DataRow In table.Rows
                If r.RowState = DataRowState.Added Then
                    count += Command(insertSql, r.ItemArray).ExecuteNonQuery()
                ElseIf r.RowState = DataRowState.Modified Then
                    count += Command(updateSql, r.ItemArray.Concat({r(key, DataRowVersion.Original)}).ToArray()).ExecuteNonQuery()
                End If
            Next
        Finally
            Connection.Close()
        End Try
        table.AcceptChanges()
        Return count
    End Function
End Class

''' <summary>Adapters of the main database, tpData.mdb.</summary>
Public MustInherit Class tpDataTableAdapter
    Inherits tpTableAdapter
    Protected Sub New()
        MyBase.New("TPDataConnectionString")
    End Sub
End Class

''' <summary>Adapters of the network database, tpNetwork.mdb.</summary>
Public MustInherit Class tpNetworkTableAdapter
    Inherits tpTableAdapter
    Protected Sub New()
        MyBase.New("tpNetworkConnectionString")
    End Sub
End Class

''' <summary>Adapters of this PC's user access database, PC\tpPC-&lt;computer&gt;.mdb.</summary>
Public MustInherit Class tpPCUserTableAdapter
    Inherits tpTableAdapter
    Protected Sub New()
        MyBase.New("tpPCUserConnectionString")
    End Sub
End Class

''' <summary>
''' The network database's licensed PCs: one tbl2700 row for each, its licence key in five parts
''' and its options.
''' </summary>
Partial Class dstpNetwork
    Inherits DataSet

    Public ReadOnly tbl2700 As DataTable = tpAddTable(Me, "tbl2700", _
        "ComputerName TEXT, ProductNumber TEXT, SerialNumber TEXT, DateNumber TEXT, VersionNumber TEXT, " & _
        "ClientNumber TEXT, FirstName TEXT, LastName TEXT, CompanyName TEXT, RegisterDate DATETIME, " & _
        "EnableIDEntry YESNO, EnableiButtonPresenceOnly YESNO, EnableInOut YESNO, EnableKeypad YESNO, " & _
        "EnableMinimize YESNO, EnableOnSiteOffsite YESNO, EnableOnStartup YESNO, HotKey INTEGER, " & _
        "Password TEXT, EnableBiometrics YESNO, EnableMessaging YESNO, EnablePassword YESNO, " & _
        "EnablePINEntry YESNO, EnableViewTransactions YESNO, EnableHoursDisplay YESNO, Location TEXT, " & _
        "EnableLocation YESNO, ClockName TEXT, SecureTransactions YESNO, Cloud YESNO")
End Class

Namespace dstpNetworkTableAdapters

    Public Class tbl2700TableAdapter
        Inherits tpNetworkTableAdapter

        Private Const ByComputerName As String = "SELECT * FROM tbl2700 WHERE ComputerName = ?"

        Public Function FillByComputerName(ByVal table As DataTable, ByVal computerName As String) As Integer
            Return FillTable(table, ByComputerName, computerName)
        End Function

        Public Function GetDataByComputerName(ByVal computerName As String) As DataTable
            Return GetTable("tbl2700", ByComputerName, computerName)
        End Function

        ''' <summary>The PCs registered under this licence key.</summary>
        Public Function FillBySerialNumber(ByVal table As DataTable, ByVal productNumber As String, ByVal serialNumber As String, _
                                           ByVal dateNumber As String, ByVal versionNumber As String, ByVal clientNumber As String) As Integer
            Return FillTable(table, "SELECT * FROM tbl2700 WHERE ProductNumber = ? AND SerialNumber = ? AND DateNumber = ? " & _
                             "AND VersionNumber = ? AND ClientNumber = ?", productNumber, serialNumber, dateNumber, versionNumber, clientNumber)
        End Function

        Public Function SetLocationEnable(ByVal enableLocation As Boolean, ByVal computerName As String) As Integer
            Return Execute("UPDATE tbl2700 SET EnableLocation = ? WHERE ComputerName = ?", enableLocation, computerName)
        End Function

        Public Function SetLocation(ByVal location As String, ByVal computerName As String) As Integer
            Return Execute("UPDATE tbl2700 SET Location = ? WHERE ComputerName = ?", location, computerName)
        End Function

        Public Function Update(ByVal table As DataTable) As Integer
            Return SaveRows(table, "ComputerName")
        End Function
    End Class

    Public Class tblSysTableAdapter
        Inherits tpNetworkTableAdapter

        Public Function GetDBVersion() As Object
            Return Scalar("SELECT DBVersion FROM tblSys")
        End Function

        Public Function SetDBVersion(ByVal version As String) As Integer
            Return Execute("UPDATE tblSys SET DBVersion = ?", version)
        End Function
    End Class

End Namespace

''' <summary>
''' The main database's tables as the keypad reads them. tblProfile1 is a profile with its shift's
''' WeekDefinition and TimePeriod.
''' </summary>
Public Class TPDataSet
    Inherits DataSet

    Public ReadOnly tblSystem As DataTable = tpAddTable(Me, "tblSystem", _
        "SerialNumber TEXT, RegistrationDate DATETIME, FirstName TEXT, LastName TEXT, Company TEXT, Address1 TEXT, " & _
        "Address2 TEXT, City TEXT, State TEXT, PostalCode TEXT, Country TEXT, Email TEXT, Phone TEXT, " & _
        "TimeBeforeLunch INTEGER, Job1Enable YESNO, UserDefined1Enable YESNO, Data1PromptText TEXT, Data1PromptLength INTEGER")

    Public ReadOnly tblTransactions As DataTable = tpAddTable(Me, "tblTransactions", _
        "idxTransaction DOUBLE, ptrProfile DOUBLE, ptrCompany DOUBLE, ptrDepartment DOUBLE, ptrLocation DOUBLE, " & _
        "ptrShift DOUBLE, PtrJob1 DOUBLE, ptrAccessUser DOUBLE, inptrPrevTrans DOUBLE, inptrModified DOUBLE, " & _
        "TransType INTEGER, Status INTEGER, TransDate DATETIME, CalcAsTransDate DATETIME, ModifiedDate DATETIME, " & _
        "Snapped YESNO, OnTimeStatus INTEGER, TransTotal INTEGER, DailyTotal INTEGER, WeekTotal INTEGER, " & _
        "RunningTotal INTEGER, AutoLunchValue INTEGER, RegularTime INTEGER, RegularTotal INTEGER, OT1 INTEGER, " & _
        "OT2 INTEGER, OT3 INTEGER, OT1Total INTEGER, OT2Total INTEGER, OT3Total INTEGER, TimeAmount INTEGER, " & _
        "DollarAmount DOUBLE, StationName TEXT, Note TEXT, userDefined1 TEXT, Deleted YESNO, Modified YESNO, Inserted YESNO")

    Public ReadOnly tblShift As DataTable = tpAddTable(Me, "tblShift", _
        "idxShift DOUBLE, NameShift TEXT, StartTime DATETIME, EndTime DATETIME, SnapToMinutes INTEGER, " & _
        "WeekDefinition INTEGER, TimePeriod DATETIME")

    Public ReadOnly tblProfile1 As DataTable = tpAddTable(Me, "tblProfile1", _
        "idxProfile DOUBLE, UserID INTEGER, NameDisplay TEXT, NameLong TEXT, Active YESNO, IDEnable YESNO, iButton TEXT, " & _
        "PtrShift DOUBLE, PtrCompany DOUBLE, PtrDepartment DOUBLE, PtrLocation DOUBLE, Exception YESNO, AutoLunch YESNO, " & _
        "AutoLunchTime INTEGER, Prompt1Enable YESNO, SnapToEnable YESNO, WeekDefinition INTEGER, TimePeriod DATETIME")

    Public ReadOnly tblJob As DataTable = tpAddTable(Me, "tblJob", "idxJob DOUBLE, JobNumber INTEGER, ShortDescription TEXT")
End Class

Namespace TPDataSetTableAdapters

    Public Class tblTransactionsTableAdapter
        Inherits tpDataTableAdapter

        ''' <summary>
        ''' The profile's punches counted (CalcAsTransDate) from fromDate to toDate, the latest first,
        ''' in the order tpCalcProfile totals them; of two at the same counted time, the later punched.
        ''' </summary>
        Public Function FillByLastRecord(ByVal table As DataTable, ByVal ptrProfile As Double, ByVal fromDate As Date, ByVal toDate As Date) As Integer
            Return FillTable(table, "SELECT * FROM tblTransactions WHERE ptrProfile = ? AND CalcAsTransDate BETWEEN ? AND ? " & _
                             "ORDER BY CalcAsTransDate DESC, TransDate DESC", ptrProfile, fromDate, toDate)
        End Function

        Public Function Update(ByVal dataSet As TPDataSet) As Integer
            Return SaveRows(dataSet.tblTransactions, "idxTransaction")
        End Function
    End Class

    Public Class tblSystemTableAdapter
        Inherits tpDataTableAdapter

        Public Function Fill(ByVal table As DataTable) As Integer
            Return FillTable(table, "SELECT * FROM tblSystem")
        End Function

        ''' <summary>The auto-lunch threshold in minutes.</summary>
        Public Function GetTimeBeforeLunchValue() As Object
            Return Scalar("SELECT TimeBeforeLunch FROM tblSystem")
        End Function
    End Class

    Public Class tblJobTableAdapter
        Inherits tpDataTableAdapter

        Public Function FillByJobNumber(ByVal table As DataTable, ByVal jobNumber As Integer) As Integer
            Return FillTable(table, "SELECT * FROM tblJob WHERE JobNumber = ?", jobNumber)
        End Function
    End Class

    Public Class tblProfile1TableAdapter
        Inherits tpDataTableAdapter

        Private Const Profile1 As String = "SELECT p.*, s.WeekDefinition, s.TimePeriod FROM tblProfile AS p " & _
            "LEFT JOIN tblShift AS s ON p.PtrShift = s.idxShift WHERE "

        Public Function FillByUserID(ByVal table As DataTable, ByVal userID As Integer) As Integer
            Return FillTable(table, Profile1 & "p.UserID = ?", userID)
        End Function

        ''' <summary>The profile of a badge, by the 12 hex digits between family code and CRC.</summary>
        Public Function FillByiButton(ByVal table As DataTable, ByVal iButton As String) As Integer
            Return FillTable(table, Profile1 & "p.iButton = ?", iButton)
        End Function

        Public Function GetSnapToEnable(ByVal idxProfile As Double) As Object
            Return Scalar("SELECT SnapToEnable FROM tblProfile WHERE idxProfile = ?", idxProfile)
        End Function

        Public Function GetException(ByVal idxProfile As Double) As Object
            Return Scalar("SELECT Exception FROM tblProfile WHERE idxProfile = ?", idxProfile)
        End Function

        ''' <summary>UserID, NameDisplay, NameLocation and NameDepartment of the active profiles.</summary>
        Public Function GetActiveProfiles() As DataTable
            Return GetTable("tblProfile1", "SELECT p.UserID, p.NameDisplay, l.NameLocation, d.NameDepartment " & _
                            "FROM (tblProfile AS p LEFT JOIN tblLocation AS l ON p.PtrLocation = l.idxLocation) " & _
                            "LEFT JOIN tblDepartment AS d ON p.PtrDepartment = d.idxDepartment WHERE p.Active = ? ORDER BY p.UserID", True)
        End Function
    End Class

    Public Class tblShiftTableAdapter
        Inherits tpDataTableAdapter

        Public Function FillByIdx(ByVal table As DataTable, ByVal idxShift As Double) As Integer
            Return FillTable(table, "SELECT * FROM tblShift WHERE idxShift = ?", idxShift)
        End Function
    End Class

    Public Class tblCompanyTableAdapter
        Inherits tpDataTableAdapter

        Public Function GetRoundingType(ByVal idxCompany As Double) As Object
            Return Scalar("SELECT RoundingType FROM tblCompany WHERE idxCompany = ?", idxCompany)
        End Function

        Public Function GetRoundingMinutes(ByVal idxCompany As Double) As Object
            Return Scalar("SELECT RoundingMinutes FROM tblCompany WHERE idxCompany = ?", idxCompany)
        End Function
    End Class

    Public Class tblLocationTableAdapter
        Inherits tpDataTableAdapter

        Public Function GetLocationIdx(ByVal nameLocation As String) As Object
            Return Scalar("SELECT idxLocation FROM tblLocation WHERE NameLocation = ?", nameLocation)
        End Function

        Public Function GetDefaultLocationName() As Object
            Return Scalar("SELECT NameLocation FROM tblLocation WHERE DefaultLocation = ?", True)
        End Function

        Public Function GetData() As DataTable
            Return GetTable("tblLocation", "SELECT * FROM tblLocation ORDER BY NameLocation")
        End Function
    End Class

End Namespace
