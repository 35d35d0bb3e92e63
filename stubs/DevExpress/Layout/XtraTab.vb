' Stand-in for DevExpress.XtraTab (not the real library): a tab control and its pages, built on the
' Windows Forms TabControl/TabPage. Written from the calls in GARLAVIO and QuaveDor.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Windows.Forms
Imports DevExpress.Utils

Namespace DevExpress.XtraTab

    Public Enum TabHeaderLocation
        Top = 0
        Bottom = 1
        Left = 2
        Right = 3
    End Enum

    ''' <summary>
    ''' These arguments carry no data in this stub, whereas the DevExpress arguments give the new
    ''' page and the previous page (Page and PrevPage).
    ''' </summary>
    Public Class TabPageChangedEventArgs
        Inherits EventArgs
    End Class

    ' A page; PageVisible = False takes it out of the tab strip, True puts it back in its place.
    Public Class XtraTabPage
        Inherits TabPage

        Private mPageVisible As Boolean = True
        Friend Owner As XtraTabControl

        Public Property PageVisible As Boolean
            Get
                Return mPageVisible
            End Get
            Set(ByVal value As Boolean)
                If mPageVisible = value Then Return
                mPageVisible = value
                If Owner IsNot Nothing Then Owner.ShowPages()
            End Set
        End Property
    End Class

    ' Every page of the control, hidden ones included, in their order.
    Public Class XtraTabPageCollection
        Inherits Collection(Of XtraTabPage)

        Private ReadOnly mOwner As XtraTabControl

        Friend Sub New(ByVal owner As XtraTabControl)
            mOwner = owner
        End Sub

        Public Sub AddRange(ByVal pages As XtraTabPage())
            For Each p As XtraTabPage In pages
                Add(p)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As XtraTabPage)
            MyBase.InsertItem(index, item)
            item.Owner = mOwner
            mOwner.ShowPages()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            Me(index).Owner = Nothing
            MyBase.RemoveItem(index)
            mOwner.ShowPages()
        End Sub
    End Class

    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize

        Private ReadOnly mPages As XtraTabPageCollection
        Private mPendingPage As XtraTabPage
        Private mMultiLine As DefaultBoolean = DefaultBoolean.Default
        Private mHeaderLocation As TabHeaderLocation = TabHeaderLocation.Top
        Private mShowing As Boolean
        Private mInitializing As Boolean

        Public Event SelectedPageChanged(ByVal sender As Object, ByVal e As TabPageChangedEventArgs)

        Public Sub New()
            mPages = New XtraTabPageCollection(Me)
        End Sub

        ''' <summary>
        ''' This shadows the base TabPages. Code that reaches the control as a plain TabControl sees
        ''' only the visible pages, because ShowPages removes hidden pages from the base collection.
        ''' </summary>
        Public Shadows ReadOnly Property TabPages As XtraTabPageCollection
            Get
                Return mPages
            End Get
        End Property

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(ByVal value As XtraTabPage)
                If value IsNot Nothing AndAlso MyBase.TabPages.Contains(value) Then
                    SelectedTab = value
                    mPendingPage = Nothing
                Else
                    ' The designer names the selected page before it adds the pages.
                    mPendingPage = value
                End If
            End Set
        End Property

        Public Shadows Property MultiLine As DefaultBoolean
            Get
                Return mMultiLine
            End Get
            Set(ByVal value As DefaultBoolean)
                mMultiLine = value
                MyBase.Multiline = (value = DefaultBoolean.True)
            End Set
        End Property

        Public Property HeaderLocation As TabHeaderLocation
            Get
                Return mHeaderLocation
            End Get
            Set(ByVal value As TabHeaderLocation)
                mHeaderLocation = value
                Select Case value
                    Case TabHeaderLocation.Bottom : Alignment = TabAlignment.Bottom
                    Case TabHeaderLocation.Left : Alignment = TabAlignment.Left
                    Case TabHeaderLocation.Right : Alignment = TabAlignment.Right
                    Case Else : Alignment = TabAlignment.Top
                End Select
            End Set
        End Property

        ' Puts the visible pages into the tab strip in collection order, keeping the selected page if it stays.
        Friend Sub ShowPages()
            Dim before As TabPage = SelectedTab
            Dim selected As TabPage = before
            mShowing = True
            Try
                Dim shown As Integer = 0
                For Each p As XtraTabPage In mPages
                    If p.PageVisible Then
                        Dim at As Integer = MyBase.TabPages.IndexOf(p)
                        If at <> shown Then
                            If at >= 0 Then MyBase.TabPages.Remove(p)
                            MyBase.TabPages.Insert(shown, p)
                        End If
                        shown += 1
                    ElseIf MyBase.TabPages.Contains(p) Then
                        MyBase.TabPages.Remove(p)
                    End If
                Next
                For i As Integer = MyBase.TabPages.Count - 1 To shown Step -1
                    MyBase.TabPages.RemoveAt(i)
                Next
                If mPendingPage IsNot Nothing AndAlso MyBase.TabPages.Contains(mPendingPage) Then
                    selected = mPendingPage
                    mPendingPage = Nothing
                End If
                If selected Is Nothing OrElse Not MyBase.TabPages.Contains(selected) Then selected = SelectedTab
                ' Selecting again makes Mono show the page that takes the place of a removed selected page.
                SelectedIndex = -1
                If selected IsNot Nothing Then SelectedTab = selected
            Finally
                mShowing = False
            End Try
            If SelectedTab IsNot before Then OnSelectedIndexChanged(EventArgs.Empty)
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(ByVal e As EventArgs)
            If mShowing Then Return
            MyBase.OnSelectedIndexChanged(e)
            If mInitializing OrElse SelectedTab Is Nothing Then Return
            RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs())
        End Sub

        ' No SelectedPageChanged while the designer sets the control up.
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            mInitializing = True
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            mInitializing = False
        End Sub
    End Class

End Namespace
