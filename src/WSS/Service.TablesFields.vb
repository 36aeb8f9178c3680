' Client-side SOAP calls for the `WSS.Service` web service: creating a user, listing tables and
' fields, and creating tables and fields, each as a V1 call and, where shown, a V2 call.
' `MethodAPICreateMethodUserV2` is reached here through the event-based start overloads and their
' completion handler. The other operations come in three styles: a blocking function that calls
' `Invoke` and unpacks the returned object array, a `Begin`/`End` pair for the `IAsyncResult`
' pattern, and an `Async` start method whose private `On...Completed` handler raises a
' per-operation completed event. The `Async` methods share state through per-operation delegate
' fields that are filled on first use and then reused. The V1 list calls also hand back
' `xmlReturned` through a `ByRef` parameter, while the V2 calls add a session ID and return one
' string.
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
        
        '''<remarks/>
        Public Overloads Sub MethodAPICreateMethodUserV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strDeveloper As String, ByVal strDeveloperGUID As String, ByVal strTabGroupRoleNameArray() As String, ByVal strNewUserName As String, ByVal strNewUserPassword As String, ByVal blnActive As Boolean, ByVal strEmail As String, ByVal strSecurityQuestion As String, ByVal strSecurityAnswer As String, ByVal strDefaultTabGroupRole As String, ByVal strEntityFullName As String, ByVal strEmailSignature As String, ByVal blnAllowedToAddEditAllTables As Boolean, ByVal blnAllowedToAddEditAllScreens As Boolean, ByVal blnAllowedToCreateNewTables As Boolean, ByVal blnAllowedToCreateNewScreens As Boolean, ByVal blnAllowedAccessToQuickBooksSynchronize As Boolean, ByVal blnAllowedAccessToQuickBooksResolveConflicts As Boolean, ByVal blnAllowedAccessToQuickBooksAuditTrail As Boolean, ByVal blnAllowedAccessToCustomizeMyAccount As Boolean, ByVal blnAllowedAccessToCustomizeDisplay As Boolean, ByVal blnAllowedAccessToCustomizeTablesFields As Boolean, ByVal blnAllowedAccessToCustomizeScreens As Boolean, ByVal blnAllowedAccessToCustomizeTabs As Boolean, ByVal blnAllowedAccessToCustomizeUsers As Boolean, ByVal blnAllowedAccessToCustomizeTabGroupsRoles As Boolean, ByVal blnAllowedAccessToCustomizeThirdPartyPortal As Boolean, ByVal blnAllowedToConnectToMethodAPI As Boolean)
            ' Convenience overload that passes `Nothing` as `userState`, so the completed event's
            ' `UserState` will be `Nothing` and a handler cannot tell this call apart from other
            ' stateless calls to the same operation.
            Me.MethodAPICreateMethodUserV2Async(strCompanyAccount, strLogin, strPassword, strSessionID, strDeveloper, strDeveloperGUID, strTabGroupRoleNameArray, strNewUserName, strNewUserPassword, blnActive, strEmail, strSecurityQuestion, strSecurityAnswer, strDefaultTabGroupRole, strEntityFullName, strEmailSignature, blnAllowedToAddEditAllTables, blnAllowedToAddEditAllScreens, blnAllowedToCreateNewTables, blnAllowedToCreateNewScreens, blnAllowedAccessToQuickBooksSynchronize, blnAllowedAccessToQuickBooksResolveConflicts, blnAllowedAccessToQuickBooksAuditTrail, blnAllowedAccessToCustomizeMyAccount, blnAllowedAccessToCustomizeDisplay, blnAllowedAccessToCustomizeTablesFields, blnAllowedAccessToCustomizeScreens, blnAllowedAccessToCustomizeTabs, blnAllowedAccessToCustomizeUsers, blnAllowedAccessToCustomizeTabGroupsRoles, blnAllowedAccessToCustomizeThirdPartyPortal, blnAllowedToConnectToMethodAPI, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MethodAPICreateMethodUserV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strDeveloper As String, ByVal strDeveloperGUID As String, ByVal strTabGroupRoleNameArray() As String, ByVal strNewUserName As String, ByVal strNewUserPassword As String, ByVal blnActive As Boolean, ByVal strEmail As String, ByVal strSecurityQuestion As String, ByVal strSecurityAnswer As String, ByVal strDefaultTabGroupRole As String, ByVal strEntityFullName As String, ByVal strEmailSignature As String, ByVal blnAllowedToAddEditAllTables As Boolean, ByVal blnAllowedToAddEditAllScreens As Boolean, ByVal blnAllowedToCreateNewTables As Boolean, ByVal blnAllowedToCreateNewScreens As Boolean, ByVal blnAllowedAccessToQuickBooksSynchronize As Boolean, ByVal blnAllowedAccessToQuickBooksResolveConflicts As Boolean, ByVal blnAllowedAccessToQuickBooksAuditTrail As Boolean, ByVal blnAllowedAccessToCustomizeMyAccount As Boolean, ByVal blnAllowedAccessToCustomizeDisplay As Boolean, ByVal blnAllowedAccessToCustomizeTablesFields As Boolean, ByVal blnAllowedAccessToCustomizeScreens As Boolean, ByVal blnAllowedAccessToCustomizeTabs As Boolean, ByVal blnAllowedAccessToCustomizeUsers As Boolean, ByVal blnAllowedAccessToCustomizeTabGroupsRoles As Boolean, ByVal blnAllowedAccessToCustomizeThirdPartyPortal As Boolean, ByVal blnAllowedToConnectToMethodAPI As Boolean, ByVal userState As Object)
            ' The completion delegate is built only on the first call and kept in the field, so
            ' later calls reuse one delegate instead of creating a new one each time.
            If (Me.MethodAPICreateMethodUserV2OperationCompleted Is Nothing) Then
                Me.MethodAPICreateMethodUserV2OperationCompleted = AddressOf Me.OnMethodAPICreateMethodUserV2OperationCompleted
            End If
            ' The object array is matched by position to the SOAP parameters of the web method
            ' named in the first argument, so it must list all 32 values in the declared order;
            ' swapping two of the same type would send them under each other's element names
            ' without any error. Completion goes to the cached delegate rather than to the caller,
            ' and `userState` travels through unchanged to the event args.
            Me.InvokeAsync("MethodAPICreateMethodUserV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strDeveloper, strDeveloperGUID, strTabGroupRoleNameArray, strNewUserName, strNewUserPassword, blnActive, strEmail, strSecurityQuestion, strSecurityAnswer, strDefaultTabGroupRole, strEntityFullName, strEmailSignature, blnAllowedToAddEditAllTables, blnAllowedToAddEditAllScreens, blnAllowedToCreateNewTables, blnAllowedToCreateNewScreens, blnAllowedAccessToQuickBooksSynchronize, blnAllowedAccessToQuickBooksResolveConflicts, blnAllowedAccessToQuickBooksAuditTrail, blnAllowedAccessToCustomizeMyAccount, blnAllowedAccessToCustomizeDisplay, blnAllowedAccessToCustomizeTablesFields, blnAllowedAccessToCustomizeScreens, blnAllowedAccessToCustomizeTabs, blnAllowedAccessToCustomizeUsers, blnAllowedAccessToCustomizeTabGroupsRoles, blnAllowedAccessToCustomizeThirdPartyPortal, blnAllowedToConnectToMethodAPI}, Me.MethodAPICreateMethodUserV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when `InvokeAsync` finishes, whether the call succeeded, failed or was cancelled;
        ''' failures arrive in `Error` rather than being thrown here.
        ''' </summary>
        Private Sub OnMethodAPICreateMethodUserV2OperationCompleted(ByVal arg As Object)
            ' Tests the hidden backing field of the `MethodAPICreateMethodUserV2Completed` event,
            ' so nothing is raised when no handler is attached; in that case the result and any
            ' error from the call are silently dropped.
            If (Not (Me.MethodAPICreateMethodUserV2CompletedEvent) Is Nothing) Then
                ' `InvokeAsync` hands its completion callback an `InvokeCompletedEventArgs`, so
                ' this cast holds for calls started by the `Async` overloads above.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the raw results array, error, cancelled flag and caller's state into the
                ' operation-specific args type, so a subscriber reads them from one object.
                RaiseEvent MethodAPICreateMethodUserV2Completed(Me, New MethodAPICreateMethodUserV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPITableList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function MethodAPITableList(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByRef xmlReturned As String) As String
            ' Because `xmlReturned` is `ByRef`, it is serialised into the request at index 3 as
            ' well as read back from the response. `Invoke` returns the method's return value
            ' first and then each `ByRef` value in declaration order, so here the array has two
            ' entries.
            Dim results() As Object = Me.Invoke("MethodAPITableList", New Object() {strCompanyAccount, strLogin, strPassword, xmlReturned})
            ' Index 1 is the only `ByRef` parameter, so the caller's `xmlReturned` variable is
            ' overwritten with the response value after the call returns.
            xmlReturned = CType(results(1),String)
            ' Index 0 holds the web method's own return value. If the service faults, `Invoke`
            ' throws before either assignment runs, so `xmlReturned` keeps its old value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMethodAPITableList(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal xmlReturned As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the call and returns at once; the caller must later pass the returned
            ' `IAsyncResult` to `EndMethodAPITableList` to get the result. `xmlReturned` is sent
            ' by value here because the response copy is only available from the `End` call. No
            ' completed event is raised on this path.
            Return Me.BeginInvoke("MethodAPITableList", New Object() {strCompanyAccount, strLogin, strPassword, xmlReturned}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMethodAPITableList(ByVal asyncResult As System.IAsyncResult, ByRef xmlReturned As String) As String
            ' `EndInvoke` blocks until the call started by `BeginMethodAPITableList` finishes, and
            ' it throws any fault from the call here rather than in `Begin`.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same layout as the blocking call: index 1 is the response value of `xmlReturned`,
            ' returned through this method's `ByRef` parameter.
            xmlReturned = CType(results(1),String)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MethodAPITableListAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal xmlReturned As String)
            ' `xmlReturned` is only sent as request input on this path; the server's value comes
            ' back through the completed event args, not through this argument.
            Me.MethodAPITableListAsync(strCompanyAccount, strLogin, strPassword, xmlReturned, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MethodAPITableListAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal xmlReturned As String, ByVal userState As Object)
            ' The `TableList` completion delegate is created on first use and cached, as for the
            ' other operations.
            If (Me.MethodAPITableListOperationCompleted Is Nothing) Then
                Me.MethodAPITableListOperationCompleted = AddressOf Me.OnMethodAPITableListOperationCompleted
            End If
            ' Sends the same four values in the same order as the blocking `MethodAPITableList`,
            ' so the request body matches whichever style is used.
            Me.InvokeAsync("MethodAPITableList", New Object() {strCompanyAccount, strLogin, strPassword, xmlReturned}, Me.MethodAPITableListOperationCompleted, userState)
        End Sub
        
        Private Sub OnMethodAPITableListOperationCompleted(ByVal arg As Object)
            ' With no `MethodAPITableListCompleted` handler attached, the finished call's results
            ' and error are discarded.
            If (Not (Me.MethodAPITableListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The wrapped results array still has the return value at index 0 and
                ' `xmlReturned` at index 1, as in the blocking call.
                RaiseEvent MethodAPITableListCompleted(Me, New MethodAPITableListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPITableListV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function MethodAPITableListV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String) As String
            ' V2 swaps the `ByRef` `xmlReturned` for an input-only session ID, so the response
            ' carries only a return value and the results array has a single entry.
            Dim results() As Object = Me.Invoke("MethodAPITableListV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID})
            ' Index 0 is the only result; there is no second element to read, unlike
            ' `MethodAPITableList`.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMethodAPITableListV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same four inputs as the blocking V2 call; pair the returned `IAsyncResult` with
            ' `EndMethodAPITableListV2`.
            Return Me.BeginInvoke("MethodAPITableListV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMethodAPITableListV2(ByVal asyncResult As System.IAsyncResult) As String
            ' Throws any fault from the call started by `BeginMethodAPITableListV2`.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MethodAPITableListV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String)
            ' Starts the V2 list with no caller state; the result arrives only through
            ' `MethodAPITableListV2Completed`.
            Me.MethodAPITableListV2Async(strCompanyAccount, strLogin, strPassword, strSessionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MethodAPITableListV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal userState As Object)
            ' Cached per operation, so V2 completions never go through the V1 `TableList` handler.
            If (Me.MethodAPITableListV2OperationCompleted Is Nothing) Then
                Me.MethodAPITableListV2OperationCompleted = AddressOf Me.OnMethodAPITableListV2OperationCompleted
            End If
            ' The operation name string must be `"MethodAPITableListV2"` for the V2 handler to
            ' receive results in the V2 layout.
            Me.InvokeAsync("MethodAPITableListV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID}, Me.MethodAPITableListV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnMethodAPITableListV2OperationCompleted(ByVal arg As Object)
            ' Raises nothing when `MethodAPITableListV2Completed` has no subscriber.
            If (Not (Me.MethodAPITableListV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the single-entry results array for the V2 list subscriber.
                RaiseEvent MethodAPITableListV2Completed(Me, New MethodAPITableListV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPIFieldList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function MethodAPIFieldList(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByRef xmlReturned As String, ByVal strTable As String) As String
            ' Five request values: `xmlReturned` sits at index 3, before `strTable`, matching the
            ' parameter order, even though only `xmlReturned` is read back.
            Dim results() As Object = Me.Invoke("MethodAPIFieldList", New Object() {strCompanyAccount, strLogin, strPassword, xmlReturned, strTable})
            ' `strTable` is `ByVal`, so it does not appear in the response; index 1 is therefore
            ' `xmlReturned`, the only `ByRef` parameter.
            xmlReturned = CType(results(1),String)
            ' Index 0 is the web method's return value; `xmlReturned` has already been updated
            ' before this line returns.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMethodAPIFieldList(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal xmlReturned As String, ByVal strTable As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends `xmlReturned` by value in the request; its response value is only available
            ' later through `EndMethodAPIFieldList`.
            Return Me.BeginInvoke("MethodAPIFieldList", New Object() {strCompanyAccount, strLogin, strPassword, xmlReturned, strTable}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMethodAPIFieldList(ByVal asyncResult As System.IAsyncResult, ByRef xmlReturned As String) As String
            ' Completes the call started by `BeginMethodAPIFieldList` and throws its fault, if
            ' any, here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Copies the response `xmlReturned` into the caller's variable, matching the layout of
            ' the blocking call.
            xmlReturned = CType(results(1),String)
            ' Returns the method result from index 0 of the same array.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MethodAPIFieldListAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal xmlReturned As String, ByVal strTable As String)
            ' Passes `Nothing` for the state, so concurrent field-list calls without state share
            ' the same `UserState` in their events.
            Me.MethodAPIFieldListAsync(strCompanyAccount, strLogin, strPassword, xmlReturned, strTable, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MethodAPIFieldListAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal xmlReturned As String, ByVal strTable As String, ByVal userState As Object)
            ' Completion delegate for `FieldList`, created once and reused by later calls.
            If (Me.MethodAPIFieldListOperationCompleted Is Nothing) Then
                Me.MethodAPIFieldListOperationCompleted = AddressOf Me.OnMethodAPIFieldListOperationCompleted
            End If
            ' Same five-value order as the blocking call, so `strTable` stays last and
            ' `xmlReturned` fourth.
            Me.InvokeAsync("MethodAPIFieldList", New Object() {strCompanyAccount, strLogin, strPassword, xmlReturned, strTable}, Me.MethodAPIFieldListOperationCompleted, userState)
        End Sub
        
        Private Sub OnMethodAPIFieldListOperationCompleted(ByVal arg As Object)
            ' Checks the hidden backing field of `MethodAPIFieldListCompleted`; no subscriber
            ' means no notification.
            If (Not (Me.MethodAPIFieldListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The wrapped results keep index 0 for the return value and index 1 for
                ' `xmlReturned`.
                RaiseEvent MethodAPIFieldListCompleted(Me, New MethodAPIFieldListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPIFieldListV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function MethodAPIFieldListV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String) As String
            ' V2 field list: the session ID takes the fourth slot that V1 used for `xmlReturned`,
            ' and `strTable` stays fifth.
            Dim results() As Object = Me.Invoke("MethodAPIFieldListV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable})
            ' Only one result comes back because V2 has no `ByRef` parameter.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMethodAPIFieldListV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair the returned `IAsyncResult` with `EndMethodAPIFieldListV2`; no event is raised
            ' on this path.
            Return Me.BeginInvoke("MethodAPIFieldListV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMethodAPIFieldListV2(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the V2 field-list call ends and throws its fault, if any.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MethodAPIFieldListV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String)
            ' Stateless overload; the result reaches callers only through
            ' `MethodAPIFieldListV2Completed`.
            Me.MethodAPIFieldListV2Async(strCompanyAccount, strLogin, strPassword, strSessionID, strTable, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MethodAPIFieldListV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal userState As Object)
            ' The V2 field-list delegate is cached separately from the V1 one.
            If (Me.MethodAPIFieldListV2OperationCompleted Is Nothing) Then
                Me.MethodAPIFieldListV2OperationCompleted = AddressOf Me.OnMethodAPIFieldListV2OperationCompleted
            End If
            ' The operation name and value order must match the blocking `MethodAPIFieldListV2`
            ' for the same request to be produced.
            Me.InvokeAsync("MethodAPIFieldListV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable}, Me.MethodAPIFieldListV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnMethodAPIFieldListV2OperationCompleted(ByVal arg As Object)
            ' Skips raising the event when nothing is subscribed, discarding the result.
            If (Not (Me.MethodAPIFieldListV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands subscribers the single-entry results array along with the error, cancelled
                ' flag and state.
                RaiseEvent MethodAPIFieldListV2Completed(Me, New MethodAPIFieldListV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPICreateTable", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function MethodAPICreateTable(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String) As String
            ' Creates a table from four inputs with no session ID; the response carries only a
            ' return value.
            Dim results() As Object = Me.Invoke("MethodAPICreateTable", New Object() {strCompanyAccount, strLogin, strPassword, strTable})
            ' Index 0 is the service's reply string. A SOAP fault throws from `Invoke` instead of
            ' returning here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMethodAPICreateTable(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts table creation without blocking; `EndMethodAPICreateTable` must be called
            ' with the returned `IAsyncResult` to read the reply.
            Return Me.BeginInvoke("MethodAPICreateTable", New Object() {strCompanyAccount, strLogin, strPassword, strTable}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMethodAPICreateTable(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault from the call started by `BeginMethodAPICreateTable`.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MethodAPICreateTableAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String)
            ' Passes no caller state through to `MethodAPICreateTableCompleted`.
            Me.MethodAPICreateTableAsync(strCompanyAccount, strLogin, strPassword, strTable, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MethodAPICreateTableAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String, ByVal userState As Object)
            ' Delegate for `CreateTable` completion, created on the first `Async` call.
            If (Me.MethodAPICreateTableOperationCompleted Is Nothing) Then
                Me.MethodAPICreateTableOperationCompleted = AddressOf Me.OnMethodAPICreateTableOperationCompleted
            End If
            ' The request values are in the same order as the blocking `MethodAPICreateTable`.
            Me.InvokeAsync("MethodAPICreateTable", New Object() {strCompanyAccount, strLogin, strPassword, strTable}, Me.MethodAPICreateTableOperationCompleted, userState)
        End Sub
        
        Private Sub OnMethodAPICreateTableOperationCompleted(ByVal arg As Object)
            ' No subscriber to `MethodAPICreateTableCompleted` means any error from the call goes
            ' unreported.
            If (Not (Me.MethodAPICreateTableCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Packages the reply, error, cancelled flag and state for the table-creation
                ' subscriber.
                RaiseEvent MethodAPICreateTableCompleted(Me, New MethodAPICreateTableCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPICreateTableV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function MethodAPICreateTableV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String) As String
            ' V2 adds the session ID before `strTable`, giving five request values and one result.
            Dim results() As Object = Me.Invoke("MethodAPICreateTableV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable})
            ' Reads the single reply string from index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMethodAPICreateTableV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same five values as the blocking V2 call; finish with `EndMethodAPICreateTableV2`.
            Return Me.BeginInvoke("MethodAPICreateTableV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMethodAPICreateTableV2(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and completes the V2 table creation, throwing its fault here if the call
            ' failed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MethodAPICreateTableV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String)
            ' Stateless start; the result arrives through `MethodAPICreateTableV2Completed`.
            Me.MethodAPICreateTableV2Async(strCompanyAccount, strLogin, strPassword, strSessionID, strTable, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MethodAPICreateTableV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal userState As Object)
            ' Cached separately so V2 table creation reports through its own handler.
            If (Me.MethodAPICreateTableV2OperationCompleted Is Nothing) Then
                Me.MethodAPICreateTableV2OperationCompleted = AddressOf Me.OnMethodAPICreateTableV2OperationCompleted
            End If
            ' The name `"MethodAPICreateTableV2"` selects the V2 SOAP method whose parameter order
            ' this array follows.
            Me.InvokeAsync("MethodAPICreateTableV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable}, Me.MethodAPICreateTableV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnMethodAPICreateTableV2OperationCompleted(ByVal arg As Object)
            ' Nothing is raised and the result is dropped when no handler is attached.
            If (Not (Me.MethodAPICreateTableV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the V2 table-creation results for subscribers.
                RaiseEvent MethodAPICreateTableV2Completed(Me, New MethodAPICreateTableV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPICreateField", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Overloads Function MethodAPICreateField(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String, ByVal strFieldName As String, ByVal strFieldType As String, ByVal intFieldSize As Integer, ByVal blnUnique As Boolean, ByVal blnRequired As Boolean, ByVal strDropdownToTable As String, ByVal strDropdownToField As String) As String
            ' Eleven request values in declared order; `intFieldSize` and the two flags are boxed
            ' into the object array, so their position, not their type, decides which SOAP element
            ' each fills.
            Dim results() As Object = Me.Invoke("MethodAPICreateField", New Object() {strCompanyAccount, strLogin, strPassword, strTable, strFieldName, strFieldType, intFieldSize, blnUnique, blnRequired, strDropdownToTable, strDropdownToField})
            ' The only result is the reply string at index 0; there are no `ByRef` values to copy
            ' back.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMethodAPICreateField(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String, ByVal strFieldName As String, ByVal strFieldType As String, ByVal intFieldSize As Integer, ByVal blnUnique As Boolean, ByVal blnRequired As Boolean, ByVal strDropdownToTable As String, ByVal strDropdownToField As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same eleven values as the blocking call; read the reply through
            ' `EndMethodAPICreateField` with the returned `IAsyncResult`.
            Return Me.BeginInvoke("MethodAPICreateField", New Object() {strCompanyAccount, strLogin, strPassword, strTable, strFieldName, strFieldType, intFieldSize, blnUnique, blnRequired, strDropdownToTable, strDropdownToField}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMethodAPICreateField(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes field creation and throws any fault from the call here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MethodAPICreateFieldAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String, ByVal strFieldName As String, ByVal strFieldType As String, ByVal intFieldSize As Integer, ByVal blnUnique As Boolean, ByVal blnRequired As Boolean, ByVal strDropdownToTable As String, ByVal strDropdownToField As String)
            ' Convenience overload that passes `Nothing` for the state and forwards all eleven
            ' inputs unchanged.
            Me.MethodAPICreateFieldAsync(strCompanyAccount, strLogin, strPassword, strTable, strFieldName, strFieldType, intFieldSize, blnUnique, blnRequired, strDropdownToTable, strDropdownToField, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MethodAPICreateFieldAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String, ByVal strFieldName As String, ByVal strFieldType As String, ByVal intFieldSize As Integer, ByVal blnUnique As Boolean, ByVal blnRequired As Boolean, ByVal strDropdownToTable As String, ByVal strDropdownToField As String, ByVal userState As Object)
            ' `CreateField` completion delegate, built on first use and then reused.
            If (Me.MethodAPICreateFieldOperationCompleted Is Nothing) Then
                Me.MethodAPICreateFieldOperationCompleted = AddressOf Me.OnMethodAPICreateFieldOperationCompleted
            End If
            ' Keeps the same eleven-value order as the blocking call, so the dropdown table and
            ' field stay in the last two slots.
            Me.InvokeAsync("MethodAPICreateField", New Object() {strCompanyAccount, strLogin, strPassword, strTable, strFieldName, strFieldType, intFieldSize, blnUnique, blnRequired, strDropdownToTable, strDropdownToField}, Me.MethodAPICreateFieldOperationCompleted, userState)
        End Sub
        
        Private Sub OnMethodAPICreateFieldOperationCompleted(ByVal arg As Object)
            ' Raises `MethodAPICreateFieldCompleted` only when a handler is attached; otherwise
            ' the reply and any error are dropped.
            If (Not (Me.MethodAPICreateFieldCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Gives subscribers the single-entry results array, error, cancelled flag and
                ' caller state for the field-creation call.
                RaiseEvent MethodAPICreateFieldCompleted(Me, New MethodAPICreateFieldCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
