<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MemoButton
    Inherits MicroFour.StrataFrame.UI.Windows.Forms.Button

    'Control overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MemoButton))
        Me.ImageListMemoButton = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'ImageListMemoButton
        '
        Me.ImageListMemoButton.ImageStream = CType(resources.GetObject("ImageListMemoButton.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageListMemoButton.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListMemoButton.Images.SetKeyName(0, "application_edit.png")
        Me.ImageListMemoButton.Images.SetKeyName(1, "book_edit.png")
        '
        'MemoButton
        '
        Me.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ImageIndex = 0
        Me.ImageList = Me.ImageListMemoButton
        Me.Size = New System.Drawing.Size(23, 23)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageListMemoButton As System.Windows.Forms.ImageList

End Class
