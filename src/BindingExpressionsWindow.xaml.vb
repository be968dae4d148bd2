' Gives the window a Contact as its data context on load. A button click then reads the binding on
' NameBox's Text property and shows the binding's target type, resolved source type, target
' property and source property names in four message boxes.
Imports System
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Data

''' <summary>
''' Logica di interazione per BindingExpressionsWindow.xaml
''' </summary>
Partial Public Class BindingExpressionsWindow
    Inherits Window

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub BindingExpressionsWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Me.DataContext = New Contact With {.Age = 34, .FirstName = "Mario", .LastName = "Bianchi"}
    End Sub

    Private Sub GetBindingButton_Click(sender As Object, e As RoutedEventArgs) Handles GetBindingButton.Click
        Dim exp As BindingExpression = BindingOperations.GetBindingExpression(NameBox, TextBlock.TextProperty)
        Dim target As DependencyObject = exp.Target
        Dim targetProperty As DependencyProperty = exp.TargetProperty
        ' ResolvedSource is the object the binding actually read, so with an inherited data
        ' context it is the Contact set on load.
        Dim src As Object = exp.ResolvedSource
        Dim srcProp As String = exp.ResolvedSourcePropertyName

        MessageBox.Show(target.DependencyObjectType.Name)
        MessageBox.Show(src.GetType().Name)
        MessageBox.Show(targetProperty.Name)
        MessageBox.Show(srcProp)
    End Sub


End Class
