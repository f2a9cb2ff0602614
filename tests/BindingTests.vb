''' <summary>
''' Uses reflection to find the classes in the assembly of cContato that implement
''' INotifyPropertyChanged, and expects exactly seven. For each writable property it makes a fresh
''' instance, records every name raised while setting one value, and requires that record to be just
''' that property's name. The value is "x" for strings, the type's default for value types and
''' Nothing otherwise. A new instance per property keeps earlier setters' events out of the record.
''' </summary>
Public Class BindingTests

    ' Every data class of the library notifies a bound view: setting each public property
    ' raises PropertyChanged with that property's own name, once.
    <Fact>
    Public Sub EverySetterRaisesPropertyChangedWithItsOwnName()
        Dim classes = GetType(ZenmeRa.WSCalrero.cContato).Assembly.GetTypes().Where(
            Function(t) t.IsClass AndAlso GetType(System.ComponentModel.INotifyPropertyChanged).IsAssignableFrom(t)).ToList()
        Assert.Equal(7, classes.Count)
        For Each tipo In classes
            For Each prop In tipo.GetProperties().Where(Function(p) p.CanWrite)
                Dim instancia = DirectCast(Activator.CreateInstance(tipo), System.ComponentModel.INotifyPropertyChanged)
                Dim nomes As New List(Of String)
                AddHandler instancia.PropertyChanged, Sub(sender, e) nomes.Add(e.PropertyName)
                Dim valor = If(prop.PropertyType Is GetType(String), "x", If(prop.PropertyType.IsValueType, Activator.CreateInstance(prop.PropertyType), Nothing))
                prop.SetValue(instancia, valor)
                Assert.True(nomes.SequenceEqual({prop.Name}), tipo.Name & "." & prop.Name & " raised: " & String.Join(",", nomes))
            Next
        Next
    End Sub
End Class
