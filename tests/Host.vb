Imports System.Reflection

''' <summary>
''' Puts controls on a shown form and plays the user's part: typing, raising control events and
''' answering modal dialogs.
''' </summary>
Friend Module Host

    Function Shown(ByVal ParamArray controls() As Control) As Form
        Dim form As New Form
        For Each control In controls
            control.Top = form.Controls.Count * 30
            form.Controls.Add(control)
        Next
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Finds a named control of a dialog, as the user sees it.</summary>
    Function Part(Of T As Control)(ByVal owner As Control, ByVal name As String) As T
        Return CType(owner.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Raises a control's protected On... method, as the user's action would.</summary>
    Sub Raise(ByVal control As Control, ByVal method As String, ByVal e As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {e})
    End Sub

    ''' <summary>Types text as keyboard characters reaching the control.</summary>
    Sub Type(ByVal control As Control, ByVal text As String)
        Dim wndProc = GetType(Control).GetMethod("WndProc", BindingFlags.NonPublic Or BindingFlags.Instance)
        For Each ch In text
            wndProc.Invoke(control, {Message.Create(control.Handle, &H102, New IntPtr(AscW(ch)), IntPtr.Zero)})
        Next
    End Sub

    ''' <summary>
    ''' Runs open, which shows a dialog of type T modally, and hands that dialog to answer from
    ''' inside its modal loop. A failure in answer closes the dialog and is thrown here.
    ''' </summary>
    Sub Answer(Of T As Form)(ByVal open As Action, ByVal answer As Action(Of T))
        Dim failure As Exception = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim dialog = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                If dialog Is Nothing OrElse Not dialog.Visible Then Return
                timer.Dispose()
                Try
                    answer(dialog)
                Catch ex As Exception
                    failure = ex
                    dialog.Close()
                End Try
            End Sub
        timer.Start()
        Try
            open()
        Finally
            timer.Dispose()
        End Try
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

End Module
