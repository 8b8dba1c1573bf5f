' Runs a punch-clock keypad window. A user is identified by a four-digit ID, typed on the
' on-screen keys or the keyboard, or by an iButton polled on a timer, and then punches IN or OUT.
' PerformStartupTasks picks one of two modes: a database mode, where each punch is built as a
' DataRow and written through table adapters, and a cloud mode, where each punch is appended as a
' CSV line to files under a shared folder. The fields Line1, Line2, KeyCount, KeyStr, rowTrans and
' dtTrans carry one user's session from ID lookup to punch, and the tpPCMod button flags decide
' which function keys act. TmrReset closes each session by calling ResetDisplay when its interval
' runs out, and file watchers and a registered hotkey let outside changes reach the running form.
Imports System.IO

Partial Public Class FrmKeypad
    ''' <summary>
    ''' Text for the two display labels. The key and lookup handlers build it here and push it to
    ''' the labels through FormatLine1 and FormatLine2, so changing these fields alone does not
    ''' change what is shown.
    ''' </summary>
    Dim Line1 As String
    Dim Line2 As String
    ''' <summary>
    ''' Counts the digits typed so far toward a four-digit user ID (0 to 3) and holds those digits.
    ''' The key that arrives while KeyCount is 3 completes the ID.
    ''' </summary>
    Dim KeyCount As Integer
    Dim KeyStr As String
    ''' <summary>
    ''' Counterparts of KeyCount and KeyStr for the job or user-defined digits collected while
    ''' tpJob1_F is set.
    ''' </summary>
    Dim JobKeyCount As Integer
    Dim JobKeyStr As String
    ''' <summary>
    ''' When True, digit keys feed tpProcessJobNumberKey instead of the ID entry.
    ''' ProcessDirectUserID sets it when a prompt is required, and a completed entry or ResetDisplay
    ''' clears it.
    ''' </summary>
    Dim tpJob1_F As Boolean
    ''' <summary>
    ''' dtTrans holds the last-record query for the current user, and rowTrans is the new row
    ''' prepared for that user at lookup. ProcessDirectIN and ProcessDirectOUT complete and add that
    ''' row, so both fields must be set before a database-mode punch.
    ''' </summary>
    Dim dtTrans As DataTable
    Dim rowTrans As DataRow
    ''' <summary>
    ''' Filled by CheckSystemRegistration. The job prompt logic reads its first row, so it must be
    ''' loaded before any ID is processed.
    ''' </summary>
    Dim dtSystem As DataTable
    ''' <summary>
    ''' The form-relative point where a left-button drag began, and whether a drag is in progress.
    ''' MouseMove moves the window only while IsDragging is True.
    ''' </summary>
    Dim ClickedPoint As Point
    Dim IsDragging As Boolean = False

    Private Sub FrmKeypad_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Id 100 is the id that SetHotKey registers and WndProc listens for.
        HotKeyMod.UnregisterHotKey(Me.Handle, 100)
    End Sub

    Private Sub FrmKeypad_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Application.Exit closes every form and ends the message loop, not only this window.
        If e.KeyCode = Keys.Escape Then
            Application.Exit()
        End If
        If e.KeyCode = Keys.F10 Then
            ' The dialog is created before the enable check. It shows the transactions of
            ' tpProfileIdx, which is the profile of the most recently looked-up user.
            Dim diag As New DiaViewTrans(tpPCMod.tpProfileIdx)
            If tpPCMod.btnViewEnable = True Then
                ' The minimize timer is stopped so the form cannot minimize behind the modal
                ' dialog. It is restarted with a fresh interval only if minimizing is enabled.
                Me.tmrMinimize.Enabled = False
                diag.ShowDialog()

                If tpPCMod.tpPC.EnableMinimize Then
                    tmrMinimize.Interval = TPMinimize
                    tmrMinimize.Enabled = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Relies on KeyPreview, set in the designer, so typed keys reach the form even when a button
    ''' has focus. '+' and '-' go through the IN and OUT click handlers, so a second press before
    ''' the display resets cannot save the same punch again.
    ''' </summary>
    Private Sub FrmKeypad_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Select Case e.KeyChar
            Case "0"c, "1"c, "2"c, "3"c, "4"c, "5"c, "6"c, "7"c, "8"c, "9"c
                ' KeyChar is converted to a one-character string, the same form the on-screen
                ' digit buttons pass.
                tpKey(e.KeyChar)
            Case "+"c
                BtnIN_Click(sender, e)
            Case "-"c
                BtnOut_Click(sender, e)
        End Select
    End Sub 'FrmKeypad_KeyPress

    Private Sub FrmKeypad_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Order matters here. The paths and registry values must be read before
        ' PerformStartupTasks uses tpDataPath, and the transaction types are loaded only once the
        ' database connection strings are set.
        tpGetAppPath()
        TPGetRegistryEntries()

        ' Removes a leftover installer package before anything else; its result is not checked.
        HandleLastUpdateFile()
        PerformStartupTasks()
        tpPCMod.TPLoadTransTypes()
        ' tmrUpdates fires once and starts the silent update check after startup has finished.
        tmrUpdates.Enabled = True

    End Sub 'FrmKeypad_Load


    Sub PerformStartupTasks()

        ' Each pass re-reads tpDataPath.Cloud, so a dialog that switches modes takes effect on the
        ' next pass. The loop ends only through Exit While, after a mode finishes its setup, or
        ' through End.
        While True
            If tpDataPath.Cloud = False Then

                ' ***************************************
                ' *          ENTERPRISE                 *
                ' ***************************************

                picCloud.Visible = False

                ' ConnectToDatabase ends the program itself on Cancel. It returns False only when
                ' its dialog answers Retry, which leads here to the cloud location dialog.
                If ConnectToDatabase() = False Then
                    ' Configure database settings model dialog box & wait for user to respond
                    ' If user says yes to configure it then display the dialog box
                    ' Else User said no so exit the program
                    Dim diagDBLoc As New DiaCloudLocationOptions
                    diagDBLoc.ShowDialog()
                    diagDBLoc.Dispose()
                    ' Any answer other than Cancel goes back to the top of the loop, so the mode
                    ' and path are tested again from the start.
                    If diagDBLoc.DialogResult = Windows.Forms.DialogResult.Cancel Then
                        ' Terminate program
                        End
                    End If
                    Continue While

                Else
                    ' Update the connection string to the database selected or found in the registry
                    My.Settings("TPDataConnectionString") = TPChangeDatabaseDataSource(My.Settings("TPDataConnectionString"), tpDataPath.Database)

                    ' Load all connection strings for the main database
                    LoadMainConnectionStrings()

                    ' Update the tpNetwork connection string
                    My.Settings("tpNetworkConnectionString") = tpUtilityMod.TPChangeDatabaseDataSource(My.Settings("tpNetworkConnectionString"), tpDataPath.Root & "tpNetwork.mdb")
                    ' Two settings keys are kept, tpNetworkConnectionString and
                    ' NetworkConnectionString. ta2700 reads the second one, which is rebuilt with
                    ' the network file path a few lines below and again in CheckPCLicense.
                    ta2700.Connection.ConnectionString = My.Settings("NetworkConnectionString")

                    ' CheckSystemRegistration also fills dtSystem, which the job prompt in
                    ' ProcessDirectUserID needs later. A False answer ends the program here.
                    If CheckSystemRegistration() = False Then
                        End
                    Else
                        ' GetRegInfo copies the registration columns into tpSysInfo. Its False
                        ' result, returned when the name or place columns are missing, is not
                        ' acted on.
                        GetRegInfo()
                    End If

                    ' Loaded once at startup. ProcessDirectUserID divides by this value with
                    ' integer division, and deducts no auto lunch while it is zero.
                    TPTimeBeforeAutoLunch = taSystem.GetTimeBeforeLunchValue()

                    ' From here ta2700 points at the network database beside the main data root,
                    ' ready for tpUpdateNetworkDatabase and CheckPCLicense.
                    My.Settings("NetworkConnectionString") = TPChangeDatabaseDataSource(My.Settings("NetworkConnectionString"), tpDataPath.Root & "\tpNetwork.mdb")
                    ta2700.Connection.ConnectionString = My.Settings("NetworkConnectionString")


                    ' *****************************************
                    ' **** Update the network database ********
                    ' *****************************************
                    tpUpdateNetworkDatabase()

                    ' CheckPCLicense checks this computer's license row and also loads its PC
                    ' options into tpPC. On failure the user may pick another database; otherwise
                    ' the program ends.
                    If Not CheckPCLicense() Then
                        Dim response As Integer = MsgBox("Do you want to connect to a different database?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
                        If response = MsgBoxResult.Yes Then
                            ' Configure database settings model dialog box & wait for user to respond
                            ' If user says yes to configure it then display the dialog box
                            ' Else User said no so exit the program
                            Dim diagDB As New DataLocationOptions
                            diagDB.ShowDialog()
                            If diagDB.DialogResult = Windows.Forms.DialogResult.Cancel Then
                                ' Terminate program
                                End
                            End If
                            ' Retry from the database dialog switches to cloud mode, and Continue
                            ' While then runs the cloud branch. OK reruns the database branch with
                            ' the newly chosen path.
                            If diagDB.DialogResult = Windows.Forms.DialogResult.Retry Then
                                tpDataPath.Cloud = True
                            End If
                            Continue While
                        Else
                            ' Terminate program
                            End
                        End If
                    End If

                    ' The result is ignored. On failure an error box has already been shown, and
                    ' tpSelectAll keeps whatever value it had.
                    tpGetAuthorizedUsers()
                    ' This call also starts fswRefresh on the PC folder, so refresh requests are
                    ' heard from here on.
                    Call CreatePCDirectory()
                    Exit While

                End If
            Else

                ' ***************************************
                ' *          CLOUD                      *
                ' ***************************************

                If Not Directory.Exists(tpDataPath.CloudPath) Then
                    ' This branch has no Exit While, so any answer but Cancel loops back and tests
                    ' the cloud directory again.
                    MsgBox("The cloud directory does not exist or is not accessible.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
                    Dim diagCloud As New DiaCloudLocationOptions
                    diagCloud.ShowDialog()
                    diagCloud.Dispose()
                    If diagCloud.DialogResult = Windows.Forms.DialogResult.Cancel Then
                        End
                    End If
                Else
                    picCloud.Visible = True
                    ' Order within the cloud branch: the PC cloud folder is set up and the license
                    ' checked. Then the Properties file is written with defaults if it is missing
                    ' and read into tpPC, so tpPC.Location below comes from that file.
                    tpSetupPCCloudDirectory()
                    tpCheckPCLicenseCloud()

                    ' *******************************
                    ' **** Create the Properties file, if it doesn't exist
                    ' *******************************
                    tpWriteDefaultPCPropertiesFile()

                    ' *******************************
                    ' **** Read the values from the Properties file into the tpPC module
                    ' *******************************
                    tpGetPCOptionsFromCloud(tpDataPath.CloudPCPath & "\Properties")

                    ' *******************************
                    ' **** Checked the location name. If null, display remote location
                    ' *********************************
                    If tpPC.Location.Trim = "" Then
                        ' The location dialog runs only while the location is blank. The
                        ' Properties file is rewritten afterwards so the answer persists.
                        Dim diagRemoteLocation As New DiaRemoteLocation
                        diagRemoteLocation.ShowDialog()
                        tpWritePCPropertiesFile()
                    End If

                    ' Fill the Button Array with all users.
                    Call tpFilliButtonArray()
                    Exit While
                End If
            End If
        End While

        ' Registered after the loop because SetHotKey reads tpPC.HotKey and tpPC.EnableMinimize,
        ' which the chosen mode has just loaded.
        SetHotKey()

        ' Initialize the display
        LblDisplay.Text = ""
        LblLine1.Text = ""
        LblLine2.Text = ""
        ' KeyCount 0 makes the next digit start a fresh ID in tpKey.
        KeyCount = 0
        Line1 = ""
        Line2 = ""
        KeyStr = ""

        ' Make the status arrows invisible
        PicIN.Visible = False
        PicOut.Visible = False

        'Disable the Display Modification Buttons
        Call DisableFunctionButtons()

        ' Set the time to do the reset after 5000 milliseconds (5 seconds)
        TmrReset.Interval = 5000

        ' TmrReset calls ResetDisplay on every tick and stays enabled from here on. Only tpKey
        ' turns it off and back on, around each key.
        TmrReset.Enabled = True

        ' EnableKeypad selects either the full keypad layout or the compact display without
        ' on-screen keys.
        If tpPC.EnableKeypad = True Then
            DisplayLarge()
        Else
            DisplaySmall()
        End If

        ' Set to the default display
        ResetDisplay()

        ' Cloud mode watches the PC cloud folder so edits to its Properties file reach
        ' fswProperties_Changed. Database mode instead relies on fswRefresh, started in
        ' CreatePCDirectory.
        If tpDataPath.Cloud = True Then
            Try
                ' A path the watcher rejects is ignored here. Mono's watcher reads no backslashes.
                fswProperties.Path = tpDataPath.CloudPCPath.Replace("\", Path.DirectorySeparatorChar)
            Catch
            End Try

            ' Events are turned on even when setting Path failed; in that case the watcher keeps
            ' its previous path.
            fswProperties.EnableRaisingEvents = True

        End If

    End Sub

    Sub CreatePCDirectory()
        ' Create the PC directory, if it doesn't exist
        Dim pcDir As String
        ' Builds Root\PC\<computer name>, creating each level only if it is missing.
        pcDir = Path.Combine(tpDataPath.Root, "PC")
        If Not Directory.Exists(pcDir) Then Directory.CreateDirectory(pcDir)
        pcDir = Path.Combine(pcDir, tpGetComputerName())
        If Not Directory.Exists(pcDir) Then Directory.CreateDirectory(pcDir)
        ' Mono's watcher reads no backslashes, and Root may end in one.
        fswRefresh.Path = pcDir.Replace("\", Path.DirectorySeparatorChar)
        ' From here on, a Created or Changed event in this folder runs fswRefresh_Changed.
        fswRefresh.EnableRaisingEvents = True
    End Sub

    Function tpGetAuthorizedUsers() As Boolean
        Dim success As Boolean = True

        Try

            Dim tpUA As New dsPCUserTableAdapters.tblSysTableAdapter
            ' The per-PC user database is named from tpPC.ComputerName and sits in the PC folder
            ' under Root.
            Dim dbname As String = tpDataPath.Root & "PC\tpPC-" & tpPC.ComputerName & ".mdb"
            If Not Directory.Exists(tpDataPath.Root & "PC") Then
                Directory.CreateDirectory(tpDataPath.Root & "PC")
            End If

            If Not File.Exists(dbname) Then
                ' The template from the application folder is copied only when the per-PC file is
                ' absent, so existing access settings are kept.
                File.Copy(tpAppPath.Root & "\Database\tpPCUser.mdb", dbname)
            End If

            ' The connection string is rewritten to point at this PC's file before the adapter
            ' uses it.
            My.Settings("tpPCUserConnectionString") = TPChangeDatabaseDataSource(My.Settings("tpPCUserConnectionString"), dbname)

            tpUA.Connection.ConnectionString = My.Settings("tpPCUserConnectionString")

            ' When tpSelectAll is True, tpKey skips the per-user block check, and every active ID
            ' may punch at this PC.
            tpSelectAll = tpUA.GetSelectAll

        Catch ex As Exception

            ' Any failure, such as a missing template or an unreadable file, is shown to the user
            ' and reported as False.
            MsgBox(ex.Message)
            success = False

        End Try

        Return success

    End Function

    Function tpGetNetworkDatabasePath() As Boolean
        Dim taNetworkSys As New dstpNetworkTableAdapters.tblSysTableAdapter

        ' The string is pointed at RemoteDBPath before the checks below and rebuilt after them,
        ' because a dialog in between may change tpSysInfo.RemoteDBPath.
        My.Settings("tpNetworkConnectionString") = TPChangeDatabaseDataSource(My.Settings("tpNetworkConnectionString"), tpSysInfo.RemoteDBPath)
        taNetworkSys.Connection.ConnectionString = My.Settings("tpNetworkConnectionString")

        ' A blank path opens the location dialog. Cancel removes the PC registry value and ends
        ' the program.
        If tpSysInfo.RemoteDBPath = "" Then
            ' Configure database settings model dialog box & wait for user to respond
            ' If user says yes to configure it then display the dialog box
            ' Else User said no so exit the program
            Dim diagDBLoc As New DiaCloudLocationOptions
            diagDBLoc.ShowDialog()
            If diagDBLoc.DialogResult = Windows.Forms.DialogResult.Cancel Then
                tpDelRegKey("CurrentUser", "Software\ZalvaRex Corporation\Time and Attendance IV", "PC")
                End
                Return False
            End If
        Else
            ' A path that names no file opens the same dialog; here Cancel only returns False.
            If Not System.IO.File.Exists(tpSysInfo.RemoteDBPath) Then
                MsgBox("The ZalvaRex database does not exist or is inaccessible at the following location: " & vbNewLine & vbNewLine _
                    & tpSysInfo.RemoteDBPath & vbNewLine & vbNewLine _
                    & "Check to be sure that you have access to the drive, folder and file and the database exists.", MsgBoxStyle.Exclamation)
                Dim diagDBLoc As New DiaCloudLocationOptions
                diagDBLoc.ShowDialog()
                If diagDBLoc.DialogResult = Windows.Forms.DialogResult.Cancel Then
                    Return False
                End If
            End If
        End If

        My.Settings("tpNetworkConnectionString") = TPChangeDatabaseDataSource(My.Settings("tpNetworkConnectionString"), tpSysInfo.RemoteDBPath)
        ' Save persists the rebuilt string so later runs start from it.
        My.Settings.Save()

        taNetworkSys.Connection.ConnectionString = My.Settings("tpNetworkConnectionString")

        ' Root becomes the folder that holds the remote database. Later paths, such as the PC
        ' folder and the network file, are built from it.
        tpDataPath.Root = System.IO.Path.GetDirectoryName(tpSysInfo.RemoteDBPath)

        Return True

    End Function

    Function HandleLastUpdateFile() As Boolean
        Dim Success As Boolean = True

        Dim CommonAppDataPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)

        If Directory.Exists(CommonAppDataPath) Then
            CommonAppDataPath = Path.Combine(CommonAppDataPath, "ZalvaRex Corporation\ZalvaRex PC\Update")
            If Directory.Exists(CommonAppDataPath) Then
                CommonAppDataPath = Path.Combine(CommonAppDataPath, "ZalvaRex PC.msi")
                ' Missing folders or a missing file are skipped quietly, and the function returns
                ' True in every case.
                If File.Exists(CommonAppDataPath) Then File.Delete(CommonAppDataPath)
            End If
        End If

        Return Success
    End Function

    Function GetRegInfo() As Boolean

        ' Refills tblSystem from the main database before reading its first row.
        taSystem.Fill(TPDataSet.tblSystem)
        Dim dt As DataTable = TPDataSet.tblSystem
        Dim fReturn As Boolean = False


        Dim r As DataRow
        If dt.Rows.Count > 0 Then
            r = dt.Rows(0)
            ' If any of these four columns is null, the function returns False and leaves
            ' tpSysInfo unchanged. A table with no rows also returns False.
            If IsDBNull(r("FirstName")) Or IsDBNull(r("LastName")) Or IsDBNull(r("City")) Or IsDBNull(r("Country")) Then
                Return False
            Else
                tpSysInfo.RegDate = CDate(r("RegistrationDate"))
                tpSysInfo.FirstName = CStr(r("FirstName"))
                tpSysInfo.LastName = CStr(r("LastName"))
                tpSysInfo.Company = CStr(r("Company"))
                tpSysInfo.Address1 = CStr(r("Address1"))
                tpSysInfo.Address2 = CStr(r("Address2"))
                tpSysInfo.City = CStr(r("City"))
                tpSysInfo.State = CStr(r("State"))
                tpSysInfo.PostalCode = CStr(r("PostalCode"))
                tpSysInfo.Country = CStr(r("Country"))
                tpSysInfo.Email = CStr(r("Email"))
                tpSysInfo.Phone = CStr(r("Phone"))
                tpSysInfo.SN = CStr(r("SerialNumber"))

                Return True
            End If
        Else
            Return False
        End If
    End Function

    Sub SetHotKey()

        If tpPC.EnableMinimize Then
            tmrMinimize.Enabled = True
            tmrMinimize.Interval = TPMinimize
            ' GetHotKey turns the stored option into text such as "Alt A", "Ctrl Z" or a bare
            ' number, and the branches below parse that text.
            Dim HK As String = GetHotKey(tpPC.HotKey)
            Dim virtualKey As Integer

            '////////////////////////////////////////////////////////////////
            'Re-register specified application hotkey
            '////////////////////////////////////////////////////////////////
            If HK.Contains("Alt") Then
                ' Example: removing the four-character "Alt " prefix from "Alt A" leaves "A", and
                ' Asc gives 65, the Windows virtual-key code for the A key. The same holds for
                ' each letter from A to Z.
                HK = HK.Substring(4)
                virtualKey = Asc(HK)
                ' Every registration uses id 100, the id that WndProc and FormClosing look for.
                HotKeyMod.RegisterHotKey(Me.Handle, 100, HotKeyMod.KeyModifiers.Alt, virtualKey)
            ElseIf HK.Contains("Ctrl") Then
                ' "Ctrl " is five characters, so Substring(5) keeps only the letter; "Shift "
                ' below is six characters.
                HK = HK.Substring(5)
                virtualKey = Asc(HK)

                HotKeyMod.RegisterHotKey(Me.Handle, 100, HotKeyMod.KeyModifiers.Control, virtualKey)
            ElseIf HK.Contains("Shift") Then
                HK = HK.Substring(6)
                virtualKey = Asc(HK)

                HotKeyMod.RegisterHotKey(Me.Handle, 100, HotKeyMod.KeyModifiers.Shift, virtualKey)
            Else ' No modifier
                ' A bare number from GetHotKey selects a function key: "2" registers F2, and the
                ' empty text of no hot key registers none.
                Select Case Val(HK)
                    Case 1
                        HotKeyMod.RegisterHotKey(Me.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F1)
                    Case 2
                        HotKeyMod.RegisterHotKey(Me.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F2)
                    Case 3
                        HotKeyMod.RegisterHotKey(Me.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F3)
                    Case 4
                        HotKeyMod.RegisterHotKey(Me.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F4)
                    Case 5
                        HotKeyMod.RegisterHotKey(Me.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F5)
                    Case 6
                        HotKeyMod.RegisterHotKey(Me.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F6)
                    Case 7
                        HotKeyMod.RegisterHotKey(Me.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F7)
                    Case 8
                        HotKeyMod.RegisterHotKey(Me.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F8)
                    Case 9
                        HotKeyMod.RegisterHotKey(Me.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F9)
                    Case 10
                        HotKeyMod.RegisterHotKey(Me.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F10)
                    Case 11
                        HotKeyMod.RegisterHotKey(Me.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F11)
                    Case 12
                        HotKeyMod.RegisterHotKey(Me.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F12)
                End Select
            End If
        Else
            ' With minimizing off, no hotkey is registered and the minimize timer stops.
            tmrMinimize.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Maps the stored hotkey setting, a position in the Options list, to text. 0-25 give "Alt A"
    ''' to "Alt Z", 26-50 give "Shift" letters (27 gives "Shift B"), 51-76 give "Ctrl A" to
    ''' "Ctrl Z", and 77-88 give a bare number V - 76 (77 gives "1"). SetHotKey reads that bare
    ''' number as a function key.
    ''' </summary>
    Function GetHotKey(ByVal V As Integer) As String
        Dim HotKey As String = ""

        ' A V outside 0 to 88 matches no case and returns the empty string, which SetHotKey treats
        ' as no hot key.
        Select Case V
            Case 0 To 25
                HotKey = "Alt "
                ' Chr(V + 65) maps 0 to "A" and 25 to "Z".
                HotKey &= Chr(V + 65)
            Case 26 To 50
                HotKey = "Shift "
                HotKey &= Chr((V - 26) + 65)
            Case 51 To 76
                HotKey = "Ctrl "
                HotKey &= Chr((V - 51) + 65)
            Case 77 To 88
                ' The integer result is converted to its digits, so 88 gives "12".
                HotKey = (V - 76)
        End Select

        Return HotKey
    End Function

    Protected Overrides Sub WndProc(ByRef m As Message)
        ' WParam carries the id given to RegisterHotKey. Turning Enabled off and on again restarts
        ' the ten-second minimize countdown from zero.
        If m.Msg = HotKeyMod.WM_HOTKEY Then
            '////////////////////////////////////////////////////////////////
            'Enable shortcut call of application when hotkey is pressed
            '////////////////////////////////////////////////////////////////
            Select Case m.WParam.ToString
                Case "100"
                    ' A hotkey press restores a minimized form to normal size.
                    Me.WindowState = FormWindowState.Normal
                    tmrMinimize.Enabled = False
                    tmrMinimize.Interval = TPMinimize
                    tmrMinimize.Enabled = True

            End Select
        End If
        ' Every message, the hotkey included, still goes to the base WndProc for default handling.
        MyBase.WndProc(m)
    End Sub

    Function CheckPCLicense() As Boolean
        Dim Success As Boolean = True

        Try

            ' ta2700 is pointed at the network database under Root before the lookup, whatever
            ' string it held before.
            My.Settings("NetworkConnectionString") = TPChangeDatabaseDataSource(My.Settings("NetworkConnectionString"), tpDataPath.Root & "\tpNetwork.mdb")
            Me.ta2700.Connection.ConnectionString = My.Settings("NetworkConnectionString")

            ' The row is found by the machine name from SystemInformation.ComputerName.
            Me.ta2700.FillByComputerName(Me.DstpNetwork.tbl2700, SystemInformation.ComputerName)
            Dim dt As DataTable = Me.DstpNetwork.tbl2700
            ' No row for this computer means it is not licensed yet. The serial-number dialog is
            ' shown, and Cancel makes the check fail.
            If dt.Rows.Count = 0 Then
                Dim diagSN As New DiaSerialNumber
                diagSN.ShowDialog()
                diagSN.Dispose()
                If diagSN.DialogResult = Windows.Forms.DialogResult.Cancel Then
                    Success = False
                Else
                    ' The table is read again after the dialog. If it still has no row, Rows(0)
                    ' throws and the Catch turns that into False.
                    Me.ta2700.FillByComputerName(Me.DstpNetwork.tbl2700, SystemInformation.ComputerName)
                    dt = Me.DstpNetwork.tbl2700
                    tpGetPCOptions(dt.Rows(0))
                    ' The empty New file under Root\PC is written only on this first-registration
                    ' path.
                    tpWriteNewFile()
                End If

            ElseIf dt.Rows(0)("ProductNumber") = "Eval" Then
                ' Display PC License Registration Form and get the product key
                Dim diagSN As New DiaSerialNumber
                ' An evaluation row leads to the same dialog. After it, the updated row's options
                ' are loaded; Cancel fails the check.
                diagSN.ShowDialog()
                diagSN.Dispose()
                If diagSN.DialogResult = Windows.Forms.DialogResult.Cancel Then
                    Success = False
                Else
                    ' New Product Key Found. Write it to the Properties file
                    Me.ta2700.FillByComputerName(Me.DstpNetwork.tbl2700, SystemInformation.ComputerName)
                    dt = Me.DstpNetwork.tbl2700
                    tpGetPCOptions(dt.Rows(0))

                End If
            Else

                ' A licensed row loads its options straight into tpPC.
                tpGetPCOptions(dt.Rows(0))

            End If


        Catch
            ' Any exception, such as a network database that cannot be opened, yields False, which
            ' makes PerformStartupTasks offer a different database.
            Success = False
        End Try

        Return Success

    End Function

    Sub tpWriteNewFile()
        ' *******************************
        ' *** Create the New File ****
        ' *******************************
        Dim NewFile As String

        NewFile = Path.Combine(tpDataPath.Root, "PC")
        If Not Directory.Exists(NewFile) Then Directory.CreateDirectory(NewFile)
        NewFile = Path.Combine(NewFile, "New")
        ' Deleting first and then writing empty text leaves a fresh zero-length file at
        ' Root\PC\New.
        If File.Exists(NewFile) Then File.Delete(NewFile)
        File.WriteAllText(NewFile, "")
    End Sub

    Function CheckSystemRegistration() As Boolean
        Dim Success As Boolean = True
        Dim msg As String
        Dim response As Integer

        ' Read the Registration and Serial Numbers from the System table of the main database
        ' If they exist display them, else READ the values.
        taSystem.Fill(TPDataSet.tblSystem)

        ' dtSystem keeps a reference to the loaded table so the job prompt can use it later.
        dtSystem = TPDataSet.Tables("tblSystem")
        Dim r As DataRow
        ' An empty system table means setup is incomplete. The user may pick another database, and
        ' the function returns True only after OK is chosen and ConnectToDatabase succeeds.
        If dtSystem.Rows.Count = 0 Then
            msg = "The setup of the main database has not been completed!" & vbNewLine & vbNewLine _
                  & "Complete the setup by using the tpCentral program and try again." & vbNewLine & vbNewLine _
                  & "Do you want to open a database at a different location?"
            response = MsgBox(msg, MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo)
            If response = MsgBoxResult.Yes Then
                Dim diag As New DataLocationOptions
                diag.ShowDialog()
                If diag.DialogResult = Windows.Forms.DialogResult.OK Then
                    If Not ConnectToDatabase() Then
                        Return False
                    End If
                Else
                    Return False
                End If
            Else
                Return False
            End If

        Else
            r = dtSystem.Rows(0)
            Dim proceed As Boolean = True
            ' The serial number must be present and not blank. The null test comes first so Trim
            ' is never called on DBNull.
            If IsDBNull(r("SerialNumber")) Then
                proceed = False
            ElseIf r("SerialNumber").Trim = "" Then
                proceed = False
            End If
            If Not proceed Then
                msg = "The setup of the main database has not been completed!" & vbNewLine & vbNewLine _
                            & "Complete the setup by using the tpCentral program and try again." & vbNewLine & vbNewLine _
                            & "Do you want to open a database at a different location?"
                response = MsgBox(msg, MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo)
                If response = MsgBoxResult.Yes Then
                    Dim diag As New DataLocationOptions
                    diag.ShowDialog()
                    If diag.DialogResult = Windows.Forms.DialogResult.OK Then
                        If Not ConnectToDatabase() Then
                            Return False
                        End If
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Else
                ' Only "Invalid" fails the check; "Eval" and "Valid" both let startup continue.
                If tpValidateSerialNumber(r("SerialNumber").Trim()) = "Invalid" Then
                    Return False
                End If
            End If
        End If

        Return Success

    End Function

    Function tpValidateSerialNumber(ByVal SN As String) As String
        Dim dateString As String
        Dim factor As Integer
        Dim revision As Integer
        ' For any key other than "Eval", SN must hold at least 21 characters, because the parsing
        ' below reads up to index 20. A shorter key throws.
        Dim vSN As String = SN.Substring(0, 4) ' Version SN - 4 digits
        Dim seq As String
        Dim ValDate As String
        Dim month As String
        Dim Ksum As String
        Dim checkSum As Integer
        Dim state As String = "Valid"
        ' The edition flags are cleared before the version prefix sets one of them.
        tpSysInfo.Std = False
        tpSysInfo.Pro = False
        tpSysInfo.Ent = False
        tpSysInfo.Eval = False

        ' The first four characters select the edition. An unknown prefix is rejected before any
        ' other part is read.
        Select Case vSN
            Case "3005"
                ' Standalone Retail Version
                tpSysInfo.Retail = True
                'Continue Processing
            Case "3010"
                ' Standalone Pro Version
                tpSysInfo.Pro = True
                'Continue Processing
            Case "3011"
                ' Standalone Pro Version - Australia
                tpSysInfo.Pro = True
                tpSysInfo.Australian = True
                'Continue Processing - Specific Features enabled in future
            Case "3020"
                ' Standalone Ent Version
                tpSysInfo.Ent = True
                'Continue Processing
            Case "3021"
                ' Standalone Ent Version - Australia
                tpSysInfo.Ent = True
                tpSysInfo.Australian = True
                'Continue Processing - Specific Features enabled in future
            Case "Eval"
                tpSysInfo.Eval = True
                ' An evaluation key returns here, before the sequence, date and checksum parts are
                ' read.
                Return "Eval"
            Case Else
                ' Invalid Version
                Return "Invalid"
        End Select

        ' *****************************************
        ' ** Check the version **
        ' *****************************************
        seq = SN.Substring(5, 5)
        ' Layout read here: characters 0-3 are the version, 5-9 the sequence, 11-15 the date code
        ' and 17-20 the check code. Characters 4, 10 and 16 are not read.
        ValDate = SN.Substring(11, 5)
        Ksum = SN.Substring(17, 4)

        ' *****************************************
        ' *** Check the version against the key ***
        ' *****************************************
        revision = CInt(vSN.Substring(2, 2))

        ' ***************************************
        ' ** First, check that the seq is numeric
        ' ***************************************

        If Not IsNumeric(seq) Then
            ' The five sequence characters must be numeric because they are multiplied into the
            ' checksum below.
            Return "Invalid"
        End If

        ' *****************************************
        ' *** Second, check that the date is valid  *
        ' *****************************************
        month = ValDate.Substring(0, 1)
        ' The first letter of the date code gives the month, from A for 01 through L for 12. Any
        ' other letter rejects the key.
        Select Case month
            Case "A"
                dateString = "01"
            Case "B"
                dateString = "02"
            Case "C"
                dateString = "03"
            Case "D"
                dateString = "04"
            Case "E"
                dateString = "05"
            Case "F"
                dateString = "06"
            Case "G"
                dateString = "07"
            Case "H"
                dateString = "08"
            Case "I"
                dateString = "09"
            Case "J"
                dateString = "10"
            Case "K"
                dateString = "11"
            Case "L"
                dateString = "12"
            Case Else
                Return "Invalid"
        End Select

        ' The next two characters become the day and the two after them the year, giving text of
        ' the form 20yy-mm-dd that IsDate then checks.
        dateString = dateString & "-" & ValDate.Substring(1, 2)
        dateString = "20" & ValDate.Substring(3, 2) & "-" & dateString

        ' An impossible day for the month, such as 31 in a 30-day month, makes IsDate fail and
        ' rejects the key.
        If Not IsDate(dateString) Then
            Return "Invalid"
        End If

        ' *****************************************
        ' *** Third, check that the check sum is correct ****
        ' *****************************************
        factor = CInt(ValDate.Substring(1, 4))
        ' Worked example: date-code digits "1524" give factor 1524, sequence "00012" gives 12, and
        ' version "3010" gives revision 10. So 1524 × 12 + 10 = 18298, and the last three digits,
        ' "298", are kept.
        checkSum = CInt(seq)
        factor = factor * checkSum + revision
        dateString = factor.ToString
        ' Only the last three digits of the product are compared.
        dateString = dateString.Substring(dateString.Length - 3, 3)

        ' * ****************************************
        ' *** Check the extension ****
        ' * ****************************************
        If Ksum.Substring(0, 1) <> "T" Then
            ' The check code must start with T, and its other three characters must equal those
            ' three digits. In the example above, the check code must read "T298".
            Return "Invalid"
        End If

        If dateString.PadLeft(3, "0"c) <> Ksum.Substring(1, 3) Then
            Return "Invalid"
        End If

        Return state
    End Function

    Function ConnectToDatabase() As Boolean
        ' Checks if the database file exists if the path exists and if the path is blank
        ' Applies only to Enterprise Version On this PC.
        ' If the files does not exists or the Path is blank or does not exist, Displays the dialog to find the database file
        ' If the file is found, the connection string for that file is saved in the registry and tpData module
        Dim Success As Boolean = True

        ' A blank database path opens the location dialog first. Cancel ends the program, Retry
        ' returns False so the caller offers cloud options, and OK goes on to the file check.
        If tpDataPath.Database = "" Then
            Dim diagDBLoc As New DataLocationOptions
            diagDBLoc.ShowDialog()
            If diagDBLoc.DialogResult = Windows.Forms.DialogResult.Cancel Then
                ' Terminate program
                End
            ElseIf diagDBLoc.DialogResult = Windows.Forms.DialogResult.Retry Then
                Return False
            Else
                ' User pressed OK button
                ' Allow to proceed
            End If
        End If

        ' The file check runs on the current path, whether it came from the registry or from the
        ' dialog.
        If Not File.Exists(tpDataPath.Database) Then
            MsgBox("The ZalvaRex database does not exist or is not accessible at the following location: " & vbNewLine & vbNewLine _
                   & tpDataPath.Database & vbNewLine & vbNewLine _
                   & "Check to be sure that you have access to the drive, folder and file.", MsgBoxStyle.Exclamation)

            Dim diagDBLoc As New DataLocationOptions
            diagDBLoc.ShowDialog()
            If diagDBLoc.DialogResult = Windows.Forms.DialogResult.Cancel Then
                ' Terminate program
                End
            ElseIf diagDBLoc.DialogResult = Windows.Forms.DialogResult.Retry Then
                ' As above, Retry returns False, and OK falls through to return True.
                Return False
            Else
                ' User pressed OK button
                ' Allow to proceed
            End If
        End If

        Return Success

    End Function

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' Close raises FormClosing, which unregisters the hotkey.
        Me.Close()
    End Sub

    Function tpKey(ByVal Key As String) As Boolean
        ' A new adapter is created for each key. It is used only for the block check on the fourth
        ' ID digit.
        Dim tpUA As New dsPCUserTableAdapters.tblPCUserAccessTableAdapter
        Dim proceed As Boolean = True
        Dim Success As Boolean

        ' TmrReset is off while the key is handled and is turned back on at the end, so each key
        ' restarts the reset countdown with whatever interval the handling chose.
        TmrReset.Enabled = False

        ' Make sure the system is minimized if not allowed to display the keypad
        tmrMinimize.Enabled = False
        ' Every key restarts the minimize countdown, so the form stays up while someone is typing.
        tmrMinimize.Interval = TPMinimize
        tmrMinimize.Enabled = True

        ' =========================================
        '              NUMBERS
        ' =========================================
        Select Case Key
            ' When ID entry is disabled, digits only enable the Clear key and are otherwise
            ' ignored.
            Case "0", "1", "2", "3", "4", "5", "6", "7", "8", "9"

                ' Index 7 is the enabled Clear image; ResetDisplay sets it back to index 3.
                BtnClear.Image = Me.ilstFunctionKeys.Images(7)
                tpPCMod.btnClearEnable = True
                ' *******************************************
                '       USERID Processing
                ' *******************************************
                If tpPC.EnableIDEntry = True Then
                    ' While a job or user-defined prompt is open, digits go to
                    ' tpProcessJobNumberKey and never reach the ID logic.
                    If tpJob1_F Then
                        ' *********************************************************
                        ' **** PROCESS THE JOB'S OR OPTIONAL DATA INSTEAD OF ID***
                        ' *********************************************************
                        Success = tpProcessJobNumberKey(Key)

                    Else


                        ' *********************************************************
                        ' **** PROCESS THE USERID AS NORMAL WHEN NOT LOOKING FOR JOB'S OR OPTIONAL DATA***
                        ' *********************************************************
                        TmrReset.Interval = 3000
                        ' KeyCount 3 means three digits are already stored, so this key completes
                        ' the four-digit ID.
                        If KeyCount = 3 Then
                            ' *****************************************************
                            ' We have the last number of the user ID. Add it to the string.
                            ' *****************************************************
                            KeyStr = KeyStr & Key
                            ' Example: keys 0, 0, 4, 2 give KeyStr "0042" and VUID 42. The leading
                            ' zeros are dropped here, and the cloud path restores them by padding.
                            Dim VUID As Integer = CInt(Val(KeyStr))

                            ' Check if the ID whether the user is blocked from this PC.
                            ' If Not blocked then proceed else display user blocked
                            proceed = True
                            ' In database mode, unless tpSelectAll is set, a user whose
                            ' UserEnabled value is 0 in the per-PC access table is refused.
                            If Not tpDataPath.Cloud AndAlso Not tpSelectAll Then
                                ' If we are using the ENTERPRISE Version and the select all field is not checked then
                                ' Check if the user is blocked by looking at the UserEnable field in the tblPCUserAccess table
                                If tpUA.UserEnabled(VUID) = 0 Then proceed = False
                            End If

                            ' The ID handlers reset KeyCount and KeyStr themselves on every
                            ' outcome.
                            If proceed Then
                                ' Valid ID. Now process it.
                                If Not tpDataPath.Cloud Then
                                    ' ***************************************
                                    ' *          ENTERPRISE                 *
                                    ' ***************************************
                                    ProcessDirectUserID(VUID)
                                Else
                                    ' ***************************************
                                    ' *          CLOUD                      *
                                    ' ***************************************
                                    ProcessCloudUserID(VUID)
                                End If
                            Else
                                ' This user is blocked from this PC.
                                FormatLine1("This user is blocked", ContentAlignment.MiddleCenter)
                                FormatLine2("from this PC.", ContentAlignment.MiddleCenter)
                                ' KeyCount returns to 0 so the next digit starts a new ID.
                                KeyCount = 0
                                PicIN.Visible = False
                                PicOut.Visible = False
                            End If
                        Else
                            ' The first digit clears anything left over from the previous user or
                            ' from the clock display. This includes KeyStr, which BtnClear does
                            ' not reset.
                            If KeyCount = 0 Then
                                Line1 = ""
                                Line2 = ""
                                KeyStr = ""
                                PicIN.Visible = False
                                PicOut.Visible = False
                            End If
                            KeyStr = KeyStr & Key
                            ' Only the first three digits are echoed. The fourth triggers the
                            ' lookup, and the name it displays replaces Line1.
                            Line1 = Line1 & Key
                            KeyCount = KeyCount + 1
                            FormatLine1(Line1, ContentAlignment.MiddleCenter)
                            FormatLine2(Line2, ContentAlignment.MiddleCenter)
                        End If
                    End If
                End If
            ' IN and OUT act only while their flag is set, which EnableFunctionButtons does after
            ' a successful lookup.
            Case "IN"

                ' =========================================
                '              IN 
                ' =========================================
                ' Check if this function key is disabled

                If tpPCMod.btnINEnable Then
                    ' A one-second interval makes the display return to the clock shortly after
                    ' the punch.
                    TmrReset.Interval = 1000
                    If Not tpDataPath.Cloud Then
                        ' ***************************************
                        ' *          ENTERPRISE                 *
                        ' ***************************************
                        ProcessDirectIN()

                    Else
                        ' ***************************************
                        ' *          CLOUD                      *
                        ' ***************************************
                        ProcessCloudIN()
                    End If
                End If

            Case "OUT"
                ' =========================================
                '              OUT
                ' =========================================
                ' Check if this function key is disabled
                If tpPCMod.btnOUTEnable Then
                    TmrReset.Interval = 1000
                    If Not tpDataPath.Cloud Then
                        ' ***************************************
                        ' *          ENTERPRISE                 *
                        ' ***************************************

                        ProcessDirectOUT()


                    Else
                        ' ***************************************
                        ' *          CLOUD                      *
                        ' ***************************************
                        ProcessCloudOUT()
                    End If
                End If
        End Select

        ' Turning the timer back on here starts the reset countdown with the interval chosen
        ' above.
        TmrReset.Enabled = True

        ' Success is set only on the job-entry path; every other path returns False.
        Return Success

    End Function

    Sub ProcessCloudOUT()

        Dim TransStr As String = ""
        Dim fields(4) As String

        ' Cloud transaction line: status (0 for OUT, 1 for IN), user ID, punch time to the minute,
        ' location name and clock name, ending with a newline.
        fields(0) = "0,"
        fields(1) = tpRemoteUser.UserID.ToString() & ","
        fields(2) = Format(Now(), "yyyy-MM-dd HH:mm") & ","
        fields(3) = tpRemoteUser.LocationName & ","
        fields(4) = tpPC.ClockName & vbNewLine

        ' Example: user 42 punching out gives a line that starts "0,42,", followed by the time,
        ' location and clock name.
        TransStr = String.Concat(fields)
        WriteCloudTrans(TransStr)

        ' The user's own status file is updated to OUT after the transaction line is stored.
        UpdateStatusFile(0)

        ' Make the status arrows correct
        PicIN.Visible = False
        PicOut.Visible = True
        PicOut.BringToFront()

        ' Line1 and Line2 still hold the name and last punch shown by ProcessCloudUserID. They are
        ' now shown left-aligned with the OUT arrow.
        FormatLine1(Line1, ContentAlignment.MiddleLeft)
        FormatLine2(Line2, ContentAlignment.MiddleLeft)
        ' Refresh repaints at once, before the one-second reset of TmrReset redraws the clock.
        Me.Refresh()

    End Sub

    Sub ProcessDirectOUT()
        ' tpInsertTrans fills rowTrans with the OUT status, a new key, Now for both dates and
        ' zeroed totals. rowTrans must already have been created by the ID or iButton lookup.
        tpInsertTrans(rowTrans, "OUT")

        Dim idxCompany As Double

        Dim dt As DataTable
        Dim r As DataRow

        Dim roundingType As Integer
        Dim roundingMinutes As Integer


        Dim idxShift As Double = rowTrans("PtrShift")
        Dim idxProfile As Double = rowTrans("PtrProfile")

        Me.taShift.FillByIdx(Me.TPDataSet.tblShift, idxShift)
        dt = Me.TPDataSet.tblShift
        ' Both snapping and the on-time check need the shift row. The lookup expects the shift to
        ' exist, since Rows(0) throws otherwise.
        r = dt.Rows(0)

        idxCompany = rowTrans("PtrCompany")

        rowTrans("Snapped") = False
        If Me.taProfile.GetSnapToEnable(idxProfile) Then
            ' When snapping is enabled for the profile, it may replace CalcAsTransDate, which
            ' tpInsertTrans set to Now.
            rowTrans("CalcAsTransDate") = TPResolveSnapTo(CInt(rowTrans("Status")), CDate(rowTrans("TransDate")), rowTrans("Snapped"), r)
        End If

        roundingType = CInt(Me.taCompany.GetRoundingType(idxCompany))
        roundingMinutes = CInt(Me.taCompany.GetRoundingMinutes(idxCompany))
        ' Rounding comes after snapping, so it works on the snapped time when there is one and on
        ' Now otherwise.
        rowTrans("CalcAsTransDate") = TPRound(CDate(rowTrans("CalcAsTransDate")), rowTrans("Status"), roundingType, roundingMinutes)

        ' The on-time status is judged from the raw TransDate, not from the snapped or rounded
        ' time.
        rowTrans("OnTimeStatus") = TPResolveOnTime(CInt(rowTrans("Status")), CDate(rowTrans("TransDate")), r)

        ' The display shows the snapped and rounded time as month, day, hour:minute and AM or PM.
        Line2 = "     " & Format(CDate(rowTrans("CalcAsTransDate")), "MMM d  h:mm tt")

        rowTrans("StationName") = tpPC.ClockName.Trim()

        ' The row joins the transactions table, and Update writes it to the database. Everything
        ' derived above must be set before this point.
        dtTrans.Rows.Add(rowTrans)
        taTrans.Update(Me.TPDataSet)

        ' Calculate the total number of hours at this point
        If tpPC.DisplayHours Then

            ' If the profile is flagged as an exception, no hours are shown. Otherwise the hours
            ' come from tpPCMod.RunTime as set during the lookup; RunTime is in minutes and is
            ' shown as hours with two decimals, so 450 shows "7.50".
            If Me.taProfile.GetException(tpProfileIdx) Then
                ' Make sure the Exception is changed to 1
                Line2 = "     Hours: --:--  "
            Else
                ' No Exception clock OUT
                ' Calculate the total number of hours at this point
                Line2 = "     Hours:   " & Format(tpPCMod.RunTime / 60, "0.00")
            End If
        End If

        ' Make the status arrows correct
        PicIN.Visible = False
        PicOut.Visible = True
        PicOut.BringToFront()

        FormatLine1(Line1, ContentAlignment.MiddleLeft)
        FormatLine2(Line2, ContentAlignment.MiddleLeft)

        ' DoEvents lets the labels and arrows repaint before tpCalcProfile runs on the UI thread.
        Application.DoEvents()
        ' The profile's totals are recalculated after the new row is saved.
        tpCalcProfile(rowTrans("ptrProfile"))

    End Sub

    Sub ProcessCloudIN()

        Dim TransStr As String = ""
        Dim fields(4) As String

        ' Same line format as ProcessCloudOUT, with status 1 for IN.
        fields(0) = "1,"
        fields(1) = tpRemoteUser.UserID.ToString() & ","
        fields(2) = Format(Now(), "yyyy-MM-dd HH:mm") & ","
        fields(3) = tpRemoteUser.LocationName & ","
        fields(4) = tpPC.ClockName & vbNewLine

        TransStr = String.Concat(fields)

        WriteCloudTrans(TransStr)

        ' Status 1 marks the user as IN in their status file.
        UpdateStatusFile(1)

        ' Make the status arrows correct
        PicIN.Visible = True
        PicIN.BringToFront()
        PicOut.Visible = False

        FormatLine1(Line1, ContentAlignment.MiddleLeft)
        FormatLine2(Line2, ContentAlignment.MiddleLeft)
        Me.Refresh()

    End Sub

    Sub UpdateStatusFile(ByVal Status As Integer)

        ' Example: user 42 gives "0042", matching the four-digit name of the user's status file.
        Dim pcUID As String = tpRemoteUser.UserID.ToString("0000")

        Dim pcDIR As String = tpDataPath.CloudPath
        Dim FileName As String = pcDIR & "\" & pcUID & ".csv"

        If File.Exists(FileName) Then

            ' The file is parsed as comma-delimited with quoted fields, so quotes around values
            ' are stripped on reading.
            Dim reader As New Microsoft.VisualBasic.FileIO.TextFieldParser(FileName)
            reader.TextFieldType = FileIO.FieldType.Delimited
            reader.Delimiters = New String() {","}
            reader.HasFieldsEnclosedInQuotes = True
            Dim resultArrayString() As String
            Dim resultString As String
            Try
                ' Only the first record is read, and it must hold at least 28 fields. Fewer fields
                ' make the indexing below throw, and only a malformed-line error is caught here.
                Dim resultArray() As String = reader.ReadFields()
                ' Closed before the same file is written below.
                reader.Close()

                ' Field 0 becomes the new status, and field 4 becomes the time of this punch.
                resultArray(0) = Status
                resultArray(4) = Now.ToString("yyyy-MM-dd HH:mm")
                ' The parser stripped the quotes from these fields, so they are quoted again
                ' before writing. The other fields are written bare.
                EncapsulatewithQuotes(resultArray(1))
                EncapsulatewithQuotes(resultArray(12))
                EncapsulatewithQuotes(resultArray(13))
                EncapsulatewithQuotes(resultArray(14))
                EncapsulatewithQuotes(resultArray(15))
                EncapsulatewithQuotes(resultArray(16))
                EncapsulatewithQuotes(resultArray(17))
                EncapsulatewithQuotes(resultArray(18))

                ' Fields 0 to 27 are joined with commas in their original order.
                resultArrayString = New String() {resultArray(0), ",", resultArray(1), ",", resultArray(2), ",", _
                                                  resultArray(3), ",", resultArray(4), ",", resultArray(5), ",", _
                                                  resultArray(6), ",", resultArray(7), ",", resultArray(8), ",", _
                                                  resultArray(9), ",", resultArray(10), ",", resultArray(11), ",", _
                                                  resultArray(12), ",", resultArray(13), ",", resultArray(14), ",", _
                                                  resultArray(15), ",", resultArray(16), ",", resultArray(17), ",", _
                                                  resultArray(18), ",", resultArray(19), ",", resultArray(20), ",", _
                                                  resultArray(21), ",", resultArray(22), ",", resultArray(23), ",", _
                                                  resultArray(24), ",", resultArray(25), ",", resultArray(26), ",", _
                                                  resultArray(27)}

                resultString = String.Concat(resultArrayString)

                ' The file is rewritten with this single record and no trailing newline, so
                ' anything after the first record is not kept.
                File.WriteAllText(FileName, resultString)

            Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                ' A malformed line closes the reader, reports the file and leaves the file
                ' unchanged.
                reader.Close()
                MsgBox("Error Reading or Writing file: " & FileName)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' ByRef so the caller's array element is changed in place. For example, abc becomes "abc" with
    ''' the quote marks included.
    ''' </summary>
    Sub EncapsulatewithQuotes(ByRef S As String)
        ' Encapsule the string S with quotes for CSV file 
        S = Chr(34) & S & Chr(34)
    End Sub

    ''' <summary>
    ''' Appends TransStr to this PC's transaction file under CloudPCPath. Secure mode reads and
    ''' rewrites the whole file through tpReadSecureFile and tpWriteSecureFile, and plain mode
    ''' rereads the .csv and writes it back; either way the new line goes at the end. A
    ''' secure read or write failure only shows a message, and the caller still updates the status
    ''' file.
    ''' </summary>
    Sub WriteCloudTrans(ByVal TransStr As String)
        ' header ends up holding the whole file content plus the new line.
        Dim header As String = ""
        Dim filename As String

        If tpPC.Secure Then
            ' The secure file has no .csv extension and is read and written only through
            ' tpReadSecureFile and tpWriteSecureFile.
            filename = tpDataPath.CloudPCPath & "\Trans-pc" & tpPC.ComputerName
            If Not tpReadSecureFile(filename, header) Then
                MsgBox("Error Opening or Reading the file " & filename)
                Exit Sub
            Else
                header = header & TransStr
                If Not tpWriteSecureFile(filename, header) Then
                    MsgBox("Error writing the file " & filename)
                    Exit Sub
                End If
            End If
        Else
            filename = tpDataPath.CloudPCPath & "\Trans-pc" & tpPC.ComputerName & ".csv"

            ' If the file is missing, it is created holding just the new line.
            If File.Exists(filename) Then
                header = File.ReadAllText(filename)
            End If
            header = header & TransStr
            File.WriteAllText(filename, header)
        End If
    End Sub

    Sub ProcessDirectIN()
        ' Same steps as ProcessDirectOUT but with the IN status. The only differences are the
        ' status and which arrow is shown.
        tpInsertTrans(rowTrans, "IN")

        Dim idxCompany As Double

        Dim dt As DataTable
        Dim r As DataRow

        Dim roundingType As Integer
        Dim roundingMinutes As Integer

        Dim idxShift As Double = rowTrans("PtrShift")
        Dim idxProfile As Double = rowTrans("PtrProfile")

        Me.taShift.FillByIdx(Me.TPDataSet.tblShift, idxShift)
        dt = Me.TPDataSet.tblShift
        r = dt.Rows(0)

        idxCompany = rowTrans("PtrCompany")

        rowTrans("Snapped") = False
        If Me.taProfile.GetSnapToEnable(idxProfile) Then
            rowTrans("CalcAsTransDate") = TPResolveSnapTo(CInt(rowTrans("Status")), CDate(rowTrans("TransDate")), rowTrans("Snapped"), r)
        End If

        roundingType = CInt(Me.taCompany.GetRoundingType(idxCompany))
        roundingMinutes = CInt(Me.taCompany.GetRoundingMinutes(idxCompany))
        rowTrans("CalcAsTransDate") = TPRound(CDate(rowTrans("CalcAsTransDate")), rowTrans("Status"), roundingType, roundingMinutes)

        rowTrans("OnTimeStatus") = TPResolveOnTime(CInt(rowTrans("Status")), CDate(rowTrans("TransDate")), r)

        Line2 = "     " & Format(CDate(rowTrans("CalcAsTransDate")), "MMM d  h:mm tt")


        rowTrans("StationName") = tpPC.ClockName.Trim()

        dtTrans.Rows.Add(rowTrans)
        taTrans.Update(Me.TPDataSet)

        ' Calculate the total number of hours at this point
        If tpPC.DisplayHours Then

            If Me.taProfile.GetException(tpProfileIdx) Then
                ' Make sure the Exception is changed to 1
                Line2 = "     Hours: --:--  "
            Else
                ' No Exception clock IN
                ' Calculate the total number of hours at this point
                Line2 = "     Hours:   " & Format(tpPCMod.RunTime / 60, "0.00")
            End If
        End If

        ' Make the status arrows correct
        PicIN.Visible = True
        PicIN.BringToFront()
        PicOut.Visible = False

        FormatLine1(Line1, ContentAlignment.MiddleLeft)
        FormatLine2(Line2, ContentAlignment.MiddleLeft)

        Application.DoEvents()
        ' Recalculates the profile's totals once the IN row is saved and DoEvents has repainted
        ' the display.
        tpCalcProfile(rowTrans("ptrProfile"))

    End Sub

    Sub ProcessDirectUserID(ByVal VUID As Integer)
        Dim dt As DataTable
        Dim tpL As New TPDataSetTableAdapters.tblLocationTableAdapter


        ' =========================================
        '              ENTERPRISE
        ' =========================================
        Me.taProfile.FillByUserID(Me.TPDataSet.tblProfile1, VUID)
        ' FillByUserID loads the profile for the typed ID; only the first row is used.
        dt = Me.TPDataSet.tblProfile1

        If dt.Rows.Count > 0 Then

            Dim r As DataRow

            r = dt.Rows(0)
            ' An inactive profile shows the same "Invalid Entry" text as an unknown ID.
            If r("Active") Then
                ' With IDEnable off, the profile exists but ID entry is refused with its own
                ' message.
                If r("IDEnable") Then ' Check if the users ID is enabled in Employee Screen

                    ' tpProfileIdx is shared state: the view dialog and the exception check in
                    ' ProcessDirectIN and ProcessDirectOUT read it later.
                    tpProfileIdx = r("idxProfile")

                    ' *****************************************************
                    ' **** Get the last record and calculate the time *****
                    ' *****************************************************
                    ' Get the last clock in date based upon the week definition of their shift


                    ' Set the last clockin validating date to 2000 in case there is no last clockin date
                    Dim ClockDate As DateTime = CDate("2000-01-01")

                    ' Get the first day of the week that the user should clock in based upon the week definition of the shift 
                    ' and the current day
                    Dim NowDayOfWeek As Integer = Now.DayOfWeek

                    ' Week start: DayOfWeek runs from 0 (Sunday) to 6, and the shift's
                    ' WeekDefinition gives its first day. Example: today Tuesday (2) with
                    ' WeekDefinition Friday (5) gives 2 + 7 = 9, so ClockDate goes back 9 - 5 = 4
                    ' days to the previous Friday. With WeekDefinition Monday (1), it goes back
                    ' one day.
                    Dim LastClockInDayOfWeek As Integer = r("WeekDefinition")
                    If LastClockInDayOfWeek > NowDayOfWeek Then NowDayOfWeek += 7

                    ' Now get the date the user SHOULD have clocked in
                    Dim TimePeriodDate As DateTime = r("TimePeriod")
                    ' The start time is today's date with the time of day taken from TimePeriod.
                    ' It is then moved back by the day count below.
                    Dim tDate As DateTime = CDate(Now.ToShortDateString & " " & TimePeriodDate.ToShortTimeString)
                    If Not IsDate(tDate) Then
                        tDate = Now()
                    End If
                    ClockDate = DateAdd(DateInterval.Day, -(NowDayOfWeek - LastClockInDayOfWeek), tDate)

                    ' Loads the transactions from the week start up to now. Row 0 is taken as the
                    ' latest and decides the arrow and the last-punch text.
                    taTrans.FillByLastRecord(Me.TPDataSet.tblTransactions, tpProfileIdx, ClockDate, Now())
                    dtTrans = Me.TPDataSet.tblTransactions

                    ' Five leading spaces indent the name in the left-aligned line.
                    Line1 = "     " & r("NameDisplay")
                    Line2 = " "

                    If dtTrans.Rows.Count > 0 Then


                        ' Status IN shows the IN arrow, status OUT shows the OUT arrow, and any
                        ' other status shows neither.
                        Select Case dtTrans.Rows(0)("Status")
                            Case tpPCMod.TPStatus.ClockIn
                                ' Make the status arrows correct
                                PicIN.Visible = True
                                PicIN.BringToFront()
                                PicOut.Visible = False
                            Case tpPCMod.TPStatus.ClockOut
                                ' Make the status arrows correct
                                PicIN.Visible = False
                                PicOut.Visible = True
                                PicOut.BringToFront()
                            Case Else
                                ' Make the status arrows correct
                                PicIN.Visible = False
                                PicOut.Visible = False
                                PicOut.BringToFront()
                        End Select
                        ' Line2 shows the calculated time of the latest punch unless the hours
                        ' display below replaces it.
                        Line2 = "     " & Format(CDate(dtTrans.Rows(0)("CalcAsTransDate")), "MMM d  h:mm tt")

                    Else

                        Line2 = " "

                    End If

                    ' Calculate the total number of hours if user is allowed to see them
                    If tpPC.DisplayHours Then

                        If dtTrans.Rows.Count > 0 Then
                            ' A profile flagged as an exception shows dashes instead of hours.
                            If r("Exception") Then
                                ' Make sure the Exception is changed to 1
                                Line2 = "     Hours: --:--  "
                            Else
                                ' No Exception 
                                Dim tTimeIn As DateTime
                                Dim tTimeOut As DateTime
                                Select Case CInt(dtTrans.Rows(0)("Status"))

                                    Case tpPCMod.TPStatus.ClockOut
                                        ' Make the status arrows correct
                                        PicIN.Visible = False
                                        PicOut.Visible = True
                                        PicOut.BringToFront()
                                        ' WeekTotal is stored in minutes, and a negative value
                                        ' shows dashes. So 480 shows "8.00", and -1 shows "--:--".
                                        tpPCMod.RunTime = CInt(dtTrans.Rows(0)("WeekTotal"))
                                        If tpPCMod.RunTime >= 0 Then
                                            Line2 = "     Hours:   " & Format(tpPCMod.RunTime / 60, "0.00")
                                        Else
                                            Line2 = "     Hours:   --:--  "
                                        End If

                                    Case tpPCMod.TPStatus.ClockIn
                                        ' Make the status arrows correct
                                        PicIN.Visible = True
                                        PicIN.BringToFront()
                                        PicOut.Visible = False

                                        ' For an open shift the hours run up to now. The current
                                        ' time is snapped and rounded as an IN punch would be,
                                        ' and the minutes since the IN are added to the earlier
                                        ' closed punches.
                                        tTimeIn = CDate(dtTrans.Rows(0)("CalcAsTransDate"))
                                        ' For an open IN, the running shift ends at the current
                                        ' time from GetFileRemoteTOD.
                                        tTimeOut = GetFileRemoteTOD()

                                        ' Get the shift information
                                        Dim idxShift As Double = r("PtrShift")

                                        Me.taShift.FillByIdx(Me.TPDataSet.tblShift, idxShift)
                                        Dim dtShift As DataTable = Me.TPDataSet.tblShift
                                        Dim rowShift As DataRow

                                        rowShift = dtShift.Rows(0)

                                        If Me.taProfile.GetSnapToEnable(tpProfileIdx) Then
                                            ' The current time is snapped with the IN status, so
                                            ' it lands where an IN punch made now would.
                                            tTimeOut = TPResolveSnapTo(tpPCMod.TPStatus.ClockIn, tTimeOut, False, rowShift)
                                        End If

                                        ' Get the rounding information
                                        Dim idxCompany As Double = r("PtrCompany")

                                        Dim roundingType As Integer = CInt(Me.taCompany.GetRoundingType(idxCompany))
                                        Dim roundingMinutes As Integer = CInt(Me.taCompany.GetRoundingMinutes(idxCompany))
                                        ' It is then rounded the same way, giving the end time
                                        ' used for the open shift.
                                        tTimeOut = TPRound(tTimeOut, tpPCMod.TPStatus.ClockIn, roundingType, roundingMinutes)

                                        ' Counts whole minutes from the last IN's calculated time
                                        ' to the adjusted current time.
                                        Dim TotalMinutes As Integer = DateDiff(DateInterval.Minute, tTimeIn, tTimeOut)

                                        ' Auto lunch applies only when the profile has it and the
                                        ' system threshold is above zero. The zero check also
                                        ' keeps the division below from dividing by zero.
                                        If r("AutoLunch") AndAlso TPTimeBeforeAutoLunch > 0 Then
                                            If TotalMinutes > TPTimeBeforeAutoLunch Then
                                                ' Example: a threshold of 300, 650 minutes worked
                                                ' and an AutoLunchTime of 30 give 650 \ 300 = 2
                                                ' lunches, so the total becomes 650 - 60 = 590
                                                ' minutes.
                                                Dim lunchCount As Integer = TotalMinutes \ TPTimeBeforeAutoLunch
                                                TotalMinutes -= lunchCount * r("AutoLunchTime")
                                            End If
                                        End If

                                        tpPCMod.RunTime = 0
                                        ' When the week has earlier rows, completed segments are
                                        ' added: rows that are not IN, whose WeekTotal is negative
                                        ' and whose TransTotal is zero or more.
                                        If dtTrans.Rows.Count > 1 Then
                                            For tp As Integer = 0 To dtTrans.Rows.Count - 1
                                                If dtTrans.Rows(tp)("Status") <> tpPCMod.TPStatus.ClockIn AndAlso _
                                                    dtTrans.Rows(tp)("WeekTotal") < 0 AndAlso _
                                                    dtTrans.Rows(tp)("TransTotal") >= 0 Then
                                                    tpPCMod.RunTime += dtTrans.Rows(tp)("TransTotal")
                                                End If
                                            Next tp

                                            ' This blank text is always replaced below once
                                            ' RunTime is known.
                                            Line2 = "                "

                                        End If
                                        ' The open segment's minutes are added last. A sum below
                                        ' zero shows dashes.
                                        tpPCMod.RunTime += TotalMinutes

                                        If tpPCMod.RunTime >= 0 Then
                                            Line2 = "     Hours:   " & Format(tpPCMod.RunTime / 60, "0.00")
                                        Else
                                            Line2 = "     Hours:   --:--  "
                                        End If

                                    Case Else
                                        ' Make the status arrows correct
                                        PicIN.Visible = False
                                        PicOut.Visible = False
                                        PicOut.BringToFront()
                                        tpPCMod.RunTime = CInt(dtTrans.Rows(0)("WeekTotal"))
                                        If tpPCMod.RunTime >= 0 Then
                                            Line2 = "     Hours:   " & Format(tpPCMod.RunTime / 60, "0.00")
                                        Else
                                            Line2 = "     Hours:   --:--  "
                                        End If

                                End Select
                            End If

                        Else
                            ' No Trans Data
                            Line2 = "     Hours:    0:00  "

                        End If
                    End If

                    FormatLine1(Line1, ContentAlignment.MiddleLeft)
                    FormatLine2(Line2, ContentAlignment.MiddleLeft)

                    ' Reset the key count back to zero for next user
                    KeyCount = 0
                    ' The key count and digits are cleared as soon as the ID is accepted. The next
                    ' digit then starts a new entry while this user's session stays open.
                    KeyStr = ""

                    ' A new row from the transactions table is prepared now but added only when IN
                    ' or OUT is pressed. If TmrReset fires first, ResetDisplay disables the keys,
                    ' and the row is never saved.
                    rowTrans = dtTrans.NewRow
                    With rowTrans
                        ' The profile's department, shift, company and location are copied into
                        ' the row here.
                        .Item("ptrProfile") = r("idxProfile")
                        .Item("TransType") = tpPCMod.TPTransTypeValue.PC
                        .Item("ptrDepartment") = r("PtrDepartment")
                        .Item("ptrShift") = r("PtrShift")
                        .Item("ptrCompany") = r("PtrCompany")
                        .Item("StationName") = "PC"
                        .Item("ptrLocation") = r("PtrLocation")
                        ' When enabled, the PC-level location replaces the user's own location,
                        ' if the location table holds it.
                        If tpPC.LocationEnable Then
                            .Item("ptrLocation") = If(tpL.GetLocationIdx(tpPC.Location), r("PtrLocation"))
                        End If
                        ' The access user and job start empty. tpProcessJobNumberKey may fill
                        ' PtrJob1 or userDefined1 before the punch.
                        .Item("ptrAccessUser") = System.DBNull.Value
                        .Item("PtrJob1") = System.DBNull.Value
                    End With

                    ' Enable the display modification buttons
                    Call EnableFunctionButtons()

                    If dtSystem.Rows.Count > 0 Then
                        ' A prompt opens when the system enables jobs or the first user-defined
                        ' field and this profile has Prompt1Enable. The prompt length comes from
                        ' Data1PromptLength.
                        If (dtSystem.Rows(0)("Job1Enable") Or dtSystem.Rows(0)("UserDefined1Enable")) And _
                            (r("Prompt1Enable")) Then
                            FormatLine2("     " & dtSystem.Rows(0)("Data1PromptText"), ContentAlignment.MiddleLeft)
                            JobKeyCount = 0
                            ' From here on, digits go to tpProcessJobNumberKey, and JobKeyCount 0
                            ' makes the first digit clear the prompt text.
                            tpJob1_F = True
                            ' Disable the display modification buttons if the job's or user defined data is required
                            DisableFunctionButtons()
                        End If
                    End If

                    ' Make writing of the transaction occur after 5 seconds
                    TmrReset.Interval = 5000

                Else
                    ' =========================================
                    '          USER ID DISABLED
                    ' =========================================

                    ' The user's ID is disabled., Unable to clock IN/OUT or access.
                    FormatLine1("This users keycode", ContentAlignment.MiddleCenter)
                    ' Each refusal resets KeyCount and hides both arrows. The message stays until
                    ' TmrReset restores the clock.
                    FormatLine2("is disabled", ContentAlignment.MiddleCenter)
                    KeyCount = 0
                    PicIN.Visible = False
                    PicOut.Visible = False

                End If

            Else

                ' =========================================
                '            INACTIVE USER
                ' =========================================
                ' The user is not active, Unable to clock IN/OUT or access.
                FormatLine1("Invalid Entry", ContentAlignment.MiddleCenter)
                FormatLine2("", ContentAlignment.MiddleCenter)
                KeyCount = 0
                PicIN.Visible = False
                PicOut.Visible = False

            End If

        Else

            ' *************************************************
            '             INVALID USER ENTRY
            ' *************************************************
            ' No user found, Unable to clock IN/OUT or access.
            FormatLine1("Invalid Entry", ContentAlignment.MiddleCenter)
            FormatLine2("", ContentAlignment.MiddleCenter)
            KeyCount = 0
            PicIN.Visible = False
            PicOut.Visible = False

        End If

    End Sub

    Sub ProcessCloudUserID(ByVal VID As Integer)
        ' =========================================
        '              CLOUD
        ' =========================================

        Dim vUID As String = ""

        ' Example: 42 becomes "0042", the four-digit form used for user file names in the cloud
        ' folder.
        vUID = VID.ToString()
        vUID = vUID.PadLeft(4, "0"c)

        ' A False result means there is no readable file for this ID, and the user record fields
        ' are not refreshed.
        If tpGetUserCloudRecordByUserID(vUID) Then
            Line1 = "     " & tpRemoteUser.DisplayName
            Line2 = " "
            ' Make the status arrows correct
            Select Case tpRemoteUser.Status
                ' Cloud status 1 is IN and 0 is OUT, the same codes that ProcessCloudIN and
                ' ProcessCloudOUT write.
                Case 1
                    PicIN.Visible = True
                    PicIN.BringToFront()
                    PicOut.Visible = False
                Case 0
                    PicIN.Visible = False
                    PicOut.Visible = True
                    PicOut.BringToFront()
                Case Else
                    PicIN.Visible = False
                    PicOut.Visible = False
                    PicOut.BringToFront()
            End Select

            ' Shows the last punch time from the user's file. If that date was unreadable, a fixed
            ' fallback was substituted when the record was read.
            Line2 = "     " & Format(tpRemoteUser.TransDate, "MMM d  h:mm tt")

            FormatLine1(Line1, ContentAlignment.MiddleLeft)
            FormatLine2(Line2, ContentAlignment.MiddleLeft)

            ' Enable this function key
            Call EnableFunctionButtons()
            ' Reset the key count back to zero for next user
            KeyCount = 0
            ' Unlike the database path, this path sets up no job prompt and no rowTrans; IN and
            ' OUT write straight to files.
            KeyStr = ""
        Else

            ' *************************************************
            '             INVALID USER ENTRY
            ' *************************************************
            ' No user found, Unable to clock IN/OUT or access.
            FormatLine1("Invalid Entry", ContentAlignment.MiddleCenter)
            FormatLine2("", ContentAlignment.MiddleCenter)
            KeyCount = 0
            PicIN.Visible = False
            PicOut.Visible = False

        End If

    End Sub

    Function tpInsertTrans(ByVal r As DataRow, ByVal Status As String) As Boolean
        Dim Success As Boolean = False

        ' The row filled here is the form's rowTrans, which both callers also pass in.
        With rowTrans
            Select Case Status
                Case "IN"
                    ' A status other than "IN" or "OUT" leaves Status unchanged.
                    .Item("Status") = tpPCMod.TPStatus.ClockIn
                Case "OUT"
                    .Item("Status") = tpPCMod.TPStatus.ClockOut
            End Select
            ' Each punch gets a fresh primary key, so each press of IN or OUT adds a new row.
            .Item("idxTransaction") = TPGenPrimaryKey()
            .Item("Note") = ""
            ' Several columns are set twice in this block, and the later value is the one stored.
            ' TransTotal, DailyTotal, WeekTotal and RunningTotal end as 0, and Note ends as
            ' DBNull.
            .Item("TransTotal") = tpPCMod.TP_TotalValues.Dash
            .Item("DailyTotal") = tpPCMod.TP_TotalValues.Dash
            .Item("WeekTotal") = tpPCMod.TP_TotalValues.Dash
            .Item("RunningTotal") = tpPCMod.TP_TotalValues.Dash
            .Item("AutoLunchValue") = tpPCMod.TP_TotalValues.Dash
            .Item("ModifiedDate") = Now()
            .Item("DollarAmount") = 0
            .Item("CalcAsTransDate") = Now
            .Item("OnTimeStatus") = 0
            .Item("OT1Total") = 0
            .Item("OT2Total") = 0
            .Item("OT3Total") = 0
            .Item("RegularTime") = 0
            .Item("RegularTotal") = 0
            .Item("OT1") = 0
            .Item("OT2") = 0
            .Item("OT3") = 0
            .Item("Snapped") = False
            ' TransDate and CalcAsTransDate are each read from Now separately.
            .Item("TransDate") = Now
            .Item("OnTimeStatus") = 0
            .Item("Snapped") = False
            .Item("TransTotal") = 0
            .Item("WeekTotal") = 0
            .Item("RunningTotal") = 0
            .Item("Deleted") = False
            .Item("Modified") = False
            .Item("Inserted") = False
            .Item("TimeAmount") = 0
            .Item("Note") = System.DBNull.Value
            .Item("TransType") = tpPCMod.TPTransTypeValue.PC
            .Item("DailyTotal") = 0
            .Item("inptrPrevTrans") = System.DBNull.Value
            .Item("inptrModified") = System.DBNull.Value
        End With

        ' Always returns False.
        Return Success
    End Function

    ''' <summary>
    ''' Collects Data1PromptLength digits; the key arriving when JobKeyCount equals length - 1
    ''' completes the entry. Example: with length 4, three keys are stored and the fourth finishes.
    ''' With Job1Enable on, the number must match a job, whose idxJob goes into PtrJob1. Otherwise
    ''' the digits are kept as text in userDefined1, so leading zeros survive there but not in
    ''' jobNumber.
    ''' </summary>
    Function tpProcessJobNumberKey(ByVal Key As String) As Boolean

        ' We are looking for a job number.
        ' Add the new number to the key string
        TmrReset.Interval = 10000

        Dim Success As Boolean

        ' Example with Data1PromptLength 4: at JobKeyCount 0, 1 and 2, three digits are stored,
        ' and the key arriving at 3 completes the entry.
        If JobKeyCount = (dtSystem.Rows(0)("Data1PromptLength") - 1) Then
            ' We have collected all the numbers of user defined data.
            ' Store the value. If it is a Job Number, verify it is a valid number and fill in
            ' the description, else store it in the Transaction table in the PtrJob1 field.
            ' Proceed to fill in the the user defined fields
            JobKeyStr = JobKeyStr & Key
            ' Val stops at the first non-digit and drops leading zeros, so "0042" looks up job 42.
            Dim jobNumber As Integer = CInt(Val(JobKeyStr))

            If dtSystem.Rows(0)("Job1Enable") Then
                taJob.FillByJobNumber(TPDataSet.tblJob, jobNumber)
                Dim dtJob As DataTable
                dtJob = TPDataSet.Tables("tblJob")
                If dtJob.Rows.Count > 0 Then
                    ' A matching job stores its idxJob and shows its short description. The
                    ' function keys are then enabled so the punch can go ahead.
                    rowTrans("PtrJob1") = dtJob.Rows(0)("idxJob")
                    Line2 = "     " & dtJob.Rows(0)("ShortDescription")

                    Call EnableFunctionButtons()

                Else
                    ' An unknown job leaves IN and OUT disabled and shortens the reset to 3
                    ' seconds, so the session ends without a punch.
                    Line2 = "     Invalid Entry"
                    TmrReset.Interval = 3000
                    ' Disable the display modification buttons if there is a invalid job
                    Call DisableFunctionButtons()
                End If
            Else
                ' Example: after digits 1, 2 and 3, Line2 holds "123", and the fourth key, 4,
                ' makes it "     [1234]".
                Line2 = Line2 & Key
                Line2 = "     [" & Line2 & "]"
                rowTrans("userDefined1") = JobKeyStr

                Call EnableFunctionButtons()

            End If

            ' The prompt closes on every completion, valid or not, so later digits go back to ID
            ' entry.
            tpJob1_F = False
            FormatLine1(Line1, ContentAlignment.MiddleLeft)
            FormatLine2(Line2, ContentAlignment.MiddleLeft)
        Else
            ' The first prompt digit clears the prompt text from Line2 and any leftover job
            ' digits.
            If JobKeyCount = 0 Then
                ' First Number. Clear the line 2
                Line2 = ""
                JobKeyStr = ""
            End If
            JobKeyStr = JobKeyStr & Key

            Line2 = Line2 & Key
            JobKeyCount = JobKeyCount + 1
            FormatLine1(Line1, ContentAlignment.MiddleLeft)
            ' Partial entries are centered; the finished value is shown left-aligned.
            FormatLine2(Line2, ContentAlignment.MiddleCenter)
        End If

        ' Success is never assigned, so the result is always False.
        Return Success

    End Function

    Function DisableFunctionButtons() As Boolean

        'Disable the display modification buttons
        tpPCMod.btnINEnable = False
        ' Function-key image indexes: 0, 1 and 2 are the disabled IN, OUT and View images; 4, 5
        ' and 6 are the enabled ones; 8, 9 and 10 are their hover images. For Clear, 3 is
        ' disabled, 7 enabled and 11 hover.
        BtnIN.Image = Me.ilstFunctionKeys.Images(0)
        tpPCMod.btnOUTEnable = False
        BtnOut.Image = Me.ilstFunctionKeys.Images(1)
        tpPCMod.btnViewEnable = False
        btnView.Image = Me.ilstFunctionKeys.Images(2)

    End Function

    Function EnableFunctionButtons() As Boolean

        ' *** Enable the display modification buttons ****
        tpPCMod.btnINEnable = True
        ' IN and OUT are always enabled here; View is enabled only when the PC options allow
        ' viewing transactions.
        BtnIN.Image = Me.ilstFunctionKeys.Images(4)
        tpPCMod.btnOUTEnable = True
        BtnOut.Image = Me.ilstFunctionKeys.Images(5)
        If tpPC.EnableViewTrans Then
            tpPCMod.btnViewEnable = True
            btnView.Image = Me.ilstFunctionKeys.Images(6)
        Else
            tpPCMod.btnViewEnable = False
            btnView.Image = Me.ilstFunctionKeys.Images(2)
        End If

    End Function

    Private Sub Btn0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn0.Click
        tpKey("0")
    End Sub

    Private Sub Btn1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn1.Click
        tpKey("1")
    End Sub

    Private Sub Btn2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn2.Click
        tpKey("2")
    End Sub

    Private Sub Btn3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn3.Click
        tpKey("3")
    End Sub

    Private Sub Btn4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn4.Click
        tpKey("4")
    End Sub

    Private Sub Btn5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn5.Click
        tpKey("5")
    End Sub

    Private Sub Btn6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn6.Click
        tpKey("6")
    End Sub

    Private Sub Btn7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn7.Click
        tpKey("7")
    End Sub

    Private Sub Btn8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn8.Click
        tpKey("8")
    End Sub

    Private Sub Btn9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn9.Click
        tpKey("9")
    End Sub

    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        FormatLine1("", ContentAlignment.MiddleCenter)
        FormatLine2("", ContentAlignment.MiddleCenter)
        Line1 = ""
        Line2 = ""
        ' KeyStr is left as it is, but the next digit sees KeyCount 0 and clears it, along with
        ' Line1 and Line2.
        KeyCount = 0
        PicIN.Visible = False
        PicOut.Visible = False
    End Sub

    Private Sub BtnOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOut.Click
        If tpPCMod.btnOUTEnable Then
            ' The other keys are disabled before tpKey so no second action can start while the
            ' punch is handled. OUT itself is disabled after tpKey returns, so repeats are ignored
            ' until the next lookup.
            tpPCMod.btnINEnable = False
            BtnIN.Image = Me.ilstFunctionKeys.Images(0)
            tpPCMod.btnViewEnable = False
            btnView.Image = Me.ilstFunctionKeys.Images(2)
            tpPCMod.btnClearEnable = False
            BtnClear.Image = Me.ilstFunctionKeys.Images(3)

            BtnOut.Image = Me.ilstFunctionKeys.Images(1)
            tpKey("OUT")
            tpPCMod.btnOUTEnable = False
        End If
    End Sub

    Private Sub BtnIN_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnIN.Click
        If tpPCMod.btnINEnable Then
            tpPCMod.btnOUTEnable = False
            BtnOut.Image = Me.ilstFunctionKeys.Images(1)
            tpPCMod.btnViewEnable = False
            btnView.Image = Me.ilstFunctionKeys.Images(2)
            tpPCMod.btnClearEnable = False
            BtnClear.Image = Me.ilstFunctionKeys.Images(3)
            BtnIN.Image = Me.ilstFunctionKeys.Images(0)
            tpKey("IN")
            tpPCMod.btnINEnable = False
        End If
    End Sub

    Private Sub TmrReset_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrReset.Tick

        ' Runs each time the TmrReset interval elapses, whatever interval the last action chose.
        ResetDisplay()

    End Sub


    Function ResetDisplay() As Boolean
        Dim Month, AmPm As String
        ' The clock comes from GetFileRemoteTOD, the same time source used for open-shift hours.
        Dim tmpTime As DateTime = GetFileRemoteTOD()
        Dim tmpDate, TOD As String
        Try
            ' First setup the lines
            Month = Format(tmpTime, "MMM")
            tmpDate = Format(tmpTime.Day, "0")
            TOD = Format(tmpTime, "h:mm")
            AmPm = Format(tmpTime, "tt")
            ' Line1 becomes the month abbreviation, the day without a leading zero, five spaces,
            ' then the time and AM or PM.
            Line1 = Month & " " & tmpDate & "     " & TOD & " " & AmPm
            Line2 = ""
            KeyStr = ""
            KeyCount = 0
            PicIN.Visible = False
            PicOut.Visible = False
            FormatLine1(Line1, ContentAlignment.MiddleCenter)
            FormatLine2(Line2, ContentAlignment.MiddleCenter)
            ' Clears the prompt flag and both iButton IDs, so the same badge is accepted again
            ' after a reset.
            tpJob1_F = False
            tpPCMod.tpiButton = ""
            tpPCMod.tpPiButton = ""

            BtnClear.Image = Me.ilstFunctionKeys.Images(3)
            ' Disabling the function keys drops any pending session: once IN and OUT are off, a
            ' prepared rowTrans is never added.
            Call DisableFunctionButtons()

        Catch ex As Exception
            ' Any error while building the display is shown in a message box instead of being
            ' raised from the timer tick.
            MsgBox("Error: " & ex.Message)
        End Try

    End Function

    Function FormatLine1(ByVal L1 As String, ByVal Just1 As ContentAlignment) As Boolean
        LblLine1.Text = L1
        LblLine1.TextAlign = Just1

        Return True
    End Function

    Function FormatLine2(ByVal L2 As String, ByVal Just2 As ContentAlignment) As Boolean
        LblLine2.Text = L2
        LblLine2.TextAlign = Just2

        Return True
    End Function

    Private Sub cmsOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsOptions.Click

        ' When a password is required, Cancel on its dialog leaves without opening the options.
        If tpPC.EnablePassword Then
            Dim diagPassword As New DiaPassword
            diagPassword.ShowDialog()
            diagPassword.Dispose()
            If diagPassword.DialogResult = Windows.Forms.DialogResult.Cancel Then Exit Sub
        End If

        Dim diagOptions As New DiaOptions
        diagOptions.ShowDialog()
        ' After OK, the display is rebuilt as at startup, because the options may change the
        ' layout and display settings.
        If diagOptions.DialogResult = Windows.Forms.DialogResult.OK Then
            ' Initialize the display
            LblDisplay.Text = ""
            LblLine1.Text = ""
            LblLine2.Text = ""
            KeyCount = 0
            Line1 = ""
            Line2 = ""
            KeyStr = ""
            ' Make the status arrows invisible
            PicIN.Visible = False
            PicOut.Visible = False
            'Disable the Display Modification Buttons
            DisableFunctionButtons()
            ' Set the time to do the reset after 5000 milliseconds (5 seconds)
            TmrReset.Interval = 5000
            TmrReset.Enabled = True
            ResetDisplay()
            If tpPC.EnableKeypad = True Then
                DisplayLarge()
            Else
                DisplaySmall()
            End If

        End If

        ' Restarts the minimize countdown whatever the dialog result, since btnMenu_Click stopped
        ' it.
        If tpPC.EnableMinimize Then
            tmrMinimize.Enabled = True
            tmrMinimize.Interval = TPMinimize
        End If


    End Sub

    Sub InitializeCloud()

        Dim TPNETDatabase As String = Path.Combine(tpDataPath.Root, "tpNetwork.mdb")
        Dim tpReg As String = "Software\ZalvaRex Corporation\Time and Attendance IV\PC"

        ' Update the registry entries

        tpDataPath.Cloud = True
        ' The cloud mode and secure flag are saved under the PC key, and the cloud path under a
        ' separate key.
        tpSetRegEntry("CurrentUser", tpReg, "SendDataToCloud", CStr(tpDataPath.Cloud))
        tpSetRegEntry("CurrentUser", tpReg, "Secure", CStr(tpPC.Secure))
        ' The new cloud path is taken from tpCloudPathTemp before it is saved and the PC folder is
        ' set up.
        tpDataPath.CloudPath = tpCloudPathTemp

        tpSetRegEntry("CurrentUser", "Software\ZalvaRex Corporation\Time and Attendance IV\Cloud", "CloudPath", tpDataPath.CloudPath)
        tpSetupPCCloudDirectory()
        picCloud.Visible = True

    End Sub

    Sub InitializeLocalDatabase()

        Do
            ' Each pass takes the path from tpDataPathTemp, points the main adapters at it, and
            ' runs the same registration and license checks as startup.
            tpDataPath.Database = tpDataPathTemp

            My.Settings("TPDataConnectionString") = TPChangeDatabaseDataSource(My.Settings("TPDataConnectionString"), tpDataPath.Database)
            LoadMainConnectionStrings()

            If CheckSystemRegistration() = False Then
                End
            Else
                GetRegInfo()
            End If

            ' This points ta2700 at Network.mdb under Root.
            My.Settings("NetworkConnectionString") = TPChangeDatabaseDataSource(My.Settings("NetworkConnectionString"), tpDataPath.Root & "\Network.mdb")
            ta2700.Connection.ConnectionString = My.Settings("NetworkConnectionString")
            If Not CheckPCLicense() Then
                Dim response As Integer = MsgBox("Do you want to connect to a different database?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question)
                If response = MsgBoxResult.Yes Then
                    ' Configure database settings model dialog box & wait for user to respond
                    ' If user says yes to configure it then display the dialog box
                    ' Else User said no so exit the program
                    Dim diagDB As New DataLocationOptions
                    diagDB.ShowDialog()
                    ' Cancel leaves the sub without registering the hotkey. Any other answer runs
                    ' the loop again with tpDataPathTemp.
                    If diagDB.DialogResult = Windows.Forms.DialogResult.Cancel Then
                        ' Terminate program
                        Exit Sub
                    End If
                Else
                    ' Terminate program
                    End
                End If
            Else
                ' Leaves once the license check passes.
                Exit Do
            End If
        Loop

        ' The hotkey is registered only on the successful path.
        SetHotKey()


    End Sub

    Sub DisplayLarge()
        Me.BackgroundImage = My.Resources.Resources.Backround_Blue_Keys
        Btn0.Visible = True
        Btn1.Visible = True
        Btn2.Visible = True
        Btn3.Visible = True
        Btn4.Visible = True
        Btn5.Visible = True
        Btn6.Visible = True
        Btn7.Visible = True
        Btn8.Visible = True
        Btn9.Visible = True

        BtnIN.Visible = True
        BtnOut.Visible = True
        btnView.Visible = True
        BtnExit.Visible = True
        BtnClear.Visible = True
        ' The layout sizes and positions are fixed pixel values for each background image.
        btnMenu.Size = New Size(46, 46)
        btnMenu.Location = New Point(27, 275)
        picCloud.Location = New Point(218, 352)
        Me.Size = New Size(287, 384)

        ' Enable the Normal Minimize Handling
        lblMinimizeSmall.Enabled = False

        ' Set the view button button to non-visible if in the cloud
        If tpDataPath.Cloud Then
            ' The View key is hidden in cloud mode, where transactions live in files instead of
            ' the database.
            btnView.Visible = False
        End If


    End Sub

    Sub DisplaySmall()
        Me.BackgroundImage = My.Resources.Resources.Mockup4_small
        Btn0.Visible = False
        Btn1.Visible = False
        Btn2.Visible = False
        Btn3.Visible = False
        Btn4.Visible = False
        Btn5.Visible = False
        Btn6.Visible = False
        Btn7.Visible = False
        Btn8.Visible = False
        Btn9.Visible = False

        BtnIN.Visible = False
        BtnOut.Visible = False
        btnView.Visible = False
        BtnExit.Visible = False
        BtnClear.Visible = False
        btnMenu.Size = New Size(46, 24)
        btnMenu.Location = New Point(213, 125)
        picCloud.Location = New Point(218, 99)
        Me.Size = New Size(287, 159)
        ' Enable the small display Minimize Handling
        lblMinimizeSmall.Enabled = True

    End Sub

    ''' <summary>
    ''' End stops the process at once, without Close, so FormClosing does not run.
    ''' </summary>
    Private Sub cmsExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsExit.Click
        End
    End Sub

    Private Sub tmrGetiButton_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrGetiButton.Tick
        ' ************************************************************************************************
        ' *********** iButton Processing **********************
        ' ************************************************************************************************
        Dim i As Integer, Result As Integer
        ' Static keeps the error count across ticks. After six caught errors, every later tick
        ' returns at once and the reader is no longer polled.
        Static tpiButtonErrorCount As Integer = 0
        Dim ClockDate As DateTime
        Dim iButtonID As String
        Dim RawReadData(8) As Byte

        ' *****************************************************************
        ' Read from Data Block 1, Page 0
        RawReadData(0) = 1
        RawReadData(1) = 2
        RawReadData(2) = 3
        RawReadData(3) = 4
        RawReadData(4) = 5
        RawReadData(5) = 6
        RawReadData(6) = 7
        RawReadData(7) = 8
        ' ****************************************************************
        ' Reset and detect all iButtons
        If tpiButtonErrorCount > 5 Then
            Exit Sub
        End If


        Try
            ' Result 1 is an open session. Results 2 and 3 leave through Exit Try and any other
            ' value through Exit Sub; either way the tick ends with tpPiButton unchanged.
            Result = iBTMEXMod.iBOpenSession("Any", iBTMEXMod.SHandle, iBTMEXMod.ROM)
            Select Case Result
                ' Handle the session result.
                Case 1
                    ' Session opened. Get on with it...
                Case 2, 3
                    Exit Try
                Case Else
                    Exit Sub
            End Select
            ' The result of the page read is not checked. A failing read that throws is counted by
            ' the Catch.
            i = iBTMEXMod.ReadDS1977Page(iBTMEXMod.SHandle, iBTMEXMod.ReadBuf, RawReadData, 0, 0)
            ' We got a Page 0. Therefore, we got the ID. Now process it.

            ' Test if another iButton is read consecutively without lifting the first one.
            tpPCMod.tpiButton = tpUtilityMod.FormatROMID(iBTMEXMod.ROM, "", "", True)
            ' A badge equal to the one read on the previous successful tick is ignored, so a badge
            ' left on the reader does not start a new session on every tick.
            If tpPCMod.tpiButton <> tpPCMod.tpPiButton Then

                ' *** Get the user's information
                If tpPCMod.tpiButton.Length <> 16 Then
                    ' *************************************************
                    '             INVALID USER ENTRY
                    ' *************************************************
                    ' No user found, Unable to clock IN/OUT or access.
                    FormatLine1("Invalid Entry", ContentAlignment.MiddleCenter)
                    FormatLine2("", ContentAlignment.MiddleCenter)
                    KeyCount = 0
                    PicIN.Visible = False
                    PicOut.Visible = False
                Else
                    ' The formatted ID must be 16 characters long. The badge value looked up is
                    ' its 12 middle characters, starting at index 2.
                    iButtonID = tpPCMod.tpiButton.Substring(2, 12)
                    Dim dtMain As DataTable
                    If Not tpDataPath.Cloud Then

                        Me.taProfile.FillByiButton(Me.TPDataSet.tblProfile1, iButtonID)

                        dtMain = Me.TPDataSet.tblProfile1

                        ' If Enterprise Version
                        If dtMain.Rows.Count > 0 Then

                            ' Make writing of the transaction occur after 3 seconds
                            TmrReset.Interval = 3000

                            Dim r As DataRow = dtMain.Rows(0)

                            Dim idxProfile As Double = r("idxProfile")
                            tpProfileIdx = idxProfile

                            ' The last record is searched from a fixed early date to now, not from
                            ' the shift's week start as for typed IDs.
                            ClockDate = CDate("2010-01-01")
                            Me.taTrans.FillByLastRecord(Me.TPDataSet.tblTransactions, idxProfile, ClockDate, Now())
                            dtTrans = Me.TPDataSet.tblTransactions

                            If dtTrans.Rows.Count > 0 Then
                                If dtTrans.Rows(0)("Status") = tpPCMod.TPStatus.ClockIn Then
                                    ' Indicate IN by displaying the IN Arrow
                                    PicIN.Visible = True
                                    PicIN.BringToFront()
                                    PicOut.Visible = False
                                Else
                                    ' Indicate OUT by displaying the OUT Arrow
                                    PicIN.Visible = False
                                    PicOut.Visible = True
                                    PicOut.BringToFront()
                                End If
                                Line2 = "     " & Format(CDate(dtTrans.Rows(0)("CalcAsTransDate")), "MMM d  h:mm tt")
                            Else
                                ' Display blank line
                                Line2 = " "
                            End If

                            Line1 = "     " & r("NameDisplay")
                            FormatLine1(Line1, ContentAlignment.MiddleLeft)
                            FormatLine2(Line2, ContentAlignment.MiddleLeft)
                            ' Reset the key count back to zero for next user
                            KeyCount = 0
                            KeyStr = ""
                            'Insert transaction in the database
                            rowTrans = dtTrans.NewRow
                            ' The row is prepared as in ProcessDirectUserID, but without the
                            ' PC-level location override or the job prompt.
                            With rowTrans
                                .Item("ptrProfile") = r("idxProfile")
                                .Item("TransType") = tpPCMod.TPTransTypeValue.PC
                                .Item("ptrDepartment") = r("PtrDepartment")
                                .Item("ptrShift") = r("PtrShift")
                                .Item("ptrCompany") = r("PtrCompany")
                                .Item("StationName") = "PC"
                                .Item("ptrLocation") = r("PtrLocation")
                                .Item("ptrAccessUser") = System.DBNull.Value
                                .Item("PtrJob1") = System.DBNull.Value
                            End With

                            ' Enable the display modification buttons
                            BtnClear.Image = Me.ilstFunctionKeys.Images(7)
                            tpPCMod.btnClearEnable = True
                            ' The reset is set to 3 seconds here, so the user has that long to
                            ' press IN or OUT.
                            Call EnableFunctionButtons()
                            ' Make writing of the transaction occur
                            TmrReset.Interval = 3000
                        Else
                            ' Invalid iButton Entry. Not in Database.

                            FormatLine1("Invalid Entry!", ContentAlignment.MiddleCenter)
                            FormatLine2(" ", ContentAlignment.MiddleCenter)
                            KeyCount = 0
                            PicIN.Visible = False
                            PicOut.Visible = False
                        End If
                    Else
                        ' ******************************************
                        ' ** CLOUD
                        ' ******************************************
                        If tpGetUserCloudRecordiButton(iButtonID) Then
                            ' Got User Record from the iButton
                            Line1 = "     " & tpRemoteUser.DisplayName
                            ' The cloud path mirrors ProcessCloudUserID and gives a 5-second
                            ' window to punch.
                            Line2 = " "
                            ' Make the status arrows correct
                            Select Case tpRemoteUser.Status
                                Case 0
                                    PicIN.Visible = False
                                    PicOut.Visible = True
                                    PicOut.BringToFront()
                                Case 1
                                    PicIN.Visible = True
                                    PicIN.BringToFront()
                                    PicOut.Visible = False
                                Case Else
                                    PicIN.Visible = False
                                    PicOut.Visible = False
                                    PicOut.BringToFront()
                            End Select

                            Line2 = "     " & Format(tpRemoteUser.TransDate, "MMM d  h:mm tt")

                            FormatLine1(Line1, ContentAlignment.MiddleLeft)
                            FormatLine2(Line2, ContentAlignment.MiddleLeft)
                            ' Enable the display modification buttons
                            BtnClear.Image = Me.ilstFunctionKeys.Images(7)
                            tpPCMod.btnClearEnable = True
                            Call EnableFunctionButtons()
                            ' Make writing of the transaction occur
                            TmrReset.Interval = 5000
                            ' Reset the key count back to zero for next user
                            KeyCount = 0
                            KeyStr = ""
                        Else
                            ' Invalid iButton Entry. Not in Database.
                            FormatLine1("Invalid Entry!", ContentAlignment.MiddleCenter)
                            FormatLine2(" ", ContentAlignment.MiddleCenter)
                            KeyCount = 0
                            PicIN.Visible = False
                            PicOut.Visible = False
                        End If
                    End If
                End If
            End If
            ' Remembered for the next tick's comparison; ResetDisplay clears it.
            tpPCMod.tpPiButton = tpPCMod.tpiButton

        Catch
            ' Any exception from the reader or the lookup counts toward the limit checked at the
            ' top.
            tpiButtonErrorCount += 1
        End Try

    End Sub

    Function tpGetUserCloudRecordByUserID(ByVal UID As String) As Boolean

        Dim UserFile As String
        Dim Success As Boolean = False

        ' Check if User's information is in the Cloud
        UserFile = UID.PadLeft(4, "0"c) & ".csv"

        ' The user file name is the four-digit ID plus .csv, directly under CloudPath.
        UserFile = Path.Combine(tpDataPath.CloudPath, UserFile)
        If File.Exists(UserFile) Then
            Try

                'Read the contents of file into a string variable
                Dim reader As New Microsoft.VisualBasic.FileIO.TextFieldParser(UserFile)
                reader.TextFieldType = FileIO.FieldType.Delimited
                reader.Delimiters = New String() {","}
                reader.HasFieldsEnclosedInQuotes = True
                Try
                    ' Only the first record is read. Field 0 is the status, 1 the display name, 2
                    ' the user ID, 4 the last punch time, 5 to 8 the totals, and 12 to 16 the
                    ' company, location, department, shift and pay type.
                    Dim currentRow As String() = reader.ReadFields()
                    ' A non-numeric status or ID throws, and the outer Catch makes the function
                    ' return False.
                    tpRemoteUser.Status = CInt(currentRow(0))
                    tpRemoteUser.DisplayName = currentRow(1)
                    tpRemoteUser.UserID = CInt(currentRow(2))
                    Dim tempDate As String = currentRow(4)
                    If IsDate(tempDate) Then
                        tpRemoteUser.TransDate = CDate(tempDate)
                    Else
                        tpRemoteUser.TransDate = CDate("Jan 1, 2000")
                    End If


                    tpRemoteUser.RegTotal = currentRow(5)
                    tpRemoteUser.OT1Total = currentRow(6)
                    tpRemoteUser.OT2Total = currentRow(7)
                    tpRemoteUser.OT3Total = currentRow(8)
                    tpRemoteUser.CompanyName = currentRow(12)
                    tpRemoteUser.LocationName = currentRow(13)
                    ' With the PC-level location enabled, the PC's location replaces the one in
                    ' the file, so cloud transaction lines carry the PC's location.
                    If tpPC.LocationEnable = True Then
                        tpRemoteUser.LocationName = tpPC.Location
                    End If
                    tpRemoteUser.DeptName = currentRow(14)
                    tpRemoteUser.ShiftName = currentRow(15)
                    tpRemoteUser.PayTypeName = currentRow(16)


                Catch ex As FileIO.MalformedLineException
                    ' A malformed first line is reported and gives False; Finally still closes the
                    ' reader.
                    MsgBox("Line " & ex.Message & "is not valid and will be skipped.")
                    Success = False
                    Return Success

                Finally
                    ' Close the text reader
                    reader.Close()
                End Try

            Catch ex As Exception
                ' If file could not be read set result return to blank
                Success = False
                Return Success
            End Try
        Else
            Return False
        End If

        ' Reached only after a full read, when every field above has been copied into
        ' tpRemoteUser.
        Return True
    End Function


    ''' <summary>
    ''' Scans every slot of tpiButtonArray, which tpFilliButtonArray fills sparsely; an unused slot
    ''' (UID -1) holds no badge. A badge matches when the stored value contains iB.
    ''' </summary>
    Function tpGetUserCloudRecordiButton(ByVal iB As String) As Boolean
        Dim i As Integer = 0
        While i <= tpiButtonArray.GetUpperBound(0)
            If tpiButtonArray(i).iButton.Contains(iB) Then
                ' The first matching slot wins. Its numeric UID is passed on as text, which the
                ' callee pads to four digits.
                Return tpGetUserCloudRecordByUserID(tpiButtonArray(i).UID.ToString)
            End If
            i += 1
        End While
        Return False
    End Function

    Private Sub tmrMinimize_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMinimize.Tick
        If tpPC.EnableMinimize Then
            ' Minimizing also ends any drag in progress. The timer keeps running, so later ticks
            ' minimize the form again.
            Me.WindowState = FormWindowState.Minimized
            IsDragging = False
        Else
            tmrMinimize.Enabled = False
        End If
    End Sub

    Private Sub cmsDataLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsDataLocation.Click
        ' The loop lets the user switch back and forth. Retry in either dialog flips the mode and
        ' shows the other dialog, Cancel leaves with nothing changed, and any other answer keeps
        ' the current mode.
        While True
            If Not tpDataPath.Cloud Then
                Dim diagDB As New DataLocationOptions
                diagDB.ShowDialog()
                If diagDB.DialogResult = Windows.Forms.DialogResult.Cancel Then Exit Sub
                If diagDB.DialogResult = Windows.Forms.DialogResult.Retry Then
                    tpDataPath.Cloud = True
                Else
                    ' Cleanup the Local Directory.
                    If Directory.Exists(tpDataPath.CloudPCPath) Then Directory.Delete(tpDataPath.CloudPCPath, True)
                    ' Choosing the database location deletes the local cloud PC folder and
                    ' everything in it.
                    Exit While
                End If
            Else
                Dim diagCloud As New DiaCloudLocationOptions
                diagCloud.ShowDialog()
                If diagCloud.DialogResult = Windows.Forms.DialogResult.Cancel Then Exit Sub
                If diagCloud.DialogResult = Windows.Forms.DialogResult.Retry Then
                    tpDataPath.Cloud = False
                Else
                    Exit While
                End If
            End If
        End While

        ' The New file is rewritten and the whole startup sequence rerun, so the new mode and
        ' location take effect without a restart.
        tpWriteNewFile()
        PerformStartupTasks()
    End Sub

    Sub LoadMainConnectionStrings()
        ' Load all connection strings for the main database
        Me.taProfile.Connection.ConnectionString = My.Settings("TPDataConnectionString")
        ' All main-database adapters share one string. It must be set after TPDataConnectionString
        ' changes and before any Fill, such as the one in CheckSystemRegistration.
        Me.taTrans.Connection.ConnectionString = My.Settings("TPDataConnectionString")
        Me.taJob.Connection.ConnectionString = My.Settings("TPDataConnectionString")
        Me.taSystem.Connection.ConnectionString = My.Settings("TPDataConnectionString")
        Me.taShift.Connection.ConnectionString = My.Settings("TPDataConnectionString")
        Me.taCompany.Connection.ConnectionString = My.Settings("TPDataConnectionString")
        ' *********************************************
    End Sub

    Private Sub cmsUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsUpdates.Click
        ' The minimize countdown restarts only when minimizing is enabled.
        tpCheckForUpdates()
        If tpPC.EnableMinimize Then
            tmrMinimize.Enabled = True
            tmrMinimize.Interval = TPMinimize
        End If
    End Sub

    Private Sub cmsAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsAbout.Click
        Dim diagAbout As New DiaAbout
        diagAbout.ShowDialog()

        If tpPC.EnableMinimize Then
            tmrMinimize.Enabled = True
            tmrMinimize.Interval = TPMinimize
        End If
    End Sub

    Private Sub btnMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMenu.Click
        ' Stops the minimize countdown while the menu is open; the menu item handlers restart it.
        tmrMinimize.Enabled = False
        cmsMenu.Show(MousePosition.X, MousePosition.Y)
    End Sub

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        ' tpProfileIdx is the profile of the last looked-up user; the dialog opens only while View
        ' is enabled.
        Dim diagViewTrans As New DiaViewTrans(tpProfileIdx)
        tmrMinimize.Enabled = False
        If tpPCMod.btnViewEnable Then
            diagViewTrans.ShowDialog()
            If tpPC.EnableMinimize Then
                tmrMinimize.Interval = TPMinimize
                tmrMinimize.Enabled = True
            End If
        End If
    End Sub

    Private Sub FrmKeypad_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            IsDragging = True
            ' Stores the press point in form coordinates for the offset used in MouseMove.
            ClickedPoint = New Point(e.X, e.Y)
        End If
    End Sub

    Private Sub FrmKeypad_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If IsDragging = True Then
            tmrMinimize.Interval = TPMinimize
            Dim NewLocation As Point = Me.PointToScreen(New Point(e.X, e.Y))
            ' The window's top-left corner is the cursor's screen point minus the click point and
            ' the caption and border heights. Example: a click at (10, 20) with caption height 23
            ' and border 1 offsets the location by (-10, -44).
            NewLocation.Offset(ClickedPoint.X * -1, _
                               (ClickedPoint.Y + SystemInformation.CaptionHeight + _
                               SystemInformation.BorderSize.Height) * -1)
            Me.Location = NewLocation
        End If
    End Sub

    Private Sub FrmKeypad_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        IsDragging = False
        ' Releasing the mouse turns the minimize timer back on even if minimizing is off;
        ' tmrMinimize_Tick then turns it off again.
        tmrMinimize.Enabled = True
    End Sub

    Private Sub cmsMenu_Closing(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosingEventArgs) Handles cmsMenu.Closing
        ' The form leaves top-most while the menu is open and becomes top-most again when the menu
        ' closes.
        Me.TopMost = True
    End Sub

    Private Sub cmsMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cmsMenu.Opening
        Me.TopMost = False
    End Sub

    Private Sub btnMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub cmsMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmsMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' MouseDown is attached here with AddHandler because FrmKeypad_MouseDown has no Handles
    ''' clause, and dragging depends on it.
    ''' </summary>
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler Me.MouseDown, AddressOf FrmKeypad_MouseDown

    End Sub

    Private Sub btnMenu_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMenu.MouseHover
        btnMenu.Image = My.Resources.Resources.Button_menu_white
    End Sub

    Private Sub btnMenu_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMenu.MouseLeave
        btnMenu.Image = My.Resources.Resources.Button_menu
    End Sub

    Private Sub BtnExit_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.MouseHover
        BtnExit.Image = My.Resources.Resources.Button_exit_white
    End Sub

    Private Sub BtnExit_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.MouseLeave
        BtnExit.Image = My.Resources.Resources.Button_exit
    End Sub

    Private Sub Btn0_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn0.MouseHover
        ' Number-key images: index n is the normal image for digit n, and n + 10 is its hover
        ' image.
        Btn0.Image = ilstNumberKeys.Images(10)
    End Sub

    Private Sub Btn0_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn0.MouseLeave
        Btn0.Image = ilstNumberKeys.Images(0)
    End Sub

    Private Sub Btn1_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn1.MouseHover
        Btn1.Image = ilstNumberKeys.Images(11)
    End Sub

    Private Sub Btn1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn1.MouseLeave
        Btn1.Image = ilstNumberKeys.Images(1)
    End Sub

    Private Sub Btn2_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn2.MouseHover
        Btn2.Image = ilstNumberKeys.Images(12)
    End Sub

    Private Sub Btn2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn2.MouseLeave
        Btn2.Image = ilstNumberKeys.Images(2)
    End Sub

    Private Sub Btn3_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn3.MouseHover
        Btn3.Image = ilstNumberKeys.Images(13)
    End Sub

    Private Sub Btn3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn3.MouseLeave
        Btn3.Image = ilstNumberKeys.Images(3)
    End Sub

    Private Sub Btn4_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn4.MouseHover
        Btn4.Image = ilstNumberKeys.Images(14)
    End Sub

    Private Sub Btn4_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn4.MouseLeave
        Btn4.Image = ilstNumberKeys.Images(4)
    End Sub

    Private Sub Btn5_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn5.MouseHover
        Btn5.Image = ilstNumberKeys.Images(15)
    End Sub

    Private Sub Btn5_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn5.MouseLeave
        Btn5.Image = ilstNumberKeys.Images(5)
    End Sub

    Private Sub Btn6_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn6.MouseHover
        Btn6.Image = ilstNumberKeys.Images(16)
    End Sub

    Private Sub Btn6_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn6.MouseLeave
        Btn6.Image = ilstNumberKeys.Images(6)
    End Sub

    Private Sub Btn7_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn7.MouseHover
        Btn7.Image = ilstNumberKeys.Images(17)
    End Sub

    Private Sub Btn7_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn7.MouseLeave
        Btn7.Image = ilstNumberKeys.Images(7)
    End Sub

    Private Sub Btn8_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn8.MouseHover
        Btn8.Image = ilstNumberKeys.Images(18)
    End Sub

    Private Sub Btn8_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn8.MouseLeave
        Btn8.Image = ilstNumberKeys.Images(8)
    End Sub

    Private Sub Btn9_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn9.MouseHover
        Btn9.Image = ilstNumberKeys.Images(19)
    End Sub

    Private Sub Btn9_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn9.MouseLeave
        Btn9.Image = ilstNumberKeys.Images(9)
    End Sub

    Private Sub lblMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub lblMinimizeSmall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMinimizeSmall.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub BtnIN_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnIN.MouseHover
        ' Hover images change only while the key is enabled, so a disabled key keeps its disabled
        ' image.
        If tpPCMod.btnINEnable Then BtnIN.Image = ilstFunctionKeys.Images(8)
    End Sub

    Private Sub BtnIN_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnIN.MouseLeave
        If tpPCMod.btnINEnable Then BtnIN.Image = ilstFunctionKeys.Images(4)
    End Sub

    Private Sub BtnOut_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOut.MouseHover
        If tpPCMod.btnOUTEnable Then BtnOut.Image = ilstFunctionKeys.Images(9)
    End Sub

    Private Sub BtnOut_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOut.MouseLeave
        If tpPCMod.btnOUTEnable Then BtnOut.Image = ilstFunctionKeys.Images(5)
    End Sub

    Private Sub btnView_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnView.MouseHover
        If tpPCMod.btnViewEnable Then btnView.Image = ilstFunctionKeys.Images(10)
    End Sub

    Private Sub btnView_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnView.MouseLeave
        If tpPCMod.btnViewEnable Then btnView.Image = ilstFunctionKeys.Images(6)
    End Sub

    Private Sub BtnClear_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClear.MouseHover
        If tpPCMod.btnClearEnable Then BtnClear.Image = ilstFunctionKeys.Images(11)
    End Sub

    Private Sub BtnClear_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnClear.MouseLeave
        If tpPCMod.btnClearEnable Then BtnClear.Image = ilstFunctionKeys.Images(7)
    End Sub

    Function tpCheckForUpdates() As Boolean
        Dim startInfo As New System.Diagnostics.ProcessStartInfo
        Dim FullPathName As String
        Dim FolderName As String
        Dim processID As Integer

        ' The update checker is located in the parent folder of the application folder
        FullPathName = System.Windows.Forms.Application.StartupPath
        ' The update checker is looked for in the parent of the startup folder.
        FolderName = System.IO.Path.GetDirectoryName(FullPathName)
        Try
            startInfo.FileName = FolderName & "\tpUpdateChecker.exe"
            Dim processes() As Process
            ' A running instance is brought to the front by process id instead of starting
            ' another.
            If System.Diagnostics.Process.GetProcessesByName("tpUpdateChecker").Length > 0 Then
                processes = System.Diagnostics.Process.GetProcesses()
                For i As Integer = 0 To processes.GetUpperBound(0)
                    If processes(i).ProcessName = "tpUpdateChecker" Then
                        processID = processes(i).Id
                        Exit For
                    End If
                Next
                AppActivate(processID)

            Else
                Try
                    System.Diagnostics.Process.Start(startInfo)
                Catch ex As Exception
                    ' A failed start is reported to the user; any other error in this function is
                    ' silently ignored.
                    MsgBox("Failed to launch ZalvaRex Update Checker." & vbNewLine & vbNewLine & "Check to make sure that ZalvaRex Update Checker is installed on this computer.", vbExclamation)
                End Try
            End If
        Catch err As Exception
        End Try
    End Function

    ''' <summary>
    ''' Starts DalnoLixUpdater.exe from the application folder with /silent, or activates an
    ''' instance that is already running.
    ''' </summary>
    Function tpAutoCheckForUpdates() As Boolean
        Dim startInfo As New System.Diagnostics.ProcessStartInfo
        Dim processID As Integer
        Dim FullPathName As String
        Try
            FullPathName = System.Windows.Forms.Application.StartupPath
            startInfo.FileName = FullPathName & "\DalnoLixUpdater.exe"
            startInfo.Arguments = "/silent" ' Silently start the updater
            Dim processes() As Process
            If System.Diagnostics.Process.GetProcessesByName("DalnoLixUpdater").Length > 0 Then
                processes = System.Diagnostics.Process.GetProcesses()
                For i As Integer = 0 To processes.GetUpperBound(0)
                    If processes(i).ProcessName = "DalnoLixUpdater" Then
                        processID = processes(i).Id
                        Exit For
                    End If
                Next
                AppActivate(processID)

            Else
                Try
                    System.Diagnostics.Process.Start(startInfo)
                Catch ex As Exception
                    MsgBox("Failed to launch ZalvaRex PC Updater." & vbNewLine & vbNewLine & "Check to make sure that ZalvaRex PC Updater is installed on this computer.", vbExclamation)
                End Try
            End If

        Catch err As Exception

        End Try

    End Function

    Private Sub tmrUpdates_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrUpdates.Tick
        ' Turned off first so the timer fires only once.
        tmrUpdates.Enabled = False

        ' Start the silent update check once after startup
        tpAutoCheckForUpdates()
    End Sub

    Private Sub fswProperties_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles fswProperties.Changed
        ' ************************************************************************************
        ' *************** Look for changes in the Properties file ****************************
        ' *************** to change to the keypad display or prompt numberic display *********
        ' ************************************************************************************
        If tpGetNewPCOptions() Then
            ' Only if there is a change in display
            If tpPC.EnableKeypad = True Then
                ' The layout is rebuilt only when tpGetNewPCOptions reports a change.
                DisplayLarge()
            Else
                DisplaySmall()
            End If
        End If
    End Sub

    Private Sub fswRefresh_Changed(ByVal sender As Object, ByVal e As System.IO.FileSystemEventArgs) Handles fswRefresh.Created, fswRefresh.Changed
        Dim pcDir As String
        ' Uses the same PC folder as CreatePCDirectory, under Root.
        pcDir = Path.Combine(tpDataPath.Root, "PC")
        pcDir = Path.Combine(pcDir, tpGetComputerName())
        If Directory.Exists(pcDir) Then
            pcDir = Path.Combine(pcDir, "Refresh")
            If File.Exists(pcDir) Then
                ' The Refresh file is a one-shot request: the work below runs only when it exists,
                ' and it is deleted first.
                File.Delete(pcDir)

                ' Get the properties from the network database and write them out
                Dim dt As DataTable
                ' Options are reloaded from this computer's network row. The row must exist, since
                ' Rows(0) throws otherwise.
                dt = Me.ta2700.GetDataByComputerName(SystemInformation.ComputerName)
                tpGetPCOptions(dt.Rows(0))
                ' Initialize the display
                LblDisplay.Text = ""
                LblLine1.Text = ""
                LblLine2.Text = ""
                KeyCount = 0
                Line1 = ""
                Line2 = ""
                KeyStr = ""
                ' Make the status arrows invisible
                PicIN.Visible = False
                PicOut.Visible = False
                'Disable the Display Modification Buttons
                DisableFunctionButtons()
                ' Set the time to do the reset after 5000 milliseconds (5 seconds)
                TmrReset.Interval = 5000
                TmrReset.Enabled = True
                ResetDisplay()
                If tpPC.EnableKeypad = True Then
                    DisplayLarge()
                Else
                    DisplaySmall()
                End If
                ' Raising events is turned back on before leaving.
                fswRefresh.EnableRaisingEvents = True

            End If
        End If
    End Sub
End Class
