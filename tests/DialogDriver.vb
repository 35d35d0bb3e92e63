Imports System.Windows.Forms

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Plays the user at the modal windows that a test's call opens: every 100 ms it hands each new
''' visible window to the test's handler, which presses its buttons. What the handler throws is kept
''' in Errors, so that it never breaks into the program's own loops.
''' </summary>
Friend Class DialogDriver
    Implements IDisposable

    Friend ReadOnly Seen As New List(Of String)
    Friend ReadOnly Errors As New List(Of Exception)
    Private ReadOnly handler As Action(Of Form)
    Private ReadOnly handled As New HashSet(Of Form)
    Private WithEvents tmr As New Timer With {.Interval = 100}

    Friend Sub New(ByVal onForm As Action(Of Form))
        handler = onForm
        tmr.Start()
    End Sub

    Private Sub tmr_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmr.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Visible AndAlso handled.Add(f) Then
                Seen.Add(f.Text)
                Try
                    handler(f)
                Catch ex As Exception
                    Errors.Add(ex)
                End Try
            End If
        Next
    End Sub

    ''' <summary>Finds a control of the form by its designer name.</summary>
    Friend Shared Function Find(Of T As Control)(ByVal f As Control, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True).First(), T)
    End Function

    ''' <summary>Clicks the button whose text is given (message boxes have no names), if the form has one.</summary>
    Friend Shared Sub Press(ByVal f As Form, ByVal text As String)
        Dim all As New List(Of Control)
        Dim walk As Action(Of Control) = Sub(c)
                                             all.Add(c)
                                             For Each child As Control In c.Controls : walk(child) : Next
                                         End Sub
        walk(f)
        Dim b As Control = all.FirstOrDefault(Function(c) TypeOf c Is IButtonControl AndAlso c.Text.Replace("&", "") = text)
        If b IsNot Nothing Then CType(b, IButtonControl).PerformClick()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        tmr.Stop()
        tmr.Dispose()
    End Sub
End Class
