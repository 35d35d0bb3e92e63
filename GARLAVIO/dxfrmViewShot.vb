' Designer-generated partial of a DevExpress form that declares its label controls, a button and
' an auto-hide dock container, and releases its component container on disposal. It also holds
' class-level fields for well and shot details kept as text, a sample rate, a spacings array, a
' startup-form reference, a split percentage and chart-printing state, so these values persist for
' the form's lifetime.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dxfrmViewShot
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on explicit disposal (disposing is True); the Nothing check
        ' covers a form whose designer added no components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Base disposal runs on every path, after the container, so the form's own resources are
        ' freed even when disposing is False.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lcLocal_AutoAveraged As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl12 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcGlobal_AutoAveraged As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl14 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl15 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcLocal_FluidKick As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl7 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lcGlobal_FluidKick As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl9 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl10 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents sbtnCompareFluidKickDataTreatments As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents hideContainerBottom As DevExpress.XtraBars.Docking.AutoHideContainer

#Region " Class Scope Variables & Properties (including Monitor Demo data ) "

#Region " Public Component Variables to hold Initialization Data "

    Friend strWellName As String
    Friend strUWI As String
    Friend strShotDateTime As String
    Friend strPressure As String
    Friend strNotes As String
    Friend ShotSampleRate As Single

#End Region

#Region " Win controls referenced in the part of the the partial class "
    ''' <summary>
    ''' Stays Nothing until an array is assigned.
    ''' </summary>
    Private SpacingsArray() As modRollingCalliperCount.SpacingsArrayStructure
#End Region

#Region " Sub forms called by the part of the partial class "

    Private StartupForm As dxfrmStartup

#End Region

#Region " Class variables for choosing multiple what to show "

    Private Split3_Percentage As Double

#End Region

#Region " Class Functions for Printing "

    ''' <summary>
    ''' Printing fields live at class level, so the chart, page flag, row and column positions and
    ''' page size keep their values between calls.
    ''' </summary>
    Private m_chart As ChartFX.WinForms.Chart
    Private m_firstPage As Boolean
    Private m_col, m_row As Integer
    Private m_colCount, m_rowCount As Integer
    Private m_pageWidth As Integer
    Private m_pageHeight As Integer
    Private m_Document As Printing.PrintDocument


    ' these next three items are specifically for printing


#End Region


#End Region

End Class
