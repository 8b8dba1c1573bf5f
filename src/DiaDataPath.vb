' Lets the user choose the folder that holds the tpData.mdb database and saves it as the program's
' data path. Load fills the label and folder browser from tpDataPath.Root, Browse replaces the
' label, and OK makes sure the database exists there before it stores the path in tpDataPath.Root
' and the current user's registry.
Option Explicit On
Option Strict On

Imports Microsoft.Win32
Imports System.IO

Public Class DiaDataPath

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        Dim key As RegistryKey
        Dim strSubKey As String

        ' A missing database is seeded by copying the one under tpAppPath.Root, so the path saved
        ' below points at a folder that holds tpData.mdb.
        If Not File.Exists(Me.LblDefaultDataPath.Text & "\tpData.mdb") Then
            If Not Directory.Exists(Me.LblDefaultDataPath.Text) Then
                Directory.CreateDirectory(Me.LblDefaultDataPath.Text)
            End If
            File.Copy(tpAppPath.Root & "\tpData.mdb", Me.LblDefaultDataPath.Text & "\tpData.mdb")

        End If



        ' The trailing backslash is what Load's GetDirectoryName strips, so reopening the dialog
        ' shows this same folder.
        tpDataPath.Root = Me.LblDefaultDataPath.Text & "\"       'set module var.
        strSubKey = "Software\ZalvaRex Corporation\Time and Attendance IV"
        ' The key is opened writable because SetValue follows.
        key = Registry.CurrentUser.OpenSubKey(strSubKey, True)

        key.SetValue("Data Path", tpDataPath.Root)
        key.Close()
        Me.DialogResult() = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DiaDataPath_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Root ends in a backslash, which is all GetDirectoryName drops, so a Root of
        ' "C:\tpData\" shows as "C:\tpData".
        Me.LblDefaultDataPath.Text = Path.GetDirectoryName(tpDataPath.Root)
        Me.FBDDataPath.SelectedPath = Me.LblDefaultDataPath.Text

    End Sub

    Private Sub BtnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBrowse.Click

        Me.FBDDataPath.ShowDialog()
        Me.LblDefaultDataPath.Text = Me.FBDDataPath.SelectedPath

    End Sub
End Class
