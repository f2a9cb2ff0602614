' Starts the stand-in in-process at the address of app.config for the tests of the collection
' "Servico", which run one after another because the stand-in has one session.
Public Class ServicoFixture
    Implements IDisposable

    Public Const Endereco As String = "http://127.0.0.1:8733/WebServiceApl.asmx"
    Private ReadOnly host As ServiceHost = WebServiceApl.Servico.Inicia(Endereco)

    ' A client made from app.config, signed in with an account of the data file.
    Public Shared Function Conecta() As WebServiceAplSoapClient
        Dim cliente As New WebServiceAplSoapClient()
        Assert.Equal(EResultado.sucesso, cliente.Autentica("calrero", "ana", "ana123").resultado)
        Return cliente
    End Function

    ' Every public member of lido but those named in exceto has the value it has in esperado.
    Public Shared Sub MesmosCampos(ByVal esperado As Object, ByVal lido As Object, ByVal ParamArray exceto As String())
        For Each membro In esperado.GetType().GetProperties().Where(Function(p) Not exceto.Contains(p.Name))
            Assert.True(Object.Equals(membro.GetValue(esperado), membro.GetValue(lido)), membro.Name & ": " & CStr(membro.GetValue(lido)))
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Me.host.Close()
    End Sub
End Class

<CollectionDefinition("Servico")>
Public Class ServicoColecao
    Implements ICollectionFixture(Of ServicoFixture)
End Class
