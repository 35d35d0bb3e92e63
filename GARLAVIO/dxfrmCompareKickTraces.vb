''' <summary>
''' Declares the class with no members, so it adds no behavior or state.
''' </summary>
Public Class dxfrmCompareKickTraces

End Class
