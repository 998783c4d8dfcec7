Imports MELTETIX.UI
Imports MicroFour.StrataFrame.Business

''' <summary>
''' One form that puts each control of the library to use, the memo buttons on one business object
''' whose editing state the check box switches.
''' </summary>
Module Program

    ''' <summary>
    ''' Builds a table with a text Name column and an Integer Quantity column, one row per name with
    ''' quantity 1; with no names it returns an empty table that still has both columns, which is
    ''' what the right-hand grid gets.
    ''' </summary>
    Function Table(ByVal ParamArray names() As String) As DataTable
        Dim data As New DataTable
        data.Columns.Add("Name")
        data.Columns.Add("Quantity", GetType(Integer))
        For Each name In names
            data.Rows.Add(name, 1)
        Next
        Return data
    End Function

    Sub Main()
        Dim form As New Form With {.Text = "MELTETIX.UI example", .ClientSize = New Size(660, 420)}
        Dim order As New BusinessLayer
        Dim editing As New CheckBox With {.Text = "Editing"}
        ' Both memo buttons share this one business object, so ticking the box switches them
        ' together between Editing and Idle.
        AddHandler editing.CheckedChanged,
            Sub() order.EditingState = If(editing.Checked, BusinessEditingState.Editing, BusinessEditingState.Idle)
        Dim fields As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 70}
        ' Puts a caption label ahead of each control in the flow panel; the check box is added
        ' without one.
        Dim add = Sub(caption As String, control As Control)
                      fields.Controls.Add(New Label With {.Text = caption, .AutoSize = True, .Margin = New Padding(8, 8, 0, 0)})
                      fields.Controls.Add(control)
                  End Sub
        fields.Controls.Add(editing)
        add("Text memo", New MemoButton With {.BusinessObject = order, .Title = "Text memo", .DetailsText = "Plain text"})
        add("RTF memo", New MemoButton With {.BusinessObject = order, .Title = "RTF memo", .DetailsText = "Rich text",
                                              .ContentType = MemoButtonContentType.RTF, .MemoText = String.Empty})
        add("Masked", New MaskedTextbox)
        add("Decimal", New dxTextEditC)
        add("Integer", New dxTextEditInt)

        Dim grids As New SplitContainer With {.Dock = DockStyle.Fill}
        grids.Panel1.Controls.Add(New uWingrid With {.Dock = DockStyle.Fill, .DataSource = Table("Apples", "Pears")})
        grids.Panel2.Controls.Add(New uwg With {.Dock = DockStyle.Fill, .DataSource = Table()})
        form.Controls.Add(grids)
        ' Added after the grids so that, as docking runs from the back of the z-order, this top
        ' strip is placed first and the split container fills only what remains.
        form.Controls.Add(fields)
        form.ActiveControl = editing
        Application.Run(form)
    End Sub

End Module
