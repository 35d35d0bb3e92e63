' Declares the designer half of a rolling-count wizard form: disposal of the designer component
' container, plus fields shared across the class. Fields cover well and shot details held as
' strings, an acoustic signal trace with its sample rate, spacing and grid data for a ten-collar
' method, and chart-printing page state.
#Region " Imports "

Imports DevExpress.XtraEditors
Imports System.Runtime.InteropServices
Imports ChartFX.WinForms
Imports System.ComponentModel
Imports System.Drawing.Printing

#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dxfrmWiz_PerformRollingCount
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container may be Nothing when the designer added no components, so it is disposed
        ' only then and only on the explicit disposing path.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs on both paths, whatever disposing is.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region " Declarations "

#Region " General "

	Friend strUWI As String
	Friend strWellName As String
	Friend strShotDateTime As String
	Friend strPressure As String
	Friend strNotes As String

	Friend SignalTrace As modViewSignals.structAcousticSignal
	Friend ShotSampleRate As Single

#End Region

#Region " Ten Collar Method "

	Private SpacingsArray() As modRollingCalliperCount.SpacingsArrayStructure
    Private SpacingsData As DataTable

	Private gridView As DevExpress.XtraGrid.Views.Grid.GridView

	Private MainData As DataTable

	Private StartupForm As Form

#End Region

#Region "Print Chart Specific"

	Private m_chart As ChartFX.WinForms.Chart

	Private m_firstPage As Boolean
	Private m_col As Integer
	Private m_row As Integer
	Private m_colCount As Integer
	Private m_rowCount As Integer
	Private m_pageWidth As Integer
	Private m_pageHeight As Integer
	Private m_Document As PrintDocument

#End Region

#End Region

End Class
