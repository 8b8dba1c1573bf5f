' Lets the user set tpPC.Location, either by typing it or by picking from names taken from the
' subfolders of the cloud path's SETUP\LOCATIONS folder. If at least one such name exists, the
' combo box replaces the text box on load. Next validates whichever control is visible and closes
' the dialog with DialogResult OK.
Option Explicit On
Imports System.IO

Public Class DiaRemoteLocation

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' The text box is visible only when no cloud locations were found. Otherwise the combo
        ' text is stored, and like the text box it may not be empty.
        If txtLocation.Visible Then
            If Not txtLocation.Text.Trim = "" Then
                tpPC.Location = txtLocation.Text.Trim
            Else
                MsgBox("A Location must be specified!", MsgBoxStyle.Exclamation)
                Exit Sub
            End If
        ElseIf Not cboxLocation.Text.Trim = "" Then
            tpPC.Location = cboxLocation.Text.Trim
        Else
            MsgBox("A Location must be specified!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub DiaRemoteLocation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtLocation.Visible = True
        cboxLocation.Visible = False
        txtLocation.Text = tpSysInfo.Location
        Dim aLocs() As String = GetCloudLocations()
        ' GetCloudLocations returns Nothing when no cloud path is set, and an empty array when
        ' there are no subfolders; in both cases the text box stays shown.
        If aLocs IsNot Nothing AndAlso aLocs.GetUpperBound(0) >= 0 Then
            cboxLocation.Visible = True
            txtLocation.Visible = False
            cboxLocation.Items.Clear()
            For i As Integer = 0 To aLocs.GetUpperBound(0)
                cboxLocation.Items.Add(aLocs(i))
            Next
            ' The first name is selected so the combo never starts blank; a non-blank
            ' tpPC.Location then overrides that selection.
            cboxLocation.SelectedIndex = 0
            If Not tpPC.Location.Trim = "" Then
                cboxLocation.Text = tpPC.Location
            End If
        End If

    End Sub

    Public Function GetCloudLocations() As String()
        Dim aLocs() As String = Nothing
        Dim sPath As String
        ' With no cloud path the function returns Nothing. Otherwise SETUP and LOCATIONS are
        ' created if missing, so that GetDirectories finds an existing folder.
        If Not tpDataPath.CloudPath = "" Then
            sPath = Path.Combine(tpDataPath.CloudPath, "SETUP")
            If Not Directory.Exists(sPath) Then
                Directory.CreateDirectory(sPath)
            End If
            sPath = Path.Combine(sPath, "LOCATIONS")
            If Not Directory.Exists(sPath) Then
                Directory.CreateDirectory(sPath)
            End If
            aLocs = Directory.GetDirectories(sPath)
            If aLocs.GetUpperBound(0) >= 0 Then
                For i As Integer = 0 To aLocs.GetUpperBound(0)
                    ' GetDirectories returns full paths, so only the last segment is kept; for
                    ' example, ...\SETUP\LOCATIONS\North becomes North.
                    aLocs(i) = Path.GetFileName(aLocs(i))
                Next
            End If
        End If
        Return aLocs

    End Function

    Private Sub btnPrev_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
