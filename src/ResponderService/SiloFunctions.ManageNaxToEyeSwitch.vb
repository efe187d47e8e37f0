' Client proxy that calls a set of SOAP operations on a remote web service over HTTP. Each
' operation has four parts: a blocking method that sends its arguments and casts the first
' returned value to String, two asynchronous overloads that start the same call without waiting,
' and a private callback that turns the completion into a public event. The asynchronous path
' depends on the blocking method of the same name, because the name string given to InvokeAsync
' selects that method's SOAP attributes and parameter list. Each operation keeps one lazily
' created completion delegate on the instance, and all of that operation's asynchronous calls
' share it.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ResponderService
    
    Partial Public Class SiloFunctions
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The first argument becomes the SOAPAction header of the request. With Literal use and
        ''' Wrapped style, the arguments are written as child elements of a single ManageNax element
        ''' in the tempuri namespace, and the reply is read from a matching response element in that
        ''' namespace. The asynchronous overloads below have no attribute of their own and reuse
        ''' this one.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ManageNax", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ManageNax(ByVal Nax As String, ByVal Password As String) As String
            ' Invoke finds this method by the name string, serializes the array in the order of
            ' its parameters, posts the request to the proxy's Url and blocks until the reply
            ' arrives or the timeout passes. A SOAP fault is thrown as a SoapException rather than
            ' returned. The string must therefore stay equal to the method name, and the array
            ' must follow the parameter order.
            Dim results() As Object = Me.Invoke("ManageNax", New Object() {Nax, Password})
            ' Index 0 of the results holds the return value, and any out parameters would follow
            ' it. If the response has no result element, results(0) is Nothing and CType returns
            ' Nothing rather than an empty string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This convenience overload passes Nothing as the user state, so a completion handler
        ''' cannot tell overlapping ManageNax calls apart by state.
        ''' </summary>
        Public Overloads Sub ManageNaxAsync(ByVal Nax As String, ByVal Password As String)
            Me.ManageNaxAsync(Nax, Password, Nothing)
        End Sub
        
        Public Overloads Sub ManageNaxAsync(ByVal Nax As String, ByVal Password As String, ByVal userState As Object)
            ' The delegate is created on first use and stored in the instance field, so every
            ' later asynchronous ManageNax call reuses the same callback instead of allocating a
            ' new one.
            If (Me.ManageNaxOperationCompleted Is Nothing) Then
                Me.ManageNaxOperationCompleted = AddressOf Me.OnManageNaxOperationCompleted
            End If
            ' InvokeAsync returns at once and the base class runs the request in the background.
            ' It later calls the stored delegate with an InvokeCompletedEventArgs that holds the
            ' results, any exception, the cancelled flag and userState unchanged. Errors surface
            ' there, not as exceptions thrown from this call.
            Me.InvokeAsync("ManageNax", New Object() {Nax, Password}, Me.ManageNaxOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when a ManageNax request started above finishes. The base class posts it through
        ''' the AsyncOperation captured when the call started, so for a caller with a
        ''' synchronization context, such as a UI thread, it runs on that thread.
        ''' </summary>
        Private Sub OnManageNaxOperationCompleted(ByVal arg As Object)
            ' ManageNaxCompletedEvent is the hidden backing field that Visual Basic generates for
            ' the ManageNaxCompleted event. It is Nothing when no handler is attached, and in that
            ' case the result and any error of the call are dropped without notice.
            If (Not (Me.ManageNaxCompletedEvent) Is Nothing) Then
                ' The cast holds because the base class passes an InvokeCompletedEventArgs to
                ' completion callbacks; any other argument type would throw InvalidCastException
                ' here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied into the operation-specific
                ' args so that handlers get a typed result. When Error is set, Results may hold no
                ' usable value, so handlers should check Error first.
                RaiseEvent ManageNaxCompleted(Me, New ManageNaxCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same SOAP binding as ManageNax, but four values are sent: IDAsset, Nax, Channel and
        ''' Password, in that element order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ManageNaxInput", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ManageNaxInput(ByVal IDAsset As String, ByVal Nax As String, ByVal Channel As Integer, ByVal Password As String) As String
            ' Channel is boxed into the array as an Integer and serialized as an xs:int element. A
            ' call such as ManageNaxInput(a, n, 3, pw) therefore sends the text 3 in a Channel
            ' element after the IDAsset and Nax elements.
            Dim results() As Object = Me.Invoke("ManageNaxInput", New Object() {IDAsset, Nax, Channel, Password})
            ' The serializer builds results(0) from this method's declared return type, so it is
            ' already a String or Nothing and the CType only changes the static type.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ManageNaxInputAsync(ByVal IDAsset As String, ByVal Nax As String, ByVal Channel As Integer, ByVal Password As String)
            Me.ManageNaxInputAsync(IDAsset, Nax, Channel, Password, Nothing)
        End Sub
        
        Public Overloads Sub ManageNaxInputAsync(ByVal IDAsset As String, ByVal Nax As String, ByVal Channel As Integer, ByVal Password As String, ByVal userState As Object)
            ' Each operation has its own delegate field, so ManageNaxInput and ManageNax
            ' completions never share a callback, even when both run at the same time on one
            ' proxy.
            If (Me.ManageNaxInputOperationCompleted Is Nothing) Then
                Me.ManageNaxInputOperationCompleted = AddressOf Me.OnManageNaxInputOperationCompleted
            End If
            ' The argument array is built anew for each call, so the four values are captured when
            ' the call starts and later changes to the caller's variables do not affect the
            ' request.
            Me.InvokeAsync("ManageNaxInput", New Object() {IDAsset, Nax, Channel, Password}, Me.ManageNaxInputOperationCompleted, userState)
        End Sub
        
        Private Sub OnManageNaxInputOperationCompleted(ByVal arg As Object)
            If (Not (Me.ManageNaxInputCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ManageNaxInputCompleted(Me, New ManageNaxInputCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ManageNaxInputState sends IDAsset, State and Password. State is passed through as text
        ''' with no check on the client, so any value reaches the service unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ManageNaxInputState", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ManageNaxInputState(ByVal IDAsset As String, ByVal State As String, ByVal Password As String) As String
            Dim results() As Object = Me.Invoke("ManageNaxInputState", New Object() {IDAsset, State, Password})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ManageNaxInputStateAsync(ByVal IDAsset As String, ByVal State As String, ByVal Password As String)
            Me.ManageNaxInputStateAsync(IDAsset, State, Password, Nothing)
        End Sub
        
        Public Overloads Sub ManageNaxInputStateAsync(ByVal IDAsset As String, ByVal State As String, ByVal Password As String, ByVal userState As Object)
            If (Me.ManageNaxInputStateOperationCompleted Is Nothing) Then
                Me.ManageNaxInputStateOperationCompleted = AddressOf Me.OnManageNaxInputStateOperationCompleted
            End If
            ' userState is not serialized into the request. It stays on the client and only comes
            ' back in the completion args, where it matches the completion to this call.
            Me.InvokeAsync("ManageNaxInputState", New Object() {IDAsset, State, Password}, Me.ManageNaxInputStateOperationCompleted, userState)
        End Sub
        
        Private Sub OnManageNaxInputStateOperationCompleted(ByVal arg As Object)
            If (Not (Me.ManageNaxInputStateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ManageNaxInputStateCompleted(Me, New ManageNaxInputStateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SendTelegram sends a single TelegramMessage element and returns the service's string
        ''' reply. The serializer escapes characters such as &lt; and &amp; in the message, so the
        ''' text arrives as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SendTelegram", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SendTelegram(ByVal TelegramMessage As String) As String
            Dim results() As Object = Me.Invoke("SendTelegram", New Object() {TelegramMessage})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SendTelegramAsync(ByVal TelegramMessage As String)
            Me.SendTelegramAsync(TelegramMessage, Nothing)
        End Sub
        
        ''' <summary>
        ''' Two-argument form used by the convenience overload above; the one-element argument array
        ''' below matches the single parameter of SendTelegram.
        ''' </summary>
        Public Overloads Sub SendTelegramAsync(ByVal TelegramMessage As String, ByVal userState As Object)
            If (Me.SendTelegramOperationCompleted Is Nothing) Then
                Me.SendTelegramOperationCompleted = AddressOf Me.OnSendTelegramOperationCompleted
            End If
            Me.InvokeAsync("SendTelegram", New Object() {TelegramMessage}, Me.SendTelegramOperationCompleted, userState)
        End Sub
        
        Private Sub OnSendTelegramOperationCompleted(ByVal arg As Object)
            If (Not (Me.SendTelegramCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' SendTelegramCompleted handlers receive the same userState object that was passed
                ' to SendTelegramAsync, which is the only link from a completion back to the call
                ' that started it.
                RaiseEvent SendTelegramCompleted(Me, New SendTelegramCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' IDAsset is a String here and in ManageNaxInput and ManageNaxInputState, but a Double in
        ''' Heartbeat and NaxFeedback. The parameter types set the XML schema types sent, so callers
        ''' must convert to match each operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ManageNaxOutputState", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ManageNaxOutputState(ByVal IDAsset As String, ByVal Password As String) As String
            ' The two-element array follows the parameter order IDAsset then Password; swapping
            ' them would send each value under the other element name.
            Dim results() As Object = Me.Invoke("ManageNaxOutputState", New Object() {IDAsset, Password})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ManageNaxOutputStateAsync(ByVal IDAsset As String, ByVal Password As String)
            Me.ManageNaxOutputStateAsync(IDAsset, Password, Nothing)
        End Sub
        
        Public Overloads Sub ManageNaxOutputStateAsync(ByVal IDAsset As String, ByVal Password As String, ByVal userState As Object)
            If (Me.ManageNaxOutputStateOperationCompleted Is Nothing) Then
                Me.ManageNaxOutputStateOperationCompleted = AddressOf Me.OnManageNaxOutputStateOperationCompleted
            End If
            Me.InvokeAsync("ManageNaxOutputState", New Object() {IDAsset, Password}, Me.ManageNaxOutputStateOperationCompleted, userState)
        End Sub
        
        Private Sub OnManageNaxOutputStateOperationCompleted(ByVal arg As Object)
            If (Not (Me.ManageNaxOutputStateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ManageNaxOutputStateCompleted(Me, New ManageNaxOutputStateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetSetting sends only the setting name and returns the reply string as is. Nothing is
        ''' parsed or cached here, so every call is a full round trip to the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/GetSetting", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSetting(ByVal Settingname As String) As String
            Dim results() As Object = Me.Invoke("GetSetting", New Object() {Settingname})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Single-argument convenience form. Because this Sub returns nothing, the setting value
        ''' arrives only through GetSettingCompleted.
        ''' </summary>
        Public Overloads Sub GetSettingAsync(ByVal Settingname As String)
            Me.GetSettingAsync(Settingname, Nothing)
        End Sub
        
        Public Overloads Sub GetSettingAsync(ByVal Settingname As String, ByVal userState As Object)
            If (Me.GetSettingOperationCompleted Is Nothing) Then
                Me.GetSettingOperationCompleted = AddressOf Me.OnGetSettingOperationCompleted
            End If
            Me.InvokeAsync("GetSetting", New Object() {Settingname}, Me.GetSettingOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSettingOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSettingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSettingCompleted(Me, New GetSettingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Heartbeat takes IDAsset as a Double, so it is written as xs:double with invariant
        ''' formatting rather than the machine's culture. For example, 42 is sent as 42 and 42.5 as
        ''' 42.5, never with a comma.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Heartbeat", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Heartbeat(ByVal IDAsset As Double) As String
            Dim results() As Object = Me.Invoke("Heartbeat", New Object() {IDAsset})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub HeartbeatAsync(ByVal IDAsset As Double)
            Me.HeartbeatAsync(IDAsset, Nothing)
        End Sub
        
        Public Overloads Sub HeartbeatAsync(ByVal IDAsset As Double, ByVal userState As Object)
            If (Me.HeartbeatOperationCompleted Is Nothing) Then
                Me.HeartbeatOperationCompleted = AddressOf Me.OnHeartbeatOperationCompleted
            End If
            ' Boxing the Double into the Object array keeps its numeric type, so the serializer
            ' still writes it as a number in the background request.
            Me.InvokeAsync("Heartbeat", New Object() {IDAsset}, Me.HeartbeatOperationCompleted, userState)
        End Sub
        
        Private Sub OnHeartbeatOperationCompleted(ByVal arg As Object)
            If (Not (Me.HeartbeatCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HeartbeatCompleted(Me, New HeartbeatCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' NaxFeedback pairs a numeric IDAsset with a free-text Message and sends them in that
        ''' order; the reply is the service's string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/NaxFeedback", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function NaxFeedback(ByVal IDAsset As Double, ByVal Message As String) As String
            Dim results() As Object = Me.Invoke("NaxFeedback", New Object() {IDAsset, Message})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub NaxFeedbackAsync(ByVal IDAsset As Double, ByVal Message As String)
            Me.NaxFeedbackAsync(IDAsset, Message, Nothing)
        End Sub
        
        Public Overloads Sub NaxFeedbackAsync(ByVal IDAsset As Double, ByVal Message As String, ByVal userState As Object)
            If (Me.NaxFeedbackOperationCompleted Is Nothing) Then
                Me.NaxFeedbackOperationCompleted = AddressOf Me.OnNaxFeedbackOperationCompleted
            End If
            Me.InvokeAsync("NaxFeedback", New Object() {IDAsset, Message}, Me.NaxFeedbackOperationCompleted, userState)
        End Sub
        
        Private Sub OnNaxFeedbackOperationCompleted(ByVal arg As Object)
            If (Not (Me.NaxFeedbackCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NaxFeedbackCompleted(Me, New NaxFeedbackCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The XmlElementAttribute with DataType base64Binary makes the serializer send Data as
        ''' base64 text; for example, the bytes 1, 2, 3 travel as AQID. Every three bytes become
        ''' four characters, so large arrays grow by about a third on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveGram", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveGram(<System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte) As String
            ' The array reference itself is placed in the argument array. In this blocking call
            ' the bytes are fully written before Invoke returns, so the caller may reuse the
            ' buffer afterward.
            Dim results() As Object = Me.Invoke("SaveGram", New Object() {Data})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The asynchronous overloads carry no base64 attribute, but they pass the name SaveGram,
        ''' so the attribute on the blocking method still governs how Data is encoded.
        ''' </summary>
        Public Overloads Sub SaveGramAsync(ByVal Data() As Byte)
            Me.SaveGramAsync(Data, Nothing)
        End Sub
        
        Public Overloads Sub SaveGramAsync(ByVal Data() As Byte, ByVal userState As Object)
            If (Me.SaveGramOperationCompleted Is Nothing) Then
                Me.SaveGramOperationCompleted = AddressOf Me.OnSaveGramOperationCompleted
            End If
            ' The request body is written after InvokeAsync returns, so the caller's byte array is
            ' read later. Changing it before SaveGramCompleted fires can change what is sent.
            Me.InvokeAsync("SaveGram", New Object() {Data}, Me.SaveGramOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveGramOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveGramCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveGramCompleted(Me, New SaveGramCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SaveTelegram sends SiteName, Message and ChatID, all as strings. ChatID is text even
        ''' when it holds digits, so no numeric range applies on the client.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveTelegram", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveTelegram(ByVal SiteName As String, ByVal Message As String, ByVal ChatID As String) As String
            Dim results() As Object = Me.Invoke("SaveTelegram", New Object() {SiteName, Message, ChatID})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveTelegramAsync(ByVal SiteName As String, ByVal Message As String, ByVal ChatID As String)
            Me.SaveTelegramAsync(SiteName, Message, ChatID, Nothing)
        End Sub
        
        Public Overloads Sub SaveTelegramAsync(ByVal SiteName As String, ByVal Message As String, ByVal ChatID As String, ByVal userState As Object)
            If (Me.SaveTelegramOperationCompleted Is Nothing) Then
                Me.SaveTelegramOperationCompleted = AddressOf Me.OnSaveTelegramOperationCompleted
            End If
            Me.InvokeAsync("SaveTelegram", New Object() {SiteName, Message, ChatID}, Me.SaveTelegramOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveTelegramOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveTelegramCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveTelegramCompleted(Me, New SaveTelegramCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' TelegramUser sends Site, ChatID, Name and LastSatae. The element names on the wire come
        ''' from these parameter names, so renaming a parameter here changes the request the service
        ''' receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/TelegramUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function TelegramUser(ByVal Site As String, ByVal ChatID As String, ByVal Name As String, ByVal LastSatae As String) As String
            Dim results() As Object = Me.Invoke("TelegramUser", New Object() {Site, ChatID, Name, LastSatae})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub TelegramUserAsync(ByVal Site As String, ByVal ChatID As String, ByVal Name As String, ByVal LastSatae As String)
            ' Passes Nothing as user state and otherwise forwards all four values in the same
            ' order as the blocking method.
            Me.TelegramUserAsync(Site, ChatID, Name, LastSatae, Nothing)
        End Sub
        
        Public Overloads Sub TelegramUserAsync(ByVal Site As String, ByVal ChatID As String, ByVal Name As String, ByVal LastSatae As String, ByVal userState As Object)
            If (Me.TelegramUserOperationCompleted Is Nothing) Then
                Me.TelegramUserOperationCompleted = AddressOf Me.OnTelegramUserOperationCompleted
            End If
            Me.InvokeAsync("TelegramUser", New Object() {Site, ChatID, Name, LastSatae}, Me.TelegramUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnTelegramUserOperationCompleted(ByVal arg As Object)
            If (Not (Me.TelegramUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent TelegramUserCompleted(Me, New TelegramUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Responder sends the largest request, in this order: Site, IDAlarm as a Double, Asset,
        ''' SignalType, Started as a string rather than a date, the base64-encoded Data bytes, and
        ''' Serial. Started is sent as whatever text the caller supplies, so the caller sets its
        ''' date format, not the serializer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Responder", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Responder(ByVal Site As String, ByVal IDAlarm As Double, ByVal Asset As String, ByVal SignalType As String, ByVal Started As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte, ByVal Serial As String) As String
            ' The seven-element array must keep this exact order. Putting Data in another slot
            ' would pair a byte array with a string parameter and fail during serialization.
            Dim results() As Object = Me.Invoke("Responder", New Object() {Site, IDAlarm, Asset, SignalType, Started, Data, Serial})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ResponderAsync(ByVal Site As String, ByVal IDAlarm As Double, ByVal Asset As String, ByVal SignalType As String, ByVal Started As String, ByVal Data() As Byte, ByVal Serial As String)
            Me.ResponderAsync(Site, IDAlarm, Asset, SignalType, Started, Data, Serial, Nothing)
        End Sub
        
        Public Overloads Sub ResponderAsync(ByVal Site As String, ByVal IDAlarm As Double, ByVal Asset As String, ByVal SignalType As String, ByVal Started As String, ByVal Data() As Byte, ByVal Serial As String, ByVal userState As Object)
            If (Me.ResponderOperationCompleted Is Nothing) Then
                Me.ResponderOperationCompleted = AddressOf Me.OnResponderOperationCompleted
            End If
            ' As in SaveGramAsync, Data goes into the array by reference and is read when the
            ' request is written, so its contents matter until ResponderCompleted fires.
            Me.InvokeAsync("Responder", New Object() {Site, IDAlarm, Asset, SignalType, Started, Data, Serial}, Me.ResponderOperationCompleted, userState)
        End Sub
        
        Private Sub OnResponderOperationCompleted(ByVal arg As Object)
            If (Not (Me.ResponderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ResponderCompleted(Me, New ResponderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' EyeAlarm takes IDAlarm as a String, whereas Responder sends a value of the same name as
        ''' a Double; the two travel as different schema types.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EyeAlarm", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EyeAlarm(ByVal IDAlarm As String) As String
            Dim results() As Object = Me.Invoke("EyeAlarm", New Object() {IDAlarm})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EyeAlarmAsync(ByVal IDAlarm As String)
            Me.EyeAlarmAsync(IDAlarm, Nothing)
        End Sub
        
        Public Overloads Sub EyeAlarmAsync(ByVal IDAlarm As String, ByVal userState As Object)
            If (Me.EyeAlarmOperationCompleted Is Nothing) Then
                Me.EyeAlarmOperationCompleted = AddressOf Me.OnEyeAlarmOperationCompleted
            End If
            ' One-element argument array for the single IDAlarm parameter; the name string must
            ' match EyeAlarm exactly for the lookup to succeed.
            Me.InvokeAsync("EyeAlarm", New Object() {IDAlarm}, Me.EyeAlarmOperationCompleted, userState)
        End Sub
        
        Private Sub OnEyeAlarmOperationCompleted(ByVal arg As Object)
            If (Not (Me.EyeAlarmCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EyeAlarmCompleted(Me, New EyeAlarmCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' EyeSwitches and EyeCameras share EyeAlarm's single IDAlarm parameter and differ only in
        ''' the operation name, which sets both the SOAPAction header and the wrapper element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EyeSwitches", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EyeSwitches(ByVal IDAlarm As String) As String
            Dim results() As Object = Me.Invoke("EyeSwitches", New Object() {IDAlarm})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EyeSwitchesAsync(ByVal IDAlarm As String)
            Me.EyeSwitchesAsync(IDAlarm, Nothing)
        End Sub
        
        Public Overloads Sub EyeSwitchesAsync(ByVal IDAlarm As String, ByVal userState As Object)
            If (Me.EyeSwitchesOperationCompleted Is Nothing) Then
                Me.EyeSwitchesOperationCompleted = AddressOf Me.OnEyeSwitchesOperationCompleted
            End If
            Me.InvokeAsync("EyeSwitches", New Object() {IDAlarm}, Me.EyeSwitchesOperationCompleted, userState)
        End Sub
        
        Private Sub OnEyeSwitchesOperationCompleted(ByVal arg As Object)
            If (Not (Me.EyeSwitchesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EyeSwitchesCompleted(Me, New EyeSwitchesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as EyeSwitches; only the action name and the EyeCameras wrapper element
        ''' distinguish the request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EyeCameras", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EyeCameras(ByVal IDAlarm As String) As String
            Dim results() As Object = Me.Invoke("EyeCameras", New Object() {IDAlarm})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EyeCamerasAsync(ByVal IDAlarm As String)
            Me.EyeCamerasAsync(IDAlarm, Nothing)
        End Sub
        
        Public Overloads Sub EyeCamerasAsync(ByVal IDAlarm As String, ByVal userState As Object)
            If (Me.EyeCamerasOperationCompleted Is Nothing) Then
                Me.EyeCamerasOperationCompleted = AddressOf Me.OnEyeCamerasOperationCompleted
            End If
            Me.InvokeAsync("EyeCameras", New Object() {IDAlarm}, Me.EyeCamerasOperationCompleted, userState)
        End Sub
        
        Private Sub OnEyeCamerasOperationCompleted(ByVal arg As Object)
            If (Not (Me.EyeCamerasCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EyeCamerasCompleted(Me, New EyeCamerasCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' EyeSwitch adds an Asset string after IDAlarm and is a separate operation from
        ''' EyeSwitches despite the similar name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/EyeSwitch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function EyeSwitch(ByVal IDAlarm As String, ByVal Asset As String) As String
            Dim results() As Object = Me.Invoke("EyeSwitch", New Object() {IDAlarm, Asset})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EyeSwitchAsync(ByVal IDAlarm As String, ByVal Asset As String)
            Me.EyeSwitchAsync(IDAlarm, Asset, Nothing)
        End Sub
        
        Public Overloads Sub EyeSwitchAsync(ByVal IDAlarm As String, ByVal Asset As String, ByVal userState As Object)
            If (Me.EyeSwitchOperationCompleted Is Nothing) Then
                Me.EyeSwitchOperationCompleted = AddressOf Me.OnEyeSwitchOperationCompleted
            End If
            ' The name string selects the EyeSwitch method's metadata. A typo, such as writing
            ' EyeSwitches, would select another method's parameter list or none at all.
            Me.InvokeAsync("EyeSwitch", New Object() {IDAlarm, Asset}, Me.EyeSwitchOperationCompleted, userState)
        End Sub
        
        Private Sub OnEyeSwitchOperationCompleted(ByVal arg As Object)
            If (Not (Me.EyeSwitchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' EyeSwitchCompleted handlers get a typed args object built from the same four
                ' values as every other operation, and a cancellation reported by the base class
                ' appears as Cancelled being True.
                RaiseEvent EyeSwitchCompleted(Me, New EyeSwitchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
