Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SiloService
    
    Partial Public Class SiloFunctions
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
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
    End Class
End Namespace
