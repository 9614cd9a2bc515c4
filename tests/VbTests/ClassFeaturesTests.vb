Imports ClassFeatures
Imports Xunit

''' <summary>013 ClassFeatures: Base.GetName and Child.GetName give their own nested class's name.</summary>
Public Class ClassFeaturesTests

    <Fact>
    Public Sub EachGetNameGivesItsOwnNestedClassName()
        Assert.Equal("Base.NestedClass", Base.GetName())
        Assert.Equal("Child.NestedClass", Child.GetName())
    End Sub

End Class
