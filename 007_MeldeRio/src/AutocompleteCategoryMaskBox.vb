' Gives a category editor type-ahead: each text change rebuilds the repository's keyed results
' list from the rows of its DataTable and paints the current match in gray after the typed text.
' Rows whose display column starts with the text are listed first, then rows that only contain it,
' matched case-insensitively. Up and Down move the index shared in the repository through the
' list, wrapping at both ends, and repaint. SelectedValue holds the key at that index, or Nothing
' when nothing matches, and the owning editor reads it when the value is parsed.
Imports DevExpress.XtraEditors.Mask

Friend Class AutocompleteCategoryMaskBox
    Inherits DevExpress.XtraEditors.TextBoxMaskBox

    Public Property MyRepository As RepositoryItemCategoryPopupContainerEdit
    Public Sub New(ByVal ownerEdit As DevExpress.XtraEditors.TextEdit, repository As RepositoryItemCategoryPopupContainerEdit)
        MyBase.New(ownerEdit)
        MyRepository = repository
        ' The control is created at once so that CreateGraphics can paint the hint on its surface.
        Me.CreateControl()
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        MyBase.OnTextChanged(e)
        ' The list is rebuilt before drawing because drawing reads the list and its index.
        CreateResultsList()
        DrawAutocompleteText()
    End Sub
    Private Sub DrawAutocompleteText()
        If MyRepository.ResultsList.Count > 0 Then
            Dim matchPosition As MainWrk.modEnums.FoundPosition = CType(MyRepository.ResultsList(MyRepository.ResultsIndexPosition), AutocompleteEsodaEksodaCategoryItem).Position
            Dim resString As String
            If matchPosition = MainWrk.modEnums.FoundPosition.FoundFirst Then
                ' A prefix match shows only its remaining tail, so typing "fo" against "Food"
                ' draws "od" right after the typed text.
                resString = MyRepository.ResultsList(MyRepository.ResultsIndexPosition).ToString.Substring(MaskBoxText.Length)
            Else
                ' A match found elsewhere in the name cannot continue the typed text, so it is
                ' shown whole after a dash.
                resString = " - " & MyRepository.ResultsList(MyRepository.ResultsIndexPosition).ToString
            End If
            If MyRepository.ResultsList.Count > 1 Then
                ' With index 1 of 3 results this appends "  (2/3)".
                resString = resString & String.Format("  ({0}/{1})", MyRepository.ResultsIndexPosition + 1, MyRepository.ResultsList.Count)
            End If
            Using gr As Graphics = Me.CreateGraphics
                Dim TxtWidth As Integer = TextRenderer.MeasureText(gr, MaskBoxText, Font).Width
                ' The hint is painted straight onto the control, 10 pixels left of the end of the
                ' typed text, so it is never part of the text itself.
                TextRenderer.DrawText(gr, resString, Font, New Point(-10 + TxtWidth, 0), Color.Gray)
            End Using
            SetSelectedValue()
        Else
            ' With no match the value is cleared, and the owning editor then treats the typed text
            ' as a new category.
            SelectedValue = Nothing
        End If
    End Sub
    Public Sub SetSelectedValue()
        ' The array's upper bound is Count, so it has Count + 1 slots and the keys fill the first
        ' Count.
        Dim keytempList(0 To MyRepository.ResultsList.Keys.Count) As Integer
        MyRepository.ResultsList.Keys.CopyTo(keytempList, 0)
        SelectedValue = keytempList(MyRepository.ResultsIndexPosition)
    End Sub
    Property SelectedValue As Integer?
    Public Sub CreateResultsList()
        MyRepository.ResultsList.Clear()
        ' The index restarts at the first match on every text change.
        MyRepository.ResultsIndexPosition = 0
        If String.IsNullOrEmpty(MaskBoxText) Then
            Exit Sub
        End If
        ' Prefix matches are added first so that they head the list and are shown first.
        For Each r As DataRow In CType(MyRepository.DataSource, DataTable).Rows
            If r(MyRepository.DisplayMember).ToString.ToLower.StartsWith(MaskBoxText.ToLower) Then
                MyRepository.ResultsList.Add(CInt(r(MyRepository.ValueMember)), New AutocompleteEsodaEksodaCategoryItem(r(MyRepository.DisplayMember).ToString, MainWrk.modEnums.FoundPosition.FoundFirst))
            End If
        Next
        For Each r As DataRow In CType(MyRepository.DataSource, DataTable).Rows
            If r(MyRepository.DisplayMember).ToString.ToLower.Contains(MaskBoxText.ToLower) Then
                Dim KeyValue As Integer = CInt(r(MyRepository.ValueMember))
                'Check that the previous FoundFirstAdd has not already added this item:
                If MyRepository.ResultsList.Contains(KeyValue) = False Then
                    MyRepository.ResultsList.Add(KeyValue, New AutocompleteEsodaEksodaCategoryItem(r(MyRepository.DisplayMember).ToString, MainWrk.modEnums.FoundPosition.FoundSecondry))
                End If
            End If
        Next
    End Sub
    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)
        ' With one match or none there is nothing to cycle, so the arrows go to the base handling.
        If MyRepository.ResultsList.Count > 1 Then
            If e.KeyCode = Keys.Down Then
                MyRepository.ResultsIndexPosition += 1
                If MyRepository.ResultsIndexPosition > MyRepository.ResultsList.Count - 1 Then
                    MyRepository.ResultsIndexPosition = 0
                End If
                ' Refresh wipes the previously painted hint before the new one is drawn.
                MyBase.Refresh()
                DrawAutocompleteText()
                ' Suppressing the key press keeps the arrow from also acting on the text.
                e.SuppressKeyPress = True
            End If
            If e.KeyCode = Keys.Up Then
                MyRepository.ResultsIndexPosition -= 1
                If MyRepository.ResultsIndexPosition < 0 Then
                    MyRepository.ResultsIndexPosition = MyRepository.ResultsList.Count - 1
                End If
                MyBase.Refresh()
                DrawAutocompleteText()
                e.SuppressKeyPress = True
            End If
        End If
        MyBase.OnKeyDown(e)
    End Sub
End Class
