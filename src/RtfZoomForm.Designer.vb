<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RtfZoomForm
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RtfZoomForm))
        Me.gfhMain = New MicroFour.StrataFrame.UI.Windows.Forms.GradientFormHeader(Me.components)
        Me.rtfText = New MicroFour.StrataFrame.UI.Windows.Forms.RichTextbox
        Me.RichTextToolStrip1 = New MicroFour.StrataFrame.UI.Windows.Forms.RichTextToolStrip
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ThemedPanel1 = New MicroFour.StrataFrame.UI.Windows.Forms.ThemedPanel
        Me.btnCancel = New MicroFour.StrataFrame.UI.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnOK = New MicroFour.StrataFrame.UI.Windows.Forms.Button
        Me.RichTextToolStrip1.SuspendLayout()
        Me.ThemedPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gfhMain
        '
        Me.gfhMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.gfhMain.Location = New System.Drawing.Point(0, 0)
        Me.gfhMain.Name = "gfhMain"
        Me.gfhMain.ParentContainer = Me
        Me.gfhMain.PropertyToLocalize = "Title"
        Me.gfhMain.Size = New System.Drawing.Size(573, 60)
        Me.gfhMain.TabIndex = 0
        '
        'rtfText
        '
        Me.rtfText.BusinessObjectEvaluated = True
        Me.rtfText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfText.FormattingToolStrip = Me.RichTextToolStrip1
        Me.rtfText.Location = New System.Drawing.Point(0, 25)
        Me.rtfText.Name = "rtfText"
        Me.rtfText.Size = New System.Drawing.Size(554, 248)
        Me.rtfText.TabIndex = 1
        Me.rtfText.Text = ""
        '
        'RichTextToolStrip1
        '
        Me.RichTextToolStrip1.ActiveRichTextControl = Nothing
        Me.RichTextToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator1})
        Me.RichTextToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.RichTextToolStrip1.Name = "RichTextToolStrip1"
        Me.RichTextToolStrip1.Size = New System.Drawing.Size(554, 25)
        Me.RichTextToolStrip1.TabIndex = 2
        Me.RichTextToolStrip1.Text = "RichTextToolStrip1"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ThemedPanel1
        '
        Me.ThemedPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.ThemedPanel1.AutoScroll = True
        Me.ThemedPanel1.AutoSize = True
        Me.ThemedPanel1.Controls.Add(Me.rtfText)
        Me.ThemedPanel1.Controls.Add(Me.RichTextToolStrip1)
        Me.ThemedPanel1.Location = New System.Drawing.Point(12, 66)
        Me.ThemedPanel1.Name = "ThemedPanel1"
        Me.ThemedPanel1.Size = New System.Drawing.Size(554, 273)
        Me.ThemedPanel1.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.ImageKey = "cancel.png"
        Me.btnCancel.ImageList = Me.ImageList1
        Me.btnCancel.Location = New System.Drawing.Point(405, 345)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.ParentContainer = Me
        Me.btnCancel.Size = New System.Drawing.Size(70, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "accept.png")
        Me.ImageList1.Images.SetKeyName(1, "cancel.png")
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.ImageKey = "accept.png"
        Me.btnOK.ImageList = Me.ImageList1
        Me.btnOK.Location = New System.Drawing.Point(497, 345)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.ParentContainer = Me
        Me.btnOK.Size = New System.Drawing.Size(69, 23)
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "Accept"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RtfZoomForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(573, 375)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.ThemedPanel1)
        Me.Controls.Add(Me.gfhMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "RtfZoomForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "RtfZoomForm"
        Me.RichTextToolStrip1.ResumeLayout(False)
        Me.RichTextToolStrip1.PerformLayout()
        Me.ThemedPanel1.ResumeLayout(False)
        Me.ThemedPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gfhMain As MicroFour.StrataFrame.UI.Windows.Forms.GradientFormHeader
    Friend WithEvents rtfText As MicroFour.StrataFrame.UI.Windows.Forms.RichTextbox
    Friend WithEvents RichTextToolStrip1 As MicroFour.StrataFrame.UI.Windows.Forms.RichTextToolStrip
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ThemedPanel1 As MicroFour.StrataFrame.UI.Windows.Forms.ThemedPanel
    Friend WithEvents btnCancel As MicroFour.StrataFrame.UI.Windows.Forms.Button
    Friend WithEvents btnOK As MicroFour.StrataFrame.UI.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
