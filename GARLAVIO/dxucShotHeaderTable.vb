Imports System.IO.Ports
Imports GARLAVIO.modRead
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class dxucShotHeaderTable
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when called from Dispose(); on the finalizer path
        ' (disposing = False) they must not be touched. components stays Nothing if the designer
        ' never created a container, hence the check.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths, so the base control always releases its window handle even when
        ' disposing is False.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared apart from the other view check boxes, so it is not inside the gcViews group by
    ''' position in this list; its parent is set where it is added to a container.
    ''' </summary>
    Friend WithEvents ceditStartDataTrace As DevExpress.XtraEditors.CheckEdit

	''' <summary>Holds our current serial port connection</summary>
	Private ConnectedSerialPort As SerialPort

	'''<summary>Holds our current firmware status information</summary>
	Private StatusInfo As FFSReadResponse_Type

	''' <summary>
	''' Reference fields start as Nothing, so any use of the owning form must allow for it being
	''' unset.
	''' </summary>
	Friend fMainForm As dxfrmCommunications

End Class
