' Starts the program here under Mono with its stand-ins: the stand-in drawer on /dev/ttyUSB0 and the DataReceived
' stand-in, then the program's own entry point from the assembly named by the first argument, on this STA thread.

Module StartProgram

    <STAThread()>
    Sub Main(ByVal args As String())
        CashDrawer.Start()
        DataReceivedPump.Start()
        Assembly.LoadFrom(args(0)).EntryPoint.Invoke(Nothing, Nothing)
    End Sub

End Module
