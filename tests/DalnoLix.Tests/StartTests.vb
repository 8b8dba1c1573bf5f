Imports System.Drawing
Imports System.Reflection
Imports System.Windows.Forms

''' <summary>The start, and what the keypad window itself does: About, Clear, the idle timer, drag.</summary>
Public Class StartTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit makes a new instance of this class for each test and disposes it afterwards, so
    ''' clearing the default keypad here keeps one test's window from reaching the next.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Keypad.Stop()
    End Sub

    ''' <summary>Starts the keypad on a new data folder with an evaluation system row.</summary>
    Private Function StartOnNewFolder(ByRef folder As String) As Global.DalnoLix.FrmKeypad
        ' The folder ends in a separator, so file names are appended directly. The system row goes
        ' in before Start because the start made on Load reads it.
        folder = TestDatabase.Create()
        TestDatabase.InsertEvaluationSystem(folder & TestDatabase.DataFile)
        Return Keypad.Start(folder)
    End Function

    ''' <summary>Calls one of the keypad's own event handlers, as its control would.</summary>
    Private Shared Sub Raise(ByVal k As Global.DalnoLix.FrmKeypad, ByVal handler As String, ByVal e As EventArgs)
        ' Searches FrmKeypad first, public or not, then Control's non-public instance methods. A
        ' one-parameter method is called like an On... override with only e, and any other method
        ' like a handler with sender and e.
        Dim m As MethodInfo = GetType(Global.DalnoLix.FrmKeypad).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance)
        If m Is Nothing Then m = GetType(Control).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance)
        m.Invoke(k, If(m.GetParameters().Length = 1, New Object() {e}, New Object() {k, e}))
    End Sub

    <Fact>
    Public Sub DatabaseStartTakesTheEvaluationAndReachesTheClock()
        Dim folder As String = Nothing
        Dim k As Global.DalnoLix.FrmKeypad = StartOnNewFolder(folder)

        ' These checks cover what the evaluation start leaves behind: an Eval row in tbl2700 for
        ' this computer, a per-PC database under PC/, a display that begins with today's month and
        ' day (such as "Jun 5"), and the fixture's 300.
        Assert.Equal("Eval", TestDatabase.Scalar(folder & TestDatabase.NetworkFile, "SELECT ProductNumber FROM tbl2700 WHERE ComputerName = ?", SystemInformation.ComputerName))
        Assert.True(File.Exists(folder & "PC/tpPC-" & SystemInformation.ComputerName & ".mdb"))
        Assert.StartsWith(Format(Now, "MMM d"), Keypad.Display(k))
        Assert.Equal(300, Global.DalnoLix.TPTimeBeforeAutoLunch)
    End Sub

    <Fact>
    Public Sub AboutShowsTheLicenceHolderAndTheAssemblysCompany()
        Dim folder As String = Nothing
        Dim k As Global.DalnoLix.FrmKeypad = StartOnNewFolder(folder)
        Dim shown As New List(Of String)

        ' About is modal, so its labels are read inside the answer before OK closes it. Name,
        ' company and serial come from InsertEvaluationSystem's row, and the path is shown without
        ' its trailing separator.
        Keypad.Answering(Sub(f)
                             Dim about As Global.DalnoLix.DiaAbout = CType(f, Global.DalnoLix.DiaAbout)
                             shown.AddRange({about.lblName.Text, about.lblCompany.Text, about.lblSerial.Text, about.lblCopyright.Text, about.lblDataPathValue.Text})
                             about.btnOK.PerformClick()
                         End Sub, Sub() k.cmsAbout.PerformClick())

        Assert.Equal({"Ann Lee", "Acme", "Evaluation", "Copyright © ZalvaRex Corporation", folder.TrimEnd("/"c)}, shown)
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheEntryAndTheNextDigitStartsANewOne()
        Dim folder As String = Nothing
        Dim k As Global.DalnoLix.FrmKeypad = StartOnNewFolder(folder)

        ' After Clear, the next digit shows alone, so "12" is followed by "3" and not by "123".
        Keypad.Type(k, "12")
        Assert.Equal("12", k.LblLine1.Text)
        k.BtnClear.PerformClick()
        Assert.Equal("", k.LblLine1.Text)
        Keypad.Type(k, "3")
        Assert.Equal("3", k.LblLine1.Text)
    End Sub

    <Fact>
    Public Sub DraggingWithTheLeftButtonMovesTheWindowUntilReleased()
        Dim folder As String = Nothing
        Dim k As Global.DalnoLix.FrmKeypad = StartOnNewFolder(folder)

        Raise(k, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
        ' The target is taken before the move because PointToScreen depends on where the window
        ' is. With the grab at client (10,10), the left edge lands 10 pixels left of the cursor.
        Dim target As Point = k.PointToScreen(New Point(60, 40))
        Raise(k, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 60, 40, 0))
        Assert.Equal(target.X - 10, k.Location.X)

        ' Once the button is released, moves no longer shift the window.
        Raise(k, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 60, 40, 0))
        Dim released As Point = k.Location
        Raise(k, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 90, 90, 0))
        Assert.Equal(released, k.Location)

        ' A right-button press starts no drag.
        Raise(k, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 10, 10, 0))
        Raise(k, "OnMouseMove", New MouseEventArgs(MouseButtons.Right, 0, 90, 90, 0))
        Assert.Equal(released, k.Location)
    End Sub

    <Fact>
    Public Sub IdleTimerStopsWhenMinimizingIsOffAndEndsADragWhenOn()
        Dim folder As String = Nothing
        Dim k As Global.DalnoLix.FrmKeypad = StartOnNewFolder(folder)

        ' With minimizing off, one tick switches the idle timer off.
        Global.DalnoLix.tpPC.EnableMinimize = False
        k.tmrMinimize.Enabled = True
        Raise(k, "tmrMinimize_Tick", EventArgs.Empty)
        Assert.False(k.tmrMinimize.Enabled)

        Global.DalnoLix.tpPC.EnableMinimize = True
        ' With minimizing on, a tick during a left-button drag ends the drag, so the later move
        ' leaves the window where the tick put it.
        Raise(k, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
        Raise(k, "tmrMinimize_Tick", EventArgs.Empty)
        Dim minimized As Point = k.Location
        Raise(k, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 90, 90, 0))
        Assert.Equal(minimized, k.Location)
    End Sub
End Class
