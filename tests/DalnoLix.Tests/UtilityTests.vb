Imports DalnoLix.tpPCMod

''' <summary>
''' Tests tpUtilityMod's time helpers against hand-worked cases on one fixed day, plus week totals,
''' profile recalculation, the secure file and connection-string rewriting.
''' </summary>
Public Class UtilityTests

    ''' <summary>
    ''' The trailing space lets a time such as "09:10" be appended and parsed by CDate as a full
    ''' date and time.
    ''' </summary>
    Private Const Day As String = "2024-06-05 "  ' a Wednesday

    ''' <summary>A tblShift row: 09:00 to 17:00 with a 10-minute snap window.</summary>
    Private Shared Function Shift() As DataRow
        ' Only times are given, while the cases expect results on Day, so the shift is matched by
        ' time of day.
        Dim t As New DataTable
        t.Columns.Add("StartTime", GetType(DateTime))
        t.Columns.Add("EndTime", GetType(DateTime))
        t.Columns.Add("SnapToMinutes", GetType(Integer))
        Return t.Rows.Add(#9:00:00 AM#, #5:00:00 PM#, 10)
    End Function

    ''' <summary>
    ''' IN is measured from the shift start and OUT from its end, within 10 minutes either side.
    ''' 08:52 and 09:10 snap to 09:00, while 08:49 is 11 minutes out and stays. An OUT at 09:00 also
    ''' stays, because its reference is 17:00.
    ''' </summary>
    <Theory>
    <InlineData(TPStatus.ClockIn, "08:52", "09:00", True)>
    <InlineData(TPStatus.ClockIn, "09:10", "09:00", True)>
    <InlineData(TPStatus.ClockIn, "08:49", "08:49", False)>
    <InlineData(TPStatus.ClockOut, "17:07", "17:00", True)>
    <InlineData(TPStatus.ClockOut, "16:30", "16:30", False)>
    <InlineData(TPStatus.ClockOut, "09:00", "09:00", False)>
    Public Sub SnapToShiftWithinWindow(status As Integer, punch As String, expected As String, expectedSnapped As Boolean)
        ' snapped starts opposite to the expected value, so the check fails unless the call sets
        ' it in either direction.
        Dim snapped As Boolean = Not expectedSnapped
        Dim result As DateTime = tpUtilityMod.TPResolveSnapTo(status, CDate(Day & punch), snapped, Shift())
        Assert.Equal(CDate(Day & expected), result)
        Assert.Equal(expectedSnapped, snapped)
    End Sub

    ''' <summary>
    ''' Type 0, or an interval of 0, leaves the punch alone. Type 1 rounds to the nearer quarter
    ''' hour (08:07 goes to 08:00, 08:08 to 08:15). Type 2 rounds IN down and OUT up, and type 3
    ''' rounds IN up and OUT down.
    ''' </summary>
    <Theory>
    <InlineData(0, TPStatus.ClockIn, 15, "08:07", "08:07")>
    <InlineData(1, TPStatus.ClockIn, 0, "08:07", "08:07")>
    <InlineData(1, TPStatus.ClockIn, 15, "08:07", "08:00")>
    <InlineData(1, TPStatus.ClockOut, 15, "08:08", "08:15")>
    <InlineData(2, TPStatus.ClockIn, 15, "08:14", "08:00")>
    <InlineData(2, TPStatus.ClockOut, 15, "08:01", "08:15")>
    <InlineData(3, TPStatus.ClockIn, 15, "08:01", "08:15")>
    <InlineData(3, TPStatus.ClockOut, 15, "08:14", "08:00")>
    Public Sub RoundByCompanyRule(roundingType As Integer, status As Integer, minutes As Integer, punch As String, expected As String)
        Assert.Equal(CDate(Day & expected), tpUtilityMod.TPRound(CDate(Day & punch), status, roundingType, minutes))
    End Sub

    ''' <summary>
    ''' The value is minutes from the start for IN and from the end for OUT, negative when early.
    ''' 09:05:30 gives 5, so part minutes are dropped, and TPOnTime writes the sign as Early or
    ''' Late.
    ''' </summary>
    <Theory>
    <InlineData(TPStatus.ClockIn, "09:05:30", 5, "Late 5")>
    <InlineData(TPStatus.ClockIn, "08:48", -12, "Early 12")>
    <InlineData(TPStatus.ClockOut, "16:50", -10, "Early 10")>
    <InlineData(TPStatus.ClockOut, "17:03", 3, "Late 3")>
    Public Sub OnTimeAgainstShiftStartOrEnd(status As Integer, punch As String, expected As Integer, text As String)
        Dim value As Integer = tpUtilityMod.TPResolveOnTime(status, CDate(Day & punch), Shift())
        Assert.Equal(expected, value)
        Assert.Equal(text, tpUtilityMod.TPOnTime(value))
    End Sub

    ''' <summary>
    ''' A week starting Monday 06:00, auto lunch of 30 for each full 300 minutes: a Sunday-night
    ''' shift ending Monday 02:00 (last week), a 600-minute Monday, a Tuesday with a missing IN and
    ''' two shifts, and an open IN on Wednesday.
    ''' </summary>
    <Fact>
    Public Sub CalcTotalsOverAWeek()
        Dim t As New DataTable
        t.Columns.Add("Status", GetType(Integer))
        t.Columns.Add("CalcAsTransDate", GetType(DateTime))
        t.Columns.Add("TransDate", GetType(DateTime))
        For Each c As String In {"TransTotal", "DailyTotal", "RunningTotal", "WeekTotal", "AutoLunchValue"}
            t.Columns.Add(c, GetType(Integer))
        Next
        ' Each entry is a status digit, a space and a time. 1 is IN and 0 is OUT, so the Tuesday
        ' 08:00 OUT has no IN.
        Dim punches() As String = {"1 2024-06-02 22:00", "0 2024-06-03 02:00", "1 2024-06-03 08:00", "0 2024-06-03 18:00",
                                   "0 2024-06-04 08:00", "1 2024-06-04 09:00", "0 2024-06-04 12:00", "1 2024-06-04 13:00",
                                   "0 2024-06-04 15:00", "1 2024-06-05 09:00"}
        ' Rows are added newest first, as FillByLastRecord gives them.
        For Each p As String In punches.Reverse()
            t.Rows.Add(CInt(p.Substring(0, 1)), CDate(p.Substring(2)), CDate(p.Substring(2)), 0, 0, 0, 0, 0)
        Next

        ' TPTimeBeforeAutoLunch is shared module state, so it is set before the call. At 30 per
        ' full 300 minutes, the 600-minute Monday loses 2 × 30 = 60.
        tpUtilityMod.TPTimeBeforeAutoLunch = 300
        tpUtilityMod.tpCalcTotals(t, True, 30, DayOfWeek.Monday, #6:00:00 AM#)

        ' Rows are sorted oldest first, the reverse of how they were added, so row i matches
        ' expected line i.
        Dim rows() As DataRow = t.Select("", "CalcAsTransDate")
        Dim cols() As String = {"TransTotal", "AutoLunchValue", "DailyTotal", "RunningTotal", "WeekTotal"}
        Dim D As Integer = TP_TotalValues.Dash, X As Integer = TP_TotalValues.RedX
        ' The Sunday shift ends before Monday's 06:00 week start, so its 240 closes last week.
        ' Monday starts a running 540. The IN-less OUT gets RedX and adds nothing. Tuesday's 180 +
        ' 120 give a daily 300 and a running 840, which the open IN carries as the week total.
        Dim expected(,) As Integer = {
            {D, D, D, D, D},
            {240, 0, 240, 240, 240},
            {D, D, D, D, D},
            {600 - 2 * 30, 60, 540, 540, D},
            {X, D, D, 540, D},
            {D, D, D, D, D},
            {180, 0, D, 720, D},
            {D, D, D, D, D},
            {120, 0, 300, 840, D},
            {D, D, D, D, 840}}
        For i As Integer = 0 To rows.Length - 1
            For c As Integer = 0 To cols.Length - 1
                ' A message is used instead of Assert.Equal so a failure names the row, the column
                ' and the value found.
                Assert.True(expected(i, c) = CInt(rows(i)(cols(c))), $"row {i} {cols(c)}: {rows(i)(cols(c))}")
            Next
        Next
    End Sub

    ''' <summary>
    ''' Through the database: the profile's auto lunch and week come from its row and its shift,
    ''' and an OUT counted a little past now (snapped or rounded) is totalled and saved too.
    ''' </summary>
    <Fact>
    Public Sub CalcProfileSavesTheTotals()
        Dim folder As String = TestDatabase.Create()
        Dim db As String = folder & DataFile
        Try
            Insert(db, "tblShift", "idxShift, WeekDefinition, TimePeriod", 14, 0, #12:00:00 AM#)
            Insert(db, "tblProfile", "idxProfile, PtrShift, AutoLunch, AutoLunchTime", 7, 14, True, 30)
            ' The OUT is 5 minutes past now, so 605 minutes are worked. Two full 300-minute blocks
            ' take 60, leaving 545 for the transaction and the week.
            Dim punches = {New With {.Idx = 1, .Status = 1, .Time = Now.AddMinutes(-600)}, New With {.Idx = 2, .Status = 0, .Time = Now.AddMinutes(5)}}
            For Each p In punches
                Insert(db, "tblTransactions", "idxTransaction, ptrProfile, Status, CalcAsTransDate, TransDate, TransTotal, WeekTotal, AutoLunchValue",
                       p.Idx, 7, p.Status, p.Time, p.Time, 0, 0, 0)
            Next
            tpUtilityMod.TPTimeBeforeAutoLunch = 300

            tpUtilityMod.tpCalcProfile(7)

            ' SQLite returns integers as Long, so the expected values are Long too.
            Dim total As Func(Of String, Integer, Object) = Function(c, idx) Scalar(db, "SELECT " & c & " FROM tblTransactions WHERE idxTransaction = ?", idx)
            Assert.Equal(CLng(TP_TotalValues.Dash), total("TransTotal", 1))
            Assert.Equal(605L - 2 * 30, total("TransTotal", 2))
            Assert.Equal(60L, total("AutoLunchValue", 2))
            Assert.Equal(605L - 2 * 30, total("WeekTotal", 2))
        Finally
            ' The folder is removed even when an assertion fails.
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub SecureFileRoundTrip()
        Dim file As String = Path.GetTempFileName()
        Dim text As String = ""
        Try
            Assert.True(tpUtilityMod.tpWriteSecureFile(file, "1,0042,2024-06-05 09:00,Main,Front"))
            ' The raw file must not contain the text as written, yet reading it back returns the
            ' exact string.
            Assert.DoesNotContain("0042", IO.File.ReadAllText(file))
            Assert.True(tpUtilityMod.tpReadSecureFile(file, text))
            Assert.Equal("1,0042,2024-06-05 09:00,Main,Front", text)
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub SecureFileMissingOrCorrupt()
        Dim file As String = Path.GetTempFileName()
        Dim text As String = "before"
        Try
            Assert.True(tpUtilityMod.tpWriteSecureFile(file, "COMPUTER NAME: PC1"))
            Dim data() As Byte = IO.File.ReadAllBytes(file)
            ' Removing the last three bytes makes the read fail and leaves text as it was.
            IO.File.WriteAllBytes(file, data.Take(data.Length - 3).ToArray())
            Assert.False(tpUtilityMod.tpReadSecureFile(file, text))
            Assert.Equal("before", text)
        Finally
            IO.File.Delete(file)
        End Try
        ' A missing file reads as success with empty text, unlike a damaged one.
        Assert.True(tpUtilityMod.tpReadSecureFile(file, text))
        Assert.Equal("", text)
    End Sub

    <Theory>
    <InlineData("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=C:\a b\TPData.mdb;Jet OLEDB:Database Password=pw",
                "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=D:\x y\tpData.mdb;Jet OLEDB:Database Password=pw")>
    <InlineData("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=""C:\a;b\tpNetwork.mdb"";Persist Security Info=True",
                "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=""D:\x y\tpData.mdb"";Persist Security Info=True")>
    <InlineData("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=C:\Network.mdb",
                "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=D:\x y\tpData.mdb")>
    Public Sub ChangeDataSourceKeepsTheRest(connection As String, expected As String)
        ' Only the Data Source value changes. A quoted value stays quoted even with a semicolon
        ' inside, an unquoted one stays unquoted despite the space, and the rest is kept.
        Assert.Equal(expected, tpUtilityMod.TPChangeDatabaseDataSource(connection, "D:\x y\tpData.mdb"))
    End Sub

End Class
