' Client-side SOAP calls for a remote service's update, insert and select operations, each offered
' in up to four shapes: a blocking call, a Begin/End pair in the IAsyncResult style, and two
' event-based Async overloads. Every shape packs its arguments into an object array in the exact
' parameter order of the web method. It then hands that array to the SoapHttpClientProtocol base
' (Invoke, BeginInvoke or InvokeAsync), which uses the method name string to find the SOAP
' metadata for the request. A reply comes back as an object array whose element 0 is the string
' return value and whose element 1, where present, is the single ByRef output. The Async overloads
' share per-operation delegate fields, created on first use, that route completion into a private
' handler; that handler raises the matching Completed event only when a handler is attached.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSS
    
    Partial Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function BeginMethodAPIUpdate(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String, ByVal arrUpdateFieldsArray() As String, ByVal arrUpdateValueArray() As String, ByVal intRecordID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the call without blocking. The name string must match a SOAP-attributed
            ' method of this class, because the base class reads the request layout from that
            ' method. The returned IAsyncResult must later go to EndMethodAPIUpdate, which is the
            ' only way to get the reply or learn of a fault.
            Return Me.BeginInvoke("MethodAPIUpdate", New Object() {strCompanyAccount, strLogin, strPassword, strTable, arrUpdateFieldsArray, arrUpdateValueArray, intRecordID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMethodAPIUpdate(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any SOAP fault or
            ' transport error the call met, so the exception surfaces here rather than in
            ' BeginMethodAPIUpdate.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 carries the web method's return value; a null element becomes Nothing
            ' instead of raising an error.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MethodAPIUpdateAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String, ByVal arrUpdateFieldsArray() As String, ByVal arrUpdateValueArray() As String, ByVal intRecordID As String)
            ' Passes Nothing as userState, so completions started through this overload can't be
            ' told apart by state in a Completed handler or targeted one by one with CancelAsync.
            Me.MethodAPIUpdateAsync(strCompanyAccount, strLogin, strPassword, strTable, arrUpdateFieldsArray, arrUpdateValueArray, intRecordID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MethodAPIUpdateAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String, ByVal arrUpdateFieldsArray() As String, ByVal arrUpdateValueArray() As String, ByVal intRecordID As String, ByVal userState As Object)
            ' The completion delegate is built on the first async call and cached in this field,
            ' so every later call reuses the same instance.
            If (Me.MethodAPIUpdateOperationCompleted Is Nothing) Then
                Me.MethodAPIUpdateOperationCompleted = AddressOf Me.OnMethodAPIUpdateOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply arrives, the cached delegate runs with
            ' an InvokeCompletedEventArgs that carries the results, error, cancel flag and this
            ' userState.
            Me.InvokeAsync("MethodAPIUpdate", New Object() {strCompanyAccount, strLogin, strPassword, strTable, arrUpdateFieldsArray, arrUpdateValueArray, intRecordID}, Me.MethodAPIUpdateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the base class's completion callback to the public MethodAPIUpdateCompleted
        ''' event.
        ''' </summary>
        Private Sub OnMethodAPIUpdateOperationCompleted(ByVal arg As Object)
            ' The event's implicit backing field is Nothing while no handler is attached; in that
            ' case the reply is dropped and no event arguments are built.
            If (Not (Me.MethodAPIUpdateCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs, so this cast holds
                ' for every call started by MethodAPIUpdateAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged, so a fault
                ' reaches subscribers as a value in the event arguments and is not thrown on this
                ' path.
                RaiseEvent MethodAPIUpdateCompleted(Me, New MethodAPIUpdateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPIUpdateV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPIUpdateV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal arrUpdateFieldsArray() As String, ByVal arrUpdateValueArray() As String, ByVal intRecordID As String) As String
            ' Array order must follow the web method's parameters: strSessionID sits at index 3,
            ' between strPassword and strTable. Adding or reordering parameters here means
            ' changing the array in step.
            Dim results() As Object = Me.Invoke("MethodAPIUpdateV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable, arrUpdateFieldsArray, arrUpdateValueArray, intRecordID})
            ' Only element 0 is read, because this version has no ByRef parameter and the reply
            ' holds just the return string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMethodAPIUpdateV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal arrUpdateFieldsArray() As String, ByVal arrUpdateValueArray() As String, ByVal intRecordID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same argument array as MethodAPIUpdateV2, with strSessionID at index 3; the reply is
            ' read later through EndMethodAPIUpdateV2.
            Return Me.BeginInvoke("MethodAPIUpdateV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable, arrUpdateFieldsArray, arrUpdateValueArray, intRecordID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMethodAPIUpdateV2(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the call if needed and rethrows any fault it met before element 0 is read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MethodAPIUpdateV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal arrUpdateFieldsArray() As String, ByVal arrUpdateValueArray() As String, ByVal intRecordID As String)
            ' Delegates with a Nothing userState, so these calls share no distinguishing state.
            Me.MethodAPIUpdateV2Async(strCompanyAccount, strLogin, strPassword, strSessionID, strTable, arrUpdateFieldsArray, arrUpdateValueArray, intRecordID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MethodAPIUpdateV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal arrUpdateFieldsArray() As String, ByVal arrUpdateValueArray() As String, ByVal intRecordID As String, ByVal userState As Object)
            ' Creates the V2 completion delegate once and caches it for every later call of this
            ' operation.
            If (Me.MethodAPIUpdateV2OperationCompleted Is Nothing) Then
                Me.MethodAPIUpdateV2OperationCompleted = AddressOf Me.OnMethodAPIUpdateV2OperationCompleted
            End If
            ' Uses the V2 delegate field, so completions of this operation raise
            ' MethodAPIUpdateV2Completed and not the plain update event.
            Me.InvokeAsync("MethodAPIUpdateV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable, arrUpdateFieldsArray, arrUpdateValueArray, intRecordID}, Me.MethodAPIUpdateV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnMethodAPIUpdateV2OperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when no MethodAPIUpdateV2Completed handler is
            ' attached.
            If (Not (Me.MethodAPIUpdateV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MethodAPIUpdateV2Completed(Me, New MethodAPIUpdateV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPIInsert", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPIInsert(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String, ByVal arrInsertFieldsArray() As String, ByVal arrInsertValueArray() As String, ByRef intResponseRecordID As String) As String
            ' intResponseRecordID is ByRef, so its current value goes out as the last request
            ' element and the server's value comes back in the reply.
            Dim results() As Object = Me.Invoke("MethodAPIInsert", New Object() {strCompanyAccount, strLogin, strPassword, strTable, arrInsertFieldsArray, arrInsertValueArray, intResponseRecordID})
            ' Element 1 is the one ByRef output and overwrites the caller's variable before the
            ' status string is returned. Example: a reply of {"OK", "42"} leaves
            ' intResponseRecordID as "42" and returns "OK".
            intResponseRecordID = CType(results(1),String)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMethodAPIInsert(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String, ByVal arrInsertFieldsArray() As String, ByVal arrInsertValueArray() As String, ByVal intResponseRecordID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' In the Begin form the record ID is ByVal: the value goes out with the request, and
            ' the server's value can only be recovered through EndMethodAPIInsert's ByRef
            ' parameter.
            Return Me.BeginInvoke("MethodAPIInsert", New Object() {strCompanyAccount, strLogin, strPassword, strTable, arrInsertFieldsArray, arrInsertValueArray, intResponseRecordID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMethodAPIInsert(ByVal asyncResult As System.IAsyncResult, ByRef intResponseRecordID As String) As String
            ' Waits for the call to finish and rethrows any fault before either output is read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 1 must be copied out here, since the results array is the only place the
            ' returned record ID lives.
            intResponseRecordID = CType(results(1),String)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MethodAPIInsertAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String, ByVal arrInsertFieldsArray() As String, ByVal arrInsertValueArray() As String, ByVal intResponseRecordID As String)
            ' Passes Nothing as userState and hands the record ID over by value, so the caller's
            ' variable is never updated.
            Me.MethodAPIInsertAsync(strCompanyAccount, strLogin, strPassword, strTable, arrInsertFieldsArray, arrInsertValueArray, intResponseRecordID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MethodAPIInsertAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strTable As String, ByVal arrInsertFieldsArray() As String, ByVal arrInsertValueArray() As String, ByVal intResponseRecordID As String, ByVal userState As Object)
            ' Creates the insert completion delegate once and reuses it for every later insert
            ' call.
            If (Me.MethodAPIInsertOperationCompleted Is Nothing) Then
                Me.MethodAPIInsertOperationCompleted = AddressOf Me.OnMethodAPIInsertOperationCompleted
            End If
            ' The returned record ID shows up only in the Results array passed to the completion
            ' handler, as element 1 after the status string.
            Me.InvokeAsync("MethodAPIInsert", New Object() {strCompanyAccount, strLogin, strPassword, strTable, arrInsertFieldsArray, arrInsertValueArray, intResponseRecordID}, Me.MethodAPIInsertOperationCompleted, userState)
        End Sub
        
        Private Sub OnMethodAPIInsertOperationCompleted(ByVal arg As Object)
            ' With no MethodAPIInsertCompleted subscriber the completed call, including its record
            ' ID, is discarded.
            If (Not (Me.MethodAPIInsertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is forwarded, so both the status string and the record
                ' ID reach the event arguments.
                RaiseEvent MethodAPIInsertCompleted(Me, New MethodAPIInsertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPIInsertV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPIInsertV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal arrInsertFieldsArray() As String, ByVal arrInsertValueArray() As String) As String
            ' Unlike MethodAPIInsert, this version sends strSessionID at index 3 and has no ByRef
            ' record ID, so the array ends with arrInsertValueArray.
            Dim results() As Object = Me.Invoke("MethodAPIInsertV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable, arrInsertFieldsArray, arrInsertValueArray})
            ' Only element 0 exists to read, because the V2 insert has no output parameter.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMethodAPIInsertV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal arrInsertFieldsArray() As String, ByVal arrInsertValueArray() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same seven-element array as MethodAPIInsertV2; the reply is read later through
            ' EndMethodAPIInsertV2.
            Return Me.BeginInvoke("MethodAPIInsertV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable, arrInsertFieldsArray, arrInsertValueArray}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMethodAPIInsertV2(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the call if needed and rethrows any fault it met.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MethodAPIInsertV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal arrInsertFieldsArray() As String, ByVal arrInsertValueArray() As String)
            ' Delegates with a Nothing userState.
            Me.MethodAPIInsertV2Async(strCompanyAccount, strLogin, strPassword, strSessionID, strTable, arrInsertFieldsArray, arrInsertValueArray, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MethodAPIInsertV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal arrInsertFieldsArray() As String, ByVal arrInsertValueArray() As String, ByVal userState As Object)
            ' Creates the V2 insert completion delegate on first use and caches it.
            If (Me.MethodAPIInsertV2OperationCompleted Is Nothing) Then
                Me.MethodAPIInsertV2OperationCompleted = AddressOf Me.OnMethodAPIInsertV2OperationCompleted
            End If
            ' Completion goes through the V2 delegate, which raises MethodAPIInsertV2Completed.
            Me.InvokeAsync("MethodAPIInsertV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable, arrInsertFieldsArray, arrInsertValueArray}, Me.MethodAPIInsertV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnMethodAPIInsertV2OperationCompleted(ByVal arg As Object)
            ' No event arguments are built while the V2 insert event has no handler.
            If (Not (Me.MethodAPIInsertV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MethodAPIInsertV2Completed(Me, New MethodAPIInsertV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPISelect_DataSet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPISelect_DataSet(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByRef datReturnedDataSet As System.Data.DataSet, ByVal strTable As String, ByVal strFields As String, ByVal strWhereClause As String, ByVal strGroupByClause As String, ByVal strHaving As String, ByVal strOrderBy As String) As String
            ' datReturnedDataSet is both sent and received: the DataSet the caller holds goes out
            ' at index 3 of the request. The field list and the where, group-by, having and
            ' order-by strings are passed through exactly as given, with no change made here.
            Dim results() As Object = Me.Invoke("MethodAPISelect_DataSet", New Object() {strCompanyAccount, strLogin, strPassword, datReturnedDataSet, strTable, strFields, strWhereClause, strGroupByClause, strHaving, strOrderBy})
            ' The DataSet in the reply replaces the caller's reference; the object that was passed
            ' in is not filled by this code.
            datReturnedDataSet = CType(results(1),System.Data.DataSet)
            ' Element 0 is the status string, returned after the DataSet has been copied out.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMethodAPISelect_DataSet(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal datReturnedDataSet As System.Data.DataSet, ByVal strTable As String, ByVal strFields As String, ByVal strWhereClause As String, ByVal strGroupByClause As String, ByVal strHaving As String, ByVal strOrderBy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The DataSet is ByVal here, so the server's DataSet comes back only through
            ' EndMethodAPISelect_DataSet's ByRef parameter.
            Return Me.BeginInvoke("MethodAPISelect_DataSet", New Object() {strCompanyAccount, strLogin, strPassword, datReturnedDataSet, strTable, strFields, strWhereClause, strGroupByClause, strHaving, strOrderBy}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMethodAPISelect_DataSet(ByVal asyncResult As System.IAsyncResult, ByRef datReturnedDataSet As System.Data.DataSet) As String
            ' Waits for the select to finish and rethrows any fault before the results are read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 1 holds the returned DataSet; this assignment is the only way a Begin caller
            ' receives it.
            datReturnedDataSet = CType(results(1),System.Data.DataSet)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MethodAPISelect_DataSetAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal datReturnedDataSet As System.Data.DataSet, ByVal strTable As String, ByVal strFields As String, ByVal strWhereClause As String, ByVal strGroupByClause As String, ByVal strHaving As String, ByVal strOrderBy As String)
            ' Delegates with a Nothing userState; the DataSet argument is sent but never updated
            ' here.
            Me.MethodAPISelect_DataSetAsync(strCompanyAccount, strLogin, strPassword, datReturnedDataSet, strTable, strFields, strWhereClause, strGroupByClause, strHaving, strOrderBy, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MethodAPISelect_DataSetAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal datReturnedDataSet As System.Data.DataSet, ByVal strTable As String, ByVal strFields As String, ByVal strWhereClause As String, ByVal strGroupByClause As String, ByVal strHaving As String, ByVal strOrderBy As String, ByVal userState As Object)
            ' Creates the DataSet-select completion delegate once and reuses it.
            If (Me.MethodAPISelect_DataSetOperationCompleted Is Nothing) Then
                Me.MethodAPISelect_DataSetOperationCompleted = AddressOf Me.OnMethodAPISelect_DataSetOperationCompleted
            End If
            ' The returned DataSet reaches subscribers only as element 1 of the Results passed to
            ' the completion handler.
            Me.InvokeAsync("MethodAPISelect_DataSet", New Object() {strCompanyAccount, strLogin, strPassword, datReturnedDataSet, strTable, strFields, strWhereClause, strGroupByClause, strHaving, strOrderBy}, Me.MethodAPISelect_DataSetOperationCompleted, userState)
        End Sub
        
        Private Sub OnMethodAPISelect_DataSetOperationCompleted(ByVal arg As Object)
            ' Nothing is raised, and the returned DataSet is dropped, when no handler is attached.
            If (Not (Me.MethodAPISelect_DataSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MethodAPISelect_DataSetCompleted(Me, New MethodAPISelect_DataSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPISelect_DataSetV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPISelect_DataSetV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByRef datReturnedDataSet As System.Data.DataSet, ByVal strTable As String, ByVal strFields As String, ByVal strWhereClause As String, ByVal strGroupByClause As String, ByVal strHaving As String, ByVal strOrderBy As String) As String
            ' strSessionID at index 3 moves datReturnedDataSet to index 4 of the request. In the
            ' reply the DataSet is still element 1, because a reply lists only the return value
            ' followed by the ByRef outputs.
            Dim results() As Object = Me.Invoke("MethodAPISelect_DataSetV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, datReturnedDataSet, strTable, strFields, strWhereClause, strGroupByClause, strHaving, strOrderBy})
            ' Replaces the caller's DataSet reference with the one from the reply.
            datReturnedDataSet = CType(results(1),System.Data.DataSet)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMethodAPISelect_DataSetV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal datReturnedDataSet As System.Data.DataSet, ByVal strTable As String, ByVal strFields As String, ByVal strWhereClause As String, ByVal strGroupByClause As String, ByVal strHaving As String, ByVal strOrderBy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The request array matches MethodAPISelect_DataSetV2, with the DataSet at index 4 and
            ' sent by value.
            Return Me.BeginInvoke("MethodAPISelect_DataSetV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, datReturnedDataSet, strTable, strFields, strWhereClause, strGroupByClause, strHaving, strOrderBy}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMethodAPISelect_DataSetV2(ByVal asyncResult As System.IAsyncResult, ByRef datReturnedDataSet As System.Data.DataSet) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 1 is the returned DataSet, whatever its position in the request array.
            datReturnedDataSet = CType(results(1),System.Data.DataSet)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MethodAPISelect_DataSetV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal datReturnedDataSet As System.Data.DataSet, ByVal strTable As String, ByVal strFields As String, ByVal strWhereClause As String, ByVal strGroupByClause As String, ByVal strHaving As String, ByVal strOrderBy As String)
            ' Delegates with a Nothing userState.
            Me.MethodAPISelect_DataSetV2Async(strCompanyAccount, strLogin, strPassword, strSessionID, datReturnedDataSet, strTable, strFields, strWhereClause, strGroupByClause, strHaving, strOrderBy, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MethodAPISelect_DataSetV2Async(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal datReturnedDataSet As System.Data.DataSet, ByVal strTable As String, ByVal strFields As String, ByVal strWhereClause As String, ByVal strGroupByClause As String, ByVal strHaving As String, ByVal strOrderBy As String, ByVal userState As Object)
            ' Creates the V2 DataSet-select completion delegate once and caches it.
            If (Me.MethodAPISelect_DataSetV2OperationCompleted Is Nothing) Then
                Me.MethodAPISelect_DataSetV2OperationCompleted = AddressOf Me.OnMethodAPISelect_DataSetV2OperationCompleted
            End If
            ' Completion is routed through the V2 delegate, which raises
            ' MethodAPISelect_DataSetV2Completed.
            Me.InvokeAsync("MethodAPISelect_DataSetV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, datReturnedDataSet, strTable, strFields, strWhereClause, strGroupByClause, strHaving, strOrderBy}, Me.MethodAPISelect_DataSetV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnMethodAPISelect_DataSetV2OperationCompleted(ByVal arg As Object)
            ' No event arguments are built when the V2 DataSet-select event has no handler.
            If (Not (Me.MethodAPISelect_DataSetV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MethodAPISelect_DataSetV2Completed(Me, New MethodAPISelect_DataSetV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPISelect_XML", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPISelect_XML(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByRef xmlReturnedDataSet As String, ByVal strTable As String, ByVal strFields As String, ByVal strWhereClause As String, ByVal strGroupByClause As String, ByVal strHaving As String, ByVal strOrderBy As String) As String
            ' xmlReturnedDataSet is a ByRef string: its current text goes out at index 3 and is
            ' replaced by the server's text from the reply.
            Dim results() As Object = Me.Invoke("MethodAPISelect_XML", New Object() {strCompanyAccount, strLogin, strPassword, xmlReturnedDataSet, strTable, strFields, strWhereClause, strGroupByClause, strHaving, strOrderBy})
            ' Element 1 is copied back as plain text; no parsing into a DataSet happens here.
            xmlReturnedDataSet = CType(results(1),String)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMethodAPISelect_XML(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal xmlReturnedDataSet As String, ByVal strTable As String, ByVal strFields As String, ByVal strWhereClause As String, ByVal strGroupByClause As String, ByVal strHaving As String, ByVal strOrderBy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The XML string is ByVal here, so the server's text can only be recovered through
            ' EndMethodAPISelect_XML.
            Return Me.BeginInvoke("MethodAPISelect_XML", New Object() {strCompanyAccount, strLogin, strPassword, xmlReturnedDataSet, strTable, strFields, strWhereClause, strGroupByClause, strHaving, strOrderBy}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMethodAPISelect_XML(ByVal asyncResult As System.IAsyncResult, ByRef xmlReturnedDataSet As String) As String
            ' Waits for the call and rethrows any fault before either output is read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 1 is the returned XML text; element 0 is the status string returned next.
            xmlReturnedDataSet = CType(results(1),String)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MethodAPISelect_XMLAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal xmlReturnedDataSet As String, ByVal strTable As String, ByVal strFields As String, ByVal strWhereClause As String, ByVal strGroupByClause As String, ByVal strHaving As String, ByVal strOrderBy As String)
            ' Delegates with a Nothing userState; the XML argument is sent but never updated here.
            Me.MethodAPISelect_XMLAsync(strCompanyAccount, strLogin, strPassword, xmlReturnedDataSet, strTable, strFields, strWhereClause, strGroupByClause, strHaving, strOrderBy, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MethodAPISelect_XMLAsync(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal xmlReturnedDataSet As String, ByVal strTable As String, ByVal strFields As String, ByVal strWhereClause As String, ByVal strGroupByClause As String, ByVal strHaving As String, ByVal strOrderBy As String, ByVal userState As Object)
            ' Creates the XML-select completion delegate once and reuses it.
            If (Me.MethodAPISelect_XMLOperationCompleted Is Nothing) Then
                Me.MethodAPISelect_XMLOperationCompleted = AddressOf Me.OnMethodAPISelect_XMLOperationCompleted
            End If
            ' The returned XML text reaches subscribers only as element 1 of the Results handed to
            ' the completion handler.
            Me.InvokeAsync("MethodAPISelect_XML", New Object() {strCompanyAccount, strLogin, strPassword, xmlReturnedDataSet, strTable, strFields, strWhereClause, strGroupByClause, strHaving, strOrderBy}, Me.MethodAPISelect_XMLOperationCompleted, userState)
        End Sub
        
        Private Sub OnMethodAPISelect_XMLOperationCompleted(ByVal arg As Object)
            ' No event arguments are built when the XML-select event has no handler.
            If (Not (Me.MethodAPISelect_XMLCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent MethodAPISelect_XMLCompleted(Me, New MethodAPISelect_XMLCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/MethodAPISelect_XMLV2", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function MethodAPISelect_XMLV2(ByVal strCompanyAccount As String, ByVal strLogin As String, ByVal strPassword As String, ByVal strSessionID As String, ByVal strTable As String, ByVal strFields As String, ByVal strWhereClause As String, ByVal strGroupByClause As String, ByVal strHaving As String, ByVal strOrderBy As String) As String
            ' Unlike MethodAPISelect_XML, this version has no ByRef output and sends strSessionID
            ' at index 3, so everything the reply carries comes back through the return string.
            Dim results() As Object = Me.Invoke("MethodAPISelect_XMLV2", New Object() {strCompanyAccount, strLogin, strPassword, strSessionID, strTable, strFields, strWhereClause, strGroupByClause, strHaving, strOrderBy})
            ' Element 0 is the only reply element read; a null reply value becomes Nothing.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
