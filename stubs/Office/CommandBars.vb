' Stands in for the Office command bars (Microsoft.Office.Core): each bar is drawn as a ToolStrip
' in the explorer window.
Namespace Microsoft.Office.Core

    Public Enum MsoBarPosition
        msoBarTop = 1
    End Enum

    Public Enum MsoControlType
        msoControlButton = 1
    End Enum

    Public Enum MsoButtonStyle
        msoButtonIconAndCaption = 3
    End Enum

    Public Class CommandBars
        Private m_Bars As New List(Of CommandBar)
        Private m_Host As Control

        Friend Sub New(ByVal host As Control)
            m_Host = host
        End Sub

        ' An unknown name raises an error, as Office does.
        Default Public ReadOnly Property Item(ByVal Index As Object) As CommandBar
            Get
                ' Only names are matched in this stub: a number is turned into text and compared
                ' with bar names. Office's CommandBars also accepts a 1-based index.
                For Each bar As CommandBar In m_Bars
                    If String.Equals(bar.Name, CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return bar
                Next
                Throw New ArgumentException("No command bar named " & CStr(Index) & ".")
            End Get
        End Property

        ''' <summary>
        ''' MenuBar and Temporary are ignored here. In Office, a bar added with Temporary set is
        ''' deleted when the host closes.
        ''' </summary>
        Public Function Add(Optional ByVal Name As Object = Nothing, Optional ByVal Position As Object = Nothing, Optional ByVal MenuBar As Object = Nothing, Optional ByVal Temporary As Object = Nothing) As CommandBar
            Dim bar As New CommandBar(Me, CStr(Name))
            If Position IsNot Nothing Then bar.Position = CType(Position, MsoBarPosition)
            m_Bars.Add(bar)
            m_Host.Controls.Add(bar.Strip)
            ' A later bar docks below the earlier ones.
            m_Host.Controls.SetChildIndex(bar.Strip, 0)
            Return bar
        End Function

        Friend Sub Remove(ByVal bar As CommandBar)
            m_Bars.Remove(bar)
            m_Host.Controls.Remove(bar.Strip)
        End Sub
    End Class

    Public Class CommandBar
        Private m_Owner As CommandBars
        Private m_Visible As Boolean
        Friend ReadOnly Name As String
        Friend ReadOnly Strip As New ToolStrip
        Public Property Position As MsoBarPosition
        Public ReadOnly Property Controls As CommandBarControls

        Friend Sub New(ByVal owner As CommandBars, ByVal name As String)
            m_Owner = owner
            Me.Name = name
            Controls = New CommandBarControls(Me)
            Strip.Dock = DockStyle.Top
            Strip.Visible = False
        End Sub

        Public Property Visible As Boolean
            Get
                Return m_Visible
            End Get
            Set(ByVal value As Boolean)
                m_Visible = value
                Strip.Visible = value
            End Set
        End Property

        Public Sub Delete()
            m_Owner.Remove(Me)
        End Sub

        ' Every argument may be left out; a given one must match.
        Public Function FindControl(Optional ByVal Type As Object = Nothing, Optional ByVal Id As Object = Nothing, Optional ByVal Tag As Object = Nothing, Optional ByVal Visible As Object = Nothing, Optional ByVal Recursive As Object = Nothing) As CommandBarControl
            ' Id and Recursive are ignored in this stub, whereas Office's FindControl also filters
            ' on the control's Id.
            For Each ctl As CommandBarControl In Controls.List
                If Type IsNot Nothing AndAlso CInt(Type) <> ctl.Type Then Continue For
                If Tag IsNot Nothing AndAlso CStr(Tag) <> ctl.Tag Then Continue For
                If Visible IsNot Nothing AndAlso CBool(Visible) AndAlso Not ctl.Visible Then Continue For
                Return ctl
            Next
            Return Nothing
        End Function
    End Class

    Public Class CommandBarControls
        Private m_Bar As CommandBar
        Friend ReadOnly List As New List(Of CommandBarControl)

        Friend Sub New(ByVal bar As CommandBar)
            m_Bar = bar
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Public Function Add(Optional ByVal Type As Object = Nothing, Optional ByVal Id As Object = Nothing, Optional ByVal Parameter As Object = Nothing, Optional ByVal Before As Object = Nothing, Optional ByVal Temporary As Object = Nothing) As CommandBarControl
            ' Only buttons can be made here, and Id, Before and Temporary are ignored, so each new
            ' button goes last. Office also adds other control types and inserts before the Before
            ' position.
            If Type IsNot Nothing AndAlso CInt(Type) <> MsoControlType.msoControlButton Then
                Throw New ArgumentException("Only buttons can be added.")
            End If
            Dim ctl As New CommandBarButton
            List.Add(ctl)
            m_Bar.Strip.Items.Add(ctl.Separator)
            m_Bar.Strip.Items.Add(ctl.Item)
            Return ctl
        End Function
    End Class

    Public MustInherit Class CommandBarControl
        Private m_Visible As Boolean = True
        Private m_Enabled As Boolean = True
        Private m_BeginGroup As Boolean
        Friend ReadOnly Item As New ToolStripButton
        Friend ReadOnly Separator As New ToolStripSeparator With {.Visible = False}
        Friend MustOverride ReadOnly Property Type As MsoControlType
        Public Property Tag As String = ""
        Public Property OnAction As String = ""

        Public Property Caption As String
            Get
                Return Item.Text
            End Get
            Set(ByVal value As String)
                Item.Text = value
            End Set
        End Property

        Public Property TooltipText As String
            Get
                Return Item.ToolTipText
            End Get
            Set(ByVal value As String)
                Item.ToolTipText = value
            End Set
        End Property

        Public Property BeginGroup As Boolean
            Get
                Return m_BeginGroup
            End Get
            Set(ByVal value As Boolean)
                m_BeginGroup = value
                Separator.Visible = m_BeginGroup And m_Visible
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return m_Visible
            End Get
            Set(ByVal value As Boolean)
                m_Visible = value
                Item.Visible = value
                Separator.Visible = m_BeginGroup And m_Visible
            End Set
        End Property

        Public Property Enabled As Boolean
            Get
                Return m_Enabled
            End Get
            Set(ByVal value As Boolean)
                m_Enabled = value
                Item.Enabled = value
            End Set
        End Property
    End Class

    Public Class CommandBarButton
        Inherits CommandBarControl

        Public Event Click(ByVal Ctrl As CommandBarButton, ByRef CancelDefault As Boolean)
        Public Property Style As MsoButtonStyle
        Public Property FaceId As Integer
        Public Property Picture As stdole.IPictureDisp
        Public Property Mask As stdole.IPictureDisp

        Friend Sub New()
            AddHandler Item.Click, Sub() Execute()
        End Sub

        Friend Overrides ReadOnly Property Type As MsoControlType
            Get
                Return MsoControlType.msoControlButton
            End Get
        End Property

        ' Raises Click as a user's click on the toolbar button does.
        Public Sub Execute()
            Dim cancelDefault As Boolean = False
            RaiseEvent Click(Me, cancelDefault)
        End Sub
    End Class

End Namespace
