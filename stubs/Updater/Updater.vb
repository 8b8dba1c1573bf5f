' Stand-in for the maker's updater programs (DalnoLixUpdater.exe and tpUpdateChecker.exe), which
' can't be had here. The build places this one program under both names where the code looks for
' them; it prints the arguments it got and ends.

Module Updater
    Sub Main(ByVal args() As String)
        System.Console.WriteLine(System.AppDomain.CurrentDomain.FriendlyName & " " & String.Join(" ", args))
    End Sub
End Module
