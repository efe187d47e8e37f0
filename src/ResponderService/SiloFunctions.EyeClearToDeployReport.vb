' Exposes a set of remote SOAP operations as methods on a web-service client class. Each operation
' has a blocking function that sends its arguments and returns the reply, plus a pair of
' asynchronous overloads that start the same call and report back through a completion event. The
' blocking form goes through Invoke, which serializes the argument array into a wrapped, literal
' SOAP request and returns the reply's values as an object array. The asynchronous form hands
' InvokeAsync a callback kept in a per-operation delegate field; when the reply arrives, that
' callback repackages the outcome into an operation-specific event-args object and raises the
' matching Completed event. For a call to serialize correctly, the operation name string, the
' order of the argument array and the method's parameter list must all stay in step.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ResponderService
    
    Partial Public Class SiloFunctions
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The attribute fixes the SOAPAction header and the namespaces of the request and response
        ''' elements. Wrapped style puts all arguments inside one element named after the operation,
        ''' and Literal use writes them by plain XML schema types rather than SOAP encoding.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EyeClear", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EyeClear(ByVal IDAlarm As String) As String
            ' Invoke finds this method by the name given, reads its SOAP attribute and parameter
            ' list, and sends the array as those parameters by position. The string must therefore
            ' equal the function name, and the array must follow the parameter order. The call
            ' blocks until the reply arrives and throws on a SOAP fault or transport failure.
            Dim results() As Object = Me.Invoke("EyeClear", New Object() {IDAlarm})
            ' Element 0 of the reply array holds the return value. A nil result comes back as
            ' Nothing, which CType passes through unchanged as a Nothing string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passing Nothing as the user state leaves the completion handler no state object to tell
        ''' this call apart from other EyeClear calls.
        ''' </summary>
        Public Overloads Sub EyeClearAsync(ByVal IDAlarm As String)
            Me.EyeClearAsync(IDAlarm, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns as soon as the request is started. The result arrives later through
        ''' EyeClearCompleted, and userState is carried to the event args unchanged.
        ''' </summary>
        Public Overloads Sub EyeClearAsync(ByVal IDAlarm As String, ByVal userState As Object)
            ' The callback delegate is built on the first asynchronous call and kept in the field,
            ' so later calls reuse one delegate instead of allocating a new one each time.
            If (Me.EyeClearOperationCompleted Is Nothing) Then
                Me.EyeClearOperationCompleted = AddressOf Me.OnEyeClearOperationCompleted
            End If
            ' The operation name refers to the blocking EyeClear method, whose attribute and
            ' parameters describe the request. The asynchronous path is serialized by that
            ' method's metadata, so both must take the same arguments in the same order.
            Me.InvokeAsync("EyeClear", New Object() {IDAlarm}, Me.EyeClearOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once the asynchronous reply, fault or cancellation is complete. arg is the
        ''' InvokeCompletedEventArgs produced by the base class, so the cast below always matches.
        ''' </summary>
        Private Sub OnEyeClearOperationCompleted(ByVal arg As Object)
            ' EyeClearCompletedEvent is the hidden delegate field behind the EyeClearCompleted
            ' event. When nothing has subscribed, the outcome, including any error, is dropped
            ' without building event args.
            If (Not (Me.EyeClearCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error holds the exception the blocking form would have thrown, and Cancelled and
                ' UserState are passed on as given. Copying all four into the operation's own
                ' event-args type lets handlers read a typed result.
                RaiseEvent EyeClearCompleted(Me, New EyeClearCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EyeAlarms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EyeAlarms(ByVal Serial As String) As String
            ' Wrapped literal serialization names each child element after the method parameter,
            ' so this request carries one element called Serial. Renaming the parameter changes
            ' the XML the server receives.
            Dim results() As Object = Me.Invoke("EyeAlarms", New Object() {Serial})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EyeAlarmsAsync(ByVal Serial As String)
            Me.EyeAlarmsAsync(Serial, Nothing)
        End Sub
        
        Public Overloads Sub EyeAlarmsAsync(ByVal Serial As String, ByVal userState As Object)
            ' Each operation has its own delegate field, so an EyeAlarms completion never runs
            ' another operation's handler, even when several calls are outstanding at once.
            If (Me.EyeAlarmsOperationCompleted Is Nothing) Then
                Me.EyeAlarmsOperationCompleted = AddressOf Me.OnEyeAlarmsOperationCompleted
            End If
            Me.InvokeAsync("EyeAlarms", New Object() {Serial}, Me.EyeAlarmsOperationCompleted, userState)
        End Sub
        
        Private Sub OnEyeAlarmsOperationCompleted(ByVal arg As Object)
            ' As with every operation here, no subscriber means no event args are built and the
            ' reply is not surfaced anywhere.
            If (Not (Me.EyeAlarmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EyeAlarmsCompleted(Me, New EyeAlarmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EyeAlarmsEx", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EyeAlarmsEx(ByVal Serial As String) As String
            ' Same request shape as EyeAlarms, a single Serial string. Only the SOAPAction and the
            ' wrapper element differ, so the server dispatches the call to a different operation.
            Dim results() As Object = Me.Invoke("EyeAlarmsEx", New Object() {Serial})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EyeAlarmsExAsync(ByVal Serial As String)
            Me.EyeAlarmsExAsync(Serial, Nothing)
        End Sub
        
        Public Overloads Sub EyeAlarmsExAsync(ByVal Serial As String, ByVal userState As Object)
            If (Me.EyeAlarmsExOperationCompleted Is Nothing) Then
                Me.EyeAlarmsExOperationCompleted = AddressOf Me.OnEyeAlarmsExOperationCompleted
            End If
            Me.InvokeAsync("EyeAlarmsEx", New Object() {Serial}, Me.EyeAlarmsExOperationCompleted, userState)
        End Sub
        
        Private Sub OnEyeAlarmsExOperationCompleted(ByVal arg As Object)
            If (Not (Me.EyeAlarmsExCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EyeAlarmsExCompleted(Me, New EyeAlarmsExCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EyeAlarmStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EyeAlarmStatus(ByVal Ocylus As String, ByVal Asset As String, ByVal Alarm As String, ByVal AlarmDate As String) As String
            ' The four strings are sent in the order Ocylus, Asset, Alarm, AlarmDate. AlarmDate is
            ' a string, so no date conversion happens on the client; the text goes out exactly as
            ' the caller formatted it.
            Dim results() As Object = Me.Invoke("EyeAlarmStatus", New Object() {Ocylus, Asset, Alarm, AlarmDate})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EyeAlarmStatusAsync(ByVal Ocylus As String, ByVal Asset As String, ByVal Alarm As String, ByVal AlarmDate As String)
            Me.EyeAlarmStatusAsync(Ocylus, Asset, Alarm, AlarmDate, Nothing)
        End Sub
        
        Public Overloads Sub EyeAlarmStatusAsync(ByVal Ocylus As String, ByVal Asset As String, ByVal Alarm As String, ByVal AlarmDate As String, ByVal userState As Object)
            If (Me.EyeAlarmStatusOperationCompleted Is Nothing) Then
                Me.EyeAlarmStatusOperationCompleted = AddressOf Me.OnEyeAlarmStatusOperationCompleted
            End If
            ' Position decides which element a value lands in. Swapping Asset and Alarm in this
            ' array would send the asset value under the Alarm element, with no error raised on
            ' the client.
            Me.InvokeAsync("EyeAlarmStatus", New Object() {Ocylus, Asset, Alarm, AlarmDate}, Me.EyeAlarmStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnEyeAlarmStatusOperationCompleted(ByVal arg As Object)
            ' The null check avoids the cast and allocation below when there are no listeners;
            ' RaiseEvent on its own would do nothing in that case.
            If (Not (Me.EyeAlarmStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EyeAlarmStatusCompleted(Me, New EyeAlarmStatusCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/xTestDatabase", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function xTestDatabase() As String
            ' New Object(-1) {} declares an array with upper bound -1, which means zero elements.
            ' This matches the empty parameter list, so the request is an empty xTestDatabase
            ' wrapper element.
            Dim results() As Object = Me.Invoke("xTestDatabase", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub xTestDatabaseAsync()
            ' Forwards to the stateful overload with Nothing, just as the parameterized operations
            ' do.
            Me.xTestDatabaseAsync(Nothing)
        End Sub
        
        Public Overloads Sub xTestDatabaseAsync(ByVal userState As Object)
            If (Me.xTestDatabaseOperationCompleted Is Nothing) Then
                Me.xTestDatabaseOperationCompleted = AddressOf Me.OnxTestDatabaseOperationCompleted
            End If
            ' The asynchronous form must pass the same empty array. Any element here would not
            ' match the zero parameters of xTestDatabase.
            Me.InvokeAsync("xTestDatabase", New Object(-1) {}, Me.xTestDatabaseOperationCompleted, userState)
        End Sub
        
        Private Sub OnxTestDatabaseOperationCompleted(ByVal arg As Object)
            If (Not (Me.xTestDatabaseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent xTestDatabaseCompleted(Me, New xTestDatabaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FetchRecords", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FetchRecords(ByVal SQL As String) As String
            ' The SQL text goes out as the content of one SQL element. XML serialization escapes
            ' characters such as < and &, so the server receives the original text.
            Dim results() As Object = Me.Invoke("FetchRecords", New Object() {SQL})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FetchRecordsAsync(ByVal SQL As String)
            Me.FetchRecordsAsync(SQL, Nothing)
        End Sub
        
        Public Overloads Sub FetchRecordsAsync(ByVal SQL As String, ByVal userState As Object)
            If (Me.FetchRecordsOperationCompleted Is Nothing) Then
                Me.FetchRecordsOperationCompleted = AddressOf Me.OnFetchRecordsOperationCompleted
            End If
            ' Shares the single-string shape of FetchRecords. Only the operation name, and with it
            ' the completion field and event, differ.
            Me.InvokeAsync("FetchRecords", New Object() {SQL}, Me.FetchRecordsOperationCompleted, userState)
        End Sub
        
        Private Sub OnFetchRecordsOperationCompleted(ByVal arg As Object)
            If (Not (Me.FetchRecordsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FetchRecordsCompleted(Me, New FetchRecordsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FetchJSON", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FetchJSON(ByVal SQL As String) As String
            ' Takes the same SQL argument as FetchRecords and also returns a string. The two calls
            ' differ only in the server operation they reach.
            Dim results() As Object = Me.Invoke("FetchJSON", New Object() {SQL})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FetchJSONAsync(ByVal SQL As String)
            Me.FetchJSONAsync(SQL, Nothing)
        End Sub
        
        Public Overloads Sub FetchJSONAsync(ByVal SQL As String, ByVal userState As Object)
            If (Me.FetchJSONOperationCompleted Is Nothing) Then
                Me.FetchJSONOperationCompleted = AddressOf Me.OnFetchJSONOperationCompleted
            End If
            Me.InvokeAsync("FetchJSON", New Object() {SQL}, Me.FetchJSONOperationCompleted, userState)
        End Sub
        
        Private Sub OnFetchJSONOperationCompleted(ByVal arg As Object)
            If (Not (Me.FetchJSONCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FetchJSONCompleted(Me, New FetchJSONCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExecuteCommand", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteCommand(ByVal SQL As String) As String
            ' The reply is a single string in element 0; nothing in this method parses or checks
            ' it.
            Dim results() As Object = Me.Invoke("ExecuteCommand", New Object() {SQL})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ExecuteCommandAsync(ByVal SQL As String)
            Me.ExecuteCommandAsync(SQL, Nothing)
        End Sub
        
        Public Overloads Sub ExecuteCommandAsync(ByVal SQL As String, ByVal userState As Object)
            If (Me.ExecuteCommandOperationCompleted Is Nothing) Then
                Me.ExecuteCommandOperationCompleted = AddressOf Me.OnExecuteCommandOperationCompleted
            End If
            ' The delegate field was initialized just above, so it is never Nothing when passed
            ' here.
            Me.InvokeAsync("ExecuteCommand", New Object() {SQL}, Me.ExecuteCommandOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteCommandOperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteCommandCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ExecuteCommandCompleted(Me, New ExecuteCommandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/OpenFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpenFile(ByVal FilePath As String, ByVal Position As Long, ByVal Count As Long, ByRef Exception As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Because Exception is ByRef, its current value is sent in the request as the fourth
            ' argument, not just received.
            Dim results() As Object = Me.Invoke("OpenFile", New Object() {FilePath, Position, Count, Exception})
            ' In a wrapped reply, ByRef and out values follow the return value. results(1) is
            ' therefore the Exception text sent back, and it overwrites the caller's variable.
            Exception = CType(results(1),String)
            ' The return is declared base64Binary, so the bytes travel as base64 text and arrive
            ' decoded as a Byte array.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' In the asynchronous overloads Exception is ByVal, so the caller's variable is never
        ''' updated. The returned text reaches the handler only inside the completion Results.
        ''' </summary>
        Public Overloads Sub OpenFileAsync(ByVal FilePath As String, ByVal Position As Long, ByVal Count As Long, ByVal Exception As String)
            Me.OpenFileAsync(FilePath, Position, Count, Exception, Nothing)
        End Sub
        
        Public Overloads Sub OpenFileAsync(ByVal FilePath As String, ByVal Position As Long, ByVal Count As Long, ByVal Exception As String, ByVal userState As Object)
            If (Me.OpenFileOperationCompleted Is Nothing) Then
                Me.OpenFileOperationCompleted = AddressOf Me.OnOpenFileOperationCompleted
            End If
            ' Position and Count are boxed Long values and are written as xs:long elements.
            Me.InvokeAsync("OpenFile", New Object() {FilePath, Position, Count, Exception}, Me.OpenFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnOpenFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.OpenFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results here holds both reply values, the byte array first and the Exception
                ' text second, and both are passed on to OpenFileCompletedEventArgs.
                RaiseEvent OpenFileCompleted(Me, New OpenFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ManageDocumentVersion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ManageDocumentVersion(ByVal IDDocument As Double, ByVal IDDoc As Double, ByVal IDUser As Double) As String
            ' The IDs are Doubles sent as xs:double. A Double holds every whole number up to 2^53
            ' exactly, so integer IDs in that range round-trip unchanged; for example, 42 is
            ' written as 42.
            Dim results() As Object = Me.Invoke("ManageDocumentVersion", New Object() {IDDocument, IDDoc, IDUser})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ManageDocumentVersionAsync(ByVal IDDocument As Double, ByVal IDDoc As Double, ByVal IDUser As Double)
            Me.ManageDocumentVersionAsync(IDDocument, IDDoc, IDUser, Nothing)
        End Sub
        
        Public Overloads Sub ManageDocumentVersionAsync(ByVal IDDocument As Double, ByVal IDDoc As Double, ByVal IDUser As Double, ByVal userState As Object)
            If (Me.ManageDocumentVersionOperationCompleted Is Nothing) Then
                Me.ManageDocumentVersionOperationCompleted = AddressOf Me.OnManageDocumentVersionOperationCompleted
            End If
            ' Argument order IDDocument, IDDoc, IDUser must match the blocking method, because the
            ' three values have the same type and a mix-up raises no error.
            Me.InvokeAsync("ManageDocumentVersion", New Object() {IDDocument, IDDoc, IDUser}, Me.ManageDocumentVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnManageDocumentVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.ManageDocumentVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ManageDocumentVersionCompleted(Me, New ManageDocumentVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExecuteAlgorithm", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteAlgorithm(ByVal Algorithm As String, ByVal ReportParameters As String) As String
            ' Both Algorithm and ReportParameters are plain strings. Any structure inside
            ' ReportParameters has to be encoded by the caller.
            Dim results() As Object = Me.Invoke("ExecuteAlgorithm", New Object() {Algorithm, ReportParameters})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ExecuteAlgorithmAsync(ByVal Algorithm As String, ByVal ReportParameters As String)
            Me.ExecuteAlgorithmAsync(Algorithm, ReportParameters, Nothing)
        End Sub
        
        Public Overloads Sub ExecuteAlgorithmAsync(ByVal Algorithm As String, ByVal ReportParameters As String, ByVal userState As Object)
            If (Me.ExecuteAlgorithmOperationCompleted Is Nothing) Then
                Me.ExecuteAlgorithmOperationCompleted = AddressOf Me.OnExecuteAlgorithmOperationCompleted
            End If
            Me.InvokeAsync("ExecuteAlgorithm", New Object() {Algorithm, ReportParameters}, Me.ExecuteAlgorithmOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteAlgorithmOperationCompleted(ByVal arg As Object)
            If (Not (Me.ExecuteAlgorithmCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ExecuteAlgorithmCompleted(Me, New ExecuteAlgorithmCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateFile(ByVal Title As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte, ByVal Extension As String, ByVal IDDoc As Double, ByVal IDUser As Double) As String
            ' Data is marked base64Binary, so every 3 bytes become 4 characters. A 300-byte file,
            ' for example, is sent as 400 characters of text, and the whole array is serialized
            ' into one request.
            Dim results() As Object = Me.Invoke("UpdateFile", New Object() {Title, Data, Extension, IDDoc, IDUser})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This overload has no base64Binary mark on Data. Serialization still uses the blocking
        ''' UpdateFile metadata, found by the operation name, so Data is encoded the same way.
        ''' </summary>
        Public Overloads Sub UpdateFileAsync(ByVal Title As String, ByVal Data() As Byte, ByVal Extension As String, ByVal IDDoc As Double, ByVal IDUser As Double)
            Me.UpdateFileAsync(Title, Data, Extension, IDDoc, IDUser, Nothing)
        End Sub
        
        Public Overloads Sub UpdateFileAsync(ByVal Title As String, ByVal Data() As Byte, ByVal Extension As String, ByVal IDDoc As Double, ByVal IDUser As Double, ByVal userState As Object)
            If (Me.UpdateFileOperationCompleted Is Nothing) Then
                Me.UpdateFileOperationCompleted = AddressOf Me.OnUpdateFileOperationCompleted
            End If
            ' The order is Title, Data, Extension, IDDoc, IDUser, the same as the blocking
            ' method's parameters.
            Me.InvokeAsync("UpdateFile", New Object() {Title, Data, Extension, IDDoc, IDUser}, Me.UpdateFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.UpdateFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateFileCompleted(Me, New UpdateFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SavePhoto", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SavePhoto(ByVal IDEvent As Double, ByVal IDDocument As Double, ByVal Title As String, ByVal Extension As String) As String
            ' The request carries two Double IDs followed by Title and Extension. Unlike the other
            ' save operations, it sends no byte payload.
            Dim results() As Object = Me.Invoke("SavePhoto", New Object() {IDEvent, IDDocument, Title, Extension})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SavePhotoAsync(ByVal IDEvent As Double, ByVal IDDocument As Double, ByVal Title As String, ByVal Extension As String)
            Me.SavePhotoAsync(IDEvent, IDDocument, Title, Extension, Nothing)
        End Sub
        
        Public Overloads Sub SavePhotoAsync(ByVal IDEvent As Double, ByVal IDDocument As Double, ByVal Title As String, ByVal Extension As String, ByVal userState As Object)
            If (Me.SavePhotoOperationCompleted Is Nothing) Then
                Me.SavePhotoOperationCompleted = AddressOf Me.OnSavePhotoOperationCompleted
            End If
            ' IDEvent and IDDocument are both Doubles, so swapping them in this array would still
            ' serialize without complaint.
            Me.InvokeAsync("SavePhoto", New Object() {IDEvent, IDDocument, Title, Extension}, Me.SavePhotoOperationCompleted, userState)
        End Sub
        
        Private Sub OnSavePhotoOperationCompleted(ByVal arg As Object)
            If (Not (Me.SavePhotoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SavePhotoCompleted(Me, New SavePhotoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveLog", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveLog(ByVal MachineName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte, ByVal Extension As String) As String
            ' MachineName, the base64 Data and Extension are sent in that order. The reply is one
            ' string in element 0.
            Dim results() As Object = Me.Invoke("SaveLog", New Object() {MachineName, Data, Extension})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveLogAsync(ByVal MachineName As String, ByVal Data() As Byte, ByVal Extension As String)
            Me.SaveLogAsync(MachineName, Data, Extension, Nothing)
        End Sub
        
        Public Overloads Sub SaveLogAsync(ByVal MachineName As String, ByVal Data() As Byte, ByVal Extension As String, ByVal userState As Object)
            If (Me.SaveLogOperationCompleted Is Nothing) Then
                Me.SaveLogOperationCompleted = AddressOf Me.OnSaveLogOperationCompleted
            End If
            ' The byte array is boxed into the argument array as the same array instance, so it
            ' should not be changed while the request is outstanding.
            Me.InvokeAsync("SaveLog", New Object() {MachineName, Data, Extension}, Me.SaveLogOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveLogOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveLogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveLogCompleted(Me, New SaveLogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveFile(ByVal Title As String, ByVal IDDocumentType As Double, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte, ByVal Extension As String, ByVal IDUser As Double) As String
            ' The order Title, IDDocumentType, Data, Extension, IDUser mirrors the declared
            ' parameters; the byte payload sits in the middle.
            Dim results() As Object = Me.Invoke("SaveFile", New Object() {Title, IDDocumentType, Data, Extension, IDUser})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveFileAsync(ByVal Title As String, ByVal IDDocumentType As Double, ByVal Data() As Byte, ByVal Extension As String, ByVal IDUser As Double)
            Me.SaveFileAsync(Title, IDDocumentType, Data, Extension, IDUser, Nothing)
        End Sub
        
        Public Overloads Sub SaveFileAsync(ByVal Title As String, ByVal IDDocumentType As Double, ByVal Data() As Byte, ByVal Extension As String, ByVal IDUser As Double, ByVal userState As Object)
            If (Me.SaveFileOperationCompleted Is Nothing) Then
                Me.SaveFileOperationCompleted = AddressOf Me.OnSaveFileOperationCompleted
            End If
            ' Uses the SaveFile metadata for encoding, so Data is sent as base64 here too.
            Me.InvokeAsync("SaveFile", New Object() {Title, IDDocumentType, Data, Extension, IDUser}, Me.SaveFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveFileCompleted(Me, New SaveFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ManageFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ManageFile(ByVal IDDocument As Double, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte, ByVal Extension As String) As String
            ' The document is identified by a Double ID and sent with its bytes and extension. As
            ' with the other upload calls, the result is a single string.
            Dim results() As Object = Me.Invoke("ManageFile", New Object() {IDDocument, Data, Extension})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ManageFileAsync(ByVal IDDocument As Double, ByVal Data() As Byte, ByVal Extension As String)
            Me.ManageFileAsync(IDDocument, Data, Extension, Nothing)
        End Sub
        
        Public Overloads Sub ManageFileAsync(ByVal IDDocument As Double, ByVal Data() As Byte, ByVal Extension As String, ByVal userState As Object)
            If (Me.ManageFileOperationCompleted Is Nothing) Then
                Me.ManageFileOperationCompleted = AddressOf Me.OnManageFileOperationCompleted
            End If
            ' The order IDDocument, Data, Extension matches the blocking ManageFile parameters.
            Me.InvokeAsync("ManageFile", New Object() {IDDocument, Data, Extension}, Me.ManageFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnManageFileOperationCompleted(ByVal arg As Object)
            If (Not (Me.ManageFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ManageFileCompleted(Me, New ManageFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeployReport", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeployReport(ByVal Title As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte, ByVal Extension As String) As String
            ' The same Title, Data, Extension shape as the other upload calls. Only the operation
            ' name decides how the server handles the bytes.
            Dim results() As Object = Me.Invoke("DeployReport", New Object() {Title, Data, Extension})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeployReportAsync(ByVal Title As String, ByVal Data() As Byte, ByVal Extension As String)
            Me.DeployReportAsync(Title, Data, Extension, Nothing)
        End Sub
        
        Public Overloads Sub DeployReportAsync(ByVal Title As String, ByVal Data() As Byte, ByVal Extension As String, ByVal userState As Object)
            If (Me.DeployReportOperationCompleted Is Nothing) Then
                Me.DeployReportOperationCompleted = AddressOf Me.OnDeployReportOperationCompleted
            End If
            ' Like every asynchronous overload here, it returns before the upload finishes, and
            ' its outcome is known only through DeployReportCompleted.
            Me.InvokeAsync("DeployReport", New Object() {Title, Data, Extension}, Me.DeployReportOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeployReportOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeployReportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should check Error and Cancelled before reading the result from the
                ' event args, since a failed or cancelled call carries no usable reply.
                RaiseEvent DeployReportCompleted(Me, New DeployReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
