Public Class dxfrmBaseSpacingSpacingOptions

    ''' <summary>
    ''' Rebuilds both lists from lbcMethods. The chosen list keeps the order of strChosenMethods,
    ''' and every other method goes to the available list in lbcMethods order.
    ''' </summary>
    Private Sub InitializeOptions(ByVal strChosenMethods() As String)

        'Clear the lists
        lbcAvailableMethods.Items.Clear()
        lbcChosenMethods.Items.Clear()

        Dim Index1 As Int16

        'Fill the chosen list first based on the strChosenMethods array
        If Not (strChosenMethods Is Nothing) Then
            For Index1 = 0 To strChosenMethods.Length - 1
                ' Only names that appear in the hidden lbcMethods list are kept. A saved name must
                ' match an item's text exactly, or it is silently dropped and that method shows up
                ' as available instead.
                If lbcMethods.Items.IndexOf(strChosenMethods(Index1)) >= 0 Then
                    lbcChosenMethods.Items.Add(strChosenMethods(Index1))
                End If
            Next
        End If

        'Fill the available list based on the remaining method parameters (not already in chosen)
        For Index1 = 0 To lbcMethods.Items.Count - 1
            ' The chosen list must be filled before this loop, because this test is what keeps a
            ' method out of both lists at once.
            If lbcChosenMethods.Items.IndexOf(lbcMethods.Items(Index1)) < 0 Then
                lbcAvailableMethods.Items.Add(lbcMethods.Items(Index1))
            End If
        Next

    End Sub

    Private Sub UpdateButtons()

        'Update button status.

        'Handle available items first
        If lbcAvailableMethods.SelectedIndex >= 0 Then
            'There are items selected in the available listbox. Enable the add button
            sbtnAdd.Enabled = True

            'Should the moveup/movedown buttons be enabled
            If lbcAvailableMethods.SelectedItems.Count <> 1 Then
                ' The move buttons act on SelectedIndex alone, so they are enabled only when
                ' exactly one item is selected.
                sbtnAvailableMoveUp.Enabled = False
                sbtnAvailableMoveDown.Enabled = False
            Else
                If lbcAvailableMethods.SelectedIndex = 0 Then
                    sbtnAvailableMoveUp.Enabled = False
                Else
                    sbtnAvailableMoveUp.Enabled = True
                End If
                ' The last item cannot move down and the first cannot move up. These checks keep
                ' the move handlers' guards from being the only protection.
                If lbcAvailableMethods.SelectedIndex = lbcAvailableMethods.ItemCount - 1 Then
                    sbtnAvailableMoveDown.Enabled = False
                Else
                    sbtnAvailableMoveDown.Enabled = True
                End If
            End If
        Else
            'There are no items selected in the available listbox. Disable add button.
            sbtnAdd.Enabled = False
            sbtnAvailableMoveUp.Enabled = False
            sbtnAvailableMoveDown.Enabled = False
        End If

        If lbcAvailableMethods.ItemCount > 0 Then
            'Enable the AddAll button
            sbtnAddAll.Enabled = True
        Else
            'Disable the AddAll button
            sbtnAddAll.Enabled = False
        End If

        'Handle chosen items
        If lbcChosenMethods.SelectedIndex >= 0 Then
            'There are items selected in the chosen listbox. Enable the remove button
            sbtnRemove.Enabled = True

            'Should the moveup/movedown buttons be enabled
            If lbcChosenMethods.SelectedItems.Count <> 1 Then
                sbtnChosenMoveUp.Enabled = False
                sbtnChosenMoveDown.Enabled = False
            Else
                If lbcChosenMethods.SelectedIndex = 0 Then
                    sbtnChosenMoveUp.Enabled = False
                Else
                    sbtnChosenMoveUp.Enabled = True
                End If
                If lbcChosenMethods.SelectedIndex = lbcChosenMethods.ItemCount - 1 Then
                    sbtnChosenMoveDown.Enabled = False
                Else
                    sbtnChosenMoveDown.Enabled = True
                End If
            End If
        Else
            'There are no items selected in the chosen listbox. Disable remove button.
            sbtnRemove.Enabled = False
            sbtnChosenMoveUp.Enabled = False
            sbtnChosenMoveDown.Enabled = False
        End If

        If lbcChosenMethods.ItemCount > 0 Then
            'Enable the RemoveAll button
            sbtnRemoveAll.Enabled = True
        Else
            'Disable the RemoveAll button
            sbtnRemoveAll.Enabled = False
        End If

        ' OK needs at least one chosen method, so the saved method list is never empty when the
        ' user accepts.
        sbtnOK.Enabled = (lbcChosenMethods.ItemCount > 0)

    End Sub

    Public Sub New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Dim strChosenMethods As String()

        'Split the chosen methods string into an array
        strChosenMethods = Split(My.Settings.SmartShotCount_BaseSpacingOptions_MethodsList, "|")

        ' An empty or unknown setting matches no method name, so every method starts in the
        ' available list.
        InitializeOptions(strChosenMethods)

        'Set the fixed acoustic velocity
        seditMinimumAcceptedVelocity.EditValue = My.Settings.SmartShotCount_BaseSpacingOptions_FixedAcousticVelocity

        ' The designer creates most buttons disabled, so their state has to be set here once the
        ' lists and the selection are known.
        UpdateButtons()

    End Sub

    Private Sub sbtnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbtnOK.Click

        Dim Index1 As Int16, strChosenMethods As String = ""

        If lbcChosenMethods.ItemCount > 0 Then
            'If 1 or more items are chosen, add them to the pipe separated list
            For Index1 = 0 To lbcChosenMethods.ItemCount - 2
                ' Each item is followed by "|" except the last, so three chosen methods A, B, C
                ' are saved as "A|B|C". Method names must never contain "|", or they would split
                ' apart on the next load.
                strChosenMethods &= lbcChosenMethods.Items(Index1) & "|"
            Next

            'Last item
            strChosenMethods &= lbcChosenMethods.Items(lbcChosenMethods.ItemCount - 1)
        End If

        ' Settings change only when OK is pressed. Cancel and Set Defaults change only the
        ' controls on the form.
        My.Settings.SmartShotCount_BaseSpacingOptions_MethodsList = strChosenMethods

        'Save the fixed acoustic velocity
        My.Settings.SmartShotCount_BaseSpacingOptions_FixedAcousticVelocity = CSng(seditMinimumAcceptedVelocity.EditValue)

        'Save the MySettings
        My.Settings.Save()

        'Close the form
        Me.DialogResult = DialogResult.OK
        ' The form is hidden, not disposed. The caller reads DialogResult and owns the form's
        ' lifetime.
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Nothing is written to the settings here, so any list edits are thrown away.
    ''' </summary>
    Private Sub sbtnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub sbtnAddAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnAddAll.Click

        With lbcAvailableMethods
            If .ItemCount = 0 Then
                'Nothing to do
                UpdateButtons()
                Exit Sub
            Else
                'Update listbox
                .BeginUpdate()

                ' A selection index of -1 in the chosen list means the items are appended at the
                ' end.
                Dim SelectionIndex As Int16 = lbcChosenMethods.SelectedIndex

                Dim Index As Int16
                'Add all to the chosen list box
                For Index = 0 To .ItemCount - 1

                    If SelectionIndex >= 0 Then
                        ' Inserting just below the chosen list's selection and stepping the index
                        ' keeps the moved items in order. With the selection at index 1, items X
                        ' and Y go to indices 2 and 3.
                        lbcChosenMethods.Items.Insert(SelectionIndex + 1, .Items(Index))
                        SelectionIndex += 1
                    Else
                        lbcChosenMethods.Items.Add(.Items(Index))
                    End If
                Next

                'Remove all items from the available list box
                .Items.Clear()

                'End update
                .EndUpdate()
            End If
        End With
        UpdateButtons()

    End Sub

    Private Sub sbtnRemoveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnRemoveAll.Click

        With lbcChosenMethods
            If .ItemCount = 0 Then
                'Nothing to do
                UpdateButtons()
                Exit Sub
            Else
                'Update listbox
                .BeginUpdate()

                Dim SelectionIndex As Int16 = lbcAvailableMethods.SelectedIndex

                Dim Index As Int16
                'Add all to the available list box
                For Index = 0 To .ItemCount - 1
                    If SelectionIndex >= 0 Then
                        lbcAvailableMethods.Items.Insert(SelectionIndex + 1, .Items(Index))
                        SelectionIndex += 1
                    Else
                        lbcAvailableMethods.Items.Add(.Items(Index))
                    End If
                Next

                'Remove all items from the chosen list box
                .Items.Clear()

                'End update
                .EndUpdate()
            End If
        End With
        UpdateButtons()

    End Sub

    Private Sub sbtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnAdd.Click

        Dim Index As Int16

        With lbcAvailableMethods
            ' Copy all the selected items first, then remove them from the end of the source list.
            ' Removing from the end keeps the lower indices valid while it runs.
            If .SelectedItems.Count = 0 Then
                'Nothing to do
                UpdateButtons()
                Exit Sub
            Else
                'Update listbox
                .BeginUpdate()

                Dim SelectionIndex As Int16 = lbcChosenMethods.SelectedIndex

                Dim Index2 As Int16
                'Add the selected items to the chosen list box
                For Index2 = 0 To .SelectedItems.Count - 1
                    ' Items land below the available list's selection in their selected order, or
                    ' at the end when nothing is selected there.
                    If SelectionIndex >= 0 Then
                        lbcChosenMethods.Items.Insert(SelectionIndex + 1, .SelectedItems(Index2))
                        SelectionIndex += 1
                    Else
                        lbcChosenMethods.Items.Add(.SelectedItems(Index2))
                    End If
                Next

                'Remove all selected items from the available list box. Start from the end since
                'removing an item reduces the list.
                For Index = .SelectedIndices.Count - 1 To 0 Step -1
                    'Remove the selected item
                    .Items.RemoveAt(.SelectedIndices(Index))
                Next

                'End update
                .EndUpdate()
            End If
        End With
        UpdateButtons()

    End Sub

    Private Sub sbtnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnRemove.Click

        Dim Index As Int16

        With lbcChosenMethods
            If .SelectedItems.Count = 0 Then
                'Nothing to do
                UpdateButtons()
                Exit Sub
            Else
                'Update listbox
                .BeginUpdate()

                Dim SelectionIndex As Int16 = lbcAvailableMethods.SelectedIndex

                Dim Index2 As Int16
                'Add the selected items to the available list box
                For Index2 = 0 To .SelectedItems.Count - 1
                    If SelectionIndex >= 0 Then
                        lbcAvailableMethods.Items.Insert(SelectionIndex + 1, .SelectedItems(Index2))
                        SelectionIndex += 1
                    Else
                        lbcAvailableMethods.Items.Add(.SelectedItems(Index2))
                    End If
                Next

                'Remove all selected items from the chosen list box. Start from the end since
                'removing an item reduces the list.
                For Index = .SelectedIndices.Count - 1 To 0 Step -1
                    'Remove the selected item
                    .Items.RemoveAt(.SelectedIndices(Index))
                Next

                'End update
                .EndUpdate()
            End If
        End With
        UpdateButtons()

    End Sub

    Private Sub lbcChosenPlots_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbcChosenMethods.SelectedIndexChanged

        UpdateButtons()

    End Sub

    Private Sub lbcAvailablePlots_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbcAvailableMethods.SelectedIndexChanged

        UpdateButtons()

    End Sub

    Private Sub sbtnAvailableMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnAvailableMoveUp.Click

        Dim ItemIndex As Int16, strPlotName As String

        ItemIndex = lbcAvailableMethods.SelectedIndex
        ' Also stops when nothing is selected (-1). Removing the item and re-inserting it one
        ' place higher swaps it with the item above.
        If ItemIndex <= 0 Then Exit Sub

        'Get item name of selected item
        strPlotName = lbcAvailableMethods.Items(ItemIndex)

        'Remove that item from the list
        lbcAvailableMethods.Items.RemoveAt(ItemIndex)

        'Re-add it just above the currently selected item
        lbcAvailableMethods.Items.Insert(ItemIndex - 1, strPlotName)

        'Change selection to newly inserted item
        lbcAvailableMethods.SelectedIndex = ItemIndex - 1

    End Sub

    Private Sub sbtnAvailableMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnAvailableMoveDown.Click

        Dim ItemIndex As Int16, strPlotName As String

        ItemIndex = lbcAvailableMethods.SelectedIndex
        ' Relies on UpdateButtons to enable this only for a single selection that is not the last
        ' item.
        If ItemIndex >= lbcAvailableMethods.ItemCount - 1 Then Exit Sub

        'Get item name of selected item
        strPlotName = lbcAvailableMethods.Items(ItemIndex)

        'Remove that item from the list
        lbcAvailableMethods.Items.RemoveAt(ItemIndex)

        'Re-add it just below the currently selected item
        lbcAvailableMethods.Items.Insert(ItemIndex + 1, strPlotName)

        'Change selection to newly inserted item
        lbcAvailableMethods.SelectedIndex = ItemIndex + 1

    End Sub

    Private Sub sbtnChosenMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnChosenMoveUp.Click

        Dim ItemIndex As Int16, strPlotName As String

        ItemIndex = lbcChosenMethods.SelectedIndex
        ' Also stops when nothing is selected (-1). Removing the item and re-inserting it one
        ' place higher swaps it with the item above.
        If ItemIndex <= 0 Then Exit Sub

        'Get item name of selected item
        strPlotName = lbcChosenMethods.Items(ItemIndex)

        'Remove that item from the list
        lbcChosenMethods.Items.RemoveAt(ItemIndex)

        'Re-add it just above the currently selected item
        lbcChosenMethods.Items.Insert(ItemIndex - 1, strPlotName)

        'Change selection to newly inserted item
        lbcChosenMethods.SelectedIndex = ItemIndex - 1

    End Sub

    Private Sub sbtnChosenMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnChosenMoveDown.Click

        Dim ItemIndex As Int16, strPlotName As String

        ItemIndex = lbcChosenMethods.SelectedIndex
        ' Relies on UpdateButtons to enable this only for a single selection that is not the last
        ' item.
        If ItemIndex >= lbcChosenMethods.ItemCount - 1 Then Exit Sub

        'Get item name of selected item
        strPlotName = lbcChosenMethods.Items(ItemIndex)

        'Remove that item from the list
        lbcChosenMethods.Items.RemoveAt(ItemIndex)

        'Re-add it just below the currently selected item
        lbcChosenMethods.Items.Insert(ItemIndex + 1, strPlotName)

        'Change selection to newly inserted item
        lbcChosenMethods.SelectedIndex = ItemIndex + 1

    End Sub

    ''' <summary>
    ''' Restores a velocity of 33 (inside the spin edit's 0.01 to 100 range) and all five methods in
    ''' their listed order. The names below must match the lbcMethods items exactly.
    ''' </summary>
    Private Sub sbtnSetDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnSetDefaults.Click

        'Default settings.
        Dim strChosenMethods As String()

        'Set default fixed acoustic velocity
        seditMinimumAcceptedVelocity.EditValue = 33.0#

        'Split the chosen methods string into an array
        strChosenMethods = Split("Method A (Peak-Based Count)|Method B (Equally Spaced Collars)|Method C (Fixed Acoustic Velocity)|Method D (Nearest Data Point)|Method E (Average Acoustic Velocity)", "|")

        InitializeOptions(strChosenMethods)

        ' InitializeOptions clears both lists, so the button states must be recomputed afterwards.
        UpdateButtons()

    End Sub

End Class
