''' <summary>
''' Checks that UpdatedData returns the given items followed by the name and the age as text.
''' </summary>
Public Class MyStrongComponentTests
    <Fact>
    Public Sub UpdatedDataAddsTheNameAndAge()
        Assert.Equal({"a", "b", "Ann", "30"}, New VBNET.MyStrongComponent().UpdatedData("Ann", 30, {"a", "b"}))
    End Sub
End Class
