Imports System.Windows.Forms
Imports Microsoft.Win32

''' <summary>
''' Runs the program's own keypad window in a test: the start it makes on Load, with the dialogs it
''' shows answered as a user would, then its keys, timers and handlers.
''' </summary>
Public Module Keypad
    Private Const ProgramKey As String = "Software\ZalvaRex Corporation\Time and Attendance IV"

    ''' <summary>
    ''' Starts the program's keypad (its default instance, as the program does) on the data folder
    ''' or, when cloud is True, on the cloud folder, answering each dialog the start shows with
    ''' answer. The registry is set as a first start that chose this folder leaves it.
    ''' </summary>
    Public Function Start(ByVal folder As String, Optional ByVal cloud As Boolean = False, Optional ByVal answer As Action(Of Form) = Nothing) As Global.DalnoLix.FrmKeypad
        Registry.CurrentUser.DeleteSubKeyTree(ProgramKey, False)
        If cloud Then
            Registry.CurrentUser.CreateSubKey(ProgramKey & "\Cloud").SetValue("CloudPath", folder.TrimEnd("/"c, "\"c))
            Registry.CurrentUser.CreateSubKey(ProgramKey & "\PC").SetValue("SendDataToCloud", "True")
        Else
            ' Spelled as the program opens it: Mono keeps a key opened with and without the trailing
            ' backslash apart, and the one left from an earlier start would hide this value.
            Registry.CurrentUser.CreateSubKey(ProgramKey & "\DataPath\").SetValue("0", folder)
        End If
        Dim k As Global.DalnoLix.FrmKeypad = Global.DalnoLix.My.MyProject.Forms.FrmKeypad
        Answering(If(answer, AddressOf Evaluate), Sub() k.Show())
        Return k
    End Function

    ''' <summary>Closes the keypad and forgets the default instance, so the next test starts anew.</summary>
    Public Sub [Stop]()
        Global.DalnoLix.My.MyProject.Forms.FrmKeypad = Nothing
    End Sub

    ''' <summary>
    ''' Runs body while each modal window that opens (a dialog of the program or a message box) is
    ''' handed to answer, once, from its own message queue so that the window it opens is answered too.
    ''' A window whose answer fails is closed, and the failure is thrown once body is done.
    ''' </summary>
    Public Sub Answering(ByVal answer As Action(Of Form), ByVal body As Action)
        Dim seen As New HashSet(Of Form)
        Dim failure As Exception = Nothing
        Dim timer As New Timer() With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                       If f.Modal AndAlso f.Visible AndAlso seen.Add(f) Then
                                           f.BeginInvoke(New Action(Sub()
                                                                        Try
                                                                            answer(f)
                                                                        Catch ex As Exception
                                                                            failure = If(failure, ex)
                                                                            f.Close()
                                                                        End Try
                                                                    End Sub))
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            body()
        Finally
            timer.Dispose()
        End Try
        If failure IsNot Nothing Then Throw New Exception("A window's answer failed", failure)
    End Sub

    ''' <summary>Takes the evaluation the licence dialog offers, and OK on any message box.</summary>
    Public Sub Evaluate(ByVal f As Form)
        If TypeOf f Is Global.DalnoLix.DiaSerialNumber Then
            CType(f, Global.DalnoLix.DiaSerialNumber).btnEvaluate.PerformClick()
        Else
            Press(f, "OK")
        End If
    End Sub

    ''' <summary>Clicks the button of form whose text is text.</summary>
    Public Sub Press(ByVal f As Form, ByVal text As String)
        Dim stack As New Stack(Of Control)({f})
        While stack.Count > 0
            Dim c As Control = stack.Pop()
            If TypeOf c Is Button AndAlso c.Text = text Then
                CType(c, Button).PerformClick()
                Return
            End If
            For Each child As Control In c.Controls
                stack.Push(child)
            Next
        End While
    End Sub

    ''' <summary>Keys each character of keys on the keypad: digits, "+" for IN and "-" for OUT.</summary>
    Public Sub Type(ByVal k As Global.DalnoLix.FrmKeypad, ByVal keys As String)
        For Each c As Char In keys
            k.tpKey(If(c = "+"c, "IN", If(c = "-"c, "OUT", c.ToString())))
        Next
    End Sub

    ''' <summary>The two lines the keypad shows.</summary>
    Public Function Display(ByVal k As Global.DalnoLix.FrmKeypad) As String
        Return k.LblLine1.Text.Trim() & " | " & k.LblLine2.Text.Trim()
    End Function
End Module
