' Stand-in for the web service: starts the service at the address given (by default the one that
' src/app.config names) and serves until the process is stopped.
Module Program

    Sub Main(ByVal args As String())
        Dim endereco = If(args.Length > 0, args(0), "http://127.0.0.1:8733/WebServiceApl.asmx")
        Servico.Inicia(endereco)
        Console.WriteLine("WebServiceApl stand-in listens at " & endereco)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
