Public Class StringExtensionsTests

    <Fact>
    Public Sub J11_SplitsOnLineFeedOnly()
        Assert.Equal({"a", "b"}, ConvertToList("a" & vbLf & "b"))
        Assert.Equal({"a" & vbCr, "b"}, ConvertToList("a" & vbCrLf & "b"))
        Assert.Equal({""}, ConvertToList(""))
    End Sub

End Class
