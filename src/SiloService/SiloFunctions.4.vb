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
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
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
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub HeartbeatAsync(ByVal IDAsset As Double)
            ' Passes Nothing as userState, so handlers cannot tell overlapping calls apart.
            Me.HeartbeatAsync(IDAsset, Nothing)
        End Sub
        
        Public Overloads Sub HeartbeatAsync(ByVal IDAsset As Double, ByVal userState As Object)
            ' Created lazily so each proxy keeps one delegate for all Heartbeat async calls.
            If (Me.HeartbeatOperationCompleted Is Nothing) Then
                Me.HeartbeatOperationCompleted = AddressOf Me.OnHeartbeatOperationCompleted
            End If
            Me.InvokeAsync("Heartbeat", New Object() {IDAsset}, Me.HeartbeatOperationCompleted, userState)
        End Sub
        
        Private Sub OnHeartbeatOperationCompleted(ByVal arg As Object)
            ' The hidden event field is Nothing when no handler is attached. The response is then
            ' dropped without being unwrapped, so an error from the call is never surfaced.
            If (Not (Me.HeartbeatCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes the completion callback an InvokeCompletedEventArgs, so this
                ' cast holds for any call started through this proxy.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HeartbeatCompleted(Me, New HeartbeatCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActiveViewDevice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActiveViewDevice(ByVal Serial As String) As String
            Dim results() As Object = Me.Invoke("ActiveViewDevice", New Object() {Serial})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ActiveViewDeviceAsync(ByVal Serial As String)
            Me.ActiveViewDeviceAsync(Serial, Nothing)
        End Sub
        
        Public Overloads Sub ActiveViewDeviceAsync(ByVal Serial As String, ByVal userState As Object)
            If (Me.ActiveViewDeviceOperationCompleted Is Nothing) Then
                Me.ActiveViewDeviceOperationCompleted = AddressOf Me.OnActiveViewDeviceOperationCompleted
            End If
            Me.InvokeAsync("ActiveViewDevice", New Object() {Serial}, Me.ActiveViewDeviceOperationCompleted, userState)
        End Sub
        
        Private Sub OnActiveViewDeviceOperationCompleted(ByVal arg As Object)
            ' As with Heartbeat, a completion with no subscribers is discarded without inspecting
            ' its result or error.
            If (Not (Me.ActiveViewDeviceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ActiveViewDeviceCompleted(Me, New ActiveViewDeviceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ActiveViewPersonRegister", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ActiveViewPersonRegister(ByVal Serial As String, ByVal Name As String, ByVal Surname As String, ByVal ID As String, ByVal Cell As String, ByVal Mail As String) As String
            ' The array order must follow the parameter list, because each value is serialized
            ' under the matching parameter's element name.
            Dim results() As Object = Me.Invoke("ActiveViewPersonRegister", New Object() {Serial, Name, Surname, ID, Cell, Mail})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ActiveViewPersonRegisterAsync(ByVal Serial As String, ByVal Name As String, ByVal Surname As String, ByVal ID As String, ByVal Cell As String, ByVal Mail As String)
            Me.ActiveViewPersonRegisterAsync(Serial, Name, Surname, ID, Cell, Mail, Nothing)
        End Sub
        
        Public Event FetchActiveAlarmsCompleted As FetchActiveAlarmsCompletedEventHandler
        
        Public Event FetchMessagesCompleted As FetchMessagesCompletedEventHandler
        
        Public Event CurrentInfoCompleted As CurrentInfoCompletedEventHandler
        
        Public Event CurrentLongitudeCompleted As CurrentLongitudeCompletedEventHandler
        
        Public Event CurrentLatitudeCompleted As CurrentLatitudeCompletedEventHandler
        
        Public Event SetCommandCompleted As SetCommandCompletedEventHandler
        
        Public Event UtilisedCompleted As UtilisedCompletedEventHandler
        
        Public Event CalculateRouteCompleted As CalculateRouteCompletedEventHandler
        
        Public Event AssetStateCompleted As AssetStateCompletedEventHandler
        
        Public Event ClosestSiteCompleted As ClosestSiteCompletedEventHandler
        
        Public Event ClosestSiteExCompleted As ClosestSiteExCompletedEventHandler
        
        Public Event PanicCompleted As PanicCompletedEventHandler
        
        Public Event DiligenceCompleted As DiligenceCompletedEventHandler
        
        Public Event CalculateETACompleted As CalculateETACompletedEventHandler
        
        Public Event ceoSubmitCompleted As ceoSubmitCompletedEventHandler
        
        Public Event idemCompleted As idemCompletedEventHandler
        
        Public Event ManageScannerCompleted As ManageScannerCompletedEventHandler
        
        Public Event SaveVideoCompleted As SaveVideoCompletedEventHandler
        
        Public Event SaveDocumentCompleted As SaveDocumentCompletedEventHandler
        
        Public Event ManageScanCompleted As ManageScanCompletedEventHandler
        
        Public Event GetSettingCompleted As GetSettingCompletedEventHandler
        
    End Class
    
End Namespace
