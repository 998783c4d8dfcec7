' Button that holds a memo string and opens a dialog to view or edit it. On click it checks
' whether the bound business object is in any editing state other than Idle. If so, it opens the
' plain-text or RTF dialog for editing and writes the result back to MemoText. Otherwise it opens
' the same dialog read-only. Each change to MemoText through its setter raises PropertyChanged and
' then switches the image index between 0 for empty and 1 for non-empty.
Imports System.ComponentModel

Public Class MemoButton
    Implements INotifyPropertyChanged

    Public Sub New()
        InitializeComponent()
        ' This runs after InitializeComponent, so it replaces any value the designer code set.
        BindingProperty = "MemoText"
    End Sub

    Protected Overridable Sub OnPropertyChanged(ByVal e As PropertyChangedEventArgs)
        RaiseEvent PropertyChanged(Me, e)
        ' The icon is refreshed after listeners are notified. Writing _memoText directly skips
        ' both the event and the icon update.
        Set_Icon()
    End Sub


    Public Event PropertyChanged(ByVal sender As Object, ByVal e As PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged


    Public Property MemoText As String
        Get
            Return _memoText
        End Get
        Set(ByVal value As String)
            Dim oldValue = _memoText
            _memoText = value
            ' VB string comparison treats Nothing as equal to "", so changing from Nothing to ""
            ' raises no event and leaves the icon unchanged.
            If _memoText <> oldValue Then
                OnPropertyChanged(New PropertyChangedEventArgs("MemoText"))
            End If
        End Set
    End Property

    Private _memoText As String
    ''' <summary>
    ''' With the default Text content type, an unconfigured button opens the plain-text dialog.
    ''' </summary>
    Dim _contentType As MemoButtonContentType = MemoButtonContentType.Text
    Dim _title As String = String.Empty
    Dim _detailsText As String = String.Empty
    Dim _description As String = String.Empty

    Public Property ContentType As MemoButtonContentType
        Get
            Return _contentType
        End Get
        Set(ByVal value As MemoButtonContentType)
            _contentType = value
        End Set
    End Property

    Public Property Title As String
        Get
            Return _title
        End Get
        Set(ByVal value As String)
            _title = value
        End Set
    End Property

    Public Property DetailsText As String
        Get
            Return _detailsText
        End Get
        Set(ByVal value As String)
            _detailsText = value
        End Set
    End Property

    Public Property Description As String
        Get
            Return _description
        End Get
        Set(ByVal value As String)
            _description = value

        End Set
    End Property

    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)

        Dim result As String = String.Empty
        Dim inEditMode As Boolean = False
        If BusinessObject IsNot Nothing Then
            ' The CType cast throws InvalidCastException if the bound object is not a
            ' BusinessLayer.
            inEditMode = CType(BusinessObject, MicroFour.StrataFrame.Business.BusinessLayer).EditingState <> MicroFour.StrataFrame.Business.BusinessEditingState.Idle
        End If
        ' If ContentType matches neither case, no dialog opens, but in edit mode the empty result
        ' is still assigned at the end.
        Select Case ContentType
            Case MemoButtonContentType.Text
                If inEditMode Then
                    result = EditText(MemoText, Title, DetailsText, Description)
                Else
                    ViewText(MemoText, Title, DetailsText, Description)
                End If
            Case MemoButtonContentType.RTF
                If inEditMode Then
                    result = EditRtf(MemoText, Title, DetailsText)
                Else
                    ViewRtf(MemoText, Title, DetailsText)
                End If
        End Select
        ' A cancelled edit dialog returns the original text, so this assignment then changes
        ' nothing and raises no event.
        If inEditMode Then MemoText = result
        ' Base Click handling runs after the dialog closes, so Click handlers already see the
        ' updated MemoText.
        MyBase.OnClick(e)
    End Sub


    Private Function EditRtf(ByVal text As String, ByVal title As String, ByVal details As String) As String
        ' The result starts as the input text, so Cancel or any result other than OK returns it
        ' unchanged.
        EditRtf = text
        ' The trailing True is the only difference from the ViewRtf call. UserText is read before
        ' the form is disposed.
        Using rtfZoomWin As New RtfZoomForm(text, title, details, True)
            If rtfZoomWin.ShowDialog = DialogResult.OK Then
                EditRtf = rtfZoomWin.UserText
            End If
        End Using
    End Function


    Private Sub ViewRtf(ByVal text As String, ByVal title As String, ByVal details As String)
            Using rtfZoomWin As New RtfZoomForm(text, title, details)
                rtfZoomWin.ShowDialog()
        End Using
    End Sub


    Private Function EditText(ByVal userText As String, ByVal title As String, ByVal detailText As String, ByVal description As String) As String
        ' As in EditRtf, any dialog result other than OK returns the input text unchanged.
        EditText = userText
        Using zoomWin As New ZoomForm(userText, title, detailText, description, True)
            If zoomWin.ShowDialog = DialogResult.OK Then
                EditText = zoomWin.UserText
            End If
        End Using
    End Function


    Private Sub ViewText(ByVal userText As String, ByVal title As String, ByVal detailText As String, ByVal description As String)
        Using zoomWin As New ZoomForm(userText, title, detailText, description)
            zoomWin.ShowDialog()
        End Using
    End Sub

    Public Sub Set_Icon()
        ' A MemoText of Nothing also equals String.Empty here, so it shows image 0.
        If MemoText = String.Empty Then
            ImageIndex = 0
        Else
            ImageIndex = 1
        End If
    End Sub

End Class
