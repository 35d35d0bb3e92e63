' Stand-in for DevExpress.Data (not the real library): the sort, summary and selection types that the
' grid stand-in uses, written from the calls in GARLAVIO and QuaveDor.
Imports System.ComponentModel

Namespace DevExpress.Data

    Public Enum ColumnSortOrder
        None = 0
        Ascending = 1
        Descending = 2
    End Enum

    Public Enum SummaryItemType
        None = 0
        Sum = 1
        Min = 2
        Max = 3
        Count = 4
        Average = 5
    End Enum

    ' Raised by a view when its set of selected rows changes; ControllerRow is the row handle concerned
    ' (GridControl.InvalidRowHandle when the whole selection changed).
    Public Class SelectionChangedEventArgs
        Inherits EventArgs
        Public Sub New(ByVal action As CollectionChangeAction, ByVal controllerRow As Integer)
            Me.Action = action
            Me.ControllerRow = controllerRow
        End Sub
        Public ReadOnly Property Action As CollectionChangeAction
        Public ReadOnly Property ControllerRow As Integer
    End Class

    Public Delegate Sub SelectionChangedEventHandler(ByVal sender As Object, ByVal e As SelectionChangedEventArgs)

End Namespace

Namespace DevExpress.Data.Filtering
    ' Only imported by the program's files; no type of it is used.
    Friend Module FilteringNote
    End Module
End Namespace
