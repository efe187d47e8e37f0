' Exposes a remote SOAP web service as ordinary methods on a client class. Each remote operation
' gets three things: a blocking method, two Async overloads, and a private completion handler. A
' blocking call passes its arguments, in declared order, to the inherited Invoke. Invoke
' serializes them as document/literal wrapped XML, waits for the reply and returns an object array
' whose first element is the operation's return value. An async call creates a SendOrPostCallback
' for its operation once, keeps it in a per-operation field and hands it to InvokeAsync. When the
' reply arrives, that callback repackages the library's InvokeCompletedEventArgs and raises an
' operation-specific event, but only if that event has a subscriber.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SiloService
    
    Partial Public Class SiloFunctions
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The attribute sets the SOAP action header and the request and response namespaces.
        ''' Literal use with Wrapped style puts each argument in a child element named after its
        ''' parameter, under a wrapper element named after the operation. Invoke finds this
        ''' attribute through the method whose name matches its first string argument, so renaming
        ''' the method without changing that string breaks the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IdentifyHost", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IdentifyHost(ByVal Ref As String) As Double
            ' Invoke blocks the calling thread until the reply arrives. A SOAP fault surfaces as a
            ' SoapException and a transport failure as a WebException, so callers get an exception
            ' rather than a sentinel Double.
            Dim results() As Object = Me.Invoke("IdentifyHost", New Object() {Ref})
            ' Index 0 is the return value; ByRef values would follow it, but this operation has
            ' none. If the element is Nothing, the VB conversion yields 0 instead of throwing.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Passing Nothing as userState leaves UserState empty in the completion event, so handlers
        ''' cannot use it to tell concurrent IdentifyHost calls apart.
        ''' </summary>
        Public Overloads Sub IdentifyHostAsync(ByVal Ref As String)
            Me.IdentifyHostAsync(Ref, Nothing)
        End Sub
        
        ''' <summary>
        ''' A non-Nothing userState is what CancelAsync uses to find and cancel this pending
        ''' request.
        ''' </summary>
        Public Overloads Sub IdentifyHostAsync(ByVal Ref As String, ByVal userState As Object)
            ' The callback delegate is built on the first async call and reused afterwards, so
            ' repeated calls do not allocate a new delegate each time.
            If (Me.IdentifyHostOperationCompleted Is Nothing) Then
                Me.IdentifyHostOperationCompleted = AddressOf Me.OnIdentifyHostOperationCompleted
            End If
            ' InvokeAsync returns at once. The callback is posted to the synchronization context
            ' captured when the call started, for example a UI thread, so handlers can update
            ' controls there.
            Me.InvokeAsync("IdentifyHost", New Object() {Ref}, Me.IdentifyHostOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the protocol machinery, not by user code, once the IdentifyHost request
        ''' finishes, fails or is cancelled.
        ''' </summary>
        Private Sub OnIdentifyHostOperationCompleted(ByVal arg As Object)
            ' IdentifyHostCompletedEvent is the hidden delegate field VB keeps behind the
            ' IdentifyHostCompleted event. When it is Nothing nobody is listening, so no event
            ' args are built and the reply is dropped.
            If (Not (Me.IdentifyHostCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands this callback an InvokeCompletedEventArgs boxed as Object, so
                ' the narrowing cast is needed to reach Results, Error and Cancelled.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through unchanged, so a failed or cancelled call
                ' still raises the event. Handlers must check Error and Cancelled before using the
                ' result.
                RaiseEvent IdentifyHostCompleted(Me, New IdentifyHostCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Data travels as base64 text inside its XML element, which makes the request about a
        ''' third larger than the file: a 3 MB file becomes roughly 4 MB of text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DropFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DropFile(ByVal Title As String, ByVal IDDocumentType As Double, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte, ByVal Extension As String, ByVal IDUser As Double) As String
            ' Invoke matches array entries to the method's parameters by position. Swapping
            ' IDDocumentType and IDUser here would send each value under the other's element name
            ' without any compile error, because both are Double.
            Dim results() As Object = Me.Invoke("DropFile", New Object() {Title, IDDocumentType, Data, Extension, IDUser})
            ' A missing string result converts to Nothing, not to an empty string, so callers
            ' comparing with "" need a Nothing check too.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that supplies no userState. It exists so callers that never cancel
        ''' or correlate calls can skip the extra argument.
        ''' </summary>
        Public Overloads Sub DropFileAsync(ByVal Title As String, ByVal IDDocumentType As Double, ByVal Data() As Byte, ByVal Extension As String, ByVal IDUser As Double)
            Me.DropFileAsync(Title, IDDocumentType, Data, Extension, IDUser, Nothing)
        End Sub
        
        ''' <summary>
        ''' Arguments must be listed in the same order as in DropFile, because both paths build the
        ''' same positional array for the same operation.
        ''' </summary>
        Public Overloads Sub DropFileAsync(ByVal Title As String, ByVal IDDocumentType As Double, ByVal Data() As Byte, ByVal Extension As String, ByVal IDUser As Double, ByVal userState As Object)
            ' The field is specific to DropFile, so its completions never reach the handlers of
            ' other operations even when several kinds of request are in flight.
            If (Me.DropFileOperationCompleted Is Nothing) Then
                Me.DropFileOperationCompleted = AddressOf Me.OnDropFileOperationCompleted
            End If
            ' The byte array goes into the argument array as is. The base64 encoding happens
            ' inside the protocol layer when the request is written, not here.
            Me.InvokeAsync("DropFile", New Object() {Title, IDDocumentType, Data, Extension, IDUser}, Me.DropFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an asynchronous DropFile finishes, on the context captured by InvokeAsync.
        ''' </summary>
        Private Sub OnDropFileOperationCompleted(ByVal arg As Object)
            ' Skips all work when DropFileCompleted has no subscribers, so a fire-and-forget
            ' upload raises nothing.
            If (Not (Me.DropFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results carries the string reply at index 0. Reading it is left to the typed
                ' event args, so this handler never touches the payload itself.
                RaiseEvent DropFileCompleted(Me, New DropFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike DropFile, the target here is a String IDAsset plus an Integer Position rather
        ''' than Double IDs. The declared .NET types decide the XML types sent, so changing them
        ''' changes the request the service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DropAssetFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DropAssetFile(ByVal Title As String, ByVal IDAsset As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte, ByVal Extension As String, ByVal Position As Integer) As String
            ' Position is boxed into the Object array as an Integer; the serializer writes it
            ' using the declared parameter type.
            Dim results() As Object = Me.Invoke("DropAssetFile", New Object() {Title, IDAsset, Data, Extension, Position})
            ' The string reply is returned unparsed; any structure it has is for the caller to
            ' interpret.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Delegates with userState Nothing, the same pattern every operation in this class
        ''' follows.
        ''' </summary>
        Public Overloads Sub DropAssetFileAsync(ByVal Title As String, ByVal IDAsset As String, ByVal Data() As Byte, ByVal Extension As String, ByVal Position As Integer)
            Me.DropAssetFileAsync(Title, IDAsset, Data, Extension, Position, Nothing)
        End Sub
        
        ''' <summary>
        ''' The same lazy, per-operation callback set-up as the other Async methods. Without the
        ''' assignment, InvokeAsync would get Nothing and no completion event would ever fire.
        ''' </summary>
        Public Overloads Sub DropAssetFileAsync(ByVal Title As String, ByVal IDAsset As String, ByVal Data() As Byte, ByVal Extension As String, ByVal Position As Integer, ByVal userState As Object)
            If (Me.DropAssetFileOperationCompleted Is Nothing) Then
                Me.DropAssetFileOperationCompleted = AddressOf Me.OnDropAssetFileOperationCompleted
            End If
            ' The array must mirror the DropAssetFile parameter list exactly, or values land in
            ' the wrong elements.
            Me.InvokeAsync("DropAssetFile", New Object() {Title, IDAsset, Data, Extension, Position}, Me.DropAssetFileOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for DropAssetFile; it is reached only through the delegate stored in
        ''' DropAssetFileOperationCompleted.
        ''' </summary>
        Private Sub OnDropAssetFileOperationCompleted(ByVal arg As Object)
            ' DropAssetFileCompletedEvent is the implicit backing field of the
            ' DropAssetFileCompleted event; Nothing means no handlers are attached.
            If (Not (Me.DropAssetFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the four pieces of InvokeCompletedEventArgs unchanged, so cancellation
                ' and errors reach handlers exactly as the protocol reported them.
                RaiseEvent DropAssetFileCompleted(Me, New DropAssetFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both arguments are plain strings carried as is in the request body. The reply is a
        ''' single string that this class passes back without interpreting.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/mobileExecuteCommand", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function mobileExecuteCommand(ByVal SQL As String, ByVal Password As String) As String
            ' SQL and Password must keep this order in the array to match the wrapped request
            ' elements built from the parameter list.
            Dim results() As Object = Me.Invoke("mobileExecuteCommand", New Object() {SQL, Password})
            ' A Nothing reply stays Nothing after the cast; callers must handle that before using
            ' string members.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The short overload forwards with userState Nothing, so the event's UserState will be
        ''' empty.
        ''' </summary>
        Public Overloads Sub mobileExecuteCommandAsync(ByVal SQL As String, ByVal Password As String)
            Me.mobileExecuteCommandAsync(SQL, Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Concurrent calls that pass the same non-Nothing userState are rejected by InvokeAsync,
        ''' so each in-flight call needs its own state object.
        ''' </summary>
        Public Overloads Sub mobileExecuteCommandAsync(ByVal SQL As String, ByVal Password As String, ByVal userState As Object)
            If (Me.mobileExecuteCommandOperationCompleted Is Nothing) Then
                Me.mobileExecuteCommandOperationCompleted = AddressOf Me.OnmobileExecuteCommandOperationCompleted
            End If
            ' Returns before the service replies; the result arrives only through
            ' mobileExecuteCommandCompleted.
            Me.InvokeAsync("mobileExecuteCommand", New Object() {SQL, Password}, Me.mobileExecuteCommandOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked once per finished mobileExecuteCommand request, whatever its outcome.
        ''' </summary>
        Private Sub OnmobileExecuteCommandOperationCompleted(ByVal arg As Object)
            ' When mobileExecuteCommandCompleted has no subscribers, the reply, including any
            ' error, is discarded silently.
            If (Not (Me.mobileExecuteCommandCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw Results array in the operation's own event args type, so handlers
                ' get the typed string result.
                RaiseEvent mobileExecuteCommandCompleted(Me, New mobileExecuteCommandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request holds only IDs, a title and an extension; no byte content is sent with this
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveImage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveImage(ByVal IDPhoto As Double, ByVal IDDocument As Double, ByVal Title As String, ByVal Extension As String) As String
            ' Two Double IDs come first in the array; reordering them would send each under the
            ' other's name, since both have the same type.
            Dim results() As Object = Me.Invoke("SaveImage", New Object() {IDPhoto, IDDocument, Title, Extension})
            ' The string reply is returned as received; Nothing is possible if the response
            ' element is absent.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without userState; it forwards to the full SaveImageAsync.
        ''' </summary>
        Public Overloads Sub SaveImageAsync(ByVal IDPhoto As Double, ByVal IDDocument As Double, ByVal Title As String, ByVal Extension As String)
            Me.SaveImageAsync(IDPhoto, IDDocument, Title, Extension, Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares the SaveImageOperationCompleted field with later calls once it has been set.
        ''' </summary>
        Public Overloads Sub SaveImageAsync(ByVal IDPhoto As Double, ByVal IDDocument As Double, ByVal Title As String, ByVal Extension As String, ByVal userState As Object)
            If (Me.SaveImageOperationCompleted Is Nothing) Then
                Me.SaveImageOperationCompleted = AddressOf Me.OnSaveImageOperationCompleted
            End If
            ' Nothing is sent until InvokeAsync runs, and completion is reported only through the
            ' SaveImageCompleted event.
            Me.InvokeAsync("SaveImage", New Object() {IDPhoto, IDDocument, Title, Extension}, Me.SaveImageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for SaveImage, reached through SaveImageOperationCompleted.
        ''' </summary>
        Private Sub OnSaveImageOperationCompleted(ByVal arg As Object)
            ' SaveImageCompletedEvent is the compiler-backed delegate of the SaveImageCompleted
            ' event; the check avoids building args with no one to receive them.
            If (Not (Me.SaveImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds SaveImageCompletedEventArgs from the protocol's completion data without
                ' changing any of it.
                RaiseEvent SaveImageCompleted(Me, New SaveImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base64Binary attribute on the return type makes the reply's base64 text decode into
        ''' a Byte array before Invoke hands it back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DownloadImage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadImage(ByVal IDPhoto As Double, ByVal Extension As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' IDPhoto and Extension are sent in this order; the reply holds the image bytes.
            Dim results() As Object = Me.Invoke("DownloadImage", New Object() {IDPhoto, Extension})
            ' If the service returns no element the result is Nothing, so callers should check it
            ' before reading Length or writing it to disk.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Short overload with no userState.
        ''' </summary>
        Public Overloads Sub DownloadImageAsync(ByVal IDPhoto As Double, ByVal Extension As String)
            Me.DownloadImageAsync(IDPhoto, Extension, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback is stored once and reused by every later DownloadImageAsync call on this
        ''' instance.
        ''' </summary>
        Public Overloads Sub DownloadImageAsync(ByVal IDPhoto As Double, ByVal Extension As String, ByVal userState As Object)
            If (Me.DownloadImageOperationCompleted Is Nothing) Then
                Me.DownloadImageOperationCompleted = AddressOf Me.OnDownloadImageOperationCompleted
            End If
            ' The decoded bytes travel inside Results and are exposed to handlers by
            ' DownloadImageCompletedEventArgs.
            Me.InvokeAsync("DownloadImage", New Object() {IDPhoto, Extension}, Me.DownloadImageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs after an asynchronous DownloadImage ends.
        ''' </summary>
        Private Sub OnDownloadImageOperationCompleted(ByVal arg As Object)
            ' DownloadImageCompletedEvent holds the subscribers of DownloadImageCompleted; Nothing
            ' means none.
            If (Not (Me.DownloadImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error is forwarded so handlers can tell a failed download from an empty result.
                RaiseEvent DownloadImageCompleted(Me, New DownloadImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a single host name string and returns an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckMessages", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckMessages(ByVal HostName As String) As Integer
            ' The host name is the only wrapped element in the request.
            Dim results() As Object = Me.Invoke("CheckMessages", New Object() {HostName})
            ' Because Nothing converts to 0, an absent reply cannot be told apart from a real 0
            ' returned by the service.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards with no userState.
        ''' </summary>
        Public Overloads Sub CheckMessagesAsync(ByVal HostName As String)
            Me.CheckMessagesAsync(HostName, Nothing)
        End Sub
        
        ''' <summary>
        ''' The same lazy callback set-up as the other operations, keyed to CheckMessages.
        ''' </summary>
        Public Overloads Sub CheckMessagesAsync(ByVal HostName As String, ByVal userState As Object)
            If (Me.CheckMessagesOperationCompleted Is Nothing) Then
                Me.CheckMessagesOperationCompleted = AddressOf Me.OnCheckMessagesOperationCompleted
            End If
            ' The operation name string must equal the method name CheckMessages, or the request
            ' is built from the wrong method's attributes.
            Me.InvokeAsync("CheckMessages", New Object() {HostName}, Me.CheckMessagesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for CheckMessages.
        ''' </summary>
        Private Sub OnCheckMessagesOperationCompleted(ByVal arg As Object)
            ' Skips raising when CheckMessagesCompleted has no handlers.
            If (Not (Me.CheckMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Integer result reaches handlers through CheckMessagesCompletedEventArgs.
                RaiseEvent CheckMessagesCompleted(Me, New CheckMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has the same signature as CheckMessages, so only the attribute's action and the string
        ''' passed to Invoke tell the two operations apart. Copy-edits must update both.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AppState", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AppState(ByVal HostName As String) As Integer
            ' Must name AppState, not a neighbouring operation with the same shape, or the wrong
            ' remote call is made.
            Dim results() As Object = Me.Invoke("AppState", New Object() {HostName})
            ' A Nothing reply converts to 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Short overload with userState Nothing.
        ''' </summary>
        Public Overloads Sub AppStateAsync(ByVal HostName As String)
            Me.AppStateAsync(HostName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches OnAppStateOperationCompleted in AppStateOperationCompleted on first use.
        ''' </summary>
        Public Overloads Sub AppStateAsync(ByVal HostName As String, ByVal userState As Object)
            If (Me.AppStateOperationCompleted Is Nothing) Then
                Me.AppStateOperationCompleted = AddressOf Me.OnAppStateOperationCompleted
            End If
            ' The AppState reply is delivered later through AppStateCompleted.
            Me.InvokeAsync("AppState", New Object() {HostName}, Me.AppStateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for AppState.
        ''' </summary>
        Private Sub OnAppStateOperationCompleted(ByVal arg As Object)
            ' AppStateCompletedEvent is the implicit delegate behind AppStateCompleted.
            If (Not (Me.AppStateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the results, error, cancellation flag and state into
                ' AppStateCompletedEventArgs.
                RaiseEvent AppStateCompleted(Me, New AppStateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same host-name-in, Integer-out shape as CheckMessages and AppState.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckAlarms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckAlarms(ByVal HostName As String) As Integer
            ' The string selects which method's attributes Invoke uses, so it must stay
            ' CheckAlarms.
            Dim results() As Object = Me.Invoke("CheckAlarms", New Object() {HostName})
            ' Nothing becomes 0 here too.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Forwards with no userState.
        ''' </summary>
        Public Overloads Sub CheckAlarmsAsync(ByVal HostName As String)
            Me.CheckAlarmsAsync(HostName, Nothing)
        End Sub
        
        ''' <summary>
        ''' The per-operation field keeps CheckAlarms completions separate from CheckActiveAlarms
        ''' completions.
        ''' </summary>
        Public Overloads Sub CheckAlarmsAsync(ByVal HostName As String, ByVal userState As Object)
            If (Me.CheckAlarmsOperationCompleted Is Nothing) Then
                Me.CheckAlarmsOperationCompleted = AddressOf Me.OnCheckAlarmsOperationCompleted
            End If
            ' Queues the request and returns immediately.
            Me.InvokeAsync("CheckAlarms", New Object() {HostName}, Me.CheckAlarmsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for CheckAlarms.
        ''' </summary>
        Private Sub OnCheckAlarmsOperationCompleted(ByVal arg As Object)
            ' Does nothing when CheckAlarmsCompleted has no handlers.
            If (Not (Me.CheckAlarmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed args expose the Integer result to handlers.
                RaiseEvent CheckAlarmsCompleted(Me, New CheckAlarmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another host-name-to-Integer operation; it differs from CheckAlarms only in its action
        ''' and operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckActiveAlarms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckActiveAlarms(ByVal HostName As String) As Integer
            ' Must pass CheckActiveAlarms, not CheckAlarms, or the other operation runs.
            Dim results() As Object = Me.Invoke("CheckActiveAlarms", New Object() {HostName})
            ' An absent result converts to 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Short overload, userState Nothing.
        ''' </summary>
        Public Overloads Sub CheckActiveAlarmsAsync(ByVal HostName As String)
            Me.CheckActiveAlarmsAsync(HostName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Callback created on first use and then reused.
        ''' </summary>
        Public Overloads Sub CheckActiveAlarmsAsync(ByVal HostName As String, ByVal userState As Object)
            If (Me.CheckActiveAlarmsOperationCompleted Is Nothing) Then
                Me.CheckActiveAlarmsOperationCompleted = AddressOf Me.OnCheckActiveAlarmsOperationCompleted
            End If
            ' The result arrives through CheckActiveAlarmsCompleted.
            Me.InvokeAsync("CheckActiveAlarms", New Object() {HostName}, Me.CheckActiveAlarmsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for CheckActiveAlarms.
        ''' </summary>
        Private Sub OnCheckActiveAlarmsOperationCompleted(ByVal arg As Object)
            ' Checks for subscribers before building args.
            If (Not (Me.CheckActiveAlarmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards all four completion values.
                RaiseEvent CheckActiveAlarmsCompleted(Me, New CheckActiveAlarmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends two strings, HostName then IDSignal, and returns the service's string reply
        ''' unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RomeoCoords", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RomeoCoords(ByVal HostName As String, ByVal IDSignal As String) As String
            ' The order HostName then IDSignal must match the parameter list, since both are
            ' strings and a swap would go unnoticed at compile time.
            Dim results() As Object = Me.Invoke("RomeoCoords", New Object() {HostName, IDSignal})
            ' A Nothing reply is returned as Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub RomeoCoordsAsync(ByVal HostName As String, ByVal IDSignal As String)
            Me.RomeoCoordsAsync(HostName, IDSignal, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate pattern, bound to OnRomeoCoordsOperationCompleted.
        ''' </summary>
        Public Overloads Sub RomeoCoordsAsync(ByVal HostName As String, ByVal IDSignal As String, ByVal userState As Object)
            If (Me.RomeoCoordsOperationCompleted Is Nothing) Then
                Me.RomeoCoordsOperationCompleted = AddressOf Me.OnRomeoCoordsOperationCompleted
            End If
            ' The reply string arrives through RomeoCoordsCompleted.
            Me.InvokeAsync("RomeoCoords", New Object() {HostName, IDSignal}, Me.RomeoCoordsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for RomeoCoords.
        ''' </summary>
        Private Sub OnRomeoCoordsOperationCompleted(ByVal arg As Object)
            ' Skips raising when RomeoCoordsCompleted has no subscribers.
            If (Not (Me.RomeoCoordsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed args carry the string result.
                RaiseEvent RomeoCoordsCompleted(Me, New RomeoCoordsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A Sub with no return value: the service replies, but there is no value for the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RomeoStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub RomeoStatus(ByVal HostName As String, ByVal IDSignal As String, ByVal Status As String)
            ' The result array of Invoke is discarded because the operation has no return value.
            ' Faults still throw, so a failed update is not silent.
            Me.Invoke("RomeoStatus", New Object() {HostName, IDSignal, Status})
        End Sub
        
        Public Overloads Sub RomeoStatusAsync(ByVal HostName As String, ByVal IDSignal As String, ByVal Status As String)
            Me.RomeoStatusAsync(HostName, IDSignal, Status, Nothing)
        End Sub
        
        ''' <summary>
        ''' Status is the third element; the array follows HostName, IDSignal, Status exactly.
        ''' </summary>
        Public Overloads Sub RomeoStatusAsync(ByVal HostName As String, ByVal IDSignal As String, ByVal Status As String, ByVal userState As Object)
            If (Me.RomeoStatusOperationCompleted Is Nothing) Then
                Me.RomeoStatusOperationCompleted = AddressOf Me.OnRomeoStatusOperationCompleted
            End If
            ' Completion is reported through RomeoStatusCompleted, which carries no result.
            Me.InvokeAsync("RomeoStatus", New Object() {HostName, IDSignal, Status}, Me.RomeoStatusOperationCompleted, userState)
        End Sub
        
        Private Sub OnRomeoStatusOperationCompleted(ByVal arg As Object)
            ' No subscribers means the completion, including any error, goes unseen.
            If (Not (Me.RomeoStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses the base AsyncCompletedEventArgs because there is no return value to carry;
                ' Results is deliberately not forwarded.
                RaiseEvent RomeoStatusCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A Sub that sends a single string and expects no return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AckNotice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AckNotice(ByVal IDNotice As String)
            ' Invoke's returned array is ignored; only exceptions signal failure.
            Me.Invoke("AckNotice", New Object() {IDNotice})
        End Sub
        
        Public Overloads Sub AckNoticeAsync(ByVal IDNotice As String)
            Me.AckNoticeAsync(IDNotice, Nothing)
        End Sub
        
        ''' <summary>
        ''' Sets up the AckNotice callback once, as the other operations do.
        ''' </summary>
        Public Overloads Sub AckNoticeAsync(ByVal IDNotice As String, ByVal userState As Object)
            If (Me.AckNoticeOperationCompleted Is Nothing) Then
                Me.AckNoticeOperationCompleted = AddressOf Me.OnAckNoticeOperationCompleted
            End If
            ' Returns at once; success or failure is visible only through AckNoticeCompleted.
            Me.InvokeAsync("AckNotice", New Object() {IDNotice}, Me.AckNoticeOperationCompleted, userState)
        End Sub
        
        Private Sub OnAckNoticeOperationCompleted(ByVal arg As Object)
            ' Skips raising when nobody listens to AckNoticeCompleted.
            If (Not (Me.AckNoticeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' AsyncCompletedEventArgs carries only error, cancellation and state, matching the
                ' operation's lack of a result.
                RaiseEvent AckNoticeCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as AckNotice, but sends an IDSignal string under a different action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AckAlarm", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AckAlarm(ByVal IDSignal As String)
            ' Return data is ignored; a SOAP fault still surfaces as an exception.
            Me.Invoke("AckAlarm", New Object() {IDSignal})
        End Sub
        
        Public Overloads Sub AckAlarmAsync(ByVal IDSignal As String)
            Me.AckAlarmAsync(IDSignal, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily binds OnAckAlarmOperationCompleted into its own field.
        ''' </summary>
        Public Overloads Sub AckAlarmAsync(ByVal IDSignal As String, ByVal userState As Object)
            If (Me.AckAlarmOperationCompleted Is Nothing) Then
                Me.AckAlarmOperationCompleted = AddressOf Me.OnAckAlarmOperationCompleted
            End If
            ' Completion is reported through AckAlarmCompleted.
            Me.InvokeAsync("AckAlarm", New Object() {IDSignal}, Me.AckAlarmOperationCompleted, userState)
        End Sub
        
        Private Sub OnAckAlarmOperationCompleted(ByVal arg As Object)
            ' No subscribers means no event is raised.
            If (Not (Me.AckAlarmCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No Results are passed because the operation returns nothing.
                RaiseEvent AckAlarmCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a host name and returns a string; unlike CheckAlarms, the reply is text rather
        ''' than an Integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FetchAlarms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FetchAlarms(ByVal HostName As String) As String
            ' The array has a single HostName element, matching the one parameter.
            Dim results() As Object = Me.Invoke("FetchAlarms", New Object() {HostName})
            ' The string is returned unparsed; Nothing is possible.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FetchAlarmsAsync(ByVal HostName As String)
            Me.FetchAlarmsAsync(HostName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy callback pattern, keyed to FetchAlarms.
        ''' </summary>
        Public Overloads Sub FetchAlarmsAsync(ByVal HostName As String, ByVal userState As Object)
            If (Me.FetchAlarmsOperationCompleted Is Nothing) Then
                Me.FetchAlarmsOperationCompleted = AddressOf Me.OnFetchAlarmsOperationCompleted
            End If
            ' The reply arrives through FetchAlarmsCompleted.
            Me.InvokeAsync("FetchAlarms", New Object() {HostName}, Me.FetchAlarmsOperationCompleted, userState)
        End Sub
        
        Private Sub OnFetchAlarmsOperationCompleted(ByVal arg As Object)
            ' Checks for handlers before building args.
            If (Not (Me.FetchAlarmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed args expose the string reply.
                RaiseEvent FetchAlarmsCompleted(Me, New FetchAlarmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Text counterpart of CheckActiveAlarms: host name in, string out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FetchActiveAlarms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FetchActiveAlarms(ByVal HostName As String) As String
            ' The operation name must stay FetchActiveAlarms so Invoke picks this method's
            ' attributes.
            Dim results() As Object = Me.Invoke("FetchActiveAlarms", New Object() {HostName})
            ' Returns Nothing when the reply element is absent.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FetchActiveAlarmsAsync(ByVal HostName As String)
            Me.FetchActiveAlarmsAsync(HostName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Binds the FetchActiveAlarms callback on first use.
        ''' </summary>
        Public Overloads Sub FetchActiveAlarmsAsync(ByVal HostName As String, ByVal userState As Object)
            If (Me.FetchActiveAlarmsOperationCompleted Is Nothing) Then
                Me.FetchActiveAlarmsOperationCompleted = AddressOf Me.OnFetchActiveAlarmsOperationCompleted
            End If
            ' Result delivered through FetchActiveAlarmsCompleted.
            Me.InvokeAsync("FetchActiveAlarms", New Object() {HostName}, Me.FetchActiveAlarmsOperationCompleted, userState)
        End Sub
        
        Private Sub OnFetchActiveAlarmsOperationCompleted(ByVal arg As Object)
            ' Skips raising when there are no subscribers.
            If (Not (Me.FetchActiveAlarmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the completion data unchanged.
                RaiseEvent FetchActiveAlarmsCompleted(Me, New FetchActiveAlarmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Host name in, string out, like FetchAlarms, but under the FetchMessages action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FetchMessages", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FetchMessages(ByVal HostName As String) As String
            ' The single-element array matches the one HostName parameter.
            Dim results() As Object = Me.Invoke("FetchMessages", New Object() {HostName})
            ' The string reply is passed through without parsing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FetchMessagesAsync(ByVal HostName As String)
            Me.FetchMessagesAsync(HostName, Nothing)
        End Sub
        
        ''' <summary>
        ''' The same deferred delegate set-up as every other operation.
        ''' </summary>
        Public Overloads Sub FetchMessagesAsync(ByVal HostName As String, ByVal userState As Object)
            If (Me.FetchMessagesOperationCompleted Is Nothing) Then
                Me.FetchMessagesOperationCompleted = AddressOf Me.OnFetchMessagesOperationCompleted
            End If
            ' The result arrives later through FetchMessagesCompleted.
            Me.InvokeAsync("FetchMessages", New Object() {HostName}, Me.FetchMessagesOperationCompleted, userState)
        End Sub
        
        Private Sub OnFetchMessagesOperationCompleted(ByVal arg As Object)
            ' No subscribers means the reply is dropped.
            If (Not (Me.FetchMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed args expose the string result.
                RaiseEvent FetchMessagesCompleted(Me, New FetchMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' IDAsset is a Double here, while DropAssetFile takes it as a String, so the two
        ''' operations expect different XML types for a parameter with the same name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CurrentInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CurrentInfo(ByVal IDAsset As Double) As String
            ' The Double is boxed into the array; the serializer writes it as a double element.
            Dim results() As Object = Me.Invoke("CurrentInfo", New Object() {IDAsset})
            ' The string reply is returned unparsed.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CurrentInfoAsync(ByVal IDAsset As Double)
            Me.CurrentInfoAsync(IDAsset, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches OnCurrentInfoOperationCompleted in CurrentInfoOperationCompleted the first time
        ''' it is needed.
        ''' </summary>
        Public Overloads Sub CurrentInfoAsync(ByVal IDAsset As Double, ByVal userState As Object)
            If (Me.CurrentInfoOperationCompleted Is Nothing) Then
                Me.CurrentInfoOperationCompleted = AddressOf Me.OnCurrentInfoOperationCompleted
            End If
            ' Returns immediately; the result is delivered through CurrentInfoCompleted.
            Me.InvokeAsync("CurrentInfo", New Object() {IDAsset}, Me.CurrentInfoOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnCurrentInfoOperationCompleted(ByVal arg As Object)
            ' CurrentInfoCompletedEvent is the implicit backing delegate of CurrentInfoCompleted;
            ' when it is Nothing the completion is ignored.
            If (Not (Me.CurrentInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the results, error, cancellation flag and user state in
                ' CurrentInfoCompletedEventArgs for subscribers.
                RaiseEvent CurrentInfoCompleted(Me, New CurrentInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
