''' <summary>
''' Dialog that lets the user pick and order methods from the master list lbcMethods and set the
''' starting seconds to ignore and the acoustic velocity limits, all stored in My.Settings. The
''' constructor splits the saved pipe-delimited method string and fills the Available and Chosen
''' lists through InitializeOptions. The add, remove and move handlers then shuffle items between
''' and within the two lists. Each of them calls UpdateButtons afterwards, so the buttons that are
''' enabled match the current selection and list sizes. OK joins the Chosen list back into a
''' pipe-delimited string and saves every value, while Cancel saves nothing; both hide the form and
''' set DialogResult.
''' </summary>
Public Class dxfrmInitialSpacingOptions


#Region " Private Members "

    ''' <summary>
    ''' Rebuilds both lists from scratch. A chosen name is kept, in the given order, only if
    ''' lbcMethods contains it, so unknown names are dropped. The check is against the master list,
    ''' not the Chosen list, so a name repeated in the input appears twice. Example: master A,B,C
    ''' and input C,X,A give Chosen C,A and Available B.
    ''' </summary>
    Private Sub InitializeOptions(ByVal strChosenMethods() As String)
        lbcAvailableMethods.Items.Clear()
        lbcChosenMethods.Items.Clear()

        Dim intChosenMethodsCounter As Short
        Dim intAvailableMethodsCounter As Short
        ' A Nothing array leaves Chosen empty, and every master entry then lands in Available.
        If Not strChosenMethods Is Nothing Then
            For intChosenMethodsCounter = 0 To strChosenMethods.Length - 1
                If Me.lbcMethods.Items.IndexOf(strChosenMethods(intChosenMethodsCounter)) >= 0 Then
                    Me.lbcChosenMethods.Items.Add(strChosenMethods(intChosenMethodsCounter))
                End If
            Next
        End If

        ' Available gets every master entry not already chosen, in master-list order, so each
        ' master name ends up in exactly one list.
        For intAvailableMethodsCounter = 0 To Me.lbcMethods.Items.Count - 1
            If Me.lbcChosenMethods.Items.IndexOf(Me.lbcMethods.Items.Item(intAvailableMethodsCounter)) < 0 Then
                Me.lbcAvailableMethods.Items.Add(Me.lbcMethods.Items.Item(intAvailableMethodsCounter))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Button rules, applied the same way to each list: Add or Remove needs at least one selected
    ''' item. Move up and move down need exactly one selected item that is not at the top or the
    ''' bottom. Add All or Remove All needs a non-empty list. Example: three items with index 2
    ''' selected enables move up and disables move down.
    ''' </summary>
    Private Sub UpdateButtons()
        If Me.lbcAvailableMethods.SelectedIndex >= 0 Then
            Me.sbtnAdd.Enabled = True
            If Me.lbcAvailableMethods.SelectedItems.Count <> 1 Then
                Me.sbtnAvailableMoveUp.Enabled = False
                Me.sbtnAvailableMoveDown.Enabled = False
            Else
                If Me.lbcAvailableMethods.SelectedIndex = 0 Then
                    Me.sbtnAvailableMoveUp.Enabled = False
                Else
                    Me.sbtnAvailableMoveUp.Enabled = True
                End If
                If Me.lbcAvailableMethods.SelectedIndex = Me.lbcAvailableMethods.ItemCount - 1 Then
                    Me.sbtnAvailableMoveDown.Enabled = False
                Else
                    Me.sbtnAvailableMoveDown.Enabled = True
                End If
            End If
        Else
            Me.sbtnAdd.Enabled = False
            Me.sbtnAvailableMoveUp.Enabled = False
            Me.sbtnAvailableMoveDown.Enabled = False
        End If
        If Me.lbcAvailableMethods.ItemCount > 0 Then
            Me.sbtnAddAll.Enabled = True
        Else
            Me.sbtnAddAll.Enabled = False
        End If

        If Me.lbcChosenMethods.SelectedIndex >= 0 Then
            Me.sbtnRemove.Enabled = True
            If Me.lbcChosenMethods.SelectedItems.Count <> 1 Then
                Me.sbtnChosenMoveUp.Enabled = False
                Me.sbtnChosenMoveDown.Enabled = False
            Else
                If Me.lbcChosenMethods.SelectedIndex = 0 Then
                    Me.sbtnChosenMoveUp.Enabled = False
                Else
                    Me.sbtnChosenMoveUp.Enabled = True
                End If
                If Me.lbcChosenMethods.SelectedIndex = Me.lbcChosenMethods.ItemCount - 1 Then
                    Me.sbtnChosenMoveDown.Enabled = False
                Else
                    Me.sbtnChosenMoveDown.Enabled = True
                End If
            End If
        Else
            Me.sbtnRemove.Enabled = False
            Me.sbtnChosenMoveUp.Enabled = False
            Me.sbtnChosenMoveDown.Enabled = False
        End If
        If Me.lbcChosenMethods.ItemCount > 0 Then
            Me.sbtnRemoveAll.Enabled = True
        Else
            Me.sbtnRemoveAll.Enabled = False
        End If
    End Sub

#End Region

#Region " Public Members "

    ''' <summary>
    ''' Loads the saved options into the controls; nothing is written back to the settings until OK
    ''' is pressed.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Dim strChosenMethods() As String = Split(My.Settings.SmartShotCount_InitialSpacingOptions_MethodsList, "|")

        ' The lists are filled before UpdateButtons because the button states depend on their
        ' contents.
        Me.InitializeOptions(strChosenMethods)
        Me.UpdateButtons()

        Me.seditIgnoreChartBeginningSeconds.EditValue = My.Settings.SmartShotCount_InitialSpacingOptions_IgnoreStartSeconds
        ' Setting Checked here goes through the CheckedChanged handlers at the end of the class,
        ' which enable or disable the matching velocity editors.
        Me.ceditEnforceAbsoluteAcousticVelocityLimits.Checked = My.Settings.SmartShotCount_InitialSpacingOptions_EnforceAbsoluteAcousticVelocityLimits
        Me.seditMinimumAcceptedVelocity.EditValue = My.Settings.SmartShotCount_InitialSpacingOptions_MinAbsoluteAcousticVelocityLimits
        Me.seditMaximumAcceptedVelocity.EditValue = My.Settings.SmartShotCount_InitialSpacingOptions_MaxAbsoluteAcousticVelocityLimits
        Me.ceditEnforceAverageAcousticVelocityLimits.Checked = My.Settings.SmartShotCount_InitialSpacingOptions_EnforceAverageAcousticVelocityLimits
        Me.seditAverageVelocityTolerance.EditValue = My.Settings.SmartShotCount_InitialSpacingOptions_AverageAcousticVelocityVariancePercentage

    End Sub

#End Region

#Region " Form Events "

    ''' <summary>
    ''' Saves all options and keeps the form alive by hiding it, so the caller can still read
    ''' DialogResult and the controls.
    ''' </summary>
    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click

        Dim strMethods As String = ""
        Dim intPlotCounter As Short
        ' Builds a pipe-delimited string with no trailing separator, the same format the
        ' constructor splits. Example: Chosen A,B,C gives "A|B|C". An empty Chosen list saves an
        ' empty string.
        If Me.lbcChosenMethods.ItemCount > 0 Then
            ' Stops one item short so that the last item can be appended without a following "|".
            For intPlotCounter = 0 To Me.lbcChosenMethods.ItemCount - 2
                strMethods &= Me.lbcChosenMethods.Items.Item(intPlotCounter) & "|"
            Next
            strMethods &= Me.lbcChosenMethods.Items.Item(Me.lbcChosenMethods.ItemCount - 1)
        End If
        My.Settings.SmartShotCount_InitialSpacingOptions_MethodsList = strMethods

        ' CSng converts the editor values to Single before they are stored.
        My.Settings.SmartShotCount_InitialSpacingOptions_IgnoreStartSeconds = CSng(Me.seditIgnoreChartBeginningSeconds.EditValue)
        My.Settings.SmartShotCount_InitialSpacingOptions_EnforceAbsoluteAcousticVelocityLimits = Me.ceditEnforceAbsoluteAcousticVelocityLimits.Checked
        My.Settings.SmartShotCount_InitialSpacingOptions_MinAbsoluteAcousticVelocityLimits = CSng(Me.seditMinimumAcceptedVelocity.EditValue)
        My.Settings.SmartShotCount_InitialSpacingOptions_MaxAbsoluteAcousticVelocityLimits = CSng(Me.seditMaximumAcceptedVelocity.EditValue)
        My.Settings.SmartShotCount_InitialSpacingOptions_EnforceAverageAcousticVelocityLimits = Me.ceditEnforceAverageAcousticVelocityLimits.Checked
        My.Settings.SmartShotCount_InitialSpacingOptions_AverageAcousticVelocityVariancePercentage = CSng(Me.seditAverageVelocityTolerance.EditValue)

        ' Without Save the new values would last only for the current run.
        My.Settings.Save()

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Leaves My.Settings untouched; list edits made in the dialog stay only in the controls.
    ''' </summary>
    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Moves every Available item into Chosen. If a Chosen item is selected, the items are inserted
    ''' right after it, and the insert point moves forward each time so that their order is kept.
    ''' Example: Chosen X,Y with X selected and Available A,B gives X,A,B,Y. With no selection the
    ''' items are appended.
    ''' </summary>
    Private Sub sbtnAddAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnAddAll.Click

        With Me.lbcAvailableMethods
            ' With nothing to move, the handler only refreshes the buttons.
            If .ItemCount = 0 Then
                Me.UpdateButtons()
                Exit Sub
            End If

            .BeginUpdate()

            Dim intSelectedIndex As Short = Me.lbcChosenMethods.SelectedIndex
            Dim intCounter As Short
            For intCounter = 0 To .ItemCount - 1
                If intSelectedIndex >= 0 Then
                    Me.lbcChosenMethods.Items.Insert(intSelectedIndex + 1, .Items.Item(intCounter))
                    intSelectedIndex += 1
                Else
                    Me.lbcChosenMethods.Items.Add(.Items.Item(intCounter))
                End If
            Next

            ' The source is emptied only after every item has been copied, because the loop reads
            ' it by index.
            .Items.Clear()
            .EndUpdate()
        End With

        Me.UpdateButtons()

    End Sub

    ''' <summary>
    ''' Mirror of Add All: moves every Chosen item back into Available. The items go after the
    ''' selected Available item in order, or at the end if no item there is selected.
    ''' </summary>
    Private Sub sbtnRemoveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnRemoveAll.Click

        With Me.lbcChosenMethods
            If .ItemCount = 0 Then
                Me.UpdateButtons()
                Exit Sub
            End If

            .BeginUpdate()

            Dim intSelectedIndex As Short = Me.lbcAvailableMethods.SelectedIndex
            Dim intCounter As Short
            For intCounter = 0 To .ItemCount - 1
                If intSelectedIndex >= 0 Then
                    Me.lbcAvailableMethods.Items.Insert(intSelectedIndex + 1, .Items.Item(intCounter))
                    intSelectedIndex += 1
                Else
                    Me.lbcAvailableMethods.Items.Add(.Items.Item(intCounter))
                End If
            Next

            .Items.Clear()
            .EndUpdate()
        End With

        Me.UpdateButtons()

    End Sub

    ''' <summary>
    ''' Moves only the selected Available items into Chosen. They go after the selected Chosen item,
    ''' or at the end, in SelectedItems order.
    ''' </summary>
    Private Sub sbtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnAdd.Click

        With Me.lbcAvailableMethods
            If .SelectedItems.Count = 0 Then
                Me.UpdateButtons()
                Exit Sub
            End If

            .BeginUpdate()

            ' Only Chosen changes during the copy loop, so the selection in Available stays valid
            ' until the removal loop.
            Dim intSelectedIndex As Short = Me.lbcChosenMethods.SelectedIndex
            Dim intCounter As Short
            For intCounter = 0 To .SelectedItems.Count - 1
                If intSelectedIndex >= 0 Then
                    Me.lbcChosenMethods.Items.Insert(intSelectedIndex + 1, .SelectedItems(intCounter))
                    intSelectedIndex += 1
                Else
                    Me.lbcChosenMethods.Items.Add(.SelectedItems(intCounter))
                End If
            Next

            ' Removes items from the highest selected index down, so that each removal leaves the
            ' lower indices still to be removed in place.
            For intCounter = .SelectedIndices.Count - 1 To 0 Step -1
                .Items.RemoveAt(.SelectedIndices(intCounter))
            Next

            .EndUpdate()
        End With

        Me.UpdateButtons()

    End Sub

    ''' <summary>
    ''' Mirror of Add for the Chosen list: the selected items return to Available, after its
    ''' selected item or at the end.
    ''' </summary>
    Private Sub sbtnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnRemove.Click

        With Me.lbcChosenMethods
            If .SelectedItems.Count = 0 Then
                Me.UpdateButtons()
                Exit Sub
            End If

            .BeginUpdate()

            Dim intSelectedIndex As Short = Me.lbcAvailableMethods.SelectedIndex

            Dim intCounter As Short
            For intCounter = 0 To .SelectedItems.Count - 1
                If intSelectedIndex >= 0 Then
                    Me.lbcAvailableMethods.Items.Insert(intSelectedIndex + 1, .SelectedItems(intCounter))
                    intSelectedIndex += 1
                Else
                    Me.lbcAvailableMethods.Items.Add(.SelectedItems(intCounter))
                End If
            Next
            ' Works backwards for the same reason as in Add: removing from the top down would
            ' shift the remaining indices.
            For intCounter = .SelectedIndices.Count - 1 To 0 Step -1
                .Items.RemoveAt(.SelectedIndices(intCounter))
            Next

            .EndUpdate()
        End With

        Me.UpdateButtons()

    End Sub


    ''' <summary>
    ''' Selection changes in either list only refresh the button states.
    ''' </summary>
    Private Sub lbcChosenPlots_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbcChosenMethods.SelectedIndexChanged

        Me.UpdateButtons()

    End Sub

    Private Sub lbcAvailablePlots_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbcAvailableMethods.SelectedIndexChanged

        Me.UpdateButtons()

    End Sub

    ''' <summary>
    ''' Swaps the single selected item with the one above it by removing it and reinserting it one
    ''' slot earlier. Example: index 2 goes to 1. It is then reselected so that it stays highlighted
    ''' and the buttons follow the new position.
    ''' </summary>
    Private Sub sbtnAvailableMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnAvailableMoveUp.Click

        Dim intSelectedIndex As Short = Me.lbcAvailableMethods.SelectedIndex
        ' The guard keeps the top item from moving; UpdateButtons also disables this button in
        ' that case.
        If intSelectedIndex > 0 Then
            Dim strMethod As String = Me.lbcAvailableMethods.Items.Item(intSelectedIndex)
            Me.lbcAvailableMethods.Items.RemoveAt(intSelectedIndex)
            Me.lbcAvailableMethods.Items.Insert(intSelectedIndex - 1, strMethod)
            Me.lbcAvailableMethods.SelectedIndex = intSelectedIndex - 1
        End If

    End Sub

    ''' <summary>
    ''' Moves the selected item one slot down. The button is enabled only when a single item is
    ''' selected and it is not the last one.
    ''' </summary>
    Private Sub sbtnAvailableMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnAvailableMoveDown.Click

        Dim intSelectedIndex As Short = Me.lbcAvailableMethods.SelectedIndex
        If intSelectedIndex < Me.lbcAvailableMethods.ItemCount - 1 Then
            Dim strMethods As String = Me.lbcAvailableMethods.Items.Item(intSelectedIndex)
            Me.lbcAvailableMethods.Items.RemoveAt(intSelectedIndex)
            Me.lbcAvailableMethods.Items.Insert(intSelectedIndex + 1, strMethods)
            Me.lbcAvailableMethods.SelectedIndex = intSelectedIndex + 1
        End If

    End Sub

    ''' <summary>
    ''' Same remove-and-reinsert swap as the Available list's move up, applied to the Chosen list,
    ''' whose order is the order saved on OK.
    ''' </summary>
    Private Sub sbtnChosenMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnChosenMoveUp.Click

        Dim intSelectedIndex As Short = Me.lbcChosenMethods.SelectedIndex
        If intSelectedIndex > 0 Then
            Dim strMethods As String = Me.lbcChosenMethods.Items.Item(intSelectedIndex)
            Me.lbcChosenMethods.Items.RemoveAt(intSelectedIndex)
            Me.lbcChosenMethods.Items.Insert(intSelectedIndex - 1, strMethods)
            Me.lbcChosenMethods.SelectedIndex = intSelectedIndex - 1
        End If

    End Sub

    ''' <summary>
    ''' Moves the single selected Chosen item one slot down and reselects it. The guard stops the
    ''' last item from moving.
    ''' </summary>
    Private Sub sbtnChosenMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnChosenMoveDown.Click

        Dim intSelectedIndex As Short = Me.lbcChosenMethods.SelectedIndex
        If intSelectedIndex < Me.lbcChosenMethods.ItemCount - 1 Then
            Dim strMethods As String = Me.lbcChosenMethods.Items.Item(intSelectedIndex)
            Me.lbcChosenMethods.Items.RemoveAt(intSelectedIndex)
            Me.lbcChosenMethods.Items.Insert(intSelectedIndex + 1, strMethods)
            Me.lbcChosenMethods.SelectedIndex = intSelectedIndex + 1
        End If

    End Sub

    ''' <summary>
    ''' Resets the controls to fixed defaults without saving them; OK is still needed to store them.
    ''' </summary>
    Private Sub sbtnSetDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnSetDefaults.Click

        Me.seditIgnoreChartBeginningSeconds.EditValue = 0.5
        Me.ceditEnforceAbsoluteAcousticVelocityLimits.Checked = True
        Me.seditMinimumAcceptedVelocity.EditValue = 25.0
        Me.seditMaximumAcceptedVelocity.EditValue = 50.0
        Me.ceditEnforceAverageAcousticVelocityLimits.Checked = False
        Me.seditAverageVelocityTolerance.EditValue = 15.0

        ' The two default method names go through InitializeOptions, so each is kept only if
        ' lbcMethods contains it.
        Dim strDefaultMethods() As String = Split("Method 1: Equally Spaced Collars criterion turned OFF|Method 2: Snap-To Nearest Peak criterion turned OFF", "|")
        Me.InitializeOptions(strDefaultMethods)
        Me.UpdateButtons()

    End Sub

#End Region

    ''' <summary>
    ''' The minimum and maximum velocity editors are usable only while the absolute-limit check box
    ''' is ticked.
    ''' </summary>
    Private Sub ceditEnforceAbsoluteAcousticVelocityLimits_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditEnforceAbsoluteAcousticVelocityLimits.CheckedChanged

        Me.seditMinimumAcceptedVelocity.Enabled = Me.ceditEnforceAbsoluteAcousticVelocityLimits.Checked
        Me.seditMaximumAcceptedVelocity.Enabled = Me.ceditEnforceAbsoluteAcousticVelocityLimits.Checked

    End Sub

    ''' <summary>
    ''' The average velocity tolerance editor is usable only while the average-limit check box is
    ''' ticked.
    ''' </summary>
    Private Sub ceditEnforceAverageAcousticVelocityLimits_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditEnforceAverageAcousticVelocityLimits.CheckedChanged

        Me.seditAverageVelocityTolerance.Enabled = Me.ceditEnforceAverageAcousticVelocityLimits.Checked

    End Sub
End Class
