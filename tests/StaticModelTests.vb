Imports System.ComponentModel
Imports Xunit

''' <summary>
''' The change events that BSPWindow's bindings to shared properties listen to.
''' </summary>
Public Class StaticModelTests

    <Fact>
    Public Sub ValoreCondivisoChangedFiresOnlyForANewValue()
        Dim count As Integer = 0
        Dim handler As EventHandler = Sub(sender, e) count += 1
        AddHandler StaticModel.ValoreCondivisoChanged, handler
        ' The event is shared and outlives this test, so the handler is removed in Finally; left
        ' attached, it would count sets made by other tests.
        Try
            StaticModel.ValoreCondiviso = "valore iniziale"
            StaticModel.ValoreCondiviso = "Cambio manuale"
            ' The repeated value raises nothing, so count reaches 2 only if each of the first two
            ' sets changes the value.
            StaticModel.ValoreCondiviso = "Cambio manuale"
            Assert.Equal(2, count)
            Assert.Equal("Cambio manuale", StaticModel.ValoreCondiviso)
        Finally
            RemoveHandler StaticModel.ValoreCondivisoChanged, handler
        End Try
    End Sub

    <Fact>
    Public Sub StaticPropertyChangedFiresForVelocitàOnEverySet()
        Dim names As New List(Of String)
        Dim handler As EventHandler(Of PropertyChangedEventArgs) = Sub(sender, e) names.Add(e.PropertyName)
        AddHandler StaticModel.StaticPropertyChanged, handler
        Try
            StaticModel.Velocità = 130
            ' Unlike ValoreCondiviso, Velocità raises StaticPropertyChanged even for an unchanged
            ' value, so two equal sets give two entries.
            StaticModel.Velocità = 130
            Assert.Equal({"Velocità", "Velocità"}, names)
            Assert.Equal(130.0, StaticModel.Velocità)
        Finally
            RemoveHandler StaticModel.StaticPropertyChanged, handler
        End Try
    End Sub

End Class
