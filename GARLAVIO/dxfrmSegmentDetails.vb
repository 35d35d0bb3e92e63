Public Class dxfrmSegmentDetails
    ''' <summary>
    ''' The caller reads these results after the dialog returns OK; Hide keeps the instance alive
    ''' for that.
    ''' </summary>
    Friend StartTime As Date
    Friend EndTime As Date
    Friend TotalShots As Integer
    Friend DurationMinutes As Integer

    Dim MainControl As dxucUploadNewSchedule

    Public Sub New(ByRef dxuc As dxucUploadNewSchedule, ByVal strFunctionType As String, ByVal dateStart As Date)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MainControl = dxuc 'store scheduler to later facilitate removal (must occur before a MainWin.Add())
        ' StartTime must be set before AdjustEndTime, which measures from it.
        StartTime = dateStart
        DateEditSegmentStartTime.DateTime = StartTime
        AdjustEndTime()  'depends on date
        ' The function type must be one of the image key names set in InitializeComponent.
        pic.Image = imagesFunction.Images(strFunctionType)
        Me.Text = "Schedule - [" & strFunctionType & "]"
        Select Case strFunctionType
            Case "Add Segment..."

            Case "Insert Before..."
            Case "Edit Segment..."
        End Select
    End Sub

    Private Function WillFirmwareMathOverflowOccur(ByVal StartTime As Date, ByVal EndTime As Date) As Boolean
        'The Start Time, End Time and Shot Spacing define the Sequence Length,
        'which is being used by firmware to determine the number of shots that will
        'be taken.  That Firmware code will have a Mathematical Overflow error if
        'the Sequence Length is > 2 'billion', which will cause the Sequence to be 
        'cut short and NOT complete as requested by the user
        Dim lngSequenceLength As Long
        Dim lngShotSpacingSeconds As ULong
        Dim dateEndOverflow As Date
        Dim lngOverflowShotsCount As ULong
        Dim twoToThePower31MinusOne As ULong
        Dim intOverflowShotsCount As Integer
        Dim dblTemp As Double

        lngSequenceLength = CDec(DateDiff(DateInterval.Second, StartTime, EndTime))
        lngShotSpacingSeconds = seditShotSpacingMinutes.EditValue * 60

        'Firmware math definitions:
        'Number of Shots    = SequenceLength / ShotSpacing + 1  =>   ST = UTIME_T * 15 / (IT * 60) + 1
        'SequenceStart      = BaseT + (FirstTS+1) * ShotSpacing => SS = BT + (FST + 1) * IT * 60
        'EndOfShot          = SequenceStart + (NumberOfShots*ShotSpacing) => EOS = SS + (ST * IT * 60)
        'Sequence Length LCM is EndOfShot <= SequenceStart + SequenceLength (actually Sequence Length + 1)
        'UTIME_T = 32 bit unsigned integer that is 2^31 - 1 = 2,147,483,648 - 1 = 2,147,483,647

        'OverFlow condition:
        'EOS > UTIME_T in the firmware calculation / check code.

        'For example:
        'SS = SequenceStart (previously Sequence Length)
        'IT = Shot Spacing (user specified 'shot recovery time' other than 70 seconds)
        'ST = Segment Total Shots

        'Using the "NumberOfShots" formula above, we will determine (after recalculations) 
        'which SS, IT, and ST combinations will still allow the EOS to be <= UTIME_T.

        'Then we will recalculate a) the Shot Spacing (IT) per Shot, to generate a Same End Time for
        'the overall Segment, but be compatible with the current Firmware (to not generate EOS overflow).
        'And b) recalculate the 'LCM' EndOfShot fields based on the calulations above...

        'If UTIME_T containes any rounding or mathematical tolerance, please adjust either SequenceLength + 1 or
        'UTIME_T (the 2,147,483,647 result) to account for that so that the whole segment will complete in
        'all cases and the LCM function (DownLoadEvents , DownloadEventsWaitLog) will successfully exit normally.

        twoToThePower31MinusOne = Math.Pow(2, 31) - 1

        ' A zero length would divide by zero, so the full 2^31-1 is used; such a segment never
        ' reports overflow.
        If lngSequenceLength = 0 Then
            dblTemp = CDbl(twoToThePower31MinusOne)
        Else
            dblTemp = CDbl(twoToThePower31MinusOne) / CDbl(lngSequenceLength)
        End If
        intOverflowShotsCount = CInt(Math.Floor(dblTemp))
        lngOverflowShotsCount = intOverflowShotsCount * lngSequenceLength

        ' The segment would overflow when the shots that fit under 2^31-1 for this length, spaced
        ' this far apart, end before EndTime. A length of 1,000,000 s gives Floor(2147.48) = 2147
        ' shots; at 300 s spacing that is 644,100 s, short of the end, so True. The Min cap keeps
        ' a zero length from adding 2147483647 × spacing seconds.
        dateEndOverflow = DateAdd(DateInterval.Second, CDbl(Math.Min(CDec(twoToThePower31MinusOne), CDec(Math.Max(intOverflowShotsCount, 0)) * CDec(lngShotSpacingSeconds))), StartTime)

        If dateEndOverflow < EndTime Then
            WillFirmwareMathOverflowOccur = True
        Else
            WillFirmwareMathOverflowOccur = False
        End If

    End Function

    Private Function RecommendEndTime(ByVal StartTime As Date, ByVal EndTime As Date) As Date
        Dim lngShotSpacingSeconds As UInteger
        Dim dateTemp As Date

        lngShotSpacingSeconds = seditShotSpacingMinutes.EditValue
        dateTemp = EndTime
        Do While True
            ' Steps back one Shot Spacing in minutes per pass, so an end time already on the shot
            ' grid stays on it. The spacing is at least 1, so the loop always reaches StartTime.
            dateTemp = DateAdd(DateInterval.Minute, -lngShotSpacingSeconds, dateTemp)
            If dateTemp <= StartTime Then
                RecommendEndTime = StartTime
                Exit Function
            ElseIf WillFirmwareMathOverflowOccur(StartTime, dateTemp) = False Then
                RecommendEndTime = dateTemp
                Exit Function
            End If
        Loop
    End Function

    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        Dim ResponseDialogResult As Windows.Forms.DialogResult
        Dim dateEndNew As Date
        Dim MessageNotice As String        'text String to display in a MessageBox

        ' Recomputes from the current spinner values, since ParametersChanged only runs while the
        ' form is visible.
        AdjustEndTime()
        ' Val turns a non-numeric setting into 0, which is treated as firmware that needs the
        ' check.
        If Val(My.Settings.FirmwareVersionS2S) <= 9984 AndAlso _
                WillFirmwareMathOverflowOccur(StartTime, EndTime) Then
            'If this Firmware Version has Mathematical Overflow possibilities,
            'test if the current Segment Data (Start/End/Shot Spacing) definitions
            'could possibly generate an overflow.  If so, please set the End Time
            'to a valid time to prevent that overflow from occurring.
            dateEndNew = RecommendEndTime(StartTime, EndTime)
            MessageNotice = "There is a known Mathematical Overflow error with version " & vbCrLf & _
                            "00.27.00 (and earlier) of the S2S firmware.  With your current " & vbCrLf & _
                            "Schedule Segment settings, this overflow will occur before the " & vbCrLf & _
                            "Segment is completed and will disrupt the planned taking of " & vbCrLf & _
                            "shots." & vbCrLf & vbCrLf & _
                            "It is suggested that the Segment End Time be changed to the " & vbCrLf & _
                            "recommended value, in order to prevent this overflow error from " & vbCrLf & _
                            "occurring.  Alternately, you could Cancel the schedule upload " & vbCrLf & _
                            "and try increasing the Shot Spacing (minutes) - this would " & vbCrLf & _
                            "delay the occurrence of the overflow." & vbCrLf & vbCrLf & _
                            "Segment Start Time:  " & String.Format("{0:yyyy-MMM-dd    [HH:mm:ss]}", StartTime) & vbCrLf & vbCrLf & _
                            "Current Segment End Time:  " & String.Format("{0:yyyy-MMM-dd    [HH:mm:ss]}", EndTime) & vbCrLf & vbCrLf & _
                            "Recommended Segment End Time:  " & String.Format("{0:yyyy-MMM-dd    [HH:mm:ss]}", dateEndNew) & vbCrLf & vbCrLf & _
                            "Would you like to accept the Recommended Segment End Time?" & vbCrLf & vbCrLf

            ResponseDialogResult = DevExpress.XtraEditors.XtraMessageBox.Show(MessageNotice, _
                             "Upload New Schedule", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            Select Case ResponseDialogResult
                Case Windows.Forms.DialogResult.Yes
                    EndTime = dateEndNew
                    DurationMinutes = DateDiff(DateInterval.Minute, StartTime, EndTime)
                    TotalShots = (DurationMinutes \ seditShotSpacingMinutes.EditValue) + 1

                    ' Snaps the recommended end onto the shot grid the same way AdjustEndTime
                    ' does.
                    DurationMinutes = (TotalShots - 1) * seditShotSpacingMinutes.EditValue
                    EndTime = DateAdd(DateInterval.Minute, DurationMinutes, StartTime)
                    DateEditSegmentEndTime.DateTime = EndTime
                ' Keeps the end time the user chose, overflow included, and accepts the dialog.
                Case Windows.Forms.DialogResult.No

                Case Windows.Forms.DialogResult.Cancel
                    'Stop, don't continue this less than perfect Segment Data
                    Exit Sub
                Case Else

            End Select
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub AdjustEndTime()
        EndTime = DateAdd(DateInterval.Minute, seditDurationMinutes.EditValue, StartTime)
        EndTime = DateAdd(DateInterval.Hour, seditDurationHours.EditValue, EndTime)
        EndTime = DateAdd(DateInterval.Day, seditDurationDays.EditValue, EndTime)
        ' Months are added last and DateAdd clamps to the month's end, so the order matters: Jan
        ' 30 plus 2 days is Feb 1, then plus 1 month is Mar 1.
        EndTime = DateAdd(DateInterval.Month, seditDurationMonths.EditValue, EndTime)

        DurationMinutes = DateDiff(DateInterval.Minute, StartTime, EndTime)
        ' Integer division drops a partial spacing, so the end time is moved back to the last
        ' whole shot. A 60 minute duration at 7 minute spacing gives 60 \ 7 + 1 = 9 shots, ending
        ' 56 minutes after the start.
        TotalShots = (DurationMinutes \ seditShotSpacingMinutes.EditValue) + 1

        EndTime = DateAdd(DateInterval.Minute, (TotalShots - 1) * seditShotSpacingMinutes.EditValue, StartTime)
        DateEditSegmentEndTime.DateTime = EndTime
    End Sub

    Private Sub ParametersChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seditDurationMonths.EditValueChanged, seditDurationDays.EditValueChanged, seditShotSpacingMinutes.EditValueChanged, seditDurationMinutes.EditValueChanged, seditDurationHours.EditValueChanged
        ' While hidden, including during InitializeComponent, edits are not recomputed; the
        ' constructor and OK call AdjustEndTime themselves.
        If Me.Visible = True Then
            AdjustEndTime()
        End If
    End Sub

End Class
