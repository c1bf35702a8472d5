''' <summary>Starts the stand-in printer: PrinterStandIn.exe [spool file], spool.prn by default.</summary>
Module Program
    Sub Main(args As String())
        Dim spool = If(args.Length > 0, args(0), "spool.prn")
        Call New Printer(spool, Console.Out).Start()
        Console.WriteLine("Listening on 127.0.0.1:1024, spooling to {0}", spool)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
