' Stands in for the commercial control suite's tab control (namespace XtraTab): a WinForms TabControl
' that keeps every page in TabPages, shows only the pages whose PageVisible is True, and counts
' SelectedTabPageIndex over all pages, hidden ones included.

Namespace DevExpress.XtraTab

    Public Class TabPageChangedEventArgs
        Inherits EventArgs

        Public Sub New(prevPage As XtraTabPage, page As XtraTabPage)
            Me.PrevPage = prevPage
            Me.Page = page
        End Sub

        Public ReadOnly Property PrevPage As XtraTabPage
        Public ReadOnly Property Page As XtraTabPage
    End Class

    Public Class XtraTabPage
        Inherits TabPage

        Private _pageVisible As Boolean = True
        Friend Owner As XtraTabControl

        Public Property PageVisible As Boolean
            Get
                Return _pageVisible
            End Get
            Set(value As Boolean)
                _pageVisible = value
                If Owner IsNot Nothing Then Owner.UpdatePage(Me)
            End Set
        End Property
    End Class

    Public Class XtraTabPageCollection
        Inherits Collection(Of XtraTabPage)

        Private ReadOnly _owner As XtraTabControl

        Friend Sub New(owner As XtraTabControl)
            _owner = owner
        End Sub

        Public Sub AddRange(pages As XtraTabPage())
            For Each p As XtraTabPage In pages
                Add(p)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As XtraTabPage)
            MyBase.InsertItem(index, item)
            item.Owner = _owner
            _owner.PageAdded(item)
        End Sub
    End Class

    Public Class XtraTabControl
        Inherits TabControl
        Implements System.ComponentModel.ISupportInitialize

        Private ReadOnly _pages As XtraTabPageCollection
        Private _current As XtraTabPage
        Private _updating As Boolean

        Public Event SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs)

        Public Sub New()
            _pages = New XtraTabPageCollection(Me)
            Appearance = New DevExpress.Utils.AppearanceObject(AddressOf ApplyAppearance)
        End Sub

        Public Shadows ReadOnly Property Appearance As DevExpress.Utils.AppearanceObject

        ' All pages, hidden ones included; the base TabPages holds only the shown ones.
        Public Shadows ReadOnly Property TabPages As XtraTabPageCollection
            Get
                Return _pages
            End Get
        End Property

        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(MyBase.SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                If value IsNot Nothing AndAlso value.Parent Is Me Then MyBase.SelectedTab = value
                CheckSelection()
            End Set
        End Property

        Public Property SelectedTabPageIndex As Integer
            Get
                Dim p As XtraTabPage = SelectedTabPage
                If p Is Nothing Then Return -1
                Return _pages.IndexOf(p)
            End Get
            Set(value As Integer)
                If value >= 0 AndAlso value < _pages.Count Then SelectedTabPage = _pages(value)
            End Set
        End Property

        Friend Sub PageAdded(page As XtraTabPage)
            Appearance.ApplyTo(page)
            UpdatePage(page)
        End Sub

        ' Adds the page to the shown tabs or takes it out, keeping the order of TabPages and, where it
        ' is still shown, the selected page.
        Friend Sub UpdatePage(page As XtraTabPage)
            Dim selected As TabPage = MyBase.SelectedTab
            _updating = True
            If page.PageVisible AndAlso page.Parent IsNot Me Then
                Dim shownBefore As Integer = 0
                For Each p As XtraTabPage In _pages
                    If p Is page Then Exit For
                    If p.Parent Is Me Then shownBefore += 1
                Next
                MyBase.TabPages.Insert(shownBefore, page)
                If selected IsNot Nothing Then MyBase.SelectedTab = selected
            ElseIf Not page.PageVisible AndAlso page.Parent Is Me Then
                Dim index As Integer = MyBase.TabPages.IndexOf(page)
                MyBase.TabPages.Remove(page)
                If selected Is page AndAlso MyBase.TabCount > 0 Then
                    MyBase.SelectedIndex = Math.Min(index, MyBase.TabCount - 1)
                ElseIf selected IsNot Nothing Then
                    MyBase.SelectedTab = selected
                End If
            End If
            _updating = False
            CheckSelection()
        End Sub

        Private Sub CheckSelection()
            Dim p As XtraTabPage = SelectedTabPage
            If p Is _current Then Return
            Dim prev As XtraTabPage = _current
            _current = p
            RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs(prev, p))
        End Sub

        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            If Not _updating Then CheckSelection()
        End Sub

        Private Sub ApplyAppearance()
            For Each p As XtraTabPage In _pages
                Appearance.ApplyTo(p)
            Next
        End Sub

        ''' <summary>
        ''' Both do nothing here; in the suite they hold back the control's layout and updates until
        ''' EndInit.
        ''' </summary>
        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                For Each p As XtraTabPage In _pages
                    If p.Parent IsNot Me Then p.Dispose()
                Next
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
