' Shows a summary of one shot file and lets the user open that file in either a signal viewer or a
' rolling calliper count dialog, saving accepted edits back to the same file. Both button handlers
' follow one path. They build the path from two labels, read and check the bytes with
' IsValidFileNRT, then fill a ShotFileInfo_type with file system times and parsed content. A
' modeless progress form is shown while the child dialog builds its traces, then the dialog runs
' modally. On OK the edited analysis values are copied back, the file bytes are rebuilt and
' overwritten, and UpdateInfo re-reads the file to refresh the labels. Flags passed to the
' constructor decide whether the smart shot controls on the counting dialog are enabled.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraBars
Imports DevExpress.LookAndFeel
Imports System.IO
Imports System.Windows.Forms

''' <summary>
''' Holds no file data between calls; each handler and UpdateInfo re-reads the file named by
''' lcFolderLocation and lcFileName, so those two labels are the only shared state besides the
''' feature flags.
''' </summary>
Public Class dxfrmSingleShotMenu

    ''' <summary>
    ''' Hides rather than closes, so the instance, its labels and its feature flags survive and the
    ''' same form can be shown again.
    ''' </summary>
    Private Sub sbtnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnBack.Click

        Me.Hide()

    End Sub

    ''' <summary>
    ''' Opens the shot in the signal viewer and, if the user accepts with OK, writes every analysis
    ''' value the viewer exposes back into the file.
    ''' </summary>
    Private Sub sbtnViewShotSignal_Click(sender As Object, e As EventArgs) Handles sbtnViewShotSignal.Click

        ' Starts as Cancel so nothing is saved unless the dialog explicitly returns OK.
        Dim DLGResult As DialogResult = Windows.Forms.DialogResult.Cancel
        ' Assigning Nothing gives a blank value with default fields, and the FileName member is
        ' set directly below without New, so each click starts from an empty record rather than a
        ' previous shot.
        Dim SelectedFileInfo As ShotFileInfo_type = Nothing
        Dim strMsg As String = ""

        ' The two label texts are joined with no separator added, so the folder text must already
        ' end with one for the path to resolve.
        SelectedFileInfo.FileName = lcFolderLocation.Text & lcFileName.Text
        ' The result needs two checks: a null or empty array, or a non-empty strMsg, means the
        ' file cannot be used, and strMsg then holds the text for the message box in the Else
        ' branches.
        Dim bytShotFileBytes() As Byte = modShotFile.IsValidFileNRT(SelectedFileInfo.FileName, strMsg)
        If bytShotFileBytes IsNot Nothing Then
            ' Both conditions must hold; bytes that come back together with a message still count
            ' as a failure and fall to the Else message box.
            If bytShotFileBytes.Length > 0 And strMsg.Length = 0 Then
                ' Each of these four lines queries the file system separately for the same file's
                ' creation, write and access times and its length.
                SelectedFileInfo.Created = My.Computer.FileSystem.GetFileInfo(SelectedFileInfo.FileName).CreationTime
                SelectedFileInfo.LastModified = My.Computer.FileSystem.GetFileInfo(SelectedFileInfo.FileName).LastWriteTime
                SelectedFileInfo.LastAccessed = My.Computer.FileSystem.GetFileInfo(SelectedFileInfo.FileName).LastAccessTime
                SelectedFileInfo.FileLength = CInt(My.Computer.FileSystem.GetFileInfo(SelectedFileInfo.FileName).Length)
                modShotFile.ParseFileBytes(bytShotFileBytes, SelectedFileInfo, True)        ' JustInfo - Don't need data samples

                ' The progress bar is hidden, so this form only serves as a busy notice. DoEvents
                ' and Refresh around Show(Me) let it paint before the trace building below blocks
                ' the UI thread.
                Dim frmProgress As New dxfrmProgress
                With frmProgress
                    .lcProgressMessage.Text = "Loading Shot Information..."
                    .lcSubMessage.Text = ""
                    .pbcShowProgress.Visible = False
                    Application.DoEvents()
                    .Refresh()
                    .Show(Me)
                    .Refresh()
                    Application.DoEvents()
                End With

                ' The header sample rate is divided by 1000 here, for example 250 becomes 0.25.
                ' The constructor gets the unrounded quotient, while ShotSampleRate below gets the
                ' same value rounded to three decimals.
                Dim frmViewShot As New dxfrmViewShot(SelectedFileInfo.CalliperPoints, Convert.ToSingle(SelectedFileInfo.ShotHeader.SampleRate) / 1000.0!, Nothing)
                With frmViewShot
                    ' Formatting with {0} turns a Nothing field into an empty string instead of
                    ' throwing.
                    .strWellName = String.Format("{0}", SelectedFileInfo.ShotHeader.Well.Name)
                    .strUWI = String.Format("{0}", SelectedFileInfo.ShotHeader.Well.UWI)
                    ' Gives a four-digit year, abbreviated month name and day, two spaces, then
                    ' 24-hour time.
                    .strShotDateTime = String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", SelectedFileInfo.ShotHeader.Time.DateTime)
                    ' The pattern adds thousands separators and one decimal, for example 1234.56
                    ' becomes "1,234.6 kPag".
                    .strPressure = String.Format("{0:###,##0.0} kPag", SelectedFileInfo.Pressure)
                    .strNotes = String.Format("{0}", SelectedFileInfo.ShotHeader.DataHeader.Notes)
                    .ShotSampleRate = Math.Round(Convert.ToSingle(SelectedFileInfo.ShotHeader.SampleRate) / 1000.0!, 3)
                    ' Every saved analysis value is copied onto the viewer's SignalTrace so the
                    ' dialog opens on the file's current picks; the OK branch reads the same
                    ' fields back.
                    .SignalTrace.DataStart = SelectedFileInfo.AnalysisInfo.DataStart
                    .SignalTrace.FluidKick = SelectedFileInfo.AnalysisInfo.FluidKick
                    .SignalTrace.ReturnTime = SelectedFileInfo.AnalysisInfo.ReturnTime
                    .SignalTrace.StartTenCollarSpacing = SelectedFileInfo.AnalysisInfo.StartTenCollarSpacing
                    .SignalTrace.EndTenCollarSpacing = SelectedFileInfo.AnalysisInfo.EndTenCollarSpacing
                    .SignalTrace.FixedCalliperCount = SelectedFileInfo.AnalysisInfo.FixedCalliperCount
                    .SignalTrace.AcousticVelocityCount = SelectedFileInfo.AnalysisInfo.AcousticVelocityCount
                    .SignalTrace.RollingCalliperCount = SelectedFileInfo.AnalysisInfo.RollingCalliperCount
                    .SignalTrace.Pressure = SelectedFileInfo.Pressure
                    .SignalTrace.ManuallyEnteredPressure = SelectedFileInfo.AnalysisInfo.ManuallyEnteredPressure
                    .SignalTrace.Temperature = SelectedFileInfo.Temperature
                    .SignalTrace.PeakBasedCount = SelectedFileInfo.AnalysisInfo.PeakBasedCount
                    .SignalTrace.EventLocation = SelectedFileInfo.AnalysisInfo.EventLocation
                    .SignalTrace.EventName = SelectedFileInfo.AnalysisInfo.EventName
                    .SignalTrace.EventDepth = SelectedFileInfo.AnalysisInfo.EventDepth
                    .SignalTrace.EventJointCount = SelectedFileInfo.AnalysisInfo.EventJointCount
                    .SignalTrace.EventBasedJointCount = SelectedFileInfo.AnalysisInfo.EventBasedJointCount
                    .SignalTrace.AutoDetectedDepthCount = SelectedFileInfo.AnalysisInfo.AutoDetectedDepthCount
                    .SignalTrace.AutoDetectedDepthSpacingCoverage = SelectedFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage
                    .SignalTrace.AutoDetectedDepthAverageHits = SelectedFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits
                    .SignalTrace.AutoDetectedDepthSpreadUniformity = SelectedFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity
                    .SignalTrace.AutoDetectedDepthConfidenceLevel = SelectedFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel
                    .SignalTrace.FilterName = SelectedFileInfo.AnalysisInfo.FilterName

                    ' Receives the progress form so it can report while building the display; it
                    ' must finish before the form is closed below and the dialog is shown.
                    .DisplayShotSignal(SelectedFileInfo.DataSamples, frmProgress, SelectedFileInfo.ShotHeader)

                    ' The zoom is applied from user settings only after the signal has been
                    ' displayed.
                    .ztbcZoomFactor.Value = My.Settings.ViewShot_ZoomFactor
                End With

                ' The progress form is closed and disposed before the modal dialog opens so it
                ' does not stay on screen behind it; GC.Collect then reclaims the memory used
                ' while loading.
                With frmProgress
                    .Close()
                    .Dispose()
                End With
                GC.Collect()

                Windows.Forms.Application.DoEvents()
                ' ShowDialog with this form as owner blocks until the viewer closes, so everything
                ' after this line works on the user's final values.
                DLGResult = frmViewShot.ShowDialog(Me)
                ' Only OK saves; any other result leaves the file on disk untouched.
                If DLGResult = Windows.Forms.DialogResult.OK Then
                    ' Update to File details
                    With SelectedFileInfo
                        .AnalysisInfo.DataStart = frmViewShot.SignalTrace.DataStart
                        .AnalysisInfo.FluidKick = frmViewShot.SignalTrace.FluidKick
                        ' Return time is kept to four decimals and the counts below to three,
                        ' matching the "0.0000" and "0.000" formats UpdateInfo displays; for
                        ' example 1.23456 is stored as 1.2346.
                        .AnalysisInfo.ReturnTime = Math.Round(frmViewShot.SignalTrace.ReturnTime, 4)
                        .AnalysisInfo.StartTenCollarSpacing = frmViewShot.SignalTrace.StartTenCollarSpacing
                        .AnalysisInfo.EndTenCollarSpacing = frmViewShot.SignalTrace.EndTenCollarSpacing
                        .AnalysisInfo.FixedCalliperCount = Math.Round(frmViewShot.SignalTrace.FixedCalliperCount, 3)
                        .AnalysisInfo.AcousticVelocityCount = Math.Round(frmViewShot.SignalTrace.AcousticVelocityCount, 3)
                        .AnalysisInfo.RollingCalliperCount = Math.Round(frmViewShot.SignalTrace.RollingCalliperCount, 3)
                        ' Every accepted save marks the shot as included, whatever the flag was
                        ' before.
                        .AnalysisInfo.IncludeShot = True
                        .AnalysisInfo.PeakBasedCount = Math.Round(frmViewShot.SignalTrace.PeakBasedCount, 3)
                        .AnalysisInfo.EventLocation = frmViewShot.SignalTrace.EventLocation
                        .AnalysisInfo.EventName = frmViewShot.SignalTrace.EventName
                        .AnalysisInfo.EventDepth = frmViewShot.SignalTrace.EventDepth
                        .AnalysisInfo.EventJointCount = Math.Round(frmViewShot.SignalTrace.EventJointCount, 3)
                        .AnalysisInfo.EventBasedJointCount = Math.Round(frmViewShot.SignalTrace.EventBasedJointCount, 3)
                        .AnalysisInfo.AutoDetectedDepthCount = Math.Round(frmViewShot.SignalTrace.AutoDetectedDepthCount, 3)
                        .AnalysisInfo.AutoDetectedDepthSpacingCoverage = frmViewShot.SignalTrace.AutoDetectedDepthSpacingCoverage
                        .AnalysisInfo.AutoDetectedDepthAverageHits = frmViewShot.SignalTrace.AutoDetectedDepthAverageHits
                        .AnalysisInfo.AutoDetectedDepthSpreadUniformity = frmViewShot.SignalTrace.AutoDetectedDepthSpreadUniformity
                        .AnalysisInfo.AutoDetectedDepthConfidenceLevel = frmViewShot.SignalTrace.AutoDetectedDepthConfidenceLevel
                        ' Only when both the auto-detected count and the rolling count are exactly
                        ' zero are the calliper points dropped, so the rewritten file carries
                        ' none; otherwise the points read from the file are written back
                        ' unchanged.
                        If .AnalysisInfo.AutoDetectedDepthCount = 0.0# And .AnalysisInfo.RollingCalliperCount = 0.0# Then
                            .CalliperPoints = New Integer() {}
                            .CalliperPoints = Nothing
                        End If
                        .AnalysisInfo.FilterName = frmViewShot.SignalTrace.FilterName
                        ' ----------------------------------------------------------------
                        ' Update the File info data with the info
                        ' ----------------------------------------------------------------
                        Try
                            ' The whole file image is rebuilt from the parsed device info,
                            ' coefficients, header and raw shot bytes plus the updated analysis
                            ' block and calliper points.
                            bytShotFileBytes = modBinaryFunctions.CreateBinaryFileBytesNRT(.DeviceInfo, .Coefficients, .ShotHeader, .JustShotDataBytes, .DataSamples, True, .AnalysisInfo, True, .CalliperPoints)
                            ' Passing False for append overwrites the file in full with the
                            ' rebuilt bytes.
                            My.Computer.FileSystem.WriteAllBytes(.FileName, bytShotFileBytes, False)
                        Catch ex As Exception
                            ' A failed write is reported but the code still reaches UpdateInfo
                            ' below, so the labels then show what is actually on disk.
                            strMsg = String.Format("Unable to update file ({0})!", .FileName) & vbNewLine & vbNewLine & ex.Message
                            XtraMessageBox.Show(strMsg, "Update failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End Try
                        ' Refreshes the summary by re-reading the file rather than from the
                        ' in-memory values, so the labels reflect the write that actually
                        ' happened.
                        UpdateInfo()
                    End With
                End If

                ' Runs for both OK and Cancel, so the viewer is always released before the handler
                ' returns.
                With frmViewShot
                    .Close()
                    .Dispose()
                End With
                GC.Collect()
            Else
                ' Reached when bytes were returned but were empty or came with a message; strMsg
                ' is shown as-is.
                XtraMessageBox.Show(strMsg, "View Shot Data - Unable to Display!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            ' Reached when IsValidFileNRT returned no array at all.
            XtraMessageBox.Show(strMsg, "View Shot Data - Unable to Display!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Opens the rolling calliper count dialog for the shot. It needs a data start and fluid kick
    ''' already picked in the file, and on OK it saves only the rolling count results, the spacing
    ''' pairs and the filter name.
    ''' </summary>
    Private Sub sbtnRollingCount_Click(sender As Object, e As EventArgs) Handles sbtnRollingCount.Click

        Dim DLGResult As DialogResult = Windows.Forms.DialogResult.Cancel
        Dim SelectedFileInfo As ShotFileInfo_type = Nothing
        Dim strMsg As String = ""

        SelectedFileInfo.FileName = lcFolderLocation.Text & lcFileName.Text
        Dim bytShotFileBytes() As Byte = modShotFile.IsValidFileNRT(SelectedFileInfo.FileName, strMsg)
        If bytShotFileBytes IsNot Nothing Then
            If bytShotFileBytes.Length > 0 And strMsg.Length = 0 Then
                SelectedFileInfo.Created = My.Computer.FileSystem.GetFileInfo(SelectedFileInfo.FileName).CreationTime
                SelectedFileInfo.LastModified = My.Computer.FileSystem.GetFileInfo(SelectedFileInfo.FileName).LastWriteTime
                SelectedFileInfo.LastAccessed = My.Computer.FileSystem.GetFileInfo(SelectedFileInfo.FileName).LastAccessTime
                SelectedFileInfo.FileLength = CInt(My.Computer.FileSystem.GetFileInfo(SelectedFileInfo.FileName).Length)
                modShotFile.ParseFileBytes(bytShotFileBytes, SelectedFileInfo, True)

                ' DOES IT CONTAIN ENOUGH DATA SAMPLES?
                ' is there enough data samples for a rolling count?
                If SelectedFileInfo.AnalysisInfo.FluidKick - SelectedFileInfo.AnalysisInfo.DataStart <= 0 Then
                    ' The difference must be positive, for example DataStart 500 and FluidKick 800
                    ' give 300 and proceed, while equal or reversed picks stop here; the exit
                    ' comes before the progress form is created, so nothing needs disposing.
                    XtraMessageBox.Show("Please select a START OF DATA and a FLUID KICK first!", "Perform Rolling Calliper Count", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Exit Sub
                End If

                Dim frmProgress As New dxfrmProgress
                With frmProgress
                    .lcProgressMessage.Text = "Loading Shot Information..."
                    .lcSubMessage.Text = ""
                    .pbcShowProgress.Visible = False
                    Application.DoEvents()
                    .Refresh()
                    .Show(Me)
                    .Refresh()
                    Application.DoEvents()
                End With

                ' The spacing pairs already stored in the file are handed to the dialog as its
                ' starting points.
                Dim calliperPoints() As Integer = SelectedFileInfo.CalliperPoints
                ' The rate is rounded to three decimals before the dialog's constructor gets it,
                ' unlike the viewer, whose constructor gets the unrounded quotient.
                Dim thisShotSampleRate As Single = Math.Round(Convert.ToSingle(SelectedFileInfo.ShotHeader.SampleRate) / 1000.0!, 3)

                ' Counts only the rows actually written to CalliperPoints, so skipped grid rows
                ' leave no gap between pairs.
                Dim intListIndex As Integer
                Dim intDataRowCount As Integer
                Dim rowValue As System.Data.DataRow
                ' The Catch ex further down reuses this variable instead of declaring its own.
                Dim ex As Exception

                ' A new, empty GridView is passed to the dialog; after OK the spacings are read
                ' from the dialog's GridViewSpacings.
                Dim gvSpacings As New DevExpress.XtraGrid.Views.Grid.GridView
                Dim frmrollingcount As New dxfrmRollingCount(calliperPoints, thisShotSampleRate, gvSpacings, Nothing, Nothing)
                With frmrollingcount
                    ' Both smart shot controls follow the flag stored by the constructor, so a
                    ' form built with the feature off leaves them disabled on every count.
                    .sbtnAutoChooseBestFilter.Enabled = IsSmartShotFeatureEnabled
                    .bbiAutomateCount.Enabled = IsSmartShotFeatureEnabled
                    .strUWI = String.Format("{0}", SelectedFileInfo.ShotHeader.Well.UWI)
                    .strWellName = String.Format("{0}", SelectedFileInfo.ShotHeader.Well.Name)
                    .strShotDateTime = String.Format("{0:yyyy-MMM-dd  HH:mm:ss}", SelectedFileInfo.ShotHeader.Time.DateTime)
                    .strPressure = String.Format("{0:###,##0.0} kPag", SelectedFileInfo.Pressure)
                    .strNotes = String.Format("{0}", SelectedFileInfo.ShotHeader.DataHeader.Notes)

                    .SignalTrace.DataStart = SelectedFileInfo.AnalysisInfo.DataStart
                    .SignalTrace.FluidKick = SelectedFileInfo.AnalysisInfo.FluidKick
                    .SignalTrace.ReturnTime = SelectedFileInfo.AnalysisInfo.ReturnTime
                    .SignalTrace.StartTenCollarSpacing = SelectedFileInfo.AnalysisInfo.StartTenCollarSpacing
                    .SignalTrace.EndTenCollarSpacing = SelectedFileInfo.AnalysisInfo.EndTenCollarSpacing
                    .SignalTrace.FixedCalliperCount = SelectedFileInfo.AnalysisInfo.FixedCalliperCount
                    .SignalTrace.AcousticVelocityCount = SelectedFileInfo.AnalysisInfo.AcousticVelocityCount
                    .SignalTrace.RollingCalliperCount = SelectedFileInfo.AnalysisInfo.RollingCalliperCount
                    ' This dialog, unlike the viewer, also gets the manually entered count.
                    .SignalTrace.ManuallyEnteredCount = SelectedFileInfo.AnalysisInfo.ManuallyEnteredCount
                    .SignalTrace.Pressure = SelectedFileInfo.Pressure
                    .SignalTrace.ManuallyEnteredPressure = SelectedFileInfo.AnalysisInfo.ManuallyEnteredPressure
                    .SignalTrace.Temperature = SelectedFileInfo.Temperature
                    .SignalTrace.PeakBasedCount = SelectedFileInfo.AnalysisInfo.PeakBasedCount
                    .SignalTrace.EventLocation = SelectedFileInfo.AnalysisInfo.EventLocation
                    .SignalTrace.EventName = SelectedFileInfo.AnalysisInfo.EventName
                    .SignalTrace.EventDepth = SelectedFileInfo.AnalysisInfo.EventDepth
                    .SignalTrace.EventJointCount = SelectedFileInfo.AnalysisInfo.EventJointCount
                    .SignalTrace.EventBasedJointCount = SelectedFileInfo.AnalysisInfo.EventBasedJointCount
                    .SignalTrace.AutoDetectedDepthCount = SelectedFileInfo.AnalysisInfo.AutoDetectedDepthCount
                    .SignalTrace.AutoDetectedDepthSpacingCoverage = SelectedFileInfo.AnalysisInfo.AutoDetectedDepthSpacingCoverage
                    .SignalTrace.AutoDetectedDepthAverageHits = SelectedFileInfo.AnalysisInfo.AutoDetectedDepthAverageHits
                    .SignalTrace.AutoDetectedDepthSpreadUniformity = SelectedFileInfo.AnalysisInfo.AutoDetectedDepthSpreadUniformity
                    .SignalTrace.AutoDetectedDepthConfidenceLevel = SelectedFileInfo.AnalysisInfo.AutoDetectedDepthConfidenceLevel
                    .SignalTrace.FilterName = SelectedFileInfo.AnalysisInfo.FilterName

                    ' Builds the counting traces while the progress form is showing; it must
                    ' finish before that form is closed below.
                    .DisplayCountingTraces(SelectedFileInfo.DataSamples, frmProgress, SelectedFileInfo.ShotHeader)

                    ' Uses its own saved zoom setting, separate from the viewer's.
                    .ztbcZoomFactor.Value = My.Settings.RollingCalliperCount_ZoomFactor

                End With

                With frmProgress
                    .Close()
                    .Dispose()
                End With
                GC.Collect()

                Windows.Forms.Application.DoEvents()
                ' Shown without an owner argument, unlike the viewer dialog.
                DLGResult = frmrollingcount.ShowDialog()
                If DLGResult = Windows.Forms.DialogResult.OK Then
                    ' Update to File details
                    With SelectedFileInfo
                        ' Only the rolling and auto-detected results are copied back. Coverage,
                        ' hits and uniformity are rounded to two decimals; every other analysis
                        ' field keeps the value parsed from the file.
                        .AnalysisInfo.RollingCalliperCount = Math.Round(frmrollingcount.SignalTrace.RollingCalliperCount, 3)
                        .AnalysisInfo.AutoDetectedDepthCount = Math.Round(frmrollingcount.SignalTrace.AutoDetectedDepthCount, 3)
                        .AnalysisInfo.AutoDetectedDepthSpacingCoverage = Math.Round(frmrollingcount.SignalTrace.AutoDetectedDepthSpacingCoverage, 2)
                        .AnalysisInfo.AutoDetectedDepthAverageHits = Math.Round(frmrollingcount.SignalTrace.AutoDetectedDepthAverageHits, 2)
                        .AnalysisInfo.AutoDetectedDepthSpreadUniformity = Math.Round(frmrollingcount.SignalTrace.AutoDetectedDepthSpreadUniformity, 2)
                        .AnalysisInfo.AutoDetectedDepthConfidenceLevel = frmrollingcount.SignalTrace.AutoDetectedDepthConfidenceLevel
                        ' An empty spacing grid clears the calliper points, so the file is
                        ' rewritten without any.
                        If frmrollingcount.GridViewSpacings.DataRowCount = 0 Then
                            .CalliperPoints = Nothing
                        Else
                            intDataRowCount = frmrollingcount.GridViewSpacings.DataRowCount
                            intListIndex = 0
                            ' Two slots per row hold start and end in turn; for example three rows
                            ' give indices 0 to 5.
                            .CalliperPoints = New Integer((intDataRowCount * 2) - 1) {}
                            For Index As Integer = 0 To (frmrollingcount.GridViewSpacings.DataRowCount - 1)
                                ' Slots are filled only for indices that are data rows; any slots
                                ' left over at the end of the array keep the default 0.
                                If frmrollingcount.GridViewSpacings.IsDataRow(Index) Then
                                    rowValue = frmrollingcount.GridViewSpacings.GetDataRow(Index)
                                    ' Each pair lands at 2n and 2n+1 for the nth data row; for
                                    ' example the second row with spacings 1200 and 1450 fills
                                    ' slots 2 and 3, with CInt rounding any fractional cell value.
                                    .CalliperPoints((intListIndex * 2)) = CInt(rowValue.Item("START TEN COLLAR SPACING"))
                                    .CalliperPoints((intListIndex * 2) + 1) = CInt(rowValue.Item("END TEN COLLAR SPACING"))
                                    intListIndex += 1
                                End If
                            Next
                        End If

                        .AnalysisInfo.FilterName = frmrollingcount.SignalTrace.FilterName

                        ' ----------------------------------------------------------------
                        ' Update the File info data with the info
                        ' ----------------------------------------------------------------
                        Try
                            ' Same rebuild and overwrite as in the viewer handler, now carrying
                            ' the new spacing pairs.
                            bytShotFileBytes = modBinaryFunctions.CreateBinaryFileBytesNRT(.DeviceInfo, .Coefficients, .ShotHeader, .JustShotDataBytes, .DataSamples, True, .AnalysisInfo, True, .CalliperPoints)
                            My.Computer.FileSystem.WriteAllBytes(.FileName, bytShotFileBytes, False)
                        Catch ex
                            strMsg = String.Format("Unable to update file ({0})!", .FileName) & vbNewLine & vbNewLine & ex.Message
                            XtraMessageBox.Show(strMsg, "Update failed!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End Try
                        ' Re-reads the saved file so the RCC label shows the value on disk.
                        UpdateInfo()
                    End With
                End If

                ' Runs whether or not the user accepted, so the counting dialog is always
                ' released.
                With frmrollingcount
                    .Close()
                    .Dispose()
                End With
                GC.Collect()
            Else
                ' Reached when the bytes were empty or came with a message from IsValidFileNRT.
                XtraMessageBox.Show(strMsg, "Perform Calliper Count - Unable to Display!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Else
            ' Reached when IsValidFileNRT returned no array.
            XtraMessageBox.Show(strMsg, "Perform Calliper Count - Unable to Display!", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Re-reads the current file and fills the summary labels. The panel is hidden first and shown
    ''' again only after every label is set, so a missing or invalid file leaves it hidden rather
    ''' than showing the previous shot's values.
    ''' </summary>
    Friend Sub UpdateInfo()
        Dim oSelectedFileInfo As ShotFileInfo_type = Nothing

        gcPointInfo.Visible = False
        oSelectedFileInfo.FileName = lcFolderLocation.Text & lcFileName.Text
        Dim strMsg As String = ""
        Dim bytShotFileBytes() As Byte = modShotFile.IsValidFileNRT(oSelectedFileInfo.FileName, strMsg)
        ' AndAlso keeps Length from being read on a null array.
        If bytShotFileBytes IsNot Nothing AndAlso (bytShotFileBytes.Length > 0 And strMsg.Length = 0) Then
            oSelectedFileInfo.Created = My.Computer.FileSystem.GetFileInfo(oSelectedFileInfo.FileName).CreationTime
            oSelectedFileInfo.LastModified = My.Computer.FileSystem.GetFileInfo(oSelectedFileInfo.FileName).LastWriteTime
            oSelectedFileInfo.LastAccessed = My.Computer.FileSystem.GetFileInfo(oSelectedFileInfo.FileName).LastAccessTime
            oSelectedFileInfo.FileLength = CInt(My.Computer.FileSystem.GetFileInfo(oSelectedFileInfo.FileName).Length)
            modShotFile.ParseFileBytes(bytShotFileBytes, oSelectedFileInfo, True)

            ' SHOT DETAILS
            lcUWI.Text = oSelectedFileInfo.ShotHeader.Well.UWI.Trim
            ' Date and time come from the same header value and are shown as two separate labels.
            lcShotDate.Text = String.Format("{0:yyyy-MMM-dd}", oSelectedFileInfo.ShotHeader.Time.DateTime)
            lcShotTime.Text = String.Format("{0:HH:mm:ss}", oSelectedFileInfo.ShotHeader.Time.DateTime)

            ' Pressure
            lcPressure.Text = String.Format("{0:###,##0.0} kPag", oSelectedFileInfo.Pressure)

            'Temperature
            lcTemperature.Text = String.Format("{0:0.0} ° Celsius", oSelectedFileInfo.Temperature)

            ' Return time shows four decimals and each count three, for example 12.3456789 joints
            ' shows as "FCC: 12.346 jts.".
            lcReturnTime.Text = String.Format("RT: {0:0.0000} sec.", oSelectedFileInfo.AnalysisInfo.ReturnTime)
            lcFixedCalliperCount.Text = String.Format("FCC: {0:0.000} jts.", oSelectedFileInfo.AnalysisInfo.FixedCalliperCount)
            lcRollingCalliperCount.Text = String.Format("RCC: {0:0.000} jts.", oSelectedFileInfo.AnalysisInfo.RollingCalliperCount)
            lcAcousticVelocityCount.Text = String.Format("AVC: {0:0.000} jts.", oSelectedFileInfo.AnalysisInfo.AcousticVelocityCount)
            lcManuallyEnteredCount.Text = String.Format("MEC: {0:0.000} jts.", oSelectedFileInfo.AnalysisInfo.ManuallyEnteredCount)

            'NOTES
            lcNotes.Text = oSelectedFileInfo.ShotHeader.DataHeader.Notes

            gcPointInfo.Visible = True
        End If
        ' Runs whether or not the file was valid, bringing this form forward again after a child
        ' dialog has closed.
        Me.Activate()
        Me.BringToFront()

    End Sub

    ''' <summary>
    ''' InitializeComponent must run first so the designer controls exist; the two flags are then
    ''' stored for the lifetime of the form.
    ''' </summary>
    Public Sub New(ByVal SmartShotFeatureEnabled As Boolean, ByVal WizardFeatureEnabled As Boolean)

        InitializeComponent()

        Me.IsSmartShotFeatureEnabled = SmartShotFeatureEnabled
        Me.IsWizardFeatureEnabled = WizardFeatureEnabled


    End Sub

    ' Switches entire Smart Shot feature set on/off and can quickly tell if enabled.
    Private IsSmartShotFeatureEnabled As Boolean = False

    ''' <summary>
    ''' Set once by the constructor alongside the smart shot flag.
    ''' </summary>
    Private IsWizardFeatureEnabled As Boolean = False


End Class
