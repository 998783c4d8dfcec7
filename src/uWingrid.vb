''' <summary>
''' Grid with a preset layout: no caption or group-by box, an add-new template row on top with tab
''' repeat, and deleting, updating and row summaries enabled. Ctrl+E moves focus to the next
''' control, yet the key still reaches the base grid. On entering, pending row edits are committed
''' first, then the cursor jumps to the first cell of the first row.
''' </summary>
Public Class uWingrid
    Inherits Infragistics.Win.UltraWinGrid.UltraGrid


    Sub New()
        MyBase.New()
        With Me
            .DisplayLayout.CaptionVisible = Infragistics.Win.DefaultableBoolean.False
            .DisplayLayout.GroupByBox.Hidden = True
            .DisplayLayout.Override.AllowAddNew = Infragistics.Win.UltraWinGrid.AllowAddNew.TemplateOnTopWithTabRepeat
            .DisplayLayout.Override.AllowDelete = Infragistics.Win.DefaultableBoolean.True
            .DisplayLayout.Override.AllowRowSummaries = Infragistics.Win.UltraWinGrid.AllowRowSummaries.True
            .DisplayLayout.Override.AllowUpdate = Infragistics.Win.DefaultableBoolean.True
        End With
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = System.Windows.Forms.Keys.E And e.Control Then Me.SetFocusToNextControl(True)
        MyBase.OnKeyDown(e)
    End Sub

    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
        PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.CommitRowChanges)
        Me.PerformAction(Infragistics.Win.UltraWinGrid.UltraGridAction.FirstRowFirstCell)
        MyBase.OnEnter(e)
    End Sub

End Class
