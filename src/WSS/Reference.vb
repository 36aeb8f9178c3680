' Acts as a SOAP client for a remote service: the constructor picks the endpoint, and each call is
' sent through the base class's Invoke with its reply unpacked into a String. The endpoint URL
' comes from the user's Visual Basic program settings, with a built-in default used when nothing
' is stored. The Url and UseDefaultCredentials properties hide the base versions so they can share
' the useDefaultCredentialsSetExplicitly flag. That flag decides whether changing the URL may
' switch default credentials off. Order matters only for credentials: setting
' UseDefaultCredentials before Url stops the Url setter from altering it.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSS
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Private MethodAPIActionChargeCreditCard_ElectraCashOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPIActionChargeCreditCard_ElectraCashV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPIActionSendToDesktopOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPIActionSendToDesktopV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPIDeleteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPIDeleteV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPIUpdateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPIUpdateV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPIInsertOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPIInsertV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPISelect_DataSetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPISelect_DataSetV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPISelect_XMLOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPISelect_XMLV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPICreateMethodAccountV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPICreateMethodTabGroupRoleV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPICreateMethodTabV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPIDeleteMethodTabLinkV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPICreateMethodUserV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPITableListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPITableListV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPIFieldListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPIFieldListV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPICreateTableOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPICreateTableV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPICreateFieldOperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPICreateFieldV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private MethodAPIGetScreenURLV2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Becomes True once credentials have been chosen deliberately, whether by a caller or by
        ''' the constructor for a remote endpoint; while it is False, the Url setter may clear the
        ''' default credentials the constructor turned on for a local endpoint.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' GetSetting reads the Url key of the Service section from the current user's Visual
            ' Basic program settings and returns the given default when the key is absent, so a
            ' stored value overrides the built-in endpoint without recompiling. Assigning through
            ' Me.Url also runs the shadowing setter below while the flag is still False.
            Me.Url = GetSetting("JaldaVex", "Service", "Url", "https://api.crmservice.example/CrmApi/service.asmx")
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowing property, which sets the flag to True, so the
                ' next statement must follow it to put the flag back to False and leave these
                ' credentials open to being cleared by a later Url change.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint the flag is marked as set, so later Url changes never
                ' touch UseDefaultCredentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Hides the base Url so that moving from a local to a non-local endpoint can drop the
        ''' default credentials that were switched on automatically.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three tests must hold: the current URL is local, nobody has set credentials
                ' by hand, and the new URL is not local. Example: an instance built with a local
                ' URL has credentials True and flag False, so assigning a remote URL sets
                ' credentials to False; assigning UseDefaultCredentials = True first makes the
                ' flag True and the credentials are kept.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' The base property is written directly so the flag stays False and the change
                    ' is not recorded as an explicit choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new address is stored only after the check, because the test above needs the
                ' old address still held in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Hides the base property so that any assignment, even one repeating the current value,
        ''' records that credentials were chosen explicitly and stops the Url setter from changing
        ''' them.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event MethodAPIActionChargeCreditCard_ElectraCashCompleted As MethodAPIActionChargeCreditCard_ElectraCashCompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPIActionChargeCreditCard_ElectraCashV2Completed As MethodAPIActionChargeCreditCard_ElectraCashV2CompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPIActionSendToDesktopCompleted As MethodAPIActionSendToDesktopCompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPIActionSendToDesktopV2Completed As MethodAPIActionSendToDesktopV2CompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPIDeleteCompleted As MethodAPIDeleteCompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPIDeleteV2Completed As MethodAPIDeleteV2CompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPIUpdateCompleted As MethodAPIUpdateCompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPIUpdateV2Completed As MethodAPIUpdateV2CompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPIInsertCompleted As MethodAPIInsertCompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPIInsertV2Completed As MethodAPIInsertV2CompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPISelect_DataSetCompleted As MethodAPISelect_DataSetCompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPISelect_DataSetV2Completed As MethodAPISelect_DataSetV2CompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPISelect_XMLCompleted As MethodAPISelect_XMLCompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPISelect_XMLV2Completed As MethodAPISelect_XMLV2CompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPICreateMethodAccountV2Completed As MethodAPICreateMethodAccountV2CompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPICreateMethodTabGroupRoleV2Completed As MethodAPICreateMethodTabGroupRoleV2CompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPICreateMethodTabV2Completed As MethodAPICreateMethodTabV2CompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPIDeleteMethodTabLinkV2Completed As MethodAPIDeleteMethodTabLinkV2CompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPICreateMethodUserV2Completed As MethodAPICreateMethodUserV2CompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPITableListCompleted As MethodAPITableListCompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPITableListV2Completed As MethodAPITableListV2CompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPIFieldListCompleted As MethodAPIFieldListCompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPIFieldListV2Completed As MethodAPIFieldListV2CompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPICreateTableCompleted As MethodAPICreateTableCompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPICreateTableV2Completed As MethodAPICreateTableV2CompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPICreateFieldCompleted As MethodAPICreateFieldCompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPICreateFieldV2Completed As MethodAPICreateFieldV2CompletedEventHandler
        
        '''<remarks/>
        Public Event MethodAPIGetScreenURLV2Completed As MethodAPIGetScreenURLV2CompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPIActionSendEmail", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPIActionSendEmail(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strToEmail As String, ByVal strFromEmail As String, ByVal strFromName As String, ByVal strCCEmail As String, ByVal strBCCEmail As String, ByVal strSubject As String, ByVal strBody As String, ByVal strPriority As String, ByVal strAttachment As String, ByVal strServerAddress As String, ByVal strServerPassword As String, ByVal strServerUserName As String) As String
            ' Invoke serializes these arguments into a SOAP request in exactly this array order,
            ' which must match the service's parameter order, including the login and mail server
            ' credentials. It raises an exception instead of returning when the server replies
            ' with a fault.
            Dim results() As Object = Me.Invoke("MethodAPIActionSendEmail", New Object() {strCompanyAccount, strLogin, strPassword, strToEmail, strFromEmail, strFromName, strCCEmail, strBCCEmail, strSubject, strBody, strPriority, strAttachment, strServerAddress, strServerPassword, strServerUserName})
            ' Element 0 of the reply array holds the operation's return value; CType converts it
            ' from Object, and a Nothing reply comes back as Nothing.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
