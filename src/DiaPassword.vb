''' <summary>
''' Asks for a password and compares the trimmed text in txtPassword with tpPC.Password. A match
''' closes the dialog with DialogResult OK. A mismatch shows a warning, reselects the typed text and
''' keeps the dialog open. Cancel closes it with DialogResult Cancel.
''' </summary>
Public Class DiaPassword

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        If txtPassword.Text.Trim <> tpPC.Password Then
            MsgBox("Incorrect Password.", MsgBoxStyle.Exclamation)
            txtPassword.SelectAll()
            Exit Sub
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DiaPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtPassword.SelectAll()
    End Sub
End Class
