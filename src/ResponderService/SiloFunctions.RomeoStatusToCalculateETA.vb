' Client proxy for a SOAP web service, offering each remote operation in a synchronous form and an
' event-based asynchronous form. Each operation follows the same chain. The decorated synchronous
' method sets the operation's SOAP binding, and Invoke serializes the argument array into a
' wrapped literal request, posts it over HTTP, and returns the deserialized reply as an object
' array whose first element is the return value. Each async overload without state forwards
' Nothing as userState to the stateful overload. That overload lazily caches a completion callback
' in a per-operation field and hands it to InvokeAsync. When the call ends, the matching
' On...OperationCompleted handler turns the InvokeCompletedEventArgs into that operation's
' completed-event arguments and raises the event only if a handler is attached.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ResponderService
    
    Partial Public Class SiloFunctions
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Wrapped literal binding means Invoke builds one request element named after the
        ''' operation in the request namespace, with one child element per parameter in declaration
        ''' order. The first attribute argument is the SOAPAction header sent with the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RomeoStatus", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub RomeoStatus(ByVal HostName As String, ByVal IDSignal As String, ByVal Status As String)
            ' Invoke finds this method's serialization metadata by the string name, so the string
            ' must equal the method name and the array must list arguments in parameter order. The
            ' returned array is ignored because the operation has no return value. A SOAP fault or
            ' HTTP failure is thrown from here.
            Me.Invoke("RomeoStatus", New Object() {HostName, IDSignal, Status})
        End Sub
        
        ''' <summary>
        ''' Passing Nothing as userState leaves callers no per-call value to tell overlapping
        ''' RomeoStatus completions apart.
        ''' </summary>
        Public Overloads Sub RomeoStatusAsync(ByVal HostName As String, ByVal IDSignal As String, ByVal Status As String)
            Me.RomeoStatusAsync(HostName, IDSignal, Status, Nothing)
        End Sub
        
        Public Overloads Sub RomeoStatusAsync(ByVal HostName As String, ByVal IDSignal As String, ByVal Status As String, ByVal userState As Object)
            ' The callback delegate is created on the first asynchronous call and then reused by
            ' every later one on the same proxy instance.
            If (Me.RomeoStatusOperationCompleted Is Nothing) Then
                Me.RomeoStatusOperationCompleted = AddressOf Me.OnRomeoStatusOperationCompleted
            End If
            ' Returns without waiting for the reply. The request reuses the metadata of the
            ' synchronous RomeoStatus method, so that method must stay declared even if only this
            ' form is called. userState is passed through unchanged to the completed event and is
            ' also the value CancelAsync takes to cancel this call.
            Me.InvokeAsync("RomeoStatus", New Object() {HostName, IDSignal, Status}, Me.RomeoStatusOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the base class when the call finishes, with arg holding the
        ''' InvokeCompletedEventArgs built for that call.
        ''' </summary>
        Private Sub OnRomeoStatusOperationCompleted(ByVal arg As Object)
            ' RomeoStatusCompletedEvent is the hidden field Visual Basic creates behind the
            ' RomeoStatusCompleted event; it is Nothing while no handler is attached, and the
            ' outcome, including any Error, is then not reported.
            If (Not (Me.RomeoStatusCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' No Results are forwarded because the operation returns nothing. Error, Cancelled
                ' and UserState are copied so a subscriber can check for failure before treating
                ' the status as delivered.
                RaiseEvent RomeoStatusCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-parameter operation: the request body carries just an IDNotice child element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AckNotice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AckNotice(ByVal IDNotice As String)
            ' The one-element array must stay in step with the single parameter, because Invoke
            ' maps array positions to parameters by index.
            Me.Invoke("AckNotice", New Object() {IDNotice})
        End Sub
        
        ''' <summary>
        ''' Forwards Nothing as userState, so completions started here cannot be matched to
        ''' individual calls by state.
        ''' </summary>
        Public Overloads Sub AckNoticeAsync(ByVal IDNotice As String)
            Me.AckNoticeAsync(IDNotice, Nothing)
        End Sub
        
        Public Overloads Sub AckNoticeAsync(ByVal IDNotice As String, ByVal userState As Object)
            ' Lazily caches the callback for AckNotice calls; it is separate from the other
            ' operations' callbacks, so each operation raises only its own completed event.
            If (Me.AckNoticeOperationCompleted Is Nothing) Then
                Me.AckNoticeOperationCompleted = AddressOf Me.OnAckNoticeOperationCompleted
            End If
            ' The operation name string selects both the SOAP message layout and which cached
            ' callback runs on completion.
            Me.InvokeAsync("AckNotice", New Object() {IDNotice}, Me.AckNoticeOperationCompleted, userState)
        End Sub
        
        Private Sub OnAckNoticeOperationCompleted(ByVal arg As Object)
            ' Skips all work, including the cast, when nothing subscribes to AckNoticeCompleted.
            If (Not (Me.AckNoticeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs is used because AckNotice has no return value to
                ' carry.
                RaiseEvent AckNoticeCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped literal shape as AckNotice, with the request carrying an IDSignal child
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AckAlarm", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub AckAlarm(ByVal IDSignal As String)
            ' The result array is discarded, so success is known only from the absence of an
            ' exception.
            Me.Invoke("AckAlarm", New Object() {IDSignal})
        End Sub
        
        ''' <summary>
        ''' Delegates to the stateful overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub AckAlarmAsync(ByVal IDSignal As String)
            Me.AckAlarmAsync(IDSignal, Nothing)
        End Sub
        
        Public Overloads Sub AckAlarmAsync(ByVal IDSignal As String, ByVal userState As Object)
            ' Creates the AckAlarm completion delegate once and keeps it in a field for reuse.
            If (Me.AckAlarmOperationCompleted Is Nothing) Then
                Me.AckAlarmOperationCompleted = AddressOf Me.OnAckAlarmOperationCompleted
            End If
            ' The call is queued and this method returns immediately; failures surface only as the
            ' Error of AckAlarmCompleted.
            Me.InvokeAsync("AckAlarm", New Object() {IDSignal}, Me.AckAlarmOperationCompleted, userState)
        End Sub
        
        Private Sub OnAckAlarmOperationCompleted(ByVal arg As Object)
            ' With no subscriber the completion is discarded, and an Error from the server is not
            ' seen by anyone.
            If (Not (Me.AckAlarmCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only status information is raised; there is no reply value for this operation.
                RaiseEvent AckAlarmCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' First operation in this class with a return value; the wrapped response element carries
        ''' it as its single child.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FetchAlarms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FetchAlarms(ByVal HostName As String) As String
            ' Invoke returns the reply's values in order, and with no out parameters the array
            ' holds just the return value.
            Dim results() As Object = Me.Invoke("FetchAlarms", New Object() {HostName})
            ' If the reply's value is absent or nil, results(0) is Nothing and CType to String
            ' returns Nothing, so callers should allow for a Nothing string as well as an empty
            ' one.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FetchAlarmsAsync(ByVal HostName As String)
            ' Nothing as userState means this overload's result can be told apart only by the
            ' order in which completions arrive.
            Me.FetchAlarmsAsync(HostName, Nothing)
        End Sub
        
        Public Overloads Sub FetchAlarmsAsync(ByVal HostName As String, ByVal userState As Object)
            If (Me.FetchAlarmsOperationCompleted Is Nothing) Then
                ' Caches the FetchAlarms completion delegate on first use.
                Me.FetchAlarmsOperationCompleted = AddressOf Me.OnFetchAlarmsOperationCompleted
            End If
            ' HostName is the only argument; on completion the whole result array is handed to the
            ' callback.
            Me.InvokeAsync("FetchAlarms", New Object() {HostName}, Me.FetchAlarmsOperationCompleted, userState)
        End Sub
        
        Private Sub OnFetchAlarmsOperationCompleted(ByVal arg As Object)
            ' Results are read only when someone listens; otherwise the fetched string is
            ' discarded.
            If (Not (Me.FetchAlarmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' invokeArgs.Results is handed over whole, and FetchAlarmsCompletedEventArgs
                ' receives the array together with the error, cancel flag and userState. When
                ' Error is set there is no reply value to read.
                RaiseEvent FetchAlarmsCompleted(Me, New FetchAlarmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same single-HostName request shape as FetchAlarms, under its own operation name and
        ''' SOAPAction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FetchActiveAlarms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FetchActiveAlarms(ByVal HostName As String) As String
            ' The string must remain FetchActiveAlarms; reusing FetchAlarms here would send the
            ' other operation's request.
            Dim results() As Object = Me.Invoke("FetchActiveAlarms", New Object() {HostName})
            ' Same Nothing pass-through as FetchAlarms when the reply has no value.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FetchActiveAlarmsAsync(ByVal HostName As String)
            Me.FetchActiveAlarmsAsync(HostName, Nothing)
        End Sub
        
        Public Overloads Sub FetchActiveAlarmsAsync(ByVal HostName As String, ByVal userState As Object)
            ' Lazily creates this operation's own callback, independent of the FetchAlarms
            ' callback.
            If (Me.FetchActiveAlarmsOperationCompleted Is Nothing) Then
                Me.FetchActiveAlarmsOperationCompleted = AddressOf Me.OnFetchActiveAlarmsOperationCompleted
            End If
            ' The reply array reaches OnFetchActiveAlarmsOperationCompleted through the cached
            ' callback.
            Me.InvokeAsync("FetchActiveAlarms", New Object() {HostName}, Me.FetchActiveAlarmsOperationCompleted, userState)
        End Sub
        
        Private Sub OnFetchActiveAlarmsOperationCompleted(ByVal arg As Object)
            If (Not (Me.FetchActiveAlarmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments get the raw results array plus the completion status fields.
                RaiseEvent FetchActiveAlarmsCompleted(Me, New FetchActiveAlarmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Again a single HostName parameter with a string return; only the operation name differs
        ''' from the two fetch operations above.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FetchMessages", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FetchMessages(ByVal HostName As String) As String
            ' Blocks the calling thread until the HTTP reply arrives or the request fails.
            Dim results() As Object = Me.Invoke("FetchMessages", New Object() {HostName})
            ' results(0) is the only element; a Nothing value passes through the String conversion
            ' unchanged.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FetchMessagesAsync(ByVal HostName As String)
            Me.FetchMessagesAsync(HostName, Nothing)
        End Sub
        
        Public Overloads Sub FetchMessagesAsync(ByVal HostName As String, ByVal userState As Object)
            ' Caches the FetchMessages completion delegate on first asynchronous use.
            If (Me.FetchMessagesOperationCompleted Is Nothing) Then
                Me.FetchMessagesOperationCompleted = AddressOf Me.OnFetchMessagesOperationCompleted
            End If
            ' Starts the request and returns; the callback fires once per call.
            Me.InvokeAsync("FetchMessages", New Object() {HostName}, Me.FetchMessagesOperationCompleted, userState)
        End Sub
        
        Private Sub OnFetchMessagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.FetchMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' FetchMessagesCompletedEventArgs receives the full results array, from which the
                ' reply string is taken.
                RaiseEvent FetchMessagesCompleted(Me, New FetchMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' IDAsset is declared Double, so the request element holds an xs:double value; a whole
        ''' identifier such as 42 is sent as 42, not 42.0.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CurrentInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CurrentInfo(ByVal IDAsset As Double) As String
            ' The Double is boxed into the object array; passing an Integer variable at the call
            ' site widens it to Double first.
            Dim results() As Object = Me.Invoke("CurrentInfo", New Object() {IDAsset})
            ' The reply is returned as a string without any parsing here.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CurrentInfoAsync(ByVal IDAsset As Double)
            ' Forwards to the stateful overload with no userState.
            Me.CurrentInfoAsync(IDAsset, Nothing)
        End Sub
        
        Public Overloads Sub CurrentInfoAsync(ByVal IDAsset As Double, ByVal userState As Object)
            ' Delegate created once and kept for later CurrentInfo calls on this instance.
            If (Me.CurrentInfoOperationCompleted Is Nothing) Then
                Me.CurrentInfoOperationCompleted = AddressOf Me.OnCurrentInfoOperationCompleted
            End If
            ' Same boxed Double argument as the synchronous form.
            Me.InvokeAsync("CurrentInfo", New Object() {IDAsset}, Me.CurrentInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnCurrentInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.CurrentInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The info string travels inside CurrentInfoCompletedEventArgs built from the
                ' results array.
                RaiseEvent CurrentInfoCompleted(Me, New CurrentInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns a Double rather than a string, so the response element is deserialized as a
        ''' number.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CurrentLongitude", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CurrentLongitude(ByVal IDAsset As Double) As Double
            ' Same single IDAsset request as CurrentInfo; only the operation name changes what
            ' comes back.
            Dim results() As Object = Me.Invoke("CurrentLongitude", New Object() {IDAsset})
            ' If results(0) were Nothing, CType to Double would give 0, so a missing value cannot
            ' be told apart from a true 0.
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub CurrentLongitudeAsync(ByVal IDAsset As Double)
            Me.CurrentLongitudeAsync(IDAsset, Nothing)
        End Sub
        
        Public Overloads Sub CurrentLongitudeAsync(ByVal IDAsset As Double, ByVal userState As Object)
            ' Caches this operation's completion delegate.
            If (Me.CurrentLongitudeOperationCompleted Is Nothing) Then
                Me.CurrentLongitudeOperationCompleted = AddressOf Me.OnCurrentLongitudeOperationCompleted
            End If
            ' The Double result arrives later through CurrentLongitudeCompleted.
            Me.InvokeAsync("CurrentLongitude", New Object() {IDAsset}, Me.CurrentLongitudeOperationCompleted, userState)
        End Sub
        
        Private Sub OnCurrentLongitudeOperationCompleted(ByVal arg As Object)
            If (Not (Me.CurrentLongitudeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array, with the Double at index 0, is handed to
                ' CurrentLongitudeCompletedEventArgs.
                RaiseEvent CurrentLongitudeCompleted(Me, New CurrentLongitudeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mirror of CurrentLongitude under a different operation name; both take IDAsset and
        ''' return Double.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CurrentLatitude", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CurrentLatitude(ByVal IDAsset As Double) As Double
            ' A caller that needs both coordinates makes two separate requests, one per method.
            Dim results() As Object = Me.Invoke("CurrentLatitude", New Object() {IDAsset})
            ' Same rule: a Nothing result would convert to 0.
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub CurrentLatitudeAsync(ByVal IDAsset As Double)
            Me.CurrentLatitudeAsync(IDAsset, Nothing)
        End Sub
        
        Public Overloads Sub CurrentLatitudeAsync(ByVal IDAsset As Double, ByVal userState As Object)
            ' Separate cached delegate, so a latitude reply never raises the longitude event.
            If (Me.CurrentLatitudeOperationCompleted Is Nothing) Then
                Me.CurrentLatitudeOperationCompleted = AddressOf Me.OnCurrentLatitudeOperationCompleted
            End If
            ' Both the request and its completion are routed by the CurrentLatitude name.
            Me.InvokeAsync("CurrentLatitude", New Object() {IDAsset}, Me.CurrentLatitudeOperationCompleted, userState)
        End Sub
        
        Private Sub OnCurrentLatitudeOperationCompleted(ByVal arg As Object)
            If (Not (Me.CurrentLatitudeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Carries the latitude Double inside CurrentLatitudeCompletedEventArgs.
                RaiseEvent CurrentLatitudeCompleted(Me, New CurrentLatitudeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two parameters give two child elements, IDAsset (xs:double) and Trigger (xs:int), in
        ''' that order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetCommand", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetCommand(ByVal IDAsset As Double, ByVal Trigger As Integer) As Object
            ' The array order IDAsset then Trigger must match the parameter order.
            Dim results() As Object = Me.Invoke("SetCommand", New Object() {IDAsset, Trigger})
            ' Returned without conversion, so the runtime type is whatever the serializer produced
            ' for the reply and callers must test it before casting.
            Return results(0)
        End Function
        
        ''' <summary>
        ''' Forwards both arguments and Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetCommandAsync(ByVal IDAsset As Double, ByVal Trigger As Integer)
            Me.SetCommandAsync(IDAsset, Trigger, Nothing)
        End Sub
        
        Public Overloads Sub SetCommandAsync(ByVal IDAsset As Double, ByVal Trigger As Integer, ByVal userState As Object)
            ' Lazily caches the SetCommand callback.
            If (Me.SetCommandOperationCompleted Is Nothing) Then
                Me.SetCommandOperationCompleted = AddressOf Me.OnSetCommandOperationCompleted
            End If
            ' The same two-element argument array as the synchronous form.
            Me.InvokeAsync("SetCommand", New Object() {IDAsset, Trigger}, Me.SetCommandOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetCommandOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetCommandCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' SetCommandCompletedEventArgs gets the untyped result array unchanged.
                RaiseEvent SetCommandCompleted(Me, New SetCommandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Start is serialized as an xs:boolean, so True and False go out as true and false.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Utilised", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Utilised(ByVal IDAsset As Double, ByVal Start As Boolean) As String
            ' Array order IDAsset then Start matches the parameter list.
            Dim results() As Object = Me.Invoke("Utilised", New Object() {IDAsset, Start})
            ' A Nothing result passes through the String conversion unchanged.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub UtilisedAsync(ByVal IDAsset As Double, ByVal Start As Boolean)
            ' Forwards to the stateful overload with no userState.
            Me.UtilisedAsync(IDAsset, Start, Nothing)
        End Sub
        
        Public Overloads Sub UtilisedAsync(ByVal IDAsset As Double, ByVal Start As Boolean, ByVal userState As Object)
            ' The delegate is created once and reused for every Utilised call.
            If (Me.UtilisedOperationCompleted Is Nothing) Then
                Me.UtilisedOperationCompleted = AddressOf Me.OnUtilisedOperationCompleted
            End If
            ' Both the Boolean and the Double are boxed into the object array.
            Me.InvokeAsync("Utilised", New Object() {IDAsset, Start}, Me.UtilisedOperationCompleted, userState)
        End Sub
        
        Private Sub OnUtilisedOperationCompleted(ByVal arg As Object)
            If (Not (Me.UtilisedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply string reaches subscribers inside UtilisedCompletedEventArgs.
                RaiseEvent UtilisedCompleted(Me, New UtilisedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes two Double identifiers and returns a Double.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalculateRoute", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CalculateRoute(ByVal IDStructure As Double, ByVal IDAlarm As Double) As Double
            ' Both arguments are Double, so swapping IDStructure and IDAlarm at a call site
            ' compiles and sends a different request without any error.
            Dim results() As Object = Me.Invoke("CalculateRoute", New Object() {IDStructure, IDAlarm})
            ' A Nothing result would convert to 0.
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub CalculateRouteAsync(ByVal IDStructure As Double, ByVal IDAlarm As Double)
            ' Forwards to the stateful overload with no userState.
            Me.CalculateRouteAsync(IDStructure, IDAlarm, Nothing)
        End Sub
        
        Public Overloads Sub CalculateRouteAsync(ByVal IDStructure As Double, ByVal IDAlarm As Double, ByVal userState As Object)
            ' Cached on the first asynchronous call.
            If (Me.CalculateRouteOperationCompleted Is Nothing) Then
                Me.CalculateRouteOperationCompleted = AddressOf Me.OnCalculateRouteOperationCompleted
            End If
            ' Same ordered pair of Doubles as the synchronous form.
            Me.InvokeAsync("CalculateRoute", New Object() {IDStructure, IDAlarm}, Me.CalculateRouteOperationCompleted, userState)
        End Sub
        
        Private Sub OnCalculateRouteOperationCompleted(ByVal arg As Object)
            If (Not (Me.CalculateRouteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The calculated Double sits in the results handed to
                ' CalculateRouteCompletedEventArgs.
                RaiseEvent CalculateRouteCompleted(Me, New CalculateRouteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single IDAsset request with a string reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AssetState", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AssetState(ByVal IDAsset As Double) As String
            Dim results() As Object = Me.Invoke("AssetState", New Object() {IDAsset})
            ' The returned state string is passed back without parsing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub AssetStateAsync(ByVal IDAsset As Double)
            Me.AssetStateAsync(IDAsset, Nothing)
        End Sub
        
        Public Overloads Sub AssetStateAsync(ByVal IDAsset As Double, ByVal userState As Object)
            ' Caches the AssetState completion delegate.
            If (Me.AssetStateOperationCompleted Is Nothing) Then
                Me.AssetStateOperationCompleted = AddressOf Me.OnAssetStateOperationCompleted
            End If
            ' Completion is reported only through AssetStateCompleted.
            Me.InvokeAsync("AssetState", New Object() {IDAsset}, Me.AssetStateOperationCompleted, userState)
        End Sub
        
        Private Sub OnAssetStateOperationCompleted(ByVal arg As Object)
            If (Not (Me.AssetStateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AssetStateCompleted(Me, New AssetStateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request as ClosestSiteEx, but the reply is read as a string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ClosestSite", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClosestSite(ByVal IDAsset As Double) As String
            Dim results() As Object = Me.Invoke("ClosestSite", New Object() {IDAsset})
            ' A Nothing reply stays Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ClosestSiteAsync(ByVal IDAsset As Double)
            Me.ClosestSiteAsync(IDAsset, Nothing)
        End Sub
        
        Public Overloads Sub ClosestSiteAsync(ByVal IDAsset As Double, ByVal userState As Object)
            ' Its own cached delegate, distinct from the ClosestSiteEx one.
            If (Me.ClosestSiteOperationCompleted Is Nothing) Then
                Me.ClosestSiteOperationCompleted = AddressOf Me.OnClosestSiteOperationCompleted
            End If
            ' Routed by the ClosestSite name, so the string reply is the one deserialized.
            Me.InvokeAsync("ClosestSite", New Object() {IDAsset}, Me.ClosestSiteOperationCompleted, userState)
        End Sub
        
        Private Sub OnClosestSiteOperationCompleted(ByVal arg As Object)
            If (Not (Me.ClosestSiteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ClosestSiteCompleted(Me, New ClosestSiteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same IDAsset input as ClosestSite, but the response element is deserialized as a Double.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ClosestSiteEx", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClosestSiteEx(ByVal IDAsset As Double) As Double
            Dim results() As Object = Me.Invoke("ClosestSiteEx", New Object() {IDAsset})
            ' A Nothing result would convert to 0, unlike ClosestSite, where it would stay
            ' Nothing.
            Return CType(results(0),Double)
        End Function
        
        Public Overloads Sub ClosestSiteExAsync(ByVal IDAsset As Double)
            Me.ClosestSiteExAsync(IDAsset, Nothing)
        End Sub
        
        Public Overloads Sub ClosestSiteExAsync(ByVal IDAsset As Double, ByVal userState As Object)
            ' Separate delegate, so ClosestSite and ClosestSiteEx calls can be in flight at the
            ' same time without crossing events.
            If (Me.ClosestSiteExOperationCompleted Is Nothing) Then
                Me.ClosestSiteExOperationCompleted = AddressOf Me.OnClosestSiteExOperationCompleted
            End If
            Me.InvokeAsync("ClosestSiteEx", New Object() {IDAsset}, Me.ClosestSiteExOperationCompleted, userState)
        End Sub
        
        Private Sub OnClosestSiteExOperationCompleted(ByVal arg As Object)
            If (Not (Me.ClosestSiteExCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The numeric reply is passed on inside ClosestSiteExCompletedEventArgs.
                RaiseEvent ClosestSiteExCompleted(Me, New ClosestSiteExCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three parameters in the order HostName, Longitude, Latitude; the Boolean response
        ''' element is the return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Panic", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Panic(ByVal HostName As String, ByVal Longitude As Double, ByVal Latitude As Double) As Boolean
            ' A call such as Panic("h1", 12.5, 41.9) builds the array {"h1", 12.5, 41.9}, sent as
            ' HostName, Longitude and Latitude elements. Both coordinates are Double, so a caller
            ' that passes latitude first is not caught by the compiler.
            Dim results() As Object = Me.Invoke("Panic", New Object() {HostName, Longitude, Latitude})
            ' If results(0) were Nothing, CType to Boolean would give False, which reads the same
            ' as a False reply.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub PanicAsync(ByVal HostName As String, ByVal Longitude As Double, ByVal Latitude As Double)
            ' Forwards all three values with Nothing as userState.
            Me.PanicAsync(HostName, Longitude, Latitude, Nothing)
        End Sub
        
        Public Overloads Sub PanicAsync(ByVal HostName As String, ByVal Longitude As Double, ByVal Latitude As Double, ByVal userState As Object)
            ' Caches the Panic completion delegate.
            If (Me.PanicOperationCompleted Is Nothing) Then
                Me.PanicOperationCompleted = AddressOf Me.OnPanicOperationCompleted
            End If
            ' The argument order must match the synchronous form exactly.
            Me.InvokeAsync("Panic", New Object() {HostName, Longitude, Latitude}, Me.PanicOperationCompleted, userState)
        End Sub
        
        Private Sub OnPanicOperationCompleted(ByVal arg As Object)
            If (Not (Me.PanicCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean outcome reaches subscribers through PanicCompletedEventArgs, unless
                ' Error is set.
                RaiseEvent PanicCompleted(Me, New PanicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' HostName plus two Integer parameters, Awake and Passed, each serialized as xs:int; the
        ''' reply is a Boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Diligence", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Diligence(ByVal HostName As String, ByVal Awake As Integer, ByVal Passed As Integer) As Boolean
            ' Awake and Passed are both Integer, so their positions in the array decide which
            ' element each value lands in.
            Dim results() As Object = Me.Invoke("Diligence", New Object() {HostName, Awake, Passed})
            ' Same Boolean conversion as Panic: a Nothing result would read as False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub DiligenceAsync(ByVal HostName As String, ByVal Awake As Integer, ByVal Passed As Integer)
            Me.DiligenceAsync(HostName, Awake, Passed, Nothing)
        End Sub
        
        Public Overloads Sub DiligenceAsync(ByVal HostName As String, ByVal Awake As Integer, ByVal Passed As Integer, ByVal userState As Object)
            ' Cached once per proxy instance.
            If (Me.DiligenceOperationCompleted Is Nothing) Then
                Me.DiligenceOperationCompleted = AddressOf Me.OnDiligenceOperationCompleted
            End If
            ' Three boxed arguments, in parameter order.
            Me.InvokeAsync("Diligence", New Object() {HostName, Awake, Passed}, Me.DiligenceOperationCompleted, userState)
        End Sub
        
        Private Sub OnDiligenceOperationCompleted(ByVal arg As Object)
            If (Not (Me.DiligenceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' DiligenceCompletedEventArgs wraps the results array with the Boolean at index 0.
                RaiseEvent DiligenceCompleted(Me, New DiligenceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two Double identifiers in, a string out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalculateETA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CalculateETA(ByVal IDStructure As Double, ByVal IDHost As Double) As String
            ' IDStructure goes first and IDHost second; both are Double, so the compiler cannot
            ' catch them being swapped.
            Dim results() As Object = Me.Invoke("CalculateETA", New Object() {IDStructure, IDHost})
            ' The result string is returned as received, or Nothing if there was no value.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CalculateETAAsync(ByVal IDStructure As Double, ByVal IDHost As Double)
            ' Forwards to the stateful overload with Nothing as userState.
            Me.CalculateETAAsync(IDStructure, IDHost, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CalculateETAAsync(ByVal IDStructure As Double, ByVal IDHost As Double, ByVal userState As Object)
            ' Lazily caches the CalculateETA completion delegate.
            If (Me.CalculateETAOperationCompleted Is Nothing) Then
                Me.CalculateETAOperationCompleted = AddressOf Me.OnCalculateETAOperationCompleted
            End If
            ' Starts the request and returns; the result arrives through CalculateETACompleted.
            Me.InvokeAsync("CalculateETA", New Object() {IDStructure, IDHost}, Me.CalculateETAOperationCompleted, userState)
        End Sub
        
        Private Sub OnCalculateETAOperationCompleted(ByVal arg As Object)
            ' No subscriber means the computed string is discarded.
            If (Not (Me.CalculateETACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results array and completion status go into
                ' CalculateETACompletedEventArgs.
                RaiseEvent CalculateETACompleted(Me, New CalculateETACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
