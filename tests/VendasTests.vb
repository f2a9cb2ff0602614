<Collection("Servico")>
Public Class VendasTests

    Private Shared Function Venda(ByVal codVendedor As Integer, ByVal situacao As String, ByVal dataPedido As Date) As cVenda
        Return New cVenda With {.codCliente = 2, .codVendedor = codVendedor, .dataPedido = dataPedido, .situacao = situacao,
            .observacao = "entregar pela manha", .tipo = 1, .itens = {
                New cVendaItem With {.codProduto = 10, .valor = 12.35, .quantidade = 2.5, .status = "pendente", .andamento = 20,
                    .dataInicio = New Date(2026, 3, 11), .dataTermino = New Date(2026, 3, 18, 17, 0, 0), .itempersonal1 = "cor azul", .itempersonal2 = "sem tampa"},
                New cVendaItem With {.codProduto = 11, .valor = 0.1, .quantidade = 3, .status = "entregue", .andamento = 100,
                    .dataInicio = New Date(2026, 3, 12), .dataTermino = New Date(2026, 3, 12), .itempersonal1 = "caixa", .itempersonal2 = ""}}}
    End Function

    <Fact>
    Public Sub GravaVendaThenBuscaVendaCodigoGivesTheSaleAndItsItensBack()
        Dim cliente = ServicoFixture.Conecta()
        Dim nova = Venda(5, "aberta", New Date(2026, 3, 10, 14, 30, 0))
        Dim codigo = cliente.GravaVenda(nova)
        Dim lida = cliente.BuscaVendaCodigo(codigo.ToString())
        Assert.Equal(EResultado.sucesso, lida.resultado)
        Assert.Equal(codigo, lida.codigo)
        ServicoFixture.MesmosCampos(nova, lida, "codigo", "itens")
        Assert.Equal(2, lida.itens.Length)
        For i = 0 To 1
            Assert.Equal(i + 1, lida.itens(i).codItem)
            ServicoFixture.MesmosCampos(nova.itens(i), lida.itens(i), "codItem")
        Next

        ' On resave GravaVenda first removes every stored item of the sale, then adds only this
        ' one. Its codItem is 2 from the read, not 0, so it keeps 2 instead of being renumbered 1.
        lida.itens = {lida.itens(1)}
        lida.itens(0).quantidade = 7
        Assert.Equal(codigo, cliente.GravaVenda(lida))
        Dim trocada = cliente.BuscaVendaCodigo(codigo.ToString())
        Assert.Equal({7.0}, trocada.itens.Select(Function(item) item.quantidade))
        Assert.Equal(2, trocada.itens(0).codItem)

        Assert.ThrowsAny(Of FaultException)(Sub() cliente.GravaVenda(New cVenda With {.codCliente = 999}))
        Assert.Equal(EResultado.nao_encontrado, cliente.BuscaVendaCodigo("999").resultado)
    End Sub

    <Fact>
    Public Sub VendasListaGivesTheSalesOfTheSellerSituationAndDates()
        Dim cliente = ServicoFixture.Conecta()
        ' The filter keeps seller 77, situacao "ABERTA" compared ignoring case, and dataPedido
        ' dates from dataIni to dataFin inclusive. The second sale's time of day is dropped before
        ' comparing, so it still counts on the last day. The closed sale, seller 78, the day after
        ' the range, and the seller-5 sales of other tests are all left out.
        Dim dentro = {cliente.GravaVenda(Venda(77, "aberta", New Date(2026, 3, 5))), cliente.GravaVenda(Venda(77, "aberta", New Date(2026, 3, 20, 18, 0, 0)))}
        cliente.GravaVenda(Venda(77, "fechada", New Date(2026, 3, 10)))
        cliente.GravaVenda(Venda(78, "aberta", New Date(2026, 3, 10)))
        cliente.GravaVenda(Venda(77, "aberta", New Date(2026, 3, 21)))
        Dim resposta = cliente.VendasLista(New cVendasLista With {.campos = "codigo,situacao", .filtroVendedor = 77,
            .filtroSituacao = "ABERTA", .dataIni = New Date(2026, 3, 5), .dataFin = New Date(2026, 3, 20)})
        Assert.Equal(EResultado.sucesso, resposta.resultado)
        Assert.Equal({"codigo", "situacao"}, resposta.lista.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName))
        Assert.Equal(dentro, resposta.lista.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r("codigo"))))
        ' These are the Vendas columns in table order. The items live in their own table, so itens
        ' is not among them.
        Assert.Equal("codigo,codCliente,codVendedor,dataPedido,observacao,situacao,tipo", cliente.VendasListaCamposDisponiveis())
    End Sub

    <Fact>
    Public Sub GeraCobrancaVendaThenGeraLinkCobrancaNamesTheTitulo()
        Dim cliente = ServicoFixture.Conecta()
        Dim codVenda = cliente.GravaVenda(Venda(5, "aberta", New Date(2026, 3, 10)))
        ' GeraCobrancaVenda adds a Titulos row for the sale and returns its new codigo.
        ' GeraLinkCobranca appends "/cobranca/" and that number to the host's base address.
        Dim titulo = cliente.GeraCobrancaVenda(codVenda, New Date(2026, 4, 10), 150.75)
        Assert.EndsWith("/cobranca/" & titulo, cliente.GeraLinkCobranca(titulo))
        Assert.ThrowsAny(Of FaultException)(Sub() cliente.GeraLinkCobranca(999))
        ' Titulo 999 is unknown, and a valor of 0 fails the check that valor is above 0, so both
        ' calls fault.
        Assert.ThrowsAny(Of FaultException)(Sub() cliente.GeraCobrancaVenda(codVenda, New Date(2026, 4, 10), 0))
    End Sub
End Class
