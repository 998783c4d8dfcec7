' Stand-in for MicroFour StrataFrame, which is not served here: the business layer and the Windows
' Forms controls that src/ builds on, with only the members src/ calls, on plain Windows Forms.
' The business object's data access is not rebuilt; it only holds its editing state.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D

Namespace MicroFour.StrataFrame.Business

    Public Enum BusinessEditingState
        Idle
        Adding
        Editing
    End Enum

    Public Class BusinessLayer
        Inherits Component

        Public Property EditingState As BusinessEditingState
    End Class

End Namespace

Namespace MicroFour.StrataFrame.UI.Windows.Forms

    Public Class Button
        Inherits System.Windows.Forms.Button

        Public Property ParentContainer As ContainerControl
        Public Property BusinessObject As MicroFour.StrataFrame.Business.BusinessLayer
        Public Property BindingProperty As String
    End Class

    Public Class Textbox
        Inherits System.Windows.Forms.TextBox

        Public Property BindingEditable As Boolean
        Public Property BusinessObjectEvaluated As Boolean
        Public Property DisabledBackColor As Color
    End Class

    Public Class MaskedTextbox
        Inherits System.Windows.Forms.MaskedTextBox

        Public Property BusinessObjectEvaluated As Boolean
    End Class

    Public Class RichTextbox
        Inherits System.Windows.Forms.RichTextBox

        Private _formattingToolStrip As RichTextToolStrip

        Public Property BusinessObjectEvaluated As Boolean

        ''' <summary>
        ''' The strip formats this box: setting it makes the box the strip's active control.
        ''' </summary>
        Public Property FormattingToolStrip As RichTextToolStrip
            Get
                Return _formattingToolStrip
            End Get
            Set(ByVal value As RichTextToolStrip)
                _formattingToolStrip = value
                If value IsNot Nothing Then value.ActiveRichTextControl = Me
            End Set
        End Property
    End Class

    Public Class RichTextToolStrip
        Inherits ToolStrip

        Public Sub New()
            MyBase.New()
        End Sub

        Public Property ActiveRichTextControl As RichTextbox
    End Class

    Public Class ThemedPanel
        Inherits Panel
    End Class

    Public Class StandardForm
        Inherits Form
    End Class

    ''' <summary>
    ''' A header band that paints its Title in bold and its DetailText below it on a gradient.
    ''' </summary>
    Public Class GradientFormHeader
        Inherits Control

        Private _title As String = String.Empty
        Private _detailText As String = String.Empty

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
            SetStyle(ControlStyles.ResizeRedraw Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public Property ParentContainer As ContainerControl
        Public Property PropertyToLocalize As String

        Public Property Title As String
            Get
                Return _title
            End Get
            Set(ByVal value As String)
                _title = value
                Invalidate()
            End Set
        End Property

        Public Property DetailText As String
            Get
                Return _detailText
            End Get
            Set(ByVal value As String)
                _detailText = value
                Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If Width > 0 AndAlso Height > 0 Then
                Using back As New LinearGradientBrush(ClientRectangle, Color.White, Color.LightSteelBlue, LinearGradientMode.Horizontal), _
                      bold As New Font(Font.FontFamily, 12, FontStyle.Bold)
                    e.Graphics.FillRectangle(back, ClientRectangle)
                    e.Graphics.DrawString(_title, bold, Brushes.Black, 10, 6)
                    e.Graphics.DrawString(_detailText, Font, Brushes.DimGray, 20, 30)
                End Using
            End If
            MyBase.OnPaint(e)
        End Sub
    End Class

End Namespace

Namespace MicroFour.StrataFrame.UI.Windows.Forms.DevEx

    Public Class TextEdit
        Inherits DevExpress.XtraEditors.TextEdit

        Public Property BindingFormat As String
    End Class

End Namespace
