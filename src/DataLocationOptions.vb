' Dialog that lets the user choose where the data file lives. On load it shows the current
' location and hides the cloud button in retail builds. Browsing with the file dialog or typing a
' path and pressing Open both store the chosen folder, write it to the registry, and re-read the
' data path through TPGetDataPath. The dialog closes with OK only when that re-read succeeds, and
' with Cancel when it fails.
Imports System.Windows.Forms

Public Class DataLocationOptions

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub DataLocationOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' The box shows a full file path built from the stored folder. For example, a Root of
        ' "D:\Data" gives "D:\Data\tpData.mdb". An empty Root leaves the box blank rather than
        ' showing a bare "\tpData.mdb".
        If tpDataPath.Root <> "" Then
            txtDataPath.Text = tpDataPath.Root & "\" & "tpData.mdb"
        Else
            txtDataPath.Text = ""
        End If

        If tpSysInfo.Retail Then
            btnCloud.Visible = False
        End If

        Me.BringToFront()

    End Sub

    Private Sub btnFindDataset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFindDataset.Click

        With ofdFindDatabase
            Do
                Dim result As DialogResult = .ShowDialog()

                If result = System.Windows.Forms.DialogResult.OK Then
                    ' Any folder whose path contains "ZalvaRex Applications" is refused, and
                    ' Continue Do reopens the file dialog so the user can pick again. Cancelling
                    ' the file dialog leaves the loop with the settings unchanged.
                    If System.IO.Path.GetDirectoryName(ofdFindDatabase.FileName).Contains("ZalvaRex Applications") Then
                        MsgBox("The database can not be located in the application path of the program!" & _
                               vbCrLf & vbCrLf & _
                               "This would cause the database to be deleted everytime an update was performed on this application.", MsgBoxStyle.Exclamation)
                        Continue Do
                    Else
                        ' Only the folder of the picked file is stored and the file name is
                        ' dropped. Load rebuilds the path with "tpData.mdb".
                        TPInsertTPDataPath(System.IO.Path.GetDirectoryName(ofdFindDatabase.FileName))
                        TPUpdateDataPathRegistry()

                        ' Exit Sub keeps the OK assignment below from overwriting the Cancel
                        ' result after a failed re-read.
                        If Not TPGetDataPath() Then
                            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                            Me.Close()
                            Exit Sub
                        End If
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                        Me.Close()
                    End If
                End If
                Exit Do
            Loop
        End With
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        Dim database As String

        database = txtDataPath.Text

        ' The typed text must be a full file path, not a folder. A missing file only shows a
        ' message, leaving the settings untouched and the dialog open.
        If Not System.IO.File.Exists(database) Then
            MsgBox("The ZalvaRex database does not exist or is inaccessible at the following location: " & vbCrLf & vbCrLf & database & vbCrLf & vbCrLf & "Check to be sure that you have access to the drive, folder and file.", MsgBoxStyle.Exclamation)
        Else

            ' Same order as the browse button: store the folder, save it to the registry, then
            ' re-read it.
            TPInsertTPDataPath(System.IO.Path.GetDirectoryName(database))

            TPUpdateDataPathRegistry()

            If Not TPGetDataPath() Then
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
                Me.Close()
                Exit Sub
            End If

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
        
    End Sub

    Private Sub btnCloud_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloud.Click

        ' Closes without setting DialogResult, so the caller does not receive OK.
        Me.Close()

    End Sub
End Class
