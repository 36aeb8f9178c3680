' Holds the SOAP client calls for two web methods, one taking table and field settings and one
' taking tab and record values, each offered as a blocking call, a Begin/End pair built on
' IAsyncResult, and an event-based Async call. In every form the arguments are packed into an
' object array in parameter order, sent through the base SoapHttpClientProtocol, and the reply
' comes back as an object array whose slot 0 holds the returned string. The event-based form
' caches a completion delegate in a per-method field on first use. When the call ends, that
' delegate wraps the framework's InvokeCompletedEventArgs in a per-method CompletedEventArgs class
' and raises the matching Completed event. Each CompletedEventArgs class in the file keeps the raw
' reply array and exposes typed read-only properties that rethrow any recorded error or
' cancellation before reading it. A Begin call must be finished by its own End call on the
' IAsyncResult it returned.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSS
    
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPICreateFieldV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPICreateFieldV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal strFieldName As String, ByVal strFieldType As String, ByVal intFieldSize As Integer, ByVal blnUnique As Boolean, ByVal blnRequired As Boolean, ByVal strDropdownToTable As String, ByVal strDropdownToField As String) As String
            ' The name passed to Invoke must match this method's name, because the base protocol
            ' finds the SoapDocumentMethod attribute's action and namespaces through it. Values
            ' are matched to the web method's parameters by their position in the array, so this
            ' order must follow the signature. Invoke blocks until the reply arrives and throws a
            ' SoapException when the service returns a fault.
            Dim results() As Object = Me.Invoke("MethodAPICreateFieldV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable, strFieldName, strFieldType, intFieldSize, blnUnique, blnRequired, strDropdownToTable, strDropdownToField})
            ' Slot 0 of the reply holds the web method's return value. If the service sent no
            ' value, CType turns the Nothing in that slot into a Nothing string rather than
            ' throwing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMethodAPICreateFieldV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal strFieldName As String, ByVal strFieldType As String, ByVal intFieldSize As Integer, ByVal blnUnique As Boolean, ByVal blnRequired As Boolean, ByVal strDropdownToTable As String, ByVal strDropdownToField As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same twelve values without blocking. The callback runs when the reply
            ' arrives, and asyncState comes back as the AsyncState of the returned IAsyncResult,
            ' which is the only handle that can later fetch the result.
            Return Me.BeginInvoke("MethodAPICreateFieldV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable, strFieldName, strFieldType, intFieldSize, blnUnique, blnRequired, strDropdownToTable, strDropdownToField}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMethodAPICreateFieldV2(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any fault from it here, so
            ' errors on the Begin/End path only appear when this method is called.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MethodAPICreateFieldV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal strFieldName As String, ByVal strFieldType As String, ByVal intFieldSize As Integer, ByVal blnUnique As Boolean, ByVal blnRequired As Boolean, ByVal strDropdownToTable As String, ByVal strDropdownToField As String)
            ' Forwards with Nothing as userState, so a Completed handler cannot tell calls made
            ' through this overload apart by their state object.
            Me.MethodAPICreateFieldV2Async(strCompanyAccount, strLogin, strPassword, strSessionID, strTable, strFieldName, strFieldType, intFieldSize, blnUnique, blnRequired, strDropdownToTable, strDropdownToField, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MethodAPICreateFieldV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal strFieldName As String, ByVal strFieldType As String, ByVal intFieldSize As Integer, ByVal blnUnique As Boolean, ByVal blnRequired As Boolean, ByVal strDropdownToTable As String, ByVal strDropdownToField As String, ByVal userState As Object)
            ' The completion delegate is built only once and then kept in the field, so later
            ' Async calls reuse the same delegate instead of creating a new one each time.
            If (Me.MethodAPICreateFieldV2OperationCompleted Is Nothing) Then
                Me.MethodAPICreateFieldV2OperationCompleted = AddressOf Me.OnMethodAPICreateFieldV2OperationCompleted
            End If
            ' InvokeAsync returns at once. The framework later calls the cached delegate with an
            ' InvokeCompletedEventArgs, posting it through the synchronization context current at
            ' this call, so a handler started from a UI thread runs back on that thread.
            Me.InvokeAsync("MethodAPICreateFieldV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable, strFieldName, strFieldType, intFieldSize, blnUnique, blnRequired, strDropdownToTable, strDropdownToField}, Me.MethodAPICreateFieldV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the framework's untyped completion callback and the typed public event, turning
        ''' the plain Object argument into the event args class that exposes Result.
        ''' </summary>
        Private Sub OnMethodAPICreateFieldV2OperationCompleted(ByVal arg As Object)
            ' VB keeps an implicit backing field for each event, and it is Nothing while no
            ' handler is attached. Checking it means no event args are built when nobody listens,
            ' and the reply is then dropped.
            If (Not (Me.MethodAPICreateFieldV2CompletedEvent) Is Nothing) Then
                ' InvokeAsync passes an InvokeCompletedEventArgs here. Any other object would make
                ' this cast throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args are built even when the call failed or was cancelled. Error and
                ' Cancelled are carried over, so reading Result in the handler rethrows them
                ' instead of indexing a reply that may be missing.
                RaiseEvent MethodAPICreateFieldV2Completed(Me, New MethodAPICreateFieldV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPIGetScreenURLV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPIGetScreenURLV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTabLinkName As String, ByVal strTabName As String, ByVal intRecordID As String) As String
            ' Seven values go out in signature order. intRecordID is passed as the String it is
            ' declared as, so any number the caller has must be converted to text beforehand.
            Dim results() As Object = Me.Invoke("MethodAPIGetScreenURLV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTabLinkName, strTabName, intRecordID})
            ' As with the other blocking call, slot 0 carries the returned string, and a Nothing
            ' reply value stays Nothing after CType.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMethodAPIGetScreenURLV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTabLinkName As String, ByVal strTabName As String, ByVal intRecordID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The returned IAsyncResult ties this request to its End call. Passing it to the End
            ' method of a different web method would try to read a reply of another shape.
            Return Me.BeginInvoke("MethodAPIGetScreenURLV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTabLinkName, strTabName, intRecordID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMethodAPIGetScreenURLV2(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until this request has finished if it has not already, then rethrows any
            ' fault raised while it ran.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Only slot 0 is read because this web method returns one string and has no out
            ' parameters in its reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MethodAPIGetScreenURLV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTabLinkName As String, ByVal strTabName As String, ByVal intRecordID As String)
            ' With no state object passed, Nothing is used. That works for a single call in flight
            ' but leaves CancelAsync no distinct object to target.
            Me.MethodAPIGetScreenURLV2Async(strCompanyAccount, strLogin, strPassword, strSessionID, strTabLinkName, strTabName, intRecordID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MethodAPIGetScreenURLV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTabLinkName As String, ByVal strTabName As String, ByVal intRecordID As String, ByVal userState As Object)
            ' The delegate for this method has its own cache field, separate from the one used by
            ' the other web method, so each completion routes to its own event.
            If (Me.MethodAPIGetScreenURLV2OperationCompleted Is Nothing) Then
                Me.MethodAPIGetScreenURLV2OperationCompleted = AddressOf Me.OnMethodAPIGetScreenURLV2OperationCompleted
            End If
            ' The same seven values in the same order as the blocking call. userState travels with
            ' the request and comes back as UserState in the Completed event args.
            Me.InvokeAsync("MethodAPIGetScreenURLV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTabLinkName, strTabName, intRecordID}, Me.MethodAPIGetScreenURLV2OperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished Async call of this method and passes the outcome on to any
        ''' subscribed handlers.
        ''' </summary>
        Private Sub OnMethodAPIGetScreenURLV2OperationCompleted(ByVal arg As Object)
            ' With no handler attached, the reply, including any error it carries, is discarded
            ' without being reported anywhere.
            If (Not (Me.MethodAPIGetScreenURLV2CompletedEvent) Is Nothing) Then
                ' Results, Error, Cancelled and UserState are read from this framework object and
                ' copied into the typed event args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers get Me as sender, so one handler attached to several clients can tell
                ' which one finished.
                RaiseEvent MethodAPIGetScreenURLV2Completed(Me, New MethodAPIGetScreenURLV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Shadows hides the base method and only forwards to it. The pending Async call
            ' started with the same userState object is aborted, and its Completed event still
            ' fires with Cancelled set, so reading Result there throws.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for an absolute URL whose host is localhost, in any letter case, and
        ''' whose port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing is tested first so that no Uri is built from a null string, and such a URL
            ' counts as not local.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw UriFormatException,
            ' which this method does not catch.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Any other host, or a port below 1024, falls through to here.
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPIActionSendEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array from the call. Slot 0 is the web method's return value, and any out values
        ''' follow in declaration order.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly creates these. exception, cancelled and userState
        ''' go to AsyncCompletedEventArgs, which RaiseExceptionIfNecessary checks later.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws a TargetInvocationException wrapping the error when the call failed, or
                ' an InvalidOperationException when it was cancelled. It runs before the array is
                ' touched because the array may hold nothing in those cases.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPIActionSendEmailV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only the reference passed to the constructor is stored, so this object shares the array
        ''' with its creator.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No check is made here. A Nothing array only shows up when Result indexes it after
            ' the error checks pass, and it then throws NullReferenceException.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' With Option Strict Off, CType on an Object converts at run time. A boxed Integer
                ' 5 in slot 0 would come back as "5", while Nothing stays Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPIActionChargeCreditCard_PsiGateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This reply array carries three slots: the return value at 0 and two out values at 1 and
        ''' 2.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The arguments keep the same order as the framework's InvokeCompletedEventArgs, so a
        ''' completion handler can pass its fields straight through.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0 is the call's return string, kept apart from the two out values exposed
                ' by the properties below.
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property strGatewayResponse() As String
            Get
                ' Each property repeats the error check on its own, so on a failed call every
                ' property throws, not only Result.
                Me.RaiseExceptionIfNecessary
                ' Slot 1 is the first out parameter after the return value. A reply with fewer
                ' than two slots makes this throw IndexOutOfRangeException.
                Return CType(Me.results(1),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property strGatewayApproved() As String
            Get
                ' The same guard as the properties above, so a cancelled call throws here too
                ' instead of returning a partial value.
                Me.RaiseExceptionIfNecessary
                ' Slot 2 is the second out parameter. Reading it needs a reply array of at least
                ' three elements.
                Return CType(Me.results(2),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPIActionChargeCreditCard_PsiGateV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Unlike the three-slot class above, only slot 0 of this array is exposed, so any further
        ''' slots stay unread.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The reference is kept as passed, and nothing here changes it afterwards.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' An empty reply array would make this index throw IndexOutOfRangeException once
                ' the error checks pass.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPIActionChargeCreditCard_ElectraCashCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the whole reply even though Result reads only its first element.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor stores userState, so handlers can read it back as UserState to
            ' match this completion with the call that started it.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Checking again on every read makes the property stateless. Reading it twice on a
                ' failed call throws twice.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPIActionChargeCreditCard_ElectraCashV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Read-only after construction, because no member assigns it apart from the constructor.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Set after the base constructor has run, so Error and Cancelled are already in place
            ' when the array is stored.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the text from slot 0 as is, and leaves any parsing of its content to the
                ' caller.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPIActionSendToDesktopCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array with the return value at slot 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' A cancelled call still reaches here with cancelled set to True, and reading Result
            ' later throws for it.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' CType throws InvalidCastException only when slot 0 holds an object that cannot
                ' become a String at run time.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPIActionSendToDesktopV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same slot layout as the previous class: one string at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' When exception is not Nothing, the base class records it as Error, and every later
            ' Result read rethrows it wrapped.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Reading Result on a successful call yields the service's string, which may
                ' itself be Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPIDeleteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The reply for a delete call, with its return string at slot 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' userState may be Nothing when the call was started without a state object.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' No conversion beyond CType is applied, so whitespace or an empty string from the
                ' service reaches the caller unchanged.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPIDeleteV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Kept as Object elements so one field type serves returns of any shape, and the property
        ''' casts on read.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Error and cancellation are passed on before the array is stored, so the object is
            ' fully set by the end of the constructor.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The error check ahead of this line prevents indexing a reply that a failed call
                ' never filled.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPIUpdateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The reply for an update call; slot 0 is the return value.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Failure information goes to the base class, and this class adds only the reply data.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Run-time conversion through CType means a non-string scalar in slot 0 is turned
                ' into its text form.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPIUpdateV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' One-slot reply layout, like the other V2 result classes.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is not validated here. Problems show up only when Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' A reply with no elements throws IndexOutOfRangeException here even when the call
                ' succeeded.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPIInsertCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two slots are read from this reply: the return value at 0 and an out value at 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array must stay unchanged after handover, because both properties index it on
            ' every read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 0 is the return value, separate from the record value exposed below.
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property intResponseRecordID() As String
            Get
                ' Without this check a failed insert could return a stale or missing value from
                ' slot 1.
                Me.RaiseExceptionIfNecessary
                ' The out value is declared as a String, so callers must convert it themselves if
                ' they need a number.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPIInsertV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only the return value at slot 0 is surfaced, unlike the insert class above, which also
        ''' reads slot 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the reply for Result to read later.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Same guard and cast as the other single-slot classes.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPISelect_DataSetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds a string and slot 1 holds a DataSet, so the two slots are cast to different
        ''' types.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The DataSet in slot 1 is held by reference, so changes a handler makes to it are
            ' seen by any other reader of this object.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The return string in slot 0, independent of whether slot 1 carries data.
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property datReturnedDataSet() As System.Data.DataSet
            Get
                ' Rethrows a recorded error or cancellation before slot 1 is read.
                Me.RaiseExceptionIfNecessary
                ' CType to DataSet throws InvalidCastException if slot 1 holds any other type,
                ' while Nothing passes through as Nothing.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPISelect_DataSetV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same two-slot layout, with a string at index 0 and a DataSet at index 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Both properties read from this one array, so they describe the same reply.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Reading this does not touch slot 1, so Result works on a one-element reply.
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property datReturnedDataSet() As System.Data.DataSet
            Get
                ' Each read repeats the error check, so handlers need no separate Error test
                ' before calling it.
                Me.RaiseExceptionIfNecessary
                ' A reply with a single element makes this index throw IndexOutOfRangeException
                ' after the checks pass.
                Return CType(Me.results(1),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPISelect_XMLCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Both slots of this reply hold strings: the return value at 0 and an XML text out value
        ''' at 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is kept intact, and its XML text is not parsed here.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The status string in slot 0 is returned separately from the XML in slot 1.
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property xmlReturnedDataSet() As String
            Get
                ' Stops a failed call from exposing a missing XML value.
                Me.RaiseExceptionIfNecessary
                ' Returns the raw text. Loading it into an XML document is left to the caller.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPISelect_XMLV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only slot 0 is exposed, although the non-V2 class for the same operation also reads slot
        ''' 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The reference is stored without a copy.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' A single string comes back, and CType leaves a Nothing value as Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPICreateMethodAccountV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' One-slot reply whose return string is at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored last, after the base class has recorded the call's outcome.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' A failure or cancellation recorded in the base class throws before this cast
                ' runs.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPICreateMethodTabGroupRoleV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for this operation, with its return string at slot 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Assigned once. No member here replaces the array afterwards.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Runs CType on every read, so the property always reflects the array's current
                ' slot 0.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPICreateMethodTabV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The return string sits at index 0 of the reply.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' userState was already passed on to the base class, so it is not duplicated here.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Conversion happens at run time under Option Strict Off. A Boolean True in slot 0
                ' would read as "True".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPIDeleteMethodTabLinkV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply for the delete operation of this class, with slot 0 as its only exposed value.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The caller that builds this object decides what the array holds. This class only
            ' indexes it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Throws IndexOutOfRangeException on an empty reply and NullReferenceException on
                ' a Nothing reply once the error checks pass.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPICreateMethodUserV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Single-value reply: the return string at slot 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept for Result, which reads it lazily on each access.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the service's string unchanged and applies no trimming or parsing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPITableListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Two string slots: the return value at 0 and an XML text out value at 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Both properties depend on this array keeping at least two elements.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Reads only slot 0, so it works on a reply shorter than the one xmlReturned
                ' needs.
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property xmlReturned() As String
            Get
                ' The same error gate as Result, applied on its own to this property.
                Me.RaiseExceptionIfNecessary
                ' A reply with fewer than two elements throws IndexOutOfRangeException here.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPITableListV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This V2 class exposes only slot 0, while its non-V2 counterpart also exposes slot 1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the reply as received.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The checks run first, then the cast of slot 0 to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPIFieldListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The return value is at slot 0 and the XML text out value at slot 1, the same layout as
        ''' the table list class.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is shared with the creator, so both must leave it unchanged once the event
            ' is raised.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the call's status string apart from the XML payload.
                Return CType(Me.results(0),String)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property xmlReturned() As String
            Get
                ' A failed or cancelled call throws here, so no partial XML is returned.
                Me.RaiseExceptionIfNecessary
                ' The XML is returned as a plain string and is not validated or parsed.
                Return CType(Me.results(1),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPIFieldListV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only the return string at slot 0 is surfaced.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No copy is made. The field points at the same array the creator holds.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Reading this on a cancelled call throws InvalidOperationException from the base
                ' check.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPICreateTableCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply for a create call, with its return string at slot 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored after the base has recorded the outcome, so the object is complete before any
            ' handler can read it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Rethrows a recorded error or cancellation before returning slot 0 as a String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPICreateTableV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same single-slot layout as the non-V2 create class.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is only read afterwards, never written.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' CType leaves a Nothing slot as Nothing and converts other scalars to their text
                ' form.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPICreateFieldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds the return string of the field-creation call.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept so Result can index it whenever a handler asks.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Error and cancellation are checked first, and only then is slot 0 read.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPICreateFieldV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The reply handed over by OnMethodAPICreateFieldV2OperationCompleted, taken from the
        ''' framework's Results.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The reply stays in the state the completion callback passed it in.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Gives the handler the same string that the blocking MethodAPICreateFieldV2 call
                ' returns from slot 0.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MethodAPIGetScreenURLV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The reply handed over by OnMethodAPIGetScreenURLV2OperationCompleted, with the return
        ''' string at slot 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored by reference together with the state passed to the base class.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Yields the same string that EndMethodAPIGetScreenURLV2 returns, after rethrowing
                ' any error or cancellation from the Async call.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPIActionChargeCreditCard_ElectraCashCompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPIActionChargeCreditCard_ElectraCashCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPIActionChargeCreditCard_ElectraCashV2CompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPIActionChargeCreditCard_ElectraCashV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPIActionChargeCreditCard_PsiGateCompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPIActionChargeCreditCard_PsiGateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPIActionChargeCreditCard_PsiGateV2CompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPIActionChargeCreditCard_PsiGateV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPIActionSendEmailCompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPIActionSendEmailCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPIActionSendEmailV2CompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPIActionSendEmailV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPIActionSendToDesktopCompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPIActionSendToDesktopCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPIActionSendToDesktopV2CompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPIActionSendToDesktopV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPICreateFieldCompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPICreateFieldCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPICreateFieldV2CompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPICreateFieldV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPICreateMethodAccountV2CompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPICreateMethodAccountV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPICreateMethodTabGroupRoleV2CompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPICreateMethodTabGroupRoleV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPICreateMethodTabV2CompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPICreateMethodTabV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPICreateMethodUserV2CompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPICreateMethodUserV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPICreateTableCompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPICreateTableCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPICreateTableV2CompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPICreateTableV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPIDeleteCompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPIDeleteCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPIDeleteMethodTabLinkV2CompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPIDeleteMethodTabLinkV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPIDeleteV2CompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPIDeleteV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPIFieldListCompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPIFieldListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPIFieldListV2CompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPIFieldListV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPIGetScreenURLV2CompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPIGetScreenURLV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPIInsertCompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPIInsertCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPIInsertV2CompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPIInsertV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPISelect_DataSetCompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPISelect_DataSetCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPISelect_DataSetV2CompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPISelect_DataSetV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPISelect_XMLCompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPISelect_XMLCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPISelect_XMLV2CompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPISelect_XMLV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPITableListCompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPITableListCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPITableListV2CompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPITableListV2CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPIUpdateCompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPIUpdateCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.1433")>  _
    Public Delegate Sub MethodAPIUpdateV2CompletedEventHandler(ByVal sender As Object, ByVal e As MethodAPIUpdateV2CompletedEventArgs)
    End Namespace
