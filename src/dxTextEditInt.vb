Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Mask
''' <summary>
''' Whole-number counterpart of dxTextEditC: same alignment and disabled colors, but the "n0" mask
''' and the format have no decimals, and no BindingFormat is set.
''' </summary>
Public Class dxTextEditInt
    Inherits MicroFour.StrataFrame.UI.Windows.Forms.DevEx.TextEdit

    Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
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
        Me.Properties.EditFormat.FormatString = "000,000,000"
        Me.Properties.DisplayFormat.FormatString = "000,000,000"
        Me.Properties.Mask.MaskType = MaskType.Numeric
        Me.Properties.Mask.EditMask = "n0"
        Me.Properties.Mask.ShowPlaceHolders = False
        Me.Properties.Mask.UseMaskAsDisplayFormat = True
    End Sub

    ''' <summary>
    ''' Selects on every GotFocus; unlike dxTextEditC there is no once-per-visit flag.
    ''' </summary>
    Private Sub dxTextEditInt_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.GotFocus
        Me.SelectAll()
    End Sub
End Class
