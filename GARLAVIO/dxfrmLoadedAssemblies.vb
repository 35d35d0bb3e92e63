Imports System.IO

''' <summary>
''' Shows a grid with one row per assembly the application has loaded, listing file details and
''' version, plus a footer that totals file sizes. On load the form sets its caption, builds an
''' empty DataTable schema, adds a row for every loaded assembly, then binds the table to the grid
''' and sets up the footer sum. The shared data field holds the table the grid is bound to. A radio
''' group swaps the grid's main view at runtime, and the OK button hides the form rather than
''' closing it.
''' </summary>
Public Class dxfrmLoadedAssemblies
#Region "Class Variables"
    ''' <summary>
    ''' Replaced by InitData on each load; FillData and InitGridColumns both work on whichever table
    ''' this field holds at the time.
    ''' </summary>
    Dim data As New DataTable
#End Region
#Region "Form Loading Code"
    Private Sub dxfrmLoadedAssemblies_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sAssemblyTitle As String

        If My.Application.Info.Title <> "" Then
            sAssemblyTitle = My.Application.Info.Title
        Else
            ' Falls back to the assembly name when no title is set.
            sAssemblyTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        ' A title of "Tools" gives the caption "Tools - Loaded Assemblies".
        Me.Text = String.Format("{0} - Loaded Assemblies", sAssemblyTitle)

        ' The table must be built and filled before InitGridColumns binds it and reads its column
        ' order.
        InitData()
        FillData()
        InitGridColumns()
    End Sub
    Private Sub InitData()
        ' Every column is marked read-only in the table.
        data = New DataTable("ColumnsTable")
        data.BeginInit()

        AddColumn(data, "Assembly Name", Type.GetType("System.String"), True)
        AddColumn(data, "Version", Type.GetType("System.String"), True)
        AddColumn(data, "Size", Type.GetType("System.Int32"), True)
        AddColumn(data, "Global Assembly Cache", Type.GetType("System.Boolean"), True)
        AddColumn(data, "Created", Type.GetType("System.String"), True)
        AddColumn(data, "Last Modified", Type.GetType("System.String"), True)
        AddColumn(data, "Location", Type.GetType("System.String"), True)

        data.EndInit()
    End Sub
    ''' <summary>
    ''' This overload makes the column writable.
    ''' </summary>
    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal type As Type)
        AddColumn(data, name, type, False)
    End Sub
    Private Sub AddColumn(ByVal data As DataTable, ByVal name As String, ByVal type As Type, ByVal ro As Boolean)
        ' The column name is what the grid columns and the footer's FieldName match on.
        Dim fi As New DataColumn(name, type)
        fi.Caption = name
        fi.ReadOnly = ro
        data.Columns.Add(fi)
    End Sub
    Private Sub FillData()
        Dim strValue As String
        Dim strFileName As String
        Dim strLastModified As String
        Dim strCreated As String
        Dim strFullPath As String = ""
        Dim strFormatted As String

        ' Clearing first means a repeated fill replaces the rows instead of appending to them.
        data.Clear()
        For i As Integer = 0 To My.Application.Info.LoadedAssemblies.Count - 1
            strFullPath = My.Application.Info.LoadedAssemblies.Item(i).Location
            ' Assemblies with no file at Location still get a row, with blank file fields.
            If My.Computer.FileSystem.FileExists(strFullPath) Then
                ' The "Assembly Name" column actually receives the file name, and "Location"
                ' receives the directory.
                strFileName = My.Computer.FileSystem.GetFileInfo(strFullPath).Name
                strValue = My.Computer.FileSystem.GetFileInfo(strFullPath).DirectoryName
                strCreated = My.Computer.FileSystem.GetFileInfo(strFullPath).CreationTime.ToString
                strLastModified = My.Computer.FileSystem.GetFileInfo(strFullPath).LastWriteTime.ToString
                ' The length goes in as text, and the Int32 "Size" column converts it when the row
                ' is added, so "1048576" is stored as 1048576.
                strFormatted = CStr(My.Computer.FileSystem.GetFileInfo(strFullPath).Length)
            Else
                strFileName = ""
                strValue = ""
                strCreated = ""
                strLastModified = ""
                strFormatted = ""
            End If

            data.Rows.Add(strFileName, _
                               My.Application.Info.LoadedAssemblies.Item(i).FullName.Split(New Char() {" "c})(1).Split(New Char() {"="c})(1).Split(New Char() {","c})(0), _
                               If(strFormatted = "", DBNull.Value, CObj(strFormatted)), _
                               My.Application.Info.LoadedAssemblies.Item(i).GlobalAssemblyCache, _
                               strCreated, _
                               strLastModified, _
                               strValue)
        Next
    End Sub
    Private Sub InitGridColumns()
        GridControl1.DataSource = data
        GridControl1.DefaultView.PopulateColumns()
        GridView1.BestFitColumns()

        ' show summary in the Footer
        Me.GridView1.OptionsView.ShowFooter = True
        ' Index 2 is "Size" only because PopulateColumns builds the grid columns in the
        ' DataTable's column order. FieldName must keep the same name.
        Me.GridView1.Columns(2).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        Me.GridView1.Columns(2).SummaryItem.FieldName = "Size"
        ' A total of 1234567 displays as "Total: 1,234,567 bytes".
        Me.GridView1.Columns(2).SummaryItem.DisplayFormat = "Total: {0:###,###,##0} bytes"
    End Sub
#End Region
#Region "Updating View Style"
    Private Sub sbtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sbtnOK.Click
        Me.Hide()

    End Sub
    ''' <summary>
    ''' viewName must be a view name that CreateView accepts. Only "GridView" gets MultiSelect
    ''' re-enabled.
    ''' </summary>
    Private Sub DoUpdateViewStyle(ByVal viewName As String)
        Dim prevView As DevExpress.XtraGrid.Views.Base.BaseView = GridControl1.MainView
        ' A freshly created view has default options, so MultiSelect is set again. The old view is
        ' disposed only after the switch.
        GridControl1.MainView = GridControl1.CreateView(viewName)
        If viewName = "GridView" Then
            Dim gridView As DevExpress.XtraGrid.Views.Grid.GridView = CType(GridControl1.MainView, DevExpress.XtraGrid.Views.Grid.GridView)
            gridView.OptionsSelection.MultiSelect = True
        End If
        If prevView IsNot Nothing Then
            prevView.Dispose()
        End If
    End Sub
    Private Sub radioGroup1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radioGroup1.SelectedIndexChanged
        ' The radio item's value, turned into a string, is the view name passed to CreateView.
        DoUpdateViewStyle(radioGroup1.EditValue.ToString)
    End Sub
#End Region
End Class
