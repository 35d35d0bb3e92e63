''' <summary>
''' A dialog for choosing which data columns to erase: the user ticks check boxes and the result
''' comes back through DialogResult, with OK or Cancel. Both buttons hide the form rather than close
''' it, so the instance and the state of its boxes survive after it is dismissed. A single
''' CheckedChanged handler keeps the dependencies between boxes. Ticking certain boxes forces
''' dependent boxes on and makes them read-only. Unticking a box releases a lock only when no other
''' box that holds the same lock is still ticked. OK is refused until at least one check box is
''' ticked.
''' </summary>
Public Class dxfrmEraseColumnContents

    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click

        ' Cancel is reported only through DialogResult; none of the check boxes are cleared, so
        ' they keep whatever the user ticked.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()

    End Sub

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click

        Dim bAny As Boolean = False
        ' Only direct children of the form are scanned, so a check box placed inside a panel or
        ' group control would not count here.
        For Each ctl As Control In Me.Controls
            ' The match is on the exact type name, so a class derived from CheckEdit would not be
            ' recognised.
            If ctl.GetType.ToString = "DevExpress.XtraEditors.CheckEdit" Then
                Dim ceditCtl As DevExpress.XtraEditors.CheckEdit = CType(ctl, DevExpress.XtraEditors.CheckEdit)
                If ceditCtl.Checked = True Then
                    bAny = True
                    ' One ticked box is enough, so the scan stops at the first one found.
                    Exit For
                End If
            End If
        Next
        ' With nothing ticked, the form stays open and DialogResult is left untouched, so the
        ' dialog cannot return OK with an empty selection.
        If bAny = False Then
            DevExpress.XtraEditors.XtraMessageBox.Show("Please select at least one column to empty!", _
                                                       "Erase Column Contents", _
                                                       MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Every listed box shares this handler and is told apart by its caption text, so renaming a
    ''' caption in the designer silently drops its rule.
    ''' </summary>
    Private Sub AnyCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                    Handles ceditStartOfData.CheckedChanged, _
                                           ceditFluidKick.CheckedChanged, _
                                           ceditTenCollarSpacingStart.CheckedChanged, _
                                           ceditTenCollarSpacingEnd.CheckedChanged, _
                                           ceditFixedCalliperCount.CheckedChanged, _
                                           ceditRollingCalliperCount.CheckedChanged, _
                                           ceditAcousticVelocityCount.CheckedChanged, _
                                           ceditManuallyEnteredCount.CheckedChanged, _
                                           ceditManuallyEnteredPressure.CheckedChanged, _
                                           ceditNotes.CheckedChanged, _
                                           ceditPeakBasedCount.CheckedChanged, _
                                           ceditEventBasedCount.CheckedChanged, _
                                           ceditEventLocation.CheckedChanged, _
                                           ceditEventName.CheckedChanged, _
                                           ceditEventDepth.CheckedChanged, _
                                           ceditEventJointCount.CheckedChanged, _
                                           ceditADDConfidenceLevel.CheckedChanged, _
                                           ceditADDSpreadUniformity.CheckedChanged, _
                                           ceditADDAverageHits.CheckedChanged, _
                                           ceditADDSpacingCoverage.CheckedChanged, _
                                           ceditADDCount.CheckedChanged, _
                                           ceditTubingPressure.CheckedChanged, _
                                           ceditStrokeLength.CheckedChanged, _
                                           ceditPumpingSpeed.CheckedChanged, _
                                           ceditPumpSpeed.CheckedChanged

        Dim cedit As DevExpress.XtraEditors.CheckEdit = CType(sender, DevExpress.XtraEditors.CheckEdit)
        Select Case cedit.Text
            ' SMART-SHOT COUNT carries the four ADD detail boxes with it in both directions, but
            ' it never locks them, so they can still be changed one by one afterwards.
            Case "SMART-SHOT COUNT"
                If cedit.Checked = True Then
                    ceditADDSpacingCoverage.Checked = True
                    ceditADDAverageHits.Checked = True
                    ceditADDSpreadUniformity.Checked = True
                    ceditADDConfidenceLevel.Checked = True
                Else
                    ceditADDSpacingCoverage.Checked = False
                    ceditADDAverageHits.Checked = False
                    ceditADDSpreadUniformity.Checked = False
                    ceditADDConfidenceLevel.Checked = False
                End If

            ' Either event box forces EVENT-BASED COUNT on and locks it, so that column is always
            ' erased along with the event columns.
            Case "EVENT LOCATION", "EVENT JOINT COUNT"
                If cedit.Checked = True Then
                    ceditEventBasedCount.Checked = True
                    ceditEventBasedCount.Properties.ReadOnly = True
                Else
                    ' EVENT-BASED COUNT is also locked by the other event box, START OF DATA and
                    ' FLUID KICK, so it is unlocked only when all of them are clear.
                    If ceditFluidKick.Checked = False And _
                        ceditStartOfData.Checked = False And _
                        ceditEventLocation.Checked = False And _
                        ceditEventJointCount.Checked = False Then
                        ceditEventBasedCount.Properties.ReadOnly = False
                    End If
                End If

            ' START OF DATA and FLUID KICK each force all seven count columns on and lock them.
            Case "START OF DATA", "FLUID KICK"
                If cedit.Checked = True Then
                    ceditFixedCalliperCount.Checked = True
                    ceditRollingCalliperCount.Checked = True
                    ceditAcousticVelocityCount.Checked = True
                    ceditManuallyEnteredCount.Checked = True
                    ceditPeakBasedCount.Checked = True
                    ceditEventBasedCount.Checked = True
                    ceditADDCount.Checked = True
                    ceditFixedCalliperCount.Properties.ReadOnly = True
                    ceditRollingCalliperCount.Properties.ReadOnly = True
                    ceditAcousticVelocityCount.Properties.ReadOnly = True
                    ceditManuallyEnteredCount.Properties.ReadOnly = True
                    ceditPeakBasedCount.Properties.ReadOnly = True
                    ceditEventBasedCount.Properties.ReadOnly = True
                    ceditADDCount.Properties.ReadOnly = True
                Else
                    ' If the other box of this pair is still ticked, every lock stays as it is.
                    If ceditStartOfData.Checked = False And _
                        ceditFluidKick.Checked = False Then

                        ' Unlocking only clears ReadOnly, so the count boxes stay ticked until the
                        ' user unticks them.
                        ceditRollingCalliperCount.Properties.ReadOnly = False
                        ceditAcousticVelocityCount.Properties.ReadOnly = False
                        ceditManuallyEnteredCount.Properties.ReadOnly = False
                        ceditPeakBasedCount.Properties.ReadOnly = False
                        ' EVENT-BASED COUNT also depends on the event boxes, so it is freed only
                        ' if neither of those is ticked.
                        If ceditEventLocation.Checked = False And _
                            ceditEventJointCount.Checked = False Then
                            ceditEventBasedCount.Properties.ReadOnly = False
                        End If
                        ceditADDCount.Properties.ReadOnly = False

                        ' For example, tick START OF DATA and TEN COLLAR SPACING START, then
                        ' untick START OF DATA. Every count column is unlocked except FIXED
                        ' CALLIPER COUNT, which stays read-only until TEN COLLAR SPACING START is
                        ' also cleared.
                        If ceditTenCollarSpacingStart.Checked = False And _
                        ceditTenCollarSpacingEnd.Checked = False Then

                            ceditFixedCalliperCount.Properties.ReadOnly = False
                        End If

                    End If
                End If

            ' Either TEN COLLAR SPACING box forces FIXED CALLIPER COUNT on and locks it.
            Case "TEN COLLAR SPACING START", "TEN COLLAR SPACING END"
                If cedit.Checked = True Then
                    ceditFixedCalliperCount.Checked = True
                    ceditFixedCalliperCount.Properties.ReadOnly = True
                Else
                    If ceditTenCollarSpacingStart.Checked = False And _
                        ceditTenCollarSpacingEnd.Checked = False Then

                        ' FIXED CALLIPER COUNT is also locked by START OF DATA and FLUID KICK, so
                        ' it stays read-only while either of them is ticked.
                        If ceditStartOfData.Checked = False And _
                            ceditFluidKick.Checked = False Then

                            ceditFixedCalliperCount.Properties.ReadOnly = False
                        End If
                    End If
                End If
        End Select

    End Sub

End Class
