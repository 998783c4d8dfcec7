<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZoomForm
    Inherits MicroFour.StrataFrame.UI.Windows.Forms.StandardForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZoomForm))
        Me.txtText = New MicroFour.StrataFrame.UI.Windows.Forms.Textbox()
        Me.cmdOK = New MicroFour.StrataFrame.UI.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.cmdCancel = New MicroFour.StrataFrame.UI.Windows.Forms.Button()
        Me.gfhMain = New MicroFour.StrataFrame.UI.Windows.Forms.GradientFormHeader(Me.components)
        Me.SuspendLayout()
        '
        'txtText
        '
        Me.txtText.AcceptsReturn = True
        Me.txtText.AcceptsTab = True
        Me.txtText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtText.BindingEditable = True
        Me.txtText.BusinessObjectEvaluated = True
        Me.txtText.DisabledBackColor = System.Drawing.Color.Transparent
        Me.txtText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtText.Location = New System.Drawing.Point(12, 59)
        Me.txtText.Multiline = True
        Me.txtText.Name = "txtText"
        Me.txtText.ReadOnly = True
        Me.txtText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtText.Size = New System.Drawing.Size(512, 300)
        Me.txtText.TabIndex = 2
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.cmdOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdOK.ImageKey = "accept.png"
        Me.cmdOK.ImageList = Me.ImageList1
        Me.cmdOK.Location = New System.Drawing.Point(448, 365)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.ParentContainer = Me
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "Accept"
        Me.cmdOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "accept.png")
        Me.ImageList1.Images.SetKeyName(1, "cancel.png")
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdCancel.ImageKey = "cancel.png"
        Me.cmdCancel.ImageList = Me.ImageList1
        Me.cmdCancel.Location = New System.Drawing.Point(367, 365)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.ParentContainer = Me
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdCancel.Visible = False
        '
        'gfhMain
        '
        Me.gfhMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.gfhMain.Location = New System.Drawing.Point(0, 0)
        Me.gfhMain.Name = "gfhMain"
        Me.gfhMain.ParentContainer = Me
        Me.gfhMain.PropertyToLocalize = "Title"
        Me.gfhMain.Size = New System.Drawing.Size(542, 53)
        Me.gfhMain.TabIndex = 5
        '
        'ZoomForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(542, 400)
        Me.Controls.Add(Me.gfhMain)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "ZoomForm"
        Me.Text = "Zoom Form"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdOK As MicroFour.StrataFrame.UI.Windows.Forms.Button
    Friend WithEvents cmdCancel As MicroFour.StrataFrame.UI.Windows.Forms.Button
    Friend WithEvents txtText As MicroFour.StrataFrame.UI.Windows.Forms.Textbox
    Friend WithEvents gfhMain As MicroFour.StrataFrame.UI.Windows.Forms.GradientFormHeader
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
