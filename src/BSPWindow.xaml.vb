' Writes fixed starting values into the shared StaticModel properties when the window loads, and
' replaces them when the button is clicked.
Imports System.Windows

''' <summary>
''' Logica di interazione per BSPWindow.xaml
''' </summary>
Partial Public Class BSPWindow
    Private Sub Button_Click(sender As Object, e As RoutedEventArgs)
        StaticModel.ValoreCondiviso = "Cambio manuale"
        StaticModel.Velocità = 130
    End Sub

    Private Sub BSPWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        StaticModel.ValoreCondiviso = "valore iniziale"
        StaticModel.Velocità = 100
    End Sub
End Class
