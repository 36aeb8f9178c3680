' Acts as a client for a SOAP web service over HTTP, with operations that send email and submit
' card or bank-account charges. Most operations come in three calling styles: a blocking call, a
' Begin/End pair built on IAsyncResult, and an event-based Async call with a matching Completed
' event. Each style packs its arguments into an object array in the service's parameter order and
' passes the operation name to the inherited SoapHttpClientProtocol, which finds that operation's
' SOAP settings by name. Event-based calls use a cached SendOrPostCallback per operation, which
' sends completion through a private handler that wraps the base-class results into typed event
' args and raises the public event. Replies come back as an object array: slot 0 holds the return
' string, and any following slots hold ByRef outputs in declaration order.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSS
    
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Cached completion delegate for the event-based send-email call. It stays Nothing until
        ''' the first MethodAPIActionSendEmailAsync call creates it, and later calls reuse the same
        ''' delegate. InvokeAsync calls it with an InvokeCompletedEventArgs once the reply, a fault
        ''' or a cancellation is known.
        ''' </summary>
        Private MethodAPIActionSendEmailOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Same lazily created completion delegate as the field above, used only for
        ''' MethodAPIActionSendEmailV2Async.
        ''' </summary>
        Private MethodAPIActionSendEmailV2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created completion delegate for the event-based charge call that has the two
        ''' ByRef response parameters.
        ''' </summary>
        Private MethodAPIActionChargeCreditCard_PsiGateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Lazily created completion delegate for MethodAPIActionChargeCreditCard_PsiGateV2Async.
        ''' </summary>
        Private MethodAPIActionChargeCreditCard_PsiGateV2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Raised only for calls started with MethodAPIActionSendEmailAsync, never for Begin/End
        ''' calls. It fires on success, on failure and on cancellation. A failure is reported
        ''' through the args' Error property and is not thrown to the caller.
        ''' </summary>
        Public Event MethodAPIActionSendEmailCompleted As MethodAPIActionSendEmailCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a MethodAPIActionSendEmailV2Async call finishes, with the same success,
        ''' failure and cancellation rules as the send-email event above.
        ''' </summary>
        Public Event MethodAPIActionSendEmailV2Completed As MethodAPIActionSendEmailV2CompletedEventHandler
        
        ''' <summary>
        ''' Raised when an event-based charge with ByRef outputs finishes. Its args carry the full
        ''' Results array, so the two response values can be read from it.
        ''' </summary>
        Public Event MethodAPIActionChargeCreditCard_PsiGateCompleted As MethodAPIActionChargeCreditCard_PsiGateCompletedEventHandler
        
        ''' <summary>
        ''' Raised when a MethodAPIActionChargeCreditCard_PsiGateV2Async call finishes; only the
        ''' return string comes back.
        ''' </summary>
        Public Event MethodAPIActionChargeCreditCard_PsiGateV2Completed As MethodAPIActionChargeCreditCard_PsiGateV2CompletedEventHandler
        
        ''' <summary>
        ''' Starts the send-email request without blocking and returns an IAsyncResult. The caller
        ''' must pass that result to EndMethodAPIActionSendEmail to get the reply or to see any
        ''' fault. The fifteen arguments go into the array in the service's parameter order.
        ''' asyncState is handed back unchanged through the IAsyncResult.
        ''' </summary>
        Public Function BeginMethodAPIActionSendEmail(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strToEmail As String, ByVal strFromEmail As String, ByVal strFromName As String, ByVal strCCEmail As String, ByVal strBCCEmail As String, ByVal strSubject As String, ByVal strBody As String, ByVal strPriority As String, ByVal strAttachment As String, ByVal strServerAddress As String, ByVal strServerPassword As String, ByVal strServerUserName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MethodAPIActionSendEmail", New Object() {strCompanyAccount, strLogin, strPassword, strToEmail, strFromEmail, strFromName, strCCEmail, strBCCEmail, strSubject, strBody, strPriority, strAttachment, strServerAddress, strServerPassword, strServerUserName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke waits for the call started by BeginMethodAPIActionSendEmail to finish and
        ''' rethrows any SOAP fault or transport error. Otherwise it returns the decoded response
        ''' elements, with the operation's return string in slot 0.
        ''' </summary>
        Public Function EndMethodAPIActionSendEmail(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that passes Nothing as userState. The result arrives only through
        ''' MethodAPIActionSendEmailCompleted, so a handler must be attached before completion or
        ''' the reply is dropped.
        ''' </summary>
        Public Overloads Sub MethodAPIActionSendEmailAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strToEmail As String, ByVal strFromEmail As String, ByVal strFromName As String, ByVal strCCEmail As String, ByVal strBCCEmail As String, ByVal strSubject As String, ByVal strBody As String, ByVal strPriority As String, ByVal strAttachment As String, ByVal strServerAddress As String, ByVal strServerPassword As String, ByVal strServerUserName As String)
            Me.MethodAPIActionSendEmailAsync(strCompanyAccount, strLogin, strPassword, strToEmail, strFromEmail, strFromName, strCCEmail, strBCCEmail, strSubject, strBody, strPriority, strAttachment, strServerAddress, strServerPassword, strServerUserName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns at once. Completion is posted through the synchronization context captured when
        ''' the call starts, so in a UI application the Completed event runs back on the calling
        ''' thread. A non-Nothing userState must differ from that of every call still pending,
        ''' because the base class tracks pending calls by this value.
        ''' </summary>
        Public Overloads Sub MethodAPIActionSendEmailAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strToEmail As String, ByVal strFromEmail As String, ByVal strFromName As String, ByVal strCCEmail As String, ByVal strBCCEmail As String, ByVal strSubject As String, ByVal strBody As String, ByVal strPriority As String, ByVal strAttachment As String, ByVal strServerAddress As String, ByVal strServerPassword As String, ByVal strServerUserName As String, ByVal userState As Object)
            ' Creates the delegate once per instance; later calls skip the allocation.
            If (Me.MethodAPIActionSendEmailOperationCompleted Is Nothing) Then
                Me.MethodAPIActionSendEmailOperationCompleted = AddressOf Me.OnMethodAPIActionSendEmailOperationCompleted
            End If
            ' The name string is matched at run time against this class's SOAP method metadata. A
            ' misspelt or renamed operation therefore fails when called, not when compiled.
            Me.InvokeAsync("MethodAPIActionSendEmail", New Object() {strCompanyAccount, strLogin, strPassword, strToEmail, strFromEmail, strFromName, strCCEmail, strBCCEmail, strSubject, strBody, strPriority, strAttachment, strServerAddress, strServerPassword, strServerUserName}, Me.MethodAPIActionSendEmailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context captured by InvokeAsync. arg is always the base class's
        ''' InvokeCompletedEventArgs, so the cast cannot fail for calls started by this class.
        ''' </summary>
        Private Sub OnMethodAPIActionSendEmailOperationCompleted(ByVal arg As Object)
            ' In VB, the hidden field MethodAPIActionSendEmailCompletedEvent is Nothing when no
            ' handler is attached. In that case no args are built, and the completion is discarded
            ' even if it carries an error.
            If (Not (Me.MethodAPIActionSendEmailCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed across unchanged. When Error
                ' is set, Results holds no reply to read.
                RaiseEvent MethodAPIActionSendEmailCompleted(Me, New MethodAPIActionSendEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking, session-based send. The attribute sets the SOAP action and the request and
        ''' response namespaces, and selects literal, wrapped document style, so the arguments
        ''' become child elements of one wrapper element named after the operation. A SOAP fault is
        ''' thrown here as an exception once the HTTP response has been read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPIActionSendEmailV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPIActionSendEmailV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strToEmail As String, ByVal strFromEmail As String, ByVal strFromName As String, ByVal strCCEmail As String, ByVal strBCCEmail As String, ByVal strSubject As String, ByVal strBody As String, ByVal strPriority As String, ByVal strAttachment As String, ByVal strServerAddress As String, ByVal strServerPassword As String, ByVal strServerUserName As String) As String
            ' The array order follows the parameter list, with strSessionID fourth. It differs
            ' from MethodAPIActionSendEmail's array only by that added element, so the two arrays
            ' cannot be swapped.
            Dim results() As Object = Me.Invoke("MethodAPIActionSendEmailV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strToEmail, strFromEmail, strFromName, strCCEmail, strBCCEmail, strSubject, strBody, strPriority, strAttachment, strServerAddress, strServerPassword, strServerUserName})
            ' CType of a Nothing element gives Nothing, so a reply without a return element
            ' reaches the caller as Nothing rather than as an error.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of the session-based send. Its sixteen arguments must stay in the same order
        ''' as the blocking call's array.
        ''' </summary>
        Public Function BeginMethodAPIActionSendEmailV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strToEmail As String, ByVal strFromEmail As String, ByVal strFromName As String, ByVal strCCEmail As String, ByVal strBCCEmail As String, ByVal strSubject As String, ByVal strBody As String, ByVal strPriority As String, ByVal strAttachment As String, ByVal strServerAddress As String, ByVal strServerPassword As String, ByVal strServerUserName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MethodAPIActionSendEmailV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strToEmail, strFromEmail, strFromName, strCCEmail, strBCCEmail, strSubject, strBody, strPriority, strAttachment, strServerAddress, strServerPassword, strServerUserName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with BeginMethodAPIActionSendEmailV2. The return string is slot 0, and faults
        ''' are rethrown here.
        ''' </summary>
        Public Function EndMethodAPIActionSendEmailV2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload with no userState. Results arrive only through
        ''' MethodAPIActionSendEmailV2Completed.
        ''' </summary>
        Public Overloads Sub MethodAPIActionSendEmailV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strToEmail As String, ByVal strFromEmail As String, ByVal strFromName As String, ByVal strCCEmail As String, ByVal strBCCEmail As String, ByVal strSubject As String, ByVal strBody As String, ByVal strPriority As String, ByVal strAttachment As String, ByVal strServerAddress As String, ByVal strServerPassword As String, ByVal strServerUserName As String)
            Me.MethodAPIActionSendEmailV2Async(strCompanyAccount, strLogin, strPassword, strSessionID, strToEmail, strFromEmail, strFromName, strCCEmail, strBCCEmail, strSubject, strBody, strPriority, strAttachment, strServerAddress, strServerPassword, strServerUserName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based session send. The completion delegate is created on first use and shared by
        ''' later calls on this instance.
        ''' </summary>
        Public Overloads Sub MethodAPIActionSendEmailV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strToEmail As String, ByVal strFromEmail As String, ByVal strFromName As String, ByVal strCCEmail As String, ByVal strBCCEmail As String, ByVal strSubject As String, ByVal strBody As String, ByVal strPriority As String, ByVal strAttachment As String, ByVal strServerAddress As String, ByVal strServerPassword As String, ByVal strServerUserName As String, ByVal userState As Object)
            If (Me.MethodAPIActionSendEmailV2OperationCompleted Is Nothing) Then
                Me.MethodAPIActionSendEmailV2OperationCompleted = AddressOf Me.OnMethodAPIActionSendEmailV2OperationCompleted
            End If
            ' Same operation name and argument order as the blocking V2 send; the only difference
            ' is how the reply is delivered.
            Me.InvokeAsync("MethodAPIActionSendEmailV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strToEmail, strFromEmail, strFromName, strCCEmail, strBCCEmail, strSubject, strBody, strPriority, strAttachment, strServerAddress, strServerPassword, strServerUserName}, Me.MethodAPIActionSendEmailV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Repackages the base-class completion into MethodAPIActionSendEmailV2CompletedEventArgs,
        ''' and only when a handler is attached.
        ''' </summary>
        Private Sub OnMethodAPIActionSendEmailV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.MethodAPIActionSendEmailV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MethodAPIActionSendEmailV2Completed(Me, New MethodAPIActionSendEmailV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking charge call in which strGatewayResponse and strGatewayApproved are ByRef. Their
        ''' incoming values are sent as ordinary request elements, and after a successful reply both
        ''' are overwritten with the values the service returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPIActionChargeCreditCard_PsiGate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPIActionChargeCreditCard_PsiGate(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByRef strGatewayResponse As String, ByRef strGatewayApproved As String, ByVal strGateway As String, ByVal strGatewayUserName As String, ByVal strGatewayPassword As String, ByVal strGatewayCustomerName As String, ByVal strGatewayCustomerAddress As String, ByVal strGatewayCustomerCity As String, ByVal strGatewayCustomerState As String, ByVal strGatewayCustomerZipCode As String, ByVal strGatewayCustomerEmail As String, ByVal strGatewayCustomerCountry As String, ByVal strGatewayCustomerCVV As String, ByVal strGatewayCustomerSubTotal As String, ByVal strGatewayCustomerTax As String, ByVal strGatewayCustomerCreditCardNumber As String, ByVal strGatewayCustomerExpiryMonth As String, ByVal strGatewayCustomerExpiryYear As String, ByVal strGatewayCustomerTotal As String) As String
            ' strGatewayResponse and strGatewayApproved sit at positions 3 and 4 of this
            ' 22-element request array. In the reply they come back at results(1) and results(2),
            ' because the return value comes first and then each ByRef parameter follows in
            ' declaration order.
            Dim results() As Object = Me.Invoke("MethodAPIActionChargeCreditCard_PsiGate", New Object() {strCompanyAccount, strLogin, strPassword, strGatewayResponse, strGatewayApproved, strGateway, strGatewayUserName, strGatewayPassword, strGatewayCustomerName, strGatewayCustomerAddress, strGatewayCustomerCity, strGatewayCustomerState, strGatewayCustomerZipCode, strGatewayCustomerEmail, strGatewayCustomerCountry, strGatewayCustomerCVV, strGatewayCustomerSubTotal, strGatewayCustomerTax, strGatewayCustomerCreditCardNumber, strGatewayCustomerExpiryMonth, strGatewayCustomerExpiryYear, strGatewayCustomerTotal})
            ' Assigned only after Invoke returns normally. If Invoke throws, the caller's
            ' variables keep the values they were sent with.
            strGatewayResponse = CType(results(1),String)
            ' Second ByRef output, read from results(2). Swapping these two indexes would silently
            ' exchange the response and the approval value.
            strGatewayApproved = CType(results(2),String)
            ' The return string is read last but comes from slot 0, ahead of the two outputs.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' In the Begin form the two response parameters are ByVal inputs only. Their returned
        ''' values are collected by EndMethodAPIActionChargeCreditCard_PsiGate, so the caller must
        ''' use that method to read them.
        ''' </summary>
        Public Function BeginMethodAPIActionChargeCreditCard_PsiGate(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strGatewayResponse As String, ByVal strGatewayApproved As String, ByVal strGateway As String, ByVal strGatewayUserName As String, ByVal strGatewayPassword As String, ByVal strGatewayCustomerName As String, ByVal strGatewayCustomerAddress As String, ByVal strGatewayCustomerCity As String, ByVal strGatewayCustomerState As String, ByVal strGatewayCustomerZipCode As String, ByVal strGatewayCustomerEmail As String, ByVal strGatewayCustomerCountry As String, ByVal strGatewayCustomerCVV As String, ByVal strGatewayCustomerSubTotal As String, ByVal strGatewayCustomerTax As String, ByVal strGatewayCustomerCreditCardNumber As String, ByVal strGatewayCustomerExpiryMonth As String, ByVal strGatewayCustomerExpiryYear As String, ByVal strGatewayCustomerTotal As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MethodAPIActionChargeCreditCard_PsiGate", New Object() {strCompanyAccount, strLogin, strPassword, strGatewayResponse, strGatewayApproved, strGateway, strGatewayUserName, strGatewayPassword, strGatewayCustomerName, strGatewayCustomerAddress, strGatewayCustomerCity, strGatewayCustomerState, strGatewayCustomerZipCode, strGatewayCustomerEmail, strGatewayCustomerCountry, strGatewayCustomerCVV, strGatewayCustomerSubTotal, strGatewayCustomerTax, strGatewayCustomerCreditCardNumber, strGatewayCustomerExpiryMonth, strGatewayCustomerExpiryYear, strGatewayCustomerTotal}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Uses the same reply layout as the blocking call: results(0) is the return string,
        ''' results(1) is strGatewayResponse and results(2) is strGatewayApproved. If EndInvoke
        ''' throws, neither ByRef argument is changed.
        ''' </summary>
        Public Function EndMethodAPIActionChargeCreditCard_PsiGate(ByVal asyncResult As System.IAsyncResult, ByRef strGatewayResponse As String, ByRef strGatewayApproved As String) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            strGatewayResponse = CType(results(1),String)
            strGatewayApproved = CType(results(2),String)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload with no userState. The two response values come back only inside the Completed
        ''' event's Results array.
        ''' </summary>
        Public Overloads Sub MethodAPIActionChargeCreditCard_PsiGateAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strGatewayResponse As String, ByVal strGatewayApproved As String, ByVal strGateway As String, ByVal strGatewayUserName As String, ByVal strGatewayPassword As String, ByVal strGatewayCustomerName As String, ByVal strGatewayCustomerAddress As String, ByVal strGatewayCustomerCity As String, ByVal strGatewayCustomerState As String, ByVal strGatewayCustomerZipCode As String, ByVal strGatewayCustomerEmail As String, ByVal strGatewayCustomerCountry As String, ByVal strGatewayCustomerCVV As String, ByVal strGatewayCustomerSubTotal As String, ByVal strGatewayCustomerTax As String, ByVal strGatewayCustomerCreditCardNumber As String, ByVal strGatewayCustomerExpiryMonth As String, ByVal strGatewayCustomerExpiryYear As String, ByVal strGatewayCustomerTotal As String)
            Me.MethodAPIActionChargeCreditCard_PsiGateAsync(strCompanyAccount, strLogin, strPassword, strGatewayResponse, strGatewayApproved, strGateway, strGatewayUserName, strGatewayPassword, strGatewayCustomerName, strGatewayCustomerAddress, strGatewayCustomerCity, strGatewayCustomerState, strGatewayCustomerZipCode, strGatewayCustomerEmail, strGatewayCustomerCountry, strGatewayCustomerCVV, strGatewayCustomerSubTotal, strGatewayCustomerTax, strGatewayCustomerCreditCardNumber, strGatewayCustomerExpiryMonth, strGatewayCustomerExpiryYear, strGatewayCustomerTotal, Nothing)
        End Sub
        
        ''' <summary>
        ''' The event-based form cannot write back into ByRef arguments. The handler instead
        ''' receives the whole Results array, with the response at index 1 and the approval value at
        ''' index 2.
        ''' </summary>
        Public Overloads Sub MethodAPIActionChargeCreditCard_PsiGateAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strGatewayResponse As String, ByVal strGatewayApproved As String, ByVal strGateway As String, ByVal strGatewayUserName As String, ByVal strGatewayPassword As String, ByVal strGatewayCustomerName As String, ByVal strGatewayCustomerAddress As String, ByVal strGatewayCustomerCity As String, ByVal strGatewayCustomerState As String, ByVal strGatewayCustomerZipCode As String, ByVal strGatewayCustomerEmail As String, ByVal strGatewayCustomerCountry As String, ByVal strGatewayCustomerCVV As String, ByVal strGatewayCustomerSubTotal As String, ByVal strGatewayCustomerTax As String, ByVal strGatewayCustomerCreditCardNumber As String, ByVal strGatewayCustomerExpiryMonth As String, ByVal strGatewayCustomerExpiryYear As String, ByVal strGatewayCustomerTotal As String, ByVal userState As Object)
            If (Me.MethodAPIActionChargeCreditCard_PsiGateOperationCompleted Is Nothing) Then
                Me.MethodAPIActionChargeCreditCard_PsiGateOperationCompleted = AddressOf Me.OnMethodAPIActionChargeCreditCard_PsiGateOperationCompleted
            End If
            ' Sends the same 22 elements in the same order as the blocking and Begin charge calls;
            ' all three forms must change together.
            Me.InvokeAsync("MethodAPIActionChargeCreditCard_PsiGate", New Object() {strCompanyAccount, strLogin, strPassword, strGatewayResponse, strGatewayApproved, strGateway, strGatewayUserName, strGatewayPassword, strGatewayCustomerName, strGatewayCustomerAddress, strGatewayCustomerCity, strGatewayCustomerState, strGatewayCustomerZipCode, strGatewayCustomerEmail, strGatewayCustomerCountry, strGatewayCustomerCVV, strGatewayCustomerSubTotal, strGatewayCustomerTax, strGatewayCustomerCreditCardNumber, strGatewayCustomerExpiryMonth, strGatewayCustomerExpiryYear, strGatewayCustomerTotal}, Me.MethodAPIActionChargeCreditCard_PsiGateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Hands the full Results array, including both output slots, to
        ''' MethodAPIActionChargeCreditCard_PsiGateCompletedEventArgs, and only when a handler is
        ''' attached.
        ''' </summary>
        Private Sub OnMethodAPIActionChargeCreditCard_PsiGateOperationCompleted(ByVal arg As Object)
            If (Not (Me.MethodAPIActionChargeCreditCard_PsiGateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MethodAPIActionChargeCreditCard_PsiGateCompleted(Me, New MethodAPIActionChargeCreditCard_PsiGateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking V2 charge. It drops the two response parameters and adds strSessionID after
        ''' strPassword, so the only value handed back is the return string in results(0).
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPIActionChargeCreditCard_PsiGateV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPIActionChargeCreditCard_PsiGateV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strGateway As String, ByVal strGatewayUserName As String, ByVal strGatewayPassword As String, ByVal strGatewayCustomerName As String, ByVal strGatewayCustomerAddress As String, ByVal strGatewayCustomerCity As String, ByVal strGatewayCustomerState As String, ByVal strGatewayCustomerZipCode As String, ByVal strGatewayCustomerEmail As String, ByVal strGatewayCustomerCountry As String, ByVal strGatewayCustomerCVV As String, ByVal strGatewayCustomerSubTotal As String, ByVal strGatewayCustomerTax As String, ByVal strGatewayCustomerCreditCardNumber As String, ByVal strGatewayCustomerExpiryMonth As String, ByVal strGatewayCustomerExpiryYear As String, ByVal strGatewayCustomerTotal As String) As String
            ' The 21 elements mirror the parameter list. For example, strGateway moves from
            ' position 5 in the ByRef charge call to position 4 here, so the two arrays are not
            ' interchangeable.
            Dim results() As Object = Me.Invoke("MethodAPIActionChargeCreditCard_PsiGateV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strGateway, strGatewayUserName, strGatewayPassword, strGatewayCustomerName, strGatewayCustomerAddress, strGatewayCustomerCity, strGatewayCustomerState, strGatewayCustomerZipCode, strGatewayCustomerEmail, strGatewayCustomerCountry, strGatewayCustomerCVV, strGatewayCustomerSubTotal, strGatewayCustomerTax, strGatewayCustomerCreditCardNumber, strGatewayCustomerExpiryMonth, strGatewayCustomerExpiryYear, strGatewayCustomerTotal})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of the V2 charge. It takes the same 21 arguments in the same order, plus
        ''' callback and state.
        ''' </summary>
        Public Function BeginMethodAPIActionChargeCreditCard_PsiGateV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strGateway As String, ByVal strGatewayUserName As String, ByVal strGatewayPassword As String, ByVal strGatewayCustomerName As String, ByVal strGatewayCustomerAddress As String, ByVal strGatewayCustomerCity As String, ByVal strGatewayCustomerState As String, ByVal strGatewayCustomerZipCode As String, ByVal strGatewayCustomerEmail As String, ByVal strGatewayCustomerCountry As String, ByVal strGatewayCustomerCVV As String, ByVal strGatewayCustomerSubTotal As String, ByVal strGatewayCustomerTax As String, ByVal strGatewayCustomerCreditCardNumber As String, ByVal strGatewayCustomerExpiryMonth As String, ByVal strGatewayCustomerExpiryYear As String, ByVal strGatewayCustomerTotal As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MethodAPIActionChargeCreditCard_PsiGateV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strGateway, strGatewayUserName, strGatewayPassword, strGatewayCustomerName, strGatewayCustomerAddress, strGatewayCustomerCity, strGatewayCustomerState, strGatewayCustomerZipCode, strGatewayCustomerEmail, strGatewayCustomerCountry, strGatewayCustomerCVV, strGatewayCustomerSubTotal, strGatewayCustomerTax, strGatewayCustomerCreditCardNumber, strGatewayCustomerExpiryMonth, strGatewayCustomerExpiryYear, strGatewayCustomerTotal}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with BeginMethodAPIActionChargeCreditCard_PsiGateV2. It has no output
        ''' parameters, so only slot 0 is read.
        ''' </summary>
        Public Function EndMethodAPIActionChargeCreditCard_PsiGateV2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload with no userState. The return string arrives through
        ''' MethodAPIActionChargeCreditCard_PsiGateV2Completed.
        ''' </summary>
        Public Overloads Sub MethodAPIActionChargeCreditCard_PsiGateV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strGateway As String, ByVal strGatewayUserName As String, ByVal strGatewayPassword As String, ByVal strGatewayCustomerName As String, ByVal strGatewayCustomerAddress As String, ByVal strGatewayCustomerCity As String, ByVal strGatewayCustomerState As String, ByVal strGatewayCustomerZipCode As String, ByVal strGatewayCustomerEmail As String, ByVal strGatewayCustomerCountry As String, ByVal strGatewayCustomerCVV As String, ByVal strGatewayCustomerSubTotal As String, ByVal strGatewayCustomerTax As String, ByVal strGatewayCustomerCreditCardNumber As String, ByVal strGatewayCustomerExpiryMonth As String, ByVal strGatewayCustomerExpiryYear As String, ByVal strGatewayCustomerTotal As String)
            Me.MethodAPIActionChargeCreditCard_PsiGateV2Async(strCompanyAccount, strLogin, strPassword, strSessionID, strGateway, strGatewayUserName, strGatewayPassword, strGatewayCustomerName, strGatewayCustomerAddress, strGatewayCustomerCity, strGatewayCustomerState, strGatewayCustomerZipCode, strGatewayCustomerEmail, strGatewayCustomerCountry, strGatewayCustomerCVV, strGatewayCustomerSubTotal, strGatewayCustomerTax, strGatewayCustomerCreditCardNumber, strGatewayCustomerExpiryMonth, strGatewayCustomerExpiryYear, strGatewayCustomerTotal, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based V2 charge. A non-Nothing userState must be unique among pending calls so
        ''' that completions can be told apart.
        ''' </summary>
        Public Overloads Sub MethodAPIActionChargeCreditCard_PsiGateV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strGateway As String, ByVal strGatewayUserName As String, ByVal strGatewayPassword As String, ByVal strGatewayCustomerName As String, ByVal strGatewayCustomerAddress As String, ByVal strGatewayCustomerCity As String, ByVal strGatewayCustomerState As String, ByVal strGatewayCustomerZipCode As String, ByVal strGatewayCustomerEmail As String, ByVal strGatewayCustomerCountry As String, ByVal strGatewayCustomerCVV As String, ByVal strGatewayCustomerSubTotal As String, ByVal strGatewayCustomerTax As String, ByVal strGatewayCustomerCreditCardNumber As String, ByVal strGatewayCustomerExpiryMonth As String, ByVal strGatewayCustomerExpiryYear As String, ByVal strGatewayCustomerTotal As String, ByVal userState As Object)
            If (Me.MethodAPIActionChargeCreditCard_PsiGateV2OperationCompleted Is Nothing) Then
                Me.MethodAPIActionChargeCreditCard_PsiGateV2OperationCompleted = AddressOf Me.OnMethodAPIActionChargeCreditCard_PsiGateV2OperationCompleted
            End If
            Me.InvokeAsync("MethodAPIActionChargeCreditCard_PsiGateV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strGateway, strGatewayUserName, strGatewayPassword, strGatewayCustomerName, strGatewayCustomerAddress, strGatewayCustomerCity, strGatewayCustomerState, strGatewayCustomerZipCode, strGatewayCustomerEmail, strGatewayCustomerCountry, strGatewayCustomerCVV, strGatewayCustomerSubTotal, strGatewayCustomerTax, strGatewayCustomerCreditCardNumber, strGatewayCustomerExpiryMonth, strGatewayCustomerExpiryYear, strGatewayCustomerTotal}, Me.MethodAPIActionChargeCreditCard_PsiGateV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the completion into MethodAPIActionChargeCreditCard_PsiGateV2CompletedEventArgs
        ''' and raises it only if a handler is attached.
        ''' </summary>
        Private Sub OnMethodAPIActionChargeCreditCard_PsiGateV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.MethodAPIActionChargeCreditCard_PsiGateV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MethodAPIActionChargeCreditCard_PsiGateV2Completed(Me, New MethodAPIActionChargeCreditCard_PsiGateV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call only; no Begin/End or Async form of this operation exists in this class.
        ''' strGatewayResponse and strGatewayApproved are ByVal here, so they are sent as request
        ''' elements only and nothing from the reply is copied into them. Merchant ID, auth key and
        ''' bank account, routing and bank-type fields replace the card fields.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPIActionChargeCreditCard_ElectraCash", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPIActionChargeCreditCard_ElectraCash(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strGatewayResponse As String, ByVal strGatewayApproved As String, ByVal strGateway As String, ByVal strGatewayMerchantID As String, ByVal strGatewayAuthKey As String, ByVal strGatewayCustomerName As String, ByVal strGatewayCustomerAddress As String, ByVal strGatewayCustomerCity As String, ByVal strGatewayCustomerState As String, ByVal strGatewayCustomerZipCode As String, ByVal strGatewayCustomerEmail As String, ByVal strGatewayCustomerCountry As String, ByVal strGatewayCustomerSubTotal As String, ByVal strGatewayCustomerTax As String, ByVal strGatewayECAccountNumber As String, ByVal strGatewayECRoutingNumber As String, ByVal strGatewayECBankType As String, ByVal strGatewayCustomerTotal As String, ByVal strGatewayProductID As String) As String
            ' The 22 elements follow the parameter list, with strGatewayProductID last, after
            ' strGatewayCustomerTotal.
            Dim results() As Object = Me.Invoke("MethodAPIActionChargeCreditCard_ElectraCash", New Object() {strCompanyAccount, strLogin, strPassword, strGatewayResponse, strGatewayApproved, strGateway, strGatewayMerchantID, strGatewayAuthKey, strGatewayCustomerName, strGatewayCustomerAddress, strGatewayCustomerCity, strGatewayCustomerState, strGatewayCustomerZipCode, strGatewayCustomerEmail, strGatewayCustomerCountry, strGatewayCustomerSubTotal, strGatewayCustomerTax, strGatewayECAccountNumber, strGatewayECRoutingNumber, strGatewayECBankType, strGatewayCustomerTotal, strGatewayProductID})
            ' Only slot 0 is read. Any further elements in the reply are ignored.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
