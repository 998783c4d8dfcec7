''' <summary>
''' Static entry points that show ZoomForm as a modal dialog and dispose it afterwards. EditText
''' opens it in editable mode and returns the text from the dialog only when the user confirms with
''' OK, otherwise the original text; ViewText shows it and returns nothing.
''' </summary>
Public NotInheritable Class Zoom

    Private Sub New()

    End Sub

    Public Shared Function EditText(ByVal userText As String, ByVal title As String, ByVal detailText As String, ByVal description As String) As String
        Dim result As String = userText

        Using zoom As New ZoomForm(userText, title, detailText, description, True)
            If zoom.ShowDialog() = DialogResult.OK Then
                result = zoom.UserText
            End If
        End Using

        Return result
    End Function

    Public Shared Sub ViewText(ByVal userText As String, ByVal title As String, ByVal detailText As String, ByVal description As String)

        Using zoom As New ZoomForm(userText, title, detailText, description)
            zoom.ShowDialog()
        End Using

    End Sub
End Class
