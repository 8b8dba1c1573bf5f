Imports System.Reflection
Imports System.Windows.Forms
Imports Mono.Data.Sqlite

''' <summary>
''' The database-mode jobs as their users run them: the program's own start on a data folder that
''' holds a company, a shift and profiles, then its keys, badge timer, menu, dialogs and watcher.
''' </summary>
Public Class DatabaseJobTests
    Implements IDisposable

    Private ReadOnly Folder As String = TestDatabase.Create()
    Private ReadOnly Data As String = Folder & TestDatabase.DataFile
    ''' <summary>
    ''' Lives in a PC subfolder under this machine's name. Start copies it from the shipped PC user
    ''' file, then narrows its access rows.
    ''' </summary>
    Private ReadOnly PCUsers As String = Folder & "PC/tpPC-" & Environment.MachineName & ".mdb"
    ''' <summary>The shift's start: the quarter hour of now, which the company's rounding keeps.</summary>
    Private ReadOnly ShiftStart As Date = Today.AddMinutes(Math.Floor(Now.TimeOfDay.TotalMinutes / 15) * 15)

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Clears the reader variable so a later test does not read this test's badge file.
        Environment.SetEnvironmentVariable("IBUTTON_READER", Nothing)
        Keypad.Stop()
    End Sub

    ''' <summary>
    ''' Fills the data folder and runs the program's start on it. Users: 0042 Ann Lee, who is asked
    ''' for data 1 when the system enables it; 0041 Bo Ray, with no access on this PC (SelectAll is
    ''' off; 42, 43, 44 and 99 have access rows); 0043 inactive; 0044 with the ID disabled. All snap,
    ''' unless snap is off, to the shift, which starts at ShiftStart (window 60 minutes), ends three hours later and
    ''' whose week starts today at midnight; the company rounds to 15 minutes in the employee's
    ''' favour. This PC's row shows hours, enables View when view is set and asks for the password
    ''' when one is given. Then setup, if given, runs on the filled folder.
    ''' </summary>
    Private Function Start(Optional ByVal job1 As Boolean = False, Optional ByVal userDefined1 As Boolean = False, _
                           Optional ByVal view As Boolean = False, Optional ByVal password As String = "", _
                           Optional ByVal snap As Boolean = True, Optional ByVal setup As Action = Nothing) As FrmKeypad
        ' job1 and userDefined1 switch the system's data 1 prompt between a job number and free
        ' user data.
        TestDatabase.InsertEvaluationSystem(Data, job1, userDefined1)
        TestDatabase.Insert(Data, "tblCompany", "idxCompany, NameCompany, RoundingType, RoundingMinutes", 1, "Acme", 2, 15)
        ' The snap window is 60 minutes and the shift ends three hours after ShiftStart.
        ' WeekDefinition is today's day number and TimePeriod is today at midnight, so the week
        ' starts today.
        TestDatabase.Insert(Data, "tblShift", "idxShift, NameShift, StartTime, EndTime, SnapToMinutes, WeekDefinition, TimePeriod", _
                            1, "Day", ShiftStart, ShiftStart.AddHours(3), 60, CInt(Today.DayOfWeek), Today)
        TestDatabase.Insert(Data, "tblDepartment", "idxDepartment, NameDepartment", 1, "Shop")
        TestDatabase.Insert(Data, "tblLocation", "idxLocation, NameLocation, DefaultLocation", 1, "Main", True)
        TestDatabase.Insert(Data, "tblJob", "idxJob, JobNumber, ShortDescription", 7, 123, "Paint")
        ' Columns are user ID, name, Active and IDEnable. idxProfile is 1000 plus the user ID, so
        ' Ann is 1042. Her badge text is "0000000000" & 42, which gives the 12 digits
        ' "000000000042" used by Badge.
        For Each p As Object() In {New Object() {42, "Ann Lee", True, True}, New Object() {41, "Bo Ray", True, True}, New Object() {43, "Cy Fox", False, True}, New Object() {44, "Di Kim", True, False}}
            TestDatabase.Insert(Data, "tblProfile", "idxProfile, UserID, NameDisplay, NameLong, Active, IDEnable, iButton, PtrShift, PtrCompany, PtrDepartment, PtrLocation, Prompt1Enable, SnapToEnable", _
                                1000 + p(0), p(0), p(1), p(1) & " (long)", p(2), p(3), "0000000000" & p(0), 1, 1, 1, 1, True, snap)
        Next
        Directory.CreateDirectory(Folder & "PC")
        File.Copy(Folder & TestDatabase.PCUserFile, PCUsers)
        ' With SelectAll off, only the user IDs inserted below pass the access check. 41 is left
        ' out.
        TestDatabase.Scalar(PCUsers, "UPDATE tblSys SET SelectAll = 0")
        For Each id As Integer In {42, 43, 44, 99}
            TestDatabase.Insert(PCUsers, "tblPCUserAccess", "UserID", id)
        Next
        TestDatabase.Insert(Folder & TestDatabase.NetworkFile, "tbl2700", "ComputerName, ProductNumber, SerialNumber, DateNumber, VersionNumber, ClientNumber, RegisterDate, " & _
                            "EnableIDEntry, EnableKeypad, EnableHoursDisplay, EnableViewTransactions, EnablePassword, Password", _
                            Environment.MachineName, "Eval", "00000", "A0000", "T000", "0A00A0", Now, True, True, True, view, password <> "", password)
        ' Runs after the tables are filled but before Keypad.Start, so the program loads the
        ' changed values when it starts.
        If setup IsNot Nothing Then setup()
        Return Keypad.Start(Folder)
    End Function

    ''' <summary>The saved punches, in the order they were punched.</summary>
    Private Function Punches() As DataRow()
        Dim t As New DataTable
        ' Reads the file directly, apart from the program's adapters, ordered by punched time.
        Using da As New SqliteDataAdapter("SELECT * FROM tblTransactions ORDER BY TransDate", "Data Source=" & Data)
            da.Fill(t)
        End Using
        Return t.Select()
    End Function

    ''' <summary>
    ''' Saves a punch of Ann Lee (0042) as the keypad saves one, its totals all total and the other
    ''' amounts 0.
    ''' </summary>
    Private Sub Punch(ByVal idx As Double, ByVal status As Integer, ByVal at As Date, ByVal total As Integer, ByVal onTime As Integer, _
                      Optional ByVal type As TPTransTypeValue = TPTransTypeValue.PC)
        ' ptrProfile 1042 is Ann's idxProfile from Start. The time goes into both TransDate and
        ' CalcAsTransDate, so the punch is neither snapped nor rounded.
        TestDatabase.Insert(Data, "tblTransactions", "idxTransaction, ptrProfile, ptrCompany, ptrDepartment, ptrLocation, ptrShift, Status, TransType, TransDate, CalcAsTransDate, " & _
                            "TransTotal, DailyTotal, WeekTotal, RunningTotal, AutoLunchValue, OnTimeStatus, TimeAmount, RegularTime, RegularTotal, OT1, OT1Total", _
                            idx, 1042, 1, 1, 1, 1, status, type, at, at, total, total, total, total, 0, onTime, 0, 0, 0, 0, 0)
    End Sub

    ''' <summary>Types c on the keyboard into the keypad window.</summary>
    Private Sub KeyPress(ByVal k As FrmKeypad, ByVal c As Char)
        ' OnKeyPress is protected, so reflection calls it on the form the same way a real key
        ' press would reach it.
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(k, {New KeyPressEventArgs(c)})
    End Sub

    ''' <summary>One tick of the keypad's badge timer, its own handler.</summary>
    Private Sub BadgeTick(ByVal k As FrmKeypad)
        ' Calls the timer's handler at once, so a test controls exactly how many reads happen.
        GetType(FrmKeypad).GetMethod("tmrGetiButton_Tick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(k, {k.tmrGetiButton, EventArgs.Empty})
    End Sub

    ''' <summary>Puts the badge with the 12 ID digits on the reader (family code 01, CRC 7F).</summary>
    Private Sub Badge(ByVal id As String)
        Environment.SetEnvironmentVariable("IBUTTON_READER", Folder & "reader")
        ' The variable is set before the file is written.
        File.WriteAllText(Folder & "reader", "01" & id & "7F")
    End Sub

    <Fact>
    Public Sub KeyedIDPunchesInThenOutSnappedRoundedAndTimedAndTheNextLookupShowsTheWeeksHours()
        Dim k As FrmKeypad = Start()

        ' With no punches yet, the lookup shows 0:00 hours.
        Keypad.Type(k, "0042")
        Assert.Equal("Ann Lee | Hours:    0:00", Keypad.Display(k))
        ' The + punches IN for the entered ID, then 0042 enters it again. Next, - punches OUT and
        ' the final 0042 is a plain lookup showing the hours.
        Keypad.Type(k, "+0042")
        Assert.True(k.PicIN.Visible)
        Keypad.Type(k, "-0042")

        Dim p() As DataRow = Punches()
        Assert.Equal({1042.0, 1042.0}, p.Select(Function(r) CDbl(r("ptrProfile"))))
        Assert.Equal({1, 0}, p.Select(Function(r) CInt(r("Status"))))
        ' The IN falls inside the snap window of the start; the OUT, hours before the end, is rounded up.
        Assert.Equal(ShiftStart, CDate(p(0)("CalcAsTransDate")))
        Assert.True(CBool(p(0)("Snapped")))
        ' OnTimeStatus is the whole minutes from shift start to the actual punch, truncated. For
        ' example, 8:07:40 against 8:00 gives 7.
        Assert.Equal(CInt(Fix((CDate(p(0)("TransDate")) - ShiftStart).TotalMinutes)), CInt(p(0)("OnTimeStatus")))
        Dim out As Date = CDate(p(1)("TransDate"))
        Assert.False(CBool(p(1)("Snapped")))
        ' The OUT is rounded with the company's type 2 and 15 minutes, with 0 where the IN of the
        ' next test passes 1.
        Assert.Equal(TPRound(out, 0, 2, 15), CDate(p(1)("CalcAsTransDate")))
        ' Measured against the shift end on the punch's own date. An OUT at 8:10 against an 11:00
        ' end gives -170.
        Assert.Equal(CInt(Fix((out - (out.Date + ShiftStart.AddHours(3).TimeOfDay)).TotalMinutes)), CInt(p(1)("OnTimeStatus")))
        ' Minutes between the counted IN and OUT. For example, IN 8:00 and OUT 8:10 rounded to
        ' 8:15 give 15.
        Dim minutes As Integer = CInt((CDate(p(1)("CalcAsTransDate")) - ShiftStart).TotalMinutes)
        Assert.Equal({TP_TotalValues.Dash, minutes}, p.Select(Function(r) CInt(r("TransTotal"))))
        ' The lookup shows decimal hours with two places, so 15 minutes reads 0.25.
        Assert.Equal("Ann Lee | Hours:   " & Format(minutes / 60, "0.00"), Keypad.Display(k))
    End Sub

    <Fact>
    Public Sub APunchOfAProfileThatDoesNotSnapIsOnlyRounded()
        Dim k As FrmKeypad = Start(snap:=False)

        Keypad.Type(k, "0042+")

        Dim p As DataRow = Punches().Single()
        Assert.False(CBool(p("Snapped")))
        ' Snap is off, so even an IN at the shift start is only rounded, with the IN's argument 1.
        Assert.Equal(TPRound(CDate(p("TransDate")), 1, 2, 15), CDate(p("CalcAsTransDate")))
    End Sub

    <Fact>
    Public Sub PlusPressedTwiceOnTheKeyboardSavesOnePunchAndMinusThenNone()
        Dim k As FrmKeypad = Start()

        Keypad.Type(k, "0042")
        ' Raw key presses after the typed ID. The first + saves the IN, and the second + and the -
        ' that follow save nothing.
        KeyPress(k, "+"c)
        KeyPress(k, "+"c)
        KeyPress(k, "-"c)

        Assert.Equal({1}, Punches().Select(Function(r) CInt(r("Status"))))
    End Sub

    <Fact>
    Public Sub AnAutoLunchUserIsShownAndPunchedOutWithNoLunchTakenWhileTheThresholdIsZero()
        ' TimeBeforeLunch must be changed before Keypad.Start so the program loads the zero
        ' threshold.
        Dim k As FrmKeypad = Start(setup:=Sub() TestDatabase.Scalar(Data, "UPDATE tblSystem SET TimeBeforeLunch = ?", 0))
        ' Set after the start for all profiles. The test expects the lookup below to still show
        ' Ann normally.
        TestDatabase.Scalar(Data, "UPDATE tblProfile SET AutoLunch = ?, AutoLunchTime = ?", True, 30)
        ' The open IN is saved directly, two hours before the shift start, so the - below punches
        ' OUT.
        Dim inAt As Date = ShiftStart.AddHours(-2)
        Punch(1, 1, inAt, TP_TotalValues.Dash, 0)

        Keypad.Type(k, "0042")
        Assert.StartsWith("Ann Lee | Hours:", Keypad.Display(k))
        Keypad.Type(k, "-")

        Dim out As DataRow = Punches()(1)
        Assert.Equal(0, CInt(out("AutoLunchValue")))
        ' With no lunch taken, TransTotal is the full minutes from the IN to the counted OUT.
        Assert.Equal(CInt((CDate(out("CalcAsTransDate")) - inAt).TotalMinutes), CInt(out("TransTotal")))
    End Sub

    <Theory>
    <InlineData("0099", "Invalid Entry | ")>
    <InlineData("0043", "Invalid Entry | ")>
    <InlineData("0044", "This users keycode | is disabled")>
    <InlineData("0041", "This user is blocked | from this PC.")>
    Public Sub UnknownInactiveDisabledAndBlockedIDsAreRefusedAndPunchNothing(ByVal keys As String, ByVal shown As String)
        Dim k As FrmKeypad = Start()

        ' The + and - after each refused ID must save nothing. 0099 has an access row but no
        ' profile, 0043 is inactive, 0044 has its ID disabled, and 0041 has no access row.
        Keypad.Type(k, keys & "+-")

        Assert.Equal(shown, Keypad.Display(k))
        Assert.Empty(Punches())
    End Sub

    <Theory>
    <InlineData(True, "123", "Paint", "PtrJob1", 7.0)>
    <InlineData(True, "999", "Invalid Entry", "PtrJob1", Nothing)>
    <InlineData(False, "042", "[042]", "userDefined1", "042")>
    Public Sub DataPromptAfterTheIDTakesAJobNumberOrUserData(ByVal job1 As Boolean, ByVal keys As String, ByVal shown As String, ByVal column As String, ByVal saved As Object)
        ' Either way the prompt reads "Job".
        Dim k As FrmKeypad = Start(job1:=job1, userDefined1:=Not job1)

        Keypad.Type(k, "0042")
        Assert.Equal("Ann Lee | Job", Keypad.Display(k))
        Keypad.Type(k, keys)
        Assert.Equal("Ann Lee | " & shown, Keypad.Display(k))
        Keypad.Type(k, "+")

        ' A known job number saves the job's idxJob, so 123 gives 7.0. User data is saved as the
        ' typed text, keeping its leading zero.
        Assert.Equal(saved, TestDatabase.Scalar(Data, "SELECT " & column & " FROM tblTransactions"))
    End Sub

    <Fact>
    Public Sub BadgeShowsItsUserAndLastPunchThenINSavesAndALeftBadgeCountsOnceUntilTheDisplayResets()
        Dim k As FrmKeypad = Start()
        Dim last As Date = Today.AddHours(-7)
        ' The last punch is an OUT at 17:00 yesterday, so the badge read shows the OUT picture and
        ' that time.
        Punch(1, 0, last, TP_TotalValues.RedX, 0)

        Badge("000000000042")
        BadgeTick(k)
        Assert.Equal("Ann Lee | " & Format(last, "MMM d  h:mm tt"), Keypad.Display(k))
        Assert.True(k.PicOut.Visible)
        Keypad.Type(k, "+")
        Dim punched As String = Keypad.Display(k)
        ' The badge is still on the reader, but this tick leaves the display unchanged, so the
        ' badge is not counted again.
        BadgeTick(k)
        Assert.Equal(punched, Keypad.Display(k))
        k.ResetDisplay()
        ' After the reset, the same badge counts again and now shows the new IN as its last punch.
        BadgeTick(k)

        Dim p() As DataRow = Punches()
        ' Only two rows exist, so neither extra tick saved a punch.
        Assert.Equal(2, p.Length)
        Assert.Equal({1042.0, 1.0}, {CDbl(p(1)("ptrProfile")), CDbl(p(1)("Status"))})
        Assert.Equal("Ann Lee | " & Format(CDate(p(1)("CalcAsTransDate")), "MMM d  h:mm tt"), Keypad.Display(k))
        Assert.True(k.PicIN.Visible)
    End Sub

    <Fact>
    Public Sub UnknownBadgeIsAnInvalidEntry()
        Dim k As FrmKeypad = Start()

        Badge("00000000FFFF")
        BadgeTick(k)

        ' A badge read shows "Invalid Entry!" with an exclamation mark, unlike a keyed ID.
        Assert.Equal("Invalid Entry! | ", Keypad.Display(k))
    End Sub

    <Theory>
    <InlineData(True, "F10")>
    <InlineData(True, "View")>
    <InlineData(False, "F10")>
    Public Sub ViewShowsTheLookedUpUsersPunchesWithTotalsAndNamesWhenEnabled(ByVal view As Boolean, ByVal how As String)
        Dim k As FrmKeypad = Start(view:=view)
        ' An IN 15 hours before midnight with OnTimeStatus 5, expected to read Late 5.
        Punch(1, 1, Today.AddHours(-15), TP_TotalValues.Dash, 5)
        ' 450 minutes are shown as 7.50 in both the transaction and week totals.
        Punch(2, 0, Today.AddHours(-7.5), 450, 0, TPTransTypeValue.CompTimeAuto)
        Keypad.Type(k, "0042")
        Dim shown As New List(Of String)

        ' The first handler sees each form the program shows. The second action is what opens
        ' them.
        Keypad.Answering(Sub(f)
                             Dim d As DiaViewTrans = TryCast(f, DiaViewTrans)
                             If d IsNot Nothing Then
                                 shown.Add(d.lblName.Text)
                                 For Each r As DataGridViewRow In d.DGVTrans.Rows
                                     shown.Add(String.Join(" ", From c As String In {"ColTransType", "ColTransTotal", "ColWeekTotal", "ColOnTime", "ColCompanyName", "ColShiftName"} Select CStr(r.Cells(c).FormattedValue)))
                                 Next
                             End If
                             ' Every form is closed so the action that showed it can return.
                             f.Close()
                         End Sub,
                         Sub()
                             If how = "F10" Then
                                 ' OnKeyDown is protected, so F10 reaches the form the same way a
                                 ' real key press would.
                                 GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(k, {New KeyEventArgs(Keys.F10)})
                             Else
                                 k.btnView.PerformClick()
                             End If
                         End Sub)

        ' With view off, no DiaViewTrans is shown and nothing is collected.
        Assert.Equal(If(view, {"Ann Lee (long)", "PC - - Late 5 Acme Day", "Comp Time (Auto) 7.50 7.50   Acme Day"}, New String() {}), shown)
    End Sub

    <Fact>
    Public Sub OptionsBehindThePasswordSaveIntoTpPCThisPCsRowAndItsUserAccess()
        Dim k As FrmKeypad = Start(password:="1234")
        Dim loaded As New List(Of String)

        Keypad.Answering(Sub(f)
                             If TypeOf f Is DiaPassword Then
                                 CType(f, DiaPassword).txtPassword.Text = "1234"
                                 CType(f, DiaPassword).btnOk.PerformClick()
                             Else
                                 Dim o As DiaOptions = CType(f, DiaOptions)
                                 ' Records which users the dialog loaded as ticked, before the
                                 ' test changes them.
                                 loaded.AddRange(From r As DataGridViewRow In o.dgvUsers.Rows Where CBool(r.Cells("colEnabled").Value) Select CStr(r.Cells("colUserID").Value))
                                 o.chkViewTransactions.Checked = True
                                 o.cboxDisplayKeypad.Checked = False
                                 o.txtClockName.Text = "Front"
                                 For Each r As DataGridViewRow In o.dgvUsers.Rows
                                     ' Only 0041 stays ticked, which replaces the PC's access
                                     ' list.
                                     r.Cells("colEnabled").Value = (CStr(r.Cells("colUserID").Value) = "0041")
                                 Next
                                 o.OK_Button.PerformClick()
                             End If
                         End Sub, Sub() k.cmsOptions.PerformClick())

        ' Select All is off, so the active users this PC lets in are ticked as loaded.
        Assert.Equal({"0042", "0044"}, loaded.OrderBy(Function(u) u))
        ' tpPC holds the saved options in memory as well as in the network row checked below.
        Assert.Equal({True, False}, {tpPC.EnableViewTrans, tpPC.EnableKeypad})
        Assert.Equal("Front", tpPC.ClockName)
        Dim network As String = Folder & TestDatabase.NetworkFile
        Assert.Equal("Front", TestDatabase.Scalar(network, "SELECT ClockName FROM tbl2700 WHERE ComputerName = ? AND EnableViewTransactions AND NOT EnableKeypad", Environment.MachineName))
        Assert.Equal(False, TestDatabase.Scalar(PCUsers, "SELECT SelectAll FROM tblSys"))
        ' The access rows are replaced by 41 alone, stored as a number, so it is read back without
        ' the leading zeros.
        Assert.Equal("41", TestDatabase.Scalar(PCUsers, "SELECT group_concat(UserID) FROM tblPCUserAccess"))
        ' The keypad display was turned off, so its buttons are hidden.
        Assert.False(k.Btn0.Visible)
        Keypad.Type(k, "0041")
        Assert.Equal("Bo Ray", Keypad.Display(k).Split("|"c)(0).Trim())
        Keypad.Type(k, "0042")
        Assert.Equal("This user is blocked | from this PC.", Keypad.Display(k))
    End Sub

    <Fact>
    Public Sub AWrongPasswordStopsBeforeTheOptions()
        Dim k As FrmKeypad = Start(password:="1234")
        Dim shown As New List(Of String)

        Keypad.Answering(Sub(f)
                             shown.Add(f.GetType().Name)
                             If TypeOf f Is DiaPassword Then
                                 CType(f, DiaPassword).txtPassword.Text = "4321"
                                 CType(f, DiaPassword).btnOk.PerformClick()
                                 ' Cancel ends the dialog if the wrong password leaves it open.
                                 CType(f, DiaPassword).btnCancel.PerformClick()
                             Else
                                 ' Any other form is answered with OK. Exactly one such form,
                                 ' which is not DiaOptions, is expected.
                                 Keypad.Press(f, "OK")
                             End If
                         End Sub, Sub() k.cmsOptions.PerformClick())

        Assert.Equal(2, shown.Count)
        Assert.Equal("DiaPassword", shown(0))
        Assert.DoesNotContain("DiaOptions", shown)
    End Sub

    <Fact>
    Public Sub OptionsWithTheLocationOnAndNoneStoredKeepTheStationNameAndMinimizeWithNoHotKeySaves()
        Dim network As String = Folder & TestDatabase.NetworkFile
        ' Location is on, but the stored location is empty.
        Dim k As FrmKeypad = Start(setup:=Sub() TestDatabase.Scalar(network, "UPDATE tbl2700 SET EnableLocation = ?, Location = ?, ClockName = ?", True, "", "Front"))
        Dim messages As Integer = 0

        Keypad.Answering(Sub(f)
                             Dim o As DiaOptions = TryCast(f, DiaOptions)
                             If o Is Nothing Then
                                 messages += 1
                                 Keypad.Press(f, "OK")
                                 Return
                             End If
                             o.cboxMinimize.Checked = True
                             ' Minimize is on with no hot key chosen, and the test expects no
                             ' message about it.
                             o.cmbBoxHotKey.SelectedIndex = -1
                             o.OK_Button.PerformClick()
                         End Sub, Sub() k.cmsOptions.PerformClick())

        Assert.Equal(0, messages)
        Assert.Equal("Front", TestDatabase.Scalar(network, "SELECT ClockName FROM tbl2700 WHERE ComputerName = ? AND EnableMinimize AND EnableLocation", Environment.MachineName))
        ' The station's location is none, so a punch keeps the user's own.
        Keypad.Type(k, "0042+")
        ' Ann's own location pointer is 1.
        Assert.Equal(1.0, TestDatabase.Scalar(Data, "SELECT ptrLocation FROM tblTransactions"))
    End Sub

    <Fact>
    Public Sub OptionsShowWhatTheyCouldNotLoad()
        ' This hot key value and the added profile with user ID 40000 are the two additions beyond
        ' Start's data. The test expects exactly two messages.
        Dim k As FrmKeypad = Start(setup:=Sub() TestDatabase.Scalar(Folder & TestDatabase.NetworkFile, "UPDATE tbl2700 SET HotKey = ?", 95))
        TestDatabase.Insert(Data, "tblProfile", "idxProfile, UserID, NameDisplay, Active, IDEnable, PtrShift, PtrCompany, PtrDepartment, PtrLocation", 1400, 40000, "Ed Big", True, True, 1, 1, 1, 1)
        Dim messages As Integer = 0

        ' The messages come while the dialog loads, when it cannot close yet; Cancel is pressed
        ' until it does.
        Keypad.Answering(Sub(f)
                             If TypeOf f Is DiaOptions Then
                                 Dim t As New Timer() With {.Interval = 200}
                                 ' Presses Cancel every 200 ms while the dialog is visible, then
                                 ' disposes the timer once it is gone.
                                 AddHandler t.Tick, Sub() If f.Visible Then CType(f, DiaOptions).Cancel_Button.PerformClick() Else t.Dispose()
                                 t.Start()
                             Else
                                 messages += 1
                                 Keypad.Press(f, "OK")
                             End If
                         End Sub, Sub() k.cmsOptions.PerformClick())

        Assert.Equal(2, messages)
    End Sub

    <Fact>
    Public Sub ARefreshFileInThisPCsFolderReloadsItsOptionsFromItsRow()
        Dim k As FrmKeypad = Start()
        TestDatabase.Scalar(Folder & TestDatabase.NetworkFile, "UPDATE tbl2700 SET ClockName = ?, EnableKeypad = ? WHERE ComputerName = ?", "Back", False, Environment.MachineName)
        ' The refresh file goes in a subfolder named after this machine inside the PC folder.
        Dim refresh As String = Folder & "PC/" & Environment.MachineName & "/Refresh"

        File.WriteAllText(refresh, "")
        Dim until As Date = Now.AddSeconds(10)
        ' Pumps the message loop for up to 10 seconds so the program's handling can run on this
        ' thread and remove the file.
        While File.Exists(refresh) AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While

        Assert.False(File.Exists(refresh))
        Assert.Equal("Back", tpPC.ClockName)
        ' EnableKeypad was set off before the refresh, so the reload hides the buttons.
        Assert.False(k.Btn0.Visible)
    End Sub
End Class
