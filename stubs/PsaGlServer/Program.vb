' Stand-in for the PSA's general-ledger service, which is part of a host program that can't be had
' here. Usage: PsaGlServer PORT GLEXPORT.xml [company username password ptpass publickey privatekey]
Module Program

    Sub Main(args As String())
        If args.Length < 2 Then
            Console.Error.WriteLine("Usage: PsaGlServer PORT GLEXPORT.xml [company username password ptpass publickey privatekey]")
            Environment.Exit(2)
        End If
        Dim server As New GeneralLedgerServer(CInt(args(0)), args(1))
        If args.Length >= 8 Then
            server.SetCredentials(args(2), args(3), args(4), args(5), args(6), args(7))
        End If
        server.Start()
        Console.WriteLine("PSA GL stand-in listening on " & server.Url & " (stop with Ctrl+C)")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
