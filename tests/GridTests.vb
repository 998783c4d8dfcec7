Imports System.ComponentModel
Imports Infragistics.Win.UltraWinGrid

Public Class GridTests

    Private Shared Function Table(ByVal ParamArray names() As String) As DataTable
        Dim data As New DataTable
        data.Columns.Add("name")
        data.Columns.Add("qty", GetType(Integer))
        For Each name In names
            data.Rows.Add(name, 1)
        Next
        Return data
    End Function

    ''' <summary>
    ''' Focusing another control first makes focusing the grid a real Enter; DoEvents lets the
    ''' queued focus messages run before the test goes on.
    ''' </summary>
    Private Shared Sub Enter(ByVal other As Control, ByVal grid As UltraGrid)
        other.Focus()
        grid.Focus()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub CtrlEMovesFocusToTheNextControlAndStillReachesTheGrid()
        Dim grid As New uWingrid With {.DataSource = Table("a")}, other As New TextBox
        Shown(grid, other)
        Dim seen As New List(Of Keys)
        AddHandler grid.KeyDown, Sub(sender, e) seen.Add(e.KeyData)
        grid.Focus()
        Raise(grid, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.E))
        Assert.True(other.Focused)
        ' Ctrl+E moves focus to the text box and still reaches the grid's KeyDown handlers exactly
        ' once.
        Assert.Equal(Keys.Control Or Keys.E, Assert.Single(seen))
    End Sub

    <Fact>
    Public Sub EnteringCommitsThePendingEditAndMovesToTheFirstCell()
        Dim data = Table("a", "b")
        Dim grid As New uWingrid With {.DataSource = data}, other As New TextBox
        Shown(other, grid)
        grid.CurrentCell = grid.Rows(0).Cells(1)
        ' Editing through the DataRowView leaves a Proposed version on the row until the edit is
        ' ended; column 1 is current so that the later move to the first cell shows.
        CType(grid.Rows(0).DataBoundItem, DataRowView)("name") = "edited"
        Assert.True(data.Rows(0).HasVersion(DataRowVersion.Proposed))

        Enter(other, grid)
        ' Entering ends the pending edit: the Proposed version is gone and the new value is in the
        ' row.
        Assert.False(data.Rows(0).HasVersion(DataRowVersion.Proposed))
        Assert.Equal("edited", data.Rows(0)("name"))
        Assert.Equal(0, grid.CurrentCell.ColumnIndex)
        Assert.Equal(0, grid.CurrentCell.RowIndex)
    End Sub

    <Fact>
    Public Sub EnteringAnEmptyGridAddsNoRow()
        Dim data = Table()
        Dim grid As New uWingrid With {.DataSource = data}, other As New TextBox
        Shown(other, grid)
        Enter(other, grid)
        ' Entering the empty uWingrid adds no row, whereas uwg in a later test adds one.
        Assert.Equal(0, data.Rows.Count)
    End Sub

    <Fact>
    Public Sub CtrlDeleteDeletesTheActiveRowWithoutReachingTheGrid()
        Dim data = Table("a", "b")
        Dim grid As New uwg With {.DataSource = data}
        Shown(grid)
        Dim seen As New List(Of Keys)
        AddHandler grid.KeyDown, Sub(sender, e) seen.Add(e.KeyData)
        grid.CurrentCell = grid.Rows(1).Cells(0)

        ' With row 1 current, Ctrl+Delete removes "b" and is swallowed, while Ctrl+C still reaches
        ' KeyDown; with no current cell nothing is deleted.
        Raise(grid, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.Delete))
        Assert.Equal(1, data.Rows.Count)
        Assert.Equal("a", data.Rows(0)("name"))
        Assert.Empty(seen)
        Raise(grid, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.C))
        Assert.Equal(Keys.Control Or Keys.C, Assert.Single(seen))
        grid.CurrentCell = Nothing
        Raise(grid, "OnKeyDown", New KeyEventArgs(Keys.Control Or Keys.Delete))
        Assert.Equal(1, data.Rows.Count)
    End Sub

    <Fact>
    Public Sub EnteringAddsOneRowToAnEmptyGridOnly()
        Dim data = Table()
        Dim grid As New uwg With {.DataSource = data}, other As New TextBox
        Shown(other, grid)
        Enter(other, grid)
        Assert.Equal(1, data.Rows.Count)
        Assert.Equal(0, grid.CurrentCell.RowIndex)
        grid.CurrentCell = Nothing
        ' With the table no longer empty, a second Enter adds no row.
        Enter(other, grid)
        Assert.Equal(1, data.Rows.Count)
    End Sub

    <Fact>
    Public Sub ContainerConstructorAddsTheGridWithTheTemplateAtTheBottom()
        Using components As New Container
            Dim grid As New uwg(components)
            Assert.Same(grid, components.Components(0))
            ' The container constructor registers the grid as the container's first component and
            ' puts the add-row template at the bottom.
            Assert.Equal(AllowAddNew.TemplateOnBottom, grid.DisplayLayout.Override.AllowAddNew)
        End Using
    End Sub

End Class
