''' <summary>
''' A dialog that takes an event depth and an average joint length, then shows a joint count and an
''' event-based count for that depth. Each edit to depth or joint length recomputes the joint count
''' as depth divided by joint length, and passes it with the constructor's three values to
''' CalcEventBasedCount. OK is enabled only when the event location lies past the data start and the
''' joint count is positive. OK and Cancel set DialogResult and hide the form, so its fields stay
''' readable after a modal call returns.
''' </summary>
Public Class dxfrmSpecifyEvent
    Private DataStart As Integer = 0
    Private FluidKick As Integer = 0
    Private EventLocation As Integer = 0
    Private UpdateMode As Boolean = False

    Private Sub sbtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCancel.Click
        ' Cancel button clicked. We want to simply hide the form.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        ' OK button clicked.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Hide()
    End Sub

    Public Sub New(ByVal StartOfData As Integer, ByVal Kick As Integer, ByVal WhereEvent As Integer)
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        FluidKick = Kick
        DataStart = StartOfData
        EventLocation = WhereEvent

    End Sub

    Private Sub UpdateDataFields()
        ' updates data boxes with calculated data, based on input values provided by user.
        On Error Resume Next
        Dim dblDepth As Double
        Dim dblJointLength As Double
        Dim dblTargetJointCount As Double
        dblDepth = CDbl(seditEventDepth.EditValue)
        dblJointLength = CDbl(seditAverageJointLength.EditValue)
        ' The joint count keeps its old value unless both inputs are positive, for example depth
        ' 3000 and joint length 30 giving 100.0000.
        If dblDepth > 0 And dblJointLength > 0 Then
            seditEventJointCount.EditValue = Math.Round(dblDepth / dblJointLength, 4)
        End If
        ' This still runs when the count was not updated, so it uses whatever count is already
        ' shown.
        dblTargetJointCount = CalcEventBasedCount(DataStart, FluidKick, EventLocation, CDbl(seditEventJointCount.EditValue))
        lcEventBasedJointCount.Text = String.Format("{0:n4}", dblTargetJointCount)
    End Sub


    Private Sub SpinEditBox_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seditEventDepth.EditValueChanged, seditAverageJointLength.EditValueChanged
        ' The flag stops a nested update if one starts while an update is already running.
        If UpdateMode Then Exit Sub
        UpdateMode = True
        UpdateDataFields()
        UpdateMode = False
    End Sub

    Private Sub seditEventJointCount_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seditEventJointCount.EditValueChanged
        If EventLocation > DataStart And seditEventJointCount.EditValue > 0 Then
            sbtnOK.Enabled = True
        Else
            sbtnOK.Enabled = False
        End If
    End Sub
End Class
