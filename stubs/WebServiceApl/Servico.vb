' Stand-in for the web service: one instance serves WebServiceAplSoap on its own data, loaded at
' start from Dados.xml beside the program and kept in memory. Autentica opens the one session and
' Logout closes it; with no session every other operation refuses.
<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single, IncludeExceptionDetailInFaults:=True)>
Public Class Servico
    Implements WebServiceAplSoap

    Private ReadOnly dados As New DataSet()
    Private usuarioAtivo As String

    Public Sub New()
        Me.dados.ReadXml(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Dados.xml"))
    End Sub

    ' Hosts one instance over a BasicHttpBinding at endereco, a loopback address.
    Public Shared Function Inicia(ByVal endereco As String) As ServiceHost
        Dim uri As New Uri(endereco)
        If Not uri.IsLoopback Then Throw New ArgumentException("only loopback addresses: " & endereco)
        Dim host As New ServiceHost(New Servico(), uri)
        host.AddServiceEndpoint(GetType(WebServiceAplSoap), New BasicHttpBinding(), "")
        host.Open()
        Return host
    End Function

    ' The reply of a refused call: only resultado set.
    Private Function Recusa(Of T As New)(ByVal resultado As EResultado) As T
        Dim resposta As Object = New T()
        resposta.resultado = resultado
        Return CType(resposta, T)
    End Function

    Private ReadOnly Property Autenticado() As Boolean
        Get
            Return Me.usuarioAtivo IsNot Nothing
        End Get
    End Property

    ' For operations whose reply has no resultado: a fault when no session is open.
    Private Sub ExigeSessao()
        If Not Me.Autenticado Then Throw New FaultException("nao autenticado: call Autentica first")
    End Sub

    ' The row of tabela with that codigo, or Nothing.
    Private Function Linha(ByVal tabela As String, ByVal codigo As Integer) As DataRow
        Return Me.dados.Tables(tabela).AsEnumerable().FirstOrDefault(Function(r) CInt(r("codigo")) = codigo)
    End Function

    ' The row of tabela to store codigo in: a new row under the next free codigo when codigo is 0,
    ' else the row with that codigo, or Nothing when there is none.
    Private Function LinhaParaGravar(ByVal tabela As String, ByVal codigo As Integer) As DataRow
        If codigo <> 0 Then Return Me.Linha(tabela, codigo)
        Dim linhas = Me.dados.Tables(tabela)
        Dim nova = linhas.NewRow()
        nova("codigo") = linhas.AsEnumerable().Select(Function(r) CInt(r("codigo"))).DefaultIfEmpty(0).Max() + 1
        linhas.Rows.Add(nova)
        Return nova
    End Function

    ' The reply of a search by codigo: the row's data class, nao_encontrado when codigo is not a
    ' number or no row has it.
    Private Function Busca(Of T As New)(ByVal tabela As String, ByVal codigo As String) As T
        If Not Me.Autenticado Then Return Me.Recusa(Of T)(EResultado.nao_autenticado)
        Dim numero As Integer
        Dim encontrada = If(Integer.TryParse(codigo, numero), Me.Linha(tabela, numero), Nothing)
        If encontrada Is Nothing Then Return Me.Recusa(Of T)(EResultado.nao_encontrado)
        Return Objeto(Of T)(encontrada)
    End Function

    ' The invoice with that codigo; a fault when there is none.
    Private Function NotaFiscal(ByVal codNota As Integer) As DataRow
        Me.ExigeSessao()
        Dim nota = Me.Linha("NotasFiscais", codNota)
        If nota Is Nothing Then Throw New FaultException("unknown nota fiscal: " & codNota)
        Return nota
    End Function

    Private Function ItensDaVenda(ByVal codVenda As Integer) As DataRow()
        Return Me.dados.Tables("Itens").AsEnumerable().Where(Function(r) CInt(r("codVenda")) = codVenda).OrderBy(Function(r) CInt(r("codItem"))).ToArray()
    End Function

    ' Copies the members of obj that have a column of the same name, but codigo, into the row.
    Private Shared Sub Copia(ByVal obj As Object, ByVal linha As DataRow)
        For Each coluna As DataColumn In linha.Table.Columns
            Dim membro = obj.GetType().GetProperty(coluna.ColumnName)
            If membro IsNot Nothing AndAlso coluna.ColumnName <> "codigo" Then linha(coluna) = If(membro.GetValue(obj), DBNull.Value)
        Next
    End Sub

    ' A data class filled from the columns of the row that name its members.
    Private Shared Function Objeto(Of T As New)(ByVal linha As DataRow) As T
        Dim obj As New T()
        For Each coluna As DataColumn In linha.Table.Columns
            Dim membro = GetType(T).GetProperty(coluna.ColumnName)
            If membro IsNot Nothing AndAlso Not linha.IsNull(coluna) Then membro.SetValue(obj, linha(coluna))
        Next
        Return obj
    End Function

    Private Shared Function NomesDasColunas(ByVal tabela As DataTable) As String()
        Return tabela.Columns.Cast(Of DataColumn)().Select(Function(c) c.ColumnName).ToArray()
    End Function

    Private Function CamposDisponiveis(ByVal tabela As String) As String
        Me.ExigeSessao()
        Return String.Join(",", NomesDasColunas(Me.dados.Tables(tabela)))
    End Function

    ' A table named as tabela with the rows given and the columns in campos (every column when
    ' campos is empty); Nothing when campos names a column that tabela lacks.
    Private Function Colunas(ByVal tabela As String, ByVal linhas As IEnumerable(Of DataRow), ByVal campos As String) As DataTable
        Dim origem = Me.dados.Tables(tabela)
        Dim nomes = If(campos, "").Split(","c).Select(Function(c) c.Trim()).Where(Function(c) c <> "").ToArray()
        If nomes.Length = 0 Then nomes = NomesDasColunas(origem)
        If nomes.Any(Function(c) Not origem.Columns.Contains(c)) Then Return Nothing
        Dim copia = origem.Clone()
        For Each r In linhas
            copia.ImportRow(r)
        Next
        Return New DataView(copia).ToTable(tabela, False, nomes)
    End Function

    ' Answers a list operation: at most 50 of the rows, ordered by codigo, from posInicial on.
    Private Function Lista(Of T As New)(ByVal parametros As T, ByVal tabela As String, ByVal filtro As Func(Of DataRow, Boolean)) As T
        If Not Me.Autenticado Then Return Me.Recusa(Of T)(EResultado.nao_autenticado)
        Dim p As Object = parametros
        Dim linhas = Me.dados.Tables(tabela).AsEnumerable().Where(filtro).OrderBy(Function(r) CInt(r("codigo")))
        p.lista = Me.Colunas(tabela, linhas.Skip(CInt(p.posInicial)).Take(50), CStr(p.campos))
        If p.lista Is Nothing Then Return Me.Recusa(Of T)(EResultado.nao_definido)
        p.resultado = EResultado.sucesso
        Return parametros
    End Function

    Private Shared Function Contem(ByVal texto As Object, ByVal parte As String) As Boolean
        Return String.IsNullOrEmpty(parte) OrElse (Not IsDBNull(texto) AndAlso CStr(texto).IndexOf(parte, StringComparison.OrdinalIgnoreCase) >= 0)
    End Function

    Public Function Autentica(ByVal login As String, ByVal usuario As String, ByVal senha As String) As cAutentiaca Implements WebServiceAplSoap.Autentica
        Dim erro As String = Nothing
        If String.IsNullOrEmpty(usuario) Then
            erro = "usuario vazio"
        ElseIf String.IsNullOrEmpty(senha) Then
            erro = "senha vazia"
        ElseIf Not Me.dados.Tables("Contas").AsEnumerable().Any(Function(r) CStr(r("login")) = login AndAlso CStr(r("usuario")) = usuario AndAlso CStr(r("senha")) = senha) Then
            erro = "login, usuario ou senha incorretos"
        End If
        Me.usuarioAtivo = If(erro Is Nothing, usuario, Nothing)
        Return New cAutentiaca With {.resultado = If(erro Is Nothing, EResultado.sucesso, EResultado.nao_autenticado), .erro = erro}
    End Function

    Public Function Logout() As Object Implements WebServiceAplSoap.Logout
        Dim usuario = Me.usuarioAtivo
        Me.usuarioAtivo = Nothing
        Return usuario
    End Function

    Public Function ContatosBusca(ByVal codigo As String) As cContato Implements WebServiceAplSoap.ContatosBusca
        Return Me.Busca(Of cContato)("Contatos", codigo)
    End Function

    Public Function ContatosGrava(ByVal creg As cContato) As cContato Implements WebServiceAplSoap.ContatosGrava
        If Not Me.Autenticado Then Return Me.Recusa(Of cContato)(EResultado.nao_autenticado)
        Dim contato = Me.LinhaParaGravar("Contatos", creg.codigo)
        If contato Is Nothing Then Return Me.Recusa(Of cContato)(EResultado.nao_encontrado)
        Copia(creg, contato)
        Return Objeto(Of cContato)(contato)
    End Function

    Public Function ContatosListaCamposDisponiveis() As String Implements WebServiceAplSoap.ContatosListaCamposDisponiveis
        Return Me.CamposDisponiveis("Contatos")
    End Function

    Public Function ContatosLista(ByVal parametros As cContatoLista) As cContatoLista Implements WebServiceAplSoap.ContatosLista
        Return Me.Lista(parametros, "Contatos", Function(r) Contem(r("nome"), parametros.filtroNome) AndAlso (parametros.filtroGrupo = 0 OrElse CInt(r("grupo")) = parametros.filtroGrupo))
    End Function

    Public Function AtividadesListaCamposDisponiveis() As String Implements WebServiceAplSoap.AtividadesListaCamposDisponiveis
        Return Me.CamposDisponiveis("Atividades")
    End Function

    Public Function AtividadesLista(ByVal parametros As cAtividadesLista) As cAtividadesLista Implements WebServiceAplSoap.AtividadesLista
        Return Me.Lista(parametros, "Atividades", Function(r) True)
    End Function

    Public Function VendasListaCamposDisponiveis() As String Implements WebServiceAplSoap.VendasListaCamposDisponiveis
        Return Me.CamposDisponiveis("Vendas")
    End Function

    Public Function VendasLista(ByVal parametros As cVendasLista) As cVendasLista Implements WebServiceAplSoap.VendasLista
        Return Me.Lista(parametros, "Vendas", Function(r) (parametros.filtroVendedor = 0 OrElse CInt(r("codVendedor")) = parametros.filtroVendedor) AndAlso
            (String.IsNullOrEmpty(parametros.filtroSituacao) OrElse String.Equals(r("situacao").ToString(), parametros.filtroSituacao, StringComparison.OrdinalIgnoreCase)) AndAlso
            (parametros.dataIni = Date.MinValue OrElse CDate(r("dataPedido")).Date >= parametros.dataIni.Date) AndAlso
            (parametros.dataFin = Date.MinValue OrElse CDate(r("dataPedido")).Date <= parametros.dataFin.Date))
    End Function

    Public Function BuscaVendaCodigo(ByVal codigo As String) As cVenda Implements WebServiceAplSoap.BuscaVendaCodigo
        Dim venda = Me.Busca(Of cVenda)("Vendas", codigo)
        If venda.resultado = EResultado.sucesso Then venda.itens = Me.ItensDaVenda(venda.codigo).Select(AddressOf Objeto(Of cVendaItem)).ToArray()
        Return venda
    End Function

    Public Function GravaVenda(ByVal creg As cVenda) As Integer Implements WebServiceAplSoap.GravaVenda
        Me.ExigeSessao()
        If Me.Linha("Contatos", creg.codCliente) Is Nothing Then Throw New FaultException("codCliente is no contact's: " & creg.codCliente)
        Dim venda = Me.LinhaParaGravar("Vendas", creg.codigo)
        If venda Is Nothing Then Throw New FaultException("unknown sale: " & creg.codigo)
        Copia(creg, venda)
        Dim itens = Me.dados.Tables("Itens")
        For Each antigo In Me.ItensDaVenda(CInt(venda("codigo")))
            itens.Rows.Remove(antigo)
        Next
        Dim numero = 0
        For Each item In If(creg.itens, New cVendaItem() {})
            numero += 1
            Dim novo = itens.NewRow()
            Copia(item, novo)
            novo("codVenda") = venda("codigo")
            If item.codItem = 0 Then novo("codItem") = numero
            itens.Rows.Add(novo)
        Next
        Return CInt(venda("codigo"))
    End Function

    Public Function GeraCobrancaVenda(ByVal codVenda As Integer, ByVal vencimento As Date, ByVal valor As Double) As Integer Implements WebServiceAplSoap.GeraCobrancaVenda
        Me.ExigeSessao()
        If Me.Linha("Vendas", codVenda) Is Nothing Then Throw New FaultException("unknown sale: " & codVenda)
        If valor <= 0 Then Throw New FaultException("valor must be above 0")
        Dim titulo = Me.LinhaParaGravar("Titulos", 0)
        titulo("codVenda") = codVenda
        titulo("vencimento") = vencimento.Date
        titulo("valor") = valor
        Return CInt(titulo("codigo"))
    End Function

    Public Function GeraLinkCobranca(ByVal codTitulo As Integer) As String Implements WebServiceAplSoap.GeraLinkCobranca
        Me.ExigeSessao()
        If Me.Linha("Titulos", codTitulo) Is Nothing Then Throw New FaultException("unknown titulo: " & codTitulo)
        Return OperationContext.Current.Host.BaseAddresses(0).ToString() & "/cobranca/" & codTitulo
    End Function

    Public Function ProdutosListaCamposDisponiveis() As String Implements WebServiceAplSoap.ProdutosListaCamposDisponiveis
        Return Me.CamposDisponiveis("Produtos")
    End Function

    Public Function ProdutosBusca(ByVal nome As String, ByVal campos As String, ByVal filtro As String) As DataSet Implements WebServiceAplSoap.ProdutosBusca
        Me.ExigeSessao()
        Dim linhas As DataRow()
        Try
            linhas = Me.dados.Tables("Produtos").Select(filtro, "codigo")
        Catch ex As InvalidExpressionException
            Throw New FaultException("filtro does not parse: " & ex.Message)
        End Try
        Dim produtos = Me.Colunas("Produtos", linhas.Where(Function(r) Contem(r("nome"), nome)), campos)
        If produtos Is Nothing Then Throw New FaultException("campos names a column that is not available: " & campos)
        Dim resposta As New DataSet()
        resposta.Tables.Add(produtos)
        Return resposta
    End Function

    Public Function NotaFiscalCarrega(ByVal codNota As Integer) As Xml.XmlNode Implements WebServiceAplSoap.NotaFiscalCarrega
        Dim nota = Me.NotaFiscal(codNota)
        Dim documento As New Xml.XmlDocument()
        Dim elemento = documento.CreateElement("NotaFiscal")
        For Each coluna As DataColumn In nota.Table.Columns
            Dim valor = nota(coluna)
            elemento.AppendChild(documento.CreateElement(coluna.ColumnName)).InnerText = If(TypeOf valor Is Date,
                Xml.XmlConvert.ToString(CDate(valor), Xml.XmlDateTimeSerializationMode.Unspecified), Convert.ToString(valor, Globalization.CultureInfo.InvariantCulture))
        Next
        Return elemento
    End Function

    Public Function NotaFiscalPrepara(ByVal codNota As Integer) As String Implements WebServiceAplSoap.NotaFiscalPrepara
        Dim nota = Me.NotaFiscal(codNota)
        If CStr(nota("situacao")) <> "digitada" Then Throw New FaultException("nota fiscal is not digitada: " & CStr(nota("situacao")))
        nota("situacao") = "preparada"
        Return CStr(nota("situacao"))
    End Function

    Public Function MarketingRegistraEmail(ByVal lista As Integer, ByVal nome As String, ByVal email As String) As String Implements WebServiceAplSoap.MarketingRegistraEmail
        Me.ExigeSessao()
        If String.IsNullOrEmpty(email) OrElse Not email.Contains("@") Then Throw New FaultException("not an e-mail address: " & email)
        Dim emails = Me.dados.Tables("Emails")
        If emails.AsEnumerable().Any(Function(r) CInt(r("lista")) = lista AndAlso String.Equals(CStr(r("email")), email, StringComparison.OrdinalIgnoreCase)) Then
            Throw New FaultException(email & " is already on list " & lista)
        End If
        emails.Rows.Add(lista, nome, email)
        Return "ok"
    End Function
End Class
