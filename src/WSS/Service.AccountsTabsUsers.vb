' Client-side members that call remote SOAP operations: selecting data as XML, creating an
' account, a tab group role, a tab and a user, and deleting tab links. Each operation is offered
' in up to three forms. A blocking form passes the operation name and an ordered argument array to
' Invoke and casts the first returned element to String. A Begin/End pair does the same through
' BeginInvoke and EndInvoke, linked by an IAsyncResult token. An event-based Async form hands the
' call to InvokeAsync with a cached per-operation callback, which turns the completion into a
' typed Completed event. The base protocol serializes the array values by position against the
' named method's signature, so each array must keep the declared parameter order.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSS
    
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function BeginMethodAPISelect_XMLV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal strFields As String, ByVal strWhereClause As String, ByVal strGroupByClause As String, ByVal strHaving As String, ByVal strOrderBy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the select and returns at once. The name string selects which method's SOAP
            ' metadata the base class uses, so it must match a method on this proxy that carries
            ' the SOAP attribute. The ten values are positional: index 6, for example, is
            ' strWhereClause. The proxy sends the clause strings verbatim and does no quoting or
            ' validation of its own.
            Return Me.BeginInvoke("MethodAPISelect_XMLV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable, strFields, strWhereClause, strGroupByClause, strHaving, strOrderBy}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMethodAPISelect_XMLV2(ByVal asyncResult As System.IAsyncResult) As String
            ' If the request is still in flight, EndInvoke waits for it. It also rethrows any SOAP
            ' fault or transport error recorded during the call, so failures appear here and not
            ' in the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 holds the operation's return value. CType turns a null element into
            ' Nothing rather than throwing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MethodAPISelect_XMLV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal strFields As String, ByVal strWhereClause As String, ByVal strGroupByClause As String, ByVal strHaving As String, ByVal strOrderBy As String)
            ' Forwards with Nothing as the user state. Pending event-based calls are tracked by
            ' user state, so a second call through this overload on the same proxy is rejected
            ' while the first is still running. To run several calls at once, use the overload
            ' below with a distinct userState.
            Me.MethodAPISelect_XMLV2Async(strCompanyAccount, strLogin, strPassword, strSessionID, strTable, strFields, strWhereClause, strGroupByClause, strHaving, strOrderBy, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MethodAPISelect_XMLV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal strFields As String, ByVal strWhereClause As String, ByVal strGroupByClause As String, ByVal strHaving As String, ByVal strOrderBy As String, ByVal userState As Object)
            ' The completion delegate is created on first use and then kept, so every async select
            ' on this proxy instance reuses one callback object.
            If (Me.MethodAPISelect_XMLV2OperationCompleted Is Nothing) Then
                ' InvokeAsync posts this handler through the synchronization context captured when
                ' the call started. In a UI application the Completed event therefore arrives on
                ' the thread that began the call.
                Me.MethodAPISelect_XMLV2OperationCompleted = AddressOf Me.OnMethodAPISelect_XMLV2OperationCompleted
            End If
            ' The argument list mirrors the Begin form exactly. userState identifies the pending
            ' call for CancelAsync and comes back unchanged in the event arguments.
            Me.InvokeAsync("MethodAPISelect_XMLV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable, strFields, strWhereClause, strGroupByClause, strHaving, strOrderBy}, Me.MethodAPISelect_XMLV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs after the response, fault or cancellation has been processed by the base class, and
        ''' repackages the generic completion data as this operation's own event arguments.
        ''' </summary>
        Private Sub OnMethodAPISelect_XMLV2OperationCompleted(ByVal arg As Object)
            ' The VB-generated backing field of the event is Nothing when no handler is attached.
            ' In that case the outcome, including any error, is dropped without notice, so
            ' subscribe before calling the Async method.
            If (Not (Me.MethodAPISelect_XMLV2CompletedEvent) Is Nothing) Then
                ' The cast depends on InvokeAsync handing its callback an
                ' InvokeCompletedEventArgs. Any other object would raise InvalidCastException
                ' here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged, so handlers
                ' should check Error and Cancelled before reading the result.
                RaiseEvent MethodAPISelect_XMLV2Completed(Me, New MethodAPISelect_XMLV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPICreateMethodAccountV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPICreateMethodAccountV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strEmail As String, ByVal strSecurityQuestion As String, ByVal strSecurityAnswer As String, ByVal blnUseExisting As Boolean, ByVal strAppName As String, ByVal strDeveloper As String, ByVal strDeveloperGUID As String, ByVal strCustomerInfo As String) As String
            ' Blocks until the service replies, and a SOAP fault comes back as an exception thrown
            ' from Invoke. Unlike the other operations here, no session ID is sent. The eleven
            ' values are all strings except blnUseExisting at index 6, which is serialized as an
            ' XML boolean.
            Dim results() As Object = Me.Invoke("MethodAPICreateMethodAccountV2", New Object() {strCompanyAccount, strLogin, strPassword, strEmail, strSecurityQuestion, strSecurityAnswer, blnUseExisting, strAppName, strDeveloper, strDeveloperGUID, strCustomerInfo})
            ' The reply is read the same way as for the other operations: element 0 cast to
            ' String, or Nothing if that element is null.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMethodAPICreateMethodAccountV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strEmail As String, ByVal strSecurityQuestion As String, ByVal strSecurityAnswer As String, ByVal blnUseExisting As Boolean, ByVal strAppName As String, ByVal strDeveloper As String, ByVal strDeveloperGUID As String, ByVal strCustomerInfo As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes the same eleven values plus a callback and a state object. It returns the
            ' token that EndMethodAPICreateMethodAccountV2 expects.
            Return Me.BeginInvoke("MethodAPICreateMethodAccountV2", New Object() {strCompanyAccount, strLogin, strPassword, strEmail, strSecurityQuestion, strSecurityAnswer, blnUseExisting, strAppName, strDeveloper, strDeveloperGUID, strCustomerInfo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMethodAPICreateMethodAccountV2(ByVal asyncResult As System.IAsyncResult) As String
            ' Calling this from inside the callback does not block, because the response has
            ' already arrived by the time the callback runs.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the service's string reply to the account request.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MethodAPICreateMethodAccountV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strEmail As String, ByVal strSecurityQuestion As String, ByVal strSecurityAnswer As String, ByVal blnUseExisting As Boolean, ByVal strAppName As String, ByVal strDeveloper As String, ByVal strDeveloperGUID As String, ByVal strCustomerInfo As String)
            ' Passes Nothing for userState, which limits this proxy to one outstanding
            ' account-creation call made through this overload.
            Me.MethodAPICreateMethodAccountV2Async(strCompanyAccount, strLogin, strPassword, strEmail, strSecurityQuestion, strSecurityAnswer, blnUseExisting, strAppName, strDeveloper, strDeveloperGUID, strCustomerInfo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MethodAPICreateMethodAccountV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strEmail As String, ByVal strSecurityQuestion As String, ByVal strSecurityAnswer As String, ByVal blnUseExisting As Boolean, ByVal strAppName As String, ByVal strDeveloper As String, ByVal strDeveloperGUID As String, ByVal strCustomerInfo As String, ByVal userState As Object)
            ' The lazy assignment uses no lock. If two threads make their first call together,
            ' both assign a delegate bound to the same handler, and the later one replaces an
            ' equivalent value.
            If (Me.MethodAPICreateMethodAccountV2OperationCompleted Is Nothing) Then
                Me.MethodAPICreateMethodAccountV2OperationCompleted = AddressOf Me.OnMethodAPICreateMethodAccountV2OperationCompleted
            End If
            ' blnUseExisting is boxed into the Object array, and the serializer still writes it as
            ' a boolean because it reads the type from the method signature.
            Me.InvokeAsync("MethodAPICreateMethodAccountV2", New Object() {strCompanyAccount, strLogin, strPassword, strEmail, strSecurityQuestion, strSecurityAnswer, blnUseExisting, strAppName, strDeveloper, strDeveloperGUID, strCustomerInfo}, Me.MethodAPICreateMethodAccountV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for account creation, invoked once per InvokeAsync call.
        ''' </summary>
        Private Sub OnMethodAPICreateMethodAccountV2OperationCompleted(ByVal arg As Object)
            ' With no subscribers, the reply is discarded.
            If (Not (Me.MethodAPICreateMethodAccountV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive the service's string through the typed args built from
                ' invokeArgs.Results.
                RaiseEvent MethodAPICreateMethodAccountV2Completed(Me, New MethodAPICreateMethodAccountV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPICreateMethodTabGroupRoleV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPICreateMethodTabGroupRoleV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strDeveloper As String, ByVal strDeveloperGUID As String, ByVal strTabGroupRoleName As String, ByVal arrAssignToUsersArray() As String, ByVal arrAssignTabsArray() As String, ByVal blnAllowedToIntegrateAccounting As String, ByVal blnAllowedToDesignReports As String) As String
            ' Two String arrays carry the users and the tabs to assign, and each is serialized as
            ' a list of repeated elements. The two bln-prefixed parameters are typed String, so
            ' whatever text the caller supplies is sent as-is, and the service decides how to read
            ' it.
            Dim results() As Object = Me.Invoke("MethodAPICreateMethodTabGroupRoleV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strDeveloper, strDeveloperGUID, strTabGroupRoleName, arrAssignToUsersArray, arrAssignTabsArray, blnAllowedToIntegrateAccounting, blnAllowedToDesignReports})
            ' The role-creation reply comes back as a single string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMethodAPICreateMethodTabGroupRoleV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strDeveloper As String, ByVal strDeveloperGUID As String, ByVal strTabGroupRoleName As String, ByVal arrAssignToUsersArray() As String, ByVal arrAssignTabsArray() As String, ByVal blnAllowedToIntegrateAccounting As String, ByVal blnAllowedToDesignReports As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same eleven positional values as the blocking form. Changing the order in only one
            ' of the three arrays would send mismatched data for that form alone.
            Return Me.BeginInvoke("MethodAPICreateMethodTabGroupRoleV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strDeveloper, strDeveloperGUID, strTabGroupRoleName, arrAssignToUsersArray, arrAssignTabsArray, blnAllowedToIntegrateAccounting, blnAllowedToDesignReports}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMethodAPICreateMethodTabGroupRoleV2(ByVal asyncResult As System.IAsyncResult) As String
            ' Pair this only with the IAsyncResult from BeginMethodAPICreateMethodTabGroupRoleV2.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts the single returned element to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MethodAPICreateMethodTabGroupRoleV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strDeveloper As String, ByVal strDeveloperGUID As String, ByVal strTabGroupRoleName As String, ByVal arrAssignToUsersArray() As String, ByVal arrAssignTabsArray() As String, ByVal blnAllowedToIntegrateAccounting As String, ByVal blnAllowedToDesignReports As String)
            ' A convenience overload with no user state, so it cannot be told apart from other
            ' pending calls in CancelAsync.
            Me.MethodAPICreateMethodTabGroupRoleV2Async(strCompanyAccount, strLogin, strPassword, strSessionID, strDeveloper, strDeveloperGUID, strTabGroupRoleName, arrAssignToUsersArray, arrAssignTabsArray, blnAllowedToIntegrateAccounting, blnAllowedToDesignReports, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MethodAPICreateMethodTabGroupRoleV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strDeveloper As String, ByVal strDeveloperGUID As String, ByVal strTabGroupRoleName As String, ByVal arrAssignToUsersArray() As String, ByVal arrAssignTabsArray() As String, ByVal blnAllowedToIntegrateAccounting As String, ByVal blnAllowedToDesignReports As String, ByVal userState As Object)
            ' Each operation keeps its own completion delegate, so role-creation events never
            ' reach select or tab handlers.
            If (Me.MethodAPICreateMethodTabGroupRoleV2OperationCompleted Is Nothing) Then
                ' Binds the role-specific handler once per proxy instance.
                Me.MethodAPICreateMethodTabGroupRoleV2OperationCompleted = AddressOf Me.OnMethodAPICreateMethodTabGroupRoleV2OperationCompleted
            End If
            ' The arrays are passed by reference into the Object array. Changing their contents
            ' before the request is serialized could alter what is sent.
            Me.InvokeAsync("MethodAPICreateMethodTabGroupRoleV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strDeveloper, strDeveloperGUID, strTabGroupRoleName, arrAssignToUsersArray, arrAssignTabsArray, blnAllowedToIntegrateAccounting, blnAllowedToDesignReports}, Me.MethodAPICreateMethodTabGroupRoleV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Translates the base completion data into role-creation event arguments.
        ''' </summary>
        Private Sub OnMethodAPICreateMethodTabGroupRoleV2OperationCompleted(ByVal arg As Object)
            ' Raising is skipped entirely when nothing is subscribed.
            If (Not (Me.MethodAPICreateMethodTabGroupRoleV2CompletedEvent) Is Nothing) Then
                ' Casts the callback argument to reach Results, Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised on the captured synchronization context rather than on the network
                ' thread.
                RaiseEvent MethodAPICreateMethodTabGroupRoleV2Completed(Me, New MethodAPICreateMethodTabGroupRoleV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPICreateMethodTabV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPICreateMethodTabV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strDeveloper As String, ByVal strDeveloperGUID As String, ByVal strTabName As String, ByVal strTabGroupRoleNameArray() As String, ByVal arrTabLinkNameArray() As String, ByVal arrTabLinkScreenArray() As String) As String
            ' Sends ten values: six credential and developer fields, the tab name, then three
            ' arrays for role names, link names and link screens. The proxy does not compare the
            ' lengths of the link-name and link-screen arrays, so any pairing between them is left
            ' to the service.
            Dim results() As Object = Me.Invoke("MethodAPICreateMethodTabV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strDeveloper, strDeveloperGUID, strTabName, strTabGroupRoleNameArray, arrTabLinkNameArray, arrTabLinkScreenArray})
            ' The tab creation result is the string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMethodAPICreateMethodTabV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strDeveloper As String, ByVal strDeveloperGUID As String, ByVal strTabName As String, ByVal strTabGroupRoleNameArray() As String, ByVal arrTabLinkNameArray() As String, ByVal arrTabLinkScreenArray() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of tab creation. The callback fires after the reply arrives or the
            ' request fails.
            Return Me.BeginInvoke("MethodAPICreateMethodTabV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strDeveloper, strDeveloperGUID, strTabName, strTabGroupRoleNameArray, arrTabLinkNameArray, arrTabLinkScreenArray}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMethodAPICreateMethodTabV2(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion and surfaces any fault raised during tab creation.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts that reply to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MethodAPICreateMethodTabV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strDeveloper As String, ByVal strDeveloperGUID As String, ByVal strTabName As String, ByVal strTabGroupRoleNameArray() As String, ByVal arrTabLinkNameArray() As String, ByVal arrTabLinkScreenArray() As String)
            ' Forwards to the userState overload with Nothing.
            Me.MethodAPICreateMethodTabV2Async(strCompanyAccount, strLogin, strPassword, strSessionID, strDeveloper, strDeveloperGUID, strTabName, strTabGroupRoleNameArray, arrTabLinkNameArray, arrTabLinkScreenArray, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MethodAPICreateMethodTabV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strDeveloper As String, ByVal strDeveloperGUID As String, ByVal strTabName As String, ByVal strTabGroupRoleNameArray() As String, ByVal arrTabLinkNameArray() As String, ByVal arrTabLinkScreenArray() As String, ByVal userState As Object)
            ' First async tab call on this instance creates the delegate, and later calls reuse
            ' it.
            If (Me.MethodAPICreateMethodTabV2OperationCompleted Is Nothing) Then
                ' Points the cached delegate at the tab-specific completion handler.
                Me.MethodAPICreateMethodTabV2OperationCompleted = AddressOf Me.OnMethodAPICreateMethodTabV2OperationCompleted
            End If
            ' The three arrays keep their positions 7, 8 and 9 in the argument list, matching the
            ' blocking form.
            Me.InvokeAsync("MethodAPICreateMethodTabV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strDeveloper, strDeveloperGUID, strTabName, strTabGroupRoleNameArray, arrTabLinkNameArray, arrTabLinkScreenArray}, Me.MethodAPICreateMethodTabV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Repackages tab-creation completion data for subscribers.
        ''' </summary>
        Private Sub OnMethodAPICreateMethodTabV2OperationCompleted(ByVal arg As Object)
            ' Without subscribers, errors from this call go unobserved.
            If (Not (Me.MethodAPICreateMethodTabV2CompletedEvent) Is Nothing) Then
                ' The cast targets InvokeCompletedEventArgs, the type InvokeAsync supplies to its
                ' callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results through so the typed args can expose the string reply.
                RaiseEvent MethodAPICreateMethodTabV2Completed(Me, New MethodAPICreateMethodTabV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPIDeleteMethodTabLinkV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPIDeleteMethodTabLinkV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strDeveloper As String, ByVal strDeveloperGUID As String, ByVal arrTabLinkNameArray() As String, ByVal arrTabNameArray() As String) As String
            ' Sends eight values: the six credential and developer fields, then the tab link names
            ' and the tab names as two arrays. As elsewhere, the proxy sends array contents
            ' unchecked, and an empty array simply carries no items.
            Dim results() As Object = Me.Invoke("MethodAPIDeleteMethodTabLinkV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strDeveloper, strDeveloperGUID, arrTabLinkNameArray, arrTabNameArray})
            ' The delete operation's reply is a single string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMethodAPIDeleteMethodTabLinkV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strDeveloper As String, ByVal strDeveloperGUID As String, ByVal arrTabLinkNameArray() As String, ByVal arrTabNameArray() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the delete. It takes eight values plus callback and state.
            Return Me.BeginInvoke("MethodAPIDeleteMethodTabLinkV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strDeveloper, strDeveloperGUID, arrTabLinkNameArray, arrTabNameArray}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMethodAPIDeleteMethodTabLinkV2(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the delete is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns that string reply to the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MethodAPIDeleteMethodTabLinkV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strDeveloper As String, ByVal strDeveloperGUID As String, ByVal arrTabLinkNameArray() As String, ByVal arrTabNameArray() As String)
            ' Forwards with no user state. A concurrent delete through this overload on the same
            ' proxy is refused while one is pending.
            Me.MethodAPIDeleteMethodTabLinkV2Async(strCompanyAccount, strLogin, strPassword, strSessionID, strDeveloper, strDeveloperGUID, arrTabLinkNameArray, arrTabNameArray, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MethodAPIDeleteMethodTabLinkV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strDeveloper As String, ByVal strDeveloperGUID As String, ByVal arrTabLinkNameArray() As String, ByVal arrTabNameArray() As String, ByVal userState As Object)
            ' The delete operation's delegate is cached separately from the others.
            If (Me.MethodAPIDeleteMethodTabLinkV2OperationCompleted Is Nothing) Then
                ' Binds the handler that raises MethodAPIDeleteMethodTabLinkV2Completed.
                Me.MethodAPIDeleteMethodTabLinkV2OperationCompleted = AddressOf Me.OnMethodAPIDeleteMethodTabLinkV2OperationCompleted
            End If
            ' userState is echoed back in the event so callers can match a reply to its request.
            Me.InvokeAsync("MethodAPIDeleteMethodTabLinkV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strDeveloper, strDeveloperGUID, arrTabLinkNameArray, arrTabNameArray}, Me.MethodAPIDeleteMethodTabLinkV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base completion data for a delete call.
        ''' </summary>
        Private Sub OnMethodAPIDeleteMethodTabLinkV2OperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is attached.
            If (Not (Me.MethodAPIDeleteMethodTabLinkV2CompletedEvent) Is Nothing) Then
                ' Pulls the outcome fields from the generic completion args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is true when the call was stopped through CancelAsync with the same
                ' userState.
                RaiseEvent MethodAPIDeleteMethodTabLinkV2Completed(Me, New MethodAPIDeleteMethodTabLinkV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPICreateMethodUserV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPICreateMethodUserV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strDeveloper As String, ByVal strDeveloperGUID As String, ByVal strTabGroupRoleNameArray() As String, ByVal strNewUserName As String, ByVal strNewUserPassword As String, ByVal blnActive As Boolean, ByVal strEmail As String, ByVal strSecurityQuestion As String, ByVal strSecurityAnswer As String, ByVal strDefaultTabGroupRole As String, ByVal strEntityFullName As String, ByVal strEmailSignature As String, ByVal blnAllowedToAddEditAllTables As Boolean, ByVal blnAllowedToAddEditAllScreens As Boolean, ByVal blnAllowedToCreateNewTables As Boolean, ByVal blnAllowedToCreateNewScreens As Boolean, ByVal blnAllowedAccessToQuickBooksSynchronize As Boolean, ByVal blnAllowedAccessToQuickBooksResolveConflicts As Boolean, ByVal blnAllowedAccessToQuickBooksAuditTrail As Boolean, ByVal blnAllowedAccessToCustomizeMyAccount As Boolean, ByVal blnAllowedAccessToCustomizeDisplay As Boolean, ByVal blnAllowedAccessToCustomizeTablesFields As Boolean, ByVal blnAllowedAccessToCustomizeScreens As Boolean, ByVal blnAllowedAccessToCustomizeTabs As Boolean, ByVal blnAllowedAccessToCustomizeUsers As Boolean, ByVal blnAllowedAccessToCustomizeTabGroupsRoles As Boolean, ByVal blnAllowedAccessToCustomizeThirdPartyPortal As Boolean, ByVal blnAllowedToConnectToMethodAPI As Boolean) As String
            ' Sends 32 positional values: 15 strings, including the role-name array at index 6,
            ' and 17 Booleans starting with blnActive at index 9. Index 16 is
            ' blnAllowedToAddEditAllTables and index 31 is blnAllowedToConnectToMethodAPI. Because
            ' so many adjacent values are Booleans, swapping two of them still compiles but sends
            ' the wrong permission, so edit this array and the matching Begin array together.
            Dim results() As Object = Me.Invoke("MethodAPICreateMethodUserV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strDeveloper, strDeveloperGUID, strTabGroupRoleNameArray, strNewUserName, strNewUserPassword, blnActive, strEmail, strSecurityQuestion, strSecurityAnswer, strDefaultTabGroupRole, strEntityFullName, strEmailSignature, blnAllowedToAddEditAllTables, blnAllowedToAddEditAllScreens, blnAllowedToCreateNewTables, blnAllowedToCreateNewScreens, blnAllowedAccessToQuickBooksSynchronize, blnAllowedAccessToQuickBooksResolveConflicts, blnAllowedAccessToQuickBooksAuditTrail, blnAllowedAccessToCustomizeMyAccount, blnAllowedAccessToCustomizeDisplay, blnAllowedAccessToCustomizeTablesFields, blnAllowedAccessToCustomizeScreens, blnAllowedAccessToCustomizeTabs, blnAllowedAccessToCustomizeUsers, blnAllowedAccessToCustomizeTabGroupsRoles, blnAllowedAccessToCustomizeThirdPartyPortal, blnAllowedToConnectToMethodAPI})
            ' The user-creation reply is the string at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMethodAPICreateMethodUserV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strDeveloper As String, ByVal strDeveloperGUID As String, ByVal strTabGroupRoleNameArray() As String, ByVal strNewUserName As String, ByVal strNewUserPassword As String, ByVal blnActive As Boolean, ByVal strEmail As String, ByVal strSecurityQuestion As String, ByVal strSecurityAnswer As String, ByVal strDefaultTabGroupRole As String, ByVal strEntityFullName As String, ByVal strEmailSignature As String, ByVal blnAllowedToAddEditAllTables As Boolean, ByVal blnAllowedToAddEditAllScreens As Boolean, ByVal blnAllowedToCreateNewTables As Boolean, ByVal blnAllowedToCreateNewScreens As Boolean, ByVal blnAllowedAccessToQuickBooksSynchronize As Boolean, ByVal blnAllowedAccessToQuickBooksResolveConflicts As Boolean, ByVal blnAllowedAccessToQuickBooksAuditTrail As Boolean, ByVal blnAllowedAccessToCustomizeMyAccount As Boolean, ByVal blnAllowedAccessToCustomizeDisplay As Boolean, ByVal blnAllowedAccessToCustomizeTablesFields As Boolean, ByVal blnAllowedAccessToCustomizeScreens As Boolean, ByVal blnAllowedAccessToCustomizeTabs As Boolean, ByVal blnAllowedAccessToCustomizeUsers As Boolean, ByVal blnAllowedAccessToCustomizeTabGroupsRoles As Boolean, ByVal blnAllowedAccessToCustomizeThirdPartyPortal As Boolean, ByVal blnAllowedToConnectToMethodAPI As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes 34 parameters: the same 32 values in the same order, then callback and
            ' asyncState, which go to BeginInvoke separately rather than into the array.
            Return Me.BeginInvoke("MethodAPICreateMethodUserV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strDeveloper, strDeveloperGUID, strTabGroupRoleNameArray, strNewUserName, strNewUserPassword, blnActive, strEmail, strSecurityQuestion, strSecurityAnswer, strDefaultTabGroupRole, strEntityFullName, strEmailSignature, blnAllowedToAddEditAllTables, blnAllowedToAddEditAllScreens, blnAllowedToCreateNewTables, blnAllowedToCreateNewScreens, blnAllowedAccessToQuickBooksSynchronize, blnAllowedAccessToQuickBooksResolveConflicts, blnAllowedAccessToQuickBooksAuditTrail, blnAllowedAccessToCustomizeMyAccount, blnAllowedAccessToCustomizeDisplay, blnAllowedAccessToCustomizeTablesFields, blnAllowedAccessToCustomizeScreens, blnAllowedAccessToCustomizeTabs, blnAllowedAccessToCustomizeUsers, blnAllowedAccessToCustomizeTabGroupsRoles, blnAllowedAccessToCustomizeThirdPartyPortal, blnAllowedToConnectToMethodAPI}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMethodAPICreateMethodUserV2(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the Begin call and rethrows any fault from user creation.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts that element to String, giving Nothing when the service returns a null value.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
