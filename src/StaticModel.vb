' Holds two shared values whose change events follow the naming patterns WPF uses for binding to
' static properties. ValoreCondiviso raises its own event only when the value differs, while
' Velocità raises StaticPropertyChanged with its name on every assignment. Both pass Nothing as
' sender because no instance exists.
Imports System.ComponentModel

Public Class StaticModel

    Public Shared Event ValoreCondivisoChanged As EventHandler

    Private Shared _valoreCondiviso As String
    Public Shared Property ValoreCondiviso As String
        Get
            Return _valoreCondiviso
        End Get
        Set(ByVal value As String)
            ' Setting the same text again raises nothing.
            If Not value = _valoreCondiviso Then
                _valoreCondiviso = value
                RaiseEvent ValoreCondivisoChanged(Nothing, EventArgs.Empty)
            End If
        End Set
    End Property

    Public Shared Event StaticPropertyChanged As EventHandler(Of PropertyChangedEventArgs)
    Private Shared _velocità As Double

    Public Shared Property Velocità() As Double
        Get
            Return _velocità
        End Get
        Set(ByVal value As Double)
            ' There is no equality check here, so assigning 100 twice notifies twice.
            _velocità = value
            NotifyStaticPropertyChanged("Velocità")
        End Set
    End Property

    Private Shared Sub NotifyStaticPropertyChanged(propertyName As String)
        RaiseEvent StaticPropertyChanged(Nothing, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class
