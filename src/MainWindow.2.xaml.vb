Imports System.Windows

''' <summary>
''' Interaction logic for RibbonWindow1.xaml
''' </summary>
Partial Public Class RibbonWindow1

    Private Sub OpenButton_Click(sender As Object, e As RoutedEventArgs)
        
        Dim dlg As New Microsoft.Win32.OpenFileDialog()
        dlg.Title = "Select a file"

        ' ShowDialog returns a nullable Boolean. A cancelled dialog gives False or Nothing, and
        ' both skip the message.
        If dlg.ShowDialog() = True Then
            MessageBox.Show("You selected " & dlg.FileName)
        End If
    End Sub
End Class

''' <summary>
''' Interaction logic for VSWindow.xaml
''' </summary>
Partial Public Class VSWindow


    Private Sub VSWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        'metodo 1
        Dim contacts = New Contacts()
        ' Iterations run concurrently, so contacts are added in no fixed order of i. Parallel.For
        ' returns only after all 100000 finish, so ItemsSource below sees the full list.
        Parallel.For(0, 100000, Sub(i)
                                    Dim c = New Contact()
                                    c.Age = 34
                                    c.FirstName = "Nome " & i.ToString()
                                    c.LastName = "Cognome " & i.ToString()
                                    SyncLock contacts
                                        contacts.Add(c)
                                    End SyncLock
                                End Sub)
        ProcBox.ItemsSource = contacts
    End Sub

End Class

''' <summary>
''' Interaction logic for BrowserWindow.xaml
''' </summary>
Partial Public Class BrowserWindow

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
