' Keeps this PC's clock settings and licence key parts in the module-wide tpPC record, and moves
' them between the tbl2700 row of the network database, a Properties file of "KEY: value" lines in
' the PC's cloud folder, and fixed defaults. The Properties readers and writers use
' tpRegistryMod.tpDataPath.CloudPCPath, which tpSetupPCCloudDirectory sets, so that routine has to
' run before them. tpCheckPCLicenseCloud finds this computer in the shared PCL list and validates
' its key with ValidatePCSerialNumber. When it needs a key, it falls back to the serial number
' dialog. The module also builds the transaction type table, loads badge numbers from cloud CSV
' files, and raises the network database schema step by step to the current DBVersion.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports Microsoft.Win32

Module tpPCMod
    ''' <summary>
    ''' LocationEnable is a String that holds "True" or "False", produced by CType of a Boolean.
    ''' RegisterDate is text as well. Both therefore pass through the Properties file unchanged.
    ''' </summary>
    Public Structure PCInfo_Rec
        Public ComputerName As String
        Public ProductNumber As String
        Public SerialNumber As String
        Public VersionNumber As String
        Public DateNumber As String
        Public ClientNumber As String
        Public FirstName As String
        Public LastName As String
        Public CompanyName As String
        Public RegisterDate As String
        Public EnableIDEntry As Boolean
        Public EnableInOut As Boolean
        Public EnableKeypad As Boolean
        Public EnableMinimize As Boolean
        Public EnableOnStartup As Boolean
        Public HotKey As Integer
        Public Password As String
        Public EnableMessaging As Boolean
        Public EnablePassword As Boolean
        Public EnableViewTrans As Boolean
        Public DisplayHours As Boolean
        Public Secure As Boolean
        Public Location As String
        Public LocationEnable As String
        Public ClockName As String
    End Structure
    Public Structure tpSystemInfo_Rec
        Dim SN As String
        Dim PrivateLabel As String
        Dim FirstName As String
        Dim LastName As String
        Dim Company As String
        Dim Address1 As String
        Dim Address2 As String
        Dim City As String
        Dim State As String
        Dim PostalCode As String
        Dim Country As String
        Dim Phone As String
        Dim Email As String
        Dim RegDate As Date
        Dim Eval As Boolean
        Dim DBVersion As Double
        Dim UserIDLength As Integer
        Dim Retail As Boolean
        Dim Std As Boolean
        Dim Pro As Boolean
        Dim Ent As Boolean
        Dim Australian As Boolean
        Dim RemoteDBPath As String
        Dim Location As String
    End Structure

    ''' <summary>
    ''' One badge slot filled by tpFilliButtonArray. UID -1 with an empty iButton marks a slot that
    ''' no CSV file filled.
    ''' </summary>
    Public Structure tpiButtonArray_Rec
        Dim UID As Integer
        Dim iButton As String
    End Structure

    Public Structure tpRemoteUser_Rec
        Dim Status As Integer
        Dim Exception As String
        Dim DisplayName As String
        Dim UserID As Integer
        Dim TransDate As Date
        Dim RegTotal As String
        Dim OT1Total As String
        Dim OT2Total As String
        Dim OT3Total As String
        Dim CompanyName As String
        Dim LocationName As String
        Dim DeptName As String
        Dim ShiftName As String
        Dim PayTypeName As String
    End Structure

    Public tpSysInfo As tpSystemInfo_Rec

    ''' <summary>
    ''' The one settings record shared by the routines below. tpGetPCOptions,
    ''' tpGetPCOptionsFromCloud, the two default setters and ValidatePCSerialNumber write into it,
    ''' and tpWritePCPropertiesFile saves it, so the order of those calls decides what ends up in
    ''' the file.
    ''' </summary>
    Public tpPC As PCInfo_Rec
    Public tpiButton As String
    Public tpPiButton As String
    Public tpProfileIdx As Double
    Public RunTime As Integer
    Public Const TPMinimize As Integer = 10000 '10 seconds
    Public tpSelectAll As Boolean
    Public btnINEnable As Boolean
    Public btnOUTEnable As Boolean
    Public btnViewEnable As Boolean
    Public btnClearEnable As Boolean

    Public tpDataPathTemp As String

    Public tpCloudPathTemp As String
    Public tpCloudEnabled As Boolean

    Public tpRemoteUser As tpRemoteUser_Rec

    Public Enum TPStatus
        ClockOut = 0
        ClockIn = 1
        PlusTime = 2
        MinusTime = 3
        PlusPay = 4
        MinusPay = 5
        OnSite = 6
        OffSite = 7
        BreakIN = 8
        BreakOUT = 9
        IgnoreIn = 10
        IgnoreOUT = 11
    End Enum

    ''' <summary>
    ''' The values match the indices that TPLoadTransTypes labels in tpTransTypes, up to 30 and
    ''' again at 69 and 70. Indices 31 to 68 have no member here.
    ''' </summary>
    Public Enum TPTransTypeValue
        None = 0
        Keypad = 1
        iButton = 2
        PC = 3
        Inserted = 4
        Modified = 5
        AutoLunch = 6
        ManualLunch = 7
        Vacation = 8
        VacationX = 9
        Sick = 10
        SickX = 11
        HolidayAuto = 12
        HolidayManual = 13
        CompTimeAuto = 14
        CompTimeManual = 15
        Unexecused = 16
        Other = 17
        None1 = 18
        None2 = 19
        Note = 20
        PayAddSub = 21
        RegularTime = 22
        BonusPenaltyTime = 23
        BonusPenaltyPay = 24
        Fingerprint = 25
        CellPhone = 26
        Extreme = 27
        PTO = 28
        JuryDuty = 29
        Bereavement = 30
        ExcessBreakTime = 69
        SalaryHours = 70
    End Enum
    ''' <summary>
    ''' Both enums hold the same two numbers, so Dash equals Blank and RedX equals Exception when
    ''' compared as integers.
    ''' </summary>
    Public Enum TP_TotalValues
        Dash = -1000000
        RedX = -1000001
    End Enum
    Public Enum TPTotalContants
        Blank = -1000000
        [Exception] = -1000001
    End Enum
    Public Structure TransTypeRec
        Dim ShortDescription As String
        Dim LongDescription As String
        Dim ForUseInInsertTime As Boolean
    End Structure
    ''' <summary>
    ''' This is an upper bound, not a length: tpTransTypes has 71 entries, 0 to 70, one per code up
    ''' to SalaryHours.
    ''' </summary>
    Public transTypeUpperBound As Integer = 70
    Public tpTransTypes(transTypeUpperBound) As TransTypeRec

    ''' <summary>
    ''' There are 2001 slots, 0 to 2000. tpFilliButtonArray puts each badge at the position of its
    ''' file in the cloud folder listing, so the filled slots can have gaps between them.
    ''' </summary>
    Public tpiButtonArray(2000) As tpiButtonArray_Rec

    ''' <summary>
    ''' Reads a secure Properties file into tpPC. It returns False when the file is missing or when
    ''' a value fails CBool or CInt, and in that case tpPC keeps every field set before the failing
    ''' line. It returns True when cloud mode is off and nothing is read, and also when
    ''' tpReadSecureFile reports failure.
    ''' </summary>
    Public Function tpGetPCOptionsFromCloud(ByVal F As String) As Boolean

        tpGetPCOptionsFromCloud = True

        ' Any exception below, including one from tpReadSecureFile, is caught and reported as
        ' False.
        Try
            If tpRegistryMod.tpDataPath.Cloud = True Then
                If System.IO.File.Exists(F) Then
                    Dim lineArr() As String

                    Dim mFileText As String = ""

                    'assumes that file exists.

                    If tpReadSecureFile(F, mFileText) Then
                        ' The writer ends every line with CR LF, so splitting on CR leaves a LF at
                        ' the start of each line after the first. The Trim of the field name
                        ' removes it; for example, LF + "HOTKEY" becomes "HOTKEY".
                        lineArr = mFileText.Split(ControlChars.Cr)

                        Dim i As Integer
                        Dim ColonIndex As Integer
                        Dim Field As String
                        Dim Value As String

                        For i = 0 To lineArr.GetUpperBound(0)
                            ColonIndex = lineArr(i).IndexOf(":")
                            ' At least two characters must come before the first colon. Lines
                            ' without a colon are skipped, including the empty piece after the
                            ' final CR LF.
                            If ColonIndex > 1 Then
                                Field = lineArr(i).Substring(0, ColonIndex)
                                Field = Field.Trim()
                                ' Only the first colon splits the line, so a value that contains
                                ' colons, such as a register date with a time, keeps them whole.
                                Value = lineArr(i).Substring(ColonIndex + 1)

                                ' Keys are matched exactly and in upper case. Keys with no case
                                ' here, such as SOFTWARE VERSION, are ignored.
                                Select Case Field
                                    Case "COMPUTER NAME"
                                        tpPC.ComputerName = Value.Trim()
                                    Case "PRODUCT NUMBER"
                                        tpPC.ProductNumber = Value.Trim()
                                    Case "SERIAL NUMBER"
                                        tpPC.SerialNumber = Value.Trim()
                                    Case "DATE NUMBER"
                                        tpPC.DateNumber = Value.Trim()
                                    Case "VERSION NUMBER"
                                        tpPC.VersionNumber = Value.Trim()
                                    Case "CLIENT NUMBER"
                                        tpPC.ClientNumber = Value.Trim()
                                    Case "FIRST NAME"
                                        tpPC.FirstName = Value.Trim()
                                    Case "LAST NAME"
                                        tpPC.LastName = Value.Trim()
                                    Case "COMPANY NAME"
                                        tpPC.CompanyName = Value.Trim()
                                    Case "REGISTER DATE"
                                        tpPC.RegisterDate = Value.Trim()
                                    Case "ENABLE ID ENTRY"
                                        tpPC.EnableIDEntry = CBool(Value.Trim())
                                    Case "ENABLE IN OUT"
                                        tpPC.EnableInOut = CBool(Value.Trim())
                                    Case "ENABLE KEYPAD"
                                        tpPC.EnableKeypad = CBool(Value.Trim())
                                    Case "ENABLE MINIMIZE"
                                        tpPC.EnableMinimize = CBool(Value.Trim())
                                    Case "ENABLE PASSWORD"
                                        tpPC.EnablePassword = CBool(Value.Trim())
                                    Case "ENABLE VIEW TRANS"
                                        tpPC.EnableViewTrans = CBool(Value.Trim())
                                    Case "ENABLE HOURS DISPLAY"
                                        tpPC.DisplayHours = CBool(Value.Trim())
                                    ' The text is kept as it stands, unconverted, so this key
                                    ' can't make the read fail.
                                    Case "ENABLE LOCATION"
                                        tpPC.LocationEnable = Value.Trim
                                    Case "ENABLE ONSTARTUP"
                                        tpPC.EnableOnStartup = CBool(Value.Trim())
                                    Case "LOCATION"
                                        tpPC.Location = Value.Trim()
                                    Case "CLOCK NAME"
                                        tpPC.ClockName = Value.Trim()
                                    Case "HOTKEY"
                                        tpPC.HotKey = CInt(Value.Trim())
                                    Case "SECURE"
                                        tpPC.Secure = CBool(Value.Trim())
                                    ' The password is stored under the key DWP, the same key
                                    ' tpWritePCPropertiesFile writes.
                                    Case "DWP"
                                        tpPC.Password = Value.Trim()
                                End Select
                            End If
                        Next

                    End If

                Else 'file not found
                    tpGetPCOptionsFromCloud = False
                    Exit Function

                End If
            End If

        Catch
            tpGetPCOptionsFromCloud = False
        End Try

    End Function

    ''' <summary>
    ''' Returns True only when cloud mode is on, CloudPCPath names an existing folder, and the
    ''' Properties file in it was read. Every other case, including an exception, gives False.
    ''' </summary>
    Public Function tpGetNewPCOptions() As Boolean

        tpGetNewPCOptions = False

        Try
            If tpRegistryMod.tpDataPath.Cloud = True Then

                Dim flnm As String
                flnm = tpRegistryMod.tpDataPath.CloudPCPath

                If System.IO.Directory.Exists(flnm) Then
                    flnm = System.IO.Path.Combine(flnm, "Properties")

                    If tpGetPCOptionsFromCloud(flnm) = True Then
                        tpGetNewPCOptions = True
                    End If

                End If
            End If


        Catch
            tpGetNewPCOptions = False
        End Try

    End Function

    ''' <summary>
    ''' Seeds a Properties file for a PC that has none. It acts only in cloud mode, only when
    ''' CloudPCPath exists, and only when the file does not, so existing settings are never
    ''' overwritten. The licence fields of tpPC are not touched and are written as they stand.
    ''' </summary>
    Public Sub tpWriteDefaultPCPropertiesFile()

        Dim flnm As String
        Dim fexists As Boolean

        If tpRegistryMod.tpDataPath.Cloud = True Then
            flnm = tpRegistryMod.tpDataPath.CloudPCPath

            If System.IO.Directory.Exists(flnm) Then
                flnm = System.IO.Path.Combine(flnm, "Properties")

                fexists = System.IO.File.Exists(flnm) 'file must not exist

                If Not fexists Then
                    'set some defaults
                    tpPC.ComputerName = tpRemoteTimeMod.tpGetComputerName()
                    tpPC.EnableIDEntry = True
                    tpPC.EnableInOut = True
                    tpPC.EnableKeypad = True
                    tpPC.EnableMinimize = False
                    tpPC.EnableViewTrans = False
                    tpPC.EnablePassword = False
                    tpPC.Password = ""
                    tpPC.HotKey = 0
                    tpPC.EnableMessaging = False
                    tpPC.DisplayHours = False
                    tpPC.ClockName = tpRemoteTimeMod.tpGetComputerName()
                    tpPC.Location = ""
                    ' CType of False to String gives "False", the same text that tpGetPCOptions
                    ' makes from the Boolean column.
                    tpPC.LocationEnable = CType(False, String)

                    tpWritePCPropertiesFile()
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Uses the same defaults as tpWriteDefaultPCPropertiesFile, except that the password is
    ''' switched on with a fixed value. It changes only tpPC, writes no file, and returns True on
    ''' every call.
    ''' </summary>
    Public Function tpSetDefaultPCProperties() As Boolean

        tpPC.ComputerName = tpRemoteTimeMod.tpGetComputerName()
        tpPC.EnableIDEntry = True
        tpPC.EnableInOut = True
        tpPC.EnableKeypad = True
        tpPC.EnableMinimize = False
        tpPC.EnableViewTrans = False
        tpPC.EnablePassword = True
        tpPC.Password = "12345678"
        tpPC.HotKey = 0
        tpPC.EnableMessaging = False
        tpPC.DisplayHours = False
        tpPC.ClockName = tpRemoteTimeMod.tpGetComputerName()
        tpPC.Location = ""
        tpPC.LocationEnable = CType(False, String)

        Return True

    End Function

    ''' <summary>
    ''' Copies a tbl2700 row into tpPC. The key parts and most Boolean flags are cast directly, so a
    ''' DBNull in any of them throws InvalidCastException. The nullable text columns and HotKey get
    ''' a default first, which is replaced only when the row holds a value.
    ''' </summary>
    Public Sub tpGetPCOptions(ByVal R As System.Data.DataRow)
        'set defaults 

        tpPC.ComputerName = CType(R("ComputerName"), String)
        tpPC.ProductNumber = CType(R("ProductNumber"), String)
        tpPC.SerialNumber = CType(R("SerialNumber"), String)
        tpPC.DateNumber = CType(R("DateNumber"), String)
        tpPC.VersionNumber = CType(R("VersionNumber"), String)
        tpPC.ClientNumber = CType(R("ClientNumber"), String)
        tpPC.FirstName = ""
        If Not (IsDBNull(R("FirstName"))) Then
            tpPC.FirstName = CType(R("FirstName"), String)
        End If
        tpPC.LastName = ""
        If Not (IsDBNull(R("LastName"))) Then
            tpPC.LastName = CType(R("LastName"), String)
        End If
        tpPC.CompanyName = ""
        If Not (IsDBNull(R("CompanyName"))) Then
            tpPC.CompanyName = CType(R("CompanyName"), String)
        End If
        ' A null RegisterDate becomes the current time as text.
        tpPC.RegisterDate = CType(Now, String)
        If Not (IsDBNull(R("RegisterDate"))) Then
            tpPC.RegisterDate = CType(R("RegisterDate"), String)
        End If
        tpPC.EnableIDEntry = CType(R("EnableIDEntry"), Boolean)
        tpPC.EnableInOut = CType(R("EnableInOut"), Boolean)
        tpPC.EnableKeypad = CType(R("EnableKeypad"), Boolean)
        tpPC.EnableMinimize = CType(R("EnableMinimize"), Boolean)
        tpPC.EnableViewTrans = CType(R("EnableViewTransactions"), Boolean)
        tpPC.EnableOnStartup = CType(R("EnableOnStartup"), Boolean)
        tpPC.EnablePassword = CType(R("EnablePassword"), Boolean)
        tpPC.Password = ""
        If Not (IsDBNull(R("Password"))) Then
            tpPC.Password = CType(R("Password"), String)
        End If
        tpPC.HotKey = 0
        If Not (IsDBNull(R("HotKey"))) Then
            tpPC.HotKey = CType(R("HotKey"), Integer)
        End If
        tpPC.EnableMessaging = CType(R("EnableMessaging"), Boolean)
        tpPC.DisplayHours = CType(R("EnableHoursDisplay"), Boolean)
        ' ClockName defaults to the computer name just taken from the row.
        tpPC.ClockName = tpPC.ComputerName
        If Not (IsDBNull(R("ClockName"))) Then
            tpPC.ClockName = CType(R("ClockName"), String)
        End If
        ' The default location name comes from the main database. Scalar gives Nothing when no
        ' location is marked DefaultLocation, and a non-null Location in the row replaces the
        ' default either way.
        Dim taLocation As New TPDataSetTableAdapters.tblLocationTableAdapter()
        tpPC.Location = taLocation.GetDefaultLocationName() 'Default to Default Location
        If Not (IsDBNull(R("Location"))) Then
            tpPC.Location = CType(R("Location"), String)
        End If
        ' The Boolean column becomes "True" or "False" text, the same form the Properties file
        ' carries.
        tpPC.LocationEnable = CType(R("EnableLocation"), String)

    End Sub

    ''' <summary>
    ''' Rebuilds tpTransTypes. Every entry is cleared first, so ForUseInInsertTime is True only
    ''' where set below: 7, 9, 11, 13, 15, 16, 22, 28, 29, 30 and 70.
    ''' </summary>
    Public Function TPLoadTransTypes() As Boolean

        Dim I As Integer

        For I = 0 To transTypeUpperBound
            tpTransTypes(I).ShortDescription = Nothing
            tpTransTypes(I).LongDescription = Nothing
            tpTransTypes(I).ForUseInInsertTime = False
        Next I

        tpTransTypes(0).ShortDescription = "None"
        tpTransTypes(0).LongDescription = "None"

        tpTransTypes(1).ShortDescription = "Keypad"
        tpTransTypes(1).LongDescription = "Transaction generated by user using numeric keypad on station."

        tpTransTypes(2).ShortDescription = "iButton"
        tpTransTypes(2).LongDescription = "Transaction generated using an iButton"

        tpTransTypes(3).ShortDescription = "PC"
        tpTransTypes(3).LongDescription = "Generated using numeric keypad on ZalvaRex PC"

        tpTransTypes(4).ShortDescription = "Inserted"
        tpTransTypes(4).LongDescription = "Transaction was inserted in Transaction Manager"

        tpTransTypes(5).ShortDescription = "Modified"
        tpTransTypes(5).LongDescription = "Transaction was modified"

        tpTransTypes(6).ShortDescription = "Lunch (Auto)"
        tpTransTypes(6).LongDescription = "Transaction was inserted using Auto-Lunch"

        tpTransTypes(7).ShortDescription = "Lunch (Manual)"
        tpTransTypes(7).LongDescription = "Transaction was manually inserted as a Lunch transaction"
        tpTransTypes(7).ForUseInInsertTime = True

        ' Short descriptions repeat in pairs (8 and 9, 10 and 11, 12 and 13), so the text alone
        ' can't tell the two apart. In each pair only the second, odd entry is offered for
        ' inserting time.
        tpTransTypes(8).ShortDescription = "Vacation"
        tpTransTypes(8).LongDescription = "This transaction type should not occur"

        tpTransTypes(9).ShortDescription = "Vacation"
        tpTransTypes(9).LongDescription = ""
        tpTransTypes(9).ForUseInInsertTime = True

        tpTransTypes(10).ShortDescription = "Sick"
        tpTransTypes(10).LongDescription = ""

        tpTransTypes(11).ShortDescription = "Sick"
        tpTransTypes(11).LongDescription = ""
        tpTransTypes(11).ForUseInInsertTime = True

        tpTransTypes(12).ShortDescription = "Holiday"
        tpTransTypes(12).LongDescription = ""

        tpTransTypes(13).ShortDescription = "Holiday"
        tpTransTypes(13).LongDescription = ""
        tpTransTypes(13).ForUseInInsertTime = True

        tpTransTypes(14).ShortDescription = "Comp Time (Auto)"
        tpTransTypes(14).LongDescription = ""

        tpTransTypes(15).ShortDescription = "Comp Time (Manual)"
        tpTransTypes(15).LongDescription = ""
        tpTransTypes(15).ForUseInInsertTime = True

        tpTransTypes(16).ShortDescription = "Unexcused (Manual)"
        tpTransTypes(16).LongDescription = ""
        tpTransTypes(16).ForUseInInsertTime = True

        tpTransTypes(17).ShortDescription = "Other"
        tpTransTypes(17).LongDescription = ""

        tpTransTypes(18).ShortDescription = "None"
        tpTransTypes(18).LongDescription = ""

        tpTransTypes(19).ShortDescription = "None"
        tpTransTypes(19).LongDescription = ""

        tpTransTypes(20).ShortDescription = "Note/Comment"
        tpTransTypes(20).LongDescription = ""

        tpTransTypes(21).ShortDescription = "Pay (Add/Subtract)"
        tpTransTypes(21).LongDescription = ""

        tpTransTypes(22).ShortDescription = "Regular Time"
        tpTransTypes(22).LongDescription = ""
        tpTransTypes(22).ForUseInInsertTime = True

        tpTransTypes(23).ShortDescription = "Bonus/Penalty Time"
        tpTransTypes(23).LongDescription = ""

        tpTransTypes(24).ShortDescription = "Bonus/Penalty Pay"
        tpTransTypes(24).LongDescription = ""

        tpTransTypes(25).ShortDescription = "Fingerprint"
        tpTransTypes(25).LongDescription = ""

        tpTransTypes(26).ShortDescription = "Cell Phone"
        tpTransTypes(26).LongDescription = ""

        tpTransTypes(27).ShortDescription = "Extreme"
        tpTransTypes(27).LongDescription = ""

        tpTransTypes(28).ShortDescription = "Personal Time Off"
        tpTransTypes(28).LongDescription = ""
        tpTransTypes(28).ForUseInInsertTime = True

        tpTransTypes(29).ShortDescription = "Jury Duty"
        tpTransTypes(29).LongDescription = ""
        tpTransTypes(29).ForUseInInsertTime = True

        tpTransTypes(30).ShortDescription = "Bereavement"
        tpTransTypes(30).LongDescription = ""
        tpTransTypes(30).ForUseInInsertTime = True

        tpTransTypes(31).ShortDescription = "None"
        tpTransTypes(31).LongDescription = ""

        tpTransTypes(32).ShortDescription = "None"
        tpTransTypes(32).LongDescription = ""

        tpTransTypes(33).ShortDescription = "None"
        tpTransTypes(33).LongDescription = "None"

        ' Entries 34 to 64 repeat types 1 to 31 with "(Mod)" added, each at its index plus 33; for
        ' example, 36 is PC (3). None of them is offered for inserting time.
        tpTransTypes(34).ShortDescription = "Keypad (Mod)"
        tpTransTypes(34).LongDescription = "Transaction generated by user using numeric keypad on station. (Mod)"

        tpTransTypes(35).ShortDescription = "iButton (Mod)"
        tpTransTypes(35).LongDescription = "Transaction generated using an iButton (Mod)"

        tpTransTypes(36).ShortDescription = "PC (Mod)"
        tpTransTypes(36).LongDescription = "Generated using numeric keypad on ZalvaRex PC (Mod)"

        tpTransTypes(37).ShortDescription = "Inserted In (Mod)"
        tpTransTypes(37).LongDescription = "Transaction was inserted in Transaction Manager (Mod)"

        tpTransTypes(38).ShortDescription = "Modified Out (Mod)"
        tpTransTypes(38).LongDescription = "Transaction was modified (Mod)"

        tpTransTypes(39).ShortDescription = "Lunch (Auto) (Mod)"
        tpTransTypes(39).LongDescription = "Transaction was inserted using Auto-Lunch (Mod)"

        tpTransTypes(40).ShortDescription = "Lunch (Manual) (Mod)"
        tpTransTypes(40).LongDescription = "Transaction was manually inserted as a Lunch transaction (Mod)"

        tpTransTypes(41).ShortDescription = "Vacation (Mod)"
        tpTransTypes(41).LongDescription = "This transaction type should not occur (Mod)"

        tpTransTypes(42).ShortDescription = "Vacation (Mod)"
        tpTransTypes(42).LongDescription = " (Mod)"

        tpTransTypes(43).ShortDescription = "Sick (Mod)"
        tpTransTypes(43).LongDescription = " (Mod)"

        tpTransTypes(44).ShortDescription = "Sick (Mod)"
        tpTransTypes(44).LongDescription = " (Mod)"

        tpTransTypes(45).ShortDescription = "Holiday (Mod)"
        tpTransTypes(45).LongDescription = " (Mod)"

        tpTransTypes(46).ShortDescription = "Holiday (Mod)"
        tpTransTypes(46).LongDescription = " (Mod)"

        tpTransTypes(47).ShortDescription = "Comp Time (Auto) (Mod)"
        tpTransTypes(47).LongDescription = " (Mod)"

        tpTransTypes(48).ShortDescription = "Comp Time (Manual) (Mod)"
        tpTransTypes(48).LongDescription = " (Mod)"

        tpTransTypes(49).ShortDescription = "Unexcused (Manual) (Mod)"
        tpTransTypes(49).LongDescription = " (Mod)"

        tpTransTypes(50).ShortDescription = "Other (Mod)"
        tpTransTypes(50).LongDescription = " (Mod)"

        tpTransTypes(51).ShortDescription = "None (Mod)"
        tpTransTypes(51).LongDescription = " (Mod)"

        tpTransTypes(52).ShortDescription = "None (Mod)"
        tpTransTypes(52).LongDescription = " (Mod)"

        tpTransTypes(53).ShortDescription = "Note/Comment (Mod)"
        tpTransTypes(53).LongDescription = " (Mod)"

        tpTransTypes(54).ShortDescription = "Pay (Add/Subtract) (Mod)"
        tpTransTypes(54).LongDescription = " (Mod)"

        tpTransTypes(55).ShortDescription = "Regular Time (Mod)"
        tpTransTypes(55).LongDescription = " (Mod)"

        tpTransTypes(56).ShortDescription = "Bonus/Penalty Time (Mod)"
        tpTransTypes(56).LongDescription = " (Mod)"

        tpTransTypes(57).ShortDescription = "Bonus/Penalty Pay (Mod)"
        tpTransTypes(57).LongDescription = " (Mod)"

        tpTransTypes(58).ShortDescription = "Fingerprint (Mod)"
        tpTransTypes(58).LongDescription = " (Mod)"

        tpTransTypes(59).ShortDescription = "Cell Phone (Mod)"
        tpTransTypes(59).LongDescription = " (Mod)"

        tpTransTypes(60).ShortDescription = "Extreme (Mod)"
        tpTransTypes(60).LongDescription = " (Mod)"

        tpTransTypes(61).ShortDescription = "Personal Time (Mod)"
        tpTransTypes(61).LongDescription = " (Mod)"

        tpTransTypes(62).ShortDescription = "Jury Duty (Mod)"
        tpTransTypes(62).LongDescription = " (Mod)"

        tpTransTypes(63).ShortDescription = "Bereavement (Mod)"
        tpTransTypes(63).LongDescription = " (Mod)"

        tpTransTypes(64).ShortDescription = "None (Mod)"
        tpTransTypes(64).LongDescription = " (Mod)"

        tpTransTypes(65).ShortDescription = "Inserted Pay Amount"
        tpTransTypes(65).LongDescription = "Inserted Pay Amount"

        tpTransTypes(66).ShortDescription = "Inserted Time Amount"
        tpTransTypes(66).LongDescription = "Inserted Time Amount"

        tpTransTypes(67).ShortDescription = "Inserted Out (Mod)"
        tpTransTypes(67).LongDescription = "Transaction Out was inserted in Transaction Manager (Mod)"

        tpTransTypes(68).ShortDescription = "Inserted In (Mod)"
        tpTransTypes(68).LongDescription = "Transaction In was inserted in Transaction Manager (Mod)"

        tpTransTypes(69).ShortDescription = "Excess Break Time"
        tpTransTypes(69).LongDescription = "Excess Break Time"

        tpTransTypes(70).ShortDescription = "Salary Hours"
        tpTransTypes(70).LongDescription = "Inserted Salary Hours for the pay period"
        tpTransTypes(70).ForUseInInsertTime = True

    End Function

    ''' <summary>
    ''' Adds Location to tbl2700, then EnableLocation, ClockName, SecureTransactions and Cloud, each
    ''' statement on its own connection. A failing statement, as when its columns already exist, is
    ''' swallowed, and the second statement still runs after a failed first one.
    ''' </summary>
    Public Sub tpUpdateNetworkDatabase()
        Dim cmd As OleDb.OleDbCommand
        Dim cn As OleDbConnection
        Dim strCreate As String

        Try
            cn = New OleDbConnection(My.Settings.tpNetworkConnectionString)
            cn.Open()
            strCreate = "ALTER TABLE tbl2700 ADD COLUMN [Location] TEXT(30)"
            cmd = New OleDbCommand(strCreate, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn.Dispose()
        Catch ex As Exception
            If cn IsNot Nothing Then cn.Dispose()
        End Try

        Try
            cn = New OleDbConnection(My.Settings.tpNetworkConnectionString)
            cn.Open()
            ' The four columns share one statement, so a single error here leaves the outcome of
            ' all four to that one command.
            strCreate = "ALTER TABLE tbl2700 ADD COLUMN [EnableLocation] YESNO, [ClockName] TEXT(30), [SecureTransactions] YESNO, [Cloud] YESNO"
            cmd = New OleDbCommand(strCreate, cn)
            cmd.ExecuteNonQuery()
            cn.Close()
            cn.Dispose()
        Catch ex As Exception
            If cn IsNot Nothing Then cn.Dispose()
        End Try


    End Sub

    Public Function GetSoftwareVersion() As String
        Dim thisAssembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
        Dim name As System.Reflection.AssemblyName = thisAssembly.GetName()
        Return name.Version.Major & "." & name.Version.Minor & "." & name.Version.Build
    End Function

    ''' <summary>
    ''' Reloads tpiButtonArray from the CSV files in CloudPath, reading only the first record of
    ''' each. When the third field is numeric, it becomes the UID and the fourth field becomes the
    ''' badge.
    ''' </summary>
    Public Sub tpFilliButtonArray()
        Dim cbFiles() As String

        Dim i As Integer

        ' Resets all 2001 slots, so a slot without a readable file reads as empty with UID -1.
        For i = 0 To 2000
            tpiButtonArray(i).iButton = ""
            tpiButtonArray(i).UID = -1
        Next

        ' The slot index used below is the file's position among all files in the folder, CSV or
        ' not.
        cbFiles = IO.Directory.GetFiles(tpRegistryMod.tpDataPath.CloudPath)
        For i = 0 To cbFiles.GetUpperBound(0)
            Dim mFile As String
            mFile = cbFiles(i)

            Dim pKey As String
            pKey = IO.Path.GetFileName(mFile)
            pKey = UCase(pKey)

            ' The name is upper-cased first, so .csv and .CSV both match. Contains also accepts a
            ' name with .CSV somewhere before its end.
            If pKey.Contains(".CSV") Then
                ' This test runs on the full path and is case-sensitive. Matching files are
                ' deleted instead of read, and an error from that delete is not caught in this
                ' routine.
                If Not mFile.Contains("conflicted") Then
                    Try
                        Dim MyReader As _
                        New Microsoft.VisualBasic.FileIO.TextFieldParser(mFile)
                        MyReader.TextFieldType = FileIO.FieldType.Delimited
                        MyReader.Delimiters = New String() {","}
                        MyReader.HasFieldsEnclosedInQuotes = True
                        Dim currentRow As String()
                        Try
                            currentRow = MyReader.ReadFields()
                            ' An empty file, a first line with fewer than four fields, or a slot
                            ' index past 2000 throws here. The outer Catch swallows it and the
                            ' slot stays empty.
                            If IsNumeric(currentRow(2)) Then
                                ' Val turns the numeric text into a number that is stored as an
                                ' Integer; for example, "0042" gives 42.
                                tpiButtonArray(i).UID = Val(currentRow(2))
                                tpiButtonArray(i).iButton = currentRow(3).Trim()
                            End If
                        Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                        Finally
                            ' Closing in Finally releases the file even when its first line is
                            ' malformed.
                            MyReader.Close()
                        End Try
                    Catch

                    End Try
                Else
                    System.IO.File.Delete(mFile)
                End If
            End If

        Next

    End Sub

    ''' <summary>
    ''' Builds CloudPath\ZalvaRex_PC\pc&lt;computer name&gt;, creating each missing level, and sets
    ''' CloudPCPath only when every step succeeds. With cloud mode off or a blank CloudPath,
    ''' CloudPCPath keeps its previous value. Errors are swallowed.
    ''' </summary>
    Public Sub tpSetupPCCloudDirectory()
        Try
            ' And does not short-circuit, so CloudPath.Trim() runs even with cloud mode off. A
            ' Nothing CloudPath then throws, and the Catch leaves CloudPCPath as it was.
            If tpRegistryMod.tpDataPath.Cloud = True And _
            tpRegistryMod.tpDataPath.CloudPath.Trim() <> "" Then
                Dim flnm As String
                Dim cn As String

                flnm = tpRegistryMod.tpDataPath.CloudPath

                If Not System.IO.Directory.Exists(flnm) Then
                    System.IO.Directory.CreateDirectory(flnm)
                End If

                flnm = flnm & "\ZalvaRex_PC"

                If Not System.IO.Directory.Exists(flnm) Then
                    System.IO.Directory.CreateDirectory(flnm)
                End If

                cn = tpRemoteTimeMod.tpGetComputerName()
                ' For example, a computer named FRONTDESK gives CloudPath\ZalvaRex_PC\pcFRONTDESK.
                flnm = flnm & "\pc" & cn

                If Not System.IO.Directory.Exists(flnm) Then
                    System.IO.Directory.CreateDirectory(flnm)
                End If

                tpRegistryMod.tpDataPath.CloudPCPath = flnm

            End If

        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Checks the licence in cloud mode against the shared PCL file, whose lines are "computer
    ''' name,key". Every path that returns gives True. Cancel in the serial number dialog stops the
    ''' whole program through End rather than returning False.
    ''' </summary>
    Public Function tpCheckPCLicenseCloud() As Boolean
        Dim flnm As String
        Dim cn As String

        Dim fexists As Boolean
        Dim ret As Boolean


        Dim dia As DiaSerialNumber

        Dim lineArr() As String
        Dim dLine() As String

        Dim ErrMsg As String

        Dim tpSN() As String

        tpCheckPCLicenseCloud = False

        flnm = ""
        cn = tpRemoteTimeMod.tpGetComputerName()

        ' The ZalvaRex_PC folder is created here even if tpSetupPCCloudDirectory has not run.
        ' CloudPCPath, used below, is set only by that routine.
        flnm = tpRegistryMod.tpDataPath.CloudPath & "\ZalvaRex_PC"

        If Not System.IO.Directory.Exists(flnm) Then
            System.IO.Directory.CreateDirectory(flnm)
        End If

        ' PCL sits in the shared ZalvaRex_PC folder, used by all PCs, unlike the per-PC Properties
        ' file under CloudPCPath.
        flnm = flnm & "\PCL"
        ret = False

        fexists = System.IO.File.Exists(flnm)

        If fexists Then
            ' ReadAllLines accepts CR LF, CR or LF line endings.
            lineArr = System.IO.File.ReadAllLines(flnm)

            Dim I2 As Integer
            ' The first line whose trimmed name equals the computer name, case-sensitively,
            ' decides. Each of its branches returns or ends the program, so later duplicates are
            ' never read.
            For I2 = 0 To lineArr.GetUpperBound(0)
                dLine = lineArr(I2).Split(",")
                If dLine(0).Trim() = cn Then
                    'computer name found
                    ErrMsg = ""
                    ' On success ValidatePCSerialNumber has already stored the five untrimmed
                    ' slices in tpPC. The split below stores them again, taken from the text
                    ' between hyphens and trimmed.
                    ErrMsg = ValidatePCSerialNumber(dLine(1).Trim())
                    If ErrMsg = "Valid" Then
                        tpSN = dLine(1).Split("-")
                        tpPC.ProductNumber = tpSN(0).Trim()
                        tpPC.SerialNumber = tpSN(1).Trim()
                        tpPC.DateNumber = tpSN(2).Trim()
                        tpPC.VersionNumber = tpSN(3).Trim()
                        tpPC.ClientNumber = CType((tpSN(4).Trim()), String)
                        Return True
                    ElseIf ErrMsg = "Eval" Then
                        ' For an evaluation or rejected key, the PC's saved options are loaded
                        ' into tpPC first, so the Properties file rewritten after the dialog keeps
                        ' them.
                        tpGetPCOptionsFromCloud(tpRegistryMod.tpDataPath.CloudPCPath & "\Properties")
                        dia = New DiaSerialNumber()
                        dia.ShowDialog()
                        dia.Dispose()
                        ' Cancel ends the program through End. Any other result saves tpPC to the
                        ' Properties file and counts as licensed.
                        If dia.DialogResult = DialogResult.Cancel Then
                            End
                        Else
                            tpWritePCPropertiesFile()
                            Return True
                        End If

                    ElseIf ErrMsg = "Invalid" Then
                        ' Handled the same way as the Eval branch above.
                        tpGetPCOptionsFromCloud(tpRegistryMod.tpDataPath.CloudPCPath & "\Properties")
                        dia = New DiaSerialNumber()
                        dia.ShowDialog()
                        dia.Dispose()
                        If dia.DialogResult = DialogResult.Cancel Then
                            End
                        Else
                            tpWritePCPropertiesFile()
                            Return True
                        End If
                    End If
                End If
            Next

            'computer name not found, open Serial Number Dialog
            dia = New DiaSerialNumber()
            ' Reached only when no line names this PC. After the dialog, the New marker is written
            ' instead of Properties.
            dia.ShowDialog()
            dia.Dispose()
            If dia.DialogResult = DialogResult.Cancel Then
                End
            Else
                tpWriteCloudNewFile()
                Return True
            End If

        Else 'file didn't exist
            ' With no PCL yet, this seeds Properties with defaults if the file is absent and reads
            ' them back into tpPC. It then asks for a key and, on success, writes both the New
            ' marker and Properties.
            tpWriteDefaultPCPropertiesFile()
            tpGetPCOptionsFromCloud(tpRegistryMod.tpDataPath.CloudPCPath & "\Properties")
            dia = New DiaSerialNumber()
            dia.ShowDialog()
            dia.Dispose()
            If dia.DialogResult = DialogResult.Cancel Then
                End
            Else
                tpWriteCloudNewFile()
                tpWritePCPropertiesFile()
                Return True
            End If
        End If

    End Function

    ''' <summary>
    ''' The "New" file in ZalvaRex_PC\Temp is always empty; only its existence carries meaning.
    ''' </summary>
    Public Sub tpWriteCloudNewFile()
        Dim flnm As String

        ' Path.Combine lets CloudPath end with or without a backslash.
        flnm = System.IO.Path.Combine(tpRegistryMod.tpDataPath.CloudPath, "ZalvaRex_PC")

        If Not System.IO.Directory.Exists(flnm) Then
            System.IO.Directory.CreateDirectory(flnm)
        End If

        flnm = System.IO.Path.Combine(flnm, "Temp")

        If Not System.IO.Directory.Exists(flnm) Then
            System.IO.Directory.CreateDirectory(flnm)
        End If

        flnm = System.IO.Path.Combine(flnm, "New")

        If System.IO.File.Exists(flnm) Then
            System.IO.File.Delete(flnm)
        End If

        ' Writing an empty string creates a zero-length file.
        System.IO.File.WriteAllText(flnm, "")

    End Sub

    ''' <summary>
    ''' Returns "Valid", "Eval" or "Invalid". The key must have at least 27 characters, read as five
    ''' fixed slices at 0, 5, 11, 17 and 22; the characters between the slices are not checked. A
    ''' shorter key throws inside the Try and becomes "Invalid". Only a valid key writes its parts
    ''' into tpPC.
    ''' </summary>
    Public Function ValidatePCSerialNumber(ByVal SN As String) As String
        Dim days As Integer
        Dim tp11 As String
        Dim tp12 As String
        Dim tp13 As String
        Dim tp14 As String
        Dim tp15 As String
        Dim cnt As Integer

        Dim Hash1 As String
        Dim Hash2 As String

        Dim tpHash As String

        Dim dif As Integer

        ValidatePCSerialNumber = "Valid"

        Try
            ' All five slices are taken before the prefix is checked, so even an "Eval" key needs
            ' the full length.
            tp11 = SN.Substring(0, 4)
            tp12 = SN.Substring(5, 5)
            tp13 = SN.Substring(11, 5)
            tp14 = SN.Substring(17, 4)
            tp15 = SN.Substring(22, 5)

            ' Each accepted prefix sets days, the gap checked at the end between two letters of
            ' the fifth part. "Eval" returns at once, skipping every other check.
            Select Case tp11
                Case "2701"
                    days = 2
                Case "2705"
                    days = 3
                Case "2710"
                    days = 4
                Case "2725"
                    days = 5
                Case "2750"
                    days = 6
                Case "Eval"
                    ValidatePCSerialNumber = "Eval"
                    Exit Function
                Case Else
                    ValidatePCSerialNumber = "Invalid"
                    Exit Function
            End Select

            ' The second part must be numeric because it is multiplied below.
            If Not (IsNumeric(tp12)) Then
                ValidatePCSerialNumber = "Invalid"
                Exit Function
            End If

            ' The first character of the third part is a month letter, A to L for 01 to 12. Any
            ' other character makes the key "Invalid".
            tpHash = tp13.Substring(0, 1)

            Select Case tpHash
                Case "A"
                    tpHash = "01"
                Case "B"
                    tpHash = "02"
                Case "C"
                    tpHash = "03"
                Case "D"
                    tpHash = "04"
                Case "E"
                    tpHash = "05"
                Case "F"
                    tpHash = "06"
                Case "G"
                    tpHash = "07"
                Case "H"
                    tpHash = "08"
                Case "I"
                    tpHash = "09"
                Case "J"
                    tpHash = "10"
                Case "K"
                    tpHash = "11"
                Case "L"
                    tpHash = "12"
                Case Else
                    ValidatePCSerialNumber = "Invalid"
                    Exit Function
            End Select

            ' Builds "20" + characters 3-4 + "-" + month + "-" + characters 1-2. For example,
            ' third part "C1524" gives "2024-03-15", which IsDate must accept, so a day such as 31
            ' with month B fails.
            tpHash = tpHash & "-" & tp13.Substring(1, 2)

            tpHash = "20" & tp13.Substring(3, 2) & "-" & tpHash

            If Not (IsDate(tpHash)) Then
                ValidatePCSerialNumber = "Invalid"
                Exit Function
            End If

            ' Multiplies characters 1-4 of the third part by the second part. The result is at
            ' most 9999 × 99999, which fits in an Integer. A non-numeric slice throws and gives
            ' "Invalid".
            cnt = CType(tp13.Substring(1, 4), Integer) * CType(tp12, Integer)
            tpHash = cnt.ToString()
            ' Keeps the last three digits. A product under 100 has fewer than three, so Substring
            ' throws and the key becomes "Invalid".
            tpHash = tpHash.Substring(tpHash.Length - 3, 3)

            If tp14.Substring(0, 1) <> "T" Then
                ValidatePCSerialNumber = "Invalid"
                Exit Function
            End If

            ' The fourth part must be "T" followed by exactly those three digits; for example, a
            ' product of 1500 needs "T500".
            If tpHash.PadLeft(3, "0"c) <> tp14.Substring(1, 3) Then
                ValidatePCSerialNumber = "Invalid"
                Exit Function
            End If

            Hash1 = tp15.Substring(1, 1)
            Hash2 = tp15.Substring(4, 1)

            ' Characters 1 and 4 of the fifth part must both be non-numeric, and the character
            ' code of the second minus that of the first must equal days. For example, "B" then
            ' "D" gives 2.
            If Not (IsNumeric(Hash1)) And Not (IsNumeric(Hash2)) Then
                dif = Asc(Hash2) - Asc(Hash1)

                If dif <> days Then
                    ValidatePCSerialNumber = "Invalid"
                    Exit Function
                End If

            Else
                ValidatePCSerialNumber = "Invalid"
                Exit Function
            End If

            ' Stores the raw, untrimmed slices and blanks the registration fields, so names,
            ' company and register date read from elsewhere are lost at this point.
            tpPC.ProductNumber = tp11
            tpPC.SerialNumber = tp12
            tpPC.DateNumber = tp13
            tpPC.VersionNumber = tp14
            tpPC.ClientNumber = tp15
            tpPC.FirstName = ""
            tpPC.LastName = ""
            tpPC.CompanyName = ""
            tpPC.RegisterDate = ""

        Catch
            ValidatePCSerialNumber = "Invalid"

        End Try
    End Function

    ''' <summary>
    ''' Writes tpPC to CloudPCPath\Properties through tpWriteSecureFile and returns that call's
    ''' result. With cloud mode off nothing is written and the result is False. The lines use the
    ''' format that tpGetPCOptionsFromCloud reads back.
    ''' </summary>
    Public Function tpWritePCPropertiesFile() As Boolean

        Dim flnm As String
        Dim mData As String

        tpWritePCPropertiesFile = False

        If tpRegistryMod.tpDataPath.Cloud = True Then
            flnm = tpRegistryMod.tpDataPath.CloudPCPath

            ' CreateDirectory also creates any missing parent folders of CloudPCPath.
            If Not System.IO.Directory.Exists(flnm) Then
                System.IO.Directory.CreateDirectory(flnm)
            End If

            ' Booleans concatenate as "True" or "False", which CBool reads back. Every line ends
            ' with CR LF, including the last.
            mData = "COMPUTER NAME: " & tpPC.ComputerName & vbCrLf & _
                "PRODUCT NUMBER: " & tpPC.ProductNumber & vbCrLf & _
                "SERIAL NUMBER: " & tpPC.SerialNumber & vbCrLf & _
                "DATE NUMBER: " & tpPC.DateNumber & vbCrLf & _
                "VERSION NUMBER: " & tpPC.VersionNumber & vbCrLf & _
                "CLIENT NUMBER: " & tpPC.ClientNumber & vbCrLf & _
                "FIRST NAME: " & tpPC.FirstName & vbCrLf & _
                "LAST NAME: " & tpPC.LastName & vbCrLf & _
                "COMPANY NAME:" & tpPC.CompanyName & vbCrLf & _
                "REGISTER DATE: " & tpPC.RegisterDate & vbCrLf & _
                "ENABLE ID ENTRY: " & tpPC.EnableIDEntry & vbCrLf & _
                "ENABLE IN OUT: " & tpPC.EnableInOut & vbCrLf & _
                "ENABLE KEYPAD: " & tpPC.EnableKeypad & vbCrLf & _
                "ENABLE MINIMIZE: " & tpPC.EnableMinimize & vbCrLf & _
                "ENABLE MESSAGING: " & tpPC.EnableMessaging & vbCrLf & _
                "ENABLE ONSTARTUP: " & tpPC.EnableOnStartup & vbCrLf & _
                "ENABLE VIEW TRANS: " & tpPC.EnableViewTrans & vbCrLf & _
                "ENABLE HOURS DISPLAY: " & tpPC.DisplayHours & vbCrLf & _
                "ENABLE LOCATION: " & tpPC.LocationEnable & vbCrLf & _
                "ENABLE PASSWORD: " & tpPC.EnablePassword & vbCrLf & _
                "SECURE: " & tpPC.Secure & vbCrLf & _
                "HOTKEY: " & tpPC.HotKey & vbCrLf & _
                "LOCATION: " & tpPC.Location & vbCrLf & _
                "CLOCK NAME: " & tpPC.ClockName & vbCrLf & _
                "DWP: " & tpPC.Password & vbCrLf & _
                "SOFTWARE VERSION: " & GetSoftwareVersion() & vbCrLf

            flnm = IO.Path.Combine(flnm, "Properties")
            tpWritePCPropertiesFile = tpWriteSecureFile(flnm, mData)
        End If

    End Function
    ''' <summary>
    ''' Points the network connection setting at tpNetwork.mdb under the data root, copying the
    ''' application's database there when none exists, and saves the setting. It then applies, in
    ''' order, each schema step from 4.1 to 4.5 whose number is above the stored DBVersion.
    ''' </summary>
    Public Sub UpdatetpNetworkDatabase()
        Dim tpSys As New dstpNetworkTableAdapters.tblSysTableAdapter()
        Dim DBVersion As String

        Dim cmd As OleDb.OleDbCommand
        Dim strCreate As String
        Dim cn As OleDbConnection

        Dim NewPath As String

        NewPath = IO.Path.Combine(tpRegistryMod.tpDataPath.Root, "tpNetwork.mdb")
        My.Settings.Item("tpNetworkConnectionString") = TPChangeDatabaseDataSource(CStr(My.Settings.Item("tpNetworkConnectionString")), NewPath)
        If Not IO.File.Exists(NewPath) Then
            ' The copy happens only when the file is missing, so an existing database keeps its
            ' data.
            IO.File.Copy(tpUtilityMod.tpAppPath.Root & "\Database\tpNetwork.mdb", NewPath)
        End If
        ' tpSys was created before the setting changed, so its Connection still carries the old
        ' string. Without this line, the version reads and writes below would go to the previous
        ' database.
        tpSys.Connection.ConnectionString = CStr(My.Settings.Item("tpNetworkConnectionString"))
        ' Saving persists the new connection string, so later runs open the same file.
        My.Settings.Save()

        Try
            DBVersion = tpSys.GetDBVersion()
        Catch ex As Exception
        End Try

        ' GetDBVersion gives Nothing when tblSys has no row or a null version, and CDbl of Nothing
        ' is 0, so in that case this step runs.
        If CDbl(tpSys.GetDBVersion()) < 4.1 Then
            Try
                cn = New OleDbConnection(My.Settings.tpNetworkConnectionString)
                cn.Open()
                strCreate = "CREATE TABLE tbl4520 ([PKey] COUNTER PRIMARY KEY UNIQUE, [LogicalName] TEXT(30), " & _
                            "[SerialNumber] TEXT(12), [CompanyName] TEXT(30), [MfgDateTime] TEXT(30), [FirmwareVersion] TEXT(6), " & _
                            " [LastImportDateTime] TEXT(30), [IPAddress] Text(15), [SubnetMask] Text(15), [MACaddress] Text(50), " & _
                            "[Password] Text(6))"
                cmd = New OleDbCommand(strCreate, cn)
                cmd.ExecuteNonQuery()
                cn.Close()
                cn.Dispose()
                tpSys.SetDBVersion("4.1")
            Catch ex As Exception
                If cn IsNot Nothing Then cn.Dispose()
                ' The version is raised even when the step fails, as when tbl4520 already exists,
                ' so a failed step is not tried again on a later start.
                tpSys.SetDBVersion("4.1")
            End Try
        End If

        If CDbl(tpSys.GetDBVersion()) < 4.2 Then
            Try
                cn = New OleDbConnection(My.Settings.tpNetworkConnectionString)
                cn.Open()
                strCreate = "ALTER TABLE tbl4520 ADD COLUMN [Ethernet_Enabled] YESNO, [Gateway] Text(15), " & _
                    "[DHCP_Enabled] YESNO"
                cmd = New OleDbCommand(strCreate, cn)
                cmd.ExecuteNonQuery()
                cn.Close()
                cn.Dispose()
                tpSys.SetDBVersion("4.2")
            Catch ex As Exception
                If cn IsNot Nothing Then cn.Dispose()
                tpSys.SetDBVersion("4.2")
            End Try
        End If

        If CDbl(tpSys.GetDBVersion()) < 4.3 Then
            Try
                cn = New OleDbConnection(My.Settings.tpNetworkConnectionString)
                cn.Open()
                strCreate = "ALTER TABLE tbl4520 ADD COLUMN [Sync_Enabled] YESNO, [Sync_Interval] INTEGER"
                cmd = New OleDbCommand(strCreate, cn)
                cmd.ExecuteNonQuery()
                cn.Close()
                cn.Dispose()
                tpSys.SetDBVersion("4.3")
            Catch ex As Exception
                If cn IsNot Nothing Then cn.Dispose()
                tpSys.SetDBVersion("4.3")
            End Try
        End If

        ' Val reads the leading number of the text; for example, "4.3" gives 4.3.
        If Val(tpSys.GetDBVersion()) < 4.4 Then
            Try
                'AsyTap Readers Phone List
                cn = New OleDbConnection(My.Settings.tpNetworkConnectionString)
                cn.Open()
                strCreate = "CREATE TABLE tblPhone ([PKey] COUNTER PRIMARY KEY UNIQUE, [LogicalName] TEXT(30), [PhoneNumber] TEXT(15))"
                cmd = New OleDbCommand(strCreate, cn)
                cmd.ExecuteNonQuery()
                cn.Close()
                cn.Dispose()
                tpSys.SetDBVersion("4.4")
            Catch ex As Exception
                If cn IsNot Nothing Then cn.Dispose()
                tpSys.SetDBVersion("4.4")
            End Try
        End If

        If Val(tpSys.GetDBVersion()) < 4.5 Then
            Try
                cn = New OleDbConnection(My.Settings.tpNetworkConnectionString)
                cn.Open()
                ' Each statement of step 4.5 has its own Try, so one that fails, such as a column
                ' that already exists, does not stop the others.
                Try
                    'ZalvaRex Remote Unit
                    strCreate = "ALTER TABLE tblSys ADD COLUMN [RemotePassword] TEXT(30), [RemoteLocationName] TEXT(50)"
                    cmd = New OleDbCommand(strCreate, cn)
                    cmd.ExecuteNonQuery()
                Catch
                End Try

                Try
                    'AsyTap Readers
                    strCreate = "CREATE TABLE tblTap ([PKey] COUNTER PRIMARY KEY UNIQUE, [LogicalName] TEXT(30), " & _
                        "[SerialNumber] TEXT(11), [CompanyName] TEXT(30),  [MfgDateTime] TEXT(30), [FirmwareVersion] TEXT(6), " & _
                        "[Location] TEXT(30))"
                    cmd = New OleDbCommand(strCreate, cn)
                    cmd.ExecuteNonQuery()
                Catch
                End Try

                Try
                    'Removed Location from tblTap in a later update, but if Released version 4.5, still need to have it.
                    strCreate = "ALTER TABLE tblTap ADD COLUMN [Location] TEXT(30)"
                    cmd = New OleDbCommand(strCreate, cn)
                    cmd.ExecuteNonQuery()
                Catch
                End Try

                Try
                    strCreate = "ALTER TABLE tbl4520 ADD COLUMN [Location] TEXT(30)"
                    cmd = New OleDbCommand(strCreate, cn)
                    cmd.ExecuteNonQuery()
                Catch
                End Try

                Try
                    strCreate = "ALTER TABLE tbl2830 ADD COLUMN [Location] TEXT(30)"
                    cmd = New OleDbCommand(strCreate, cn)
                    cmd.ExecuteNonQuery()
                Catch
                End Try

                Try
                    strCreate = "ALTER TABLE tbl2700 ADD COLUMN [Location] TEXT(30)"
                    cmd = New OleDbCommand(strCreate, cn)
                    cmd.ExecuteNonQuery()
                Catch
                End Try

                ' The connection is closed only after all five statements, and version 4.5 is then
                ' stored whatever they did.
                cn.Close()
                cn.Dispose()
                tpSys.SetDBVersion("4.5")
            Catch ex As Exception
                If cn IsNot Nothing Then cn.Dispose()
                tpSys.SetDBVersion("4.5")
            End Try
        End If

    End Sub


End Module
