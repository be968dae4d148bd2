Imports Xunit

''' <summary>
''' The rules behind ValidationWindow.
''' </summary>
Public Class ProductTests

    <Fact>
    Public Sub IdBelowTenIsTakenWithAWarningAndBelowFiveIsRefusedWithTheErrorFirst()
        Dim prd As New Product

        ' Id 7 breaks only the below-10 rule, which is a warning, so the value is stored and the
        ' warning is listed under "Id".
        prd.Id = 7
        Assert.Equal(7, prd.Id)
        Assert.Equal({"Value should not be less than 10."}, prd.GetErrors("Id"))

        ' Id 3 is refused, so Id keeps 7, and GetErrors lists both messages with the refusing
        ' error ahead of the warning.
        prd.Id = 3
        Assert.Equal(7, prd.Id)
        Assert.Equal({"Value cannot be less than 5.", "Value should not be less than 10."}, prd.GetErrors("Id"))

        ' Once no rule is broken, GetErrors returns Nothing rather than an empty list, and
        ' HasErrors turns False.
        prd.Id = 12
        Assert.Equal(12, prd.Id)
        Assert.Null(prd.GetErrors("Id"))
        Assert.False(prd.HasErrors)
    End Sub

    <Fact>
    Public Sub NameWithASpaceIsRefusedAndALongNameIsTakenWithAWarning()
        Dim prd As New Product

        prd.Name = "a b"
        ' A refused name is never stored, so Name keeps its starting value of Nothing.
        Assert.Null(prd.Name)
        Assert.Equal({"Value must not contain any spaces."}, prd.GetErrors("Name"))

        prd.Name = "abcdef"
        Assert.Equal("abcdef", prd.Name)
        Assert.Equal({"Value should be 5 characters or less."}, prd.GetErrors("Name"))
    End Sub

    <Fact>
    Public Sub ErrorsChangedFiresWhenAMessageComesOrGoesOnly()
        Dim prd As New Product
        Dim changed As New List(Of String)
        AddHandler prd.ErrorsChanged, Sub(sender, e) changed.Add(e.PropertyName)

        prd.Id = 7
        Assert.Equal({"Id"}, changed)

        ' Id 8 gives the same warning as 7, so ErrorsChanged does not fire again.
        prd.Id = 8
        Assert.Equal({"Id"}, changed)

        ' Clearing the warning raises a second event.
        prd.Id = 12
        Assert.Equal({"Id", "Id"}, changed)
    End Sub

End Class
