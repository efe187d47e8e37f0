' Wraps a remote SOAP web service so the rest of the program can call its operations as ordinary
' methods, either blocking or in the background. Each operation has the same four parts. A
' synchronous function packs its arguments into an Object array in parameter order and passes it
' to Invoke under its own method name. Two async overloads feed InvokeAsync with a lazily cached
' completion delegate. A private callback turns the untyped completion into a typed event carrying
' a CompletedEventArgs object. The event-args classes keep the raw result array and only give out
' the first element after checking for error or cancellation.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ResponderService
    
    Partial Public Class SiloFunctions
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ceoSubmit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ceoSubmit(ByVal ID As String, ByVal DeviceID As String) As String
            ' Invoke looks up the call metadata by this name string, which must equal this
            ' function's own name so the SoapDocumentMethod attribute above is found. It then
            ' serializes the array positionally as child elements of the wrapped request and
            ' blocks until the reply arrives. A SOAP fault surfaces as an exception here instead
            ' of a return value.
            Dim results() As Object = Me.Invoke("ceoSubmit", New Object() {ID, DeviceID})
            ' Element 0 of the returned array is the operation's return value; a reply with no
            ' value gives Nothing rather than an exception.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ceoSubmitAsync(ByVal ID As String, ByVal DeviceID As String)
            ' Forwards with Nothing as the state, so the caller gets no token to pass to
            ' CancelAsync or to recognise this call in the completed event.
            Me.ceoSubmitAsync(ID, DeviceID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ceoSubmitAsync(ByVal ID As String, ByVal DeviceID As String, ByVal userState As Object)
            ' The callback delegate is built once and cached in this field, so every later call
            ' reuses the same instance instead of allocating a new one.
            If (Me.ceoSubmitOperationCompleted Is Nothing) Then
                Me.ceoSubmitOperationCompleted = AddressOf Me.OnceoSubmitOperationCompleted
            End If
            ' Returns immediately. The base class later invokes the cached delegate through the
            ' synchronization context captured at this call, so a handler wired up on a UI thread
            ' runs back on that thread.
            Me.InvokeAsync("ceoSubmit", New Object() {ID, DeviceID}, Me.ceoSubmitOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the untyped base-class callback to the strongly typed ceoSubmitCompleted event.
        ''' </summary>
        Private Sub OnceoSubmitOperationCompleted(ByVal arg As Object)
            ' Because Is binds tighter than Not, this reads as Not (x Is Nothing), testing the
            ' hidden backing field VB keeps for the event. With no handler attached, the outcome,
            ' including any error, is silently dropped.
            If (Not (Me.ceoSubmitCompletedEvent) Is Nothing) Then
                ' The base class hands its completion callback an InvokeCompletedEventArgs, which
                ' is what makes this narrowing cast succeed.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Result is not read here, so a failed or cancelled call does not throw inside
                ' this callback; the error only surfaces when a handler reads Result on the event
                ' args.
                RaiseEvent ceoSubmitCompleted(Me, New ceoSubmitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/idem", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function idem(ByVal Serial As String, ByVal Barcode As String) As Double
            ' Same positional packing as ceoSubmit: Serial goes first and Barcode second in the
            ' wrapped request.
            Dim results() As Object = Me.Invoke("idem", New Object() {Serial, Barcode})
            ' Unboxes the reply as a Double, e.g. a returned 12.5 comes back as 12.5. CType on a
            ' Nothing element yields 0, so an empty reply reads the same as a real zero.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub idemAsync(ByVal Serial As String, ByVal Barcode As String)
            ' Delegates to the state-taking overload with Nothing, like the other
            ' parameterless-state overloads.
            Me.idemAsync(Serial, Barcode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub idemAsync(ByVal Serial As String, ByVal Barcode As String, ByVal userState As Object)
            ' Lazily creates and caches the idem callback delegate, shared by every asynchronous
            ' idem call on this instance.
            If (Me.idemOperationCompleted Is Nothing) Then
                Me.idemOperationCompleted = AddressOf Me.OnidemOperationCompleted
            End If
            ' The argument array must keep the same order as the synchronous idem signature,
            ' because both paths use the metadata recorded for the name "idem".
            Me.InvokeAsync("idem", New Object() {Serial, Barcode}, Me.idemOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base-class completion into the idemCompleted event; the Double result stays
        ''' boxed in the event args until read.
        ''' </summary>
        Private Sub OnidemOperationCompleted(ByVal arg As Object)
            ' Skips all work when nothing has subscribed to idemCompleted.
            If (Not (Me.idemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes Results, Error, Cancelled and UserState straight through, so the handler
                ' sees exactly what the base class reported.
                RaiseEvent idemCompleted(Me, New idemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ManageScanner", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ManageScanner(ByVal Device As String, ByVal Reason As String, ByVal Password As String) As String
            ' Three strings are sent in the order Device, Reason, Password; swapping entries in
            ' this array changes which request element each value lands in.
            Dim results() As Object = Me.Invoke("ManageScanner", New Object() {Device, Reason, Password})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ManageScannerAsync(ByVal Device As String, ByVal Reason As String, ByVal Password As String)
            ' Convenience overload without a caller state.
            Me.ManageScannerAsync(Device, Reason, Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ManageScannerAsync(ByVal Device As String, ByVal Reason As String, ByVal Password As String, ByVal userState As Object)
            ' Delegate cached on first asynchronous use and reused afterwards.
            If (Me.ManageScannerOperationCompleted Is Nothing) Then
                Me.ManageScannerOperationCompleted = AddressOf Me.OnManageScannerOperationCompleted
            End If
            ' Starts the request in the background; completion reaches
            ' OnManageScannerOperationCompleted.
            Me.InvokeAsync("ManageScanner", New Object() {Device, Reason, Password}, Me.ManageScannerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Typed-event bridge for ManageScanner, following the same pattern as the other callbacks.
        ''' </summary>
        Private Sub OnManageScannerOperationCompleted(ByVal arg As Object)
            ' No subscribers means the completion is discarded.
            If (Not (Me.ManageScannerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string reply is kept inside the event args and checked for error or
                ' cancellation only when Result is read.
                RaiseEvent ManageScannerCompleted(Me, New ManageScannerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveVideo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveVideo(ByVal Title As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte, ByVal Extension As String) As Object
            ' The XmlElementAttribute on Data makes the byte array travel as base64 text, which
            ' grows by a third: 3000 bytes become 4000 characters. The return type is Object, so
            ' callers have to inspect whatever runtime type the deserializer produced.
            Dim results() As Object = Me.Invoke("SaveVideo", New Object() {Title, Data, Extension})
            ' Casting to Object changes nothing; the element is returned as the deserializer built
            ' it.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveVideoAsync(ByVal Title As String, ByVal Data() As Byte, ByVal Extension As String)
            ' Forwards with Nothing as the caller state.
            Me.SaveVideoAsync(Title, Data, Extension, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveVideoAsync(ByVal Title As String, ByVal Data() As Byte, ByVal Extension As String, ByVal userState As Object)
            ' Cached delegate, created on the first asynchronous SaveVideo call only.
            If (Me.SaveVideoOperationCompleted Is Nothing) Then
                Me.SaveVideoOperationCompleted = AddressOf Me.OnSaveVideoOperationCompleted
            End If
            ' This overload carries no base64 attribute of its own. The encoding still applies
            ' because InvokeAsync looks up the metadata of the synchronous SaveVideo by name.
            Me.InvokeAsync("SaveVideo", New Object() {Title, Data, Extension}, Me.SaveVideoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveVideoCompleted with the untyped result wrapped in its event args.
        ''' </summary>
        Private Sub OnSaveVideoOperationCompleted(ByVal arg As Object)
            ' Does nothing if no handler is attached.
            If (Not (Me.SaveVideoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four completion values are forwarded unchanged.
                RaiseEvent SaveVideoCompleted(Me, New SaveVideoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveEye", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveEye(ByVal Title As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte, ByVal Extension As String) As Object
            ' Same shape as SaveVideo: Title, base64-encoded Data, then Extension, returning an
            ' untyped Object.
            Dim results() As Object = Me.Invoke("SaveEye", New Object() {Title, Data, Extension})
            ' No conversion happens; the deserialized element is handed back as is.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveEyeAsync(ByVal Title As String, ByVal Data() As Byte, ByVal Extension As String)
            ' No-state overload, forwarding Nothing.
            Me.SaveEyeAsync(Title, Data, Extension, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveEyeAsync(ByVal Title As String, ByVal Data() As Byte, ByVal Extension As String, ByVal userState As Object)
            ' Builds the SaveEye callback delegate only once per instance.
            If (Me.SaveEyeOperationCompleted Is Nothing) Then
                Me.SaveEyeOperationCompleted = AddressOf Me.OnSaveEyeOperationCompleted
            End If
            ' Relies on the "SaveEye" metadata for the base64 encoding of Data, since this
            ' signature lacks the attribute.
            Me.InvokeAsync("SaveEye", New Object() {Title, Data, Extension}, Me.SaveEyeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Typed-event bridge for SaveEye.
        ''' </summary>
        Private Sub OnSaveEyeOperationCompleted(ByVal arg As Object)
            ' Skips raising when the event has no subscribers.
            If (Not (Me.SaveEyeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event args take ownership of the results array reference.
                RaiseEvent SaveEyeCompleted(Me, New SaveEyeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveAlarmPhoto", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveAlarmPhoto(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte) As String
            ' The byte array is placed as a single element of the argument array rather than
            ' spread across it, so the request has exactly one parameter, sent as base64.
            Dim results() As Object = Me.Invoke("SaveAlarmPhoto", New Object() {Data})
            ' The string reply is element 0; a reply with no value gives Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveAlarmPhotoAsync(ByVal Data() As Byte)
            ' No-state overload.
            Me.SaveAlarmPhotoAsync(Data, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveAlarmPhotoAsync(ByVal Data() As Byte, ByVal userState As Object)
            ' Lazy one-time creation of the SaveAlarmPhoto callback.
            If (Me.SaveAlarmPhotoOperationCompleted Is Nothing) Then
                Me.SaveAlarmPhotoOperationCompleted = AddressOf Me.OnSaveAlarmPhotoOperationCompleted
            End If
            ' Wraps Data the same way as the synchronous call so both produce an identical
            ' one-parameter request.
            Me.InvokeAsync("SaveAlarmPhoto", New Object() {Data}, Me.SaveAlarmPhotoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the completion into SaveAlarmPhotoCompleted.
        ''' </summary>
        Private Sub OnSaveAlarmPhotoOperationCompleted(ByVal arg As Object)
            ' Returns without work when unsubscribed.
            If (Not (Me.SaveAlarmPhotoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Errors are carried in the args and thrown only when Result is read.
                RaiseEvent SaveAlarmPhotoCompleted(Me, New SaveAlarmPhotoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EyeDemo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EyeDemo() As Object
            ' New Object(-1) {} is a zero-length array (upper bound -1), so the request carries no
            ' parameters while still giving Invoke a non-null array.
            Dim results() As Object = Me.Invoke("EyeDemo", New Object(-1) {})
            ' Hands back the reply element untouched.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Overloads Sub EyeDemoAsync()
            ' Forwards to the state overload with Nothing.
            Me.EyeDemoAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EyeDemoAsync(ByVal userState As Object)
            ' Caches the EyeDemo completion delegate on first use.
            If (Me.EyeDemoOperationCompleted Is Nothing) Then
                Me.EyeDemoOperationCompleted = AddressOf Me.OnEyeDemoOperationCompleted
            End If
            ' Uses the same empty argument array as the synchronous call.
            Me.InvokeAsync("EyeDemo", New Object(-1) {}, Me.EyeDemoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridge from base callback to the EyeDemoCompleted event.
        ''' </summary>
        Private Sub OnEyeDemoOperationCompleted(ByVal arg As Object)
            ' No handlers means no event object is built.
            If (Not (Me.EyeDemoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the completion fields unchanged.
                RaiseEvent EyeDemoCompleted(Me, New EyeDemoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveDocument", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveDocument(ByVal Title As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte, ByVal Extension As String, ByVal IDPerson As Double, ByVal IDTask As Double, ByVal IDEvent As Double, ByVal IDDocumentType As Double) As Object
            ' Seven arguments in fixed order. The four IDs travel as Doubles, so whole-number IDs
            ' are exact only up to 2^53 (9,007,199,254,740,992), and 42 is sent as the double 42.
            Dim results() As Object = Me.Invoke("SaveDocument", New Object() {Title, Data, Extension, IDPerson, IDTask, IDEvent, IDDocumentType})
            ' The untyped reply is returned without conversion.
            Return CType(results(0),Object)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveDocumentAsync(ByVal Title As String, ByVal Data() As Byte, ByVal Extension As String, ByVal IDPerson As Double, ByVal IDTask As Double, ByVal IDEvent As Double, ByVal IDDocumentType As Double)
            ' No-state overload passing every argument through in the same order.
            Me.SaveDocumentAsync(Title, Data, Extension, IDPerson, IDTask, IDEvent, IDDocumentType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveDocumentAsync(ByVal Title As String, ByVal Data() As Byte, ByVal Extension As String, ByVal IDPerson As Double, ByVal IDTask As Double, ByVal IDEvent As Double, ByVal IDDocumentType As Double, ByVal userState As Object)
            ' One-time lazy creation of the SaveDocument callback.
            If (Me.SaveDocumentOperationCompleted Is Nothing) Then
                Me.SaveDocumentOperationCompleted = AddressOf Me.OnSaveDocumentOperationCompleted
            End If
            ' The array order must mirror the synchronous signature exactly, since both rely on
            ' the metadata recorded for "SaveDocument".
            Me.InvokeAsync("SaveDocument", New Object() {Title, Data, Extension, IDPerson, IDTask, IDEvent, IDDocumentType}, Me.SaveDocumentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveDocumentCompleted for finished background calls.
        ''' </summary>
        Private Sub OnSaveDocumentOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is subscribed.
            If (Not (Me.SaveDocumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through as reported.
                RaiseEvent SaveDocumentCompleted(Me, New SaveDocumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ManageScan", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ManageScan(ByVal IDAsset As String, ByVal Barcode As String, ByVal Qty As String, ByVal Reason As String, ByVal Bin As String, ByVal Password As String) As String
            ' Six strings in order. Qty goes as text, e.g. "5", so any numeric parsing is left to
            ' the receiving side.
            Dim results() As Object = Me.Invoke("ManageScan", New Object() {IDAsset, Barcode, Qty, Reason, Bin, Password})
            ' Returns the string reply from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ManageScanAsync(ByVal IDAsset As String, ByVal Barcode As String, ByVal Qty As String, ByVal Reason As String, ByVal Bin As String, ByVal Password As String)
            ' No-state overload forwarding all six values.
            Me.ManageScanAsync(IDAsset, Barcode, Qty, Reason, Bin, Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ManageScanAsync(ByVal IDAsset As String, ByVal Barcode As String, ByVal Qty As String, ByVal Reason As String, ByVal Bin As String, ByVal Password As String, ByVal userState As Object)
            ' Cached ManageScan completion delegate.
            If (Me.ManageScanOperationCompleted Is Nothing) Then
                Me.ManageScanOperationCompleted = AddressOf Me.OnManageScanOperationCompleted
            End If
            ' Background version of ManageScan with the same argument order.
            Me.InvokeAsync("ManageScan", New Object() {IDAsset, Barcode, Qty, Reason, Bin, Password}, Me.ManageScanOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Typed-event bridge for ManageScan.
        ''' </summary>
        Private Sub OnManageScanOperationCompleted(ByVal arg As Object)
            ' Skips raising when unsubscribed.
            If (Not (Me.ManageScanCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Exceptions stay inside the args until Result is read.
                RaiseEvent ManageScanCompleted(Me, New ManageScanCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Cancels the pending call started with this same userState object. The call then
            ' completes with Cancelled set, and reading Result on its args throws.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Returns True only for an absolute URL whose host is literally "localhost" (any case) and
        ''' whose port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Checks for Nothing before parsing, because the Uri constructor throws on a null
            ' argument.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed URL makes this constructor throw, and nothing here catches
            ' it.
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            ' Any other host, or a port below 1024, falls through to False.
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ManageNaxCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array from InvokeCompletedEventArgs.Results; index 0 is the operation's return
        ''' value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can construct it. The base constructor records the
        ''' error, cancellation flag and caller state that Result checks.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference as given, not a copy.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws if the call failed or was cancelled, so Result never returns a value from
                ' an unsuccessful call.
                Me.RaiseExceptionIfNecessary
                ' Reads the return value only after the check; a reply with no value gives
                ' Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ManageNaxInputCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results array, with the return value at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Construction stays within this assembly; the base class keeps the completion status.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the caller's array reference.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws on error or cancellation before any result is touched.
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ManageNaxInputStateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array as reported by the completed call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Base constructor receives error, cancellation and state; only the results are stored
        ''' here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A cancelled call makes this throw rather than return Nothing.
                Me.RaiseExceptionIfNecessary
                ' First element, converted to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SendTelegramCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stored results, read only through Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only this assembly can create these args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Gate that turns a recorded error into an exception on read.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is the string return value.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ManageNaxOutputStateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Array reference from the completed call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Status values go to the base class; results are kept locally.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Refuses to yield a result after failure or cancellation.
                Me.RaiseExceptionIfNecessary
                ' Converts the first element to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSettingCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the completion's results array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor paired with the base-class status fields.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws first if the call did not succeed.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as a String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class HeartbeatCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw reply array, index 0 being the return value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only code in this assembly can build it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Checks error and cancellation before reading.
                Me.RaiseExceptionIfNecessary
                ' String conversion of the first element.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class NaxFeedbackCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array kept for Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Base constructor stores the completion status.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws on a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' First element returned as String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveGramCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array from the completed call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor; the array is stored as given.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Error or cancellation surfaces here as an exception.
                Me.RaiseExceptionIfNecessary
                ' Element 0 as String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveTelegramCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the results reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Completion status goes to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Read guard against unsuccessful calls.
                Me.RaiseExceptionIfNecessary
                ' Returns the string at index 0.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TelegramUserCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array for the completed call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Constructor visible only within this assembly.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws before reading when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' First element converted to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResponderCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array, read only via Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Base class keeps error, cancelled flag and state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Error and cancellation checks come before the read.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EyeAlarmCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stored results from the call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor storing the array reference.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws if the completion recorded a problem.
                Me.RaiseExceptionIfNecessary
                ' String value from index 0.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EyeSwitchesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Completion results array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Base constructor receives the status values.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Guard that throws on failure or cancellation.
                Me.RaiseExceptionIfNecessary
                ' First element as String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EyeCamerasCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only this assembly constructs it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws before reading on an unsuccessful call.
                Me.RaiseExceptionIfNecessary
                ' Converts index 0 to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EyeSwitchCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results of the completed call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The array is stored by reference; status goes to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Raises the recorded error or a cancellation exception.
                Me.RaiseExceptionIfNecessary
                ' Returns the first element as String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EyeClearCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results, with the return value at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor shared in form with every args class above.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws first when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as a String, or Nothing for a reply without a value.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
