''' <summary>
''' Tests that ConvertToList splits text on line feeds only.
''' </summary>
Public Class StringExtensionsTests

    <Fact>
    Public Sub SplitsOnLineFeedOnly()
        Assert.Equal({"a", "b"}, ConvertToList("a" & vbLf & "b"))
        ' CRLF input keeps the carriage return on the first item.
        Assert.Equal({"a" & vbCr, "b"}, ConvertToList("a" & vbCrLf & "b"))
        Assert.Equal({""}, ConvertToList(""))
    End Sub

End Class
