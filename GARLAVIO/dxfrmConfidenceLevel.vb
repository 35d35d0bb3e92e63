' Shows a dialog with three percentage metrics and a confidence number and level derived from them
' by modADDCount; the level also uses the return time. The constructor stores the metrics and
' calculates before storing the form, table and grid that are later passed to
' UpdateConfidenceLevels. Closing either options dialog with OK recalculates the display and calls
' UpdateConfidenceLevels; OK hides this form.
Imports DevExpress.XtraGrid.Views.Grid

Public Class dxfrmConfidenceLevel

#Region "Initialize"
    Private SpacingCoverage As Single = 0
    Private AverageHits As Single = 0
    Private SpreadUniformity As Single = 0
    Private ConfidenceNumber As Single = 0
    ''' <summary>
    ''' Friend so code in the same assembly can read the computed level once the dialog has been
    ''' hidden.
    ''' </summary>
    Friend ConfidenceLevel As String = ""
    Private StartupForm As Form = Nothing
    Private MainData As DataTable = Nothing
    Private TableView As GridView = Nothing
    Private ReturnTime As Double

    Public Sub New(ByVal CoveragePercentage As Single, ByVal HitsPercentage As Single, ByVal UniformityPercentage As Single, ByVal MainForm As Form, ByVal data As DataTable, ByVal ReturnTimeSeconds As Double, ByVal GridView1 As GridView)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        SpacingCoverage = CoveragePercentage
        AverageHits = HitsPercentage
        SpreadUniformity = UniformityPercentage
        ReturnTime = ReturnTimeSeconds
        ' UpdateConfidence reads only the three metrics and ReturnTime, so it can run before the
        ' form, table and grid are stored.
        UpdateConfidence()

        StartupForm = MainForm
        MainData = data
        TableView = GridView1
    End Sub

    ''' <summary>
    ''' The inputs are fixed after construction; each value is shown with two decimals, so 87.456
    ''' displays as 87.46.
    ''' </summary>
    Private Sub UpdateConfidence()
        ConfidenceNumber = modADDCount.GetConfidenceLevelNumber(SpacingCoverage, AverageHits, SpreadUniformity)
        ConfidenceLevel = modADDCount.GetConfidenceLevel(SpacingCoverage, AverageHits, SpreadUniformity, ReturnTime)

        lcSpacingCoverage.Text = String.Format("{0:n2}", SpacingCoverage)
        lcAverageHits.Text = String.Format("{0:n2}", AverageHits)
        lcSpreadUniformity.Text = String.Format("{0:n2}", SpreadUniformity)

        lcConfidenceNumber.Text = String.Format("{0:n2}", ConfidenceNumber)
        lcConfidenceLevel.Text = ConfidenceLevel
    End Sub
#End Region

#Region "Button Clicks"
    Private Sub sbtnTranslationOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnTranslationOptions.Click
        Dim frm As New dxfrmTranslationOptions

        Dim DR As DialogResult = frm.ShowDialog(Me)
        If DR = Windows.Forms.DialogResult.OK Then
            UpdateConfidence()
            UpdateConfidenceLevels(StartupForm, MainData, TableView)
        End If
        ' The options dialog is closed and disposed whatever result it returned.
        frm.Close()
        frm.Dispose()
        GC.Collect()
    End Sub

    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' Hiding rather than closing keeps the instance, so ConfidenceLevel stays readable after
        ' ShowDialog returns.
        Me.Hide()
    End Sub

    Private Sub sbtnCalculationOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnCalculationOptions.Click
        Dim frm As New dxfrmConfidenceLevelOptions

        Dim DR As DialogResult = frm.ShowDialog(Me)
        If DR = Windows.Forms.DialogResult.OK Then
            UpdateConfidence()
            UpdateConfidenceLevels(StartupForm, MainData, TableView)
        End If
        frm.Close()
        frm.Dispose()
        GC.Collect()
    End Sub
#End Region

End Class
