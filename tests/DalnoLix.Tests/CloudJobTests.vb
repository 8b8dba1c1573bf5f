Imports System.Windows.Forms
Imports Microsoft.Win32

''' <summary>
''' The cloud-mode jobs through the program's own start, keys, timers and watchers, on a cloud
''' folder laid out as the central program leaves it: the ZalvaRex.Cloud marker, the locations
''' under SETUP\LOCATIONS and one CSV per user.
''' </summary>
Public Class CloudJobTests
    Implements IDisposable

    ''' <summary>
    ''' A GUID in "N" form, 32 hex digits with no hyphens, gives each test instance its own folder.
    ''' Runs therefore share no files, and Dispose deletes the folder afterwards.
    ''' </summary>
    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), "DalnoLix-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly PC As String = SystemInformation.ComputerName
    ''' <summary>
    ''' This computer's name appears three times: in the PCL line, in this "pc" folder, and in the
    ''' name of the transaction file.
    ''' </summary>
    Private ReadOnly PCFolder As String = Path.Combine(Folder, "ZalvaRex_PC", "pc" & PC)
    ''' <summary>
    ''' Twelve hex digits, used as user 42's iButton field. BadgeOnTheReaderShowsItsUser wraps them
    ''' in a family code and a CRC to make a full ROM ID.
    ''' </summary>
    Private Const Badge As String = "0000000ABC42"

    ''' <summary>Each test runs the program as a new process does: no station options in memory yet.</summary>
    Public Sub New()
        ' Clearing tpPC forces the program to take its station options from the files, not from
        ' the previous test.
        Global.DalnoLix.tpPCMod.tpPC = Nothing
        Directory.CreateDirectory(Path.Combine(Folder, "SETUP", "LOCATIONS", "North"))
        Directory.CreateDirectory(Path.Combine(Folder, "SETUP", "LOCATIONS", "South"))
        ' Only the presence of the marker file is used, so it is written empty.
        File.WriteAllText(Path.Combine(Folder, "ZalvaRex.Cloud"), "")
        User(100, "Cy Doe", "0000000ABC01", "Main")
        ' The name holds a stray double quote, which makes its quoted CSV field malformed.
        ' UnknownOrUnreadableUserIsRefused expects this user to be refused like an unknown ID.
        User(7, "Bob"" Roe", "0000000ABC07", "Main")
        User(42, "Ann Lee", Badge, "Main")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The program is stopped before its folder is deleted. The reader variable is cleared so
        ' later tests see no badge.
        Keypad.Stop()
        Environment.SetEnvironmentVariable("IBUTTON_READER", Nothing)
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>Writes the user's CSV: 28 fields, text fields quoted, last punch 2026-01-05 08:30.</summary>
    Private Sub User(ByVal id As Integer, ByVal name As String, ByVal iButton As String, ByVal location As String)
        ' Indices 0 to 27 give 28 fields. Fields left as Nothing are written by String.Join as
        ' empty text.
        Dim f(27) As String
        ' Field 0 is the status that a punch flips to "1" and back to "0". Field 2 is the plain ID
        ' and field 4 is the last punch time that the display shows.
        f(0) = "0" : f(1) = """" & name & """" : f(2) = id.ToString() : f(3) = iButton : f(4) = "2026-01-05 08:30"
        For i As Integer = 5 To 8 : f(i) = "0.00" : Next
        ' Field 13 carries the location argument, which appears in transaction lines when the PC
        ' location is off. Fields 17 and 18 are quoted empty strings.
        f(12) = """Acme""" : f(13) = """" & location & """" : f(14) = """Sales""" : f(15) = """Day""" : f(16) = """Hourly""" : f(17) = """""" : f(18) = """"""
        ' Formatting with "0000" names user 42's file 0042.csv, the same digits the keypad tests
        ' type.
        File.WriteAllText(Path.Combine(Folder, id.ToString("0000") & ".csv"), String.Join(",", f))
    End Sub

    ''' <summary>
    ''' Gives this PC what an evaluation started today leaves behind: its PCL line, written as the
    ''' licence dialog's Evaluate writes it, and a Properties file, as a PC that has run before has
    ''' them. Then starts the program, which shows the licence dialog again; Evaluate answers it.
    ''' </summary>
    Private Function StartEvaluated(ByVal secure As Boolean, ByVal pcLocation As Boolean) As Global.DalnoLix.FrmKeypad
        Directory.CreateDirectory(PCFolder)
        Using dia As New Global.DalnoLix.DiaSerialNumber()
            ' The date code comes from the licence dialog's own EncryptDate, so the program reads
            ' back the date the way it wrote it. CloudStartTakesTheEvaluationAndReachesTheClock
            ' expects exactly five word characters in that place.
            File.WriteAllText(Path.Combine(Folder, "ZalvaRex_PC", "PCL"), PC & ",Eval-00000-" & dia.EncryptDate() & "-T000-0A00A0" & vbCrLf)
        End Using
        ' The final empty element makes every line, the last one included, end in vbCrLf, which
        ' the Contains assertions rely on. The Booleans concatenate as "True" or "False".
        tpUtilityMod.tpWriteSecureFile(Path.Combine(PCFolder, "Properties"), String.Join(vbCrLf, _
            "COMPUTER NAME: " & PC, "ENABLE ID ENTRY: True", "ENABLE IN OUT: True", "ENABLE KEYPAD: True", _
            "ENABLE LOCATION: " & pcLocation, "SECURE: " & secure, "LOCATION: South", "CLOCK NAME: Front", ""))
        Dim licence As Boolean = False
        Dim k As Global.DalnoLix.FrmKeypad = Keypad.Start(Folder, cloud:=True, answer:=Sub(f)
                                                                                            ' OrElse keeps the flag True once the licence dialog
                                                                                            ' has appeared, even if other forms follow. Every
                                                                                            ' form is still answered with Evaluate.
                                                                                            licence = licence OrElse TypeOf f Is Global.DalnoLix.DiaSerialNumber
                                                                                            Keypad.Evaluate(f)
                                                                                        End Sub)
        Assert.True(licence)
        Return k
    End Function

    ''' <summary>The Properties file of this PC, read back as the program reads it.</summary>
    Private Function Properties() As String
        Dim text As String = ""
        ' A missing file also reads as "" and True, so this assertion only proves the file could
        ' be read. The callers' Contains checks prove its content.
        Assert.True(tpUtilityMod.tpReadSecureFile(Path.Combine(PCFolder, "Properties"), text))
        Return text
    End Function

    ''' <summary>Picks the South location in the remote location dialog; answers the rest as Keypad.Evaluate.</summary>
    Private Sub PickSouth(ByVal f As Form)
        ' The combo text is set before Evaluate closes the dialog, so the program stores South
        ' rather than the first location.
        If TypeOf f Is Global.DalnoLix.DiaRemoteLocation Then CType(f, Global.DalnoLix.DiaRemoteLocation).cboxLocation.Text = "South"
        Keypad.Evaluate(f)
    End Sub

    <Fact>
    Public Sub CloudStartTakesTheEvaluationAndReachesTheClock()
        ' Here no PCL line or Properties file exists beforehand, so the program must write both
        ' itself.
        Dim k As Global.DalnoLix.FrmKeypad = Keypad.Start(Folder, cloud:=True, answer:=AddressOf PickSouth)

        Assert.Matches("^" & PC & ",Eval-00000-\w{5}-T000-0A00A0", File.ReadAllText(Path.Combine(Folder, "ZalvaRex_PC", "PCL")))
        ' The program also leaves an empty file named New under Temp.
        Assert.True(File.Exists(Path.Combine(Folder, "ZalvaRex_PC", "Temp", "New")))
        Dim props As String = Properties()
        Assert.Contains("COMPUTER NAME: " & PC & vbCrLf, props)
        Assert.Contains("PRODUCT NUMBER: Eval" & vbCrLf, props)
        Assert.Contains("LOCATION: South" & vbCrLf, props)
        Assert.True(k.picCloud.Visible)
        ' A display beginning with today's month and day means the clock is idle and waiting for
        ' an ID.
        Assert.StartsWith(Format(Now, "MMM d"), Keypad.Display(k))
        ' The leading zeros are typed as a user would type them. User 42's name followed by " | "
        ' shows the ID was found.
        Keypad.Type(k, "0042")
        Assert.StartsWith("Ann Lee | ", Keypad.Display(k))
    End Sub

    <Fact>
    Public Sub RestartDuringEvaluationKeepsTheStationSettings()
        Keypad.Start(Folder, cloud:=True, answer:=AddressOf PickSouth)
        Keypad.Stop()
        ' The second start runs as a new process would, with tpPC cleared again.
        Global.DalnoLix.tpPCMod.tpPC = Nothing
        Dim shown As New List(Of Form)

        Dim k As Global.DalnoLix.FrmKeypad = Keypad.Start(Folder, cloud:=True, answer:=Sub(f)
                                                                                            shown.Add(f)
                                                                                            Keypad.Evaluate(f)
                                                                                        End Sub)

        Assert.Contains(shown, Function(f) TypeOf f Is Global.DalnoLix.DiaSerialNumber)
        ' The remote location dialog stays away because the stored Properties already name South.
        Assert.DoesNotContain(shown, Function(f) TypeOf f Is Global.DalnoLix.DiaRemoteLocation)
        Assert.Contains("LOCATION: South" & vbCrLf, Properties())
        Assert.Contains("ENABLE ID ENTRY: True" & vbCrLf, Properties())
        Assert.True(k.Btn0.Visible)
    End Sub

    <Theory>
    <InlineData(False, False)>
    <InlineData(True, True)>
    Public Sub KeyedIDPunchesInAndOutIntoThePCTransactionFile(ByVal secure As Boolean, ByVal pcLocation As Boolean)
        Dim userFile As String = Path.Combine(Folder, "0042.csv")
        Dim before() As String = File.ReadAllText(userFile).Split(","c)
        Dim k As Global.DalnoLix.FrmKeypad = StartEvaluated(secure, pcLocation)
        ' The lower bound sits one minute back, which allows for punch times stored to the minute.
        Dim t0 As Date = Now.AddMinutes(-1)

        Keypad.Type(k, "0042")
        Assert.Equal("Ann Lee | " & Format(#1/5/2026 8:30:00 AM#, "MMM d  h:mm tt"), Keypad.Display(k))
        Assert.True(k.PicOut.Visible)
        Keypad.Type(k, "+")
        Dim after() As String = File.ReadAllText(userFile).Split(","c)
        ' "+" punched the user in, so field 0 becomes "1" and field 4 takes the punch time. Fields
        ' 1 to 3 and from 5 onwards must stay as they were.
        Assert.Equal("1", after(0))
        Assert.InRange(CDate(after(4)), t0, Now)
        Assert.Equal(before.Skip(5), after.Skip(5))
        Assert.Equal(before.Take(4).Skip(1), after.Take(4).Skip(1))
        Keypad.Type(k, "0042")
        Assert.True(k.PicIN.Visible)
        Keypad.Type(k, "-")

        Dim trans As String = Path.Combine(PCFolder, "Trans-pc" & PC)
        Dim text As String = ""
        If secure Then
            Assert.True(tpUtilityMod.tpReadSecureFile(trans, text))
        Else
            text = File.ReadAllText(trans & ".csv")
        End If
        Assert.False(File.Exists(If(secure, trans & ".csv", trans)))
        Dim lines() As String = text.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(2, lines.Length)
        For i As Integer = 0 To 1
            Dim f() As String = lines(i).Split(","c)
            ' The first line is the IN ("1") and the second the OUT ("0"). The ID is written
            ' without leading zeros. With the PC location enabled, the station's South replaces
            ' the user's Main, and Front is the clock name.
            Assert.Equal({If(i = 0, "1", "0"), "42", If(pcLocation, "South", "Main"), "Front"}, {f(0), f(1), f(3), f(4)})
            Assert.InRange(CDate(f(2)), t0, Now)
        Next
        Assert.Equal("0", File.ReadAllText(userFile).Split(","c)(0))
    End Sub

    <Theory>
    <InlineData("0099")>
    <InlineData("0007")>
    Public Sub UnknownOrUnreadableUserIsRefused(ByVal id As String)
        Dim k As Global.DalnoLix.FrmKeypad = StartEvaluated(False, False)
        Dim before As String = File.ReadAllText(Path.Combine(Folder, "0007.csv"))

        ' Every dialog that appears while the ID and "+" are typed is answered with Evaluate.
        Keypad.Answering(AddressOf Keypad.Evaluate, Sub() Keypad.Type(k, id & "+"))

        Assert.Equal("Invalid Entry | ", Keypad.Display(k))
        Assert.False(File.Exists(Path.Combine(PCFolder, "Trans-pc" & PC & ".csv")))
        ' The malformed file must be left byte for byte unchanged.
        Assert.Equal(before, File.ReadAllText(Path.Combine(Folder, "0007.csv")))
    End Sub

    <Theory>
    <InlineData(Badge, "Ann Lee")>
    <InlineData("0000000FFFFF", "Invalid Entry!")>
    Public Sub BadgeOnTheReaderShowsItsUser(ByVal id As String, ByVal name As String)
        Dim k As Global.DalnoLix.FrmKeypad = StartEvaluated(False, False)
        Dim reader As String = Path.Combine(Folder, "reader.txt")
        ' "01", the twelve digits and "5F" make the 16 hex digits that iBOpenSession parses, with
        ' the family code first and the CRC last.
        File.WriteAllText(reader, "01" & id & "5F")
        Environment.SetEnvironmentVariable("IBUTTON_READER", reader)

        ' The timer's private handler is invoked directly, so the test need not wait for the timer
        ' to fire.
        GetType(Global.DalnoLix.FrmKeypad).GetMethod("tmrGetiButton_Tick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(k, {k, EventArgs.Empty})

        Assert.Equal(name, k.LblLine1.Text.Trim())
        ' The IN button is enabled only when the badge matched a user.
        Assert.Equal(name = "Ann Lee", Global.DalnoLix.tpPCMod.btnINEnable)
    End Sub

    <Fact>
    Public Sub PropertiesChangeInThePCFolderSwitchesToTheSmallDisplay()
        Dim k As Global.DalnoLix.FrmKeypad = StartEvaluated(False, False)
        Assert.True(k.Btn0.Visible)

        ' Only the keypad line changes. Everything else is read back and rewritten as it was.
        tpUtilityMod.tpWriteSecureFile(Path.Combine(PCFolder, "Properties"), Properties().Replace("ENABLE KEYPAD: True", "ENABLE KEYPAD: False"))
        Dim until As Date = Now.AddSeconds(10)
        ' Messages are pumped for up to ten seconds so the program's file watcher can react and
        ' hide the keypad.
        Keypad.Answering(AddressOf Keypad.Evaluate, Sub()
                                                        While k.Btn0.Visible AndAlso Now < until
                                                            Application.DoEvents()
                                                            Threading.Thread.Sleep(20)
                                                        End While
                                                    End Sub)

        Assert.False(Global.DalnoLix.tpPCMod.tpPC.EnableKeypad)
        Assert.False(k.Btn0.Visible)
        ' A height of 159 is the form's small display without the keypad.
        Assert.Equal(159, k.Height)
    End Sub

    <Fact>
    Public Sub DataLocationSwitchesFromCloudToTheDatabaseAndStartsAgain()
        Dim k As Global.DalnoLix.FrmKeypad = Keypad.Start(Folder, cloud:=True, answer:=AddressOf PickSouth)
        Dim db As String = TestDatabase.Create()
        ' The database receives an evaluation system before the switch, so the program has a
        ' system row to record this PC against.
        TestDatabase.InsertEvaluationSystem(db & TestDatabase.DataFile)

        Keypad.Answering(Sub(f)
                             If TypeOf f Is Global.DalnoLix.DiaCloudLocationOptions Then
                                 ' In the cloud options dialog the test picks the database instead
                                 ' of the cloud.
                                 CType(f, Global.DalnoLix.DiaCloudLocationOptions).btnDatabase.PerformClick()
                             Else
                                 If TypeOf f Is Global.DalnoLix.DataLocationOptions Then CType(f, Global.DalnoLix.DataLocationOptions).txtDataPath.Text = db & TestDatabase.DataFile
                                 Keypad.Evaluate(f)
                             End If
                         End Sub, Sub() k.cmsDataLocation.PerformClick())

        Assert.False(Global.DalnoLix.tpRegistryMod.tpDataPath.Cloud)
        ' Leaving the cloud removes this PC's cloud folder.
        Assert.False(Directory.Exists(PCFolder))
        Assert.Equal("False", Registry.CurrentUser.OpenSubKey("Software\ZalvaRex Corporation\Time and Attendance IV\PC").GetValue("SendDataToCloud"))
        ' The product number carried into the database's table for this PC is still Eval.
        Assert.Equal("Eval", TestDatabase.Scalar(db & TestDatabase.NetworkFile, "SELECT ProductNumber FROM tbl2700 WHERE ComputerName = ?", PC))
        Assert.False(k.picCloud.Visible)
        Assert.StartsWith(Format(Now, "MMM d"), Keypad.Display(k))
    End Sub
End Class
