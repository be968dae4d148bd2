Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Data

Partial Public Class LiveShapingWindow

    Dim view As ICollectionView
    Dim cnt As Contacts

    Public Sub New()
        InitializeComponent()
        AddHandler SortButton.Click, AddressOf SortButton_Click
    End Sub

    Private Sub LiveShapingWindow_Loaded(sender As Object, e As RoutedEventArgs) Handles Me.Loaded

        cnt = New Contacts()
        cnt.Add(New Contact() With {.Age = 34, .FirstName = "Mario", .LastName = "Rossi"})
        cnt.Add(New Contact() With {.Age = 44, .FirstName = "Luca", .LastName = "Bianchi"})
        ' The default view is shared by every binding to cnt, so this sort applies to all of them.
        view = CollectionViewSource.GetDefaultView(cnt)
        ' The "Age" string must match the Contact property name exactly.
        view.SortDescriptions.Add(New SortDescription("Age", ListSortDirection.Ascending))
        DG1.ItemsSource = view

    End Sub

    ''' <summary>
    ''' Turns live sorting on, so the first contact moves below the second as soon as its Age
    ''' changes, with no Refresh.
    ''' </summary>
    Private Sub SortButton_Click(sender As Object, e As RoutedEventArgs)
        CType(view, ICollectionViewLiveShaping).IsLiveSorting = True
        cnt(0).Age += 20
    End Sub

End Class
