' Grid behaviour for entering and deleting rows, plus a Version string that is only stored and
' read back here. Entering an empty grid creates a row first so the cursor has a cell to land on.
Imports System.Windows.Forms
Public Partial Class uwg

    <System.Diagnostics.DebuggerNonUserCode()> _
    Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    Dim _Version As String = ""
    <System.ComponentModel.Description("Change Version to reset Grid Layout at Client, so if you make changes in the source (new column, etc), it will be deployed.")> _
    <System.ComponentModel.Category("MyCompany: Grid's Version")> _
    Public Property Version() As String
        Get
            Return Me._Version
        End Get
        Set(ByVal value As String)
            Me._Version = value
        End Set
    End Property
   Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Ctrl+Delete deletes the current active row and is not passed to the base handler; every
        ' other key is.
        If e.Control Then
            Select Case True
                Case e.KeyCode = Keys.Delete
                    If Me.CurrentActiveRow IsNot Nothing Then Me.CurrentActiveRow.Delete()
                Case Else
                    MyBase.OnKeyDown(e)
            End Select
        Else
            MyBase.OnKeyDown(e)
        End If
    End Sub

    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)

        ' With no rows, the first band gets a new row, so the first-cell move below has a target.
        If Me.ActiveRow Is Nothing AndAlso Me.Rows.Count = 0 Then
            Me.DisplayLayout.Bands(0).AddNew()
        End If
        Me.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.CommitRowChanges)

        Me.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.FirstRowFirstCell)
        MyBase.OnEnter(e)
    End Sub

   
End Class
