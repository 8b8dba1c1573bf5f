' Lets the user choose between a cloud folder and the database, and records the choice in
' tpDataPath and under the current user's registry keys. On load, the path box is filled from the
' stored CloudPath value. A timer keeps Continue enabled only while the expected file exists in
' the typed folder, and Browse fills the box from a picked file. Continue stores the path and sets
' Cloud to True. Database sets Cloud to False and leaves the stored path as it was.
Imports System.IO
Public Class DiaCloudLocationOptions

    Private Sub DiaCloudLocationOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BringToFront()
        Me.txtCloudPath.Text = tpRegistryMod.tpGetRegEntry("CurrentUser", "Software\ZalvaRex Corporation\Time and Attendance IV\Cloud", "CloudPath", "", "String")
    End Sub

    Private Sub btnContinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnContinue.Click
        tpDataPath.CloudPath = Me.txtCloudPath.Text
        tpDataPath.Cloud = True
        Dim strPCKey As String = "Software\ZalvaRex Corporation\Time and Attendance IV\PC"

        ' SendDataToCloud is written under the PC key, while CloudPath goes under the separate
        ' Cloud key, so code that reads these settings must look in both keys.
        tpRegistryMod.tpSetRegEntry("CurrentUser", strPCKey, "SendDataToCloud", tpDataPath.Cloud)
        tpRegistryMod.tpSetRegEntry("CurrentUser", "Software\ZalvaRex Corporation\Time and Attendance IV\Cloud", "CloudPath", tpDataPath.CloudPath)

        tpDataPath.CloudPath = Me.txtCloudPath.Text

        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDatabase.Click
        tpDataPath.Cloud = False
        Dim strPCKey As String = "Software\ZalvaRex Corporation\Time and Attendance IV\PC"
        tpRegistryMod.tpSetRegEntry("CurrentUser", strPCKey, "SendDataToCloud", tpDataPath.Cloud)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs every 500 ms. Ok is enabled only while the typed folder contains ZalvaRex.Cloud. Text
    ''' with a character not allowed in paths gives no file name, so Ok stays off.
    ''' </summary>
    Private Sub tmrtpCloud_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrtpCloud.Tick
        Dim strFile As String = ""
        If txtCloudPath.Text.IndexOfAny(Path.GetInvalidPathChars()) < 0 Then strFile = Path.Combine(txtCloudPath.Text, "ZalvaRex.Cloud")

        If File.Exists(strFile) Then
            btnContinue.Enabled = True
        Else
            btnContinue.Enabled = False
        End If
    End Sub

    Private Sub btnCloudBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloudBrowse.Click
        ' The dialog opens in the folder already typed in the box, so browsing starts from the
        ' current choice.
        Me.ofdCloud.InitialDirectory = Me.txtCloudPath.Text
        Dim dlgResult As Windows.Forms.DialogResult = Me.ofdCloud.ShowDialog()

        If dlgResult <> Windows.Forms.DialogResult.Cancel Then
            ' Only the directory of the picked file is kept. Picking the expected file itself
            ' therefore makes the next timer tick enable Continue.
            Me.txtCloudPath.Text = System.IO.Path.GetDirectoryName(Me.ofdCloud.FileName)
        End If
    End Sub

End Class
