' Stand-in for the Infragistics UltraGrid, which is not served here: only the members src/ calls,
' on a DataGridView bound through its DataSource. AllowUpdate, AllowDelete and AllowAddNew decide
' whether rows can be edited, deleted and added; the caption, group-by box, template position and
' row summaries are kept as set, as a DataGridView has nothing to show for them.
Namespace Infragistics.Win

    Public Enum DefaultableBoolean
        [Default]
        [True]
        [False]
    End Enum

End Namespace

Namespace Infragistics.Win.UltraWinGrid

    Public Enum AllowAddNew
        [Default]
        TemplateOnBottom
        TemplateOnTopWithTabRepeat
    End Enum

    Public Enum AllowRowSummaries
        [Default]
        [True]
    End Enum

    Public Enum UltraGridAction
        CommitRowChanges
        FirstRowFirstCell
    End Enum

    Public Class GroupByBox
        Public Property Hidden As Boolean
    End Class

    Public Class UltraGridOverride
        Private ReadOnly _grid As UltraGrid
        Private _allowAddNew As AllowAddNew
        Private _allowDelete As DefaultableBoolean
        Private _allowUpdate As DefaultableBoolean

        Friend Sub New(ByVal grid As UltraGrid)
            _grid = grid
            _grid.AllowUserToAddRows = False
        End Sub

        ''' <summary>
        ''' Rows can be added only through a template row.
        ''' </summary>
        Public Property AllowAddNew As AllowAddNew
            Get
                Return _allowAddNew
            End Get
            Set(ByVal value As AllowAddNew)
                _allowAddNew = value
                _grid.AllowUserToAddRows = value <> AllowAddNew.Default
            End Set
        End Property

        Public Property AllowDelete As DefaultableBoolean
            Get
                Return _allowDelete
            End Get
            Set(ByVal value As DefaultableBoolean)
                _allowDelete = value
                _grid.AllowUserToDeleteRows = value <> DefaultableBoolean.False
            End Set
        End Property

        Public Property AllowUpdate As DefaultableBoolean
            Get
                Return _allowUpdate
            End Get
            Set(ByVal value As DefaultableBoolean)
                _allowUpdate = value
                _grid.ReadOnly = value = DefaultableBoolean.False
            End Set
        End Property

        Public Property AllowRowSummaries As AllowRowSummaries
    End Class

    Public Class UltraGridBand
        Private ReadOnly _grid As UltraGrid

        Friend Sub New(ByVal grid As UltraGrid)
            _grid = grid
        End Sub

        ''' <summary>
        ''' Adds a row to the bound table and makes it the active row; an unbound grid gets none.
        ''' </summary>
        Public Sub AddNew()
            If _grid.FocusMovingInside OrElse _grid.DataSource Is Nothing Then Return
            Dim view = CType(_grid.Data.List, DataView)
            Dim row = view.Table.NewRow()
            view.Table.Rows.Add(row)
            For index = 0 To view.Count - 1
                If view(index).Row Is row Then _grid.CurrentCell = _grid.Rows(index).Cells(0)
            Next
        End Sub
    End Class

    Public Class UltraGridLayout
        Public Sub New(ByVal grid As UltraGrid)
            Override = New UltraGridOverride(grid)
            Bands = {New UltraGridBand(grid)}
        End Sub

        Public Property CaptionVisible As DefaultableBoolean
        Public ReadOnly Property GroupByBox As New GroupByBox
        Public ReadOnly Property Override As UltraGridOverride
        Public ReadOnly Property Bands As UltraGridBand()
    End Class

    ''' <summary>
    ''' The grid's rows; Count leaves out the add-row template.
    ''' </summary>
    Public Class RowsCollection
        Private ReadOnly _grid As DataGridView

        Friend Sub New(ByVal grid As DataGridView)
            _grid = grid
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _grid.Rows.Count + If(_grid.NewRowIndex < 0, 0, -1)
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As DataGridViewRow
            Get
                Return _grid.Rows(index)
            End Get
        End Property
    End Class

    Public Class UltraGridRow
        Private ReadOnly _row As DataGridViewRow

        Friend Sub New(ByVal row As DataGridViewRow)
            _row = row
        End Sub

        ''' <summary>
        ''' Removes the row from the bound data.
        ''' </summary>
        Public Sub Delete()
            CType(_row.DataGridView, UltraGrid).Data.RemoveAt(_row.Index)
        End Sub
    End Class

    Public Class UltraGrid
        Inherits DataGridView

        Public Sub New()
            DisplayLayout = New UltraGridLayout(Me)
        End Sub

        Public ReadOnly Property DisplayLayout As UltraGridLayout
        Public Shadows ReadOnly Property Rows As New RowsCollection(Me)

        ''' <summary>
        ''' Set while the focus moves between the grid and its own cell editor. Under Mono that move
        ''' raises Enter on the grid, which Windows does not, so the actions called on that Enter do
        ''' nothing; the Enter clears it.
        ''' </summary>
        Friend Property FocusMovingInside As Boolean

        Protected Overrides Sub OnControlAdded(ByVal e As ControlEventArgs)
            FocusMovingInside = ContainsFocus
            MyBase.OnControlAdded(e)
        End Sub

        ''' <summary>
        ''' A removed cell editor hands the focus back to the grid, so that Mono does not pass it to
        ''' the next control of the container on the way.
        ''' </summary>
        Protected Overrides Sub OnControlRemoved(ByVal e As ControlEventArgs)
            FocusMovingInside = e.Control.Focused OrElse ContainsFocus
            If e.Control.Focused Then Focus()
            MyBase.OnControlRemoved(e)
        End Sub

        Protected Overrides Sub OnEnter(ByVal e As EventArgs)
            FocusMovingInside = False
            MyBase.OnEnter(e)
        End Sub

        ''' <summary>
        ''' Mono's DataGridView fails when a row typed into its new-row line is committed while bound,
        ''' so entering that line adds the row to the bound data at once, as Bands(0).AddNew() does.
        ''' </summary>
        Protected Overrides Sub OnUserAddedRow(ByVal e As DataGridViewRowEventArgs)
            If DataSource Is Nothing Then MyBase.OnUserAddedRow(e) Else DisplayLayout.Bands(0).AddNew()
        End Sub

        ''' <summary>
        ''' Mono starts a cell edit on a letter key with Ctrl held, which Windows does not; such a key
        ''' reaches the grid's KeyDown instead.
        ''' </summary>
        Public Overrides Function BeginEdit(ByVal selectAll As Boolean) As Boolean
            Return Not ModifierKeys.HasFlag(Keys.Control) AndAlso MyBase.BeginEdit(selectAll)
        End Function

        Friend ReadOnly Property Data As CurrencyManager
            Get
                Return CType(BindingContext(DataSource, DataMember), CurrencyManager)
            End Get
        End Property

        ''' <summary>
        ''' The current row, or Nothing when there is none or it is the add-row template.
        ''' </summary>
        Public ReadOnly Property ActiveRow As UltraGridRow
            Get
                If CurrentRow Is Nothing OrElse CurrentRow.IsNewRow Then Return Nothing
                Return New UltraGridRow(CurrentRow)
            End Get
        End Property

        Protected ReadOnly Property CurrentActiveRow As UltraGridRow
            Get
                Return ActiveRow
            End Get
        End Property

        Public Sub PerformAction(ByVal action As UltraGridAction)
            If FocusMovingInside Then Return
            Select Case action
                Case UltraGridAction.CommitRowChanges
                    EndEdit()
                    If DataSource IsNot Nothing Then Data.EndCurrentEdit()
                Case UltraGridAction.FirstRowFirstCell
                    If Rows.Count > 0 AndAlso ColumnCount > 0 Then
                        CurrentCell = Rows(0).Cells(0)
                    End If
            End Select
        End Sub

        Public Sub SetFocusToNextControl(ByVal forward As Boolean)
            FindForm().SelectNextControl(Me, forward, True, True, True)
        End Sub
    End Class

End Namespace
