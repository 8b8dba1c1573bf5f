Option Strict Off
Option Explicit On

Imports System.IO
Imports Microsoft.Win32

Module tpRegistryMod

    Public tpDataPath As TPDataPath_Rec

    ''' <summary>
    ''' Holds the data-folder settings for the session. Root is the active data folder and ends with
    ''' a backslash. Root1 to Root9 are the recent folders, newest first, saved as registry values
    ''' "1" to "9" under DataPath, with Root saved as "0".
    ''' </summary>
    Structure TPDataPath_Rec
        Dim Cloud As Boolean				'True = Cloud, False = Stand alone/dedicated
        Dim CloudPath As String			    'If Cloud is true this is the datapath on the cloud that should be used.
        Dim CloudPCPath As String        'The current VB PC program path used for deploy setup files
        Dim Drive As String				'Drive from the user the root is set to (used to map up drive for UNC intitial default values)
        Dim Root As String				'Datapath for operations
        Dim UNC As String				    'UNC path of the Root for remote computer time access
        Dim Database As String			    'Database used to save data base
        Dim Root1 As String				'Most recent datapaths
        Dim Root2 As String
        Dim Root3 As String
        Dim Root4 As String
        Dim Root5 As String
        Dim Root6 As String
        Dim Root7 As String
        Dim Root8 As String
        Dim Root9 As String
        Dim currentPayPeriod As Boolean  'If True uses current date, False uses last entered date.
        Dim DBComputerName As String
    End Structure

    ''' <summary>
    ''' lpszRemoteName must be a pre-sized string buffer and cbRemoteName its capacity; the share
    ''' path is written into that buffer.
    ''' </summary>
    Public Declare Function WNetGetConnection Lib "mpr.dll" Alias "WNetGetConnectionA" (ByVal lpszLocalName As String, ByVal lpszRemoteName As String, ByRef cbRemoteName As Integer) As Integer

    ''' <summary>
    ''' Runs at startup. A registry failure here, or cancelling the cloud location dialog, ends the
    ''' program at once with End.
    ''' </summary>
    Public Sub TPGetRegistryEntries()
        'Returns								Nothing

        'Purpose: Get all the registry keys for Tpc

        Dim sPathCU As String

        sPathCU = "Software\ZalvaRex Corporation\Time and Attendance IV\Cloud"

        ' The Cloud key must exist before CloudPath is read or written, because tpGetRegEntry and
        ' tpSetRegEntry open keys but never create them.
        If Not CreateRegistryPathKeys(sPathCU, "CurrentUser") Then
            MsgBox("Error creating 'CurrentUser' Registry keys.   Check the registry permissions for this login.", MsgBoxStyle.Critical)
            End
        End If

        If isCloud() Then
            tpDataPath.Cloud = True

            tpDataPath.CloudPath = tpGetRegEntry("CurrentUser", sPathCU, "CloudPath", "")
            If tpDataPath.CloudPath = "" Then
                Dim dia As New DiaCloudLocationOptions
                dia.ShowDialog()

                ' The path saved is whatever tpDataPath.CloudPath holds once the dialog has
                ' closed.
                If dia.DialogResult = Windows.Forms.DialogResult.OK Then
                    If Not CreateRegistryPathKeys(sPathCU, "CurrentUser") Then
                        MsgBox("Error creating 'CurrentUser' Registry keys.   Check the registry permissions for this login.", MsgBoxStyle.Critical)
                        End
                    End If
                    tpSetRegEntry("CurrentUser", sPathCU, "CloudPath", tpDataPath.CloudPath)
                End If

                ' Deleting the PC key removes the saved SendDataToCloud value, so the cloud or
                ' network choice is made again on the next start.
                If dia.DialogResult = Windows.Forms.DialogResult.Cancel Then
                    tpDelRegKey("CurrentUser", "Software\ZalvaRex Corporation\Time and Attendance IV", "PC")
                    End
                End If
            End If
        Else
            tpDataPath.Cloud = False
        End If

        ' This reads DataPath.txt or the registry again after the cloud decision. It returns False
        ' only when the DataPath key cannot be created or opened; an empty Root still counts as
        ' success.
        If Not TPGetDataPath() Then
            MsgBox("Error creating or retrieving datapath from 'CurrentUser' Registry keys.   Check the registry permissions for this login.", MsgBoxStyle.Critical)
            End
        End If

    End Sub

    ''' <summary>
    ''' Chooses between cloud and network storage and stores the answer in tpDataPath.Cloud. Missing
    ''' levels of the PC key are created one at a time. When SendDataToCloud is False and the Root
    ''' folder exists, network storage is always chosen and False is written back.
    ''' </summary>
    Public Function isCloud() As Boolean

        'Locate the registry location on either Machine or DomainCloud or CurrentUser
        Dim reg As RegistryKey
        Dim arr() As String

        Dim cloudDefault As Boolean = True

        Dim sPathCU As String
        sPathCU = "Software\ZalvaRex Corporation\Time and Attendance IV\PC"
        reg = Registry.CurrentUser.OpenSubKey("", True)
        arr = sPathCU.Split("\"c)
        Dim pPath As String = ""
        Dim ppPath As String = ""
        ' Empty segments are skipped and "Software" is taken to exist, so each missing level is
        ' created under its parent, ppPath.
        For i = 0 To arr.GetUpperBound(0)
            If arr(i) <> "" Then
                pPath = pPath & arr(i)
                If pPath <> "Software" Then
                    reg.Close()
                    reg = Registry.CurrentUser.OpenSubKey(pPath, True)
                    If reg Is Nothing Then
                        reg = Registry.CurrentUser.OpenSubKey(ppPath, True)
                        reg.CreateSubKey(arr(i)).Close()
                        cloudDefault = False
                    End If
                End If
                ppPath = pPath
                pPath = pPath & "\"
            End If
        Next
        reg.Close()

        ' Root must be loaded before the checks below, from DataPath.txt or the registry.
        TPGetDataPath()
        ' A missing SendDataToCloud value is written as False and read back as False.
        Dim cloudEntry As Boolean = tpGetRegEntry("CurrentUser", sPathCU, "SendDataToCloud", False, "Boolean")
        tpDataPath.CloudPath = tpGetRegEntry("CurrentUser", "Software\ZalvaRex Corporation\Time and Attendance IV\Cloud", "CloudPath", "")
        If cloudEntry = False Then
            ' The user is asked only when there is no data folder at all; cancelling ends the
            ' program.
            If tpDataPath.Root = "" Then
                Dim dia As New DiaCloudNetwork
                dia.ShowDialog()
                If dia.DialogResult = Windows.Forms.DialogResult.Cancel Then
                    End
                End If
                tpSetRegEntry("CurrentUser", sPathCU, "SendDataToCloud", tpDataPath.Cloud)
                cloudEntry = tpDataPath.Cloud
            End If

            ' This runs after the dialog, so an existing Root overrides a cloud choice made just
            ' above. An empty Root fails this check.
            If IO.Directory.Exists(tpDataPath.Root) Then
                tpDataPath.Cloud = False
                tpSetRegEntry("CurrentUser", sPathCU, "SendDataToCloud", tpDataPath.Cloud)
                Return False
            End If
        End If

        tpDataPath.Cloud = cloudEntry
        Return cloudEntry
    End Function

    ''' <summary>
    ''' Creates each missing key of RegPath under HKEY_CURRENT_USER, parent before child. A trailing
    ''' backslash is harmless because empty segments are skipped. Returns True only for
    ''' "CurrentUser"; any other RegType creates nothing and returns False.
    ''' </summary>
    Public Function CreateRegistryPathKeys(ByVal RegPath As String, ByVal RegType As String) As Boolean
        Dim rkey As RegistryKey
        Dim arr() As String

        rkey = Registry.CurrentUser.OpenSubKey("", True)
        If RegType = "CurrentUser" Then
            'Check registry keys
            arr = RegPath.Split("\"c)
            Dim pPath As String = ""
            Dim ppPath As String = ""
            For i = 0 To arr.GetUpperBound(0)
                If arr(i) <> "" Then
                    pPath = pPath & arr(i)
                    If pPath <> "Software" Then
                        rkey.Close()
                        rkey = Registry.CurrentUser.OpenSubKey(pPath, True)
                        If rkey Is Nothing Then
                            rkey = Registry.CurrentUser.OpenSubKey(ppPath, True)
                            rkey.CreateSubKey(arr(i)).Close()
                        End If
                    End If
                    ppPath = pPath
                    pPath = pPath & "\"
                End If
            Next
            rkey.Close()
            Return True
        End If

    End Function

    ''' <summary>
    ''' Only "CurrentUser" is written; any other category returns True with nothing written. When
    ''' the key does not exist, Close fails and the result is False, so callers must create the key
    ''' first.
    ''' </summary>
    Public Function tpSetRegEntry(ByVal RegCatagory As String, ByVal RegPath As String, ByVal RegEntry As String, ByVal RegValue As String) As Boolean

        'Returns								True: Write succesful
        'False: Write failed

        'Purpose: Set a registry key with a new value

        'Notes: RegCatagory legal entries:
        '           CurrentUser
        '           Machine
        '       RegEntry can not have more than one key name.
        '           "Key\" = GOOF      "Key" = OK
        '       RegValue setting will always be a string
        '           use HKEY_LOCAL_MACHINE so you want to use "Machine" in RegCatagory

        'Required functions: None
        'Known bugs: None

        Dim regKey As RegistryKey

        tpSetRegEntry = True
        Try
            If RegCatagory = "CurrentUser" Then
                regKey = Registry.CurrentUser.OpenSubKey(RegPath, True)
                If regKey IsNot Nothing Then
                    regKey.SetValue(RegEntry, RegValue)
                End If
                regKey.Close()
            End If
        Catch
            tpSetRegEntry = False
        End Try

    End Function

    Public Function tpDelRegEntry(ByVal RegCatagory As String, ByVal RegPath As String, ByVal RegEntry As String) As Boolean

        'Returns								True: Delete succesful
        'False: Delete failed

        'Purpose: Remove a value name from the registry.
        '       This will not delete the registry key itself

        'Notes: RegCatagory legal entries:
        '           CurrentUser
        '           Machine
        '       RegEntry can not have more than one key name.
        '           "Key\" = GOOF      "Key" = OK
        '       Use tpDelRegKey to delete an actual registry key

        'Required functions: None
        'Known bugs: None

        Dim regKey As RegistryKey
        Dim strTemp As String

        tpDelRegEntry = True
        Try
            ' Any category other than "CurrentUser" leaves regKey unset, so Close fails and the
            ' result is False.
            If RegCatagory = "CurrentUser" Then
                regKey = Registry.CurrentUser.OpenSubKey(RegPath, True)
                If regKey IsNot Nothing Then
                    ' A missing value reads as Nothing, which compares equal to "" here, so
                    ' nothing is deleted and the result stays True.
                    strTemp = regKey.GetValue(RegEntry)
                    If strTemp <> "" Then
                        regKey.DeleteValue(RegEntry)
                    End If
                End If
            End If
            regKey.Close()
        Catch ex As Exception
            tpDelRegEntry = False
        End Try

    End Function


    Public Function tpDelRegKey(ByVal RegCatagory As String, ByVal RegPath As String, ByVal RegEntry As String) As Boolean

        'Returns								True: Delete succesful
        'False: Delete or entry failed

        'Purpose: Remove a value name and the key from the registry.
        '       This will DELETE the registry key itself

        'Notes: RegCatagory legal entries:
        '           CurrentUser
        '           Machine
        '       RegEntry can not have more than one key name.
        '           "Key\" = GOOF      "Key" = OK
        '       DO NOT USE THIS TO DELETE REGISTRY KEYS YOU DID NOT CREATE

        'Required functions: None
        'Known bugs: None

        Dim regKey As RegistryKey

        tpDelRegKey = True
        Try
            If RegCatagory = "CurrentUser" Then
                regKey = Registry.CurrentUser.OpenSubKey(RegPath, True)
                If regKey IsNot Nothing Then
                    ' DeleteSubKey fails when the subkey is missing or still has subkeys of its
                    ' own; either way the result is False.
                    regKey.DeleteSubKey(RegEntry)
                End If
            End If
            regKey.Close()
        Catch ex As Exception
            tpDelRegKey = False
        End Try

    End Function

    ''' <summary>
    ''' The type's empty value ("", 0 or "False") marks a missing value. A stored value equal to it
    ''' is also treated as missing: RegDefValue is written over it and returned. For example, a
    ''' Boolean stored as "False" with a default of True is rewritten as True.
    ''' </summary>
    Public Function tpGetRegEntry(ByVal RegCatagory As String, ByVal RegPath As String, ByVal RegEntry As String, ByVal RegDefValue As Object, Optional ByVal RegType As String = "String") As Object
        'Returns								Value of Registry Setting
        'Purpose: Get registry setting
        'Notes: RegCatagory legal entries:
        '           CurrentUser
        '           Machine
        '       RegEntry can not have more than one key name.
        '           "Key\" = GOOF      "Key" = OK
        '       RegDefValue default value if not found.
        '       RegType legal entries:
        '           String             (default)
        '           Integer
        '           Boolean
        'Required functions: None
        'Known bugs: None
        Dim regKey As RegistryKey
        Dim varTemp As Object
        Dim varReturn As Object

        Select Case RegType
            Case "Integer"
                varReturn = CInt(0)
            Case "String"
                varReturn = ""
            Case "Boolean"
                varReturn = "False"
        End Select

        ' RegCatagory is case sensitive
        If RegCatagory = "CurrentUser" Then
            ' A missing key leaves regKey as Nothing, so Close below throws to the caller. The
            ' key must exist first.
            regKey = Registry.CurrentUser.OpenSubKey(RegPath, True)
            If regKey IsNot Nothing Then
                varTemp = regKey.GetValue(RegEntry, varReturn)
                If varTemp = varReturn Then
                    ' SetValue stores a Boolean default as its string form, "True" or "False",
                    ' which is why the Boolean marker is the string "False".
                    regKey.SetValue(RegEntry, RegDefValue)
                    varReturn = RegDefValue
                Else
                    varReturn = varTemp
                End If
            End If
            regKey.Close()
        End If

        Return varReturn

    End Function

    ''' <summary>
    ''' Always returns True. An absent Remote key counts as already deleted.
    ''' </summary>
    Public Function DeleteRemoteRegistryEntry() As Boolean
        'PURPOSE: This function will delete the Remote registry entry so if the computer should have another
        '         program run from this computer.
        'PARAMETERS: None
        'RETURNS: 
        Dim regKey As RegistryKey

        Dim strPath As String

        strPath = "Software\ZalvaRex Corporation\Time and Attendance IV\Remote\"
        regKey = Registry.CurrentUser.OpenSubKey(strPath, True)

        If regKey Is Nothing Then
            Return True
        End If

        regKey.DeleteValue("Remote", False)
        regKey.Close()

        Return True
    End Function

    ''' <summary>
    ''' Fills tpDataPath from DataPath.txt in the program folder when that file names an existing
    ''' file, otherwise from the DataPath registry key. With no saved Root it returns True with
    ''' Root, Drive, UNC and Database blank, so the user can be asked.
    ''' </summary>
    Public Function TPGetDataPath() As Boolean
        'Based on current user and the computer on which the app is running.
        Dim slName As String
        Dim regKey As RegistryKey
        Dim remoteNameLength As Integer
        Dim strPath As String, rc As Integer
        Dim remoteName As String, strRoot As String

        slName = tpAppPath.Root & "\DataPath.txt"
        If File.Exists(slName) Then
            strRoot = File.ReadAllText(slName)
            strRoot = strRoot.Trim()
            ' The text must name a file, not a folder; that file's folder becomes Root with a
            ' trailing backslash. This branch skips the registry, so Root1 to Root9 keep their
            ' current values.
            If File.Exists(strRoot) Then
                tpDataPath.Root = Path.GetDirectoryName(strRoot) & "\"
                GoTo GetDataPath
            End If
        End If

        'Get default data path for current user from the registry
        strPath = "Software\ZalvaRex Corporation\Time and Attendance IV\DataPath\"
        If Not CreateRegistryPathKeys(strPath, "CurrentUser") Then Return False
        regKey = Registry.CurrentUser.OpenSubKey(strPath, True)
        If regKey Is Nothing Then
            Return False
        End If

        ' Value "0" is the current folder; "1" to "9" are the recent list as written by
        ' TPUpdateDataPathRegistry.
        tpDataPath.Root = CStr(regKey.GetValue("0", ""))
        tpDataPath.Root1 = CStr(regKey.GetValue("1", ""))
        tpDataPath.Root2 = CStr(regKey.GetValue("2", ""))
        tpDataPath.Root3 = CStr(regKey.GetValue("3", ""))
        tpDataPath.Root4 = CStr(regKey.GetValue("4", ""))
        tpDataPath.Root5 = CStr(regKey.GetValue("5", ""))
        tpDataPath.Root6 = CStr(regKey.GetValue("6", ""))
        tpDataPath.Root7 = CStr(regKey.GetValue("7", ""))
        tpDataPath.Root8 = CStr(regKey.GetValue("8", ""))
        tpDataPath.Root9 = CStr(regKey.GetValue("9", ""))

        If tpDataPath.Root = "" Then
            'Never return false - just get the path from the user.
            tpDataPath.Database = ""
            tpDataPath.Drive = ""
            tpDataPath.Root = ""
            tpDataPath.UNC = ""
            regKey.Close()
            Return True
        End If

        regKey.Close()

GetDataPath:
        'Convert datapath of root drive to UNC
        remoteName = New String(" "c, 260)
        remoteNameLength = 260 '-> place datapath root this way incase it is a particularlly deep path.

        tpDataPath.Drive = Path.GetPathRoot(tpDataPath.Root).Replace("\", "") 'this results in  Path.GetPathRoot("C:\bob") = C:
        rc = WNetGetConnection(tpDataPath.Drive, remoteName, remoteNameLength)
        remoteName = Trim(remoteName)
        remoteName = tpTrimNull(remoteName)
        ' When nothing comes back, UNC is left empty and GetFileRemoteTOD falls back to the local
        ' clock.
        If remoteName.Length > 0 Then
            tpDataPath.UNC = remoteName.Substring(0, remoteName.Length - 1)
        Else
            tpDataPath.UNC = ""
        End If

        ' Root is expected to end with a backslash: "F:\TA\" gives "F:\TA\tpData.mdb".
        tpDataPath.Database = tpDataPath.Root & "tpData.mdb"
        tpDataPath.DBComputerName = tpGetComputerName()
        Return True

    End Function

    ''' <summary>
    ''' Writes Root as "0", then the non-empty recent folders packed in order from "1" upward, and
    ''' blanks the rest up to "9". With Root1 "A\", Root2 empty and Root3 "B\", this writes "1"="A\"
    ''' and "2"="B\", and "3" to "9" are emptied. The DataPath key must already exist.
    ''' </summary>
    Public Function TPUpdateDataPathRegistry() As Boolean

        Dim regKey As RegistryKey
        Dim strPath As String
        Dim i, i1 As Integer
        Dim sIndex As String

        'Update the registry with the new datapaths
        strPath = "Software\ZalvaRex Corporation\Time and Attendance IV\DataPath\"
        regKey = Registry.CurrentUser.OpenSubKey(strPath, True)

        regKey.SetValue("0", tpDataPath.Root)

        sIndex = "1"
        If tpDataPath.Root1 <> "" Then
            regKey.SetValue(sIndex, tpDataPath.Root1)
            sIndex = CStr(CDbl(sIndex) + 1)
        End If

        If tpDataPath.Root2 <> "" Then
            regKey.SetValue(sIndex, tpDataPath.Root2)
            sIndex = CStr(CDbl(sIndex) + 1)
        End If

        If tpDataPath.Root3 <> "" Then
            regKey.SetValue(sIndex, tpDataPath.Root3)
            sIndex = CStr(CDbl(sIndex) + 1)
        End If

        If tpDataPath.Root4 <> "" Then
            regKey.SetValue(sIndex, tpDataPath.Root4)
            sIndex = CStr(CDbl(sIndex) + 1)
        End If

        If tpDataPath.Root5 <> "" Then
            regKey.SetValue(sIndex, tpDataPath.Root5)
            sIndex = CStr(CDbl(sIndex) + 1)
        End If

        If tpDataPath.Root6 <> "" Then
            regKey.SetValue(sIndex, tpDataPath.Root6)
            sIndex = CStr(CDbl(sIndex) + 1)
        End If

        If tpDataPath.Root7 <> "" Then
            regKey.SetValue(sIndex, tpDataPath.Root7)
            sIndex = CStr(CDbl(sIndex) + 1)
        End If

        If tpDataPath.Root8 <> "" Then
            regKey.SetValue(sIndex, tpDataPath.Root8)
            sIndex = CStr(CDbl(sIndex) + 1)
        End If

        If tpDataPath.Root9 <> "" Then
            regKey.SetValue(sIndex, tpDataPath.Root9)
            sIndex = CStr(CDbl(sIndex) + 1)
        End If

        ' When all nine recent folders are set, sIndex is "10" and the loop does not run.
        i = CInt(sIndex)
        For i1 = i To 9
            regKey.SetValue(sIndex, "")
            sIndex = CStr(CDbl(sIndex) + 1)
        Next

        regKey.Close()

    End Function

    ''' <summary>
    ''' NewPath must not be empty. The list shifts down one place and the old Root9 is dropped. Then
    ''' the first later copy of NewPath is blanked so the path appears only once, and
    ''' TPUpdateDataPathRegistry closes that gap on save. The match is case-sensitive.
    ''' </summary>
    Public Sub TPInsertTPDataPath(ByVal NewPath As String)
        'Purpose: Insert a new datapath at the top of the list
        'Notes:
        'Create a sub directory for where the registry keys will be kept
        'the DataPath key contains all the most recent datapaths used

        'If there is no back slash at the end add one
        If NewPath.Substring(NewPath.Length - 1, 1) <> "\" Then
            NewPath = NewPath & "\"
        End If

        ' The shift happens before the duplicate check, so a copy held in the old Root9 is already
        ' gone.
        tpDataPath.Root9 = tpDataPath.Root8
        tpDataPath.Root8 = tpDataPath.Root7
        tpDataPath.Root7 = tpDataPath.Root6
        tpDataPath.Root6 = tpDataPath.Root5
        tpDataPath.Root5 = tpDataPath.Root4
        tpDataPath.Root4 = tpDataPath.Root3
        tpDataPath.Root3 = tpDataPath.Root2
        tpDataPath.Root2 = tpDataPath.Root1
        tpDataPath.Root1 = tpDataPath.Root
        tpDataPath.Root = NewPath

        ' With Root "A\" and Root1 "B\", inserting "B\" gives Root "B\", Root1 "A\" and Root2
        ' "B\", and the following checks clear Root2.
        If tpDataPath.Root1 = NewPath Then
            tpDataPath.Root1 = ""
            Exit Sub
        End If

        If tpDataPath.Root2 = NewPath Then
            tpDataPath.Root2 = ""
            Exit Sub
        End If

        If tpDataPath.Root3 = NewPath Then
            tpDataPath.Root3 = ""
            Exit Sub
        End If

        If tpDataPath.Root4 = NewPath Then
            tpDataPath.Root4 = ""
            Exit Sub
        End If

        If tpDataPath.Root5 = NewPath Then
            tpDataPath.Root5 = ""
            Exit Sub
        End If

        If tpDataPath.Root6 = NewPath Then
            tpDataPath.Root6 = ""
            Exit Sub
        End If

        If tpDataPath.Root7 = NewPath Then
            tpDataPath.Root7 = ""
            Exit Sub
        End If

        If tpDataPath.Root8 = NewPath Then
            tpDataPath.Root8 = ""
            Exit Sub
        End If

        If tpDataPath.Root9 = NewPath Then
            tpDataPath.Root9 = ""
            Exit Sub
        End If

    End Sub

End Module
