<Collection("Servico")>
Public Class ContatosTests

    <Fact>
    Public Sub EveryConstructorReachesTheService()
        Dim endereco As New EndpointAddress(ServicoFixture.Endereco)
        ' The five constructors are: the default from app.config, the endpoint configuration name,
        ' the name plus an address string, the name plus an EndpointAddress, and an explicit
        ' BasicHttpBinding with an address. Each must reach the same host.
        Dim clientes = {New WebServiceAplSoapClient(), New WebServiceAplSoapClient("WebServiceAplSoap"),
            New WebServiceAplSoapClient("WebServiceAplSoap", ServicoFixture.Endereco), New WebServiceAplSoapClient("WebServiceAplSoap", endereco),
            New WebServiceAplSoapClient(New BasicHttpBinding(), endereco)}
        For Each cliente In clientes
            Assert.Equal(EResultado.sucesso, cliente.Autentica("calrero", "bruno", "bruno123").resultado)
            cliente.Close()
        Next
    End Sub

    <Fact>
    Public Sub AutenticaAcceptsAnAccountAndRefusesAWrongSenha()
        Dim cliente = ServicoFixture.Conecta()
        Dim recusa = cliente.Autentica("calrero", "ana", "errada")
        Assert.Equal(EResultado.nao_autenticado, recusa.resultado)
        Assert.False(String.IsNullOrEmpty(recusa.erro))
    End Sub

    <Fact>
    Public Sub AfterLogoutOperationsAreRefused()
        Dim cliente = ServicoFixture.Conecta()
        ' Logout returns the user of the session opened by Conecta and clears the session.
        ' Afterwards ContatosBusca reports nao_autenticado in resultado, while
        ' ContatosListaCamposDisponiveis, whose reply is a plain string, can only fault.
        Assert.Equal("ana", cliente.Logout())
        Assert.Equal(EResultado.nao_autenticado, cliente.ContatosBusca("1").resultado)
        Assert.ThrowsAny(Of FaultException)(Sub() cliente.ContatosListaCamposDisponiveis())
    End Sub

    <Fact>
    Public Sub ContatosGravaThenContatosBuscaGivesEveryFieldBack()
        Dim cliente = ServicoFixture.Conecta()
        ' codigo is left at 0, so ContatosGrava adds a row under the highest codigo plus 1 and
        ' returns it filled from that row.
        Dim contato As New cContato With {.nome = "Atacado Norte", .email = "norte@atacado.com.br", .cep = 69005000,
            .telComercial = "92 3232-5000", .endereco = "Avenida Eduardo Ribeiro", .enderecoNumero = "520",
            .enderecoComplemento = "sala 3", .bairro = "Centro", .cidade = "Manaus", .uf = "AM"}
        Dim gravado = cliente.ContatosGrava(contato)
        Assert.NotEqual(0, gravado.codigo)
        Dim lido = cliente.ContatosBusca(gravado.codigo.ToString())
        Assert.Equal(EResultado.sucesso, lido.resultado)
        ' codigo is skipped because the sent contact holds 0. Every other property must come back
        ' unchanged, so each one needs a column of the same name in the Contatos table.
        ServicoFixture.MesmosCampos(contato, lido, "codigo")
        Assert.Equal(gravado.codigo, lido.codigo)
        Assert.Equal(EResultado.nao_encontrado, cliente.ContatosBusca("999").resultado)
    End Sub

    <Fact>
    Public Sub ContatosListaGivesTheColumnsAndRowsAskedFor()
        Dim cliente = ServicoFixture.Conecta()
        ' Names in campos are trimmed and the columns come back in the order given. filtroNome
        ' matches any part of nome ignoring case, filtroGrupo keeps grupo 1, and posInicial 1
        ' skips the first match in codigo order, so 3 and 4 are the matches that follow it.
        Dim resposta = cliente.ContatosLista(New cContatoLista With {.campos = "nome, codigo", .filtroNome = "MERC", .filtroGrupo = 1, .posInicial = 1})
        Assert.Equal(EResultado.sucesso, resposta.resultado)
        Assert.Equal({"nome", "codigo"}, resposta.lista.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName))
        Assert.Equal({"3", "4"}, resposta.lista.Rows.Cast(Of DataRow)().Select(Function(r) r("codigo").ToString()))
        ' The expected list is every contact property after the first in reflection order, then
        ' grupo. This relies on GetProperties following the same order as the Contatos columns.
        Dim membros = GetType(cContato).GetProperties().Skip(1).Select(Function(p) p.Name)
        Assert.Equal(String.Join(",", membros) & ",grupo", cliente.ContatosListaCamposDisponiveis())
        ' A column that Contatos lacks makes Colunas give Nothing, which Lista turns into
        ' nao_definido.
        Assert.Equal(EResultado.nao_definido, cliente.ContatosLista(New cContatoLista With {.campos = "nome,inexistente"}).resultado)
    End Sub
End Class
