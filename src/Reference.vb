' Defines the data shapes exchanged with an XML web service: an authentication result, an order
' with its items, and three list requests or responses that carry a DataTable. Each public
' property wraps a private field. Its setter stores the value and then raises PropertyChanged with
' the property's own name, so bound views refresh. XmlElement and XmlArray Order values fix the
' element sequence that XmlSerializer writes and expects when reading, so changing an Order or
' inserting a property changes the wire format. cVenda nests cVendaItem through an array, and the
' classes otherwise share no state.
Option Strict On
Option Explicit On


''' <summary>
''' The XmlType namespace qualifies every element XmlSerializer writes for this type, so XML in
''' another namespace will not bind to it. DebuggerStepThrough makes the debugger step over these
''' property bodies. Serializable also opens the type to runtime serializers other than
''' XmlSerializer.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.calrero.com.br/ws")>  _
Public Class cAutentiaca
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Backing field for resultado. Only the property below reads or writes it, so its setter is
    ''' the one place a change notification for it can come from.
    ''' </summary>
    Private resultadoField As EResultado
    
    ''' <summary>
    ''' Holds Nothing until a value is set. XmlSerializer by default leaves out an element whose
    ''' string is Nothing, so an unset erro is absent from the XML rather than empty.
    ''' </summary>
    Private erroField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property resultado() As EResultado
        Get
            Return Me.resultadoField
        End Get
        Set
            ' The field is assigned before the event is raised, so a handler that reads resultado
            ' inside PropertyChanged already sees the new value. There is no equality check, so
            ' assigning the current value again still raises the event.
            Me.resultadoField = value
            Me.RaisePropertyChanged("resultado")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property erro() As String
        Get
            Return Me.erroField
        End Get
        Set
            ' Same store-then-notify order as resultado. The literal passed must match the
            ' property name exactly, because bindings compare that string; renaming the property
            ' without updating the literal silently stops updates.
            Me.erroField = value
            Me.RaisePropertyChanged("erro")
        End Set
    End Property
    
    ''' <summary>
    ''' Has no handlers until something subscribes. RaiseEvent in Visual Basic does nothing when the
    ''' handler list is empty, so setters work without any subscriber.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Protected so a derived class can signal its own properties. Each call builds a new
    ''' PropertyChangedEventArgs and runs the handlers synchronously on the calling thread, so a
    ''' slow handler slows every property assignment.
    ''' </summary>
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.calrero.com.br/ws"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class cVendaItem
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Integer fields start at 0, and XmlSerializer always writes value-type elements. An item
    ''' whose codItem was never set therefore still sends 0, and the receiver cannot tell it from an
    ''' explicit 0.
    ''' </summary>
    Private codItemField As Integer
    
    Private codProdutoField As Integer
    
    ''' <summary>
    ''' valor and quantidade are Double, which is binary floating point. Values are stored only
    ''' approximately: 0.1 * 3 gives 0.30000000000000004 rather than 0.3, so products of these two
    ''' fields may differ in the last digits from decimal arithmetic.
    ''' </summary>
    Private valorField As Double
    
    Private quantidadeField As Double
    
    ''' <summary>
    ''' status is a String, so it is left out of the XML while Nothing, unlike the Integer, Double
    ''' and Date fields around it.
    ''' </summary>
    Private statusField As String
    
    ''' <summary>
    ''' andamento takes any Integer, negatives included; no range is enforced here, and the value is
    ''' stored and sent as given.
    ''' </summary>
    Private andamentoField As Integer
    
    ''' <summary>
    ''' Date is a value type, so an unset dataInicio holds Date.MinValue and is still written.
    ''' Callers must assign it, and dataTermino too, if the receiver is to see a real moment.
    ''' Nothing here checks that dataInicio comes before dataTermino.
    ''' </summary>
    Private dataInicioField As Date
    
    Private dataTerminoField As Date
    
    Private itempersonal1Field As String
    
    Private itempersonal2Field As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property codItem() As Integer
        Get
            Return Me.codItemField
        End Get
        Set
            Me.codItemField = value
            Me.RaisePropertyChanged("codItem")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property codProduto() As Integer
        Get
            Return Me.codProdutoField
        End Get
        Set
            Me.codProdutoField = value
            Me.RaisePropertyChanged("codProduto")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property valor() As Double
        Get
            Return Me.valorField
        End Get
        Set
            Me.valorField = value
            Me.RaisePropertyChanged("valor")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property quantidade() As Double
        Get
            Return Me.quantidadeField
        End Get
        Set
            Me.quantidadeField = value
            Me.RaisePropertyChanged("quantidade")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property status() As String
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
            Me.RaisePropertyChanged("status")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property andamento() As Integer
        Get
            Return Me.andamentoField
        End Get
        Set
            Me.andamentoField = value
            Me.RaisePropertyChanged("andamento")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property dataInicio() As Date
        Get
            Return Me.dataInicioField
        End Get
        Set
            Me.dataInicioField = value
            Me.RaisePropertyChanged("dataInicio")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property dataTermino() As Date
        Get
            Return Me.dataTerminoField
        End Get
        Set
            Me.dataTerminoField = value
            Me.RaisePropertyChanged("dataTermino")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
    Public Property itempersonal1() As String
        Get
            Return Me.itempersonal1Field
        End Get
        Set
            ' itempersonal1 and itempersonal2 are free strings with no length or content check
            ' here; while Nothing, their elements are left out.
            Me.itempersonal1Field = value
            Me.RaisePropertyChanged("itempersonal1")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
    Public Property itempersonal2() As String
        Get
            Return Me.itempersonal2Field
        End Get
        Set
            Me.itempersonal2Field = value
            Me.RaisePropertyChanged("itempersonal2")
        End Set
    End Property
    
    ''' <summary>
    ''' Each class in this file declares its own event and raiser rather than sharing a base class,
    ''' so a change to the notification pattern has to be repeated in all six classes.
    ''' </summary>
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.calrero.com.br/ws"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class cVenda
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' An order. resultado is element 0, as in every type in this file but cVendaItem, and the
    ''' item array comes last at Order 8.
    ''' </summary>
    Private resultadoField As EResultado
    
    ''' <summary>
    ''' codigo is stored as given; nothing in this class checks that it is unique or non-zero, and 0
    ''' is both the default and a value that gets written.
    ''' </summary>
    Private codigoField As Integer
    
    Private codClienteField As Integer
    
    Private codVendedorField As Integer
    
    ''' <summary>
    ''' An order built without setting dataPedido sends Date.MinValue, since Date elements are never
    ''' omitted.
    ''' </summary>
    Private dataPedidoField As Date
    
    Private observacaoField As String
    
    Private situacaoField As String
    
    ''' <summary>
    ''' tipo is a bare Integer with no check on its range; any value, 0 by default, is written.
    ''' </summary>
    Private tipoField As Integer
    
    ''' <summary>
    ''' Nothing by default. With XmlArray the items are wrapped in one itens element holding a
    ''' cVendaItem element per entry. A Nothing array leaves the wrapper out, while an empty array
    ''' writes an empty wrapper, so after reading, absent and empty come back as Nothing and a
    ''' zero-length array.
    ''' </summary>
    Private itensField() As cVendaItem
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property resultado() As EResultado
        Get
            Return Me.resultadoField
        End Get
        Set
            Me.resultadoField = value
            Me.RaisePropertyChanged("resultado")
        End Set
    End Property
    
    '''<remarks/>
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
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property codCliente() As Integer
        Get
            Return Me.codClienteField
        End Get
        Set
            Me.codClienteField = value
            Me.RaisePropertyChanged("codCliente")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property codVendedor() As Integer
        Get
            Return Me.codVendedorField
        End Get
        Set
            Me.codVendedorField = value
            Me.RaisePropertyChanged("codVendedor")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property dataPedido() As Date
        Get
            Return Me.dataPedidoField
        End Get
        Set
            Me.dataPedidoField = value
            Me.RaisePropertyChanged("dataPedido")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property observacao() As String
        Get
            Return Me.observacaoField
        End Get
        Set
            Me.observacaoField = value
            Me.RaisePropertyChanged("observacao")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property situacao() As String
        Get
            Return Me.situacaoField
        End Get
        Set
            ' situacao, like observacao, is a String and is omitted while Nothing. Its content is
            ' not checked against any set of allowed values here.
            Me.situacaoField = value
            Me.RaisePropertyChanged("situacao")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property tipo() As Integer
        Get
            Return Me.tipoField
        End Get
        Set
            Me.tipoField = value
            Me.RaisePropertyChanged("tipo")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=8)>  _
    Public Property itens() As cVendaItem()
        Get
            Return Me.itensField
        End Get
        Set
            ' The setter stores the array reference itself. Replacing an element in place, as in
            ' itens(0) = x, raises no event on cVenda; changing a property of an item raises only
            ' that item's own event. Only assigning a new array notifies listeners of cVenda.
            Me.itensField = value
            Me.RaisePropertyChanged("itens")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.calrero.com.br/ws"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class cVendasLista
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private resultadoField As EResultado
    
    ''' <summary>
    ''' Nothing until set. XmlSerializer handles DataTable through its IXmlSerializable
    ''' implementation, which writes the table's schema alongside its rows, so the payload grows
    ''' with the column count as well as the row count.
    ''' </summary>
    Private listaField As DataTable
    
    ''' <summary>
    ''' campos is a plain String with no parsing or validation in this class. Its format is decided
    ''' entirely by the code that fills and reads it.
    ''' </summary>
    Private camposField As String
    
    ''' <summary>
    ''' posInicial starts at 0 and is not bounded here, so a negative value passes through
    ''' unchanged.
    ''' </summary>
    Private posInicialField As Integer
    
    ''' <summary>
    ''' filtroVendedor defaults to 0 and is always written, so an unset filter and a filter for 0
    ''' look the same on the wire.
    ''' </summary>
    Private filtroVendedorField As Integer
    
    Private filtroSituacaoField As String
    
    ''' <summary>
    ''' dataIni and dataFin are both always serialized. When neither is set, both hold
    ''' Date.MinValue, and nothing here checks that dataIni is not after dataFin.
    ''' </summary>
    Private dataIniField As Date
    
    Private dataFinField As Date
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property resultado() As EResultado
        Get
            Return Me.resultadoField
        End Get
        Set
            Me.resultadoField = value
            Me.RaisePropertyChanged("resultado")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property lista() As DataTable
        Get
            Return Me.listaField
        End Get
        Set
            ' Assigning a new table raises the event, but adding or editing rows of the current
            ' table does not. Those changes surface only through the DataTable's own events.
            Me.listaField = value
            Me.RaisePropertyChanged("lista")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property campos() As String
        Get
            Return Me.camposField
        End Get
        Set
            Me.camposField = value
            Me.RaisePropertyChanged("campos")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property posInicial() As Integer
        Get
            Return Me.posInicialField
        End Get
        Set
            Me.posInicialField = value
            Me.RaisePropertyChanged("posInicial")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property filtroVendedor() As Integer
        Get
            Return Me.filtroVendedorField
        End Get
        Set
            Me.filtroVendedorField = value
            Me.RaisePropertyChanged("filtroVendedor")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property filtroSituacao() As String
        Get
            Return Me.filtroSituacaoField
        End Get
        Set
            ' filtroSituacao is a String, so unlike the Integer filter above it can be left out
            ' entirely by keeping it Nothing.
            Me.filtroSituacaoField = value
            Me.RaisePropertyChanged("filtroSituacao")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property dataIni() As Date
        Get
            Return Me.dataIniField
        End Get
        Set
            Me.dataIniField = value
            Me.RaisePropertyChanged("dataIni")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property dataFin() As Date
        Get
            Return Me.dataFinField
        End Get
        Set
            Me.dataFinField = value
            Me.RaisePropertyChanged("dataFin")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.calrero.com.br/ws"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class cAtividadesLista
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' The four fields here match the first four of cVendasLista in type and Order, so both classes
    ''' produce the same leading elements; this class has no filter fields after them.
    ''' </summary>
    Private resultadoField As EResultado
    
    Private listaField As DataTable
    
    Private camposField As String
    
    Private posInicialField As Integer
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property resultado() As EResultado
        Get
            Return Me.resultadoField
        End Get
        Set
            Me.resultadoField = value
            Me.RaisePropertyChanged("resultado")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property lista() As DataTable
        Get
            Return Me.listaField
        End Get
        Set
            Me.listaField = value
            Me.RaisePropertyChanged("lista")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property campos() As String
        Get
            Return Me.camposField
        End Get
        Set
            Me.camposField = value
            Me.RaisePropertyChanged("campos")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property posInicial() As Integer
        Get
            Return Me.posInicialField
        End Get
        Set
            Me.posInicialField = value
            Me.RaisePropertyChanged("posInicial")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class

'''<remarks/>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.calrero.com.br/ws"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class cContatoLista
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanged
    
    Private resultadoField As EResultado
    
    Private listaField As DataTable
    
    Private camposField As String
    
    Private posInicialField As Integer
    
    ''' <summary>
    ''' filtroNome is left out while Nothing, but an empty string is written as an empty element, so
    ''' the receiver can tell "no filter" from an empty filter.
    ''' </summary>
    Private filtroNomeField As String
    
    ''' <summary>
    ''' filtroGrupo defaults to 0 and is always written, so "no group filter" and group 0 cannot be
    ''' told apart from the XML alone.
    ''' </summary>
    Private filtroGrupoField As Integer
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property resultado() As EResultado
        Get
            Return Me.resultadoField
        End Get
        Set
            Me.resultadoField = value
            Me.RaisePropertyChanged("resultado")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property lista() As DataTable
        Get
            Return Me.listaField
        End Get
        Set
            Me.listaField = value
            Me.RaisePropertyChanged("lista")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property campos() As String
        Get
            Return Me.camposField
        End Get
        Set
            Me.camposField = value
            Me.RaisePropertyChanged("campos")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property posInicial() As Integer
        Get
            Return Me.posInicialField
        End Get
        Set
            Me.posInicialField = value
            Me.RaisePropertyChanged("posInicial")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property filtroNome() As String
        Get
            Return Me.filtroNomeField
        End Get
        Set
            Me.filtroNomeField = value
            Me.RaisePropertyChanged("filtroNome")
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property filtroGrupo() As Integer
        Get
            Return Me.filtroGrupoField
        End Get
        Set
            Me.filtroGrupoField = value
            Me.RaisePropertyChanged("filtroGrupo")
        End Set
    End Property
    
    Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    Protected Sub RaisePropertyChanged(ByVal propertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
    End Sub
End Class
