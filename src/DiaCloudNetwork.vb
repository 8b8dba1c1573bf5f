''' <summary>
''' Pressing OK copies whether the cloud option is checked into tpDataPath.Cloud and then closes the
''' form. The Cancel and Load handlers contain no code.
''' </summary>
Public Class DiaCloudNetwork

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        tpDataPath.Cloud = Me.rbCloud.Checked
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

    End Sub

    Private Sub DiaCloudNetwork_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
