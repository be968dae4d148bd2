Imports System.Windows

''' <summary>
''' Logica di interazione per DBWindow.xaml
''' </summary>
Partial Public Class DBWindow

    Private Sub Button1_Click(sender As Object, e As RoutedEventArgs)
        ' Throws if no resource has the key DemoContact or if it is not a Contact.
        Dim c As Contact = CType(Me.FindResource("DemoContact"), Contact)
        MessageBox.Show(c.FirstName & " " & c.LastName)
    End Sub
End Class
