''' <summary>
''' Checks the masked box and the two numeric editors on a shown form, acting as the user through
''' Host's Shown, Type and Raise. Each numeric test types into the editor, then focuses another
''' control so the Leave formatting runs. It then compares the result with the current culture's "n"
''' or "n0" text for the same number. The selection tests raise focus and mouse events directly to
''' pin down when the whole text is selected.
''' </summary>
Public Class EditorTests

    <Fact>
    Public Sub MaskedTextboxTakesUpToNineDigitsRightAligned()
        Dim box As New MaskedTextbox
        Shown(box)
        Assert.Equal("999,999,999", box.Mask)
        Assert.Equal(HorizontalAlignment.Right, box.TextAlign)
        box.Focus()
        Type(box, "12a3456789")
        ' The letter is refused, and the separators the mask inserts are stripped before
        ' comparing.
        Assert.Equal("123456789", box.Text.Replace(",", ""))
    End Sub

    <Fact>
    Public Sub DecimalEditorShowsTwoDecimalsRightAlignedAndRefusesLetters()
        Dim other As New TextBox, edit As New dxTextEditC
        Shown(other, edit)
        Assert.Equal(HorizontalAlignment.Right, edit.TextAlign)
        edit.Focus()
        Type(edit, "1234a.5")
        other.Focus()
        Assert.Equal(1234.5D.ToString("n"), edit.Text)
        Assert.Equal("n", edit.BindingFormat)
        edit.Enabled = False
        Assert.Equal(Color.White, edit.BackColor)
    End Sub

    <Fact>
    Public Sub DecimalEditorSelectsAllOncePerVisit()
        Dim other As New TextBox, edit As New dxTextEditC With {.Text = "12.00"}
        Shown(other, edit)
        edit.Focus()
        Assert.Equal(5, edit.SelectionLength)
        edit.Select(0, 0)
        Raise(edit, "OnGotFocus", EventArgs.Empty)
        Raise(edit, "OnMouseEnter", EventArgs.Empty)
        ' A second GotFocus or MouseEnter within the same visit leaves the cleared selection
        ' alone.
        Assert.Equal(0, edit.SelectionLength)

        other.Focus()
        Raise(edit, "OnMouseEnter", EventArgs.Empty)
        Assert.Equal(5, edit.SelectionLength)
        edit.Select(0, 0)
        Raise(edit, "OnMouseLeave", EventArgs.Empty)
        Raise(edit, "OnGotFocus", EventArgs.Empty)
        Assert.Equal(5, edit.SelectionLength)
    End Sub

    <Fact>
    Public Sub IntegerEditorShowsNoDecimalsAndSelectsAllOnEveryFocus()
        Dim other As New TextBox, edit As New dxTextEditInt
        Shown(other, edit)
        edit.Focus()
        Type(edit, "1234")
        other.Focus()
        Assert.Equal(1234D.ToString("n0"), edit.Text)

        edit.Focus()
        edit.Select(0, 0)
        Raise(edit, "OnGotFocus", EventArgs.Empty)
        Assert.Equal(edit.Text.Length, edit.SelectionLength)
    End Sub

End Class
