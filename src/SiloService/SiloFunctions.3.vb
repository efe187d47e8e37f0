Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace SiloService
    
    Partial Public Class SiloFunctions
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each event reports the end of one asynchronous remote call. Subscribe before starting
        ''' the call to be told when it finishes. In Visual Basic, raising an event with no handlers
        ''' attached does nothing, so subscribing is optional.
        ''' </summary>
        Public Event SaveFileCompleted As SaveFileCompletedEventHandler
        
        Public Event ManageFileCompleted As ManageFileCompletedEventHandler
        
        Public Event DeployReportCompleted As DeployReportCompletedEventHandler
        
        ''' <summary>
        ''' Event names, lower-case ones included, are public members, so renaming one breaks any
        ''' caller attached through Handles or AddHandler.
        ''' </summary>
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
        
        ''' <summary>
        ''' Each event has its own delegate type, so a handler must match that delegate's signature.
        ''' </summary>
        Public Event RomeoCoordsCompleted As RomeoCoordsCompletedEventHandler
        
        Public Event RomeoStatusCompleted As RomeoStatusCompletedEventHandler
        
        Public Event AckNoticeCompleted As AckNoticeCompletedEventHandler
        
        Public Event AckAlarmCompleted As AckAlarmCompletedEventHandler
        
        Public Event FetchAlarmsCompleted As FetchAlarmsCompletedEventHandler
    End Class
    
End Namespace
