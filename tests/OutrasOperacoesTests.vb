<Collection("Servico")>
Public Class OutrasOperacoesTests

    <Fact>
    Public Sub AtividadesListaGivesTheColumnsAndTheRowsFromPosInicial()
        Dim cliente = ServicoFixture.Conecta()
        ' AtividadesLista applies no filter, so posInicial 2 skips the two lowest codigos and
        ' leaves 3 and 4.
        Dim resposta = cliente.AtividadesLista(New cAtividadesLista With {.campos = "descricao,codigo", .posInicial = 2})
        Assert.Equal(EResultado.sucesso, resposta.resultado)
        Assert.Equal({"descricao", "codigo"}, resposta.lista.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName))
        Assert.Equal({3, 4}, resposta.lista.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("codigo"))))
    End Sub

    <Fact>
    Public Sub ProdutosBuscaGivesTheMatchingProductsWithTheCampos()
        Dim cliente = ServicoFixture.Conecta()
        Dim produtos = cliente.ProdutosBusca("CAFE", "nome,preco", "preco < 20 AND estoque > 0").Tables("Produtos")
        Assert.Equal({"nome", "preco"}, produtos.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName))
        Assert.Equal({"Cafe torrado 500g"}, produtos.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r("nome"))))
        Assert.ThrowsAny(Of FaultException)(Sub() cliente.ProdutosBusca("", "", "preco <"))
    End Sub

    <Fact>
    Public Sub NotaFiscalPreparaMovesDigitadaToPreparadaOnce()
        Dim cliente = ServicoFixture.Conecta()
        ' This needs note 1 to be digitada when the test starts. The change persists in memory, so
        ' the second prepare at the end faults.
        Assert.Equal("preparada", cliente.NotaFiscalPrepara(1))
        Dim nota = cliente.NotaFiscalCarrega(1)
        Assert.Equal("preparada", nota.SelectSingleNode("//situacao").InnerText)
        Assert.Equal("1001", nota.SelectSingleNode("//numero").InnerText)
        Assert.ThrowsAny(Of FaultException)(Sub() cliente.NotaFiscalPrepara(1))
    End Sub

    <Fact>
    Public Sub MarketingRegistraEmailRefusesAnAddressAlreadyOnTheList()
        Dim cliente = ServicoFixture.Conecta()
        Assert.Equal("ok", cliente.MarketingRegistraEmail(1, "Ana", "ana@loja.com.br"))
        ' The duplicate check is per lista and ignores case, so the upper-case address is refused
        ' on list 1 while list 2 still accepts it.
        Assert.ThrowsAny(Of FaultException)(Sub() cliente.MarketingRegistraEmail(1, "Ana", "ANA@loja.com.br"))
        Assert.Equal("ok", cliente.MarketingRegistraEmail(2, "Ana", "ana@loja.com.br"))
    End Sub
End Class
