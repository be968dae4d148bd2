' On load, gives the window a fresh Product as the data context for its bindings.
Imports System.Windows

Public Class ValidationWindow

    Private Sub ValidationWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        Me.DataContext = New Product
    End Sub

End Class
