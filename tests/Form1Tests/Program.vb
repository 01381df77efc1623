' The runner's entry point. After the last test Mono 6.8 may abort (SIGABRT) while it tears down
' the runner's idle thread-pool timers, so the process ends at once with the runner's result.
Module Program

    <Runtime.InteropServices.DllImport("libc", EntryPoint:="_exit")>
    Private Sub ExitNow(ByVal status As Integer)
    End Sub

    Function Main(ByVal args() As String) As Integer
        ExitNow(Xunit.Runner.InProc.SystemConsole.ConsoleRunner.Run(args).GetAwaiter().GetResult())
        Return 0
    End Function

End Module
