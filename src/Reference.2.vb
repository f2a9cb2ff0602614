' Declares a SOAP service contract, two of the data types it exchanges, and a client that calls
' the service through WCF. Callers build WebServiceAplSoapClient, which opens a channel typed by
' the WebServiceAplSoap interface and passes each method call across it unchanged. Every request
' and reply goes through XmlSerializer rather than the data contract serializer. cContato carries
' an EResultado value and raises PropertyChanged from every setter, so bound views see updates.
' The client holds the only shared state: one channel per client instance, reused by every later
' call.
Option Strict On
Option Explicit On



''' <summary>
''' ConfigurationName is the contract name that endpoint elements in the application configuration
''' must use for the client constructors to find them. The Namespace becomes the XML namespace of
''' every message body.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
 System.ServiceModel.ServiceContractAttribute([Namespace]:="http://www.calrero.com.br/ws", ConfigurationName:="WSCalrero.WebServiceAplSoap")>  _
Public Interface WebServiceAplSoap
    
    ''' <summary>
    ''' Action is the SOAPAction header the request carries, and the server dispatches on it, so it
    ''' must match exactly. ReplyAction "*" accepts a reply with any action. XmlSerializerFormat
    ''' switches the operation to XmlSerializer. SupportFaults makes SOAP fault details deserialize
    ''' with that same serializer, so a server fault reaches the caller as a FaultException.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://www.calrero.com.br/ws/Autentica", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function Autentica(ByVal login As String, ByVal usuario As String, ByVal senha As String) As ZenmeRa.WSCalrero.cAutentiaca
    
    ''' <summary>
    ''' The reply arrives typed only as Object. Under Option Strict On late binding is not allowed,
    ''' so callers must cast the result before using any member of it.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://www.calrero.com.br/ws/Logout", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function Logout() As Object
    
    ''' <summary>
    ''' codigo is a String here but an Integer on cContato. Option Strict forbids the implicit
    ''' narrowing, so a caller passing a stored code must write c.codigo.ToString(); for example, 42
    ''' is sent as "42".
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://www.calrero.com.br/ws/ContatosBusca", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function ContatosBusca(ByVal codigo As String) As ZenmeRa.WSCalrero.cContato
    
    ''' <summary>
    ''' The whole cContato is sent, with its elements written in Order 0 through 11, and a cContato
    ''' is read back as the reply.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://www.calrero.com.br/ws/ContatosGrava", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function ContatosGrava(ByVal creg As ZenmeRa.WSCalrero.cContato) As ZenmeRa.WSCalrero.cContato
    
    ''' <summary>
    ''' The reply is a single String, and any structure inside it is left for the caller to parse.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://www.calrero.com.br/ws/ContatosListaCamposDisponiveis", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function ContatosListaCamposDisponiveis() As String
    
    ''' <summary>
    ''' The same type serves as both the request parameter and the reply, so one object carries the
    ''' criteria out and the results back.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://www.calrero.com.br/ws/ContatosLista", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function ContatosLista(ByVal parametros As ZenmeRa.WSCalrero.cContatoLista) As ZenmeRa.WSCalrero.cContatoLista
    
    ''' <summary>
    ''' Returns a plain String, like the other ListaCamposDisponiveis operations.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://www.calrero.com.br/ws/AtividadesListaCamposDisponiveis", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function AtividadesListaCamposDisponiveis() As String
    
    ''' <summary>
    ''' Request and reply share the type cAtividadesLista, as in ContatosLista.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://www.calrero.com.br/ws/AtividadesLista", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function AtividadesLista(ByVal parametros As ZenmeRa.WSCalrero.cAtividadesLista) As ZenmeRa.WSCalrero.cAtividadesLista
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://www.calrero.com.br/ws/VendasListaCamposDisponiveis", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function VendasListaCamposDisponiveis() As String
    
    ''' <summary>
    ''' Request and reply share the type cVendasLista.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://www.calrero.com.br/ws/VendasLista", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function VendasLista(ByVal parametros As ZenmeRa.WSCalrero.cVendasLista) As ZenmeRa.WSCalrero.cVendasLista
    
    ''' <summary>
    ''' Takes codigo as a String, while GravaVenda returns an Integer. An Integer from one must be
    ''' converted explicitly before it is passed to the other.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://www.calrero.com.br/ws/BuscaVendaCodigo", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function BuscaVendaCodigo(ByVal codigo As String) As ZenmeRa.WSCalrero.cVenda
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://www.calrero.com.br/ws/GravaVenda", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function GravaVenda(ByVal creg As ZenmeRa.WSCalrero.cVenda) As Integer
    
    ''' <summary>
    ''' XmlSerializer writes vencimento as xs:dateTime, including the time of day and, depending on
    ''' DateTime.Kind, an offset. valor is a Double, so an amount such as 0.1 travels as its binary
    ''' floating-point approximation.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://www.calrero.com.br/ws/GeraCobrancaVenda", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function GeraCobrancaVenda(ByVal codVenda As Integer, ByVal vencimento As Date, ByVal valor As Double) As Integer
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://www.calrero.com.br/ws/GeraLinkCobranca", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function GeraLinkCobranca(ByVal codTitulo As Integer) As String
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://www.calrero.com.br/ws/ProdutosListaCamposDisponiveis", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function ProdutosListaCamposDisponiveis() As String
    
    ''' <summary>
    ''' DataSet implements IXmlSerializable, so the reply carries its own schema and rows. It is
    ''' rebuilt into tables on the client rather than mapped to a typed class.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://www.calrero.com.br/ws/ProdutosBusca", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function ProdutosBusca(ByVal nome As String, ByVal campos As String, ByVal filtro As String) As System.Data.DataSet
    
    ''' <summary>
    ''' The reply element comes back as a raw DOM node, and the caller navigates it with XmlNode
    ''' members.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://www.calrero.com.br/ws/NotaFiscalCarrega", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function NotaFiscalCarrega(ByVal codNota As Integer) As System.Xml.XmlNode
    
    <System.ServiceModel.OperationContractAttribute(Action:="http://www.calrero.com.br/ws/NotaFiscalPrepara", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function NotaFiscalPrepara(ByVal codNota As Integer) As String
    
    ''' <summary>
    ''' All three arguments are sent as separate body elements, and the String reply is passed back
    ''' unchanged.
    ''' </summary>
    <System.ServiceModel.OperationContractAttribute(Action:="http://www.calrero.com.br/ws/MarketingRegistraEmail", ReplyAction:="*"),  _
     System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
    Function MarketingRegistraEmail(ByVal lista As Integer, ByVal nome As String, ByVal email As String) As String
End Interface

''' <summary>
''' XmlSerializer writes enum members by name, so nao_encontrado travels as the text
''' "nao_encontrado". Renaming a member changes the wire format. A name the server sends that is not
''' listed here makes deserialization throw InvalidOperationException.
''' </summary>
<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.calrero.com.br/ws"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233")>  _
Public Enum EResultado
    
    ''' <summary>
    ''' sucesso has the underlying value 0, the enum's default. A freshly constructed cContato
    ''' therefore reads resultado as sucesso until something assigns it.
    ''' </summary>
    sucesso
    
    nao_definido
    
    nao_autenticado
    
    nao_encontrado
    
    ''' <summary>
    ''' Members are numbered implicitly from 0, so this one is 4. Only the names cross the wire, not
    ''' the numbers.
    ''' </summary>
    nao_estouroderequisicoes
End Enum

<System.Serializable(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.calrero.com.br/ws"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class cContato
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Each backing field is read and written only through its matching property. That keeps every
    ''' change routed through RaisePropertyChanged.
    ''' </summary>
    Private resultadoField As EResultado
    
    Private codigoField As Integer
    
    Private nomeField As String
    
    Private emailField As String
    
    ''' <summary>
    ''' Stored as Integer, so leading zeros are not kept: parsing "01234567" gives 1234567.
    ''' </summary>
    Private cepField As Integer
    
    Private telComercialField As String
    
    Private enderecoField As String
    
    Private enderecoNumeroField As String
    
    Private enderecoComplementoField As String
    
    Private bairroField As String
    
    Private cidadeField As String
    
    Private ufField As String
    
    ''' <summary>
    ''' Once any member uses Order, XmlSerializer requires Order on every serialized member and
    ''' writes the elements in ascending Order. A new property needs an Order value that keeps the
    ''' sequence the service expects.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property resultado() As EResultado
        Get
            Return Me.resultadoField
        End Get
        Set
            Me.resultadoField = value
            ' The event fires on every assignment with no equality check. Setting resultado to the
            ' same value twice raises PropertyChanged twice.
            Me.RaisePropertyChanged("resultado")
        End Set
    End Property
    
    ''' <summary>
    ''' An Integer that defaults to 0, so a new, unsaved cContato sends codigo 0 to ContatosGrava.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property codigo() As Integer
        Get
            Return Me.codigoField
        End Get
        Set
            Me.codigoField = value
            Me.RaisePropertyChanged("codigo")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property nome() As String
        Get
            Return Me.nomeField
        End Get
        Set
            ' Strings are stored as given, including Nothing. XmlSerializer omits a Nothing
            ' element when writing.
            Me.nomeField = value
            Me.RaisePropertyChanged("nome")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property email() As String
        Get
            Return Me.emailField
        End Get
        Set
            Me.emailField = value
            Me.RaisePropertyChanged("email")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property cep() As Integer
        Get
            Return Me.cepField
        End Get
        Set
            Me.cepField = value
            Me.RaisePropertyChanged("cep")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property telComercial() As String
        Get
            Return Me.telComercialField
        End Get
        Set
            Me.telComercialField = value
            Me.RaisePropertyChanged("telComercial")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property endereco() As String
        Get
            Return Me.enderecoField
        End Get
        Set
            Me.enderecoField = value
            Me.RaisePropertyChanged("endereco")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property enderecoNumero() As String
        Get
            Return Me.enderecoNumeroField
        End Get
        Set
            Me.enderecoNumeroField = value
            Me.RaisePropertyChanged("enderecoNumero")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
    Public Property enderecoComplemento() As String
        Get
            Return Me.enderecoComplementoField
        End Get
        Set
            Me.enderecoComplementoField = value
            Me.RaisePropertyChanged("enderecoComplemento")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
    Public Property bairro() As String
        Get
            Return Me.bairroField
        End Get
        Set
            Me.bairroField = value
            Me.RaisePropertyChanged("bairro")
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
    Public Property cidade() As String
        Get
            Return Me.cidadeField
        End Get
        Set
            Me.cidadeField = value
            Me.RaisePropertyChanged("cidade")
        End Set
    End Property
    
    ''' <summary>
    ''' Order 11 is the last element. A property added after this one would take Order 12.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
    Public Property uf() As String
        Get
            Return Me.ufField
        End Get
        Set
            Me.ufField = value
            Me.RaisePropertyChanged("uf")
        End Set
    End Property
    
    ''' <summary>
    ''' Declared explicitly to satisfy INotifyPropertyChanged, so data-binding frameworks can
    ''' subscribe through the interface.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' RaiseEvent does nothing when no handler is attached, so setters need no null check. The
    ''' method is Protected, so other parts of this partial class or subclasses can raise the event
    ''' for their own properties.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

<System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
Partial Public Class WebServiceAplSoapClient
    Inherits System.ServiceModel.ClientBase(Of ZenmeRa.WSCalrero.WebServiceAplSoap)
    Implements ZenmeRa.WSCalrero.WebServiceAplSoap
    
    ''' <summary>
    ''' Uses the single endpoint in configuration whose contract matches the ConfigurationName. It
    ''' throws if there is no such endpoint or more than one.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    Public Sub New(ByVal endpointConfigurationName As String)
        MyBase.New(endpointConfigurationName)
    End Sub
    
    ''' <summary>
    ''' The address overrides the one in the named endpoint element while keeping that element's
    ''' binding settings.
    ''' </summary>
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(endpointConfigurationName, remoteAddress)
    End Sub
    
    ''' <summary>
    ''' Needs no configuration file: the binding and address are supplied entirely in code.
    ''' </summary>
    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        MyBase.New(binding, remoteAddress)
    End Sub
    
    Public Function Autentica(ByVal login As String, ByVal usuario As String, ByVal senha As String) As ZenmeRa.WSCalrero.cAutentiaca Implements ZenmeRa.WSCalrero.WebServiceAplSoap.Autentica
        ' Channel is created and opened on first access, then reused by every later call on this
        ' instance. Each call blocks until the reply or a timeout. A communication failure leaves
        ' the client in the Faulted state, after which it must be aborted and replaced.
        Return MyBase.Channel.Autentica(login, usuario, senha)
    End Function
    
    Public Function Logout() As Object Implements ZenmeRa.WSCalrero.WebServiceAplSoap.Logout
        ' Passes the untyped reply straight through. No session state on the client is cleared
        ' here.
        Return MyBase.Channel.Logout
    End Function
    
    Public Function ContatosBusca(ByVal codigo As String) As ZenmeRa.WSCalrero.cContato Implements ZenmeRa.WSCalrero.WebServiceAplSoap.ContatosBusca
        Return MyBase.Channel.ContatosBusca(codigo)
    End Function
    
    Public Function ContatosGrava(ByVal creg As ZenmeRa.WSCalrero.cContato) As ZenmeRa.WSCalrero.cContato Implements ZenmeRa.WSCalrero.WebServiceAplSoap.ContatosGrava
        Return MyBase.Channel.ContatosGrava(creg)
    End Function
    
    Public Function ContatosListaCamposDisponiveis() As String Implements ZenmeRa.WSCalrero.WebServiceAplSoap.ContatosListaCamposDisponiveis
        Return MyBase.Channel.ContatosListaCamposDisponiveis
    End Function
    
    Public Function ContatosLista(ByVal parametros As ZenmeRa.WSCalrero.cContatoLista) As ZenmeRa.WSCalrero.cContatoLista Implements ZenmeRa.WSCalrero.WebServiceAplSoap.ContatosLista
        Return MyBase.Channel.ContatosLista(parametros)
    End Function
    
    Public Function AtividadesListaCamposDisponiveis() As String Implements ZenmeRa.WSCalrero.WebServiceAplSoap.AtividadesListaCamposDisponiveis
        Return MyBase.Channel.AtividadesListaCamposDisponiveis
    End Function
    
    Public Function AtividadesLista(ByVal parametros As ZenmeRa.WSCalrero.cAtividadesLista) As ZenmeRa.WSCalrero.cAtividadesLista Implements ZenmeRa.WSCalrero.WebServiceAplSoap.AtividadesLista
        Return MyBase.Channel.AtividadesLista(parametros)
    End Function
    
    Public Function VendasListaCamposDisponiveis() As String Implements ZenmeRa.WSCalrero.WebServiceAplSoap.VendasListaCamposDisponiveis
        Return MyBase.Channel.VendasListaCamposDisponiveis
    End Function
    
    Public Function VendasLista(ByVal parametros As ZenmeRa.WSCalrero.cVendasLista) As ZenmeRa.WSCalrero.cVendasLista Implements ZenmeRa.WSCalrero.WebServiceAplSoap.VendasLista
        Return MyBase.Channel.VendasLista(parametros)
    End Function
    
    Public Function BuscaVendaCodigo(ByVal codigo As String) As ZenmeRa.WSCalrero.cVenda Implements ZenmeRa.WSCalrero.WebServiceAplSoap.BuscaVendaCodigo
        Return MyBase.Channel.BuscaVendaCodigo(codigo)
    End Function
    
    Public Function GravaVenda(ByVal creg As ZenmeRa.WSCalrero.cVenda) As Integer Implements ZenmeRa.WSCalrero.WebServiceAplSoap.GravaVenda
        Return MyBase.Channel.GravaVenda(creg)
    End Function
    
    Public Function GeraCobrancaVenda(ByVal codVenda As Integer, ByVal vencimento As Date, ByVal valor As Double) As Integer Implements ZenmeRa.WSCalrero.WebServiceAplSoap.GeraCobrancaVenda
        ' Forwards the Date and Double unchanged, with no rounding or time-zone adjustment on the
        ' client side.
        Return MyBase.Channel.GeraCobrancaVenda(codVenda, vencimento, valor)
    End Function
    
    Public Function GeraLinkCobranca(ByVal codTitulo As Integer) As String Implements ZenmeRa.WSCalrero.WebServiceAplSoap.GeraLinkCobranca
        Return MyBase.Channel.GeraLinkCobranca(codTitulo)
    End Function
    
    Public Function ProdutosListaCamposDisponiveis() As String Implements ZenmeRa.WSCalrero.WebServiceAplSoap.ProdutosListaCamposDisponiveis
        Return MyBase.Channel.ProdutosListaCamposDisponiveis
    End Function
    
    Public Function ProdutosBusca(ByVal nome As String, ByVal campos As String, ByVal filtro As String) As System.Data.DataSet Implements ZenmeRa.WSCalrero.WebServiceAplSoap.ProdutosBusca
        ' The DataSet returned is the one deserialized from the reply, and each call builds a new
        ' one.
        Return MyBase.Channel.ProdutosBusca(nome, campos, filtro)
    End Function
    
    Public Function NotaFiscalCarrega(ByVal codNota As Integer) As System.Xml.XmlNode Implements ZenmeRa.WSCalrero.WebServiceAplSoap.NotaFiscalCarrega
        ' Returns the deserialized node directly, and it is not imported into any caller-owned
        ' XmlDocument.
        Return MyBase.Channel.NotaFiscalCarrega(codNota)
    End Function
    
    Public Function NotaFiscalPrepara(ByVal codNota As Integer) As String Implements ZenmeRa.WSCalrero.WebServiceAplSoap.NotaFiscalPrepara
        Return MyBase.Channel.NotaFiscalPrepara(codNota)
    End Function
    
    Public Function MarketingRegistraEmail(ByVal lista As Integer, ByVal nome As String, ByVal email As String) As String Implements ZenmeRa.WSCalrero.WebServiceAplSoap.MarketingRegistraEmail
        ' Like every method of this client, it adds no validation or retry, so empty or Nothing
        ' strings are sent as they are.
        Return MyBase.Channel.MarketingRegistraEmail(lista, nome, email)
    End Function
End Class
