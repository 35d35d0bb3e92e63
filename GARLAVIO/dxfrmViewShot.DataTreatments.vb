' Lets the user change the data treatments for a shot and redraws its traces to match. The user
' picks treatments in a dialog that opens with the current local treatment labels. The chosen
' treatment names are copied into the local labels, the global labels, or both, depending on the
' dialog's apply-type choice. The traces are recomputed and both charts re-plotted only when the
' local labels change, because each trace title reads its treatment name from those labels. The
' strip chart's horizontal scroll range is saved before re-plotting and put back afterwards, so
' the user keeps the same view.
Imports System.Runtime.InteropServices
Imports DevExpress.XtraEditors
Imports DevExpress.XtraTab
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI
Imports DevExpress.Utils
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports C1.C1Zip

Partial Public Class dxfrmViewShot
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Charting Declarations "
    'The charts for the main form

#End Region


    Private Sub sbtnDataTreatments_Click(sender As System.Object, e As System.EventArgs) Handles sbtnDataTreatments.Click
        Dim chartMin As Double
        Dim chartMax As Double
        ' The dialog is seeded from the local labels, so it opens showing the treatments already
        ' applied to this shot.
        Dim frmDataTreatmentsLocal As New dxfrmDataTreatments(lcLocal_RawSignal.Text, lcLocal_AutoAveraged.Text, lcLocal_CollarFiltered.Text, lcLocal_PeaksOnly.Text, lcLocal_FluidKick.Text, lcLocal_StartOfData.Text)
        Dim drRes As DialogResult = frmDataTreatmentsLocal.ShowDialog(Me)
        Dim dfrmProgress As dxfrmProgress
        Dim bNewTraces As Boolean = False

        Dim strRawSignal As String
        Dim strAutoAveraged As String
        Dim strCollarFiltered As String
        Dim strPeaksOnly As String
        Dim strFluidKick As String
        Dim strStartOfData As String

        ' These six values are read whatever the dialog result is, but they are used only when the
        ' result is OK.
        strRawSignal = frmDataTreatmentsLocal.strRawSignalType
        strAutoAveraged = frmDataTreatmentsLocal.strAutoAveragedType
        strCollarFiltered = frmDataTreatmentsLocal.strCollarFilterType
        strPeaksOnly = frmDataTreatmentsLocal.strPeaksOnlyType
        strFluidKick = frmDataTreatmentsLocal.strFluidKickTraceType
        strStartOfData = frmDataTreatmentsLocal.strStartOfDataTraceType

        ' A "Current" or "Both" choice updates the local labels, and only this branch sets
        ' bNewTraces. A "Global"-only choice therefore changes labels without redrawing anything.
        If drRes = Windows.Forms.DialogResult.OK And _
            (frmDataTreatmentsLocal.rgApplyType.EditValue.ToString = "Both" Or frmDataTreatmentsLocal.rgApplyType.EditValue.ToString = "Current") Then
            lcLocal_RawSignal.Text = strRawSignal
            lcLocal_AutoAveraged.Text = strAutoAveraged
            lcLocal_FluidKick.Text = strFluidKick
            lcLocal_CollarFiltered.Text = strCollarFiltered
            lcLocal_PeaksOnly.Text = strPeaksOnly
            lcLocal_StartOfData.Text = strStartOfData
            bNewTraces = True
        End If

        ' The global labels are not read by the trace titles below, so updating them alone never
        ' triggers a re-plot.
        If drRes = Windows.Forms.DialogResult.OK And _
            (frmDataTreatmentsLocal.rgApplyType.EditValue.ToString = "Both" Or frmDataTreatmentsLocal.rgApplyType.EditValue.ToString = "Global") Then
            lcGlobal_RawSignal.Text = strRawSignal
            lcGlobal_AutoAveraged.Text = strAutoAveraged
            lcGlobal_FluidKick.Text = strFluidKick
            lcGlobal_CollarFiltered.Text = strCollarFiltered
            lcGlobal_PeaksOnly.Text = strPeaksOnly
            lcGlobal_StartOfData.Text = strStartOfData
        End If


        'close and dispose this form, allow garbage collection
        frmDataTreatmentsLocal.Close()
        ' The dialog can be disposed here because everything needed from it was copied into local
        ' strings above.
        frmDataTreatmentsLocal.Dispose()
        GC.Collect()

        ' Nothing below runs unless the local treatment set changed.
        If Not bNewTraces Then Exit Sub

        'get the chart min and max scroll values
        cfxStripChart.AxisX.GetScrollView(chartMin, chartMax)

        'Plot Traces
        'show progress screen
        dfrmProgress = New dxfrmProgress

        'set initial display captions
        dfrmProgress.lcProgressMessage.Text = "Changing data treatments..."
        dfrmProgress.lcSubMessage.Text = ""

        'reset progress values
        dfrmProgress.pbcShowProgress.Visible = False

        'show progress screen
        Windows.Forms.Application.DoEvents()
        ' DoEvents and Refresh let pending paint messages clear before the progress form appears.
        ' All of this work runs on the UI thread.
        dfrmProgress.Refresh()
        ' The progress form is shown modeless and owned by this form, so this handler keeps
        ' running while it is visible. The DoEvents calls between steps are what let it repaint.
        dfrmProgress.Show(Me)

        'update display
        dfrmProgress.Refresh()
        System.Windows.Forms.Application.DoEvents()

        dfrmProgress.lcProgressMessage.Text = String.Format("Preparing data... Raw Signal")
        dfrmProgress.Refresh()
        Windows.Forms.Application.DoEvents()
        ' Each VisualizeData call takes a source array, the target trace array, the point count,
        ' and a title made of the trace name plus its current local treatment. It also takes the
        ' sample rate, the data start and a filter name.
        VisualizeData(SignalTrace.OriginalPoints, SignalTrace.DataPoints, SignalTrace.TotalDataPoints, "Raw Signal" & " - " & lcLocal_RawSignal.Text, ShotSampleRate, SignalTrace.DataStart, "")

        dfrmProgress.lcProgressMessage.Text = String.Format("Preparing data... Auto-Gained Data")
        dfrmProgress.Refresh()
        Windows.Forms.Application.DoEvents()
        VisualizeData(SignalTrace.OriginalPoints, SignalTrace.AutoAveragedData, SignalTrace.TotalDataPoints, "Auto Averaged" & " - " & lcLocal_AutoAveraged.Text, ShotSampleRate, SignalTrace.DataStart, "")

        dfrmProgress.lcProgressMessage.Text = String.Format("Preparing data... Collar-Filtered Data")
        dfrmProgress.Refresh()
        Windows.Forms.Application.DoEvents()
        ' Only the collar and peaks traces receive SignalTrace.FilterName; the other traces pass
        ' an empty string.
        VisualizeData(SignalTrace.OriginalPoints, SignalTrace.CollarFilteredData, SignalTrace.TotalDataPoints, "Collars" & " - " & lcLocal_CollarFiltered.Text, ShotSampleRate, SignalTrace.DataStart, SignalTrace.FilterName)

        dfrmProgress.lcProgressMessage.Text = String.Format("Preparing data... Peaks only")
        dfrmProgress.Refresh()
        Windows.Forms.Application.DoEvents()
        ' Peaks Only is built from CollarFilteredData rather than OriginalPoints, so it must come
        ' after the collar step. Swapping the two would feed it stale collar data.
        VisualizeData(SignalTrace.CollarFilteredData, SignalTrace.PeaksOnlyData, SignalTrace.TotalDataPoints, "Peaks Only" & " - " & lcLocal_PeaksOnly.Text, ShotSampleRate, SignalTrace.DataStart, SignalTrace.FilterName)

        dfrmProgress.lcProgressMessage.Text = String.Format("Preparing data... Start-of-Data trace values")
        dfrmProgress.Refresh()
        Windows.Forms.Application.DoEvents()
        VisualizeData(SignalTrace.OriginalPoints, SignalTrace.StartFilteredData, SignalTrace.TotalDataPoints, "Start of Data" & " - " & lcLocal_StartOfData.Text, ShotSampleRate, SignalTrace.DataStart, "")

        dfrmProgress.lcProgressMessage.Text = String.Format("Preparing data... Fluid-Kick trace values")
        dfrmProgress.Refresh()
        Windows.Forms.Application.DoEvents()
        VisualizeData(SignalTrace.OriginalPoints, SignalTrace.StartKickFilteredData, SignalTrace.TotalDataPoints, "Fluid Kick" & " - " & lcLocal_FluidKick.Text, ShotSampleRate, SignalTrace.DataStart, "")

        'Plot the Full chart
        dfrmProgress.lcProgressMessage.Text = String.Format("Re-plotting charts...")
        Windows.Forms.Application.DoEvents()
        ' Because And does not short-circuit, PlotStripChart runs even if PlotFullChart returns
        ' False. The error message appears if either call returns False.
        If PlotFullChart(cfxFull, SignalTrace, strWellName, strUWI, String.Empty, ShotSampleRate) And _
            PlotStripChart(cfxStripChart, SignalTrace, String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", Convert.ToDateTime(strShotDateTime)), strNotes, "S2S Gauge Pressure = " & strPressure, ShotSampleRate) Then

            'Update the strip chart annotations to make it look pretty
            UpdateMarkersLabels()

            ' Restoring the saved range keeps the user's zoom and scroll position. It happens only
            ' when both plots succeed.
            cfxStripChart.AxisX.SetScrollView(chartMin, chartMax)
        Else
            ' On failure the scroll view is not restored and the markers are not updated.
            XtraMessageBox.Show("Unable to show shot signal!", "An error occurred!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If


        ' The progress form is closed on both the success and failure paths.
        dfrmProgress.Close()
        dfrmProgress.Dispose()
        GC.Collect()

    End Sub

End Class
