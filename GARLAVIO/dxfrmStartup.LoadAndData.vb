' Prepares the startup form when it loads: it sets the window title, restores the saved skin,
' builds the file-list and recent-folder tables, picks the starting folder, and then either opens
' device communications or lists the folder's files. InitData must run before data.Clear,
' InitGridColumns and LoadFoldersMRU, because it creates the data and MRU tables that those steps
' and the folder choice use. Every column is built by AddColumn, so each column's caption always
' equals its name.
Imports System.IO
Partial Public Class dxfrmStartup
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub dxfrmStartup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim strTempString As String
        If My.Application.Info.Title <> "" Then
            strTempString = My.Application.Info.Title
        Else
            ' If the application title is missing, use the application name, without the extension
            strTempString = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("{0}", strTempString)


        Dim i As Integer = 0
        ' Scans the bar items from index 0 with an Int16 counter, converting it with CInt for each
        ' lookup. Only BarButtonItems whose caption is one of the listed skin names are compared
        ' with My.Settings.Appearance. The first match is clicked, which runs that button's
        ' handler, and the loop exits, so at most one skin button is clicked. If nothing matches,
        ' no button is clicked.
        For j As Int16 = i To MainBarManager.Items.Count - 1
            'Check if it's a BarButtonItem
            If TypeOf (MainBarManager.Items(CInt(j))) Is DevExpress.XtraBars.BarButtonItem Then
                Select Case MainBarManager.Items(CInt(j)).Caption
                    Case "Default", "Caramel", "Blue", "Pink", "Green", "Black", "Silver", "Christmas", "X-mas", "Xmas", "Valentine", "McSkin", "Summer", "Halloween", "Spring"
                        If MainBarManager.Items(CInt(j)).Caption = My.Settings.Appearance Then
                            MainBarManager.Items(CInt(j)).PerformClick()
                            Exit For
                        End If
                End Select
            End If
        Next j

        ' setup the columns and such
        InitData()

        ' clear the full data table
        data.Clear()
        InitGridColumns()
        ' SELECTED is the only column that InitData adds with read-only set to False. Allowing
        ' edits on its grid column lets the user tick rows while the rest of the grid stays
        ' read-only.
        GridView1.Columns("SELECTED").OptionsColumn.AllowEdit = True
        ' Fills the MRU table that InitData just created. The folder choice below reads its first
        ' row, so this call must come first.
        LoadFoldersMRU(gcMRU, MRU)

        ' set the start dir
        Dim newSelectedPath = DoesFolderExist("\Data")
        ' Start-folder priority: the default from DoesFolderExist is kept unless a better folder
        ' is found. With the fixed-folder setting on, only the configured path is tried, and only
        ' if it exists; the MRU list is then ignored even when the configured path is missing.
        ' With the setting off, the first MRU row is used if that folder still exists.
        If (My.Settings.FixedApplicationStartFolder) Then
            If (My.Computer.FileSystem.DirectoryExists(My.Settings.ApplicationStartFolderPath)) Then
                newSelectedPath = My.Settings.ApplicationStartFolderPath
            End If
        Else
            ' AndAlso short-circuits, so Rows(0) is never read from an empty MRU table.
            If MRU.Rows.Count > 0 AndAlso My.Computer.FileSystem.DirectoryExists(MRU.Rows(0)("RECENT FOLDER PATH").ToString) Then
                newSelectedPath = MRU.Rows(0)("RECENT FOLDER PATH").ToString
            End If
        End If
        ' If neither the default nor any override produced a path, the program's own startup
        ' folder is used.
        If newSelectedPath.Length = 0 Then
            newSelectedPath = Application.StartupPath
        End If
        ' Normalises the path to end in a backslash, so "C:\Shots" becomes "C:\Shots\". A path
        ' that already ends in "\" is left unchanged.
        If Not newSelectedPath.EndsWith("\") Then newSelectedPath &= "\"
        lcCurrentFolderPath.Text = newSelectedPath


        ' Check if Smart-Shot feature is enabled
        IsSmartShotFeatureEnabled = My.Settings.IsSmartShotFeatureEnabled

        ' Check if Wizard feature is enabled
        IsWizardFeatureEnabled = My.Settings.IsWizardFeatureEnabled

        ' set the enabled feature here, because of timing issues with caption changes on mainform
        nbiCalcADDCount.Enabled = IsSmartShotFeatureEnabled

        ' When starting with device communications, this handler does not refresh the file list or
        ' run CalculateDeltaTimes. In the other branch the list is refreshed first and
        ' CalculateDeltaTimes runs after it.
        If My.Settings.OptionStartWithDeviceCommunications Then
            bbiCommunications.PerformClick()
        Else
            RefreshFileList(Me, data, GridControl1, MRU)
            CalculateDeltaTimes()

            Me.Activate()
            Me.BringToFront()
        End If

    End Sub

    'Add Column names here (not Column CAPTION for GridView)
    Private Sub InitData()

        ' Each call replaces data and MRU with new, empty tables, so any reference to the previous
        ' tables no longer sees the grid's rows. BeginInit and EndInit bracket the column setup.
        data = New DataTable("ColumnsTable")
        data.BeginInit()

        ' File Transfer Information
        AddColumn(data, "SELECTED", System.Type.GetType("System.Boolean"), False)
        AddColumn(data, "FILE NAME", System.Type.GetType("System.String"), True)
        AddColumn(data, "CREATED", System.Type.GetType("System.DateTime"), True)
        AddColumn(data, "MODIFIED", System.Type.GetType("System.DateTime"), True)
        AddColumn(data, "LAST ACCESSED", System.Type.GetType("System.DateTime"), True)
        AddColumn(data, "FILE LENGTH", System.Type.GetType("System.Int32"), True)

        ' Shot Information
        AddColumn(data, "U.W.I.", System.Type.GetType("System.String"), True)
        AddColumn(data, "WELL NAME", System.Type.GetType("System.String"), True)
        AddColumn(data, "DATE - TIME", GetType(System.DateTime), True)
        AddColumn(data, "HOURS", System.Type.GetType("System.Double"), True)
        AddColumn(data, "SENT", System.Type.GetType("System.Boolean"), True)
        AddColumn(data, "FLAGS", System.Type.GetType("System.UInt16"), True)
        AddColumn(data, "ALLOCATED", System.Type.GetType("System.Boolean"), True)
        AddColumn(data, "COMPLETED", System.Type.GetType("System.Boolean"), True)
        AddColumn(data, "HEADER LENGTH", System.Type.GetType("System.UInt16"), True)
        AddColumn(data, "HEADER VERSION", System.Type.GetType("System.UInt16"), True)
        AddColumn(data, "COMPRESSION METHOD", System.Type.GetType("System.Byte"), True)

        ' Device Settings
        AddColumn(data, "FIRMWARE VERSION", System.Type.GetType("System.String"), True)
        AddColumn(data, "HARDWARE VERSION", System.Type.GetType("System.String"), True)
        AddColumn(data, "BATTERY VOLTAGE", System.Type.GetType("System.Single"), True)
        AddColumn(data, "UNIT ADDRESS", System.Type.GetType("System.String"), True)
        AddColumn(data, "SERIAL NUMBER", System.Type.GetType("System.String"), True)

        ' Shot Notes 
        AddColumn(data, "NOTES", System.Type.GetType("System.String"), True)

        ' Data Acquisition
        AddColumn(data, "DATA LENGTH", System.Type.GetType("System.UInt16"), True)
        AddColumn(data, "SAMPLE RATE", System.Type.GetType("System.Single"), True)

        ' Pressure/Temperature Information
        AddColumn(data, "ADC PRESSURE", System.Type.GetType("System.Int32"), True)
        AddColumn(data, "ADC TEMPERATURE", System.Type.GetType("System.Int32"), True)
        AddColumn(data, "PRESSURE (kPag)", System.Type.GetType("System.Double"), True)
        AddColumn(data, "MANUALLY ENTERED PRESSURE", System.Type.GetType("System.Double"), True)
        AddColumn(data, "TEMPERATURE (Celsius)", System.Type.GetType("System.Double"), True)

        ' Auto-Calculations Relative to START OF DATA, etc.
        AddColumn(data, "START OF DATA", System.Type.GetType("System.Int32"), True)
        AddColumn(data, "FLUID KICK", System.Type.GetType("System.Int32"), True)
        AddColumn(data, "RETURN TIME (seconds)", System.Type.GetType("System.Double"), True)
        AddColumn(data, "TEN COLLAR SPACING START", System.Type.GetType("System.Int32"), True)
        AddColumn(data, "TEN COLLAR SPACING END", System.Type.GetType("System.Int32"), True)
        AddColumn(data, "FIXED CALLIPER COUNT", System.Type.GetType("System.Double"), True)
        AddColumn(data, "ROLLING CALLIPER COUNT", System.Type.GetType("System.Double"), True)
        AddColumn(data, "MANUALLY ENTERED COUNT", System.Type.GetType("System.Double"), True)
        AddColumn(data, "SMART-SHOT COUNT", System.Type.GetType("System.Double"), True)
        AddColumn(data, "SPACING COVERAGE (%)", System.Type.GetType("System.Single"), True)
        AddColumn(data, "AVERAGE HITS (%)", System.Type.GetType("System.Single"), True)
        AddColumn(data, "SPREAD UNIFORMITY (%)", System.Type.GetType("System.Single"), True)
        AddColumn(data, "CONFIDENCE LEVEL", System.Type.GetType("System.String"), True)
        AddColumn(data, "EVENT LOCATION", System.Type.GetType("System.Int32"), True)
        AddColumn(data, "EVENT NAME", System.Type.GetType("System.String"), True)
        AddColumn(data, "EVENT DEPTH (m)", System.Type.GetType("System.Double"), True)
        AddColumn(data, "EVENT JOINT COUNT", System.Type.GetType("System.Double"), True)
        AddColumn(data, "EVENT-BASED COUNT", System.Type.GetType("System.Double"), True)
        AddColumn(data, "ACOUSTIC VELOCITY COUNT", System.Type.GetType("System.Double"), True)
        AddColumn(data, "PEAK-BASED COUNT", System.Type.GetType("System.Double"), True)

        ' Calculations for manual flow and speeds
        AddColumn(data, "TUBING PRESSURE (kPag)", System.Type.GetType("System.Double"), True)
        AddColumn(data, "STROKE LENGTH (inches)", System.Type.GetType("System.Double"), True)
        AddColumn(data, "PUMPING SPEED (SPM)", System.Type.GetType("System.Double"), True)
        AddColumn(data, "PUMP SPEED (RPM)", System.Type.GetType("System.Double"), True)

        data.EndInit()

        ' Most Recently Used Folders Table
        MRU = New DataTable("MRU_Data_Folders")
        ' Holds recent folders as two read-only string columns. The load handler reads "RECENT
        ' FOLDER PATH" from row 0, so renaming that column would break the start-folder choice.
        MRU.BeginInit()
        AddColumn(MRU, "RECENT FOLDER PATH", System.Type.GetType("System.String"), True)
        AddColumn(MRU, "FOLDER NAME", System.Type.GetType("System.String"), True)
        MRU.EndInit()

    End Sub

    ''' <summary>
    ''' Shorthand overload that passes False for the read-only flag, so columns made through it stay
    ''' editable.
    ''' </summary>
    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal type As Type)
        AddColumn(data, name, type, False)
    End Sub
    ''' <summary>
    ''' Creates the column with its caption set to its name and its read-only flag set from ro, then
    ''' appends it to the given table. Adding a name that the table already has would make
    ''' Columns.Add throw, so each name in InitData must be unique per table.
    ''' </summary>
    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal type As Type, ByVal ro As Boolean)
        Dim col As DataColumn = New DataColumn(name, type)
        col.Caption = name
        col.ReadOnly = ro
        data.Columns.Add(col)
    End Sub

End Class
