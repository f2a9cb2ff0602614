' Example: signs in with the client made from app.config, saves a contact when nome and email are
' given, lists the contacts and signs out.
Module Program

    Function Main(ByVal args As String()) As Integer
        If args.Length < 3 Then
            Console.WriteLine("usage: Exemplo.exe login usuario senha [nome email]")
            Return 2
        End If
        Dim cliente As New WebServiceAplSoapClient()
        Dim autenticacao = cliente.Autentica(args(0), args(1), args(2))
        Console.WriteLine("resultado: " & autenticacao.resultado.ToString() & ", erro: " & autenticacao.erro)
        If autenticacao.resultado <> EResultado.sucesso Then Return 1
        If args.Length >= 5 Then
            Dim contato = cliente.ContatosGrava(New cContato With {.nome = args(3), .email = args(4)})
            Console.WriteLine("contato gravado: " & contato.codigo)
        End If
        Dim contatos = cliente.ContatosLista(New cContatoLista With {.campos = "codigo,nome,email"})
        For Each linha As DataRow In contatos.lista.Rows
            Console.WriteLine(linha("codigo").ToString() & vbTab & linha("nome").ToString() & vbTab & linha("email").ToString())
        Next
        cliente.Logout()
        cliente.Close()
        Return 0
    End Function
End Module
