' Lets the user pick a file with the standard open dialog, then shows the chosen path in a message
' box.
Imports System.Windows

''' <summary>
''' Interaction logic for RibbonWindow1.xaml
''' </summary>
Partial Public Class RibbonWindow1

    Private Sub OpenButton_Click(sender As Object, e As RoutedEventArgs)
        
        Dim dlg As New Microsoft.Win32.OpenFileDialog()
        dlg.Title = "Select a file"

        ' ShowDialog returns a nullable Boolean, so cancelling skips the message.
        If dlg.ShowDialog() = True Then
            MessageBox.Show("You selected " & dlg.FileName)
        End If
    End Sub
End Class
