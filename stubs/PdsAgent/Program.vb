' Starts the PDS agent replacement: PdsAgent.exe [port, 26104 by default] [data file, patients.json
' beside the program by default].
Module Program
    Sub Main(args As String())
        Dim port = If(args.Length > 0, CInt(args(0)), 26104)
        Dim dataFile = If(args.Length > 1, args(1), IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "patients.json"))
        Dim agent As New AgentServer(port, dataFile)
        agent.Start()
        Console.WriteLine($"PDS agent replacement on http://127.0.0.1:{port}/api/ answering from {dataFile}")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
