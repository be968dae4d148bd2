''' <summary>
''' Interaction logic for VSWindow.xaml
''' </summary>
Partial Public Class VSWindow


    Private Sub VSWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded
        'metodo 1
        Dim contacts = New Contacts()
        ' Runs indices 0 to 99999 on pool threads, so contacts end up in no fixed index order.
        Parallel.For(0, 100000, Sub(i)
                                    Dim c = New Contact()
                                    c.Age = 34
                                    c.FirstName = "Nome " & i.ToString()
                                    c.LastName = "Cognome " & i.ToString()
                                    ' The lock lets only one worker call Add at a time.
                                    SyncLock contacts
                                        contacts.Add(c)
                                    End SyncLock
                                End Sub)
        ' Parallel.For returns only after every iteration finishes, so the list is complete before
        ' binding.
        ProcBox.ItemsSource = contacts
    End Sub

End Class
