' Sets up a client for calling the SiloFunctions SOAP web service over HTTP. Request sending and
' serialization come from SoapHttpClientProtocol, and the endpoint comes from the application
' setting that the constructor reads. Because the class is Partial, these members combine with any
' other declarations of SiloFunctions in this namespace. Three members share the
' useDefaultCredentialsSetExplicitly flag: the constructor seeds it, the UseDefaultCredentials
' setter raises it, and the Url setter reads it to decide whether leaving a local endpoint should
' drop the default credentials. Each OperationCompleted field is paired by name prefix with one
' public Completed event, in the same order.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ResponderService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SiloFunctionsSoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SiloFunctions
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of the OperationCompleted fields that follow holds a SendOrPostCallback, the
        ''' delegate type that SynchronizationContext.Post and AsyncOperation.PostOperationCompleted
        ''' accept to run code on a captured context. The prefix of each field matches one of the
        ''' Completed events declared further down, in the same order, so an operation added here
        ''' needs both a field and an event under the same prefix. None of these fields is assigned
        ''' in the constructor, so each starts as Nothing.
        ''' </summary>
        Private ManageNaxOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ManageNaxInputOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ManageNaxInputStateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SendTelegramOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ManageNaxOutputStateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSettingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private HeartbeatOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NaxFeedbackOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveGramOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveTelegramOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TelegramUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ResponderOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EyeAlarmOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EyeSwitchesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EyeCamerasOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EyeSwitchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EyeClearOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EyeAlarmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EyeAlarmsExOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EyeAlarmStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private xTestDatabaseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FetchRecordsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FetchJSONOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExecuteCommandOperationCompleted As System.Threading.SendOrPostCallback
        
        Private OpenFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ManageDocumentVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ExecuteAlgorithmOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UpdateFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SavePhotoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveLogOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ManageFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeployReportOperationCompleted As System.Threading.SendOrPostCallback
        
        Private mobileFetchRecordsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private mobileFetchAssetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private pythonFetchAssetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private mobileFetchUsersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private HostPositionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private mobileFetchListOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IdentifyHostOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DropFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DropAssetFileOperationCompleted As System.Threading.SendOrPostCallback
        
        Private mobileExecuteCommandOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveImageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DownloadImageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckMessagesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AppStateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckAlarmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckActiveAlarmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RomeoCoordsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private RomeoStatusOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AckNoticeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AckAlarmOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FetchAlarmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FetchActiveAlarmsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FetchMessagesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CurrentInfoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CurrentLongitudeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CurrentLatitudeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetCommandOperationCompleted As System.Threading.SendOrPostCallback
        
        Private UtilisedOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CalculateRouteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private AssetStateOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ClosestSiteOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ClosestSiteExOperationCompleted As System.Threading.SendOrPostCallback
        
        Private PanicOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DiligenceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CalculateETAOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ceoSubmitOperationCompleted As System.Threading.SendOrPostCallback
        
        Private idemOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ManageScannerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveVideoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveEyeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveAlarmPhotoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private EyeDemoOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveDocumentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ManageScanOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the current UseDefaultCredentials value must be left alone when Url
        ''' changes. True means either a caller chose the value through the UseDefaultCredentials
        ''' property, or the constructor started on an endpoint that IsLocalFileSystemWebService did
        ''' not report as local. False means the constructor turned default credentials on by itself
        ''' for a local endpoint, so the Url setter may turn them off again. As a Boolean field it
        ''' is False until something assigns it.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' Runs the SoapHttpClientProtocol constructor first, so the inherited Url and
            ' credential members exist before this constructor reads and writes them.
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter below rather than the base one.
            ' Its local-to-remote check therefore sees the earlier MyBase.Url, while the flag is
            ' still False, before the configured value is stored. The endpoint comes from the
            ' Procedures_ResponderService_SiloFunctions setting, so pointing the client elsewhere
            ' is a settings change.
            Me.Url = My.MySettings.Default.Procedures_ResponderService_SiloFunctions
            ' Chooses the starting credential mode from the URL just stored. A URL that
            ' IsLocalFileSystemWebService reports as local gets the default credentials turned on
            ' automatically.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed UseDefaultCredentials setter, which also sets
                ' useDefaultCredentialsSetExplicitly to True as a side effect.
                Me.UseDefaultCredentials = true
                ' Must come after the assignment above, because it undoes the True that the setter
                ' just wrote. The credentials are thus marked as chosen automatically, so a later
                ' move to a non-local Url can clear them. With the two steps swapped, the flag
                ' would end up True and default credentials would stay on for every later
                ' endpoint.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local starting URL, UseDefaultCredentials keeps the base value and the
                ' flag becomes True. No later Url change through this class will then alter the
                ' credential setting.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base Url rather than overriding it. The credential bookkeeping below
        ''' runs only when the object is used through a SiloFunctions-typed reference; code holding
        ''' it as SoapHttpClientProtocol or WebClientProtocol reaches the base property directly and
        ''' skips the bookkeeping.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' Reads straight from the base property; this class keeps no separate copy of the
                ' URL.
                Return MyBase.Url
            End Get
            Set
                ' Default credentials are dropped only when all three tests pass. Example: the
                ' constructor started on a local URL, leaving UseDefaultCredentials True and the
                ' flag False. Setting Url to a URL that IsLocalFileSystemWebService does not
                ' report as local then makes every test true, and the base value is switched off.
                ' If a caller had assigned UseDefaultCredentials, or the old URL was not local, or
                ' the new one is local too, the setting stays as it is. Moving from a non-local to
                ' a local URL never turns default credentials on; only the constructor does that.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase.UseDefaultCredentials rather than Me.UseDefaultCredentials so
                    ' the flag stays False. Going through the shadowed setter would record this
                    ' automatic change as if a caller had chosen it.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is replaced only after the check, because the check has to compare
                ' the old MyBase.Url against the incoming value.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property for the same reason as Url. A caller's choice is recorded only
        ''' when it is made through a SiloFunctions-typed reference.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reads the base value, which the Url setter may have switched off without
                ' touching the flag.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' Any assignment here, True or False, counts as explicit. Setting False after the
                ' constructor enabled credentials for a local URL still stops the Url setter from
                ' changing them later.
                MyBase.UseDefaultCredentials = value
                ' Among the members here, only the constructor writes False to the flag. Once this
                ' sets it True, the caller's choice survives every later Url change.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event ManageNaxCompleted As ManageNaxCompletedEventHandler
        
        '''<remarks/>
        Public Event ManageNaxInputCompleted As ManageNaxInputCompletedEventHandler
        
        '''<remarks/>
        Public Event ManageNaxInputStateCompleted As ManageNaxInputStateCompletedEventHandler
        
        '''<remarks/>
        Public Event SendTelegramCompleted As SendTelegramCompletedEventHandler
        
        '''<remarks/>
        Public Event ManageNaxOutputStateCompleted As ManageNaxOutputStateCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSettingCompleted As GetSettingCompletedEventHandler
        
        '''<remarks/>
        Public Event HeartbeatCompleted As HeartbeatCompletedEventHandler
        
        '''<remarks/>
        Public Event NaxFeedbackCompleted As NaxFeedbackCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveGramCompleted As SaveGramCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveTelegramCompleted As SaveTelegramCompletedEventHandler
        
        '''<remarks/>
        Public Event TelegramUserCompleted As TelegramUserCompletedEventHandler
        
        '''<remarks/>
        Public Event ResponderCompleted As ResponderCompletedEventHandler
        
        '''<remarks/>
        Public Event EyeAlarmCompleted As EyeAlarmCompletedEventHandler
        
        '''<remarks/>
        Public Event EyeSwitchesCompleted As EyeSwitchesCompletedEventHandler
        
        '''<remarks/>
        Public Event EyeCamerasCompleted As EyeCamerasCompletedEventHandler
        
        '''<remarks/>
        Public Event EyeSwitchCompleted As EyeSwitchCompletedEventHandler
        
        '''<remarks/>
        Public Event EyeClearCompleted As EyeClearCompletedEventHandler
        
        '''<remarks/>
        Public Event EyeAlarmsCompleted As EyeAlarmsCompletedEventHandler
        
        '''<remarks/>
        Public Event EyeAlarmsExCompleted As EyeAlarmsExCompletedEventHandler
        
        '''<remarks/>
        Public Event EyeAlarmStatusCompleted As EyeAlarmStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event xTestDatabaseCompleted As xTestDatabaseCompletedEventHandler
        
        '''<remarks/>
        Public Event FetchRecordsCompleted As FetchRecordsCompletedEventHandler
        
        '''<remarks/>
        Public Event FetchJSONCompleted As FetchJSONCompletedEventHandler
        
        '''<remarks/>
        Public Event ExecuteCommandCompleted As ExecuteCommandCompletedEventHandler
        
        '''<remarks/>
        Public Event OpenFileCompleted As OpenFileCompletedEventHandler
        
        '''<remarks/>
        Public Event ManageDocumentVersionCompleted As ManageDocumentVersionCompletedEventHandler
        
        '''<remarks/>
        Public Event ExecuteAlgorithmCompleted As ExecuteAlgorithmCompletedEventHandler
        
        '''<remarks/>
        Public Event UpdateFileCompleted As UpdateFileCompletedEventHandler
        
        '''<remarks/>
        Public Event SavePhotoCompleted As SavePhotoCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveLogCompleted As SaveLogCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveFileCompleted As SaveFileCompletedEventHandler
        
        '''<remarks/>
        Public Event ManageFileCompleted As ManageFileCompletedEventHandler
        
        '''<remarks/>
        Public Event DeployReportCompleted As DeployReportCompletedEventHandler
        
        '''<remarks/>
        Public Event mobileFetchRecordsCompleted As mobileFetchRecordsCompletedEventHandler
        
        '''<remarks/>
        Public Event mobileFetchAssetCompleted As mobileFetchAssetCompletedEventHandler
        
        '''<remarks/>
        Public Event pythonFetchAssetCompleted As pythonFetchAssetCompletedEventHandler
        
        '''<remarks/>
        Public Event mobileFetchUsersCompleted As mobileFetchUsersCompletedEventHandler
        
        '''<remarks/>
        Public Event HostPositionCompleted As HostPositionCompletedEventHandler
        
        '''<remarks/>
        Public Event mobileFetchListCompleted As mobileFetchListCompletedEventHandler
        
        '''<remarks/>
        Public Event IdentifyHostCompleted As IdentifyHostCompletedEventHandler
        
        '''<remarks/>
        Public Event DropFileCompleted As DropFileCompletedEventHandler
        
        '''<remarks/>
        Public Event DropAssetFileCompleted As DropAssetFileCompletedEventHandler
        
        '''<remarks/>
        Public Event mobileExecuteCommandCompleted As mobileExecuteCommandCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveImageCompleted As SaveImageCompletedEventHandler
        
        '''<remarks/>
        Public Event DownloadImageCompleted As DownloadImageCompletedEventHandler
        
        '''<remarks/>
        Public Event CheckMessagesCompleted As CheckMessagesCompletedEventHandler
        
        '''<remarks/>
        Public Event AppStateCompleted As AppStateCompletedEventHandler
        
        '''<remarks/>
        Public Event CheckAlarmsCompleted As CheckAlarmsCompletedEventHandler
        
        '''<remarks/>
        Public Event CheckActiveAlarmsCompleted As CheckActiveAlarmsCompletedEventHandler
        
        '''<remarks/>
        Public Event RomeoCoordsCompleted As RomeoCoordsCompletedEventHandler
        
        '''<remarks/>
        Public Event RomeoStatusCompleted As RomeoStatusCompletedEventHandler
        
        '''<remarks/>
        Public Event AckNoticeCompleted As AckNoticeCompletedEventHandler
        
        '''<remarks/>
        Public Event AckAlarmCompleted As AckAlarmCompletedEventHandler
        
        '''<remarks/>
        Public Event FetchAlarmsCompleted As FetchAlarmsCompletedEventHandler
        
        '''<remarks/>
        Public Event FetchActiveAlarmsCompleted As FetchActiveAlarmsCompletedEventHandler
        
        '''<remarks/>
        Public Event FetchMessagesCompleted As FetchMessagesCompletedEventHandler
        
        '''<remarks/>
        Public Event CurrentInfoCompleted As CurrentInfoCompletedEventHandler
        
        '''<remarks/>
        Public Event CurrentLongitudeCompleted As CurrentLongitudeCompletedEventHandler
        
        '''<remarks/>
        Public Event CurrentLatitudeCompleted As CurrentLatitudeCompletedEventHandler
        
        '''<remarks/>
        Public Event SetCommandCompleted As SetCommandCompletedEventHandler
        
        '''<remarks/>
        Public Event UtilisedCompleted As UtilisedCompletedEventHandler
        
        '''<remarks/>
        Public Event CalculateRouteCompleted As CalculateRouteCompletedEventHandler
        
        '''<remarks/>
        Public Event AssetStateCompleted As AssetStateCompletedEventHandler
        
        '''<remarks/>
        Public Event ClosestSiteCompleted As ClosestSiteCompletedEventHandler
        
        '''<remarks/>
        Public Event ClosestSiteExCompleted As ClosestSiteExCompletedEventHandler
        
        '''<remarks/>
        Public Event PanicCompleted As PanicCompletedEventHandler
        
        '''<remarks/>
        Public Event DiligenceCompleted As DiligenceCompletedEventHandler
        
        '''<remarks/>
        Public Event CalculateETACompleted As CalculateETACompletedEventHandler
        
        '''<remarks/>
        Public Event ceoSubmitCompleted As ceoSubmitCompletedEventHandler
        
        '''<remarks/>
        Public Event idemCompleted As idemCompletedEventHandler
        
        '''<remarks/>
        Public Event ManageScannerCompleted As ManageScannerCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveVideoCompleted As SaveVideoCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveEyeCompleted As SaveEyeCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveAlarmPhotoCompleted As SaveAlarmPhotoCompletedEventHandler
        
        '''<remarks/>
        Public Event EyeDemoCompleted As EyeDemoCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveDocumentCompleted As SaveDocumentCompletedEventHandler
        
        '''<remarks/>
        Public Event ManageScanCompleted As ManageScanCompletedEventHandler
        
    End Class
    
End Namespace
