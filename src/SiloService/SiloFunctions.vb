' Declares the client side of the SOAP binding named SiloFunctionsSoap, as a partial class derived
' from SoapHttpClientProtocol whose visible part sets the endpoint and credential behaviour and
' declares, for each operation named here, a private SendOrPostCallback field and a public
' completion event with a matching name. The constructor reads the endpoint address from
' application settings. When that address is a local file-system web service, the constructor
' turns on default credentials and records that the caller did not choose this. The shadowed Url
' and UseDefaultCredentials properties share the useDefaultCredentialsSetExplicitly flag, so
' credentials enabled that way are dropped when the endpoint later moves off the local file
' system, while a value the caller set is kept. Option Strict Off permits late binding and
' implicit narrowing conversions throughout.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SiloService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SiloFunctionsSoap", [Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SiloFunctions
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each SendOrPostCallback field in this list pairs by name with one completion event
        ''' declared below, for example HeartbeatOperationCompleted with HeartbeatCompleted.
        ''' SendOrPostCallback is the delegate type that a SynchronizationContext posts, and it is
        ''' the type SoapHttpClientProtocol's asynchronous invocation accepts for returning a
        ''' finished call on the caller's context. The constructor assigns none of these fields, so
        ''' each starts as Nothing.
        ''' </summary>
        Private HeartbeatOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ActiveViewDeviceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ActiveViewPersonRegisterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ActiveViewPersonGetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ActiveViewAlertsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ActiveViewReportSitesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ActiveViewAlertOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ActiveViewSupporSitesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ActiveViewSupporAssetsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ActiveViewSupportFaultTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ActiveViewSupportRegisterOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NotificationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private NotificationsClearOperationCompleted As System.Threading.SendOrPostCallback
        
        Private FetchStageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private TeltonikaOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CheckLicenseOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ViewReportOperationCompleted As System.Threading.SendOrPostCallback
        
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
        
        ''' <summary>
        ''' Several names keep the service's lowercase or unusual spelling (mobileFetchRecords,
        ''' pythonFetchAsset, ActiveViewSupporSites). Keep each field's prefix identical to its
        ''' event's name so the pairs stay traceable.
        ''' </summary>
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
        
        Private SaveDocumentOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ManageScanOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSettingOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True when UseDefaultCredentials counts as the caller's choice. False when only the
        ''' constructor switched it on for a local file-system endpoint. The Url setter reads this
        ''' flag to decide whether it may undo that implicit setting. Like every Boolean field it
        ''' starts False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            ' Runs the SoapHttpClientProtocol constructor first, so the inherited Url and
            ' credential properties hold their defaults before the lines below overwrite them.
            MyBase.New
            ' The address comes from the settings entry Procedures_SiloService_SiloFunctions, so
            ' pointing the client at another server is a configuration change. The assignment goes
            ' through the shadowed Url setter below rather than straight to the base property.
            Me.Url = My.MySettings.Default.Procedures_SiloService_SiloFunctions
            ' IsLocalFileSystemWebService is inherited from the protocol base class and reports
            ' whether the address refers to a service on the local file system. Only that case
            ' gets default credentials automatically.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Assigning through the shadowed property sets useDefaultCredentialsSetExplicitly
                ' to True as a side effect, so the next line must follow this one and put the flag
                ' back to False. If the two lines were swapped, the flag would stay True and the
                ' Url setter could never revert this default.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a remote endpoint, credentials keep the base default and the flag is set
                ' True. This marks the credential setting as fixed, so later Url changes will not
                ' alter it.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows replaces the inherited Url, so every assignment made through this class's type
        ''' runs the credential check first. Code that holds the object as SoapHttpClientProtocol
        ''' reaches the base property directly and skips the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' Credentials are cleared only when all three hold: the current address is local,
                ' credentials were switched on implicitly, and the new address is not local.
                ' Example: constructed with a local address, UseDefaultCredentials is True and the
                ' flag is False, so assigning a remote Url resets credentials to False. If the
                ' caller had set UseDefaultCredentials itself, or the new address is also local,
                ' nothing changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property rather than Me.UseDefaultCredentials, so the flag
                    ' stays False. Going through the shadowed setter would wrongly mark this reset
                    ' as the caller's explicit choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The old address has to be tested before this assignment replaces it, which is
                ' why the check comes first.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadowed so that any assignment made through this class, True or False, counts as the
        ''' caller's explicit choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' After construction nothing sets the flag back to False. Once a caller assigns
                ' credentials, later Url changes leave them as set.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event HeartbeatCompleted As HeartbeatCompletedEventHandler
        
        '''<remarks/>
        Public Event ActiveViewDeviceCompleted As ActiveViewDeviceCompletedEventHandler
        
        '''<remarks/>
        Public Event ActiveViewPersonRegisterCompleted As ActiveViewPersonRegisterCompletedEventHandler
        
        '''<remarks/>
        Public Event ActiveViewPersonGetCompleted As ActiveViewPersonGetCompletedEventHandler
        
        '''<remarks/>
        Public Event ActiveViewAlertsCompleted As ActiveViewAlertsCompletedEventHandler
        
        '''<remarks/>
        Public Event ActiveViewReportSitesCompleted As ActiveViewReportSitesCompletedEventHandler
        
        '''<remarks/>
        Public Event ActiveViewAlertCompleted As ActiveViewAlertCompletedEventHandler
        
        '''<remarks/>
        Public Event ActiveViewSupporSitesCompleted As ActiveViewSupporSitesCompletedEventHandler
        
        '''<remarks/>
        Public Event ActiveViewSupporAssetsCompleted As ActiveViewSupporAssetsCompletedEventHandler
        
        '''<remarks/>
        Public Event ActiveViewSupportFaultTypesCompleted As ActiveViewSupportFaultTypesCompletedEventHandler
        
        '''<remarks/>
        Public Event ActiveViewSupportRegisterCompleted As ActiveViewSupportRegisterCompletedEventHandler
        
        '''<remarks/>
        Public Event NotificationsCompleted As NotificationsCompletedEventHandler
        
        '''<remarks/>
        Public Event NotificationsClearCompleted As NotificationsClearCompletedEventHandler
        
        '''<remarks/>
        Public Event FetchStageCompleted As FetchStageCompletedEventHandler
        
        '''<remarks/>
        Public Event TeltonikaCompleted As TeltonikaCompletedEventHandler
        
        '''<remarks/>
        Public Event CheckLicenseCompleted As CheckLicenseCompletedEventHandler
        
        '''<remarks/>
        Public Event ViewReportCompleted As ViewReportCompletedEventHandler
        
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
        
        ''' <summary>
        ''' Events from here on follow the same pattern as those above, without the empty remarks
        ''' tag. Each uses a delegate type named after its operation with CompletedEventHandler
        ''' appended, and that delegate fixes the signature a handler must have.
        ''' </summary>
        Public Event SaveFileCompleted As SaveFileCompletedEventHandler
        
        Public Event ManageFileCompleted As ManageFileCompletedEventHandler
        
        Public Event DeployReportCompleted As DeployReportCompletedEventHandler
        
        Public Event mobileFetchRecordsCompleted As mobileFetchRecordsCompletedEventHandler
        
        Public Event mobileFetchAssetCompleted As mobileFetchAssetCompletedEventHandler
        
        Public Event pythonFetchAssetCompleted As pythonFetchAssetCompletedEventHandler
        
        Public Event mobileFetchUsersCompleted As mobileFetchUsersCompletedEventHandler
        
        Public Event HostPositionCompleted As HostPositionCompletedEventHandler
        
        Public Event mobileFetchListCompleted As mobileFetchListCompletedEventHandler
        
        Public Event IdentifyHostCompleted As IdentifyHostCompletedEventHandler
        
        Public Event DropFileCompleted As DropFileCompletedEventHandler
        
        Public Event DropAssetFileCompleted As DropAssetFileCompletedEventHandler
        
        Public Event mobileExecuteCommandCompleted As mobileExecuteCommandCompletedEventHandler
        
        Public Event SaveImageCompleted As SaveImageCompletedEventHandler
        
        Public Event DownloadImageCompleted As DownloadImageCompletedEventHandler
        
        Public Event CheckMessagesCompleted As CheckMessagesCompletedEventHandler
        
        Public Event AppStateCompleted As AppStateCompletedEventHandler
        
        Public Event CheckAlarmsCompleted As CheckAlarmsCompletedEventHandler
        
        Public Event CheckActiveAlarmsCompleted As CheckActiveAlarmsCompletedEventHandler
        
        Public Event RomeoCoordsCompleted As RomeoCoordsCompletedEventHandler
        
        Public Event RomeoStatusCompleted As RomeoStatusCompletedEventHandler
        
        Public Event AckNoticeCompleted As AckNoticeCompletedEventHandler
        
        Public Event AckAlarmCompleted As AckAlarmCompletedEventHandler
        
        Public Event FetchAlarmsCompleted As FetchAlarmsCompletedEventHandler
        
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
        
        ''' <summary>
        ''' GetSettingCompleted closes the list. To add an operation in the same pattern, add both a
        ''' callback field above and an event here, with matching name prefixes.
        ''' </summary>
        Public Event GetSettingCompleted As GetSettingCompletedEventHandler
        
    End Class
    
End Namespace
