''' <summary>
''' Lets the user view and change this PC's clock settings, starting from the values held in
''' tpPCMod.tpPC. Load copies those values into the controls and fills the user grid and location
''' list, either from the database or from folders under the cloud path. OK re-registers the global
''' hot key with id 100 on the keypad form's window and copies the controls back into tpPC. When not
''' in cloud mode it also updates this computer's row in the network table, rebuilds the per-PC user
''' database from a template and inserts the ticked users; in cloud mode it calls
''' tpWritePCPropertiesFile instead. The two select-all boxes and the grid's check column keep each
''' other consistent through their change handlers.
''' </summary>
Public Class DiaOptions

#Region "Local Data Type Definitions"
    ''' <summary>
    ''' The table and row read for this computer in the OK handler and written back through the same
    ''' adapter.
    ''' </summary>
    Dim dt2700 As DataTable
    Dim row2700 As DataRow
#End Region


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' Removing id 100 first means no hot key stays registered when Minimize is unticked, and
        ' the key chosen below reuses the same id.
        HotKeyMod.UnregisterHotKey(FrmKeypad.Handle, 100)

        If cboxMinimize.Checked Then
            'Check to see which hot key is passed
            'Pass Hot key to application

            If cmbBoxHotKey.Text.Contains("Alt") = True Then
                ' This skips the four characters of "Alt ". "Alt Q" leaves "Q", and Asc gives 81.
                Dim hotKeyStr As String = cmbBoxHotKey.Text.Substring(4)
                ' Asc takes only the first character, so the key is the letter or digit after the
                ' modifier.
                Dim hotKeyChr As Integer = Asc(hotKeyStr)
                HotKeyMod.RegisterHotKey(FrmKeypad.Handle, 100, HotKeyMod.KeyModifiers.Alt, hotKeyChr)
            End If

            If cmbBoxHotKey.Text.Contains("Ctrl") = True Then
                ' "Ctrl " is five characters, so "Ctrl Q" leaves "Q".
                Dim hotKeyStr As String = cmbBoxHotKey.Text.Substring(5)
                Dim hotKeyChr As Integer = Asc(hotKeyStr)
                HotKeyMod.RegisterHotKey(FrmKeypad.Handle, 100, HotKeyMod.KeyModifiers.Control, hotKeyChr)
            End If

            If cmbBoxHotKey.Text.Contains("Shift") = True Then
                ' "Shift " is six characters, so "Shift 5" leaves "5", and Asc gives 53.
                Dim hotKeyStr As String = cmbBoxHotKey.Text.Substring(6)
                Dim hotKeyChr As Integer = Asc(hotKeyStr)
                HotKeyMod.RegisterHotKey(FrmKeypad.Handle, 100, HotKeyMod.KeyModifiers.Shift, hotKeyChr)
            End If

            ' Only "F1" to "F12" give a number after their first character. "Alt A" gives "lt A"
            ' and is skipped.
            If IsNumeric(Mid(cmbBoxHotKey.Text, 2)) = True Then
                ' The text after the "F" is compared with each number, so "F10" leaves "10" and
                ' matches Case 10.
                Select Case cmbBoxHotKey.Text.Substring(1)
                    Case 1
                        HotKeyMod.RegisterHotKey(FrmKeypad.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F1)
                    Case 2
                        HotKeyMod.RegisterHotKey(FrmKeypad.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F2)
                    Case 3
                        HotKeyMod.RegisterHotKey(FrmKeypad.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F3)
                    Case 4
                        HotKeyMod.RegisterHotKey(FrmKeypad.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F4)
                    Case 5
                        HotKeyMod.RegisterHotKey(FrmKeypad.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F5)
                    Case 6
                        HotKeyMod.RegisterHotKey(FrmKeypad.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F6)
                    Case 7
                        HotKeyMod.RegisterHotKey(FrmKeypad.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F7)
                    Case 8
                        HotKeyMod.RegisterHotKey(FrmKeypad.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F8)
                    Case 9
                        HotKeyMod.RegisterHotKey(FrmKeypad.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F9)
                    Case 10
                        HotKeyMod.RegisterHotKey(FrmKeypad.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F10)
                    Case 11
                        HotKeyMod.RegisterHotKey(FrmKeypad.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F11)
                    Case 12
                        HotKeyMod.RegisterHotKey(FrmKeypad.Handle, 100, HotKeyMod.KeyModifiers.NoMod, Keys.F12)

                End Select


            End If
        End If

        ' tpPC is updated before any database or file work, so these values stay in memory even if
        ' a later write fails.
        tpPCMod.tpPC.EnableKeypad = cboxDisplayKeypad.Checked
        tpPCMod.tpPC.EnableOnStartup = cboxEnableStartup.Checked
        tpPCMod.tpPC.EnableViewTrans = chkViewTransactions.Checked
        tpPCMod.tpPC.EnableMinimize = cboxMinimize.Checked
        ' The list index is stored, not the text, and Load restores it by index, so the order of
        ' the hot key list must not change between saves.
        tpPCMod.tpPC.HotKey = cmbBoxHotKey.SelectedIndex

        tpPCMod.tpPC.EnableIDEntry = cboxIDEnable.Checked
        tpPCMod.tpPC.EnableInOut = cboxEnableInOut.Checked
        tpPCMod.tpPC.DisplayHours = chkDisplayHours.Checked
        tpPCMod.tpPC.Location = cboxLocation.Text
        tpPCMod.tpPC.LocationEnable = chkEnableLocation.Checked

        ' A blank or whitespace-only name falls back to the computer name, but a non-blank name is
        ' stored untrimmed.
        If txtClockName.Text.Trim <> "" Then
            tpPCMod.tpPC.ClockName = txtClockName.Text
        Else
            tpPCMod.tpPC.ClockName = tpPCMod.tpPC.ComputerName
        End If
        ' Secure is the inverse of the CSV box, and Load applies the same inversion.
        tpPCMod.tpPC.Secure = Not chkCSV.Checked

        'Write relevant data to dstpNetwork Table
        If tpRegistryMod.tpDataPath.Cloud = False Then
            Dim ta2700 As New DalnoLix.dstpNetworkTableAdapters.tbl2700TableAdapter
            ' These two calls write by computer name through the adapter's own commands, so they
            ' take effect even when no row is found below.
            ta2700.SetLocationEnable(CBool(tpPCMod.tpPC.LocationEnable), tpPCMod.tpPC.ComputerName)
            ta2700.SetLocation(tpPCMod.tpPC.Location, tpPCMod.tpPC.ComputerName)

            ' Only the first matching row is updated, and when none matches no row is created, so
            ' the settings below are not stored in the table.
            dt2700 = ta2700.GetDataByComputerName(tpPCMod.tpPC.ComputerName)
            If dt2700.Rows.Count > 0 Then
                'Update table
                row2700 = dt2700.Rows(0)
                With row2700
                    .Item("EnableKeypad") = cboxDisplayKeypad.Checked
                    .Item("EnableOnStartup") = cboxEnableStartup.Checked
                    .Item("EnableViewTransactions") = chkViewTransactions.Checked
                    .Item("EnableMinimize") = cboxMinimize.Checked
                    .Item("HotKey") = cmbBoxHotKey.SelectedIndex

                    .Item("EnableIDEntry") = cboxIDEnable.Checked
                    .Item("EnableInOut") = cboxEnableInOut.Checked
                    ' These three values go only to the table and are not kept in tpPC.
                    .Item("EnableOnSiteOffSite") = cboxEnableOnsiteOffsite.Checked
                    .Item("EnableMessaging") = cboxMessaging.Checked
                    .Item("EnablePINEntry") = cboxEnablePIN.Checked
                    .Item("EnableHoursDisplay") = chkDisplayHours.Checked
                    .Item("Location") = cboxLocation.Text
                    .Item("EnableLocation") = chkEnableLocation.Checked
                    ' Uses the resolved name from above, so a blank name box stores the computer
                    ' name.
                    .Item("ClockName") = tpPCMod.tpPC.ClockName

                End With
                ta2700.Update(dt2700)
            End If

            Dim dacSys As New DalnoLix.dsPCUserTableAdapters.tblSysTableAdapter
            Dim dacUserAccess As New DalnoLix.dsPCUserTableAdapters.tblPCUserAccessTableAdapter
            Dim strDBFullPath As String

            Try
                ' Root is joined by plain concatenation and needs a trailing separator: Root
                ' "D:\Data\" and computer "FRONT1" give "D:\Data\PC\tpPC-FRONT1.mdb".
                strDBFullPath = tpRegistryMod.tpDataPath.Root & "PC\" & "tpPC-" & tpPCMod.tpPC.ComputerName & ".mdb"
                If Not IO.Directory.Exists(tpRegistryMod.tpDataPath.Root & "PC") Then
                    'Create the PC folder
                    IO.Directory.CreateDirectory(tpRegistryMod.tpDataPath.Root & "PC")
                End If
                ' An existing per-PC file is deleted and the template copied in its place, so each
                ' save rebuilds the user list from the template.
                If IO.File.Exists(strDBFullPath) Then
                    IO.File.Delete(strDBFullPath)
                End If

                System.IO.File.Copy(tpUtilityMod.tpAppPath.Root & "\Database\tpPCUser.mdb", strDBFullPath)

            Catch ex As Exception
                ' A failed copy is shown but does not stop the user inserts below.
                MsgBox(ex.Message)
            End Try

            Try
                dacSys.SetSelectAll(chkSelectAll.Checked)
                tpPCMod.tpSelectAll = chkSelectAll.Checked
                Dim i As Integer
                Dim iUserID As Integer
                For i = 0 To dgvUsers.Rows.Count - 1
                    ' Only ticked users are inserted. Any exception ends the loop with a message,
                    ' and users after that point are not written.
                    If CBool(dgvUsers.Rows(i).Cells("colEnabled").Value) = True Then
                        ' The ID column holds padded text such as "0042", which CInt turns into
                        ' 42. An ID above 32767 makes CShort throw.
                        iUserID = CInt(dgvUsers.Rows(i).Cells("colUserID").Value)
                        dacUserAccess.InsertPCUser(CShort(iUserID))
                    End If
                Next
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        Else
            tpWritePCPropertiesFile()
        End If

        ' Startup is set per user through the Run key and removed again when unticked.
        If cboxEnableStartup.Checked Then
            ' The entry goes under the current user's Run key, named "ZalvaRex PC". Unchecking
            ' deletes that same value name.
            tpRegistryMod.tpSetRegEntry("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Run", "ZalvaRex PC", tpUtilityMod.tpAppPath.Root & "\" & tpUtilityMod.tpAppPath.AppName & ".exe")
        Else
            tpRegistryMod.tpDelRegEntry("CurrentUser", "Software\Microsoft\Windows\CurrentVersion\Run", "ZalvaRex PC")
        End If

        ' The dialog result is set before closing so the caller can tell OK from Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Cancel leaves tpPC, the database and the hot key registration untouched.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub DiaOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If any assignment fails, every later one in this block is skipped and the error shown.
        Try
            cboxDisplayKeypad.Checked = tpPCMod.tpPC.EnableKeypad
            chkViewTransactions.Checked = tpPCMod.tpPC.EnableViewTrans
            cboxMinimize.Checked = tpPCMod.tpPC.EnableMinimize
            ' Mirrors cboxMinimize_CheckedChanged, so the hot key group shows only while Minimize
            ' is ticked.
            If cboxMinimize.Checked Then gboxHotKey.Visible = True Else gboxHotKey.Visible = False

            cboxIDEnable.Checked = tpPCMod.tpPC.EnableIDEntry
            cboxEnableInOut.Checked = tpPCMod.tpPC.EnableInOut
            chkDisplayHours.Checked = tpPCMod.tpPC.DisplayHours

            cboxEnableStartup.Checked = tpPCMod.tpPC.EnableOnStartup
            ' An index outside the list throws here and skips the rest of this block.
            cmbBoxHotKey.SelectedIndex = tpPCMod.tpPC.HotKey

            ' Both boxes are hidden whatever their stored values.
            cboxEnableInOut.Visible = False
            cboxEnableOnsiteOffsite.Visible = False

            ' Changing this box fires chkEnableLocation_CheckedChanged, which enables the location
            ' list and sets its text.
            chkEnableLocation.Checked = CBool(tpPCMod.tpPC.LocationEnable)
            txtClockName.Text = tpPCMod.tpPC.ClockName

            chkCSV.Checked = Not tpPCMod.tpPC.Secure

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        If tpRegistryMod.tpDataPath.Cloud = False Then
            Try
                Dim dacUserAccess As New DalnoLix.dsPCUserTableAdapters.tblPCUserAccessTableAdapter
                Dim dacsys As New DalnoLix.dsPCUserTableAdapters.tblSysTableAdapter

                Dim dacProfile As New DalnoLix.TPDataSetTableAdapters.tblProfile1TableAdapter

                ' Only active profiles with a numeric UserID are listed.
                Dim dt As DataTable = dacProfile.GetActiveProfiles

                Dim iRow As Integer
                Dim iUserID As Integer
                Dim sUserID As String
                For iRow = 0 To dt.Rows.Count - 1
                    If IsNumeric(dt.Rows(iRow)("UserID")) Then
                        iUserID = CInt(Val(dt.Rows(iRow)("UserID")))
                        ' The ID is padded to four digits, so 42 is shown as "0042".
                        sUserID = iUserID.ToString.PadLeft(4, "0"c)
                        ' Each row's tick comes from this PC's user access table.
                        If dacUserAccess.UserEnabled(CShort(iUserID)) Then
                            dgvUsers.Rows.Add(True, sUserID, dt.Rows(iRow)("NameDisplay"), dt.Rows(iRow)("NameLocation"), dt.Rows(iRow)("NameDepartment"))
                        Else
                            dgvUsers.Rows.Add(False, sUserID, dt.Rows(iRow)("NameDisplay"), dt.Rows(iRow)("NameLocation"), dt.Rows(iRow)("NameDepartment"))
                        End If

                    End If

                Next
                ' When the stored Select All is on, CheckAll below ticks every row and overrides
                ' the per-user ticks.
                chkSelectAll.Checked = CBool(dacsys.GetSelectAll)
                ' Select All off is a mixed selection: both boxes stay off and the users keep the
                ' boxes loaded above.
                chkUnSelectAll.Checked = False
                CheckAll()
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If


        If tpPCMod.tpSysInfo.Retail Then
            ' Retail mode hides the user restriction tab.
            tcOptions.TabPages.Remove(tcpUserRestriction)

        End If
        If tpRegistryMod.tpDataPath.Cloud Then
            chkDisplayHours.Visible = False
            chkViewTransactions.Visible = False

            ' The result is not checked, so missing folders leave the list empty while it stays
            ' enabled.
            tpFillLocationsFromCloud()
            cboxLocation.Enabled = True
            cboxLocation.Text = tpPCMod.tpPC.Location
            chkCSV.Visible = True
            tcOptions.TabPages.Remove(tcpUserRestriction)
        Else
            chkDisplayHours.Visible = True
            ' An empty location table turns location off, which fires its handler and disables the
            ' list.
            If tpFillLocationsFromDatabase() = False Then
                chkEnableLocation.Checked = False
            Else
                cboxLocation.Text = tpPCMod.tpPC.Location
            End If
            chkCSV.Visible = False
            chkViewTransactions.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Returns True only when CloudPath\SETUP\LOCATIONS exists, adding each subfolder's name to the
    ''' list, so "...\LOCATIONS\North" adds "North". Items are appended, not cleared first.
    ''' </summary>
    Public Function tpFillLocationsFromCloud() As Boolean
        Dim strFolder As String
        tpFillLocationsFromCloud = False

        strFolder = IO.Path.Combine(tpRegistryMod.tpDataPath.CloudPath, "SETUP")
        If IO.Directory.Exists(strFolder) Then
            strFolder = IO.Path.Combine(strFolder, "LOCATIONS")
            If IO.Directory.Exists(strFolder) Then
                ' An empty folder gives an upper bound of -1, so the loop does not run and the
                ' result is still True.
                Dim arrFolders() As String = IO.Directory.GetDirectories(strFolder)
                Dim foldercntr As Integer
                For foldercntr = 0 To arrFolders.GetUpperBound(0)
                    strFolder = IO.Path.GetFileName(arrFolders(foldercntr).Trim)
                    cboxLocation.Items.Add(strFolder)
                Next
            Else
                Return False
            End If
        Else
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' Adds the NameLocation of each location row to the list and returns True only when the table
    ''' has rows. Existing items are kept.
    ''' </summary>
    Public Function tpFillLocationsFromDatabase() As Boolean
        Dim taLocation As New DalnoLix.TPDataSetTableAdapters.tblLocationTableAdapter
        Dim dt As DataTable = taLocation.GetData()
        Dim Cntr As Integer
        tpFillLocationsFromDatabase = False
        If dt.Rows.Count > 0 Then
            For Cntr = 0 To dt.Rows.Count - 1
                cboxLocation.Items.Add(dt.Rows(Cntr).Item("NameLocation"))
            Next
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Acts only while Select All is ticked; unticking it leaves the rows as they are.
    ''' </summary>
    Public Sub CheckAll()
        Dim i As Integer
        If chkSelectAll.Checked Then
            For i = 0 To dgvUsers.Rows.Count - 1
                dgvUsers.Rows(i).Cells("colEnabled").Value = True
            Next
        End If
    End Sub
    ''' <summary>
    ''' Acts only while Unselect All is ticked, leaving the rows alone otherwise.
    ''' </summary>
    Public Sub UnCheckAll()
        Dim i As Integer
        If chkUnSelectAll.Checked Then
            For i = 0 To dgvUsers.Rows.Count - 1
                dgvUsers.Rows(i).Cells("colEnabled").Value = False
            Next
        End If
    End Sub

    Private Sub cboxMinimize_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxMinimize.CheckedChanged
        If cboxMinimize.Checked Then gboxHotKey.Visible = True Else gboxHotKey.Visible = False
    End Sub


    Private Sub chkUnSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUnSelectAll.CheckedChanged

        ' Clearing Select All fires its handler, which does nothing when unticked, so the two
        ' handlers do not loop.
        If chkUnSelectAll.Checked Then
            UnCheckAll()
            chkSelectAll.Checked = False
        End If
    End Sub

    Private Sub chkSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectAll.CheckedChanged
        ' Clearing Unselect All fires its handler, which does nothing when unticked.
        If chkSelectAll.Checked Then
            CheckAll()
            chkUnSelectAll.Checked = False

        End If
    End Sub

    Private Sub dgvUsers_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvUsers.CellContentClick
        ' Value still holds the state before the click, so True means the box is being unticked
        ' and Select All no longer holds. False means it is being ticked, so Unselect All no
        ' longer holds.
        If dgvUsers.Columns(e.ColumnIndex).Name = "colEnabled" Then
            If CBool(dgvUsers(e.ColumnIndex, e.RowIndex).Value) Then
                chkSelectAll.Checked = False
            Else
                chkUnSelectAll.Checked = False
            End If
        End If
    End Sub

    Private Sub chkEnableLocation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableLocation.CheckedChanged
        If chkEnableLocation.Checked Then
            cboxLocation.Enabled = True
            ' A stored location takes priority over the first list item.
            If tpPCMod.tpPC.Location.Trim <> "" Then
                cboxLocation.Text = tpPCMod.tpPC.Location
            ElseIf cboxLocation.Items.Count > 0 Then
                ' Load ticks the box before it fills the list, which is then still empty.
                cboxLocation.SelectedIndex = 0
            End If

        Else
            ' The disabled list keeps its text, and OK still saves that text as the location.
            cboxLocation.Enabled = False
        End If
    End Sub

End Class
