Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask
''' <summary>
''' Numeric editor for two-decimal values: the constructor sets right-aligned numeric masking and
''' formatting, and keeps disabled text black on white so read-only values stay legible.
''' </summary>
Public Class dxTextEditC
    Inherits MicroFour.StrataFrame.UI.Windows.Forms.DevEx.TextEdit

    Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Cleared after the first SelectAll and set again by Leave or MouseLeave, so Enter, GotFocus
    ''' and MouseEnter select the text once per visit and later clicks can place the caret.
    ''' </summary>
    Private _shouldselect As Boolean = True

    Private Sub InitializeComponent()
        Me.BindingFormat = "n"
        Me.Properties.Appearance.Options.UseTextOptions = True
        Me.Properties.Appearance.TextOptions.HAlignment = HorzAlignment.Far
        Me.Properties.AppearanceDisabled.BackColor = System.Drawing.Color.White
        Me.Properties.AppearanceDisabled.ForeColor = System.Drawing.Color.Black
        Me.Properties.AppearanceDisabled.Options.UseBackColor = True
        Me.Properties.AppearanceDisabled.Options.UseForeColor = True
        Me.Properties.AppearanceDisabled.Options.UseTextOptions = True
        Me.Properties.AppearanceDisabled.TextOptions.HAlignment = HorzAlignment.Far
        Me.Properties.DisplayFormat.FormatType = FormatType.Numeric
        Me.Properties.EditFormat.FormatType = FormatType.Numeric
        Me.Properties.EditFormat.FormatString = "000,000,000.00"
        Me.Properties.DisplayFormat.FormatString = "000,000,000.00"
        Me.Properties.Mask.MaskType = MaskType.Numeric
        Me.Properties.Mask.EditMask = "n"
        Me.Properties.Mask.ShowPlaceHolders = False
        Me.Properties.Mask.UseMaskAsDisplayFormat = True
    End Sub


    ''' <summary>
    ''' Enter and GotFocus share the flag, so whichever fires first selects the text and the other
    ''' does nothing during the same visit.
    ''' </summary>
    Private Sub dxTextEditC_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        If _shouldselect Then
            SelectAll()
            _shouldselect = False
        End If
    End Sub

    Private Sub dxTextEditC_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        If _shouldselect Then
            SelectAll()
            _shouldselect = False
        End If
    End Sub

    ''' <summary>
    ''' Resetting here means the next entry, by keyboard or focus, selects the whole value again.
    ''' </summary>
    Private Sub dxTextEditC_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Leave
        _shouldselect = True
    End Sub

    ''' <summary>
    ''' Hovering selects the text once even before focus arrives; MouseLeave re-arms the flag, so
    ''' moving out and back in selects again.
    ''' </summary>
    Private Sub dxTextEditC_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        If _shouldselect Then
            Me.SelectAll()
            _shouldselect = False
        End If
    End Sub

    Private Sub dxTextEditC_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        _shouldselect = True
    End Sub
End Class
