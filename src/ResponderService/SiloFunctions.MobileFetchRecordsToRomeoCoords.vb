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
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/mobileFetchRecords", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function mobileFetchRecords(ByVal SQL As String, ByVal Password As String) As String
            ' Invoke finds the operation's SOAP metadata by this name string, so it must match the
            ' name of this attributed method. The object array maps to parameters by position, so
            ' SQL must come first and Password second; swapping them would put each value into the
            ' other element. The call blocks until the reply arrives and throws if the reply is a
            ' SOAP fault or the transport fails.
            Dim results() As Object = Me.Invoke("mobileFetchRecords", New Object() {SQL, Password})
            ' Index 0 of results holds the return value, and any out parameters would follow it;
            ' this operation has none. If the reply carries no value, results(0) is Nothing and
            ' the method returns Nothing rather than throwing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' This overload passes Nothing as userState, so handlers get Nothing in UserState and
        ''' cannot use it to tell overlapping calls to this operation apart.
        ''' </summary>
        Public Overloads Sub mobileFetchRecordsAsync(ByVal SQL As String, ByVal Password As String)
            Me.mobileFetchRecordsAsync(SQL, Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Sends the same request as mobileFetchRecords without blocking. The string result does
        ''' not come back from this Sub; it arrives later through the mobileFetchRecordsCompleted
        ''' event.
        ''' </summary>
        Public Overloads Sub mobileFetchRecordsAsync(ByVal SQL As String, ByVal Password As String, ByVal userState As Object)
            ' The completion delegate is built on the first asynchronous call and kept in the
            ' field. Every later call to this operation passes that same delegate.
            If (Me.mobileFetchRecordsOperationCompleted Is Nothing) Then
                Me.mobileFetchRecordsOperationCompleted = AddressOf Me.OnmobileFetchRecordsOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply or an error arrives, the base class
            ' calls the cached delegate with an InvokeCompletedEventArgs on the synchronization
            ' context that was current when this call was made, such as a UI thread.
            Me.InvokeAsync("mobileFetchRecords", New Object() {SQL, Password}, Me.mobileFetchRecordsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once for each finished asynchronous mobileFetchRecords call and turns the untyped
        ''' callback argument into the typed completion event.
        ''' </summary>
        Private Sub OnmobileFetchRecordsOperationCompleted(ByVal arg As Object)
            ' mobileFetchRecordsCompletedEvent is the compiler-made backing field of the event.
            ' When no handler is attached, the reply, including any error, is dropped without
            ' notice.
            If (Not (Me.mobileFetchRecordsCompletedEvent) Is Nothing) Then
                ' The cast depends on InvokeAsync being the only caller of this callback, because
                ' that is what supplies InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState go into the typed args unchanged. A
                ' handler that reads the result should first check Error and Cancelled.
                RaiseEvent mobileFetchRecordsCompleted(Me, New mobileFetchRecordsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The first argument becomes the SOAPAction header of each request. Literal use with the
        ''' Wrapped style places both parameters as child elements inside one element named after
        ''' the operation, in the response namespace given here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/mobileFetchAsset", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function mobileFetchAsset(ByVal Ref As String, ByVal Password As String) As String
            ' Ref is packed before Password, matching the declared parameter order. For example,
            ' mobileFetchAsset("R1", "p") sends a wrapper whose first child holds "R1".
            Dim results() As Object = Me.Invoke("mobileFetchAsset", New Object() {Ref, Password})
            ' The reply string is returned as received. Nothing here parses it, so callers must
            ' handle its format themselves.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so completions of overlapping mobileFetchAsset calls arrive
        ''' with no state to tell them apart.
        ''' </summary>
        Public Overloads Sub mobileFetchAssetAsync(ByVal Ref As String, ByVal Password As String)
            Me.mobileFetchAssetAsync(Ref, Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking form of mobileFetchAsset. The string result is delivered only through
        ''' mobileFetchAssetCompleted.
        ''' </summary>
        Public Overloads Sub mobileFetchAssetAsync(ByVal Ref As String, ByVal Password As String, ByVal userState As Object)
            ' Creates the completion delegate once. Each operation has its own field, so this
            ' callback never receives results of another operation.
            If (Me.mobileFetchAssetOperationCompleted Is Nothing) Then
                Me.mobileFetchAssetOperationCompleted = AddressOf Me.OnmobileFetchAssetOperationCompleted
            End If
            ' The argument order must stay identical to the synchronous Invoke call, because both
            ' paths are matched to the same method metadata by position.
            Me.InvokeAsync("mobileFetchAsset", New Object() {Ref, Password}, Me.mobileFetchAssetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for mobileFetchAsset, reached only through the delegate cached in
        ''' mobileFetchAssetOperationCompleted.
        ''' </summary>
        Private Sub OnmobileFetchAssetOperationCompleted(ByVal arg As Object)
            ' With no subscriber to mobileFetchAssetCompleted, the finished call leaves no trace.
            If (Not (Me.mobileFetchAssetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the raw Results array. For this operation, the string reply
                ' sits at index 0 of that array.
                RaiseEvent mobileFetchAssetCompleted(Me, New mobileFetchAssetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Three string parameters are sent in the wrapped request, in the order they are declared.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/pythonFetchAsset", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function pythonFetchAsset(ByVal AssetNumber As String, ByVal Ref As String, ByVal Password As String) As String
            ' The order is AssetNumber, Ref, Password. Because all three are strings, a wrong
            ' order still serializes without error and only the remote side would see the
            ' mismatch.
            Dim results() As Object = Me.Invoke("pythonFetchAsset", New Object() {AssetNumber, Ref, Password})
            ' Returns the reply string unchanged, or Nothing if the reply carries no value.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts pythonFetchAsset asynchronously with no userState.
        ''' </summary>
        Public Overloads Sub pythonFetchAssetAsync(ByVal AssetNumber As String, ByVal Ref As String, ByVal Password As String)
            Me.pythonFetchAssetAsync(AssetNumber, Ref, Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same three arguments as the synchronous call. The userState is handed back in the
        ''' completion args.
        ''' </summary>
        Public Overloads Sub pythonFetchAssetAsync(ByVal AssetNumber As String, ByVal Ref As String, ByVal Password As String, ByVal userState As Object)
            ' The delegate is created on the first asynchronous call only; later calls reuse it.
            If (Me.pythonFetchAssetOperationCompleted Is Nothing) Then
                Me.pythonFetchAssetOperationCompleted = AddressOf Me.OnpythonFetchAssetOperationCompleted
            End If
            ' Returns immediately. The result arrives through
            ' OnpythonFetchAssetOperationCompleted.
            Me.InvokeAsync("pythonFetchAsset", New Object() {AssetNumber, Ref, Password}, Me.pythonFetchAssetOperationCompleted, userState)
        End Sub
        
        Private Sub OnpythonFetchAssetOperationCompleted(ByVal arg As Object)
            ' Raises nothing unless a handler is subscribed to pythonFetchAssetCompleted.
            If (Not (Me.pythonFetchAssetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the four base values into pythonFetchAssetCompletedEventArgs for
                ' subscribers.
                RaiseEvent pythonFetchAssetCompleted(Me, New pythonFetchAssetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation here whose request carries just a Password element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/mobileFetchUsers", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function mobileFetchUsers(ByVal Password As String) As String
            ' Even a single argument must be wrapped in an object array, because Invoke always
            ' takes its parameters as an array.
            Dim results() As Object = Me.Invoke("mobileFetchUsers", New Object() {Password})
            ' Returns the reply string, or Nothing when the reply carries no value.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub mobileFetchUsersAsync(ByVal Password As String)
            Me.mobileFetchUsersAsync(Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of mobileFetchUsers. The result is reported through
        ''' mobileFetchUsersCompleted.
        ''' </summary>
        Public Overloads Sub mobileFetchUsersAsync(ByVal Password As String, ByVal userState As Object)
            If (Me.mobileFetchUsersOperationCompleted Is Nothing) Then
                Me.mobileFetchUsersOperationCompleted = AddressOf Me.OnmobileFetchUsersOperationCompleted
            End If
            ' Sends the one-element argument array without blocking the caller.
            Me.InvokeAsync("mobileFetchUsers", New Object() {Password}, Me.mobileFetchUsersOperationCompleted, userState)
        End Sub
        
        Private Sub OnmobileFetchUsersOperationCompleted(ByVal arg As Object)
            ' The completion is dropped when no handler is attached to mobileFetchUsersCompleted.
            If (Not (Me.mobileFetchUsersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the untouched Results, Error, Cancelled flag and UserState on to
                ' subscribers.
                RaiseEvent mobileFetchUsersCompleted(Me, New mobileFetchUsersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation here that returns a Boolean. Its Double parameters are written as
        ''' xs:double text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HostPosition", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HostPosition(ByVal Ref As String, ByVal Longitude As Double, ByVal Latitude As Double, ByVal Speed As Double) As Boolean
            ' Longitude is packed before Latitude, then Speed. All three are Doubles, so passing
            ' them in the wrong order compiles and serializes, but it swaps the values on the
            ' wire.
            Dim results() As Object = Me.Invoke("HostPosition", New Object() {Ref, Longitude, Latitude, Speed})
            ' If results(0) were Nothing, CType to Boolean would yield False. A missing value
            ' would then look the same as a False reply.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, for callers that post positions without tracking each
        ''' request.
        ''' </summary>
        Public Overloads Sub HostPositionAsync(ByVal Ref As String, ByVal Longitude As Double, ByVal Latitude As Double, ByVal Speed As Double)
            Me.HostPositionAsync(Ref, Longitude, Latitude, Speed, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking position post. The Boolean result arrives through HostPositionCompleted.
        ''' </summary>
        Public Overloads Sub HostPositionAsync(ByVal Ref As String, ByVal Longitude As Double, ByVal Latitude As Double, ByVal Speed As Double, ByVal userState As Object)
            If (Me.HostPositionOperationCompleted Is Nothing) Then
                Me.HostPositionOperationCompleted = AddressOf Me.OnHostPositionOperationCompleted
            End If
            ' The argument order here must match the synchronous HostPosition call exactly.
            Me.InvokeAsync("HostPosition", New Object() {Ref, Longitude, Latitude, Speed}, Me.HostPositionOperationCompleted, userState)
        End Sub
        
        Private Sub OnHostPositionOperationCompleted(ByVal arg As Object)
            ' The completion is dropped if no handler is subscribed to HostPositionCompleted.
            If (Not (Me.HostPositionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean stays boxed inside Results until the typed args expose it.
                RaiseEvent HostPositionCompleted(Me, New HostPositionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' IDUser is declared as Double, so it is sent in xs:double form rather than as an integer.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/mobileFetchList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function mobileFetchList(ByVal IDUser As Double, ByVal Password As String, ByVal SQL As String, ByVal FieldName As String) As String
            ' Four values in declared order. An identifier such as 42 travels as the double text
            ' "42", and a fractional value would be sent with its fraction intact.
            Dim results() As Object = Me.Invoke("mobileFetchList", New Object() {IDUser, Password, SQL, FieldName})
            ' Returns the reply string as received.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub mobileFetchListAsync(ByVal IDUser As Double, ByVal Password As String, ByVal SQL As String, ByVal FieldName As String)
            Me.mobileFetchListAsync(IDUser, Password, SQL, FieldName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of mobileFetchList with the same four arguments.
        ''' </summary>
        Public Overloads Sub mobileFetchListAsync(ByVal IDUser As Double, ByVal Password As String, ByVal SQL As String, ByVal FieldName As String, ByVal userState As Object)
            If (Me.mobileFetchListOperationCompleted Is Nothing) Then
                Me.mobileFetchListOperationCompleted = AddressOf Me.OnmobileFetchListOperationCompleted
            End If
            ' The argument array must keep IDUser, Password, SQL, FieldName in that order to match
            ' the operation's metadata.
            Me.InvokeAsync("mobileFetchList", New Object() {IDUser, Password, SQL, FieldName}, Me.mobileFetchListOperationCompleted, userState)
        End Sub
        
        Private Sub OnmobileFetchListOperationCompleted(ByVal arg As Object)
            ' The result is lost if mobileFetchListCompleted has no handler.
            If (Not (Me.mobileFetchListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the completion values to subscribers in a typed wrapper.
                RaiseEvent mobileFetchListCompleted(Me, New mobileFetchListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One string goes out and a Double comes back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IdentifyHost", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IdentifyHost(ByVal Ref As String) As Double
            ' Sends Ref as the only element of the wrapped request.
            Dim results() As Object = Me.Invoke("IdentifyHost", New Object() {Ref})
            ' If results(0) were Nothing, CType to Double would give 0, so a missing value reads
            ' as 0.
            Return CType(results(0),Double)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub IdentifyHostAsync(ByVal Ref As String)
            Me.IdentifyHostAsync(Ref, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking IdentifyHost. The Double result arrives through IdentifyHostCompleted.
        ''' </summary>
        Public Overloads Sub IdentifyHostAsync(ByVal Ref As String, ByVal userState As Object)
            If (Me.IdentifyHostOperationCompleted Is Nothing) Then
                Me.IdentifyHostOperationCompleted = AddressOf Me.OnIdentifyHostOperationCompleted
            End If
            ' Returns immediately, and the callback runs later.
            Me.InvokeAsync("IdentifyHost", New Object() {Ref}, Me.IdentifyHostOperationCompleted, userState)
        End Sub
        
        Private Sub OnIdentifyHostOperationCompleted(ByVal arg As Object)
            ' The completion is ignored when nobody subscribes to IdentifyHostCompleted.
            If (Not (Me.IdentifyHostCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Double reply stays in Results at index 0 for the typed args to expose.
                RaiseEvent IdentifyHostCompleted(Me, New IdentifyHostCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base64Binary data type makes the serializer write Data as Base64 text inside its
        ''' element, not as a separate attachment.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DropFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DropFile(ByVal Title As String, ByVal IDDocumentType As Double, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte, ByVal Extension As String, ByVal IDUser As Double) As String
            ' The whole array goes in one message. Base64 turns every 3 bytes into 4 characters,
            ' so a 3,000-byte file adds about 4,000 characters to the request body.
            Dim results() As Object = Me.Invoke("DropFile", New Object() {Title, IDDocumentType, Data, Extension, IDUser})
            ' Returns the reply string as received.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so overlapping uploads cannot be told apart in their
        ''' completions.
        ''' </summary>
        Public Overloads Sub DropFileAsync(ByVal Title As String, ByVal IDDocumentType As Double, ByVal Data() As Byte, ByVal Extension As String, ByVal IDUser As Double)
            Me.DropFileAsync(Title, IDDocumentType, Data, Extension, IDUser, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous upload with the same five arguments in the same order.
        ''' </summary>
        Public Overloads Sub DropFileAsync(ByVal Title As String, ByVal IDDocumentType As Double, ByVal Data() As Byte, ByVal Extension As String, ByVal IDUser As Double, ByVal userState As Object)
            If (Me.DropFileOperationCompleted Is Nothing) Then
                Me.DropFileOperationCompleted = AddressOf Me.OnDropFileOperationCompleted
            End If
            ' Data is placed in the array as is. The Base64 encoding happens when the base class
            ' writes the request, not here.
            Me.InvokeAsync("DropFile", New Object() {Title, IDDocumentType, Data, Extension, IDUser}, Me.DropFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnDropFileOperationCompleted(ByVal arg As Object)
            ' If DropFileCompleted has no handler, the upload's outcome, including any error, is
            ' not reported.
            If (Not (Me.DropFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the reply string in Results, together with any error.
                RaiseEvent DropFileCompleted(Me, New DropFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike DropFile, the identifier here is a String and Position is an Integer. Data is
        ''' again sent as Base64.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DropAssetFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DropAssetFile(ByVal Title As String, ByVal IDAsset As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte, ByVal Extension As String, ByVal Position As Integer) As String
            ' Five values in declared order. Title and Extension are both strings, so swapping
            ' them would go unnoticed until the remote side handled them.
            Dim results() As Object = Me.Invoke("DropAssetFile", New Object() {Title, IDAsset, Data, Extension, Position})
            ' Returns the reply string unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub DropAssetFileAsync(ByVal Title As String, ByVal IDAsset As String, ByVal Data() As Byte, ByVal Extension As String, ByVal Position As Integer)
            Me.DropAssetFileAsync(Title, IDAsset, Data, Extension, Position, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of DropAssetFile. The result arrives through DropAssetFileCompleted.
        ''' </summary>
        Public Overloads Sub DropAssetFileAsync(ByVal Title As String, ByVal IDAsset As String, ByVal Data() As Byte, ByVal Extension As String, ByVal Position As Integer, ByVal userState As Object)
            If (Me.DropAssetFileOperationCompleted Is Nothing) Then
                Me.DropAssetFileOperationCompleted = AddressOf Me.OnDropAssetFileOperationCompleted
            End If
            ' Returns at once, while the upload continues in the background.
            Me.InvokeAsync("DropAssetFile", New Object() {Title, IDAsset, Data, Extension, Position}, Me.DropAssetFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnDropAssetFileOperationCompleted(ByVal arg As Object)
            ' The outcome is discarded if DropAssetFileCompleted has no subscriber.
            If (Not (Me.DropAssetFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the base completion values to the typed DropAssetFileCompletedEventArgs.
                RaiseEvent DropAssetFileCompleted(Me, New DropAssetFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same parameter shape as mobileFetchRecords. Only the action header and operation name
        ''' differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/mobileExecuteCommand", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function mobileExecuteCommand(ByVal SQL As String, ByVal Password As String) As String
            ' SQL travels as ordinary string content. The XML serializer escapes characters such
            ' as < and & so the text arrives unchanged.
            Dim results() As Object = Me.Invoke("mobileExecuteCommand", New Object() {SQL, Password})
            ' Returns the reply string as received.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub mobileExecuteCommandAsync(ByVal SQL As String, ByVal Password As String)
            Me.mobileExecuteCommandAsync(SQL, Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking form of mobileExecuteCommand.
        ''' </summary>
        Public Overloads Sub mobileExecuteCommandAsync(ByVal SQL As String, ByVal Password As String, ByVal userState As Object)
            If (Me.mobileExecuteCommandOperationCompleted Is Nothing) Then
                Me.mobileExecuteCommandOperationCompleted = AddressOf Me.OnmobileExecuteCommandOperationCompleted
            End If
            ' The operation name string must match mobileExecuteCommand exactly, or the base class
            ' cannot find its metadata.
            Me.InvokeAsync("mobileExecuteCommand", New Object() {SQL, Password}, Me.mobileExecuteCommandOperationCompleted, userState)
        End Sub
        
        Private Sub OnmobileExecuteCommandOperationCompleted(ByVal arg As Object)
            ' No handler means no notification, even when the call fails.
            If (Not (Me.mobileExecuteCommandCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards Results, Error, Cancelled and UserState to the typed args.
                RaiseEvent mobileExecuteCommandCompleted(Me, New mobileExecuteCommandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends two Double identifiers and two strings. No byte payload travels in this request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveImage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveImage(ByVal IDPhoto As Double, ByVal IDDocument As Double, ByVal Title As String, ByVal Extension As String) As String
            ' Values are packed in declared order: IDPhoto, IDDocument, Title, Extension. Swapping
            ' the two Doubles would still serialize without complaint.
            Dim results() As Object = Me.Invoke("SaveImage", New Object() {IDPhoto, IDDocument, Title, Extension})
            ' Returns the reply string unchanged.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub SaveImageAsync(ByVal IDPhoto As Double, ByVal IDDocument As Double, ByVal Title As String, ByVal Extension As String)
            Me.SaveImageAsync(IDPhoto, IDDocument, Title, Extension, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of SaveImage.
        ''' </summary>
        Public Overloads Sub SaveImageAsync(ByVal IDPhoto As Double, ByVal IDDocument As Double, ByVal Title As String, ByVal Extension As String, ByVal userState As Object)
            If (Me.SaveImageOperationCompleted Is Nothing) Then
                Me.SaveImageOperationCompleted = AddressOf Me.OnSaveImageOperationCompleted
            End If
            ' The completion is delivered through the delegate cached in
            ' SaveImageOperationCompleted.
            Me.InvokeAsync("SaveImage", New Object() {IDPhoto, IDDocument, Title, Extension}, Me.SaveImageOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveImageOperationCompleted(ByVal arg As Object)
            ' Dropped silently if SaveImageCompleted has no handler.
            If (Not (Me.SaveImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the completion values for subscribers.
                RaiseEvent SaveImageCompleted(Me, New SaveImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The base64Binary attribute on the return value tells the serializer to decode the
        ''' response element from Base64 text back into bytes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DownloadImage", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DownloadImage(ByVal IDPhoto As Double, ByVal Extension As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' IDPhoto is sent before Extension, in declared order.
            Dim results() As Object = Me.Invoke("DownloadImage", New Object() {IDPhoto, Extension})
            ' Returns the decoded bytes, where every 4 Base64 characters yield 3 bytes. If the
            ' reply carries no value, the result is Nothing rather than an empty array.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub DownloadImageAsync(ByVal IDPhoto As Double, ByVal Extension As String)
            Me.DownloadImageAsync(IDPhoto, Extension, Nothing)
        End Sub
        
        ''' <summary>
        ''' Non-blocking download. The bytes arrive only through DownloadImageCompleted.
        ''' </summary>
        Public Overloads Sub DownloadImageAsync(ByVal IDPhoto As Double, ByVal Extension As String, ByVal userState As Object)
            If (Me.DownloadImageOperationCompleted Is Nothing) Then
                Me.DownloadImageOperationCompleted = AddressOf Me.OnDownloadImageOperationCompleted
            End If
            ' Returns at once, while the reply is read and decoded in the background.
            Me.InvokeAsync("DownloadImage", New Object() {IDPhoto, Extension}, Me.DownloadImageOperationCompleted, userState)
        End Sub
        
        Private Sub OnDownloadImageOperationCompleted(ByVal arg As Object)
            ' If DownloadImageCompleted has no handler, the downloaded bytes are discarded.
            If (Not (Me.DownloadImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The decoded byte array sits in Results at index 0 of the args passed to
                ' subscribers.
                RaiseEvent DownloadImageCompleted(Me, New DownloadImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One HostName string goes out and an Integer comes back. AppState, CheckAlarms and
        ''' CheckActiveAlarms use the same shape and differ only in their action and operation
        ''' names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckMessages", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckMessages(ByVal HostName As String) As Integer
            ' The operation name string is the only thing that selects which remote operation
            ' runs.
            Dim results() As Object = Me.Invoke("CheckMessages", New Object() {HostName})
            ' If results(0) were Nothing, CType to Integer would yield 0, so a missing value reads
            ' as 0.
            Return CType(results(0),Integer)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState.
        ''' </summary>
        Public Overloads Sub CheckMessagesAsync(ByVal HostName As String)
            Me.CheckMessagesAsync(HostName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of CheckMessages. The Integer arrives through CheckMessagesCompleted.
        ''' </summary>
        Public Overloads Sub CheckMessagesAsync(ByVal HostName As String, ByVal userState As Object)
            If (Me.CheckMessagesOperationCompleted Is Nothing) Then
                Me.CheckMessagesOperationCompleted = AddressOf Me.OnCheckMessagesOperationCompleted
            End If
            ' Returns immediately after queuing the request.
            Me.InvokeAsync("CheckMessages", New Object() {HostName}, Me.CheckMessagesOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckMessagesOperationCompleted(ByVal arg As Object)
            ' The completion is ignored without a CheckMessagesCompleted handler.
            If (Not (Me.CheckMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckMessagesCompleted(Me, New CheckMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Differs from CheckMessages only in action and operation name. Copying that block without
        ''' changing both strings would call the wrong operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/AppState", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AppState(ByVal HostName As String) As Integer
            ' Sends HostName as the only element.
            Dim results() As Object = Me.Invoke("AppState", New Object() {HostName})
            ' A missing value converts to 0 here as well.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub AppStateAsync(ByVal HostName As String)
            Me.AppStateAsync(HostName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of AppState with its own cached delegate.
        ''' </summary>
        Public Overloads Sub AppStateAsync(ByVal HostName As String, ByVal userState As Object)
            If (Me.AppStateOperationCompleted Is Nothing) Then
                Me.AppStateOperationCompleted = AddressOf Me.OnAppStateOperationCompleted
            End If
            ' The name passed here must match AppState, not any of the other host-name operations.
            Me.InvokeAsync("AppState", New Object() {HostName}, Me.AppStateOperationCompleted, userState)
        End Sub
        
        Private Sub OnAppStateOperationCompleted(ByVal arg As Object)
            ' No handler means no report of the result.
            If (Not (Me.AppStateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent AppStateCompleted(Me, New AppStateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Another HostName-to-Integer operation, told apart only by its action header.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckAlarms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckAlarms(ByVal HostName As String) As Integer
            ' Sends HostName as the only element.
            Dim results() As Object = Me.Invoke("CheckAlarms", New Object() {HostName})
            ' A missing value converts to 0.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub CheckAlarmsAsync(ByVal HostName As String)
            Me.CheckAlarmsAsync(HostName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of CheckAlarms.
        ''' </summary>
        Public Overloads Sub CheckAlarmsAsync(ByVal HostName As String, ByVal userState As Object)
            If (Me.CheckAlarmsOperationCompleted Is Nothing) Then
                Me.CheckAlarmsOperationCompleted = AddressOf Me.OnCheckAlarmsOperationCompleted
            End If
            ' The completion goes only to OnCheckAlarmsOperationCompleted through its own field.
            Me.InvokeAsync("CheckAlarms", New Object() {HostName}, Me.CheckAlarmsOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckAlarmsOperationCompleted(ByVal arg As Object)
            ' The result is dropped if CheckAlarmsCompleted has no subscriber.
            If (Not (Me.CheckAlarmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckAlarmsCompleted(Me, New CheckAlarmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as CheckAlarms, but with a separate action and operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/CheckActiveAlarms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckActiveAlarms(ByVal HostName As String) As Integer
            ' Sends HostName as the only element.
            Dim results() As Object = Me.Invoke("CheckActiveAlarms", New Object() {HostName})
            ' A missing value converts to 0.
            Return CType(results(0),Integer)
        End Function
        
        Public Overloads Sub CheckActiveAlarmsAsync(ByVal HostName As String)
            Me.CheckActiveAlarmsAsync(HostName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of CheckActiveAlarms.
        ''' </summary>
        Public Overloads Sub CheckActiveAlarmsAsync(ByVal HostName As String, ByVal userState As Object)
            If (Me.CheckActiveAlarmsOperationCompleted Is Nothing) Then
                Me.CheckActiveAlarmsOperationCompleted = AddressOf Me.OnCheckActiveAlarmsOperationCompleted
            End If
            ' The operation name must stay CheckActiveAlarms. Shortening it to CheckAlarms would
            ' silently call the other operation.
            Me.InvokeAsync("CheckActiveAlarms", New Object() {HostName}, Me.CheckActiveAlarmsOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckActiveAlarmsOperationCompleted(ByVal arg As Object)
            ' The result is discarded without a CheckActiveAlarmsCompleted handler.
            If (Not (Me.CheckActiveAlarmsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckActiveAlarmsCompleted(Me, New CheckActiveAlarmsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two strings go out and a string comes back. HostName is packed first, then IDSignal.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/RomeoCoords", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RomeoCoords(ByVal HostName As String, ByVal IDSignal As String) As String
            ' Both arguments are strings, so a swapped order would still serialize and would only
            ' be caught by the remote side.
            Dim results() As Object = Me.Invoke("RomeoCoords", New Object() {HostName, IDSignal})
            ' Returns the reply string unchanged, or Nothing when the reply carries no value.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the completion args report no caller state.
        ''' </summary>
        Public Overloads Sub RomeoCoordsAsync(ByVal HostName As String, ByVal IDSignal As String)
            Me.RomeoCoordsAsync(HostName, IDSignal, Nothing)
        End Sub
        
        ''' <summary>
        ''' The two arguments are packed in the same order as the RomeoCoords parameters, and
        ''' userState is returned unchanged to the completion handler.
        ''' </summary>
        Public Overloads Sub RomeoCoordsAsync(ByVal HostName As String, ByVal IDSignal As String, ByVal userState As Object)
            ' The completion delegate is created on the first asynchronous call and kept in the
            ' field. Every later RomeoCoords call reuses that one delegate instead of allocating a
            ' new one each time.
            If (Me.RomeoCoordsOperationCompleted Is Nothing) Then
                Me.RomeoCoordsOperationCompleted = AddressOf Me.OnRomeoCoordsOperationCompleted
            End If
            ' The userState object is passed through untouched and returned as UserState in the
            ' completion event args. Give each overlapping call its own userState so a handler can
            ' tell which request finished.
            Me.InvokeAsync("RomeoCoords", New Object() {HostName, IDSignal}, Me.RomeoCoordsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Reached only through the delegate cached in RomeoCoordsOperationCompleted, once for each
        ''' finished asynchronous RomeoCoords call.
        ''' </summary>
        Private Sub OnRomeoCoordsOperationCompleted(ByVal arg As Object)
            ' RomeoCoordsCompletedEvent is the hidden backing field of the RomeoCoordsCompleted
            ' event, and it is Nothing while no handler is attached. In that case the result of
            ' the call is discarded, including any error, and nothing is reported anywhere. A
            ' handler must be attached before the call completes, or the reply is lost.
            If (Not (Me.RomeoCoordsCompletedEvent) Is Nothing) Then
                ' The base class always passes an InvokeCompletedEventArgs to this callback, so
                ' the cast holds for every completion routed through InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is handed to the typed event args unread, and errors or cancellation
                ' travel in the same object. A handler should check Error and Cancelled before
                ' reading the result.
                RaiseEvent RomeoCoordsCompleted(Me, New RomeoCoordsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
