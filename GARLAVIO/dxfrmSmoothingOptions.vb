''' <summary>
''' Dialog for editing smoothing parameters: fit order, sigma at the window end, the four
''' window-size and fit-point minimums, and a force-equal flag. The form stores no values itself;
''' the editors hold them. OK and Cancel set the dialog result and hide the form, so the caller
''' reads the editors after showing it. Load fills the help text, and Restore Defaults overwrites
''' the editors with fixed values.
''' </summary>
Public Class dxfrmSmoothingOptions

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        ' Hide keeps the form and its editors alive, so once the result is OK the caller can still
        ' read the entered values.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub

    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        ' Cancel follows the same path as OK, and only the result differs, which tells the caller
        ' to ignore the editor values.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The help text gives a worked case. Inputs from 0.5 to 10.0 span 9.5, and a window fraction
    ''' of 0.5 makes that 4.75. A window centred on 5.0 then covers 2.625 to 7.375 and holds no
    ''' points until the point-count minimums enlarge it.
    ''' </summary>
    Private Sub dxfrmSmoothingOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' set help text
        Me.meditHelp.Text = "Four properties together define the ‘window size’ - this is the range / number of points, around the point currently being smoothed, that is used to arrive at the smoothed value." & vbCrLf & vbCrLf & _
        "   (1) MinWindowSizeFraction" & vbCrLf & vbCrLf & _
        "   (2) MinWindowSizeRange" & vbCrLf & vbCrLf & _
        "   (3) MinFitPointsFraction" & vbCrLf & vbCrLf & _
        "   (4) MinFitPointsCount" & vbCrLf & vbCrLf & _
        "All these values default to 0, and then you change whichever you want.  Note that, by default, the minimum number of points equals the (FitOrder + 1)." & vbCrLf & vbCrLf & _
        "When a point is calculated and the software is deciding which input points to use in the fit, it would take the following steps:" & vbCrLf & vbCrLf & _
        "   (Consider a set of input points whose X values are [0.5, 2.0, 8.0, 9.0, 10.0])" & vbCrLf & vbCrLf & _
        "   (a) Find out what the total range of total input range is ( = Xmax – Xmin = 10.0-0.5 = 9.5)" & vbCrLf & vbCrLf & _
        "   (b) Using MinWindowSizeFraction, calculate the X range to use in the fit. If value = 0.5 then range = 4.75." & vbCrLf & vbCrLf & _
        "   (c) If MinWindowSizeRange> 4.75 then expand range to equal MinWindowSizeRange." & vbCrLf & vbCrLf & _
        "   (d) Calculate which input points are within this range around the point that you are calculating for. For example, if the point that you are getting an estimate for is 5.0 then 0 points will be initially found (no inputs fall within the range 2.625 and 7.375)." & vbCrLf & vbCrLf & _
        "   (e) Look at the MinFitPointsFraction and calculate the minimum number of points that are specified by that. (e.g. if you say 0.20 for that value then [ 5 points * 0.20 = 1 point minimum]." & vbCrLf & vbCrLf & _
        "   (f) Look at MinFitPointsCount. Increase number of points if the number calculated in (e) is smaller than MinFitPointsCount." & vbCrLf & vbCrLf & _
        "   (g) Look at the fit order and if the current number of points is smaller than (fit order + 1) then increase number of point to (fit order +1)." & vbCrLf & vbCrLf & _
        "So, essentially, all you have to do is to set the value for any of these parameters." & vbCrLf
    End Sub

    Private Sub sbtnRestoreDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnRestoreDefaults.Click
        ' Only the editors are reset: fit order 1, sigma 1.7, fit-points fraction 0.15, and zero
        ' for the other minimums.
        Me.seditFitOrder.Value = 1
        Me.seditSigmaAtWindowEnd.Value = 1.7D
        Me.seditMinWindowSizeFraction.Value = 0
        Me.seditMinWindowSizeRange.Value = 0
        Me.seditMinFitPointsFraction.Value = 0.15D
        Me.seditMinFitPointsCount.Value = 0
        Me.ceditForceEqual.Checked = False
    End Sub
End Class
