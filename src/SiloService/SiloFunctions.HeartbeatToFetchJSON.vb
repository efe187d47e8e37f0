Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SiloService
    
    Partial Public Class SiloFunctions
        Inherits SoapHttpClientProtocol
        
        ''' <summary>
        ''' The SOAP action and namespaces must match the service's contract exactly. With wrapped
        ''' literal style, the parameter name becomes the request element name, so renaming IDAsset
        ''' changes the message.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Heartbeat", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Heartbeat(ByVal IDAsset As Double) As String
            ' Invoke returns the response parts in order, and the declared return value is element
            ' 0. If the service returns no value, the cast yields Nothing.
            Dim results() As Object = Me.Invoke("Heartbeat", New Object() {IDAsset})
            ' Invoke deserializes the reply against the String return type declared on Heartbeat,
            ' so results(0) is already a String or Nothing and CType only changes its static type.
            ' A SOAP fault from the server is thrown as an exception out of Invoke, so this line
            ' never runs for a failed call.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts a Heartbeat request and returns without waiting for the reply. The outcome
        ''' reaches callers only through the HeartbeatCompleted event, never as a return value.
        ''' </summary>
        Public Overloads Sub HeartbeatAsync(ByVal IDAsset As Double)
            ' Passes Nothing as userState, so handlers cannot tell overlapping calls apart.
            Me.HeartbeatAsync(IDAsset, Nothing)
        End Sub
        
        ''' <summary>
        ''' IDAsset goes into the parameter array as a Double and is serialized as a number. A
        ''' fractional value such as 12.5 is sent as 12.5, and a whole value such as 7 is sent as 7,
        ''' with no rounding in this proxy.
        ''' </summary>
        Public Overloads Sub HeartbeatAsync(ByVal IDAsset As Double, ByVal userState As Object)
            ' Created lazily so each proxy keeps one delegate for all Heartbeat async calls.
            If (Me.HeartbeatOperationCompleted Is Nothing) Then
                Me.HeartbeatOperationCompleted = AddressOf Me.OnHeartbeatOperationCompleted
            End If
            ' The operation name string must equal the name of the method that carries the
            ' SoapDocumentMethod attribute. The protocol looks that method up by name on this
            ' class to find the action and message layout, so renaming Heartbeat means changing
            ' this string and the one passed to Invoke together.
            Me.InvokeAsync("Heartbeat", New Object() {IDAsset}, Me.HeartbeatOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished Heartbeat request, whether it succeeded, failed or was
        ''' cancelled. It only repackages the protocol's completion data into the typed event
        ''' arguments.
        ''' </summary>
        Private Sub OnHeartbeatOperationCompleted(ByVal arg As Object)
            ' The hidden event field is Nothing when no handler is attached. The response is then
            ' dropped without being unwrapped, so an error from the call is never surfaced.
            If (Not (Me.HeartbeatCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes the completion callback an InvokeCompletedEventArgs, so this
                ' cast holds for any call started through this proxy.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the same object array the synchronous Invoke would return, so element
                ' 0 holds the string reply. The whole array is handed to
                ' HeartbeatCompletedEventArgs together with Error, Cancelled and UserState.
                RaiseEvent HeartbeatCompleted(Me, New HeartbeatCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wrapped literal layout as Heartbeat. The request element is ActiveViewDevice with
        ''' one child named Serial, and no check on Serial is made before it is passed to the
        ''' serializer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActiveViewDevice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActiveViewDevice(ByVal Serial As String) As String
            ' Serial is the only entry in the array, matching the single declared parameter. The
            ' count and order here must stay in step with the signature, because the serializer
            ' pairs each array slot with the parameter at the same position.
            Dim results() As Object = Me.Invoke("ActiveViewDevice", New Object() {Serial})
            ' This return value has no XmlElement attribute, unlike the functions from
            ' ActiveViewPersonGet onward, so the response element name comes from the default
            ' mapping for wrapped methods.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the two-argument overload. Callers who need to match each reply to its
        ''' request must call that overload and supply their own token.
        ''' </summary>
        Public Overloads Sub ActiveViewDeviceAsync(ByVal Serial As String)
            Me.ActiveViewDeviceAsync(Serial, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the request without blocking. The string result reaches callers only through
        ''' ActiveViewDeviceCompleted.
        ''' </summary>
        Public Overloads Sub ActiveViewDeviceAsync(ByVal Serial As String, ByVal userState As Object)
            If (Me.ActiveViewDeviceOperationCompleted Is Nothing) Then
                Me.ActiveViewDeviceOperationCompleted = AddressOf Me.OnActiveViewDeviceOperationCompleted
            End If
            ' The delegate passed here is the cached field, not a fresh AddressOf, so every
            ' completion for this operation is routed through
            ' OnActiveViewDeviceOperationCompleted.
            Me.InvokeAsync("ActiveViewDevice", New Object() {Serial}, Me.ActiveViewDeviceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the protocol with an InvokeCompletedEventArgs for each ActiveViewDevice
        ''' request started through ActiveViewDeviceAsync.
        ''' </summary>
        Private Sub OnActiveViewDeviceOperationCompleted(ByVal arg As Object)
            ' As with Heartbeat, a completion with no subscribers is discarded without inspecting
            ' its result or error.
            If (Not (Me.ActiveViewDeviceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Nothing is checked here. A failed or cancelled call still raises the event, with
                ' the exception in Error and Cancelled set as the protocol reported it.
                RaiseEvent ActiveViewDeviceCompleted(Me, New ActiveViewDeviceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The six string parameters are sent as six sibling child elements in declaration order,
        ''' named Serial, Name, Surname, ID, Cell and Mail, inside one ActiveViewPersonRegister
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActiveViewPersonRegister", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActiveViewPersonRegister(ByVal Serial As String, ByVal Name As String, ByVal Surname As String, ByVal ID As String, ByVal Cell As String, ByVal Mail As String) As String
            ' The array order must follow the parameter list, because each value is serialized
            ' under the matching parameter's element name.
            Dim results() As Object = Me.Invoke("ActiveViewPersonRegister", New Object() {Serial, Name, Surname, ID, Cell, Mail})
            ' The reply is a single string, and any structure inside it is left to the caller to
            ' parse. If the response carries no result value, the cast yields Nothing rather than
            ' throwing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes all six values through unchanged, plus a Nothing user state, to the
        ''' seven-argument overload.
        ''' </summary>
        Public Overloads Sub ActiveViewPersonRegisterAsync(ByVal Serial As String, ByVal Name As String, ByVal Surname As String, ByVal ID As String, ByVal Cell As String, ByVal Mail As String)
            Me.ActiveViewPersonRegisterAsync(Serial, Name, Surname, ID, Cell, Mail, Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same six values in the same order as the synchronous call. Both arrays are
        ''' matched against the one SoapDocumentMethod declaration on ActiveViewPersonRegister, so
        ''' they must not drift apart.
        ''' </summary>
        Public Overloads Sub ActiveViewPersonRegisterAsync(ByVal Serial As String, ByVal Name As String, ByVal Surname As String, ByVal ID As String, ByVal Cell As String, ByVal Mail As String, ByVal userState As Object)
            If (Me.ActiveViewPersonRegisterOperationCompleted Is Nothing) Then
                Me.ActiveViewPersonRegisterOperationCompleted = AddressOf Me.OnActiveViewPersonRegisterOperationCompleted
            End If
            ' Returns at once. A second call made before the first completes starts another
            ' request that shares the same completion delegate and the same event.
            Me.InvokeAsync("ActiveViewPersonRegister", New Object() {Serial, Name, Surname, ID, Cell, Mail}, Me.ActiveViewPersonRegisterOperationCompleted, userState)
        End Sub
        
        Private Sub OnActiveViewPersonRegisterOperationCompleted(ByVal arg As Object)
            If (Not (Me.ActiveViewPersonRegisterCompletedEvent) Is Nothing) Then
                ' With Option Strict Off, CType on a reference type is still a checked conversion.
                ' An argument of any other type raises InvalidCastException rather than yielding
                ' Nothing.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ActiveViewPersonRegisterCompleted(Me, New ActiveViewPersonRegisterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' From here on, each function tags its return value with an XmlElement attribute that
        ''' names the response child, here ActiveViewPersonGetResult. That name, the SOAP action and
        ''' the Invoke string are separate literals, and each must match the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActiveViewPersonGet", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActiveViewPersonGet(ByVal IDPerson As String) As <System.Xml.Serialization.XmlElementAttribute("ActiveViewPersonGetResult")> String
            ' IDPerson travels as a string element, so no numeric formatting is applied. In
            ' Heartbeat, by contrast, the Double IDAsset is serialized as a number.
            Dim results() As Object = Me.Invoke("ActiveViewPersonGet", New Object() {IDPerson})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ActiveViewPersonGetAsync(ByVal IDPerson As String)
            Me.ActiveViewPersonGetAsync(IDPerson, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other operations. The user state is carried through untouched and
        ''' comes back on the ActiveViewPersonGetCompleted arguments.
        ''' </summary>
        Public Overloads Sub ActiveViewPersonGetAsync(ByVal IDPerson As String, ByVal userState As Object)
            If (Me.ActiveViewPersonGetOperationCompleted Is Nothing) Then
                Me.ActiveViewPersonGetOperationCompleted = AddressOf Me.OnActiveViewPersonGetOperationCompleted
            End If
            Me.InvokeAsync("ActiveViewPersonGet", New Object() {IDPerson}, Me.ActiveViewPersonGetOperationCompleted, userState)
        End Sub
        
        Private Sub OnActiveViewPersonGetOperationCompleted(ByVal arg As Object)
            ' If no handler is attached to ActiveViewPersonGetCompleted, the reply, including any
            ' error, is dropped without being examined.
            If (Not (Me.ActiveViewPersonGetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ActiveViewPersonGetCompleted(Me, New ActiveViewPersonGetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Differs from ActiveViewAlert below by a single letter. The two map to separate SOAP
        ''' actions, completion fields and events, so calling one in place of the other reaches a
        ''' different server operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActiveViewAlerts", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActiveViewAlerts(ByVal Serial As String) As <System.Xml.Serialization.XmlElementAttribute("ActiveViewAlertsResult")> String
            ' The single Serial value fills the one slot of the array and is sent under the
            ' element name Serial.
            Dim results() As Object = Me.Invoke("ActiveViewAlerts", New Object() {Serial})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ActiveViewAlertsAsync(ByVal Serial As String)
            Me.ActiveViewAlertsAsync(Serial, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily sets the ActiveViewAlertsOperationCompleted field on first use, then starts the
        ''' request. Every later call reuses that delegate.
        ''' </summary>
        Public Overloads Sub ActiveViewAlertsAsync(ByVal Serial As String, ByVal userState As Object)
            If (Me.ActiveViewAlertsOperationCompleted Is Nothing) Then
                Me.ActiveViewAlertsOperationCompleted = AddressOf Me.OnActiveViewAlertsOperationCompleted
            End If
            Me.InvokeAsync("ActiveViewAlerts", New Object() {Serial}, Me.ActiveViewAlertsOperationCompleted, userState)
        End Sub
        
        Private Sub OnActiveViewAlertsOperationCompleted(ByVal arg As Object)
            If (Not (Me.ActiveViewAlertsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied from the protocol's arguments
                ' into ActiveViewAlertsCompletedEventArgs in that order, the same order every
                ' typed completion uses in this class.
                RaiseEvent ActiveViewAlertsCompleted(Me, New ActiveViewAlertsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a Serial like ActiveViewDevice and ActiveViewAlerts. The reply element is
        ''' ActiveViewReportSitesResult, fixed by the attribute on the return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActiveViewReportSites", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActiveViewReportSites(ByVal Serial As String) As <System.Xml.Serialization.XmlElementAttribute("ActiveViewReportSitesResult")> String
            Dim results() As Object = Me.Invoke("ActiveViewReportSites", New Object() {Serial})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ActiveViewReportSitesAsync(ByVal Serial As String)
            Me.ActiveViewReportSitesAsync(Serial, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts ActiveViewReportSites without blocking. The result arrives through
        ''' ActiveViewReportSitesCompleted on the handler cached in
        ''' ActiveViewReportSitesOperationCompleted.
        ''' </summary>
        Public Overloads Sub ActiveViewReportSitesAsync(ByVal Serial As String, ByVal userState As Object)
            If (Me.ActiveViewReportSitesOperationCompleted Is Nothing) Then
                Me.ActiveViewReportSitesOperationCompleted = AddressOf Me.OnActiveViewReportSitesOperationCompleted
            End If
            Me.InvokeAsync("ActiveViewReportSites", New Object() {Serial}, Me.ActiveViewReportSitesOperationCompleted, userState)
        End Sub
        
        Private Sub OnActiveViewReportSitesOperationCompleted(ByVal arg As Object)
            If (Not (Me.ActiveViewReportSitesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ActiveViewReportSitesCompleted(Me, New ActiveViewReportSitesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' IDAlert is a string identifier for a single item, in contrast to the Serial taken by
        ''' ActiveViewAlerts above. It is sent under the element name IDAlert.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActiveViewAlert", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActiveViewAlert(ByVal IDAlert As String) As <System.Xml.Serialization.XmlElementAttribute("ActiveViewAlertResult")> String
            Dim results() As Object = Me.Invoke("ActiveViewAlert", New Object() {IDAlert})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ActiveViewAlertAsync(ByVal IDAlert As String)
            Me.ActiveViewAlertAsync(IDAlert, Nothing)
        End Sub
        
        ''' <summary>
        ''' Overlapping ActiveViewAlert calls all complete through the same event. Only the
        ''' userState passed here tells one result from another.
        ''' </summary>
        Public Overloads Sub ActiveViewAlertAsync(ByVal IDAlert As String, ByVal userState As Object)
            If (Me.ActiveViewAlertOperationCompleted Is Nothing) Then
                Me.ActiveViewAlertOperationCompleted = AddressOf Me.OnActiveViewAlertOperationCompleted
            End If
            Me.InvokeAsync("ActiveViewAlert", New Object() {IDAlert}, Me.ActiveViewAlertOperationCompleted, userState)
        End Sub
        
        Private Sub OnActiveViewAlertOperationCompleted(ByVal arg As Object)
            If (Not (Me.ActiveViewAlertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ActiveViewAlertCompleted(Me, New ActiveViewAlertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action, the Invoke string, the result element and every member tied to this
        ''' operation all share the spelling ActiveViewSupporSites. The server matches that exact
        ''' text, so the spellings must be kept identical.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActiveViewSupporSites", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActiveViewSupporSites(ByVal Serial As String) As <System.Xml.Serialization.XmlElementAttribute("ActiveViewSupporSitesResult")> String
            Dim results() As Object = Me.Invoke("ActiveViewSupporSites", New Object() {Serial})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ActiveViewSupporSitesAsync(ByVal Serial As String)
            Me.ActiveViewSupporSitesAsync(Serial, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the request and returns immediately. ActiveViewSupporSitesCompleted reports the
        ''' result, an error or a cancellation.
        ''' </summary>
        Public Overloads Sub ActiveViewSupporSitesAsync(ByVal Serial As String, ByVal userState As Object)
            If (Me.ActiveViewSupporSitesOperationCompleted Is Nothing) Then
                Me.ActiveViewSupporSitesOperationCompleted = AddressOf Me.OnActiveViewSupporSitesOperationCompleted
            End If
            Me.InvokeAsync("ActiveViewSupporSites", New Object() {Serial}, Me.ActiveViewSupporSitesOperationCompleted, userState)
        End Sub
        
        Private Sub OnActiveViewSupporSitesOperationCompleted(ByVal arg As Object)
            If (Not (Me.ActiveViewSupporSitesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ActiveViewSupporSitesCompleted(Me, New ActiveViewSupporSitesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter here is Site rather than Serial, so the request child element is named
        ''' Site. The name must stay as it is for the server to bind the value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActiveViewSupporAssets", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActiveViewSupporAssets(ByVal Site As String) As <System.Xml.Serialization.XmlElementAttribute("ActiveViewSupporAssetsResult")> String
            Dim results() As Object = Me.Invoke("ActiveViewSupporAssets", New Object() {Site})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ActiveViewSupporAssetsAsync(ByVal Site As String)
            Me.ActiveViewSupporAssetsAsync(Site, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate setup as the other operations, using the
        ''' ActiveViewSupporAssetsOperationCompleted field, which no other operation touches.
        ''' </summary>
        Public Overloads Sub ActiveViewSupporAssetsAsync(ByVal Site As String, ByVal userState As Object)
            If (Me.ActiveViewSupporAssetsOperationCompleted Is Nothing) Then
                Me.ActiveViewSupporAssetsOperationCompleted = AddressOf Me.OnActiveViewSupporAssetsOperationCompleted
            End If
            Me.InvokeAsync("ActiveViewSupporAssets", New Object() {Site}, Me.ActiveViewSupporAssetsOperationCompleted, userState)
        End Sub
        
        Private Sub OnActiveViewSupporAssetsOperationCompleted(ByVal arg As Object)
            If (Not (Me.ActiveViewSupporAssetsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ActiveViewSupporAssetsCompleted(Me, New ActiveViewSupporAssetsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no parameters. The request body is an empty ActiveViewSupportFaultTypes wrapper
        ''' element, and the reply is a single string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActiveViewSupportFaultTypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActiveViewSupportFaultTypes() As <System.Xml.Serialization.XmlElementAttribute("ActiveViewSupportFaultTypesResult")> String
            ' New Object(-1) {} declares an array whose upper bound is -1, which means zero
            ' elements. That matches a method with no parameters, and Invoke still returns a
            ' one-element result array holding the reply.
            Dim results() As Object = Me.Invoke("ActiveViewSupportFaultTypes", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ActiveViewSupportFaultTypesAsync()
            Me.ActiveViewSupportFaultTypesAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The only argument is the user state. Passing Nothing, as the parameterless overload
        ''' does, is allowed and comes back as Nothing in UserState.
        ''' </summary>
        Public Overloads Sub ActiveViewSupportFaultTypesAsync(ByVal userState As Object)
            If (Me.ActiveViewSupportFaultTypesOperationCompleted Is Nothing) Then
                Me.ActiveViewSupportFaultTypesOperationCompleted = AddressOf Me.OnActiveViewSupportFaultTypesOperationCompleted
            End If
            ' Again an empty parameter array, of length 0 for the same reason as in the
            ' synchronous call.
            Me.InvokeAsync("ActiveViewSupportFaultTypes", New Object(-1) {}, Me.ActiveViewSupportFaultTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnActiveViewSupportFaultTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.ActiveViewSupportFaultTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ActiveViewSupportFaultTypesCompleted(Me, New ActiveViewSupportFaultTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Asset and FaultType are sent as two string elements in that order. A fault type value
        ''' would typically come from the string returned by ActiveViewSupportFaultTypes, but
        ''' nothing here enforces that.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActiveViewSupportRegister", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActiveViewSupportRegister(ByVal Asset As String, ByVal FaultType As String) As <System.Xml.Serialization.XmlElementAttribute("ActiveViewSupportRegisterResult")> String
            ' The array order Asset then FaultType must match the signature. Swapping them would
            ' still compile and serialize, but each value would go out under the other's element
            ' name.
            Dim results() As Object = Me.Invoke("ActiveViewSupportRegister", New Object() {Asset, FaultType})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ActiveViewSupportRegisterAsync(ByVal Asset As String, ByVal FaultType As String)
            Me.ActiveViewSupportRegisterAsync(Asset, FaultType, Nothing)
        End Sub
        
        ''' <summary>
        ''' The result of the registration arrives only through ActiveViewSupportRegisterCompleted.
        ''' If no handler is attached, the outcome is never seen.
        ''' </summary>
        Public Overloads Sub ActiveViewSupportRegisterAsync(ByVal Asset As String, ByVal FaultType As String, ByVal userState As Object)
            If (Me.ActiveViewSupportRegisterOperationCompleted Is Nothing) Then
                Me.ActiveViewSupportRegisterOperationCompleted = AddressOf Me.OnActiveViewSupportRegisterOperationCompleted
            End If
            Me.InvokeAsync("ActiveViewSupportRegister", New Object() {Asset, FaultType}, Me.ActiveViewSupportRegisterOperationCompleted, userState)
        End Sub
        
        Private Sub OnActiveViewSupportRegisterOperationCompleted(ByVal arg As Object)
            If (Not (Me.ActiveViewSupportRegisterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ActiveViewSupportRegisterCompleted(Me, New ActiveViewSupportRegisterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Serial and Password are sent as two ordinary string elements in the request body. The
        ''' proxy adds nothing to them and does not inspect them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Notifications", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Notifications(ByVal Serial As String, ByVal Password As String) As <System.Xml.Serialization.XmlElementAttribute("NotificationsResult")> String
            ' Two-element array in the order Serial, Password, matching the declared parameters
            ' one for one.
            Dim results() As Object = Me.Invoke("Notifications", New Object() {Serial, Password})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub NotificationsAsync(ByVal Serial As String, ByVal Password As String)
            Me.NotificationsAsync(Serial, Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts Notifications asynchronously. The reply string comes back through
        ''' NotificationsCompleted, keyed by the userState given here.
        ''' </summary>
        Public Overloads Sub NotificationsAsync(ByVal Serial As String, ByVal Password As String, ByVal userState As Object)
            If (Me.NotificationsOperationCompleted Is Nothing) Then
                Me.NotificationsOperationCompleted = AddressOf Me.OnNotificationsOperationCompleted
            End If
            Me.InvokeAsync("Notifications", New Object() {Serial, Password}, Me.NotificationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnNotificationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.NotificationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NotificationsCompleted(Me, New NotificationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Declared as a Sub, so the service operation has no result element. Only success or
        ''' failure matters to callers.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/NotificationsClear", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub NotificationsClear(ByVal Serial As String, ByVal IDNotify As String, ByVal Password As String)
            ' The array returned by Invoke is ignored, because there is no result to read. The
            ' call still blocks until the response arrives, and a SOAP fault still comes out as an
            ' exception.
            Me.Invoke("NotificationsClear", New Object() {Serial, IDNotify, Password})
        End Sub
        
        Public Overloads Sub NotificationsClearAsync(ByVal Serial As String, ByVal IDNotify As String, ByVal Password As String)
            Me.NotificationsClearAsync(Serial, IDNotify, Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Three values in the order Serial, IDNotify, Password, matching the synchronous
        ''' NotificationsClear, followed by the user state.
        ''' </summary>
        Public Overloads Sub NotificationsClearAsync(ByVal Serial As String, ByVal IDNotify As String, ByVal Password As String, ByVal userState As Object)
            If (Me.NotificationsClearOperationCompleted Is Nothing) Then
                Me.NotificationsClearOperationCompleted = AddressOf Me.OnNotificationsClearOperationCompleted
            End If
            Me.InvokeAsync("NotificationsClear", New Object() {Serial, IDNotify, Password}, Me.NotificationsClearOperationCompleted, userState)
        End Sub
        
        Private Sub OnNotificationsClearOperationCompleted(ByVal arg As Object)
            If (Not (Me.NotificationsClearCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses the base AsyncCompletedEventArgs because there is no reply value.
                ' invokeArgs.Results is not passed on, and handlers get only Error, Cancelled and
                ' UserState.
                RaiseEvent NotificationsClearCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One string parameter named Protocol. The reply is read from the FetchStageResult
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FetchStage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FetchStage(ByVal Protocol As String) As <System.Xml.Serialization.XmlElementAttribute("FetchStageResult")> String
            Dim results() As Object = Me.Invoke("FetchStage", New Object() {Protocol})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FetchStageAsync(ByVal Protocol As String)
            Me.FetchStageAsync(Protocol, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same async shape as the others. The completion is routed through the delegate held in
        ''' FetchStageOperationCompleted.
        ''' </summary>
        Public Overloads Sub FetchStageAsync(ByVal Protocol As String, ByVal userState As Object)
            If (Me.FetchStageOperationCompleted Is Nothing) Then
                Me.FetchStageOperationCompleted = AddressOf Me.OnFetchStageOperationCompleted
            End If
            Me.InvokeAsync("FetchStage", New Object() {Protocol}, Me.FetchStageOperationCompleted, userState)
        End Sub
        
        Private Sub OnFetchStageOperationCompleted(ByVal arg As Object)
            If (Not (Me.FetchStageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FetchStageCompleted(Me, New FetchStageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mixed types: IMEI, LogDate and Payload are strings, while Longitude, Latitude and Speed
        ''' are Doubles serialized as numbers. LogDate is passed as text, so this proxy performs no
        ''' date parsing or time zone conversion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Teltonika", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Teltonika(ByVal IMEI As String, ByVal LogDate As String, ByVal Longitude As Double, ByVal Latitude As Double, ByVal Speed As Double, ByVal Payload As String) As <System.Xml.Serialization.XmlElementAttribute("TeltonikaResult")> String
            ' Array slots are paired with parameters by position. If the Longitude and Latitude
            ' entries were exchanged, a position with Longitude 18.4 and Latitude -33.9 would
            ' arrive with Longitude -33.9 and Latitude 18.4, with no error raised.
            Dim results() As Object = Me.Invoke("Teltonika", New Object() {IMEI, LogDate, Longitude, Latitude, Speed, Payload})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TeltonikaAsync(ByVal IMEI As String, ByVal LogDate As String, ByVal Longitude As Double, ByVal Latitude As Double, ByVal Speed As Double, ByVal Payload As String)
            Me.TeltonikaAsync(IMEI, LogDate, Longitude, Latitude, Speed, Payload, Nothing)
        End Sub
        
        ''' <summary>
        ''' All six values are passed on in the same order as in the synchronous call, so the async
        ''' request body is identical to the one Invoke would send.
        ''' </summary>
        Public Overloads Sub TeltonikaAsync(ByVal IMEI As String, ByVal LogDate As String, ByVal Longitude As Double, ByVal Latitude As Double, ByVal Speed As Double, ByVal Payload As String, ByVal userState As Object)
            If (Me.TeltonikaOperationCompleted Is Nothing) Then
                Me.TeltonikaOperationCompleted = AddressOf Me.OnTeltonikaOperationCompleted
            End If
            Me.InvokeAsync("Teltonika", New Object() {IMEI, LogDate, Longitude, Latitude, Speed, Payload}, Me.TeltonikaOperationCompleted, userState)
        End Sub
        
        Private Sub OnTeltonikaOperationCompleted(ByVal arg As Object)
            If (Not (Me.TeltonikaCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TeltonikaCompleted(Me, New TeltonikaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' IDClient is a Double, so a whole-number ID such as 42 is written as 42 in the request.
        ''' sModule is sent under the element name sModule exactly as spelled.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckLicense", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckLicense(ByVal IDClient As Double, ByVal sModule As String) As <System.Xml.Serialization.XmlElementAttribute("CheckLicenseResult")> String
            Dim results() As Object = Me.Invoke("CheckLicense", New Object() {IDClient, sModule})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CheckLicenseAsync(ByVal IDClient As Double, ByVal sModule As String)
            Me.CheckLicenseAsync(IDClient, sModule, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts CheckLicense without blocking. The string reply reaches callers through
        ''' CheckLicenseCompleted.
        ''' </summary>
        Public Overloads Sub CheckLicenseAsync(ByVal IDClient As Double, ByVal sModule As String, ByVal userState As Object)
            If (Me.CheckLicenseOperationCompleted Is Nothing) Then
                Me.CheckLicenseOperationCompleted = AddressOf Me.OnCheckLicenseOperationCompleted
            End If
            Me.InvokeAsync("CheckLicense", New Object() {IDClient, sModule}, Me.CheckLicenseOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckLicenseOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckLicenseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckLicenseCompleted(Me, New CheckLicenseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends four values: FilePath, ReportParameters and Format as strings and IDUser as a
        ''' Double. The proxy never examines the content of ReportParameters or Format.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ViewReport", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ViewReport(ByVal FilePath As String, ByVal ReportParameters As String, ByVal IDUser As Double, ByVal Format As String) As <System.Xml.Serialization.XmlElementAttribute("ViewReportResult")> String
            ' The position of IDUser, third in the array, must match its place in the signature,
            ' because the serializer expects a number at that position.
            Dim results() As Object = Me.Invoke("ViewReport", New Object() {FilePath, ReportParameters, IDUser, Format})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ViewReportAsync(ByVal FilePath As String, ByVal ReportParameters As String, ByVal IDUser As Double, ByVal Format As String)
            Me.ViewReportAsync(FilePath, ReportParameters, IDUser, Format, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same four values plus the user state. The reply arrives through ViewReportCompleted.
        ''' </summary>
        Public Overloads Sub ViewReportAsync(ByVal FilePath As String, ByVal ReportParameters As String, ByVal IDUser As Double, ByVal Format As String, ByVal userState As Object)
            If (Me.ViewReportOperationCompleted Is Nothing) Then
                Me.ViewReportOperationCompleted = AddressOf Me.OnViewReportOperationCompleted
            End If
            Me.InvokeAsync("ViewReport", New Object() {FilePath, ReportParameters, IDUser, Format}, Me.ViewReportOperationCompleted, userState)
        End Sub
        
        Private Sub OnViewReportOperationCompleted(ByVal arg As Object)
            If (Not (Me.ViewReportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ViewReportCompleted(Me, New ViewReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no parameters and returns one string from the xTestDatabaseResult element, so it
        ''' can be called with nothing set up beyond the proxy itself.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/xTestDatabase", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function xTestDatabase() As <System.Xml.Serialization.XmlElementAttribute("xTestDatabaseResult")> String
            ' An empty parameter array again, since New Object(-1) {} has length 0.
            Dim results() As Object = Me.Invoke("xTestDatabase", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub xTestDatabaseAsync()
            Me.xTestDatabaseAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' The user state is the only input. A caller can pass any object to recognize this
        ''' completion in xTestDatabaseCompleted.
        ''' </summary>
        Public Overloads Sub xTestDatabaseAsync(ByVal userState As Object)
            If (Me.xTestDatabaseOperationCompleted Is Nothing) Then
                Me.xTestDatabaseOperationCompleted = AddressOf Me.OnxTestDatabaseOperationCompleted
            End If
            Me.InvokeAsync("xTestDatabase", New Object(-1) {}, Me.xTestDatabaseOperationCompleted, userState)
        End Sub
        
        Private Sub OnxTestDatabaseOperationCompleted(ByVal arg As Object)
            If (Not (Me.xTestDatabaseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent xTestDatabaseCompleted(Me, New xTestDatabaseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' FetchRecords and FetchJSON both take a single string element named SQL. In this proxy
        ''' they differ only in the operation name, the SOAP action and the result element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FetchRecords", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FetchRecords(ByVal SQL As String) As <System.Xml.Serialization.XmlElementAttribute("FetchRecordsResult")> String
            ' The SQL text is placed in the array as given, with no changes in this proxy apart
            ' from the XML encoding the serializer applies when it writes the element.
            Dim results() As Object = Me.Invoke("FetchRecords", New Object() {SQL})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub FetchRecordsAsync(ByVal SQL As String)
            Me.FetchRecordsAsync(SQL, Nothing)
        End Sub
        
        ''' <summary>
        ''' Routes completions through OnFetchRecordsOperationCompleted through the cached
        ''' FetchRecordsOperationCompleted delegate. The reply string is carried in the Results
        ''' array of the raised event's arguments.
        ''' </summary>
        Public Overloads Sub FetchRecordsAsync(ByVal SQL As String, ByVal userState As Object)
            If (Me.FetchRecordsOperationCompleted Is Nothing) Then
                Me.FetchRecordsOperationCompleted = AddressOf Me.OnFetchRecordsOperationCompleted
            End If
            Me.InvokeAsync("FetchRecords", New Object() {SQL}, Me.FetchRecordsOperationCompleted, userState)
        End Sub
        
        Private Sub OnFetchRecordsOperationCompleted(ByVal arg As Object)
            If (Not (Me.FetchRecordsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent FetchRecordsCompleted(Me, New FetchRecordsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The reply is read from FetchJSONResult as a plain string. Whatever format the text
        ''' inside it uses is passed to the caller without being parsed here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/FetchJSON", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function FetchJSON(ByVal SQL As String) As <System.Xml.Serialization.XmlElementAttribute("FetchJSONResult")> String
            ' One-element array holding SQL, matching the single declared parameter of FetchJSON.
            Dim results() As Object = Me.Invoke("FetchJSON", New Object() {SQL})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state to the two-argument overload below.
        ''' </summary>
        Public Overloads Sub FetchJSONAsync(ByVal SQL As String)
            Me.FetchJSONAsync(SQL, Nothing)
        End Sub
        
        Public Overloads Sub FetchJSONAsync(ByVal SQL As String, ByVal userState As Object)
            If (Me.FetchJSONOperationCompleted Is Nothing) Then
                ' The callback delegate is created on the first asynchronous call and reused for
                ' every later one. Every completion for this operation therefore goes through the
                ' same handler.
                Me.FetchJSONOperationCompleted = AddressOf Me.OnFetchJSONOperationCompleted
            End If
            ' InvokeAsync returns at once. The completion delegate runs later through the
            ' event-based asynchronous pattern. If the call was started on a Windows Forms UI
            ' thread, that pattern posts it back to that thread.
            Me.InvokeAsync("FetchJSON", New Object() {SQL}, Me.FetchJSONOperationCompleted, userState)
        End Sub
        
        Private Sub OnFetchJSONOperationCompleted(ByVal arg As Object)
            ' FetchJSONCompletedEvent is the hidden backing field Visual Basic generates for the
            ' FetchJSONCompleted event. When no handler is attached, the result, any error and the
            ' user state are all discarded.
            If (Not (Me.FetchJSONCompletedEvent) Is Nothing) Then
                ' The protocol always passes InvokeCompletedEventArgs to this callback. The cast
                ' will throw only if the delegate is wired to some other caller.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A server fault or a transport failure is passed through in Error rather than
                ' thrown here. Handlers must check Error and Cancelled before using the result.
                ' The userState object is handed back unchanged, so it is how callers tell
                ' overlapping calls apart.
                RaiseEvent FetchJSONCompleted(Me, New FetchJSONCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
