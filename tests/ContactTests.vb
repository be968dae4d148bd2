Imports Xunit

''' <summary>
''' The notification that LiveShapingWindow's live sorting listens to.
''' </summary>
Public Class ContactTests

    <Fact>
    Public Sub SettingAgeRaisesPropertyChangedForAge()
        Dim c As New Contact With {.Age = 34, .FirstName = "Mario", .LastName = "Rossi"}
        Dim names As New List(Of String)
        AddHandler c.PropertyChanged, Sub(sender, e) names.Add(e.PropertyName)

        c.Age += 20

        Assert.Equal({"Age"}, names)
        Assert.Equal(54, c.Age)
    End Sub

End Class
