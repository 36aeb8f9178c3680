' Stands in for the Office add-in list (Microsoft.Office.Core COMAddIns and COMAddIn): the host
' creates an add-in by its ProgID, and clearing Connect unloads it as the user's removal does.
Imports Extensibility

Namespace Microsoft.Office.Core

    Public Class COMAddIns
        Friend ReadOnly List As New List(Of COMAddIn)

        ' Index is a ProgID or a 1-based position.
        Default Public ReadOnly Property Item(ByVal Index As Object) As COMAddIn
            Get
                If TypeOf Index Is String Then
                    For Each addIn As COMAddIn In List
                        If String.Equals(addIn.ProgID, CStr(Index), StringComparison.OrdinalIgnoreCase) Then Return addIn
                    Next
                    Throw New ArgumentException("No add-in " & CStr(Index) & ".")
                End If
                Return List(CInt(Index) - 1)
            End Get
        End Property
    End Class

    Public Class COMAddIn
        Private m_Application As Object
        Friend Instance As IDTExtensibility2
        ' Named ProgID, as the add-in reads it by reflection with that spelling.
        Public ReadOnly Property ProgID As String
        Public Property [Object] As Object

        Friend Sub New(ByVal application As Object, ByVal progId As String)
            m_Application = application
            Me.ProgID = progId
        End Sub

        Public Property Connect As Boolean
            Get
                Return Instance IsNot Nothing
            End Get
            Set(ByVal value As Boolean)
                If value And Instance Is Nothing Then
                    Load(ext_ConnectMode.ext_cm_AfterStartup)
                ElseIf Not value And Instance IsNot Nothing Then
                    Unload(ext_DisconnectMode.ext_dm_UserClosed)
                End If
            End Set
        End Property

        Friend Sub Load(ByVal mode As ext_ConnectMode)
            Dim custom As Array = New Object() {}
            Instance = CType(CreateObject(ProgID), IDTExtensibility2)
            Instance.OnConnection(m_Application, mode, Me, custom)
        End Sub

        Friend Sub Unload(ByVal mode As ext_DisconnectMode)
            Dim custom As Array = New Object() {}
            Dim addIn As IDTExtensibility2 = Instance
            Instance = Nothing
            addIn.OnDisconnection(mode, custom)
            [Object] = Nothing
        End Sub
    End Class

End Namespace
