' Defines a contact that announces Age changes through PropertyChanged, plus an observable
' collection of contacts. Only Age raises the event, so LastName and FirstName edits go
' unannounced.
Imports System.ComponentModel
Imports System.Collections.ObjectModel

Public Class Contact
    Implements INotifyPropertyChanged

    Public Property LastName As String
    Public Property FirstName As String

    Dim _age As Integer
    Public Property Age As Integer
        Get
            Return _age
        End Get
        Set(value As Integer)
            _age = value
            ' The event is raised even when the new value equals the old one.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Age"))
        End Set
    End Property

    Public Event PropertyChanged(sender As Object, e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged

End Class

Public Class Contacts
    Inherits ObservableCollection(Of Contact)
End Class
