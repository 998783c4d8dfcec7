' Stand-in for the DevExpress text editor, which is not served here: TextEdit and its Properties,
' with only the members src/ calls, on a plain TextBox. It does what the settings name: Far
' alignment right-aligns, a numeric mask refuses all but digits, one decimal separator and a sign,
' the number is shown formatted once the editor is left, and the disabled colours apply while the
' editor is disabled.
Imports System.Globalization

Namespace DevExpress.Utils

    Public Enum HorzAlignment
        [Default]
        Far
    End Enum

    Public Enum FormatType
        None
        Numeric
    End Enum

End Namespace

Namespace DevExpress.XtraEditors.Mask

    Public Enum MaskType
        None
        Numeric
    End Enum

End Namespace

Namespace DevExpress.XtraEditors.Controls

    Public Class AppearanceOptions
        Public Property UseTextOptions As Boolean
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
    End Class

    Public Class TextOptions
        Public Property HAlignment As DevExpress.Utils.HorzAlignment
    End Class

    Public Class AppearanceObject
        Public Property BackColor As Color
        Public Property ForeColor As Color
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions
    End Class

    Public Class FormatInfo
        Public Property FormatType As DevExpress.Utils.FormatType
        Public Property FormatString As String = String.Empty
    End Class

    Public Class MaskProperties
        Public Property MaskType As DevExpress.XtraEditors.Mask.MaskType
        Public Property EditMask As String = String.Empty
        Public Property ShowPlaceHolders As Boolean = True
        Public Property UseMaskAsDisplayFormat As Boolean
    End Class

    Public Class TextEditProperties
        Public ReadOnly Property Appearance As New AppearanceObject
        Public ReadOnly Property AppearanceDisabled As New AppearanceObject
        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property EditFormat As New FormatInfo
        Public ReadOnly Property Mask As New MaskProperties
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    Public Class TextEdit
        Inherits TextBox

        Public ReadOnly Property Properties As New DevExpress.XtraEditors.Controls.TextEditProperties

        Private ReadOnly Property IsNumeric As Boolean
            Get
                Return Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.Numeric
            End Get
        End Property

        ''' <summary>
        ''' Applies the appearance that the editor's state calls for: alignment, and the disabled
        ''' colours while disabled.
        ''' </summary>
        Private Sub ApplyAppearance()
            Dim look = If(Enabled, Properties.Appearance, Properties.AppearanceDisabled)
            If look.Options.UseTextOptions AndAlso look.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far Then
                TextAlign = HorizontalAlignment.Right
            End If
            If look.Options.UseBackColor Then BackColor = look.BackColor Else ResetBackColor()
            If look.Options.UseForeColor Then ForeColor = look.ForeColor Else ResetForeColor()
        End Sub

        Protected Overrides Sub OnCreateControl()
            ApplyAppearance()
            MyBase.OnCreateControl()
        End Sub

        Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
            ApplyAppearance()
            MyBase.OnEnabledChanged(e)
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            If IsNumeric AndAlso Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then
                Dim format = CultureInfo.CurrentCulture.NumberFormat
                Dim key As String = e.KeyChar
                Dim allowed = key = format.NumberDecimalSeparator OrElse key = format.NegativeSign
                e.Handled = Not allowed OrElse Text.Contains(key)
            End If
            MyBase.OnKeyPress(e)
        End Sub

        ''' <summary>
        ''' Shows the number in the mask's format where the mask serves as display format, else in
        ''' the display format.
        ''' </summary>
        Protected Overrides Sub OnLeave(ByVal e As EventArgs)
            Dim value As Decimal
            If IsNumeric AndAlso Decimal.TryParse(Text, NumberStyles.Number, CultureInfo.CurrentCulture, value) Then
                Text = value.ToString(If(Properties.Mask.UseMaskAsDisplayFormat, Properties.Mask.EditMask, Properties.DisplayFormat.FormatString))
            End If
            MyBase.OnLeave(e)
        End Sub

    End Class

End Namespace
