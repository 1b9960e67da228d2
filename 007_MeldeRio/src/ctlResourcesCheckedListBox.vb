''' <summary>
''' Wraps a scheduler resource checklist with floating up/down buttons that let the user show or
''' hide resources and change their order. Checking or unchecking an item writes the hidden state
''' through the provider helper. The move buttons swap the LISTPOSITION values of the selected
''' resource and its neighbour in the PROVIDERS table, raise ResourcesReordered so the host can
''' react, and then move the selection. Mouse movement shows the buttons at the list's right edge,
''' and leaving the list starts Timer1, whose tick hides them again.
''' </summary>
Public Class ctlResourcesCheckedListBox
    Public Event ResourcesReordered(ByVal sender As Object, ByVal e As EventArgs)
    Private Sub ResourcesCheckedListBoxControl1_ItemCheck(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ItemCheckEventArgs) Handles ResourcesCheckedListBoxControl1.ItemCheck
        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ResourcesCheckedListBox.BeginUpdate()
            ' The list index is used directly into Storage.Resources.Items, so this relies on the
            ' checklist order matching the storage order; the hide flag is true when the new state
            ' is Unchecked.
            MainWrk.cProvider.HideResource(ResourcesCheckedListBox.SchedulerControl.Storage.Resources.Items(e.Index).Id, e.State = CheckState.Unchecked, PubObjDB)
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Windows.Forms.Cursor.Current = Cursors.Default
            ' EndUpdate runs in Finally so every BeginUpdate is balanced, even when HideResource
            ' throws.
            ResourcesCheckedListBox.EndUpdate()
        End Try

    End Sub

    Private Sub ResourcesCheckedListBoxControl1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResourcesCheckedListBoxControl1.MouseLeave
        ' Leaving starts the hide countdown; MouseMove disables the timer, so the buttons stay
        ' while the pointer is over the list.
        Timer1.Enabled = True
        Timer1.Start()
    End Sub

    Private Sub ResourcesCheckedListBoxControl1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ResourcesCheckedListBoxControl1.MouseMove
        Timer1.Enabled = False
        btnDown.Visible = True
        btnUp.Visible = True
        ' Places the buttons 3 pixels inside the right edge, e.g. Right 200 and button width 20
        ' give 177.
        Dim NewLeft As Integer = ResourcesCheckedListBoxControl1.Right - btnUp.Width - 3
        ' Controls(1) is taken to be the vertical scrollbar; when it is visible its width is also
        ' subtracted, e.g. 177 - 17 = 160, so the buttons do not cover it.
        If ResourcesCheckedListBoxControl1.Controls(1).GetType Is GetType(DevExpress.XtraEditors.VScrollBar) Then
            Dim vsb As DevExpress.XtraEditors.VScrollBar = ResourcesCheckedListBoxControl1.Controls(1)
            If vsb.Visible Then NewLeft -= vsb.Width
        End If
        btnUp.Left = NewLeft
        btnDown.Left = NewLeft
        Application.DoEvents()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        btnDown.Visible = False
        btnUp.Visible = False
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Content serialization lets the designer save the inner control's own properties with the
    ''' hosting form.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)> _
    Public Property ResourcesCheckedListBox() As DevExpress.XtraScheduler.UI.ResourcesCheckedListBoxControl
        Get
            Return ResourcesCheckedListBoxControl1
        End Get
        Set(ByVal value As DevExpress.XtraScheduler.UI.ResourcesCheckedListBoxControl)
            ResourcesCheckedListBoxControl1 = value
        End Set
    End Property

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ResourcesCheckedListBox.BeginUpdate()
            ' Nothing to do without a selection, with fewer than two items, or on the last item;
            ' Exit Sub still runs the Finally block.
            If ResourcesCheckedListBox.SelectedIndex < 0 OrElse ResourcesCheckedListBox.ItemCount < 2 OrElse ResourcesCheckedListBox.SelectedIndex = ResourcesCheckedListBox.ItemCount - 1 Then Exit Sub
            Dim CurrentListPosition As Integer = ResourcesCheckedListBox.SelectedIndex
            Dim CurrentSelectedPosition As Integer = ResourcesCheckedListBox.SchedulerControl.Storage.Resources.Items(CurrentListPosition).CustomFields("LISTPOSITION")
            Dim NewListPositionForPrevResource As Integer = ResourcesCheckedListBox.SchedulerControl.Storage.Resources.Items(CurrentListPosition + 1).CustomFields("LISTPOSITION")
            Dim SQ(2) As String
            ' Swap example: selected item has LISTPOSITION 5, next has 8. Clearing the neighbour
            ' first means the two rows never share a value between statements; the selected row
            ' then gets 8 and the neighbour 5.
            SQ(0) = String.Format("UPDATE PROVIDERS SET LISTPOSITION=NULL WHERE ID={0}", ResourcesCheckedListBox.SchedulerControl.Storage.Resources.Items(CurrentListPosition + 1).Id)
            SQ(1) = String.Format("UPDATE PROVIDERS SET LISTPOSITION={1} WHERE ID={0}", ResourcesCheckedListBox.SchedulerControl.Storage.Resources.Items(CurrentListPosition).Id, NewListPositionForPrevResource)
            SQ(2) = String.Format("UPDATE PROVIDERS SET LISTPOSITION={1} WHERE ID={0}", ResourcesCheckedListBox.SchedulerControl.Storage.Resources.Items(CurrentListPosition + 1).Id, CurrentSelectedPosition)
            PubObjDB.ExecuteSQLArray(SQ)
            ' The event carries Nothing as its EventArgs, so handlers must not read e.
            RaiseEvent ResourcesReordered(Me, Nothing)
            ' The selection moves one step down, following the moved resource to its new slot.
            ResourcesCheckedListBox.SelectedIndex = CurrentListPosition + 1
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Windows.Forms.Cursor.Current = Cursors.Default
            ResourcesCheckedListBox.EndUpdate()
        End Try
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        Try
            Windows.Forms.Cursor.Current = Cursors.WaitCursor
            ResourcesCheckedListBox.BeginUpdate()
            ' Mirror of btnDown_Click: the first item cannot move up, and an empty or single-item
            ' list is ignored.
            If ResourcesCheckedListBox.SelectedIndex < 0 OrElse ResourcesCheckedListBox.ItemCount < 2 OrElse ResourcesCheckedListBox.SelectedIndex = 0 Then Exit Sub
            Dim CurrentListPosition As Integer = ResourcesCheckedListBox.SelectedIndex
            Dim CurrentSelectedPosition As Integer = ResourcesCheckedListBox.SchedulerControl.Storage.Resources.Items(CurrentListPosition).CustomFields("LISTPOSITION")
            Dim NewListPositionForPrevResource As Integer = ResourcesCheckedListBox.SchedulerControl.Storage.Resources.Items(CurrentListPosition - 1).CustomFields("LISTPOSITION")
            Dim SQ(2) As String
            ' Same three-step swap as btnDown_Click, with the previous item as the neighbour.
            SQ(0) = String.Format("UPDATE PROVIDERS SET LISTPOSITION=NULL WHERE ID={0}", ResourcesCheckedListBox.SchedulerControl.Storage.Resources.Items(CurrentListPosition - 1).Id)
            SQ(1) = String.Format("UPDATE PROVIDERS SET LISTPOSITION={1} WHERE ID={0}", ResourcesCheckedListBox.SchedulerControl.Storage.Resources.Items(CurrentListPosition).Id, NewListPositionForPrevResource)
            SQ(2) = String.Format("UPDATE PROVIDERS SET LISTPOSITION={1} WHERE ID={0}", ResourcesCheckedListBox.SchedulerControl.Storage.Resources.Items(CurrentListPosition - 1).Id, CurrentSelectedPosition)
            PubObjDB.ExecuteSQLArray(SQ)
            RaiseEvent ResourcesReordered(Me, Nothing)
            ResourcesCheckedListBox.SelectedIndex = CurrentListPosition - 1
        Catch ex As Exception
            PubObjErr.ShowBadError(ex, "")
        Finally
            Windows.Forms.Cursor.Current = Cursors.Default
            ResourcesCheckedListBox.EndUpdate()
        End Try
    End Sub

    Private Sub ctlResourcesCheckedListBox_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' Selects the first item when the control becomes visible with none selected, giving the
        ' move buttons a target.
        If ResourcesCheckedListBox.ItemCount > 0 AndAlso ResourcesCheckedListBox.SelectedIndex < 0 Then ResourcesCheckedListBox.SelectedIndex = 0
    End Sub
End Class
