''' <summary>
''' Shows a block of text in a dialog under a title and detail header, either read-only or editable.
''' The shorter constructors chain to the six-argument one, which fills the header and text box,
''' locks the box unless editing is allowed, shows Cancel only when editing, and records the font
''' choice. The Load handler then applies that font and puts the caret at the start. Callers read
''' the text back through UserText.
''' </summary>
Public Enum MemoButtonContentType
    Text
    HTML
    RTF
End Enum

Public Class ZoomForm

    Public Sub New(ByVal userText As String, _
                    ByVal title As String, _
                    ByVal detailText As String, _
                    ByVal description As String)

        ' Defaults to read-only text in the normal font.
        Me.New(userText, title, detailText, description, False)

    End Sub

    Public Sub New(ByVal userText As String, _
                    ByVal title As String, _
                    ByVal detailText As String, _
                    ByVal description As String, _
                    ByVal isEditable As Boolean)

        Me.New(userText, title, detailText, description, isEditable, False)

    End Sub

    Public Sub New(ByVal userText As String, _
                    ByVal title As String, _
                    ByVal detailText As String, _
                    ByVal description As String, _
                    ByVal isEditable As Boolean, _
                    ByVal useMonoSpaced As Boolean)

        ' Must run first because the following lines write to the designer-created controls.
        Me.InitializeComponent()
        Me.Text = title
        Me.gfhMain.Title = title
        Me.gfhMain.DetailText = detailText
        Me.txtText.Text = userText
        Me.txtText.ReadOnly = Not isEditable
        Me.cmdCancel.Visible = isEditable
        ' Only stored here; the Load handler applies it, so changing it after Load has no visible
        ' effect.
        Me.UseMonoSpacedFont = useMonoSpaced

    End Sub

    Public ReadOnly Property UserText() As String
        Get
            Return Me.txtText.Text
        End Get
    End Property

    Private _useMonoSpacedFont As Boolean = False

    Public Property UseMonoSpacedFont() As Boolean
        Get
            Return Me._useMonoSpacedFont
        End Get
        Set(ByVal value As Boolean)
            Me._useMonoSpacedFont = value
        End Set
    End Property

    Private Sub ZoomForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        If Me.UseMonoSpacedFont Then
            Me.txtText.Font = New Font("Courier New", 8.25!)
        End If

        ' Puts the caret at the start with nothing selected.
        If Not String.IsNullOrEmpty(Me.txtText.Text) Then

            Me.txtText.SelectionStart = 0
            Me.txtText.SelectionLength = 0

        End If

    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

    End Sub

End Class
