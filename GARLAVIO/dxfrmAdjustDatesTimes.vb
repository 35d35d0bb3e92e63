Imports System
Imports System.Drawing.SystemIcons
Imports System.Windows.Forms
Imports DevExpress.XtraEditors.Controls

''' <summary>
''' Dialog for shifting shot date-times. Before showing it, the caller sets sampleShotDateTime,
''' sampleShotFileName and strCleanUWI. Afterwards it reads DialogResult and TotalAdjustmentSeconds.
''' </summary>
Public Class dxfrmAdjustDatesTimes
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Measured on the sample shot only, so year and month offsets become that shot's seconds. For
    ''' example, +1 month from 2010-Jan-15 is 31 days, or 2678400 seconds. The DST choices give
    ''' +3600 or -3600.
    ''' </summary>
    Friend TotalAdjustmentSeconds As Double 'contains the total seconds the user wants to adjust the shot-dae-times

    Friend sampleShotDateTime As Date 'we store a copy of one shot's original date-time here
    Friend sampleShotFileName As String 'we store a copy of one shot's original file name here

    Friend minDateTime As Date 'the earliest shot-date-time of the selected shots 
    Friend maxDateTime As Date 'the latest shot-date-time of the selected shots 
    Friend strCleanUWI As String

    ''' <summary>
    ''' These bounds are checked only against the sample shot's adjusted value.
    ''' </summary>
    Private MinimumAllowableDate As Date 'the earliest allowable date/time (taken from the srs database)
    Private MaximumAllowableDate As Date 'the latest allowable date/time 
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ' Srs 8.x database takes Julian Day Numbers (decimal) as acceptable dates-times - the smallest of these decimals is 0.0000000000 
        ' - this equates to a date of minus 4713 Jan 1st at midday or 01 January 2006 12:00 A.M. (if we are talking about non-negative dates only) - any earlier will screw up the Julian Day Numbers
        ' Search the web for discussions about Julian Day Numbers for a better understanding about why there could possibly be a problem with dates before JDN = 0.0000000000
        MinimumAllowableDate = New DateTime(2006, 1, 1) 'Srs8.x databases cannot be set to dates before this.

        ' - the largest of these is 9999999999.99999 - that's a date of Late November 31696, but due to the nature of Julian Day Numbers (to find out more
        ' do some research on the subject)) the maximum date that the Srs8.x database can store is Tuesday, December 31, 5492 09:46:39 PM for the least significant value 0.0000000000 (01 January 2006 12:00 AM)
        MaximumAllowableDate = DateAdd(DateInterval.Second, 15, MaximumAllowableDate) 'need to do this quirk to get the maximum number of seconds to np the max number of minutes
        ' The maximum is the minimum date plus a fixed number of minutes. Both bounds must be
        ' assigned before the warning text below reads them.
        MaximumAllowableDate = DateAdd(DateInterval.Minute, 71582788, New DateTime(2006, 1, 1)) 'that is, temporarily first add the maximum number of minutes before adding the seconds


        ' The warning text is built once here, so later changes to the bounds won't show in it.
        lcWarning.Text = String.Format("The earliest valid Date-Time is {0:yyyy-MMM-dd  HH:mm:ss}, while the latest allowable Date-Time is {1:yyyy-MMM-dd  HH:mm:ss}.", MinimumAllowableDate, MaximumAllowableDate)
        lcWarning.Text &= ".  Your current settings would cause one, or more, of the SELECTED Shot Date-Time values to extend beyond these boundaries. "
        lcWarning.Text &= "You will need to change your settings before you can proceed." & vbCrLf & vbCrLf
    End Sub

    ''' <summary>
    ''' Recomputes the preview, the warning, the OK button's state and TotalAdjustmentSeconds. In
    ''' the two DST modes the custom spin values are ignored.
    ''' </summary>
    Friend Sub PreviewResults()

        'Displays the effect of adjusting a single shot of the selected shots by the amount selected by the user

        Dim adjustedShotDateTime As DateTime = sampleShotDateTime
        ' These keys must match the RadioGroupItem values set in the designer. Any other key falls
        ' to Case Else and is handled as Custom.
        Select Case rgAdjustmentType.EditValue
            Case "STtoDST"
                gcCustomDateTimeAdjustment.Enabled = False 'suspend the availability of this Case when this is not the selected subcase
                adjustedShotDateTime = DateAdd(DateInterval.Hour, 1, sampleShotDateTime) '"Standard Time -> Daylight Savings Time (+1 Hour)"
            Case "DSTtoST"
                gcCustomDateTimeAdjustment.Enabled = False 'suspend the availability of this Case when this is not the selected subcase
                adjustedShotDateTime = DateAdd(DateInterval.Hour, -1, sampleShotDateTime) '"Daylight Savings Time -> Standard Time (-1 Hour)"
            Case Else
                gcCustomDateTimeAdjustment.Enabled = True ' reinstate the availability of this Case when it is the selected subcase
                ' Any direction value other than "Forward" is treated as backward.
                If rgAdjustmentDirection.EditValue = "Forward" Then
                    ' The order matters because adding months clamps to the month's end.
                    ' 2010-Jan-30 plus 1 month gives Feb-28, and plus 1 day then gives Mar-01.
                    ' Adding the day first would end on Feb-28.
                    adjustedShotDateTime = DateAdd(DateInterval.Year, CDbl(seditYears.Value), sampleShotDateTime)
                    adjustedShotDateTime = DateAdd(DateInterval.Month, CDbl(seditMonths.Value), adjustedShotDateTime)
                    adjustedShotDateTime = DateAdd(DateInterval.Day, CDbl(seditDays.Value), adjustedShotDateTime)
                    adjustedShotDateTime = DateAdd(DateInterval.Hour, CDbl(seditHours.Value), adjustedShotDateTime)
                    adjustedShotDateTime = DateAdd(DateInterval.Minute, CDbl(seditMinutes.Value), adjustedShotDateTime)
                    adjustedShotDateTime = DateAdd(DateInterval.Second, CDbl(seditSeconds.Value), adjustedShotDateTime)
                Else
                    ' Each field is negated and applied in the same order as the forward case.
                    adjustedShotDateTime = DateAdd(DateInterval.Year, CDbl(-1 * seditYears.Value), sampleShotDateTime)
                    adjustedShotDateTime = DateAdd(DateInterval.Month, CDbl(-1 * seditMonths.Value), adjustedShotDateTime)
                    adjustedShotDateTime = DateAdd(DateInterval.Day, CDbl(-1 * seditDays.Value), adjustedShotDateTime)
                    adjustedShotDateTime = DateAdd(DateInterval.Hour, CDbl(-1 * seditHours.Value), adjustedShotDateTime)
                    adjustedShotDateTime = DateAdd(DateInterval.Minute, CDbl(-1 * seditMinutes.Value), adjustedShotDateTime)
                    adjustedShotDateTime = DateAdd(DateInterval.Second, CDbl(-1 * seditSeconds.Value), adjustedShotDateTime)
                End If

        End Select


        'Check that the calculated date-times lie within the limits of the Srs8.x database  - don't allow the user to procees until this condition is met
        If (adjustedShotDateTime < MinimumAllowableDate) Or (adjustedShotDateTime > MaximumAllowableDate) Then
            lcWarning.Visible = True
            ' sbtnOK_Click relies on this flag to decide whether to accept.
            sbtnOK.Enabled = False
        Else
            lcWarning.Visible = False
            sbtnOK.Enabled = True
        End If

        'calculate the amount of time that will be added (or subtracted) by these settings 
        TotalAdjustmentSeconds = DateDiff(DateInterval.Second, sampleShotDateTime, adjustedShotDateTime)

        'Show the user the effect of the selected adjustment on the chosen sample shot date-time
        lcShotDateTimeBefore.Text = String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", sampleShotDateTime) 'this should show the current value
        lcShotDateTimeAfter.Text = String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", adjustedShotDateTime) 'this should show the new value

        'also show the user the effect this will have on the shot's file name
        lcShotFileNameBefore.Text = sampleShotFileName 'this should show the current value of the selected sample shot
        ' Produces strCleanUWI followed by " - 2010-Jan-30 [14_05_09].nrt". The month abbreviation
        ' follows the current culture.
        lcShotFileNameAfter.Text = strCleanUWI & String.Format(" - {0:yyyy-MMM-dd} [{1:HH_mm_ss}]", adjustedShotDateTime, adjustedShotDateTime) & ".nrt" 'this should show the new value of the selected sample shot

    End Sub

    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' Hide leaves the form's fields readable by the caller after ShowDialog returns.
        Me.Hide()
    End Sub

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        ' Re-checks the current settings, so OK is returned only while they are in range.
        PreviewResults()
        If sbtnOK.Enabled Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Hide()
        End If
    End Sub

    Private Sub ceditChangeFileNames_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceditChangeFileNames.CheckedChanged

        gcPreviewFileName.Enabled = ceditChangeFileNames.Checked 'if the user does not want us to change file names then disable this group - otherwise enable it
        gcPreviewFileName.Visible = ceditChangeFileNames.Checked 'if the user does not want us to change file names then hide this group - otherwise show it

    End Sub

    ''' <summary>
    ''' The Visible guard skips previews until the form is shown and the sample values have been
    ''' set.
    ''' </summary>
    Private Sub rgAdjustmentDirection_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgAdjustmentDirection.EditValueChanged
        'Property EditValueChanged may cause this method to be invoked BEFORE standard .NET event "objects_event ... handles objects_event" sub call (so this condition check protects from false initializations) 
        If Not Me.Visible Then Exit Sub

        'User has elected to choose forwards or backwards - proceed to update UI result
        PreviewResults()
    End Sub

    Private Sub SpinBox_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seditYears.EditValueChanged, seditMonths.EditValueChanged, seditDays.EditValueChanged, seditHours.EditValueChanged, seditMinutes.EditValueChanged, seditSeconds.EditValueChanged
        'Property EditValueChanged may cause this method to be invoked BEFORE standard .NET event "objects_event ... handles objects_event" sub call (so this condition check protects from false initializations) 
        If Not Me.Visible Then Exit Sub

        'the user has entered a new number for one of the properties - update UI result
        PreviewResults()
    End Sub

    Private Sub rgAdjustmentType_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rgAdjustmentType.EditValueChanged
        'Property EditValueChanged may cause this method to be invoked BEFORE standard .NET event "objects_event ... handles objects_event" sub call (so this condition check protects from false initializations) 
        If Not Me.Visible Then Exit Sub

        'Update this UI result
        PreviewResults()
    End Sub

    ''' <summary>
    ''' This fires before the new value is committed, so Value still holds the old number here. The
    ''' EditValueChanged handler then previews again with the new value. This handler has no Visible
    ''' guard.
    ''' </summary>
    Private Sub SpinBox_EditValueChanging(ByVal sender As Object, ByVal e As ChangingEventArgs) Handles seditYears.EditValueChanging, seditMonths.EditValueChanging, seditDays.EditValueChanging, seditHours.EditValueChanging, seditMinutes.EditValueChanging, seditSeconds.EditValueChanging
        'the user has changed one of the properties - update the UI result
        PreviewResults()
    End Sub


End Class
