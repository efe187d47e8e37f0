' Exposes each remote SOAP operation as a blocking function plus two asynchronous starters, all of
' which go through the SoapHttpClientProtocol base class. A blocking call packs its arguments into
' an object array in declaration order and passes them to Invoke under the operation's name. It
' then casts the first element of the returned array to the declared return type. An asynchronous
' call creates one completion delegate per operation on first use and keeps it on the instance,
' then starts InvokeAsync with the same name and argument array. When the call finishes, the base
' class's InvokeCompletedEventArgs is turned into operation-specific event arguments and raised
' through that operation's Completed event. Both paths depend on the blocking function's name and
' attribute, because the base class reads the wire format from the method that the string names.
Option Strict Off
Option Explicit On


Namespace SiloService
    
    Partial Public Class SiloFunctions
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The attribute sets the SOAP action and the request and response namespaces. Literal with
        ''' Wrapped means the body is one element named after the operation, whose child elements
        ''' are the parameters in order, with no encoding type markers.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExecuteCommand", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteCommand(ByVal SQL As String) As String
            ' Invoke blocks until the response arrives. It resolves the string "ExecuteCommand"
            ' against the method of this class with that name, so renaming the function without
            ' changing the string, or the other way round, breaks every call. Server faults
            ' surface as SoapException and transport failures as WebException.
            Dim results() As Object = Me.Invoke("ExecuteCommand", New Object() {SQL})
            ' The results array holds the return value first, then any ByRef arguments. There are
            ' none here, so only index 0 is read. A Nothing element stays Nothing after the cast.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as the user state, so completions of calls started through this overload
        ''' carry no token to tell them apart.
        ''' </summary>
        Public Overloads Sub ExecuteCommandAsync(ByVal SQL As String)
            Me.ExecuteCommandAsync(SQL, Nothing)
        End Sub
        
        Public Overloads Sub ExecuteCommandAsync(ByVal SQL As String, ByVal userState As Object)
            ' The delegate is created on the first asynchronous call and then kept on the
            ' instance. Every later asynchronous ExecuteCommand reuses that one callback instead
            ' of allocating a new delegate per call.
            If (Me.ExecuteCommandOperationCompleted Is Nothing) Then
                Me.ExecuteCommandOperationCompleted = AddressOf Me.OnExecuteCommandOperationCompleted
            End If
            ' InvokeAsync returns at once. The userState given here comes back unchanged as the
            ' event's UserState, and it is also the token the base class's CancelAsync takes to
            ' cancel this call.
            Me.InvokeAsync("ExecuteCommand", New Object() {SQL}, Me.ExecuteCommandOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this when the asynchronous request ends, whether it succeeded,
        ''' failed or was cancelled.
        ''' </summary>
        Private Sub OnExecuteCommandOperationCompleted(ByVal arg As Object)
            ' ExecuteCommandCompletedEvent is the backing delegate that VB creates for the
            ' ExecuteCommandCompleted event. With no subscriber, the outcome, including any error,
            ' is dropped without being raised.
            If (Not (Me.ExecuteCommandCompletedEvent) Is Nothing) Then
                ' arg is the InvokeCompletedEventArgs the base class hands to the callback. Its
                ' Results is the same kind of array the blocking path returns.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are passed through as they are. Handlers
                ' therefore need to check Error and Cancelled before relying on anything taken
                ' from Results.
                RaiseEvent ExecuteCommandCompleted(Me, New ExecuteCommandCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The return value is marked base64Binary, so the file bytes travel as base64 text at four
        ''' characters per three bytes. For example, a 3,000-byte chunk arrives as 4,000 characters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/OpenFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function OpenFile(ByVal FilePath As String, ByVal Position As Long, ByVal Count As Long, ByRef [Exception] As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            ' Exception is ByRef in the signature, so its current value is sent and the response
            ' carries a new value for it. Position and Count travel as 64-bit integers.
            Dim results() As Object = Me.Invoke("OpenFile", New Object() {FilePath, Position, Count, [Exception]})
            ' results(1) holds the returned Exception text, because ByRef values follow the return
            ' value in declaration order. The caller's variable is overwritten with whatever comes
            ' back, including Nothing.
            [Exception] = CType(results(1),String)
            ' A Nothing element gives a Nothing array, so callers should handle Nothing as well as
            ' an empty array.
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Exception is ByVal here. It is still sent, but the value the server returns is never
        ''' written back to the caller's variable. It reaches the completion event only through
        ''' Results.
        ''' </summary>
        Public Overloads Sub OpenFileAsync(ByVal FilePath As String, ByVal Position As Long, ByVal Count As Long, ByVal [Exception] As String)
            Me.OpenFileAsync(FilePath, Position, Count, [Exception], Nothing)
        End Sub
        
        ''' <summary>
        ''' Sends the same four-element array as the blocking OpenFile, in the same order, because
        ''' the base class serialises the array by position against that method's parameters.
        ''' </summary>
        Public Overloads Sub OpenFileAsync(ByVal FilePath As String, ByVal Position As Long, ByVal Count As Long, ByVal [Exception] As String, ByVal userState As Object)
            If (Me.OpenFileOperationCompleted Is Nothing) Then
                Me.OpenFileOperationCompleted = AddressOf Me.OnOpenFileOperationCompleted
            End If
            Me.InvokeAsync("OpenFile", New Object() {FilePath, Position, Count, [Exception]}, Me.OpenFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnOpenFileOperationCompleted(ByVal arg As Object)
            ' For this operation the Results array passed on below holds both the bytes and the
            ' returned Exception text.
            If (Not (Me.OpenFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent OpenFileCompleted(Me, New OpenFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The three identifiers travel as Double. Whole numbers up to 9,007,199,254,740,992 (2^53)
        ''' are exact; larger ones lose precision before they are sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ManageDocumentVersion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ManageDocumentVersion(ByVal IDDocument As Double, ByVal IDDoc As Double, ByVal IDUser As Double) As String
            ' All three arguments have the same type, so a call that swaps IDDocument and IDDoc
            ' compiles and serialises, but the values are written under the wrong element names.
            Dim results() As Object = Me.Invoke("ManageDocumentVersion", New Object() {IDDocument, IDDoc, IDUser})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ManageDocumentVersionAsync(ByVal IDDocument As Double, ByVal IDDoc As Double, ByVal IDUser As Double)
            ' Passes Nothing as userState and starts the call through the four-argument overload.
            Me.ManageDocumentVersionAsync(IDDocument, IDDoc, IDUser, Nothing)
        End Sub
        
        Public Overloads Sub ManageDocumentVersionAsync(ByVal IDDocument As Double, ByVal IDDoc As Double, ByVal IDUser As Double, ByVal userState As Object)
            ' Same lazy, shared completion delegate as the other operations, here stored in
            ' ManageDocumentVersionOperationCompleted.
            If (Me.ManageDocumentVersionOperationCompleted Is Nothing) Then
                Me.ManageDocumentVersionOperationCompleted = AddressOf Me.OnManageDocumentVersionOperationCompleted
            End If
            Me.InvokeAsync("ManageDocumentVersion", New Object() {IDDocument, IDDoc, IDUser}, Me.ManageDocumentVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OnManageDocumentVersionOperationCompleted(ByVal arg As Object)
            ' The completion is raised only when ManageDocumentVersionCompleted has at least one
            ' handler attached.
            If (Not (Me.ManageDocumentVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ManageDocumentVersionCompleted(Me, New ManageDocumentVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both arguments are plain strings. Nothing in this method parses or checks the structure
        ''' of ReportParameters; it is passed to the server as given.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ExecuteAlgorithm", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ExecuteAlgorithm(ByVal Algorithm As String, ByVal ReportParameters As String) As String
            ' Algorithm is sent first and ReportParameters second. Because both are String,
            ' reversing them at a call site goes unnoticed until the server responds.
            Dim results() As Object = Me.Invoke("ExecuteAlgorithm", New Object() {Algorithm, ReportParameters})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ExecuteAlgorithmAsync(ByVal Algorithm As String, ByVal ReportParameters As String)
            ' Forwards with a Nothing user state.
            Me.ExecuteAlgorithmAsync(Algorithm, ReportParameters, Nothing)
        End Sub
        
        Public Overloads Sub ExecuteAlgorithmAsync(ByVal Algorithm As String, ByVal ReportParameters As String, ByVal userState As Object)
            ' The first asynchronous ExecuteAlgorithm call creates the callback; later calls reuse
            ' it.
            If (Me.ExecuteAlgorithmOperationCompleted Is Nothing) Then
                Me.ExecuteAlgorithmOperationCompleted = AddressOf Me.OnExecuteAlgorithmOperationCompleted
            End If
            Me.InvokeAsync("ExecuteAlgorithm", New Object() {Algorithm, ReportParameters}, Me.ExecuteAlgorithmOperationCompleted, userState)
        End Sub
        
        Private Sub OnExecuteAlgorithmOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to ExecuteAlgorithmCompleted, the finished call, including any
            ' error, has no visible effect.
            If (Not (Me.ExecuteAlgorithmCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ExecuteAlgorithmCompleted(Me, New ExecuteAlgorithmCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Data is marked base64Binary on the parameter, so the request body grows by a third over
        ''' the raw size. For example, a 1,048,576-byte file is sent as 1,398,104 characters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateFile(ByVal Title As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte, ByVal Extension As String, ByVal IDDoc As Double, ByVal IDUser As Double) As String
            ' Arguments go in declaration order: Title, Data, Extension, IDDoc, IDUser. Swapping
            ' two of the same type, such as IDDoc and IDUser, still serialises but writes each
            ' value under the other's element name.
            Dim results() As Object = Me.Invoke("UpdateFile", New Object() {Title, Data, Extension, IDDoc, IDUser})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The async overloads carry no base64Binary marker on Data. Encoding still follows the
        ''' blocking UpdateFile's metadata, because InvokeAsync looks that method up by name.
        ''' </summary>
        Public Overloads Sub UpdateFileAsync(ByVal Title As String, ByVal Data() As Byte, ByVal Extension As String, ByVal IDDoc As Double, ByVal IDUser As Double)
            Me.UpdateFileAsync(Title, Data, Extension, IDDoc, IDUser, Nothing)
        End Sub
        
        Public Overloads Sub UpdateFileAsync(ByVal Title As String, ByVal Data() As Byte, ByVal Extension As String, ByVal IDDoc As Double, ByVal IDUser As Double, ByVal userState As Object)
            ' Creates the UpdateFile callback once per instance and shares it among all
            ' asynchronous UpdateFile calls.
            If (Me.UpdateFileOperationCompleted Is Nothing) Then
                Me.UpdateFileOperationCompleted = AddressOf Me.OnUpdateFileOperationCompleted
            End If
            Me.InvokeAsync("UpdateFile", New Object() {Title, Data, Extension, IDDoc, IDUser}, Me.UpdateFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateFileOperationCompleted(ByVal arg As Object)
            ' Raises UpdateFileCompleted only when a handler is attached.
            If (Not (Me.UpdateFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateFileCompleted(Me, New UpdateFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' No file bytes are part of this request. Only the two Double identifiers, Title and
        ''' Extension, are sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SavePhoto", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SavePhoto(ByVal IDEvent As Double, ByVal IDDocument As Double, ByVal Title As String, ByVal Extension As String) As String
            ' The order of IDEvent and IDDocument matters. Both are Double, so the compiler cannot
            ' catch them being swapped.
            Dim results() As Object = Me.Invoke("SavePhoto", New Object() {IDEvent, IDDocument, Title, Extension})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SavePhotoAsync(ByVal IDEvent As Double, ByVal IDDocument As Double, ByVal Title As String, ByVal Extension As String)
            ' Forwards with Nothing as userState.
            Me.SavePhotoAsync(IDEvent, IDDocument, Title, Extension, Nothing)
        End Sub
        
        Public Overloads Sub SavePhotoAsync(ByVal IDEvent As Double, ByVal IDDocument As Double, ByVal Title As String, ByVal Extension As String, ByVal userState As Object)
            ' Same one-time delegate setup as the other operations, stored in
            ' SavePhotoOperationCompleted.
            If (Me.SavePhotoOperationCompleted Is Nothing) Then
                Me.SavePhotoOperationCompleted = AddressOf Me.OnSavePhotoOperationCompleted
            End If
            Me.InvokeAsync("SavePhoto", New Object() {IDEvent, IDDocument, Title, Extension}, Me.SavePhotoOperationCompleted, userState)
        End Sub
        
        Private Sub OnSavePhotoOperationCompleted(ByVal arg As Object)
            ' Without a SavePhotoCompleted subscriber, the outcome is discarded.
            If (Not (Me.SavePhotoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SavePhotoCompleted(Me, New SavePhotoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The log content in Data is sent as base64 text. MachineName and Extension travel as
        ''' plain string elements beside it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveLog", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveLog(ByVal MachineName As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte, ByVal Extension As String) As String
            ' Argument order MachineName, Data, Extension must match the parameter order above for
            ' each value to land in the right element.
            Dim results() As Object = Me.Invoke("SaveLog", New Object() {MachineName, Data, Extension})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveLogAsync(ByVal MachineName As String, ByVal Data() As Byte, ByVal Extension As String)
            Me.SaveLogAsync(MachineName, Data, Extension, Nothing)
        End Sub
        
        ''' <summary>
        ''' The async form takes Data without an encoding attribute and relies on the blocking
        ''' SaveLog's metadata for base64 encoding.
        ''' </summary>
        Public Overloads Sub SaveLogAsync(ByVal MachineName As String, ByVal Data() As Byte, ByVal Extension As String, ByVal userState As Object)
            If (Me.SaveLogOperationCompleted Is Nothing) Then
                Me.SaveLogOperationCompleted = AddressOf Me.OnSaveLogOperationCompleted
            End If
            Me.InvokeAsync("SaveLog", New Object() {MachineName, Data, Extension}, Me.SaveLogOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveLogOperationCompleted(ByVal arg As Object)
            ' Raises SaveLogCompleted only when a handler is attached.
            If (Not (Me.SaveLogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveLogCompleted(Me, New SaveLogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The parameter order differs from UpdateFile. Here the document type identifier comes
        ''' second, before Data, and there is no IDDoc.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/SaveFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveFile(ByVal Title As String, ByVal IDDocumentType As Double, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte, ByVal Extension As String, ByVal IDUser As Double) As String
            ' The array mirrors that order: Title, IDDocumentType, Data, Extension, IDUser.
            ' Copying UpdateFile's argument order here would misplace values.
            Dim results() As Object = Me.Invoke("SaveFile", New Object() {Title, IDDocumentType, Data, Extension, IDUser})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveFileAsync(ByVal Title As String, ByVal IDDocumentType As Double, ByVal Data() As Byte, ByVal Extension As String, ByVal IDUser As Double)
            Me.SaveFileAsync(Title, IDDocumentType, Data, Extension, IDUser, Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares the lazily created SaveFileOperationCompleted delegate across all asynchronous
        ''' SaveFile calls.
        ''' </summary>
        Public Overloads Sub SaveFileAsync(ByVal Title As String, ByVal IDDocumentType As Double, ByVal Data() As Byte, ByVal Extension As String, ByVal IDUser As Double, ByVal userState As Object)
            If (Me.SaveFileOperationCompleted Is Nothing) Then
                Me.SaveFileOperationCompleted = AddressOf Me.OnSaveFileOperationCompleted
            End If
            Me.InvokeAsync("SaveFile", New Object() {Title, IDDocumentType, Data, Extension, IDUser}, Me.SaveFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveFileOperationCompleted(ByVal arg As Object)
            ' When no handler is attached to SaveFileCompleted, the result and any error are
            ' dropped.
            If (Not (Me.SaveFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveFileCompleted(Me, New SaveFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Identifies the target by a Double IDDocument and sends the new content as base64 along
        ''' with its Extension.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/ManageFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ManageFile(ByVal IDDocument As Double, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte, ByVal Extension As String) As String
            ' The array order is IDDocument, Data, Extension, matching the signature position by
            ' position.
            Dim results() As Object = Me.Invoke("ManageFile", New Object() {IDDocument, Data, Extension})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub ManageFileAsync(ByVal IDDocument As Double, ByVal Data() As Byte, ByVal Extension As String)
            Me.ManageFileAsync(IDDocument, Data, Extension, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts ManageFile asynchronously with the same array shape as the blocking call.
        ''' </summary>
        Public Overloads Sub ManageFileAsync(ByVal IDDocument As Double, ByVal Data() As Byte, ByVal Extension As String, ByVal userState As Object)
            If (Me.ManageFileOperationCompleted Is Nothing) Then
                Me.ManageFileOperationCompleted = AddressOf Me.OnManageFileOperationCompleted
            End If
            Me.InvokeAsync("ManageFile", New Object() {IDDocument, Data, Extension}, Me.ManageFileOperationCompleted, userState)
        End Sub
        
        Private Sub OnManageFileOperationCompleted(ByVal arg As Object)
            ' Raises ManageFileCompleted only when a handler is attached.
            If (Not (Me.ManageFileCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ManageFileCompleted(Me, New ManageFileCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as SaveLog, a string, base64 bytes and an extension, but sent under the
        ''' DeployReport operation name and SOAP action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/DeployReport", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeployReport(ByVal Title As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Data() As Byte, ByVal Extension As String) As String
            ' The result is the single string at index 0, because there are no ByRef parameters.
            Dim results() As Object = Me.Invoke("DeployReport", New Object() {Title, Data, Extension})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub DeployReportAsync(ByVal Title As String, ByVal Data() As Byte, ByVal Extension As String)
            Me.DeployReportAsync(Title, Data, Extension, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the DeployReport callback on first use and reuses it afterwards.
        ''' </summary>
        Public Overloads Sub DeployReportAsync(ByVal Title As String, ByVal Data() As Byte, ByVal Extension As String, ByVal userState As Object)
            If (Me.DeployReportOperationCompleted Is Nothing) Then
                Me.DeployReportOperationCompleted = AddressOf Me.OnDeployReportOperationCompleted
            End If
            Me.InvokeAsync("DeployReport", New Object() {Title, Data, Extension}, Me.DeployReportOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeployReportOperationCompleted(ByVal arg As Object)
            ' Raises DeployReportCompleted only when a handler is attached.
            If (Not (Me.DeployReportCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeployReportCompleted(Me, New DeployReportCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SQL and Password are both sent as plain string elements in the request body, and the
        ''' reply is one string that callers interpret themselves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/mobileFetchRecords", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function mobileFetchRecords(ByVal SQL As String, ByVal Password As String) As String
            ' Both arguments are String, so their order, SQL then Password, is enforced only by
            ' position in this array.
            Dim results() As Object = Me.Invoke("mobileFetchRecords", New Object() {SQL, Password})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub mobileFetchRecordsAsync(ByVal SQL As String, ByVal Password As String)
            Me.mobileFetchRecordsAsync(SQL, Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of mobileFetchRecords, using the same array and a shared callback.
        ''' </summary>
        Public Overloads Sub mobileFetchRecordsAsync(ByVal SQL As String, ByVal Password As String, ByVal userState As Object)
            If (Me.mobileFetchRecordsOperationCompleted Is Nothing) Then
                Me.mobileFetchRecordsOperationCompleted = AddressOf Me.OnmobileFetchRecordsOperationCompleted
            End If
            Me.InvokeAsync("mobileFetchRecords", New Object() {SQL, Password}, Me.mobileFetchRecordsOperationCompleted, userState)
        End Sub
        
        Private Sub OnmobileFetchRecordsOperationCompleted(ByVal arg As Object)
            ' Raises mobileFetchRecordsCompleted only when a handler is attached.
            If (Not (Me.mobileFetchRecordsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent mobileFetchRecordsCompleted(Me, New mobileFetchRecordsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends Ref and Password and returns the single string at index 0 of the response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/mobileFetchAsset", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function mobileFetchAsset(ByVal Ref As String, ByVal Password As String) As String
            Dim results() As Object = Me.Invoke("mobileFetchAsset", New Object() {Ref, Password})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub mobileFetchAssetAsync(ByVal Ref As String, ByVal Password As String)
            Me.mobileFetchAssetAsync(Ref, Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' The first asynchronous mobileFetchAsset call creates the callback, and later calls reuse
        ''' it.
        ''' </summary>
        Public Overloads Sub mobileFetchAssetAsync(ByVal Ref As String, ByVal Password As String, ByVal userState As Object)
            If (Me.mobileFetchAssetOperationCompleted Is Nothing) Then
                Me.mobileFetchAssetOperationCompleted = AddressOf Me.OnmobileFetchAssetOperationCompleted
            End If
            Me.InvokeAsync("mobileFetchAsset", New Object() {Ref, Password}, Me.mobileFetchAssetOperationCompleted, userState)
        End Sub
        
        Private Sub OnmobileFetchAssetOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the asset reply or error is not surfaced.
            If (Not (Me.mobileFetchAssetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent mobileFetchAssetCompleted(Me, New mobileFetchAssetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' All three parameters are String, so a call that swaps AssetNumber and Ref compiles and
        ''' serialises without complaint. The order is AssetNumber, Ref, Password.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/pythonFetchAsset", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function pythonFetchAsset(ByVal AssetNumber As String, ByVal Ref As String, ByVal Password As String) As String
            Dim results() As Object = Me.Invoke("pythonFetchAsset", New Object() {AssetNumber, Ref, Password})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub pythonFetchAssetAsync(ByVal AssetNumber As String, ByVal Ref As String, ByVal Password As String)
            Me.pythonFetchAssetAsync(AssetNumber, Ref, Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds the same three-element array as the blocking call, passing userState through to
        ''' the completion event.
        ''' </summary>
        Public Overloads Sub pythonFetchAssetAsync(ByVal AssetNumber As String, ByVal Ref As String, ByVal Password As String, ByVal userState As Object)
            If (Me.pythonFetchAssetOperationCompleted Is Nothing) Then
                Me.pythonFetchAssetOperationCompleted = AddressOf Me.OnpythonFetchAssetOperationCompleted
            End If
            Me.InvokeAsync("pythonFetchAsset", New Object() {AssetNumber, Ref, Password}, Me.pythonFetchAssetOperationCompleted, userState)
        End Sub
        
        Private Sub OnpythonFetchAssetOperationCompleted(ByVal arg As Object)
            ' Raises pythonFetchAssetCompleted only when a handler is attached.
            If (Not (Me.pythonFetchAssetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent pythonFetchAssetCompleted(Me, New pythonFetchAssetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation here with a single argument, so the request carries just one child
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/mobileFetchUsers", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function mobileFetchUsers(ByVal Password As String) As String
            ' Results still comes back as an array; index 0 holds the returned string.
            Dim results() As Object = Me.Invoke("mobileFetchUsers", New Object() {Password})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub mobileFetchUsersAsync(ByVal Password As String)
            Me.mobileFetchUsersAsync(Password, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form with the same one-element array.
        ''' </summary>
        Public Overloads Sub mobileFetchUsersAsync(ByVal Password As String, ByVal userState As Object)
            If (Me.mobileFetchUsersOperationCompleted Is Nothing) Then
                Me.mobileFetchUsersOperationCompleted = AddressOf Me.OnmobileFetchUsersOperationCompleted
            End If
            Me.InvokeAsync("mobileFetchUsers", New Object() {Password}, Me.mobileFetchUsersOperationCompleted, userState)
        End Sub
        
        Private Sub OnmobileFetchUsersOperationCompleted(ByVal arg As Object)
            ' Raises mobileFetchUsersCompleted only when a handler is attached.
            If (Not (Me.mobileFetchUsersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent mobileFetchUsersCompleted(Me, New mobileFetchUsersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Longitude comes before Latitude in this signature. All three numbers are Double, so
        ''' swapping the coordinates compiles and sends them under each other's element names.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/HostPosition", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function HostPosition(ByVal Ref As String, ByVal Longitude As Double, ByVal Latitude As Double, ByVal Speed As Double) As Boolean
            Dim results() As Object = Me.Invoke("HostPosition", New Object() {Ref, Longitude, Latitude, Speed})
            ' The reply is cast to Boolean. A Nothing element becomes False under CType, so a
            ' missing value reads the same as an explicit False.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub HostPositionAsync(ByVal Ref As String, ByVal Longitude As Double, ByVal Latitude As Double, ByVal Speed As Double)
            Me.HostPositionAsync(Ref, Longitude, Latitude, Speed, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts HostPosition asynchronously with the same four-element array, in the same order.
        ''' </summary>
        Public Overloads Sub HostPositionAsync(ByVal Ref As String, ByVal Longitude As Double, ByVal Latitude As Double, ByVal Speed As Double, ByVal userState As Object)
            If (Me.HostPositionOperationCompleted Is Nothing) Then
                Me.HostPositionOperationCompleted = AddressOf Me.OnHostPositionOperationCompleted
            End If
            Me.InvokeAsync("HostPosition", New Object() {Ref, Longitude, Latitude, Speed}, Me.HostPositionOperationCompleted, userState)
        End Sub
        
        Private Sub OnHostPositionOperationCompleted(ByVal arg As Object)
            ' Raises HostPositionCompleted only when a handler is attached.
            ' HostPositionCompletedEventArgs receives the raw Results, not the converted Boolean.
            If (Not (Me.HostPositionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent HostPositionCompleted(Me, New HostPositionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Mixes a Double user identifier with three strings. The three strings, Password, SQL and
        ''' FieldName, rely only on position to reach the right elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/mobileFetchList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function mobileFetchList(ByVal IDUser As Double, ByVal Password As String, ByVal SQL As String, ByVal FieldName As String) As String
            ' The array order IDUser, Password, SQL, FieldName has to match the signature for the
            ' base class's positional serialisation.
            Dim results() As Object = Me.Invoke("mobileFetchList", New Object() {IDUser, Password, SQL, FieldName})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub mobileFetchListAsync(ByVal IDUser As Double, ByVal Password As String, ByVal SQL As String, ByVal FieldName As String)
            Me.mobileFetchListAsync(IDUser, Password, SQL, FieldName, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the mobileFetchList callback on first use and shares it among later asynchronous
        ''' calls.
        ''' </summary>
        Public Overloads Sub mobileFetchListAsync(ByVal IDUser As Double, ByVal Password As String, ByVal SQL As String, ByVal FieldName As String, ByVal userState As Object)
            If (Me.mobileFetchListOperationCompleted Is Nothing) Then
                Me.mobileFetchListOperationCompleted = AddressOf Me.OnmobileFetchListOperationCompleted
            End If
            Me.InvokeAsync("mobileFetchList", New Object() {IDUser, Password, SQL, FieldName}, Me.mobileFetchListOperationCompleted, userState)
        End Sub
        
        Private Sub OnmobileFetchListOperationCompleted(ByVal arg As Object)
            ' Raises mobileFetchListCompleted only when a handler is attached; otherwise the reply
            ' is discarded.
            If (Not (Me.mobileFetchListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent mobileFetchListCompleted(Me, New mobileFetchListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
