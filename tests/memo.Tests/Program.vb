' Entry point of the test exe: xunit's in-process runner, then an exit through libc's _exit with
' its code, because Mono's own shutdown now and then aborts (SIGABRT) after all tests have run.
Module Program

    <Runtime.InteropServices.DllImport("libc")>
    Private Sub _exit(code As Integer)
    End Sub

    Function Main(args As String()) As Integer
        If IO.Directory.Exists(FormTest.Folders) Then IO.Directory.Delete(FormTest.Folders, True)
        Dim code = Xunit.Runner.InProc.SystemConsole.ConsoleRunner.Run(args).GetAwaiter().GetResult()
        Console.Out.Flush()
        _exit(code)
        Return code
    End Function
End Module
