Module Program
    ' The runner's own Main returns while a thread-pool watchdog of the runner is still starting,
    ' and Mono 6.8 then aborts at shutdown now and then. Environment.Exit ends the run at once.
    Sub Main(args As String())
        Environment.Exit(Xunit.Runner.InProc.SystemConsole.ConsoleRunner.Run(args).GetAwaiter().GetResult())
    End Sub
End Module
