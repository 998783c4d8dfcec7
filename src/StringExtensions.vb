''' <summary>
''' Splits text on line feeds only, so CRLF input keeps trailing carriage returns.
''' </summary>
Public Module StringExtensions
    Public Function ConvertToList(ByVal text As String) As List(Of String)
        Return New List(Of String)(text.Split(vbLf.ToCharArray()))
    End Function
End Module
