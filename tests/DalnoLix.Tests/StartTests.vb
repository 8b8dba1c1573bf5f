Public Class StartTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Keypad.Stop()
    End Sub

    <Fact>
    Public Sub DatabaseStartTakesTheEvaluationAndReachesTheClock()
        Dim folder As String = TestDatabase.Create()
        TestDatabase.Insert(folder & TestDatabase.DataFile, "tblSystem", "SerialNumber, RegistrationDate, FirstName, LastName, Company, Address1, Address2, City, State, PostalCode, Country, Email, Phone, TimeBeforeLunch", _
                            "Eval", #1/1/2026#, "Ann", "Lee", "Acme", "1 Main St", "", "Springfield", "IL", "62701", "USA", "ann@example.com", "555-0100", 300)

        Dim k As Global.DalnoLix.FrmKeypad = Keypad.Start(folder)

        Assert.Equal("Eval", TestDatabase.Scalar(folder & TestDatabase.NetworkFile, "SELECT ProductNumber FROM tbl2700 WHERE ComputerName = ?", Environment.MachineName))
        Assert.True(File.Exists(folder & "PC/tpPC-" & Environment.MachineName & ".mdb"))
        Assert.Equal(Format(Now, "MMM d"), Keypad.Display(k).Substring(0, Format(Now, "MMM d").Length))
        Assert.Equal(300, Global.DalnoLix.TPTimeBeforeAutoLunch)
    End Sub
End Class
