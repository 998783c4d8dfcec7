''' <summary>
''' Mask digit 9 is optional, so up to nine digits are accepted.
''' </summary>
Public Class MaskedTextbox
    Inherits MicroFour.StrataFrame.UI.Windows.Forms.MaskedTextbox

    Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'MaskedTextbox
        '
        Me.BusinessObjectEvaluated = True
        Me.Mask = "999,999,999"
        Me.Text = "   ,   ,"
        Me.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ResumeLayout(False)

    End Sub

End Class
