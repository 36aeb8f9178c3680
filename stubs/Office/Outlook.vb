' Stands in for the Outlook object model (Microsoft.Office.Interop.Outlook) and for Outlook itself:
' one explorer window over an Inbox and a Calendar, inspector windows for opened mails, and the
' add-in lifecycle at startup and shutdown.
Imports Extensibility
Imports Microsoft.Office.Core

Namespace Microsoft.Office.Interop.Outlook

    Public Enum OlItemType
        olMailItem = 0
        olAppointmentItem = 1
    End Enum

    Public Enum OlBodyFormat
        olFormatUnspecified = 0
        olFormatPlain = 1
        olFormatHTML = 2
        olFormatRichText = 3
    End Enum

    Public Enum OlImportance
        olImportanceLow = 0
        olImportanceNormal = 1
        olImportanceHigh = 2
    End Enum

    Public Class Application
        Private m_Loop As ApplicationContext
        Public ReadOnly Property Explorers As New Explorers
        Public ReadOnly Property Inspectors As New Inspectors
        Public ReadOnly Property COMAddIns As New COMAddIns
        ''' <summary>
        ''' Outlook reaches these folders through GetDefaultFolder on its namespace, not as
        ''' properties of Application.
        ''' </summary>
        Public ReadOnly Property Inbox As New MAPIFolder("Inbox", OlItemType.olMailItem)
        Public ReadOnly Property Calendar As New MAPIFolder("Calendar", OlItemType.olAppointmentItem)

        Public Sub New()
            Explorers.List.Add(New Explorer(Me))
        End Sub

        Public Function ActiveExplorer() As Explorer
            If Explorers.List.Count = 0 Then Return Nothing
            Return Explorers.List(0)
        End Function

        ' Creates the add-in by its ProgID and starts it as Outlook does at startup.
        Public Function LoadAddIn(ByVal ProgID As String) As COMAddIn
            Dim addIn As COMAddIn = Nothing
            For Each known As COMAddIn In COMAddIns.List
                If String.Equals(known.ProgID, ProgID, StringComparison.OrdinalIgnoreCase) Then addIn = known
            Next
            If addIn Is Nothing Then
                addIn = New COMAddIn(Me, ProgID)
                COMAddIns.List.Add(addIn)
            End If
            addIn.Load(ext_ConnectMode.ext_cm_Startup)
            Dim custom As Array = New Object() {}
            addIn.Instance.OnStartupComplete(custom)
            Return addIn
        End Function

        ' What the user's "Add-ins > Remove" does.
        Public Sub RemoveAddIn(ByVal ProgID As String)
            COMAddIns.Item(ProgID).Connect = False
        End Sub

        ' Shows the explorer and runs the message loop until the last window closes.
        Public Sub Run()
            If ActiveExplorer() Is Nothing Then Exit Sub
            ActiveExplorer.Display()
            m_Loop = New ApplicationContext
            System.Windows.Forms.Application.Run(m_Loop)
            m_Loop = Nothing
        End Sub

        ' After the last window closes the add-ins are shut down and the message loop ends.
        Friend Sub WindowClosed()
            If Explorers.Count > 0 Or Inspectors.Count > 0 Then Exit Sub
            Dim custom As Array = New Object() {}
            For Each addIn As COMAddIn In COMAddIns.List
                If addIn.Connect Then addIn.Instance.OnBeginShutdown(custom)
            Next
            For Each addIn As COMAddIn In COMAddIns.List
                If addIn.Connect Then addIn.Unload(ext_DisconnectMode.ext_dm_HostShutdown)
            Next
            If m_Loop IsNot Nothing Then m_Loop.ExitThread()
        End Sub
    End Class

    Public Class Explorers
        Friend ReadOnly List As New List(Of Explorer)

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property
    End Class

    Public Class Inspectors
        Friend ReadOnly List As New List(Of Inspector)
        Public Event NewInspector(ByVal Inspector As Inspector)

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Friend Sub Add(ByVal Inspector As Inspector)
            List.Add(Inspector)
            RaiseEvent NewInspector(Inspector)
        End Sub
    End Class

    Public Class Explorer
        Private m_App As Application
        Private m_Window As ExplorerWindow
        Public Event Close()
        Public Event BeforeFolderSwitch(ByVal NewFolder As Object, ByRef Cancel As Boolean)
        Public ReadOnly Property CurrentFolder As MAPIFolder
        Public ReadOnly Property CommandBars As CommandBars

        Friend Sub New(ByVal app As Application)
            m_App = app
            _CurrentFolder = app.Inbox
            m_Window = New ExplorerWindow(Me, app)
            _CommandBars = New CommandBars(m_Window.BarPanel)
        End Sub

        Public ReadOnly Property Selection As Selection
            Get
                Return New Selection(m_Window.SelectedMails())
            End Get
        End Property

        Public Sub Display()
            m_Window.Show()
        End Sub

        ' What the user's click on a folder does: the add-ins may cancel the switch.
        Public Sub SelectFolder(ByVal folder As MAPIFolder)
            If folder Is CurrentFolder Then Exit Sub
            Dim cancel As Boolean = False
            RaiseEvent BeforeFolderSwitch(folder, cancel)
            If cancel Then Exit Sub
            _CurrentFolder = folder
            m_Window.ShowFolder(folder)
        End Sub

        ' What the user's (ctrl-)click on mails in the list does.
        Public Sub SelectMails(ByVal ParamArray mails() As MailItem)
            m_Window.SelectMails(mails)
        End Sub

        ' What the user's double-click on a mail does.
        Public Function OpenMail(ByVal mail As MailItem) As Inspector
            Dim inspector As New Inspector(m_App, mail)
            m_App.Inspectors.Add(inspector)
            inspector.Display()
            Return inspector
        End Function

        Public Sub CloseWindow()
            If m_Window.Visible Then
                m_Window.Close()
            Else
                WindowClosed()
            End If
        End Sub

        ' The explorer is gone from Explorers when Close is raised.
        Friend Sub WindowClosed()
            If Not m_App.Explorers.List.Remove(Me) Then Exit Sub
            RaiseEvent Close()
            m_App.WindowClosed()
        End Sub
    End Class

    Public Class Inspector
        Private m_App As Application
        Private m_Window As InspectorWindow
        Public Event Close()

        Friend Sub New(ByVal app As Application, ByVal mail As MailItem)
            m_App = app
            m_Window = New InspectorWindow(Me, mail)
        End Sub

        Friend Sub Display()
            m_Window.Show()
        End Sub

        Public Sub CloseWindow()
            If m_Window.Visible Then
                m_Window.Close()
            Else
                WindowClosed()
            End If
        End Sub

        ' The inspector still counts in Inspectors while Close is raised.
        Friend Sub WindowClosed()
            If Not m_App.Inspectors.List.Contains(Me) Then Exit Sub
            RaiseEvent Close()
            m_App.Inspectors.List.Remove(Me)
            m_App.WindowClosed()
        End Sub
    End Class

    Public Class MAPIFolder
        Public ReadOnly Property Name As String
        Public ReadOnly Property DefaultItemType As OlItemType
        ''' <summary>
        ''' This is a plain list with indexes from 0, unlike Outlook's Items collection, whose index
        ''' starts at 1.
        ''' </summary>
        Public ReadOnly Property Items As New List(Of MailItem)

        Friend Sub New(ByVal name As String, ByVal itemType As OlItemType)
            Me.Name = name
            DefaultItemType = itemType
        End Sub
    End Class

    Public Class Selection
        Implements IEnumerable
        Private m_Items As List(Of MailItem)

        Friend Sub New(ByVal items As List(Of MailItem))
            m_Items = items
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return m_Items.Count
            End Get
        End Property

        ' Index is 1-based.
        Default Public ReadOnly Property Item(ByVal Index As Object) As Object
            Get
                Return m_Items(CInt(Index) - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return m_Items.GetEnumerator()
        End Function
    End Class

    Public Class MailItem
        Public Property BCC As String = ""
        Public Property Body As String = ""
        Public Property BodyFormat As OlBodyFormat = OlBodyFormat.olFormatPlain
        Public Property CC As String = ""
        Public Property HTMLBody As String = ""
        Public Property Importance As OlImportance = OlImportance.olImportanceNormal
        Public Property ReceivedTime As Date
        Public Property SentOn As Date
        Public Property SenderEmailAddress As String = ""
        Public Property SenderName As String = ""
        Public Property Subject As String = ""
        Public Property [To] As String = ""
        Public ReadOnly Property Recipients As New Recipients
    End Class

    Public Class Recipients
        Private m_List As New List(Of Recipient)

        ' Index is 1-based.
        Default Public ReadOnly Property Item(ByVal Index As Object) As Recipient
            Get
                Return m_List(CInt(Index) - 1)
            End Get
        End Property

        ''' <summary>
        ''' The name given is kept as the recipient's Address, unresolved. Outlook keeps it as Name
        ''' and fills Address only once the recipient is resolved.
        ''' </summary>
        Public Function Add(ByVal Name As String) As Recipient
            Dim recipient As New Recipient(Name)
            m_List.Add(recipient)
            Return recipient
        End Function
    End Class

    Public Class Recipient
        Public ReadOnly Property Address As String

        Friend Sub New(ByVal address As String)
            Me.Address = address
        End Sub
    End Class

End Namespace
