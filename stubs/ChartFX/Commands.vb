' Stand-in for ChartFX.WinForms (not the real library): user commands, shown in the chart's
' right-click menu when added under CommandId.MainMenu; choosing one raises Chart.UserCommand.
Imports System.Collections.ObjectModel
Imports System.Drawing

Namespace ChartFX.WinForms

    Public Class Command
        Public Sub New(id As Integer)
            Me.ID = id
        End Sub

        Public ReadOnly Property ID As Integer
        Public Property Text As String = ""
        Public Property Enabled As Boolean = True
        Public Property Checked As Boolean
        Public Property Style As CommandStyles
        Public Property ImageIndex As Integer = -1
        ''' <summary>Ids of the commands listed under this one.</summary>
        Public ReadOnly Property SubCommands As New SubCommandCollection
    End Class

    Public Class SubCommandCollection
        Inherits Collection(Of Integer)
    End Class

    Public Class CommandCollection
        Private ReadOnly mItems As New Dictionary(Of Integer, Command)
        Friend ReadOnly Images As New List(Of Image)

        Public Sub Add(command As Command)
            mItems(command.ID) = command
        End Sub

        ''' <summary>Adds an image for commands and returns its index.</summary>
        Public Function AppendImage(image As Image) As Integer
            Images.Add(image)
            Return Images.Count - 1
        End Function

        Default Public ReadOnly Property Item(id As Integer) As Command
            Get
                If Not mItems.ContainsKey(id) Then mItems(id) = New Command(id)
                Return mItems(id)
            End Get
        End Property
    End Class

    Public Class CommandUIEventArgs
        Inherits EventArgs

        Public Sub New(commandId As Integer, hitType As HitType, series As Integer, point As Integer)
            Me.CommandId = commandId
            Me.HitType = hitType
            Me.Series = series
            Me.Point = point
        End Sub

        Public ReadOnly Property CommandId As Integer
        Public ReadOnly Property HitType As HitType
        Public ReadOnly Property Series As Integer
        Public ReadOnly Property Point As Integer
    End Class

    Public Delegate Sub CommandUIEventHandler(sender As Object, e As CommandUIEventArgs)

End Namespace
