' Displays rich text in a dialog headed by a title and detail text, optionally letting the user
' edit it; the caller shows it modally and, after OK, reads the RTF back through UserText.
Imports MicroFour.StrataFrame.UI.Windows.Forms

Public Class RtfZoomForm
    Public Sub New(ByVal userText As String, ByVal title As String, ByVal detailText As String)
        Me.New(userText, title, detailText, False)
    End Sub
    Public Sub New(ByVal userText As String, ByVal title As String, ByVal detailText As String, ByVal isEditable As Boolean)
        InitializeComponent()

        Me.Text = title
        gfhMain.Title = title
        gfhMain.DetailText = detailText
        rtfText.Rtf = userText

        ' View-only mode locks the text and hides Cancel, leaving OK as the only button.
        rtfText.ReadOnly = Not isEditable
        btnCancel.Visible = isEditable
    End Sub

    Public ReadOnly Property UserText() As String
        Get
            Return rtfText.Rtf
        End Get
    End Property

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

End Class
