Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SiloService
    
    Partial Public Class SiloFunctions
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CurrentLongitude", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CurrentLongitude(ByVal IDAsset As Double) As Double
            ' Invoke blocks the calling thread until the reply arrives or Timeout elapses, which
            ' is 100 seconds unless changed. Calling it from the UI thread freezes the form for
            ' that whole time. A SOAP fault from the service surfaces here as SoapException, and a
            ' transport failure as WebException.
            Dim results() As Object = Me.Invoke("CurrentLongitude", New Object() {IDAsset})
            ' CType turns a Nothing result into 0, so a longitude of exactly 0 cannot be told
            ' apart from a reply that carried no value. The same holds for every Double result in
            ' this class.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CurrentLongitudeAsync(ByVal IDAsset As Double)
            ' With Nothing as userState, this call cannot be singled out later with CancelAsync.
            ' Overlapping calls that need separate cancellation each need their own userState
            ' object. The base class rejects a new call whose non-Nothing userState matches one
            ' still pending.
            Me.CurrentLongitudeAsync(IDAsset, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CurrentLongitudeAsync(ByVal IDAsset As Double, ByVal userState As Object)
            ' userState is handed to InvokeAsync untouched and comes back as the completion's
            ' UserState, so any object, such as a request tag or a form row, can pair a reply with
            ' the call that caused it.
            If (Me.CurrentLongitudeOperationCompleted Is Nothing) Then
                ' The delegate is created on the first asynchronous call and reused for every
                ' later one on this instance. If two threads race here, both store a delegate to
                ' the same handler, so completions still reach
                ' OnCurrentLongitudeOperationCompleted.
                Me.CurrentLongitudeOperationCompleted = AddressOf Me.OnCurrentLongitudeOperationCompleted
            End If
            ' InvokeAsync looks up the SOAP metadata by the name "CurrentLongitude" on the
            ' synchronous method. Renaming that method or changing its attribute breaks this
            ' asynchronous call as well. The completion callback is posted through the
            ' synchronization context captured here, so a call started on the Windows Forms UI
            ' thread completes on that thread.
            Me.InvokeAsync("CurrentLongitude", New Object() {IDAsset}, Me.CurrentLongitudeOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnCurrentLongitudeOperationCompleted(ByVal arg As Object)
            ' Not binds more loosely than Is, so this reads as IsNot Nothing.
            ' CurrentLongitudeCompletedEvent is the hidden delegate field VB keeps for the
            ' CurrentLongitudeCompleted event, and it is Nothing while no handler is attached. In
            ' that case the reply, any Error included, is dropped and never reported.
            If (Not (Me.CurrentLongitudeCompletedEvent) Is Nothing) Then
                ' The base class passes its SendOrPostCallback an InvokeCompletedEventArgs, so
                ' this cast holds for completions started by CurrentLongitudeAsync. Handing this
                ' method any other object would throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on as received, with Me as
                ' sender. A handler must check Error and Cancelled before reading a longitude, and
                ' it can use the sender to tell proxies apart.
                RaiseEvent CurrentLongitudeCompleted(Me, New CurrentLongitudeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CurrentLatitude", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CurrentLatitude(ByVal IDAsset As Double) As Double
            ' Identifiers are sent as Double, so whole numbers above 2^53 lose precision. For
            ' example, 9007199254740993 is sent as 9007199254740992.
            Dim results() As Object = Me.Invoke("CurrentLatitude", New Object() {IDAsset})
            ' Invoke throws on a SOAP fault or a transport error, so this line runs only after a
            ' reply was read. results(0) holds the return element as a boxed Double, which CType
            ' unboxes.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CurrentLatitudeAsync(ByVal IDAsset As Double)
            ' Forwards with Nothing as userState, so both overloads share the delegate setup and
            ' the InvokeAsync call. Any change to how the request is sent belongs in the longer
            ' overload.
            Me.CurrentLatitudeAsync(IDAsset, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CurrentLatitudeAsync(ByVal IDAsset As Double, ByVal userState As Object)
            ' Each operation keeps its own completion delegate, so starting CurrentLongitudeAsync
            ' never sets up or triggers the latitude completion, and the two kinds of reply stay
            ' apart.
            If (Me.CurrentLatitudeOperationCompleted Is Nothing) Then
                ' Pointing this at another operation's handler would raise that operation's event
                ' carrying a latitude result, so each delegate must name its own matching
                ' completion method.
                Me.CurrentLatitudeOperationCompleted = AddressOf Me.OnCurrentLatitudeOperationCompleted
            End If
            ' The SOAPAction header and the wrapper element both come from the attribute on
            ' CurrentLatitude. With the Wrapped style, IDAsset travels inside an element named
            ' after the method, in the request namespace.
            Me.InvokeAsync("CurrentLatitude", New Object() {IDAsset}, Me.CurrentLatitudeOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnCurrentLatitudeOperationCompleted(ByVal arg As Object)
            ' RaiseEvent already skips a Nothing delegate. This test also avoids building the
            ' event args when no one listens, and in that case the reply and any error are dropped
            ' without notice.
            If (Not (Me.CurrentLatitudeCompletedEvent) Is Nothing) Then
                ' arg is typed Object because the base class calls back through a
                ' SendOrPostCallback, whose single parameter is Object.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is the object given to CurrentLatitudeAsync, or Nothing when the
                ' one-argument overload started the call. Handlers therefore cannot tell apart two
                ' overlapping calls made that way.
                RaiseEvent CurrentLatitudeCompleted(Me, New CurrentLatitudeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SetCommand", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetCommand(ByVal IDAsset As Double, ByVal Trigger As Integer) As Object
            ' Trigger is boxed as an Integer and written as an xs:int element after IDAsset, in
            ' the order SetCommand declares them.
            Dim results() As Object = Me.Invoke("SetCommand", New Object() {IDAsset, Trigger})
            ' The service's reply is returned untyped, so callers must check its runtime type
            ' before using it.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetCommandAsync(ByVal IDAsset As Double, ByVal Trigger As Integer)
            ' Forwards IDAsset and Trigger unchanged with Nothing as userState. The longer
            ' overload is the only place the request is actually sent.
            Me.SetCommandAsync(IDAsset, Trigger, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetCommandAsync(ByVal IDAsset As Double, ByVal Trigger As Integer, ByVal userState As Object)
            ' The test-and-create step runs before InvokeAsync on every call, so the delegate
            ' handed over below is always set, even on the first SetCommandAsync.
            If (Me.SetCommandOperationCompleted Is Nothing) Then
                ' AddressOf Me binds the handler to this proxy, so completions of calls made on
                ' this instance are raised as this instance's SetCommandCompleted event.
                Me.SetCommandOperationCompleted = AddressOf Me.OnSetCommandOperationCompleted
            End If
            ' IDAsset and Trigger must stay in this order, because Invoke pairs them with
            ' SetCommand's parameters by position.
            Me.InvokeAsync("SetCommand", New Object() {IDAsset, Trigger}, Me.SetCommandOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnSetCommandOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the command's outcome is discarded here, so a failed
            ' SetCommandAsync leaves no trace unless SetCommandCompleted has a handler.
            If (Not (Me.SetCommandCompletedEvent) Is Nothing) Then
                ' Same cast as in the other completions; the Results array inside holds the
                ' SetCommand reply at index 0.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The whole Results array is passed along, not a single value, so index 0 holds
                ' the SetCommand reply just as results(0) does in the synchronous call.
                RaiseEvent SetCommandCompleted(Me, New SetCommandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Utilised", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Utilised(ByVal IDAsset As Double, ByVal Start As Boolean) As String
            ' Start is written as the XML text true or false after IDAsset.
            Dim results() As Object = Me.Invoke("Utilised", New Object() {IDAsset, Start})
            ' The reply text is passed back exactly as deserialized, with no trimming or parsing
            ' by the proxy.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UtilisedAsync(ByVal IDAsset As Double, ByVal Start As Boolean)
            ' Forwards with Nothing as userState; IDAsset and Start keep their order.
            Me.UtilisedAsync(IDAsset, Start, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UtilisedAsync(ByVal IDAsset As Double, ByVal Start As Boolean, ByVal userState As Object)
            If (Me.UtilisedOperationCompleted Is Nothing) Then
                Me.UtilisedOperationCompleted = AddressOf Me.OnUtilisedOperationCompleted
            End If
            ' Both values go in the same order as in the synchronous Utilised call, because the
            ' asynchronous path reads the parameter layout and SOAP settings from that method.
            Me.InvokeAsync("Utilised", New Object() {IDAsset, Start}, Me.UtilisedOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnUtilisedOperationCompleted(ByVal arg As Object)
            ' A reply is reported only through UtilisedCompleted, since an asynchronous call has
            ' no return value. Without a handler the string result is lost.
            If (Not (Me.UtilisedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Cancelled is True when CancelAsync was called with this call's userState before
                ' the reply arrived.
                RaiseEvent UtilisedCompleted(Me, New UtilisedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalculateRoute", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CalculateRoute(ByVal IDStructure As Double, ByVal IDAlarm As Double) As Double
            ' IDStructure and IDAlarm are both Double, so a call site that swaps them compiles and
            ' sends each value under the other's element name.
            Dim results() As Object = Me.Invoke("CalculateRoute", New Object() {IDStructure, IDAlarm})
            ' The XML reader accepts NaN, INF and -INF for a Double, so besides the 0 case a reply
            ' can also come back as Double.NaN or an infinity.
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CalculateRouteAsync(ByVal IDStructure As Double, ByVal IDAlarm As Double)
            ' Forwards with Nothing as userState; the argument order matches CalculateRoute.
            Me.CalculateRouteAsync(IDStructure, IDAlarm, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CalculateRouteAsync(ByVal IDStructure As Double, ByVal IDAlarm As Double, ByVal userState As Object)
            If (Me.CalculateRouteOperationCompleted Is Nothing) Then
                Me.CalculateRouteOperationCompleted = AddressOf Me.OnCalculateRouteOperationCompleted
            End If
            ' Returns without waiting for the reply; the result arrives later through
            ' OnCalculateRouteOperationCompleted.
            Me.InvokeAsync("CalculateRoute", New Object() {IDStructure, IDAlarm}, Me.CalculateRouteOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnCalculateRouteOperationCompleted(ByVal arg As Object)
            ' The event field is read when the reply arrives. If no handler is attached at that
            ' moment, the route value is discarded, even if a handler was attached when the call
            ' started.
            If (Not (Me.CalculateRouteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error holds the exception from a failed call, if any. It is passed on instead of
                ' being thrown, so failures surface only in the handler.
                RaiseEvent CalculateRouteCompleted(Me, New CalculateRouteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AssetState", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AssetState(ByVal IDAsset As Double) As String
            ' The state comes back as text. Comparing it to expected values is up to the caller,
            ' which sees whatever casing and spacing the service sent.
            Dim results() As Object = Me.Invoke("AssetState", New Object() {IDAsset})
            ' CType leaves a Nothing result as Nothing, so callers must handle a missing string as
            ' well as an empty one. The same applies to every String result in this class.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AssetStateAsync(ByVal IDAsset As Double)
            ' Forwards with Nothing as userState to the two-argument overload.
            Me.AssetStateAsync(IDAsset, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AssetStateAsync(ByVal IDAsset As Double, ByVal userState As Object)
            If (Me.AssetStateOperationCompleted Is Nothing) Then
                Me.AssetStateOperationCompleted = AddressOf Me.OnAssetStateOperationCompleted
            End If
            ' Replies to overlapping AssetStateAsync calls may arrive in any order, so a handler
            ' should match them by UserState rather than assume they follow the call order.
            Me.InvokeAsync("AssetState", New Object() {IDAsset}, Me.AssetStateOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnAssetStateOperationCompleted(ByVal arg As Object)
            ' Because the check happens at completion time, subscribing after starting
            ' AssetStateAsync but before the reply arrives still delivers it.
            If (Not (Me.AssetStateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AssetStateCompleted(Me, New AssetStateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ClosestSite", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClosestSite(ByVal IDAsset As Double) As String
            ' ClosestSite and ClosestSiteEx take the same IDAsset but are separate SOAP
            ' operations. This one returns a String, while the other returns a Double.
            Dim results() As Object = Me.Invoke("ClosestSite", New Object() {IDAsset})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ClosestSiteAsync(ByVal IDAsset As Double)
            ' Forwards with Nothing as userState, so ClosestSiteCompleted handlers see Nothing in
            ' UserState.
            Me.ClosestSiteAsync(IDAsset, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ClosestSiteAsync(ByVal IDAsset As Double, ByVal userState As Object)
            If (Me.ClosestSiteOperationCompleted Is Nothing) Then
                Me.ClosestSiteOperationCompleted = AddressOf Me.OnClosestSiteOperationCompleted
            End If
            ' Uses the operation name ClosestSite, not ClosestSiteEx. The two async methods differ
            ' only in this name and their delegate, so copying one into the other must change
            ' both.
            Me.InvokeAsync("ClosestSite", New Object() {IDAsset}, Me.ClosestSiteOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnClosestSiteOperationCompleted(ByVal arg As Object)
            If (Not (Me.ClosestSiteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' ClosestSiteCompleted fires with ClosestSiteCompletedEventArgs, a type distinct
                ' from the one ClosestSiteEx uses, because the two result types differ.
                RaiseEvent ClosestSiteCompleted(Me, New ClosestSiteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ClosestSiteEx", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ClosestSiteEx(ByVal IDAsset As Double) As Double
            ' Sent exactly like ClosestSite, with IDAsset alone, but under the ClosestSiteEx
            ' SOAPAction and wrapper element.
            Dim results() As Object = Me.Invoke("ClosestSiteEx", New Object() {IDAsset})
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ClosestSiteExAsync(ByVal IDAsset As Double)
            Me.ClosestSiteExAsync(IDAsset, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ClosestSiteExAsync(ByVal IDAsset As Double, ByVal userState As Object)
            If (Me.ClosestSiteExOperationCompleted Is Nothing) Then
                Me.ClosestSiteExOperationCompleted = AddressOf Me.OnClosestSiteExOperationCompleted
            End If
            ' The name ClosestSiteEx must match the synchronous method, because the base class
            ' finds that method, and its SOAP settings, by this string.
            Me.InvokeAsync("ClosestSiteEx", New Object() {IDAsset}, Me.ClosestSiteExOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnClosestSiteExOperationCompleted(ByVal arg As Object)
            ' Handlers can be added or removed from any thread, so the handler set checked here
            ' may differ from the one present when the call began.
            If (Not (Me.ClosestSiteExCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ClosestSiteExCompleted(Me, New ClosestSiteExCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Panic", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Panic(ByVal HostName As String, ByVal Longitude As Double, ByVal Latitude As Double) As Boolean
            ' Longitude comes before Latitude here and in the signature. Both are Double, so a
            ' call site that swaps them still compiles and reports the wrong position.
            Dim results() As Object = Me.Invoke("Panic", New Object() {HostName, Longitude, Latitude})
            ' CType turns a Nothing result into False, which reads the same as a report the
            ' service did not accept.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub PanicAsync(ByVal HostName As String, ByVal Longitude As Double, ByVal Latitude As Double)
            ' Forwards the three values in order with Nothing as userState. Swapping Longitude and
            ' Latitude here would compile just as silently as at a call site.
            Me.PanicAsync(HostName, Longitude, Latitude, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub PanicAsync(ByVal HostName As String, ByVal Longitude As Double, ByVal Latitude As Double, ByVal userState As Object)
            If (Me.PanicOperationCompleted Is Nothing) Then
                Me.PanicOperationCompleted = AddressOf Me.OnPanicOperationCompleted
            End If
            ' Sends the same three values, in the same order, as the synchronous Panic call:
            ' HostName leads and the two coordinates follow as Doubles.
            Me.InvokeAsync("Panic", New Object() {HostName, Longitude, Latitude}, Me.PanicOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnPanicOperationCompleted(ByVal arg As Object)
            ' When PanicCompleted has no handler, the Boolean reply and any transport error are
            ' both lost. A caller that needs to know whether the report went through must
            ' subscribe first.
            If (Not (Me.PanicCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PanicCompleted(Me, New PanicCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Diligence", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Diligence(ByVal HostName As String, ByVal Awake As Integer, ByVal Passed As Integer) As Boolean
            ' Awake and Passed are both Integer and go out in this order. Swapping them at a call
            ' site compiles and sends each value under the other's name.
            Dim results() As Object = Me.Invoke("Diligence", New Object() {HostName, Awake, Passed})
            ' Invoke has already thrown if the call failed, so reaching this line means the
            ' service answered, whatever the Boolean says.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DiligenceAsync(ByVal HostName As String, ByVal Awake As Integer, ByVal Passed As Integer)
            ' Forwards with Nothing as userState; HostName, Awake and Passed keep their order.
            Me.DiligenceAsync(HostName, Awake, Passed, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DiligenceAsync(ByVal HostName As String, ByVal Awake As Integer, ByVal Passed As Integer, ByVal userState As Object)
            If (Me.DiligenceOperationCompleted Is Nothing) Then
                Me.DiligenceOperationCompleted = AddressOf Me.OnDiligenceOperationCompleted
            End If
            ' Awake and Passed are boxed as Integer and written as xs:int elements after HostName.
            Me.InvokeAsync("Diligence", New Object() {HostName, Awake, Passed}, Me.DiligenceOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnDiligenceOperationCompleted(ByVal arg As Object)
            If (Not (Me.DiligenceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error carries any SoapException or WebException from the call instead of
                ' throwing it, so a DiligenceCompleted handler is the only place a failure shows.
                RaiseEvent DiligenceCompleted(Me, New DiligenceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CalculateETA", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CalculateETA(ByVal IDStructure As Double, ByVal IDHost As Double) As String
            ' IDStructure and IDHost are both Double and are sent in this order, so swapping them
            ' compiles and asks about the wrong pair.
            Dim results() As Object = Me.Invoke("CalculateETA", New Object() {IDStructure, IDHost})
            ' The estimate comes back as text, so the proxy applies no time or number format.
            ' Parsing it is up to the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CalculateETAAsync(ByVal IDStructure As Double, ByVal IDHost As Double)
            Me.CalculateETAAsync(IDStructure, IDHost, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CalculateETAAsync(ByVal IDStructure As Double, ByVal IDHost As Double, ByVal userState As Object)
            If (Me.CalculateETAOperationCompleted Is Nothing) Then
                Me.CalculateETAOperationCompleted = AddressOf Me.OnCalculateETAOperationCompleted
            End If
            ' Uses the same operation name and argument order as the synchronous CalculateETA,
            ' whose attribute supplies the SOAP settings for this call too.
            Me.InvokeAsync("CalculateETA", New Object() {IDStructure, IDHost}, Me.CalculateETAOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnCalculateETAOperationCompleted(ByVal arg As Object)
            If (Not (Me.CalculateETACompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CalculateETACompleted(Me, New CalculateETACompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ceoSubmit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ceoSubmit(ByVal ID As String, ByVal DeviceID As String) As String
            ' ID and DeviceID are both String and go out in this order, so a swap at a call site
            ' compiles and sends each under the other's element name.
            Dim results() As Object = Me.Invoke("ceoSubmit", New Object() {ID, DeviceID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ceoSubmitAsync(ByVal ID As String, ByVal DeviceID As String)
            ' Forwards with Nothing as userState to the overload that sends the request.
            Me.ceoSubmitAsync(ID, DeviceID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ceoSubmitAsync(ByVal ID As String, ByVal DeviceID As String, ByVal userState As Object)
            If (Me.ceoSubmitOperationCompleted Is Nothing) Then
                Me.ceoSubmitOperationCompleted = AddressOf Me.OnceoSubmitOperationCompleted
            End If
            ' Request metadata comes from the ceoSubmit method, so the lowercase operation name
            ' here must stay exactly as written there.
            Me.InvokeAsync("ceoSubmit", New Object() {ID, DeviceID}, Me.ceoSubmitOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnceoSubmitOperationCompleted(ByVal arg As Object)
            If (Not (Me.ceoSubmitCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ceoSubmitCompleted(Me, New ceoSubmitCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/idem", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function idem(ByVal Serial As String, ByVal Barcode As String) As Double
            ' Serial and Barcode are both String and go out in this order; the reply is a Double.
            Dim results() As Object = Me.Invoke("idem", New Object() {Serial, Barcode})
            Return CType(results(0),Double)
        End Function
        
        '''<remarks/>
        Public Overloads Sub idemAsync(ByVal Serial As String, ByVal Barcode As String)
            ' Forwards both strings unchanged with Nothing as userState.
            Me.idemAsync(Serial, Barcode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub idemAsync(ByVal Serial As String, ByVal Barcode As String, ByVal userState As Object)
            If (Me.idemOperationCompleted Is Nothing) Then
                Me.idemOperationCompleted = AddressOf Me.OnidemOperationCompleted
            End If
            ' Uses the name idem exactly as the synchronous method is named, since that method
            ' supplies the SOAPAction and parameter layout.
            Me.InvokeAsync("idem", New Object() {Serial, Barcode}, Me.idemOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnidemOperationCompleted(ByVal arg As Object)
            ' With no idemCompleted handler, the Double reply is discarded here.
            If (Not (Me.idemCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent idemCompleted(Me, New idemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ManageScanner", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ManageScanner(ByVal Device As String, ByVal Reason As String, ByVal Password As String) As String
            ' Device, Reason and Password are sent in this order as element text in the SOAP body,
            ' with no conversion by the proxy.
            Dim results() As Object = Me.Invoke("ManageScanner", New Object() {Device, Reason, Password})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ManageScannerAsync(ByVal Device As String, ByVal Reason As String, ByVal Password As String)
            ' Forwards all three strings unchanged with Nothing as userState.
            Me.ManageScannerAsync(Device, Reason, Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ManageScannerAsync(ByVal Device As String, ByVal Reason As String, ByVal Password As String, ByVal userState As Object)
            If (Me.ManageScannerOperationCompleted Is Nothing) Then
                Me.ManageScannerOperationCompleted = AddressOf Me.OnManageScannerOperationCompleted
            End If
            ' Device, Reason and Password are matched to ManageScanner's parameters by position,
            ' so all three being String gives no compile-time check on their order.
            Me.InvokeAsync("ManageScanner", New Object() {Device, Reason, Password}, Me.ManageScannerOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnManageScannerOperationCompleted(ByVal arg As Object)
            If (Not (Me.ManageScannerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args carry UserState back, which is how a handler tells one
                ' ManageScannerAsync call from another when several run at once.
                RaiseEvent ManageScannerCompleted(Me, New ManageScannerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveVideo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveVideo(ByVal Title As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte, ByVal Extension As String) As Object
            ' Data travels base64-encoded inside the XML body, which grows it by a third. For
            ' example, a 3,000,000-byte video becomes 4,000,000 characters on the wire. The whole
            ' array stays in memory for the duration of the call. The reply is returned as Object,
            ' so callers must check its runtime type before using it.
            Dim results() As Object = Me.Invoke("SaveVideo", New Object() {Title, Data, Extension})
            ' results(0) is whatever the XML serializer produced for the reply element, returned
            ' without any cast.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveVideoAsync(ByVal Title As String, ByVal Data() As Byte, ByVal Extension As String)
            ' Forwards with Nothing as userState. Data is passed on as the same array reference,
            ' not a copy.
            Me.SaveVideoAsync(Title, Data, Extension, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveVideoAsync(ByVal Title As String, ByVal Data() As Byte, ByVal Extension As String, ByVal userState As Object)
            If (Me.SaveVideoOperationCompleted Is Nothing) Then
                Me.SaveVideoOperationCompleted = AddressOf Me.OnSaveVideoOperationCompleted
            End If
            ' The base64 encoding of Data is set by the attribute on SaveVideo's parameter, so
            ' this asynchronous call encodes the bytes the same way without an attribute of its
            ' own.
            Me.InvokeAsync("SaveVideo", New Object() {Title, Data, Extension}, Me.SaveVideoOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnSaveVideoOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveVideoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the untyped SaveVideo reply at index 0, as in the synchronous
                ' call.
                RaiseEvent SaveVideoCompleted(Me, New SaveVideoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveDocument", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveDocument(ByVal Title As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte, ByVal Extension As String, ByVal IDPerson As Double, ByVal IDTask As Double, ByVal IDEvent As Double, ByVal IDDocumentType As Double) As Object
            ' These seven values must stay in the order of SaveDocument's parameters, because
            ' Invoke pairs them with the parameters by position, not by name. The four Double
            ' identifiers share a type, so swapping IDTask and IDEvent at a call site compiles and
            ' sends the wrong links.
            Dim results() As Object = Me.Invoke("SaveDocument", New Object() {Title, Data, Extension, IDPerson, IDTask, IDEvent, IDDocumentType})
            ' The reply is returned as Object with no cast, just as for SaveVideo.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveDocumentAsync(ByVal Title As String, ByVal Data() As Byte, ByVal Extension As String, ByVal IDPerson As Double, ByVal IDTask As Double, ByVal IDEvent As Double, ByVal IDDocumentType As Double)
            ' Forwards all seven values in order with Nothing as userState. This is a second place
            ' where swapping two of the Double identifiers would compile.
            Me.SaveDocumentAsync(Title, Data, Extension, IDPerson, IDTask, IDEvent, IDDocumentType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveDocumentAsync(ByVal Title As String, ByVal Data() As Byte, ByVal Extension As String, ByVal IDPerson As Double, ByVal IDTask As Double, ByVal IDEvent As Double, ByVal IDDocumentType As Double, ByVal userState As Object)
            If (Me.SaveDocumentOperationCompleted Is Nothing) Then
                Me.SaveDocumentOperationCompleted = AddressOf Me.OnSaveDocumentOperationCompleted
            End If
            ' The array here must list the same values in the same order as the synchronous
            ' SaveDocument call, because both calls are matched against that method's parameters.
            Me.InvokeAsync("SaveDocument", New Object() {Title, Data, Extension, IDPerson, IDTask, IDEvent, IDDocumentType}, Me.SaveDocumentOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnSaveDocumentOperationCompleted(ByVal arg As Object)
            ' Without a SaveDocumentCompleted handler, an upload that failed on the server or on
            ' the wire leaves no trace once the reply is dropped here.
            If (Not (Me.SaveDocumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveDocumentCompleted(Me, New SaveDocumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ManageScan", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ManageScan(ByVal IDAsset As String, ByVal Barcode As String, ByVal Qty As String, ByVal Reason As String, ByVal Bin As String, ByVal Password As String) As String
            ' Every argument here, Qty included, is a String, so the client does no numeric
            ' conversion. The text reaches the service as the caller formatted it, and "1,5" and
            ' "1.5" arrive as different values.
            Dim results() As Object = Me.Invoke("ManageScan", New Object() {IDAsset, Barcode, Qty, Reason, Bin, Password})
            ' Returns the reply text as deserialized. Every input was text too, so nothing on this
            ' path converts a number.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ManageScanAsync(ByVal IDAsset As String, ByVal Barcode As String, ByVal Qty As String, ByVal Reason As String, ByVal Bin As String, ByVal Password As String)
            ' Forwards all six strings in order with Nothing as userState.
            Me.ManageScanAsync(IDAsset, Barcode, Qty, Reason, Bin, Password, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ManageScanAsync(ByVal IDAsset As String, ByVal Barcode As String, ByVal Qty As String, ByVal Reason As String, ByVal Bin As String, ByVal Password As String, ByVal userState As Object)
            If (Me.ManageScanOperationCompleted Is Nothing) Then
                Me.ManageScanOperationCompleted = AddressOf Me.OnManageScanOperationCompleted
            End If
            ' The six String arguments are matched by position to ManageScan's parameters.
            ' Reordering them here without changing the synchronous method sends each value under
            ' another parameter's name.
            Me.InvokeAsync("ManageScan", New Object() {IDAsset, Barcode, Qty, Reason, Bin, Password}, Me.ManageScanOperationCompleted, userState)
        End Sub
        
        '''<remarks/>
        Private Sub OnManageScanOperationCompleted(ByVal arg As Object)
            ' Checked when the reply arrives, so a handler attached after ManageScanAsync started
            ' still receives the result.
            If (Not (Me.ManageScanCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler gets Me as sender, plus the reply, error, cancel flag and userState
                ' of this one call.
                RaiseEvent ManageScanCompleted(Me, New ManageScanCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
