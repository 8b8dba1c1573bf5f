''' <summary>
''' The queries and saves the database jobs rest on, through the table adapters, on databases made
''' from the shipped schema.
''' </summary>
Public Class DataLayerTests
    Implements IDisposable

    Private ReadOnly Folder As String = TestDatabase.Create()

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Folder, True)
    End Sub

    Private Sub Punch(ByVal idx As Double, ByVal profile As Double, ByVal counted As Date, ByVal punched As Date)
        Insert(Folder & DataFile, "tblTransactions", "idxTransaction, ptrProfile, Status, CalcAsTransDate, TransDate", _
               idx, profile, 1, counted, punched)
    End Sub

    Private Shared Function Column(ByVal table As DataTable, ByVal name As String) As Object()
        Return table.Rows.Cast(Of DataRow)().Select(Function(r) r(name)).ToArray()
    End Function

    <Fact>
    Public Sub LastRecordGivesTheProfilesPunchesInTheSpanLatestFirst()
        Dim weekStart As New Date(2024, 3, 4, 6, 0, 0)
        Punch(1, 7, weekStart.AddSeconds(-1), weekStart.AddSeconds(-1))
        Punch(2, 7, weekStart, weekStart)
        Punch(3, 7, weekStart.AddDays(2).AddHours(11), weekStart.AddDays(2).AddHours(11))
        Punch(4, 7, weekStart.AddDays(1).AddHours(2), weekStart.AddDays(1).AddHours(2))
        ' Two punches rounded to the same counted time: the one punched later is the latest.
        Punch(5, 7, weekStart.AddDays(1).AddHours(3), weekStart.AddDays(1).AddHours(2).AddMinutes(59))
        Punch(6, 7, weekStart.AddDays(1).AddHours(3), weekStart.AddDays(1).AddHours(3).AddMinutes(4))
        Punch(7, 7, weekStart.AddDays(7).AddSeconds(1), weekStart.AddDays(7).AddSeconds(1))
        Punch(8, 9, weekStart.AddDays(1), weekStart.AddDays(1))

        Dim ds As New TPDataSet()
        Dim ta As New TPDataSetTableAdapters.tblTransactionsTableAdapter()
        ta.FillByLastRecord(ds.tblTransactions, 7, weekStart, weekStart.AddDays(7))
        Assert.Equal(New Object() {3.0, 6.0, 5.0, 4.0, 2.0}, Column(ds.tblTransactions, "idxTransaction"))

        ' ClearBeforeFill: a second lookup replaces the rows.
        ta.FillByLastRecord(ds.tblTransactions, 9, weekStart, weekStart.AddDays(7))
        Assert.Equal(New Object() {8.0}, Column(ds.tblTransactions, "idxTransaction"))
    End Sub

    <Fact>
    Public Sub PunchesSavedThroughUpdateAreReadBackAndShownWithTheirNames()
        Dim db As String = Folder & DataFile
        Insert(db, "tblCompany", "idxCompany, NameCompany", 11, "Acme")
        Insert(db, "tblDepartment", "idxDepartment, NameDepartment", 12, "Packing")
        Insert(db, "tblLocation", "idxLocation, NameLocation", 13, "Dock")
        Insert(db, "tblShift", "idxShift, NameShift", 14, "Days")
        Dim punchIn As Date = Now.AddMinutes(-90)
        Dim punchOut As Date = punchIn.AddMinutes(75.5)

        ' As ProcessDirectUserID, tpInsertTrans and ProcessDirectIN/OUT do, one keyed punch at a time.
        Dim ds As New TPDataSet()
        Dim ta As New TPDataSetTableAdapters.tblTransactionsTableAdapter()
        For Each p In {New With {.Idx = 101.0, .Status = 1, .Time = punchIn}, New With {.Idx = 102.0, .Status = 0, .Time = punchOut}}
            ta.FillByLastRecord(ds.tblTransactions, 7, punchIn.AddDays(-1), Now)
            Dim r As DataRow = ds.tblTransactions.NewRow()
            r("ptrProfile") = 7 : r("ptrCompany") = 11 : r("ptrDepartment") = 12 : r("ptrLocation") = 13 : r("ptrShift") = 14
            r("PtrJob1") = DBNull.Value : r("idxTransaction") = p.Idx : r("Status") = p.Status : r("TransType") = 3
            r("TransDate") = p.Time : r("CalcAsTransDate") = p.Time : r("Snapped") = False : r("Inserted") = False
            r("TransTotal") = 0 : r("WeekTotal") = 0 : r("AutoLunchValue") = -1000000 : r("StationName") = "Front"
            ds.tblTransactions.Rows.Add(r)
            Assert.Equal(1, ta.Update(ds))
        Next
        Assert.Equal(2L, Scalar(db, "SELECT COUNT(*) FROM tblTransactions WHERE ptrProfile = ?", 7))

        ' A saved row changed and saved again is updated, not added.
        ds.tblTransactions.Rows(1)("TransTotal") = 75
        Assert.Equal(1, ta.Update(ds))

        Dim again As New TPDataSet()
        Call New TPDataSetTableAdapters.tblTransactionsTableAdapter().FillByLastRecord(again.tblTransactions, 7, punchIn.AddDays(-1), Now)
        Dim latest As DataRow = again.tblTransactions.Rows(0)
        Assert.Equal(New Object() {102.0, 101.0}, Column(again.tblTransactions, "idxTransaction"))
        Assert.Equal(punchOut, latest("CalcAsTransDate"))
        Assert.Equal(0, latest("Status"))
        Assert.Equal(False, latest("Snapped"))
        Assert.Equal(DBNull.Value, latest("PtrJob1"))
        Assert.Equal(New Object() {75, 0}, Column(again.tblTransactions, "TransTotal"))

        Dim view As New TPView()
        Call New TPViewTableAdapters.tblTransactionsTableAdapter().FillByPtrProfile(view.tblTransactions, 7)
        Assert.Equal(New Object() {punchIn, punchOut}, Column(view.tblTransactions, "CalcAsTransDate"))
        Dim shown As DataRow = view.tblTransactions.Rows(0)
        Assert.Equal({"Acme", "Packing", "Dock", "Days", "Front"}, {shown("NameCompany"), shown("NameDepartment"), shown("NameLocation"), shown("NameShift"), shown("StationName")})
    End Sub

    <Fact>
    Public Sub ProfileLookupsCarryTheShiftWeekAndTheActiveListHasItsNames()
        Dim db As String = Folder & DataFile
        Dim weekTime As New Date(1899, 12, 30, 6, 30, 0)
        Insert(db, "tblShift", "idxShift, WeekDefinition, TimePeriod", 14, 5, weekTime)
        Insert(db, "tblLocation", "idxLocation, NameLocation", 13, "Dock")
        Insert(db, "tblDepartment", "idxDepartment, NameDepartment", 12, "Packing")
        Insert(db, "tblProfile", "idxProfile, UserID, NameDisplay, Active, IDEnable, iButton, PtrShift, PtrLocation, PtrDepartment", _
               7, 42, "Ann", True, True, "0000012AB34C", 14, 13, 12)
        Insert(db, "tblProfile", "idxProfile, UserID, NameDisplay, Active", 8, 43, "Bob", False)

        Dim ds As New TPDataSet()
        Dim ta As New TPDataSetTableAdapters.tblProfile1TableAdapter()
        ta.FillByUserID(ds.tblProfile1, 42)
        Assert.Equal(New Object() {7.0, True, True, 5, weekTime}, _
                     {ds.tblProfile1.Rows(0)("idxProfile"), ds.tblProfile1.Rows(0)("Active"), ds.tblProfile1.Rows(0)("IDEnable"), _
                      ds.tblProfile1.Rows(0)("WeekDefinition"), ds.tblProfile1.Rows(0)("TimePeriod")})
        ta.FillByiButton(ds.tblProfile1, "0000012AB34C")
        Assert.Equal(New Object() {"Ann"}, Column(ds.tblProfile1, "NameDisplay"))
        ta.FillByUserID(ds.tblProfile1, 44)
        Assert.Equal(0, ds.tblProfile1.Rows.Count)

        Dim active As DataTable = ta.GetActiveProfiles()
        Assert.Equal(1, active.Rows.Count)
        Assert.Equal(New Object() {42L, "Ann", "Dock", "Packing"}, active.Rows(0).ItemArray)
    End Sub

    <Fact>
    Public Sub AnEvaluationPCThatTakesALicenceKeyCountsUnderThatKey()
        Dim db As String = Folder & NetworkFile
        Dim key() As String = {"2705", "00042", "A1524", "3010", "T018AB"}
        Dim keyColumns() As String = {"ProductNumber", "SerialNumber", "DateNumber", "VersionNumber", "ClientNumber"}
        Dim columns As String = "ComputerName, " & String.Join(", ", keyColumns)
        Insert(db, "tbl2700", columns, "PC1", key(0), key(1), key(2), key(3), key(4))
        Insert(db, "tbl2700", columns, "PC2", key(0), key(1), key(2), key(3), key(4))
        ' PCs under keys that differ from it in one part each.
        For i As Integer = 0 To 4
            Dim other() As String = CType(key.Clone(), String())
            other(i) &= "9"
            Insert(db, "tbl2700", columns, New Object() {"X" & i}.Concat(other).ToArray())
        Next

        ' DiaSerialNumber's Evaluate: a new row for this PC, saved through Update.
        Dim ds As New dstpNetwork()
        Dim ta As New dstpNetworkTableAdapters.tbl2700TableAdapter()
        ta.FillByComputerName(ds.tbl2700, "PC4")
        Dim registered As Date = Now.AddDays(-3)
        Dim r As DataRow = ds.tbl2700.NewRow()
        r("ComputerName") = "PC4" : r("ProductNumber") = "Eval" : r("SerialNumber") = "00000" : r("DateNumber") = "A0000"
        r("VersionNumber") = "T000" : r("ClientNumber") = "0A00A0" : r("RegisterDate") = registered : r("EnableIDEntry") = True
        ds.tbl2700.Rows.Add(r)
        ta.Update(ds.tbl2700)
        ta.FillBySerialNumber(ds.tbl2700, key(0), key(1), key(2), key(3), key(4))
        Assert.Equal(New Object() {"PC1", "PC2"}, Column(ds.tbl2700, "ComputerName").OrderBy(Function(n) n).ToArray())

        ' Its OK button later: the same row takes the key.
        ta.FillByComputerName(ds.tbl2700, "PC4")
        For i As Integer = 0 To 4
            ds.tbl2700.Rows(0)(keyColumns(i)) = key(i)
        Next
        ta.Update(ds.tbl2700)
        ta.FillBySerialNumber(ds.tbl2700, key(0), key(1), key(2), key(3), key(4))
        Assert.Equal(New Object() {"PC1", "PC2", "PC4"}, Column(ds.tbl2700, "ComputerName").OrderBy(Function(n) n).ToArray())

        Dim pc4 As DataTable = ta.GetDataByComputerName("PC4")
        Assert.Equal(1, pc4.Rows.Count)
        Assert.Equal(registered, pc4.Rows(0)("RegisterDate"))
        Assert.Equal(True, pc4.Rows(0)("EnableIDEntry"))
    End Sub

    <Fact>
    Public Sub AccessCheckLetsEveryoneInUntilSelectAllIsOffThenOnlyUsersWithAccessRows()
        Dim sys As New dsPCUserTableAdapters.tblSysTableAdapter()
        Dim access As New dsPCUserTableAdapters.tblPCUserAccessTableAdapter()
        Assert.Equal(True, sys.GetSelectAll())

        sys.SetSelectAll(False)
        access.InsertPCUser(42)
        Assert.Equal(False, sys.GetSelectAll())
        Assert.Equal(1, access.UserEnabled(42))
        Assert.Equal(0, access.UserEnabled(43))
    End Sub
End Class
