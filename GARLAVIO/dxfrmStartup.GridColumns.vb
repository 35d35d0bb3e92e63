' Sets up the start-up form's main data grid and its most-recently-used grid, and handles
' quitting. InitGridColumns binds GridControl1 to Me.data and, while the NewColumnsAfter_v1400
' setting is still False, first sends two older layout XML files in the Layouts folder under My
' Documents to the recycle bin. It then either restores a saved layout from XML or builds one in
' code (formats, alignment, captions, hidden columns through HideColumns) and saves that as the
' default layout file. Confirm_Exit uses the ConfirmExit setting and a dialog to decide whether
' closing may go ahead.
Imports System.IO
Imports System.Xml
Imports System.Drawing.Image
Imports System.Drawing.Color
Imports System.Drawing.Bitmap
Imports System.Drawing.Imaging
Imports System.Windows
Imports System.Object
Imports System.Threading.Thread
Imports DevExpress
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports System.Speech.Synthesis
Imports C1.C1Zip
Imports GARLAVIO.modCommonFunctions

Partial Public Class dxfrmStartup
    Inherits DevExpress.XtraEditors.XtraForm

#Region "dxfrmStartup - Variables"

#End Region

#Region "dxfrmStartup - Form Controls"
    ''' <summary>
    ''' Must run after Me.data and Me.MRU hold their tables, because every column lookup below is by
    ''' field name and fails if PopulateColumns found no such field. Before it returns, it sets
    ''' NewColumnsAfter_v1400 to True, so the deletion blocks run at most once per saved settings
    ''' store.
    ''' </summary>
    Private Sub InitGridColumns()
        'use this as a template when creating other Grid Views/Columns

        GridControl1.DataSource = Me.data
        ' Builds one grid column per field of the data source. The later Columns("...") lookups
        ' and HideColumns only find columns that exist after this call.
        GridControl1.DefaultView.PopulateColumns()

        Dim DataFile_Name As String = "StartUp_MainTable" & ".xml"
        Dim DataFile_Location As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        ' The special-folder path may come back without a trailing separator. Adding one keeps the
        ' concatenation a valid path, giving "<MyDocuments>\<title>\Layouts\StartUp_MainTable.xml"
        ' rather than gluing the title onto the folder name.
        If Not DataFile_Location.EndsWith("\") Then DataFile_Location &= "\"
        DataFile_Location &= My.Application.Info.Title & "\Layouts\" & DataFile_Name

        'prior to v14.1.1.0 columns added after Version 13.11.1.23 are not displayed (grid re-sized columns are not displayed either)
        If Not My.Settings.NewColumnsAfter_v1400 Then
            ' Runs only while the setting is False, so a user whose settings already hold True
            ' keeps the saved layout.
            If (DoesLayoutFileExist(DataFile_Name, DataFile_Location) = True) Then
                Try
                    ' The file goes to the recycle bin instead of being erased, so it can still be
                    ' recovered. Any exception, such as a locked file, is swallowed so that
                    ' start-up carries on with the layout rebuilt in code.
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(DataFile_Location, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                Catch ex As Exception
                End Try
            End If
        End If

        If Not My.Settings.NewColumnsAfter_v1400 Then
            ' Reuses DataFile_Name for the second file. From here on, when this block has run,
            ' DataFile_Name holds the Comm name, while DataFile_Location still holds the StartUp
            ' path.
            DataFile_Name = "Comm_ShotHeaderTable" & ".xml"
            Dim CommFile_Location As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            If Not CommFile_Location.EndsWith("\") Then CommFile_Location &= "\"
            CommFile_Location &= My.Application.Info.Title & "\Layouts\" & DataFile_Name

            ' Same pattern as the first deletion: check the file, then send it to the recycle bin
            ' and ignore any failure.
            If (DoesLayoutFileExist(DataFile_Name, CommFile_Location) = True) Then
                Try
                    Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(CommFile_Location, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                Catch ex As Exception
                End Try
            End If
        End If

        ' Chooses between the two ways of setting up the grid. With a saved file, every column
        ' setting comes from the XML. Without one, all the formatting below is applied and the
        ' result is saved.
        If (DoesLayoutFileExist(DataFile_Name, DataFile_Location) = True) Then
            'if the layout file exists ... use it to set up the grid columns and what not!
            Me.GridControl1.ForceInitialize()
            ' ForceInitialize is called first so the grid's view exists before the layout is
            ' loaded into it. The restored layout then replaces the widths, formats and visibility
            ' that PopulateColumns left.
            Me.GridControl1.MainView.RestoreLayoutFromXml(DataFile_Location)
        Else
            'if the layout file does NOT exist ... populate the grid columns
            'and save the layout file

            Me.GridView1.OptionsView.ShowFooter = True
            ' The footer count is attached to whichever column is first after PopulateColumns,
            ' whatever its field. With 12 rows the footer reads "Total: 12 records".
            Me.GridView1.Columns(0).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
            Me.GridView1.Columns(0).SummaryItem.FieldName = "DATE - TIME"
            Me.GridView1.Columns(0).SummaryItem.DisplayFormat = "Total: {0} records"

            Me.GridView1.Columns("SELECTED").Width = 100

            ' Pads each timestamp with two spaces on each side. It shows a four-digit year, a
            ' three-letter month abbreviation, a two-digit day and 24-hour time, with two spaces
            ' between the date and the time.
            Dim dateFormat As String = "  {0:yyyy-MMM-dd  HH:mm:ss}  "


            Me.GridView1.Columns("CREATED").DisplayFormat.FormatType = Utils.FormatType.DateTime
            Me.GridView1.Columns("CREATED").DisplayFormat.FormatString = dateFormat
            Me.GridView1.Columns("MODIFIED").DisplayFormat.FormatType = Utils.FormatType.DateTime
            Me.GridView1.Columns("MODIFIED").DisplayFormat.FormatString = dateFormat
            Me.GridView1.Columns("LAST ACCESSED").DisplayFormat.FormatType = Utils.FormatType.DateTime
            Me.GridView1.Columns("LAST ACCESSED").DisplayFormat.FormatString = dateFormat

            Me.GridView1.Columns("DATE - TIME").DisplayFormat.FormatType = Utils.FormatType.DateTime
            Me.GridView1.Columns("DATE - TIME").DisplayFormat.FormatString = dateFormat
            Me.GridView1.Columns("DATE - TIME").Width = 150

            ' Group separators appear only when needed, and the 0 before the point forces a
            ' leading zero. For example, 1234567.8912 shows as "  1,234,567.891  " and 0.5 as "
            ' 0.500  ". The separators follow the current culture.
            Dim numberFormat As String = "  {0:###,###,##0.000}  "

            Me.GridView1.Columns("HOURS").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("HOURS").DisplayFormat.FormatString = numberFormat

            ' Whole-number form: 1234 shows as "  1,234  ", and a fractional value is rounded, so
            ' 12.6 shows as "  13  ".
            numberFormat = "  {0:###,###,##0}  "
            'format the "HEADER LENGTH" column ...
            Me.GridView1.Columns("HEADER LENGTH").DisplayFormat.FormatType = Utils.FormatType.Numeric
            ' Each column keeps the string it was given when assigned. Reassigning numberFormat
            ' afterwards does not change columns already formatted, so every column's format
            ' depends only on the value just before its own assignment.
            Me.GridView1.Columns("HEADER LENGTH").DisplayFormat.FormatString = numberFormat

            'format the "BatteryVoltage" column ...
            numberFormat = "  {0:###,###,##0.0000}  "
            Me.GridView1.Columns("BATTERY VOLTAGE").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("BATTERY VOLTAGE").DisplayFormat.FormatString = numberFormat

            'format the "DATA LENGTH" column ...
            numberFormat = "  {0:###,###,##0}  "
            Me.GridView1.Columns("DATA LENGTH").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("DATA LENGTH").DisplayFormat.FormatString = numberFormat

            'format the "SAMPLE RATE" column ...
            numberFormat = "  {0:###,###,##0.000}  "
            Me.GridView1.Columns("SAMPLE RATE").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("SAMPLE RATE").DisplayFormat.FormatString = numberFormat

            'format the "ADC PRESSURE" column ...
            numberFormat = "  {0:###,###,##0}  "
            Me.GridView1.Columns("ADC PRESSURE").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("ADC PRESSURE").DisplayFormat.FormatString = numberFormat

            'format the "ADC TEMPERATURE" column ...
            numberFormat = "  {0:###,###,##0}  "
            Me.GridView1.Columns("ADC TEMPERATURE").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("ADC TEMPERATURE").DisplayFormat.FormatString = numberFormat

            'format the "PRESSURE (kPag)" column ...
            numberFormat = "  {0:###,###,##0.00}  "
            ' Two decimals for pressures and percentages. For example, 101.325 shows as "  101.33
            ' " after rounding.
            Me.GridView1.Columns("PRESSURE (kPag)").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("PRESSURE (kPag)").DisplayFormat.FormatString = numberFormat

            'format the "TEMPERATURE (Celsius)" column ...
            numberFormat = "  {0:###,###,##0.0}  "
            ' One decimal, so 21.46 shows as "  21.5  ".
            Me.GridView1.Columns("TEMPERATURE (Celsius)").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("TEMPERATURE (Celsius)").DisplayFormat.FormatString = numberFormat

            'format the "START OF DATA" column ...
            numberFormat = "  {0:###,###,##0}  "
            Me.GridView1.Columns("START OF DATA").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("START OF DATA").DisplayFormat.FormatString = numberFormat

            'format the "FLUID KICK" column ...
            numberFormat = "  {0:###,###,##0}  "
            Me.GridView1.Columns("FLUID KICK").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("FLUID KICK").DisplayFormat.FormatString = numberFormat

            'format the "RETURN TIME (seconds)" column ...
            numberFormat = "  {0:###,###,##0.0000}  "
            Me.GridView1.Columns("RETURN TIME (seconds)").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("RETURN TIME (seconds)").DisplayFormat.FormatString = numberFormat

            'format the "TEN COLLAR SPACING START" column ...
            numberFormat = "  {0:###,###,##0.0000}  "
            Me.GridView1.Columns("TEN COLLAR SPACING START").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("TEN COLLAR SPACING START").DisplayFormat.FormatString = numberFormat

            'format the "TEN COLLAR SPACING END" column ...
            numberFormat = "  {0:###,###,##0.0000}  "
            Me.GridView1.Columns("TEN COLLAR SPACING END").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("TEN COLLAR SPACING END").DisplayFormat.FormatString = numberFormat

            'format the "FIXED CALLIPER COUNT" column ...
            numberFormat = "  {0:###,###,##0.000}  "
            Me.GridView1.Columns("FIXED CALLIPER COUNT").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("FIXED CALLIPER COUNT").DisplayFormat.FormatString = numberFormat

            'format the "ROLLING CALLIPER COUNT" column ...
            numberFormat = "  {0:###,###,##0.000}  "
            Me.GridView1.Columns("ROLLING CALLIPER COUNT").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("ROLLING CALLIPER COUNT").DisplayFormat.FormatString = numberFormat

            'format the "ACOUSTIC VELOCITY COUNT" column ...
            numberFormat = "  {0:###,###,##0.000}  "
            Me.GridView1.Columns("ACOUSTIC VELOCITY COUNT").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("ACOUSTIC VELOCITY COUNT").DisplayFormat.FormatString = numberFormat

            'format the "MANUALLY ENTERED COUNT" column ...
            numberFormat = "  {0:###,###,##0.000}  "
            Me.GridView1.Columns("MANUALLY ENTERED COUNT").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("MANUALLY ENTERED COUNT").DisplayFormat.FormatString = numberFormat

            'format the "MANUALLY ENTERED PRESSURE" column ...
            numberFormat = "  {0:###,###,##0.00}  "
            Me.GridView1.Columns("MANUALLY ENTERED PRESSURE").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("MANUALLY ENTERED PRESSURE").DisplayFormat.FormatString = numberFormat

            'format the "PEAK-BASED COUNT" column ...
            numberFormat = "  {0:###,###,##0.000}  "
            Me.GridView1.Columns("PEAK-BASED COUNT").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("PEAK-BASED COUNT").DisplayFormat.FormatString = numberFormat

            'format the "EVENT LOCATION" column ...
            numberFormat = "  {0:###,###,##0}  "
            Me.GridView1.Columns("EVENT LOCATION").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("EVENT LOCATION").DisplayFormat.FormatString = numberFormat

            'format the "EVENT DEPTH (m)" column ...
            numberFormat = "  {0:###,###,##0.000}  "
            Me.GridView1.Columns("EVENT DEPTH (m)").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("EVENT DEPTH (m)").DisplayFormat.FormatString = numberFormat

            'format the "EVENT JOINT COUNT" column ...
            numberFormat = "  {0:###,###,##0.000}  "
            Me.GridView1.Columns("EVENT JOINT COUNT").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("EVENT JOINT COUNT").DisplayFormat.FormatString = numberFormat

            'format the "EVENT-BASED COUNT" column ...
            numberFormat = "  {0:###,###,##0.000}  "
            Me.GridView1.Columns("EVENT-BASED COUNT").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("EVENT-BASED COUNT").DisplayFormat.FormatString = numberFormat

            'format the "SMART-SHOT COUNT" column ...
            numberFormat = "  {0:###,###,##0.000}  "
            Me.GridView1.Columns("SMART-SHOT COUNT").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("SMART-SHOT COUNT").DisplayFormat.FormatString = numberFormat

            'format the "SPACING COVERAGE (%)" column ...
            numberFormat = "  {0:###,###,##0.00}  "
            Me.GridView1.Columns("SPACING COVERAGE (%)").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("SPACING COVERAGE (%)").DisplayFormat.FormatString = numberFormat

            'format the "AVERAGE HITS (%)" column ...
            numberFormat = "  {0:###,###,##0.00}  "
            Me.GridView1.Columns("AVERAGE HITS (%)").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("AVERAGE HITS (%)").DisplayFormat.FormatString = numberFormat

            'format the "SPREAD UNIFORMITY (%)" column ...
            numberFormat = "  {0:###,###,##0.00}  "
            Me.GridView1.Columns("SPREAD UNIFORMITY (%)").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("SPREAD UNIFORMITY (%)").DisplayFormat.FormatString = numberFormat

            'format the "TUBING PRESSURE (kPag)" column ...
            numberFormat = "  {0:###,###,##0.00}  "
            Me.GridView1.Columns("TUBING PRESSURE (kPag)").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("TUBING PRESSURE (kPag)").DisplayFormat.FormatString = numberFormat

            'format the "STROKE LENGTH (inches)" column ...
            numberFormat = "  {0:###,###,##0.0}  "
            Me.GridView1.Columns("STROKE LENGTH (inches)").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("STROKE LENGTH (inches)").DisplayFormat.FormatString = numberFormat

            'format the "PUMPING SPEED (SPM)" column ...
            numberFormat = "  {0:###,###,##0.0}  "
            Me.GridView1.Columns("PUMPING SPEED (SPM)").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("PUMPING SPEED (SPM)").DisplayFormat.FormatString = numberFormat

            'format the "PUMP SPEED (RPM)" column ...
            numberFormat = "  {0:###,###,##0.0}  "
            Me.GridView1.Columns("PUMP SPEED (RPM)").DisplayFormat.FormatType = Utils.FormatType.Numeric
            Me.GridView1.Columns("PUMP SPEED (RPM)").DisplayFormat.FormatString = numberFormat

            ' Runs after the explicit widths for SELECTED and DATE - TIME, and before the loop
            ' below pads captions and text-column formats. The fitted widths are therefore
            ' measured without that extra padding.
            Me.GridView1.BestFitColumns()

            ' Sets alignment according to the format type set above, so a column only gets date or
            ' numeric alignment if it was given that format earlier. Every remaining column counts
            ' as text.
            For i As Int16 = 0 To Me.GridView1.Columns.Count - 1
                ' Only the column named colSELECTED stays editable, and it is centred whatever its
                ' format. Every other column is made read-only in the branch below.
                If Me.GridView1.Columns(i).Name <> "colSELECTED" Then
                    Select Case Me.GridView1.Columns(i).DisplayFormat.FormatType
                        Case Utils.FormatType.DateTime
                            Me.GridView1.Columns(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                            Me.GridView1.Columns(i).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                        ' Numbers are right-aligned, header included, so their digits and decimal
                        ' points line up in a column.
                        Case Utils.FormatType.Numeric

                            Me.GridView1.Columns(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                            Me.GridView1.Columns(i).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far

                        ' Any column without a date or numeric format is turned into a custom
                        ' format that only adds the two-space padding. It is left-aligned, so text
                        ' columns match the padded look of the others.
                        Case Else
                            Me.GridView1.Columns(i).DisplayFormat.FormatType = Utils.FormatType.Custom
                            Me.GridView1.Columns(i).DisplayFormat.FormatString = "  {0}  "
                            Me.GridView1.Columns(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                            Me.GridView1.Columns(i).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    End Select
                    Me.GridView1.Columns(i).OptionsColumn.AllowEdit = False

                Else
                    Me.GridView1.Columns(i).AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    Me.GridView1.Columns(i).AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                End If
                ' The caption is rebuilt from FieldName for every column, including SELECTED, so
                ' any earlier caption is replaced. For example, "HOURS" becomes "  HOURS  ".
                Me.GridView1.Columns(i).Caption = "  " & Me.GridView1.Columns(i).FieldName & "  "
            Next

            'STARTUP --> SHOW/HIDE COLUMNS - #11a
            Call HideColumns(Me.GridView1)

            'Save the layout to the default file
            'NOTE: this file is used to RESET the default layout of the main table
            Dim layout_File As String = DoesFolderExist("\Layouts")
            ' An empty result from DoesFolderExist is treated as failure. Otherwise the file name
            ' is appended directly, so the returned value is used as a folder prefix.
            If layout_File.Length > 0 Then
                layout_File &= "StartUp_MainTable_Default.xml"

                Try
                    ' Saved after HideColumns, so the default file records the hidden columns as
                    ' well as formats and widths. This file is separate from
                    ' StartUp_MainTable.xml, which is the one checked above.
                    Me.GridControl1.MainView.SaveLayoutToXml(layout_File)

                Catch ex As Exception
                    ' A failed save is reported to the user without stopping start-up. The grid
                    ' keeps the layout just built.
                    XtraMessageBox.Show(Me, ex.Message & ControlChars.NewLine & ControlChars.NewLine, "Unable to save default table layout!", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                ' Shown when no Layouts folder path came back, so no default layout file is
                ' written.
                XtraMessageBox.Show(Me, "An error occurred - you will not be able to restore the grid layout to the default value." & ControlChars.NewLine & ControlChars.NewLine, "Unable to save default table layout!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If

        'save this user setting so prior grid re-sized columns are not displayed (all setups will be LOST - by design)
        My.Settings.NewColumnsAfter_v1400 = True
        ' Saving right away keeps the flag even if the program later ends without saving settings,
        ' so the old layout files are not deleted again on the next start.
        My.Settings.Save()

        Me.gcMRU.DataSource = Me.MRU
        Dim dgRow As DataRow
        dgRow = Me.MRU.NewRow

        ' FOLDER NAME can only be hidden after its column has been created here. A missing FOLDER
        ' NAME field in MRU would stop this line.
        Me.gcMRU.DefaultView.PopulateColumns()
        Me.gcMRU_GridView.Columns("FOLDER NAME").Visible = False

    End Sub

    ''' <summary>
    ''' Hides columns by field name on the given view and changes nothing else, so any column not
    ''' listed here (for example HOURS or the pressure columns) stays visible. It is called only
    ''' when the layout is built in code, so a restored layout keeps the visibility it saved. Each
    ''' name must exist in gv.Columns; if one is missing, the lookup returns Nothing and setting
    ''' Visible then throws.
    ''' </summary>
    Private Sub HideColumns(ByVal gv As DevExpress.XtraGrid.Views.Grid.GridView)

        gv.Columns("FILE NAME").Visible = False
        gv.Columns("CREATED").Visible = False
        gv.Columns("MODIFIED").Visible = False
        gv.Columns("LAST ACCESSED").Visible = False
        gv.Columns("FILE LENGTH").Visible = False
        gv.Columns("WELL NAME").Visible = False
        gv.Columns("SENT").Visible = False
        gv.Columns("FLAGS").Visible = False
        gv.Columns("ALLOCATED").Visible = False
        gv.Columns("COMPLETED").Visible = False

        gv.Columns("HEADER LENGTH").Visible = False
        gv.Columns("HEADER VERSION").Visible = False
        gv.Columns("COMPRESSION METHOD").Visible = False
        gv.Columns("FIRMWARE VERSION").Visible = False
        gv.Columns("HARDWARE VERSION").Visible = False

        gv.Columns("BATTERY VOLTAGE").Visible = False
        gv.Columns("UNIT ADDRESS").Visible = False
        gv.Columns("SERIAL NUMBER").Visible = False

        gv.Columns("DATA LENGTH").Visible = False
        gv.Columns("SAMPLE RATE").Visible = False
        gv.Columns("ADC PRESSURE").Visible = False
        gv.Columns("ADC TEMPERATURE").Visible = False
        gv.Columns("TEMPERATURE (Celsius)").Visible = False
        gv.Columns("START OF DATA").Visible = False
        gv.Columns("FLUID KICK").Visible = False
        gv.Columns("TEN COLLAR SPACING START").Visible = False
        gv.Columns("TEN COLLAR SPACING END").Visible = False
        gv.Columns("FIXED CALLIPER COUNT").Visible = False

        gv.Columns("SPACING COVERAGE (%)").Visible = False
        gv.Columns("AVERAGE HITS (%)").Visible = False
        gv.Columns("SPREAD UNIFORMITY (%)").Visible = False

        gv.Columns("EVENT LOCATION").Visible = False
        gv.Columns("EVENT NAME").Visible = False

        gv.Columns("EVENT DEPTH (m)").Visible = False
        gv.Columns("EVENT JOINT COUNT").Visible = False
        gv.Columns("PEAK-BASED COUNT").Visible = False

        gv.Columns("TUBING PRESSURE (kPag)").Visible = False
        gv.Columns("STROKE LENGTH (inches)").Visible = False
        gv.Columns("PUMPING SPEED (SPM)").Visible = False
        gv.Columns("PUMP SPEED (RPM)").Visible = False

    End Sub

    Private Sub bbiQuit_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles bbiQuit.ItemClick
        ' Close goes through the form's normal closing sequence and does not exit the application
        ' directly.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True when closing may go ahead and False when it should be stopped. With the
    ''' ConfirmExit setting off, it returns True without showing anything.
    ''' </summary>
    Private Function Confirm_Exit() As Boolean
        Dim retValue As Boolean = False

        If My.Settings.ConfirmExit = False Then
            retValue = True

        Else
            Dim dlg As New dxfrmConfirmExit
            Dim results As DialogResult = dlg.ShowDialog(Me)
            ' The checkbox is read after the modal dialog returns but before Dispose. Ticking it
            ' turns off future prompts whatever button was pressed, so the setting is saved even
            ' when the answer is No.
            If dlg.ceDontAsk.EditValue = True Then
                My.Settings.ConfirmExit = False
                My.Settings.Save()
            End If
            dlg.Dispose()
            GC.Collect()

            ' Only Yes allows closing. No, Cancel or closing the dialog box all leave retValue
            ' False.
            If results = Windows.Forms.DialogResult.Yes Then
                retValue = True
            End If
        End If


        Return retValue

    End Function


#End Region

End Class
