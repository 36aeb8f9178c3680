' Client-side SOAP proxy calls to a remote web service for four kinds of operation: a charge that
' carries customer, amount and bank-account fields, sending a table record to the desktop,
' deleting a table record, and updating a table record. Each charge, send and delete operation
' comes as a pair, one without and one with a session id. Each pair can be called three ways: a
' blocking Invoke, a Begin/End pair built on IAsyncResult, or an event-based Async overload. The
' event-based overload goes through a lazily created completion delegate and a private handler
' that raises a Completed event. In every style the arguments are packed into an Object array in
' declared order, and element 0 of the reply array is returned as a String.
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
        ''' Starts the charge without blocking the caller. The returned IAsyncResult must later be
        ''' passed to EndMethodAPIActionChargeCreditCard_ElectraCash, which gives back the reply
        ''' string or throws the call's exception.
        ''' </summary>
        Public Function BeginMethodAPIActionChargeCreditCard_ElectraCash(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strGatewayResponse As String, ByVal strGatewayApproved As String, ByVal strGateway As String, ByVal strGatewayMerchantID As String, ByVal strGatewayAuthKey As String, ByVal strGatewayCustomerName As String, ByVal strGatewayCustomerAddress As String, ByVal strGatewayCustomerCity As String, ByVal strGatewayCustomerState As String, ByVal strGatewayCustomerZipCode As String, ByVal strGatewayCustomerEmail As String, ByVal strGatewayCustomerCountry As String, ByVal strGatewayCustomerSubTotal As String, ByVal strGatewayCustomerTax As String, ByVal strGatewayECAccountNumber As String, ByVal strGatewayECRoutingNumber As String, ByVal strGatewayECBankType As String, ByVal strGatewayCustomerTotal As String, ByVal strGatewayProductID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' All 22 values are packed in declared parameter order. The protocol serializes them
            ' by position against the parameters of the operation named in the string, so
            ' reordering the array would put values under the wrong element names.
            Return Me.BeginInvoke("MethodAPIActionChargeCreditCard_ElectraCash", New Object() {strCompanyAccount, strLogin, strPassword, strGatewayResponse, strGatewayApproved, strGateway, strGatewayMerchantID, strGatewayAuthKey, strGatewayCustomerName, strGatewayCustomerAddress, strGatewayCustomerCity, strGatewayCustomerState, strGatewayCustomerZipCode, strGatewayCustomerEmail, strGatewayCustomerCountry, strGatewayCustomerSubTotal, strGatewayCustomerTax, strGatewayECAccountNumber, strGatewayECRoutingNumber, strGatewayECBankType, strGatewayCustomerTotal, strGatewayProductID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes a call started by the matching Begin method and waits if the reply has not
        ''' arrived yet. Faults and transport errors from the call are rethrown here, not in Begin.
        ''' </summary>
        Public Function EndMethodAPIActionChargeCreditCard_ElectraCash(ByVal asyncResult As System.IAsyncResult) As String
            ' The array holds the return value first, followed by any out parameters. This
            ' operation declares none, so only index 0 is read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' CType on Nothing yields Nothing, so callers should be ready for Nothing as well as
            ' text.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without caller state. It forwards Nothing as userState, so completions of
        ''' concurrent calls made through it cannot be told apart by their state.
        ''' </summary>
        Public Overloads Sub MethodAPIActionChargeCreditCard_ElectraCashAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strGatewayResponse As String, ByVal strGatewayApproved As String, ByVal strGateway As String, ByVal strGatewayMerchantID As String, ByVal strGatewayAuthKey As String, ByVal strGatewayCustomerName As String, ByVal strGatewayCustomerAddress As String, ByVal strGatewayCustomerCity As String, ByVal strGatewayCustomerState As String, ByVal strGatewayCustomerZipCode As String, ByVal strGatewayCustomerEmail As String, ByVal strGatewayCustomerCountry As String, ByVal strGatewayCustomerSubTotal As String, ByVal strGatewayCustomerTax As String, ByVal strGatewayECAccountNumber As String, ByVal strGatewayECRoutingNumber As String, ByVal strGatewayECBankType As String, ByVal strGatewayCustomerTotal As String, ByVal strGatewayProductID As String)
            Me.MethodAPIActionChargeCreditCard_ElectraCashAsync(strCompanyAccount, strLogin, strPassword, strGatewayResponse, strGatewayApproved, strGateway, strGatewayMerchantID, strGatewayAuthKey, strGatewayCustomerName, strGatewayCustomerAddress, strGatewayCustomerCity, strGatewayCustomerState, strGatewayCustomerZipCode, strGatewayCustomerEmail, strGatewayCustomerCountry, strGatewayCustomerSubTotal, strGatewayCustomerTax, strGatewayECAccountNumber, strGatewayECRoutingNumber, strGatewayECBankType, strGatewayCustomerTotal, strGatewayProductID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based start. The result is delivered through the
        ''' MethodAPIActionChargeCreditCard_ElectraCashCompleted event rather than returned, and
        ''' InvokeAsync posts the completion to the synchronization context captured at this call,
        ''' which for a UI thread is that thread.
        ''' </summary>
        Public Overloads Sub MethodAPIActionChargeCreditCard_ElectraCashAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strGatewayResponse As String, ByVal strGatewayApproved As String, ByVal strGateway As String, ByVal strGatewayMerchantID As String, ByVal strGatewayAuthKey As String, ByVal strGatewayCustomerName As String, ByVal strGatewayCustomerAddress As String, ByVal strGatewayCustomerCity As String, ByVal strGatewayCustomerState As String, ByVal strGatewayCustomerZipCode As String, ByVal strGatewayCustomerEmail As String, ByVal strGatewayCustomerCountry As String, ByVal strGatewayCustomerSubTotal As String, ByVal strGatewayCustomerTax As String, ByVal strGatewayECAccountNumber As String, ByVal strGatewayECRoutingNumber As String, ByVal strGatewayECBankType As String, ByVal strGatewayCustomerTotal As String, ByVal strGatewayProductID As String, ByVal userState As Object)
            ' The completion delegate is created on the first event-based call and then reused by
            ' every later call of this operation on the same proxy instance.
            If (Me.MethodAPIActionChargeCreditCard_ElectraCashOperationCompleted Is Nothing) Then
                Me.MethodAPIActionChargeCreditCard_ElectraCashOperationCompleted = AddressOf Me.OnMethodAPIActionChargeCreditCard_ElectraCashOperationCompleted
            End If
            ' userState travels with the request and comes back unchanged in the completed event
            ' args, which lets a caller match replies when several calls are outstanding.
            Me.InvokeAsync("MethodAPIActionChargeCreditCard_ElectraCash", New Object() {strCompanyAccount, strLogin, strPassword, strGatewayResponse, strGatewayApproved, strGateway, strGatewayMerchantID, strGatewayAuthKey, strGatewayCustomerName, strGatewayCustomerAddress, strGatewayCustomerCity, strGatewayCustomerState, strGatewayCustomerZipCode, strGatewayCustomerEmail, strGatewayCustomerCountry, strGatewayCustomerSubTotal, strGatewayCustomerTax, strGatewayECAccountNumber, strGatewayECRoutingNumber, strGatewayECBankType, strGatewayCustomerTotal, strGatewayProductID}, Me.MethodAPIActionChargeCreditCard_ElectraCashOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The protocol calls this when the reply, an error or a cancellation is ready. arg is the
        ''' InvokeCompletedEventArgs that InvokeAsync built.
        ''' </summary>
        Private Sub OnMethodAPIActionChargeCreditCard_ElectraCashOperationCompleted(ByVal arg As Object)
            ' Tests the event's backing field, so the event args are only built when a handler is
            ' attached. With no subscriber, nothing observes the result or any error.
            If (Not (Me.MethodAPIActionChargeCreditCard_ElectraCashCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied as they are into the
                ' operation-specific args type that handlers receive.
                RaiseEvent MethodAPIActionChargeCreditCard_ElectraCashCompleted(Me, New MethodAPIActionChargeCreditCard_ElectraCashCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking session-id charge. It sends 21 values: strGatewayResponse and
        ''' strGatewayApproved from the other charge are dropped, and strSessionID takes their place
        ''' after strPassword. The attribute sets the SOAPAction, literal use, and wrapping of the
        ''' parameters in an element named after the operation; the request and response namespaces
        ''' must match what the service expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPIActionChargeCreditCard_ElectraCashV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPIActionChargeCreditCard_ElectraCashV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strGateway As String, ByVal strGatewayMerchantID As String, ByVal strGatewayAuthKey As String, ByVal strGatewayCustomerName As String, ByVal strGatewayCustomerAddress As String, ByVal strGatewayCustomerCity As String, ByVal strGatewayCustomerState As String, ByVal strGatewayCustomerZipCode As String, ByVal strGatewayCustomerEmail As String, ByVal strGatewayCustomerCountry As String, ByVal strGatewayCustomerSubTotal As String, ByVal strGatewayCustomerTax As String, ByVal strGatewayECAccountNumber As String, ByVal strGatewayECRoutingNumber As String, ByVal strGatewayECBankType As String, ByVal strGatewayCustomerTotal As String, ByVal strGatewayProductID As String) As String
            ' Invoke blocks until the reply is parsed. A server fault surfaces as a SoapException,
            ' and a network or HTTP failure surfaces as a WebException.
            Dim results() As Object = Me.Invoke("MethodAPIActionChargeCreditCard_ElectraCashV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strGateway, strGatewayMerchantID, strGatewayAuthKey, strGatewayCustomerName, strGatewayCustomerAddress, strGatewayCustomerCity, strGatewayCustomerState, strGatewayCustomerZipCode, strGatewayCustomerEmail, strGatewayCustomerCountry, strGatewayCustomerSubTotal, strGatewayCustomerTax, strGatewayECAccountNumber, strGatewayECRoutingNumber, strGatewayECBankType, strGatewayCustomerTotal, strGatewayProductID})
            ' Element 0 is the method's return value; nothing else is read.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of the session-id charge. It uses the same 21-value order as the blocking
        ''' call, and the reply must be collected with
        ''' EndMethodAPIActionChargeCreditCard_ElectraCashV2.
        ''' </summary>
        Public Function BeginMethodAPIActionChargeCreditCard_ElectraCashV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strGateway As String, ByVal strGatewayMerchantID As String, ByVal strGatewayAuthKey As String, ByVal strGatewayCustomerName As String, ByVal strGatewayCustomerAddress As String, ByVal strGatewayCustomerCity As String, ByVal strGatewayCustomerState As String, ByVal strGatewayCustomerZipCode As String, ByVal strGatewayCustomerEmail As String, ByVal strGatewayCustomerCountry As String, ByVal strGatewayCustomerSubTotal As String, ByVal strGatewayCustomerTax As String, ByVal strGatewayECAccountNumber As String, ByVal strGatewayECRoutingNumber As String, ByVal strGatewayECBankType As String, ByVal strGatewayCustomerTotal As String, ByVal strGatewayProductID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The string names the operation whose SOAP attribute drives serialization. If it
            ' named the other charge operation, the 21 values would be mapped against 22
            ' parameters.
            Return Me.BeginInvoke("MethodAPIActionChargeCreditCard_ElectraCashV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strGateway, strGatewayMerchantID, strGatewayAuthKey, strGatewayCustomerName, strGatewayCustomerAddress, strGatewayCustomerCity, strGatewayCustomerState, strGatewayCustomerZipCode, strGatewayCustomerEmail, strGatewayCustomerCountry, strGatewayCustomerSubTotal, strGatewayCustomerTax, strGatewayECAccountNumber, strGatewayECRoutingNumber, strGatewayECBankType, strGatewayCustomerTotal, strGatewayProductID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for and unwraps a call started by
        ''' BeginMethodAPIActionChargeCreditCard_ElectraCashV2, and rethrows any error from that
        ''' call.
        ''' </summary>
        Public Function EndMethodAPIActionChargeCreditCard_ElectraCashV2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same unwrapping as the blocking call: index 0, converted to String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Stateless overload; it passes Nothing as userState to the full overload.
        ''' </summary>
        Public Overloads Sub MethodAPIActionChargeCreditCard_ElectraCashV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strGateway As String, ByVal strGatewayMerchantID As String, ByVal strGatewayAuthKey As String, ByVal strGatewayCustomerName As String, ByVal strGatewayCustomerAddress As String, ByVal strGatewayCustomerCity As String, ByVal strGatewayCustomerState As String, ByVal strGatewayCustomerZipCode As String, ByVal strGatewayCustomerEmail As String, ByVal strGatewayCustomerCountry As String, ByVal strGatewayCustomerSubTotal As String, ByVal strGatewayCustomerTax As String, ByVal strGatewayECAccountNumber As String, ByVal strGatewayECRoutingNumber As String, ByVal strGatewayECBankType As String, ByVal strGatewayCustomerTotal As String, ByVal strGatewayProductID As String)
            Me.MethodAPIActionChargeCreditCard_ElectraCashV2Async(strCompanyAccount, strLogin, strPassword, strSessionID, strGateway, strGatewayMerchantID, strGatewayAuthKey, strGatewayCustomerName, strGatewayCustomerAddress, strGatewayCustomerCity, strGatewayCustomerState, strGatewayCustomerZipCode, strGatewayCustomerEmail, strGatewayCustomerCountry, strGatewayCustomerSubTotal, strGatewayCustomerTax, strGatewayECAccountNumber, strGatewayECRoutingNumber, strGatewayECBankType, strGatewayCustomerTotal, strGatewayProductID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based session-id charge. The reply comes back through
        ''' MethodAPIActionChargeCreditCard_ElectraCashV2Completed.
        ''' </summary>
        Public Overloads Sub MethodAPIActionChargeCreditCard_ElectraCashV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strGateway As String, ByVal strGatewayMerchantID As String, ByVal strGatewayAuthKey As String, ByVal strGatewayCustomerName As String, ByVal strGatewayCustomerAddress As String, ByVal strGatewayCustomerCity As String, ByVal strGatewayCustomerState As String, ByVal strGatewayCustomerZipCode As String, ByVal strGatewayCustomerEmail As String, ByVal strGatewayCustomerCountry As String, ByVal strGatewayCustomerSubTotal As String, ByVal strGatewayCustomerTax As String, ByVal strGatewayECAccountNumber As String, ByVal strGatewayECRoutingNumber As String, ByVal strGatewayECBankType As String, ByVal strGatewayCustomerTotal As String, ByVal strGatewayProductID As String, ByVal userState As Object)
            ' Each operation keeps its own delegate field, so this operation's completions never
            ' reach another operation's event.
            If (Me.MethodAPIActionChargeCreditCard_ElectraCashV2OperationCompleted Is Nothing) Then
                Me.MethodAPIActionChargeCreditCard_ElectraCashV2OperationCompleted = AddressOf Me.OnMethodAPIActionChargeCreditCard_ElectraCashV2OperationCompleted
            End If
            ' InvokeAsync returns at once. The delegate set above runs later with the outcome.
            Me.InvokeAsync("MethodAPIActionChargeCreditCard_ElectraCashV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strGateway, strGatewayMerchantID, strGatewayAuthKey, strGatewayCustomerName, strGatewayCustomerAddress, strGatewayCustomerCity, strGatewayCustomerState, strGatewayCustomerZipCode, strGatewayCustomerEmail, strGatewayCustomerCountry, strGatewayCustomerSubTotal, strGatewayCustomerTax, strGatewayECAccountNumber, strGatewayECRoutingNumber, strGatewayECBankType, strGatewayCustomerTotal, strGatewayProductID}, Me.MethodAPIActionChargeCreditCard_ElectraCashV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the generic completion args into the session-id charge's own args type.
        ''' </summary>
        Private Sub OnMethodAPIActionChargeCreditCard_ElectraCashV2OperationCompleted(ByVal arg As Object)
            ' Without a subscriber this returns without raising anything, so callers who need the
            ' outcome must attach a handler before starting the call.
            If (Not (Me.MethodAPIActionChargeCreditCard_ElectraCashV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is non-null when the call failed, and Cancelled is set when the call was
                ' cancelled before completing.
                RaiseEvent MethodAPIActionChargeCreditCard_ElectraCashV2Completed(Me, New MethodAPIActionChargeCreditCard_ElectraCashV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking call that sends the record identified by strTable and intRecordID to the
        ''' desktop, as five values. intRecordID is declared String, so the id goes over the wire as
        ''' text, and any numeric formatting is up to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPIActionSendToDesktop", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPIActionSendToDesktop(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String, ByVal intRecordID As String) As String
            ' Values are in declared order: account, login, password, table, record id.
            Dim results() As Object = Me.Invoke("MethodAPIActionSendToDesktop", New Object() {strCompanyAccount, strLogin, strPassword, strTable, intRecordID})
            ' The reply is a single string, and its meaning is defined by the service.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of the send-to-desktop call. Pair it with EndMethodAPIActionSendToDesktop on
        ''' the returned IAsyncResult.
        ''' </summary>
        Public Function BeginMethodAPIActionSendToDesktop(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String, ByVal intRecordID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MethodAPIActionSendToDesktop", New Object() {strCompanyAccount, strLogin, strPassword, strTable, intRecordID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the reply arrives if it is still pending, and rethrows any fault from the
        ''' call.
        ''' </summary>
        Public Function EndMethodAPIActionSendToDesktop(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 0 holds the return value, because the operation declares no out parameters.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub MethodAPIActionSendToDesktopAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String, ByVal intRecordID As String)
            Me.MethodAPIActionSendToDesktopAsync(strCompanyAccount, strLogin, strPassword, strTable, intRecordID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based send-to-desktop. Completion is reported through
        ''' MethodAPIActionSendToDesktopCompleted.
        ''' </summary>
        Public Overloads Sub MethodAPIActionSendToDesktopAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String, ByVal intRecordID As String, ByVal userState As Object)
            ' The lazy assignment means the delegate is allocated once, not on every call.
            If (Me.MethodAPIActionSendToDesktopOperationCompleted Is Nothing) Then
                Me.MethodAPIActionSendToDesktopOperationCompleted = AddressOf Me.OnMethodAPIActionSendToDesktopOperationCompleted
            End If
            ' Uses the same five-value order as the blocking form, so both forms build identical
            ' requests.
            Me.InvokeAsync("MethodAPIActionSendToDesktop", New Object() {strCompanyAccount, strLogin, strPassword, strTable, intRecordID}, Me.MethodAPIActionSendToDesktopOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the send-to-desktop call ends, whether it succeeded, failed or was cancelled.
        ''' </summary>
        Private Sub OnMethodAPIActionSendToDesktopOperationCompleted(ByVal arg As Object)
            ' The args are only built and the event only raised when at least one handler is
            ' attached.
            If (Not (Me.MethodAPIActionSendToDesktopCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The completion data is handed on with this proxy as the sender.
                RaiseEvent MethodAPIActionSendToDesktopCompleted(Me, New MethodAPIActionSendToDesktopCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Session-id form of send-to-desktop. It sends six values, with strSessionID inserted
        ''' after strPassword; table and record id follow it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPIActionSendToDesktopV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPIActionSendToDesktopV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal intRecordID As String) As String
            ' Positional packing: strSessionID is the fourth element, so a table name placed there
            ' would be sent as the session id.
            Dim results() As Object = Me.Invoke("MethodAPIActionSendToDesktopV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable, intRecordID})
            ' Returns the reply text, or Nothing if element 0 is Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form with the same six-value order as MethodAPIActionSendToDesktopV2.
        ''' </summary>
        Public Function BeginMethodAPIActionSendToDesktopV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal intRecordID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MethodAPIActionSendToDesktopV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable, intRecordID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a call from BeginMethodAPIActionSendToDesktopV2, rethrowing any error from the
        ''' request.
        ''' </summary>
        Public Function EndMethodAPIActionSendToDesktopV2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Only the return value at index 0 is read.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' No-state overload that passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub MethodAPIActionSendToDesktopV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal intRecordID As String)
            Me.MethodAPIActionSendToDesktopV2Async(strCompanyAccount, strLogin, strPassword, strSessionID, strTable, intRecordID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based session-id send. The outcome arrives through
        ''' MethodAPIActionSendToDesktopV2Completed.
        ''' </summary>
        Public Overloads Sub MethodAPIActionSendToDesktopV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal intRecordID As String, ByVal userState As Object)
            ' The delegate field is populated on the first call and reused after that.
            If (Me.MethodAPIActionSendToDesktopV2OperationCompleted Is Nothing) Then
                Me.MethodAPIActionSendToDesktopV2OperationCompleted = AddressOf Me.OnMethodAPIActionSendToDesktopV2OperationCompleted
            End If
            ' userState is handed to InvokeAsync and returned unchanged in the event args.
            Me.InvokeAsync("MethodAPIActionSendToDesktopV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable, intRecordID}, Me.MethodAPIActionSendToDesktopV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the session-id send-to-desktop call.
        ''' </summary>
        Private Sub OnMethodAPIActionSendToDesktopV2OperationCompleted(ByVal arg As Object)
            ' The event is skipped when it has no subscribers.
            If (Not (Me.MethodAPIActionSendToDesktopV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The four completion fields pass through unchanged.
                RaiseEvent MethodAPIActionSendToDesktopV2Completed(Me, New MethodAPIActionSendToDesktopV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking delete of the record named by strTable and intRecordID. It sends the same five
        ''' values, in the same order, as MethodAPIActionSendToDesktop; only the operation name and
        ''' SOAP attribute differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPIDelete", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPIDelete(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String, ByVal intRecordID As String) As String
            ' Because the argument layout matches the send-to-desktop call, the operation name
            ' string alone decides which remote action runs.
            Dim results() As Object = Me.Invoke("MethodAPIDelete", New Object() {strCompanyAccount, strLogin, strPassword, strTable, intRecordID})
            ' The string the service returns is passed through without checks.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of delete. Collect the result with EndMethodAPIDelete.
        ''' </summary>
        Public Function BeginMethodAPIDelete(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String, ByVal intRecordID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MethodAPIDelete", New Object() {strCompanyAccount, strLogin, strPassword, strTable, intRecordID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits if the reply is still pending, and surfaces any fault from the delete request.
        ''' </summary>
        Public Function EndMethodAPIDelete(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 0 holds the return value; there are no out parameters.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub MethodAPIDeleteAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String, ByVal intRecordID As String)
            Me.MethodAPIDeleteAsync(strCompanyAccount, strLogin, strPassword, strTable, intRecordID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based delete. The result is reported through MethodAPIDeleteCompleted.
        ''' </summary>
        Public Overloads Sub MethodAPIDeleteAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String, ByVal intRecordID As String, ByVal userState As Object)
            ' The delegate is built on first use and cached for later calls on this instance.
            If (Me.MethodAPIDeleteOperationCompleted Is Nothing) Then
                Me.MethodAPIDeleteOperationCompleted = AddressOf Me.OnMethodAPIDeleteOperationCompleted
            End If
            ' The five values are in the same order as the blocking delete.
            Me.InvokeAsync("MethodAPIDelete", New Object() {strCompanyAccount, strLogin, strPassword, strTable, intRecordID}, Me.MethodAPIDeleteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for delete; arg is the protocol's InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnMethodAPIDeleteOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler is attached.
            If (Not (Me.MethodAPIDeleteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, error, cancellation and userState are forwarded into
                ' MethodAPIDeleteCompletedEventArgs.
                RaiseEvent MethodAPIDeleteCompleted(Me, New MethodAPIDeleteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Session-id delete. It sends six values, with strSessionID fourth, matching the layout of
        ''' MethodAPIActionSendToDesktopV2.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPIDeleteV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPIDeleteV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal intRecordID As String) As String
            ' The order must follow the declared parameters, because values are bound to elements
            ' by position.
            Dim results() As Object = Me.Invoke("MethodAPIDeleteV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable, intRecordID})
            ' Element 0 is returned as String.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form with the same six-value order as MethodAPIDeleteV2.
        ''' </summary>
        Public Function BeginMethodAPIDeleteV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal intRecordID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("MethodAPIDeleteV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable, intRecordID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a call from BeginMethodAPIDeleteV2 and rethrows its error, if any.
        ''' </summary>
        Public Function EndMethodAPIDeleteV2(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The return value sits at index 0.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub MethodAPIDeleteV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal intRecordID As String)
            Me.MethodAPIDeleteV2Async(strCompanyAccount, strLogin, strPassword, strSessionID, strTable, intRecordID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based session-id delete, reported through MethodAPIDeleteV2Completed.
        ''' </summary>
        Public Overloads Sub MethodAPIDeleteV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal intRecordID As String, ByVal userState As Object)
            ' Caches the completion delegate on first use.
            If (Me.MethodAPIDeleteV2OperationCompleted Is Nothing) Then
                Me.MethodAPIDeleteV2OperationCompleted = AddressOf Me.OnMethodAPIDeleteV2OperationCompleted
            End If
            ' The same six values are sent as in the blocking session-id delete.
            Me.InvokeAsync("MethodAPIDeleteV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable, intRecordID}, Me.MethodAPIDeleteV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the session-id delete.
        ''' </summary>
        Private Sub OnMethodAPIDeleteV2OperationCompleted(ByVal arg As Object)
            ' With no subscribers, the outcome is discarded.
            If (Not (Me.MethodAPIDeleteV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The completion fields are wrapped in MethodAPIDeleteV2CompletedEventArgs and
                ' raised with this proxy as the sender.
                RaiseEvent MethodAPIDeleteV2Completed(Me, New MethodAPIDeleteV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Blocking update of the record given by strTable and intRecordID. It takes two string
        ''' arrays of field names and values. Only a blocking form is shown for this operation, so
        ''' callers wanting it off-thread must supply their own threading.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPIUpdate", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPIUpdate(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String, ByVal arrUpdateFieldsArray() As String, ByVal arrUpdateValueArray() As String, ByVal intRecordID As String) As String
            ' Each array goes in as a single element, so the outer array always holds seven
            ' entries. For example, three field names and three values still produce seven
            ' entries, with the arrays fifth and sixth and the record id last.
            Dim results() As Object = Me.Invoke("MethodAPIUpdate", New Object() {strCompanyAccount, strLogin, strPassword, strTable, arrUpdateFieldsArray, arrUpdateValueArray, intRecordID})
            ' The reply string at index 0 is returned to the caller.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
