' Validates a product's Id and Name in their setters and reports problems through
' INotifyDataErrorInfo. Each setter calls IsIdValid or IsNameValid, which add or remove messages
' in a per-property dictionary through AddError and RemoveError. Every real change raises
' ErrorsChanged, so bound controls can query GetErrors again. Blocking errors stop a value from
' being stored, while warnings are recorded and still let it through.
Imports System.ComponentModel

Public Class Product
    Implements INotifyDataErrorInfo

    Dim idValue As Integer
    Dim nameValue As String
    Dim errors As New Dictionary(Of String, List(Of String))
    Private ReadOnly ID_ERROR As String = "Value cannot be less than 5."
    Private ReadOnly ID_WARNING As String = "Value should not be less than 10."
    Private ReadOnly NAME_ERROR As String = "Value must not contain any spaces."
    Private ReadOnly NAME_WARNING As String = "Value should be 5 characters or less."


    Public Property Id As Integer
        Get
            Return idValue
        End Get
        Set(value As Integer)
            ' Validation runs before the equality check, so messages are refreshed even when the
            ' value is unchanged or rejected. A rejected value leaves the old one stored.
            If IsIdValid(value) AndAlso idValue <> value Then
                idValue = value
            End If
        End Set
    End Property

    Public Property Name As String
        Get
            Return nameValue
        End Get
        Set(value As String)
            If IsNameValid(value) AndAlso nameValue <> value Then
                nameValue = value
            End If
        End Set
    End Property

    Public Function IsIdValid(value As Integer) As Boolean

        Dim valid As Boolean = True

        ' Example: 7 removes the error and adds the warning, then returns True, so the setter
        ' stores 7 while HasErrors still reads True.
        If value < 5 Then
            AddError("Id", ID_ERROR, False)
            valid = False
        Else
            RemoveError("Id", ID_ERROR)
        End If

        If value < 10 Then
            AddError("Id", ID_WARNING, True)
        Else
            RemoveError("Id", ID_WARNING)
        End If

        Return valid

    End Function

    Public Function IsNameValid(value As String) As Boolean

        Dim valid As Boolean = True

        If value.Contains(" ") Then
            AddError("Name", NAME_ERROR, False)
            valid = False
        Else
            RemoveError("Name", NAME_ERROR)
        End If

        If value.Length > 5 Then
            AddError("Name", NAME_WARNING, True)
        Else
            RemoveError("Name", NAME_WARNING)
        End If

        Return valid

    End Function

    Public Sub AddError(propertyName As String, [error] As String, isWarning As Boolean)
        If Not errors.ContainsKey(propertyName) Then errors(propertyName) = New List(Of String)()

        ' Duplicate messages are ignored and raise no event. Errors go to the front and warnings
        ' to the end, so blocking messages are listed first.
        If Not errors(propertyName).Contains([error]) Then
            If isWarning Then
                errors(propertyName).Add([error])
            Else
                errors(propertyName).Insert(0, [error])
            End If
            RaiseErrorsChanged(propertyName)
        End If
    End Sub

    Public Sub RemoveError(propertyName As String, [error] As String)
        If errors.ContainsKey(propertyName) AndAlso errors(propertyName).Contains([error]) Then
            errors(propertyName).Remove([error])
            ' Dropping the emptied key keeps HasErrors False once every message is gone.
            If errors(propertyName).Count = 0 Then errors.Remove(propertyName)
            RaiseErrorsChanged(propertyName)
        End If
    End Sub

    Public Sub RaiseErrorsChanged(propertyName As String)
        RaiseEvent ErrorsChanged(Me, New DataErrorsChangedEventArgs(propertyName))
    End Sub

    Public Event ErrorsChanged As EventHandler(Of DataErrorsChangedEventArgs) Implements INotifyDataErrorInfo.ErrorsChanged

    Public Function GetErrors(propertyName As String) As System.Collections.IEnumerable Implements INotifyDataErrorInfo.GetErrors
        ' A null name, or one with no messages, yields Nothing rather than an empty list.
        If propertyName IsNot Nothing AndAlso errors.ContainsKey(propertyName) Then
            Return errors(propertyName)
        End If
        Return Nothing
    End Function

    Public ReadOnly Property HasErrors As Boolean Implements INotifyDataErrorInfo.HasErrors
        Get
            Return errors.Any()
        End Get
    End Property

End Class
