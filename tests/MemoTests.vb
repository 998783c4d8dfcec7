Imports System.Reflection
Imports MicroFour.StrataFrame.Business
Imports MicroFour.StrataFrame.UI.Windows.Forms

Public Class MemoTests

    ''' <summary>
    ''' Builds a shown button holding "old", titled "Notes" with details "Customer"; a Nothing state
    ''' leaves it with no business object at all.
    ''' </summary>
    Private Shared Function Memo(ByVal state As BusinessEditingState?) As MemoButton
        Dim button As New MemoButton With {.MemoText = "old", .Title = "Notes", .DetailsText = "Customer"}
        If state.HasValue Then button.BusinessObject = New BusinessLayer With {.EditingState = state.Value}
        Shown(button)
        Return button
    End Function

    <Fact>
    Public Sub EditingObjectOpensEditableDialogAndAcceptedTextLands()
        Dim button = Memo(BusinessEditingState.Editing)
        Dim seenInClick As String = Nothing
        ' The handler records MemoText; expecting "new" there means the accepted text is stored
        ' before the button's Click handlers run.
        AddHandler button.Click, Sub() seenInClick = button.MemoText

        ' Answer runs PerformClick, which shows the ZoomForm modally, and works the dialog from
        ' inside that modal loop.
        Answer(Of ZoomForm)(AddressOf button.PerformClick,
            Sub(dialog)
                Dim box = Part(Of Textbox)(dialog, "txtText")
                ' The caption comes from Title and the box starts with MemoText; in Editing the
                ' box is writable and Cancel is shown.
                Assert.Equal("Notes", dialog.Text)
                Assert.Equal("old", box.Text)
                Assert.False(box.ReadOnly)
                Assert.True(Part(Of Button)(dialog, "cmdCancel").Visible)
                box.Text = "new"
                Part(Of Button)(dialog, "cmdOK").PerformClick()
            End Sub)

        Assert.Equal("new", button.MemoText)
        Assert.Equal("new", seenInClick)
    End Sub

    <Fact>
    Public Sub CancelKeepsMemoText()
        ' Adding opens the dialog as editable, as Editing does; text that is typed and then
        ' cancelled is dropped.
        Dim button = Memo(BusinessEditingState.Adding)
        Answer(Of ZoomForm)(AddressOf button.PerformClick,
            Sub(dialog)
                Part(Of Textbox)(dialog, "txtText").Text = "new"
                Part(Of Button)(dialog, "cmdCancel").PerformClick()
            End Sub)
        Assert.Equal("old", button.MemoText)
    End Sub

    <Fact>
    Public Sub NoBusinessObjectOrIdleOpensReadOnly()
        ' With no business object, or in Idle, the dialog is read-only with Cancel hidden, and
        ' even OK leaves "old" in place.
        For Each button In {Memo(Nothing), Memo(BusinessEditingState.Idle)}
            Answer(Of ZoomForm)(AddressOf button.PerformClick,
                Sub(dialog)
                    Assert.True(Part(Of Textbox)(dialog, "txtText").ReadOnly)
                    Assert.False(Part(Of Button)(dialog, "cmdCancel").Visible)
                    Part(Of Textbox)(dialog, "txtText").Text = "new"
                    Part(Of Button)(dialog, "cmdOK").PerformClick()
                End Sub)
            Assert.Equal("old", button.MemoText)
        Next
    End Sub

    <Fact>
    Public Sub RtfContentOpensRtfDialogAndAcceptedRtfLands()
        Dim button = Memo(BusinessEditingState.Editing)
        ' Empty text with the RTF content type opens RtfZoomForm, and the accepted text comes back
        ' as RTF markup holding the typed word.
        button.MemoText = ""
        button.ContentType = MemoButtonContentType.RTF
        Answer(Of RtfZoomForm)(AddressOf button.PerformClick,
            Sub(dialog)
                Assert.False(Part(Of RichTextbox)(dialog, "rtfText").ReadOnly)
                Part(Of RichTextbox)(dialog, "rtfText").Text = "rich"
                Part(Of Button)(dialog, "btnOK").PerformClick()
            End Sub)
        Assert.StartsWith("{\rtf", button.MemoText)
        Assert.Contains("rich", button.MemoText)
    End Sub

    <Fact>
    Public Sub RealChangesRaisePropertyChangedAndSwapTheIcon()
        Dim button As New MemoButton
        Dim names As New List(Of String)
        AddHandler button.PropertyChanged, Sub(sender, e) names.Add(e.PropertyName)

        ' Setting "" on a fresh button raises nothing, so empty text equals the initial value; the
        ' repeated "text" raises only once.
        button.MemoText = ""
        Assert.Empty(names)
        button.MemoText = "text"
        button.MemoText = "text"
        Assert.Equal({"MemoText"}, names)
        ' ImageIndex 1 marks text present and 0 marks it empty; of the "" and Nothing settings
        ' only the first raises, so Nothing counts as equal to "".
        Assert.Equal(1, button.ImageIndex)
        button.MemoText = ""
        button.MemoText = Nothing
        Assert.Equal(2, names.Count)
        Assert.Equal(0, button.ImageIndex)
        Assert.Equal("MemoText", button.BindingProperty)
    End Sub

    <Fact>
    Public Sub ZoomFormShowsItsArgumentsMonoSpacedWithNothingSelected()
        ' With both Boolean arguments True the box is writable; it shows its text in Courier New
        ' with the selection starting at 0 and nothing selected.
        Using dialog As New ZoomForm("some text", "Title", "Detail", "Description", True, True)
            dialog.Show()
            Dim box = Part(Of Textbox)(dialog, "txtText")
            Dim header = Part(Of GradientFormHeader)(dialog, "gfhMain")
            Assert.Equal("Title", dialog.Text)
            Assert.Equal("Title", header.Title)
            Assert.Equal("Detail", header.DetailText)
            Assert.Equal("some text", box.Text)
            Assert.False(box.ReadOnly)
            Assert.Equal("Courier New", box.Font.OriginalFontName)
            Assert.Equal(0, box.SelectionStart)
            Assert.Equal(0, box.SelectionLength)
        End Using
    End Sub

    <Fact>
    Public Sub ZoomEditTextReturnsTheEditOnlyOnOkAndViewTextIsReadOnly()
        For Each button In {"cmdOK", "cmdCancel"}
            Dim result As String = Nothing
            ' EditText returns the typed text only on OK; Cancel gives back the text it was
            ' handed.
            Answer(Of ZoomForm)(Sub() result = Zoom.EditText("old", "T", "D", "E"),
                Sub(dialog)
                    Part(Of Textbox)(dialog, "txtText").Text = "new"
                    Part(Of Button)(dialog, button).PerformClick()
                End Sub)
            Assert.Equal(If(button = "cmdOK", "new", "old"), result)
        Next

        ' ViewText shows the text read-only with Cancel hidden.
        Answer(Of ZoomForm)(Sub() Zoom.ViewText("old", "T", "D", "E"),
            Sub(dialog)
                Assert.True(Part(Of Textbox)(dialog, "txtText").ReadOnly)
                Assert.False(Part(Of Button)(dialog, "cmdCancel").Visible)
                Part(Of Button)(dialog, "cmdOK").PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub RtfZoomFormShowsItsArgumentsAndAnswersWithItsButtons()
        Dim rtf As String
        ' A RichTextBox renders "hello" into a real RTF string for the dialogs.
        Using box As New RichTextBox With {.Text = "hello"}
            rtf = box.Rtf
        End Using
        ' The three-argument form opens read-only with Cancel hidden; with a fourth argument True,
        ' each button sets its own DialogResult while UserText keeps the text.
        Using view As New RtfZoomForm(rtf, "Title", "Detail")
            view.Show()
            Assert.Equal("Title", view.Text)
            Assert.Equal("Detail", Part(Of GradientFormHeader)(view, "gfhMain").DetailText)
            Assert.Equal("hello", Part(Of RichTextbox)(view, "rtfText").Text.Trim())
            Assert.True(Part(Of RichTextbox)(view, "rtfText").ReadOnly)
            Assert.False(Part(Of Button)(view, "btnCancel").Visible)
        End Using

        For Each button In {"btnOK", "btnCancel"}
            Using edit As New RtfZoomForm(rtf, "Title", "Detail", True)
                Answer(Of RtfZoomForm)(Sub() edit.ShowDialog(),
                    Sub(dialog) Part(Of Button)(dialog, button).PerformClick())
                Assert.Equal(If(button = "btnOK", DialogResult.OK, DialogResult.Cancel), edit.DialogResult)
                Assert.Contains("hello", edit.UserText)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub ResourcesLoadTheImageListsAndTheIcon()
        Using button As New MemoButton, dialog As New ZoomForm("", "", "", "")
            ' The memo button's image list and the OK button's image list each load two images
            ' from resources.
            Assert.Equal(2, button.ImageList.Images.Count)
            Assert.Equal(2, Part(Of Button)(dialog, "cmdOK").ImageList.Images.Count)
        End Using
        ' IconList is reached by reflection as a non-public static property, and its
        ' MemoButtonIcon_Empty image must be 16 by 16 pixels.
        Dim iconList = GetType(MemoButton).Assembly.GetType("MELTETIX.UI.My.Resources.IconList")
        Dim icon = CType(iconList.GetProperty("MemoButtonIcon_Empty", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Bitmap)
        Assert.Equal(New Size(16, 16), icon.Size)
    End Sub

End Class
