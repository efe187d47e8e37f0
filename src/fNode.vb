' Runs one batch of a polling engine as a Windows form. Startup arguments pick the batch number
' and whether the engine handles alarms or scans. Each pass claims one row of the API table and
' calls a REST reporting service with that row's key pair. CallRoutine hands the claimed row to
' EventData, and EventData calls CallRoutine again when it finishes, so passes run as a chain on
' the UI thread; tCycle restarts the chain when a pass starts no fetch. The other fetchers copy
' registry and report data (sites, devices, routes, tags, patrols and alarm events) into local
' tables, creating rows they cannot find. Batch, DoTags and Startup are the shared state, and
' timestamps cross the service boundary with a fixed two-hour shift against UTC.
Imports ADODB
Imports Microsoft.Win32
Imports Newtonsoft.Json.Linq
Imports System.Threading.Tasks
Imports RestSharp
Imports Newtonsoft.Json

''' <summary>
''' Fields are only read and written on the UI thread. Timer ticks run there, and the code after
''' each Await resumes there because the chain first starts from Load under the Windows Forms
''' synchronization context. That is why no locking guards Batch, DoTags or Startup.
''' </summary>
Public Class fNode
    Private WithEvents tCycle As New Timer
    Private WithEvents tReset As New Timer

    ''' <summary>
    ''' Batch number taken from the B= argument. It selects which API rows this engine claims and
    ''' re-arms. It stays 0 when no argument is given, so that engine works on the rows whose Batch
    ''' is 0.
    ''' </summary>
    Dim Batch As Integer = 0
    ''' <summary>
    ''' Title and fetchers test this flag differently. The title shows SCANS only for 1, while the
    ''' fetchers choose the alarm source names only for 0 and the scan names for any other value. A
    ''' value of 2 therefore reads ALARMS in the title but fetches scan events. The default 0 means
    ''' alarm mode everywhere.
    ''' </summary>
    Dim DoTags As Integer = 0
    ''' <summary>
    ''' Stays True until the first batch re-arm has run its nested pass. While it is True, claimed
    ''' rows are passed a Backlog of -12 hours instead of -1.
    ''' </summary>
    Dim Startup As Boolean = True
    Dim PatrolRoutine As Boolean = True

    ''' <summary>
    ''' Parses the arguments, labels the window and starts the first pass synchronously. Load
    ''' therefore returns only after CallRoutine has claimed a row and its fetch has reached its
    ''' first Await.
    ''' </summary>
    Private Sub fNode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Element 0 is the program path, and it is scanned like the rest, so every element
            ' that contains B= anywhere is parsed. A later match overwrites an earlier one.
            Dim cArgs() As String = System.Environment.GetCommandLineArgs()
            For Each argument As String In cArgs
                ' Example: the argument B=3;1 becomes "3;1", which gives Batch 3 and DoTags 1
                ' through implicit string-to-Integer conversion. Without a semicolon, splits(1)
                ' throws after Batch has already been set, and the empty Catch leaves DoTags at 0.
                ' A non-numeric part throws an InvalidCastException, which is swallowed the same
                ' way.
                If argument.Contains("B=") Then
                    argument = argument.Replace("B=", "")
                    Dim splits() As String = argument.Split(";"c)
                    Batch = splits(0)
                    DoTags = splits(1)
                End If
            Next
        Catch ex As Exception

        End Try
        Try
            ' Only a DoTags of exactly 1 labels the window SCANS. The same text goes to the form
            ' caption and to the title label, so both show the batch number and the mode.
            Dim Tagging = "ALARMS" : If DoTags = 1 Then Tagging = "SCANS"
            Me.Text = "ActiveTrack|API engine " & Batch & " (" & Tagging & ")"
            Me.lTitle.Text = "ActiveTrack|API engine " & Batch & " (" & Tagging & ")"
            ' The window starts minimised. The first pass runs from Load, and later passes are
            ' chained by the fetches, or run on tCycle's tick half a second after a pass that
            ' starts no fetch.
            Me.WindowState = FormWindowState.Minimized
            ' Sets the delay between a pass that starts no fetch and the next pass. APICallV1Async
            ' sets the same 500 ms value again before it arms the timer.
            tCycle.Interval = 500
            CallRoutine()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The timer is disabled first, so one tick gives exactly one pass. APICallV1Async, and a
    ''' pass of CallRoutine that starts no fetch, arm it again.
    ''' </summary>
    Private Sub tCycle_Tick(sender As Object, e As EventArgs) Handles tCycle.Tick
        tCycle.Enabled = False
        Try
            CallRoutine()
        Catch ex As Exception
            Feedback(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each pass claims one API row of this batch, lowest IDKey first, and starts its fetch. The
    ''' fetch calls CallRoutine again when it finishes, so the work runs as a chain of passes rather
    ''' than on a timer. When no row is Ready, the whole batch is re-armed and the chain goes on.
    ''' A pass that starts no fetch (a Done row, an empty batch or an error, which is logged)
    ''' arms tCycle instead, and the next pass runs on its tick.
    ''' </summary>
    Private Sub CallRoutine()
        Try
            ' When no database connection can be made, no row is touched, and the pass is retried
            ' on the next tick.
            If ConnectServer() Then
                ' As in every lookup here, the arguments are table, column to match, column to
                ' return and value to match. So this returns the IDKey of an API row whose Done is
                ' 1, or zero when there is none. The lookup ignores Batch, and nothing in this class
                ' sets Done to 1, so one such row anywhere in API holds back the passes of every
                ' batch until it is cleared.
                Dim Done As Double = RetrieveValue("API", "Done", "IDKey", 1)
                If Done = 0 Then
                    ' TOP 1 with ORDER BY IDKey makes successive passes walk the batch in
                    ' ascending key order. A row leaves the candidate set as soon as its Ready
                    ' flag is cleared below.
                    Dim APISQL As String = "Select TOP 1 * FROM API WHERE Batch = " & Batch & " AND Ready = 1 ORDER BY IDKey"
                    Dim APIRST As Recordset = RecordsetCreator(APISQL)
                    If Not APIRST.EOF Then
                        ' The fields are converted implicitly. A NULL in any of them, such as a
                        ' row with no LastAPICall yet, makes the String or DateTime conversion
                        ' throw before Ready is cleared. The Catch then logs the error and arms
                        ' the timer, so the same row is tried again on every tick until the column
                        ' is filled.
                        Dim IDKey As Double = APIRST.Fields("IDKey").Value
                        Dim Client As String = APIRST.Fields("Client").Value
                        Dim ClientCode As String = APIRST.Fields("ClientCode").Value
                        Dim LastAPICall As DateTime = APIRST.Fields("LastAPICall").Value
                        Dim APIKey As String = APIRST.Fields("APIKey").Value
                        Dim SecretKey As String = APIRST.Fields("SecretKey").Value
                        ' Ready is cleared before the fetch starts and nothing in the fetchers
                        ' sets it back. A row whose call fails is therefore not retried until the
                        ' whole batch is re-armed.
                        ExecuteCommand("Update API SET Ready = 0 WHERE IDKey = " & IDKey)
                        ' Backlog is counted in hours and is negative. APICallV1Async adds it to
                        ' LastAPICall to open its window: a last call stored as 10:00 with -1
                        ' gives 09:00, before the two-hour shift.
                        Dim Backlog As Integer = -1
                        If Startup Then Backlog = -12
                        ' The returned Task is not awaited. EventData runs on this thread up to
                        ' the Await of its HTTP call, then control returns here and this pass
                        ' ends. Its continuation later resumes on the UI thread, writes the
                        ' results and calls CallRoutine, which keeps the chain going. EventData
                        ' catches its own exceptions, so the Task carries none back.
                        Dim Fetch = EventData(ClientCode, Client, LastAPICall, APIKey, SecretKey, IDKey, Backlog)
                    Else
                        ' This re-arms every row of the batch at once. The recursive CallRoutine
                        ' runs while Startup is still True, so the first row after the reset also
                        ' gets the 12 hour backlog. Startup turns False only after that call
                        ' returns. A batch without rows has nothing to claim, so it waits for
                        ' tCycle's tick instead of calling itself again.
                        ExecuteCommand("Update API SET Ready = 1, Done = 0 WHERE Batch = " & Batch)
                        Feedback("************************************************")
                        Feedback("BATCH RESET")
                        Feedback("************************************************")
                        If RetrieveValue("API", "Batch", "IDKey", Batch) = "0" Then tCycle.Enabled = True Else CallRoutine()
                        Startup = False
                    End If
                    ' The recordset is closed only after any nested pass started by the re-arm
                    ' branch has returned, so it stays open while that pass runs.
                    APIRST.Close()
                Else
                    ' A Done row found anywhere in the table leaves this engine polling every 500
                    ' ms without claiming rows.
                    tCycle.Enabled = True
                End If
            Else
                tCycle.Enabled = True
            End If
        Catch ex As Exception
            ' Any error in the pass, whether from a query, a field conversion or the re-arm
            ' update, is logged and then retried on the next tick, so the chain does not stop.
            Feedback(ex.Message)
            tCycle.Enabled = True
        End Try
    End Sub

    ''' <summary>
    ''' Claims the next Ready row of the batch the same way CallRoutine does, but fetches through
    ''' APICallV1Async. When no row is Ready it re-arms the batch and clears Startup, without
    ''' logging, without a nested pass and without arming the timer. Errors are swallowed without a
    ''' message.
    ''' </summary>
    Private Sub EventCalls()
        Try
            Dim Done As Double = RetrieveValue("API", "Done", "IDKey", 1)
            If Done = 0 Then
                Dim APIRST As Recordset = RecordsetCreator("Select TOP 1 * FROM API WHERE Batch = " & Batch & " AND Ready = 1 ORDER BY IDKey")
                If Not APIRST.EOF Then
                    Dim IDKey As Double = APIRST.Fields("IDKey").Value
                    Dim Client As String = APIRST.Fields("Client").Value
                    Dim ClientCode As String = APIRST.Fields("ClientCode").Value
                    Dim LastAPICall As DateTime = APIRST.Fields("LastAPICall").Value
                    Dim APIKey As String = APIRST.Fields("APIKey").Value
                    Dim SecretKey As String = APIRST.Fields("SecretKey").Value
                    ExecuteCommand("Update API SET Ready = 0 WHERE IDKey = " & IDKey)
                    Dim Backlog As Integer = -1
                    If Startup Then Backlog = -12
                    Dim Fetch = APICallV1Async(ClientCode, LastAPICall, APIKey, SecretKey, IDKey, Backlog)
                Else
                    ExecuteCommand("Update API SET Ready = 1, Done = 0 WHERE Batch = " & Batch)
                    Startup = False
                End If
                APIRST.Close()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the sites listed in TakeonSites into Sites, creating the owning Clients row first
    ''' when needed. A site is matched on its external Site id and a client on its external ID. A
    ''' client is created only when a Tenants row has an ID equal to the row's ClientCode; without
    ''' one, the site is skipped with no message. Each source row has its own Try, so a bad row is
    ''' logged and the loop moves on.
    ''' </summary>
    Private Sub FixTakeonSites()
        Try
            ' DISTINCT collapses exact duplicates only. Two rows with the same SiteID but
            ' different names both arrive; the second then finds the site created by the first and
            ' is skipped.
            Dim rstTO As Recordset = RecordsetCreator("SELECT DISTINCT ClientCode, Client, ClientID, Site, SiteID FROM TakeonSites")
            If Not rstTO.EOF Then
                Do Until rstTO.EOF
                    Try
                        Dim ClientCode As String = rstTO.Fields("ClientCode").Value
                        Dim ClientID As String = rstTO.Fields("ClientID").Value
                        Dim Client As String = rstTO.Fields("Client").Value
                        Dim SiteID As String = rstTO.Fields("SiteID").Value
                        Dim Site As String = rstTO.Fields("Site").Value
                        ' No address column is selected from TakeonSites, so sites created here
                        ' always get an empty Address.
                        Dim Address As String = ""
                        Dim IDSite As Double = 0
                        ' Rows with an empty SiteID are passed over without a message. A NULL in
                        ' any selected column throws when it is assigned to a String, and that row
                        ' is logged instead.
                        If SiteID <> "" Then
                            IDSite = RetrieveValue("Sites", "[Site id]", "IDSite", SiteID)
                            If IDSite = 0 Then
                                If ClientID <> "" Then
                                    'Find the tenant
                                    Dim IDClient As Double = RetrieveValue("Clients", "ID", "IDClient", ClientID)
                                    If IDClient = 0 Then
                                        ' The tenant is looked up by the take-on row's ClientCode,
                                        ' while the client itself is keyed by ClientID. One tenant
                                        ' can therefore receive several clients here.
                                        Dim IDTenant As Double = RetrieveValue("Tenants", "ID", "IDTenant", ClientCode)
                                        If IDTenant > 0 Then
                                            ExecuteCommand("Insert Into Clients (IDTenant, Client, ID) Values (" & IDTenant & ", '" & CleanString(Client, False, False, False) & "', '" & SqlText(ClientID) & "')")
                                            ' The new client's key is read back by its external ID
                                            ' rather than taken from the insert. If no row can be
                                            ' found, IDClient stays 0 and the site below is not
                                            ' created.
                                            IDClient = RetrieveValue("Clients", "ID", "IDClient", ClientID)
                                            Feedback("Registered new client " & Client)
                                        End If
                                    End If
                                    If IDClient > 0 Then
                                        ExecuteCommand("Insert Into Sites (IDClient, Site, [Site id], Address) Values (" & IDClient & ", '" & CleanString(Site, False, False, False) & "', '" & SqlText(SiteID) & "', '" & CleanString(Address, False, False, False) & "')")
                                        IDSite = RetrieveValue("Sites", "[Site id]", "IDSite", SiteID)
                                        Feedback("Registered new site " & Site)
                                    End If
                                End If
                            End If
                        End If
                    Catch ex As Exception
                        Feedback(ex.Message)
                    End Try
                    rstTO.MoveNext()
                Loop
            End If
            rstTO.Close()
        Catch ex As Exception
            Feedback(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies devices from TakeonDevices into Assets, but only for sites that already exist.
    ''' Devices with an unknown site, an empty AssetID or a Device id already present in Assets are
    ''' skipped silently. The asset's ID column gets the serial with an at- prefix and Serial gets
    ''' the serial itself. Every asset insert in this class uses that same layout.
    ''' </summary>
    Private Sub FixTakeonDevices()
        Try
            Dim rstTO As Recordset = RecordsetCreator("SELECT SiteID, Asset, AssetID, Serial FROM TakeonDevices")
            If Not rstTO.EOF Then
                Do Until rstTO.EOF
                    Try
                        Dim SiteID As String = rstTO.Fields("SiteID").Value
                        Dim Asset As String = rstTO.Fields("Asset").Value
                        Dim AssetID As String = rstTO.Fields("AssetID").Value
                        Dim Serial As String = rstTO.Fields("Serial").Value
                        Dim IDSite As Double = 0
                        ' The site is resolved before the AssetID test, so even rows without an
                        ' AssetID cost one lookup.
                        IDSite = RetrieveValue("Sites", "[Site id]", "IDSite", SiteID)
                        If IDSite > 0 Then
                            If AssetID <> "" Then
                                Dim IDAsset As Double = RetrieveValue("Assets", "[Device id]", "IDAsset", AssetID)
                                If IDAsset = 0 Then
                                    ExecuteCommand("Insert Into Assets (IDSite, Asset, [Device id], ID, Serial) Values (" & IDSite & ", '" & CleanString(Asset, False, False, False) & "', '" & SqlText(AssetID) & "', 'at-" & SqlText(Serial) & "', '" & SqlText(Serial) & "')")
                                    Feedback("Registered new asset " & Asset)
                                End If
                            End If
                        End If
                    Catch ex As Exception
                        Feedback(ex.Message)
                    End Try
                    rstTO.MoveNext()
                Loop
            End If
            rstTO.Close()
        Catch ex As Exception
            Feedback(ex.Message)
        End Try
    End Sub

    Private Sub AssertTags()
        Try
            Dim SiteRST As Recordset = RecordsetCreator("Select DISTINCT IDSite, IDTag FROM SiteTags")
            If Not SiteRST.EOF Then

                Do Until SiteRST.EOF
                    Dim IDSite As Double = SiteRST.Fields("IDSite").Value
                    Dim IDTag As Double = SiteRST.Fields("IDTag").Value
                    ExecuteCommand("Insert Into ")
                    SiteRST.MoveNext()
                Loop
            End If
            SiteRST.Close()
        Catch ex As Exception
            Feedback(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Resolves an event type name to its EventTypes row, inserting the name the first time it
    ''' appears, and returns the row's IDEventType and IDAlertType. The caller raises an alert only
    ''' when IDAlertType is above zero, so a type stays silent until its row is linked to an alert
    ''' type. On any exception the structure comes back with both fields zero.
    ''' </summary>
    Private Function ManageEventType(EventType As String) As IncidentType
        '1. Check for this incident in the events table
        Try

            ' The lookup is an exact match on the cleaned name. Callers pass names already
            ' upper-cased, so one stored row serves each distinct upper-case spelling.
            Dim TypeRST As Recordset = RecordsetCreator("Select * FROM EventTypes WHERE EventType = '" & CleanString(EventType, False, False, False) & "'")
            If TypeRST.EOF Then
                ' BaseType is the name with underscores turned into spaces, so TAG_NOT_READ is
                ' stored with BaseType "TAG NOT READ". Alert and IDAlertType are not set by the
                ' insert; they take the table's defaults, which the re-read below picks up.
                ExecuteCommand("Insert Into EventTypes (EventType, BaseType) Values ('" & SqlText(EventType) & "', '" & SqlText(EventType.Replace("_", " ")) & "')")
                TypeRST = RecordsetCreator("Select * FROM EventTypes WHERE EventType = '" & CleanString(EventType, False, False, False) & "'")
            End If
            ManageEventType.IDEventType = TypeRST.Fields("IDEventType").Value
            ManageEventType.IDAlertType = TypeRST.Fields("IDAlertType").Value

            ' When a type is flagged Alert but not yet linked, the value RetrieveValueWithInput
            ' returns for the row's BaseType is written back as its IDAlertType. The returned
            ' structure was filled before this update, so the current call still returns 0; only
            ' later events of that type pick up the stored link.
            If TypeRST.Fields("Alert").Value = True And TypeRST.Fields("IDAlertType").Value = 0 Then
                Dim IDAlertType As Double = RetrieveValueWithInput("AlertType", "AlertType", "IDAlertType", TypeRST.Fields("BaseType").Value)
                ExecuteCommand("Update EventTypes SET IDAlertType = " & IDAlertType & " WHERE IDEventType = " & ManageEventType.IDEventType)
            End If
            TypeRST.Close()
        Catch ex As Exception
            Feedback(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' Every text value spliced into SQL in this class passes through CleanString with all three
    ''' flags off. A Nothing value, such as a missing JSON field, is turned into an empty string
    ''' first.
    ''' </summary>
    Private Function SqlText(Value As String) As String
        Return CleanString(If(Value, ""), False, False, False)
    End Function

    ''' <summary>
    ''' Checks a numeric literal before it is spliced into SQL. The text must parse as a finite
    ''' Double under the invariant culture and Float style, which allows a sign, a decimal point and
    ''' an exponent but no thousands separator. The trimmed original text is returned, not a
    ''' reformatted number.
    ''' </summary>
    Private Function SqlNumber(Value As String) As String
        Dim Number As Double
        ' Example: " 12.50 " passes and is returned as "12.50". Nothing, "1,5", "NaN" and
        ' "Infinity" all throw a FormatException, which the Try around each caller catches.
        If Value Is Nothing OrElse Not Double.TryParse(Value, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, Number) OrElse Double.IsNaN(Number) OrElse Double.IsInfinity(Number) Then
            Throw New FormatException("Invalid number: " & Value)
        End If
        Return Value.Trim
    End Function
#Region "Form control and feedback"
    ''' <summary>
    ''' Drag state for moving the window by its feedback list. mousex and mousey hold the cursor's
    ''' offset from the form's top-left corner at the moment the button went down.
    ''' </summary>
    Private drag As Boolean
    Private mousex As Integer
    Private mousey As Integer

    Private Sub lstFeedback_MouseDown(sender As Object, e As MouseEventArgs) Handles lstFeedback.MouseDown
        drag = True
        ' Example: with the form's left edge at 100 and the cursor at 130, mousex is 30. Moving
        ' the cursor to 230 then puts the form's left edge at 200, so the window follows the
        ' pointer without jumping.
        mousex = Windows.Forms.Cursor.Position.X - Me.Left
        mousey = Windows.Forms.Cursor.Position.Y - Me.Top
    End Sub

    Private Sub lstFeedback_MouseMove(sender As Object, e As MouseEventArgs) Handles lstFeedback.MouseMove
        If drag Then
            Me.Top = Windows.Forms.Cursor.Position.Y - mousey
            Me.Left = Windows.Forms.Cursor.Position.X - mousex
        End If
    End Sub

    Private Sub lstFeedback_MouseUp(sender As Object, e As MouseEventArgs) Handles lstFeedback.MouseUp
        drag = False
    End Sub

    ''' <summary>
    ''' Logs a message with the local time to the second, both into lstFeedback and to the debug
    ''' output. Every error inside is swallowed, so a failure while logging, including a Nothing
    ''' message, never reaches the caller's pass. The method is Public, so other code can log
    ''' through it.
    ''' </summary>
    Public Sub Feedback(Message As String)
        Try
            If Message.ToUpper.Contains("INSTANCE") Then Dim Stop1 = 1
            ' Inserting at index 0 keeps the newest message at the top of the list.
            lstFeedback.Items.Insert(0, Format(Now, "HH:mm:ss") & vbTab & Message)
            Debug.Print(Format(Now, "HH:mm:ss") & vbTab & Message)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub tReset_Tick(sender As Object, e As EventArgs) Handles tReset.Tick
        Try
        Catch ex As Exception

        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Get the sites
    ''' </summary>
    Private Async Function SiteCalls(ClientCode As String, APIKey As String, SecretKey As String, IDKey As Double) As Task
        ' Downloads the site list of one client and registers any site, owning client or attached
        ' device that is not yet known locally. Each row has its own Try, and the method ends with
        ' the usual closing update on the API row, then calls CallRoutine.
        Try
            ' Each fetcher builds its own RestClient with a 30 second timeout against
            ' My.Settings.APIServer and disposes it straight after the response. The row's key
            ' pair is sent in the X-API-KEY and X-API-SECRET headers.
            Dim options As New RestClientOptions(My.Settings.APIServer) With {.MaxTimeout = 30000}
            Dim restClient As New RestClient(options)
            Dim request As New RestRequest("/api/v1/api-proxy-service/api/registry/site/list?clientId=" & ClientCode)
            request.AddHeader("X-API-KEY", APIKey)
            request.AddHeader("X-API-SECRET", SecretKey)
            Dim response = Await restClient.ExecuteAsync(request)
            restClient.Dispose()
            Dim Content = response.Content
            Dim Running As Boolean = True
            Dim Reason As String = "DATA RETRIEVED"
            ' The body is classified before it is parsed. A null body or the literal [] means no
            ' data. After that, inside Running, the upper-cased body is searched for FORBIDDEN and
            ' ERROR. These are substring tests, so either word anywhere in the body, in any case,
            ' takes the failure branch. Each failure branch keeps Done at 0 and stamps CycleEnded
            ' and APIReturned, and the same block recurs in every fetcher.
            If Content Is Nothing Then
                Running = False
                Reason = "NO DATA"
                ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
            End If
            ' In Visual Basic a string comparison treats Nothing as an empty string, so this test
            ' does not throw when the body is null.
            If Content = "[]" Then
                Running = False
                Reason = "NO DATA"
                ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
            End If
            ' Running guards the ToUpper calls, which would throw on a null body.
            If Running Then
                If Content.ToUpper.Contains("FORBIDDEN") Then
                    Running = False
                    Reason = "API KEY NOT VALID"
                    ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                End If
                If Content = "[]" Then
                    Running = False
                    Reason = "NO DATA"
                    ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                End If
                If Content.ToUpper.Contains("ERROR") Then
                    Running = False
                    Reason = Content
                    Feedback("!!!!!!!!!!!!!! " & Content)
                    ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                End If
            End If
            If Running Then
                ' A body that is not a JSON array throws here. The outer Catch logs the error, the
                ' closing update after the loop is skipped, and CallRoutine still runs at the end.
                Dim Rows = JArray.Parse(Content)
                For Each Row As JObject In Rows
                    Try
                        ' ClientID is the API row's own client code and is used only to find the
                        ' tenant below. CompanyID, taken from each site row, identifies the
                        ' client.
                        Dim ClientID As String = ClientCode
                        Dim CompanyID As String = ""
                        Dim Client As String = ""
                        Dim SiteID As String = ""
                        Dim Site As String = ""
                        Dim DeviceID As String = ""
                        Dim Device As String = ""
                        Dim DeviceSerial As String = ""
                        Dim Phone As String = ""
                        ' These reads call ToString on the token. A key present with a JSON null
                        ' gives an empty string, but a missing key gives Nothing, which throws and
                        ' abandons the whole site row.
                        CompanyID = Row("companyId").ToString
                        Client = Row("companyName").ToString
                        SiteID = Row("id").ToString
                        Site = Row("name").ToString
                        Dim siteJObject As JObject
                        Dim Address As String = ""
                        ' Assigning the indexer result to a JObject casts it. A missing key yields
                        ' Nothing, and a value that is not an object throws, which the empty Catch
                        ' leaves as Nothing, so the blocks below that test for Nothing are
                        ' skipped.
                        Try
                            siteJObject = Row("site")
                        Catch ex As Exception

                        End Try
                        Dim addressJObject As JObject
                        Try
                            addressJObject = Row("address")
                        Catch ex As Exception

                        End Try
                        Dim deviceDataJO As JObject
                        Try
                            deviceDataJO = Row("deviceData")
                        Catch ex As Exception

                        End Try
                        ' Any of the four address keys missing makes ToString throw, and that
                        ' drops the whole site row, not just its address.
                        If addressJObject IsNot Nothing Then
                            Dim BuildingNumber As String = addressJObject("buildingNumber").ToString
                            Dim BuildingName As String = addressJObject("buildingName").ToString
                            Dim Street As String = addressJObject("street").ToString
                            Dim City As String = addressJObject("city").ToString
                            ' Parts are joined in the order name, number, street, city, each
                            ' followed by ", ". Trim removes only the final space. Example: number
                            ' "12", street "Main Rd" and city "Town" with no building name give
                            ' "12, Main Rd, Town,".
                            If BuildingName <> "" Then Address = Address & BuildingName & ", "
                            If BuildingNumber <> "" Then Address = Address & BuildingNumber & ", "
                            If Street <> "" Then Address = Address & Street & ", "
                            If City <> "" Then Address = Address & City & ", "
                            Address = Trim(Address)
                        End If

                        ' These values are converted from JToken without ToString, so a missing
                        ' key gives Nothing rather than an exception. A missing id compares equal
                        ' to "" in Visual Basic, so no asset is registered for that device.
                        If deviceDataJO IsNot Nothing Then
                            DeviceID = deviceDataJO("id")
                            Device = deviceDataJO("name")
                            DeviceSerial = deviceDataJO("sn")
                            Phone = deviceDataJO("phoneNumber")
                        End If
                        Dim IDSite As Double = 0
                        If SiteID <> "" Then
                            IDSite = RetrieveValue("Sites", "[Site id]", "IDSite", SiteID)
                            ' Registration is ordered because a site needs an IDClient, and a
                            ' client is only created under a tenant whose ID equals this API row's
                            ' client code. When neither the client nor the tenant is found, the
                            ' site stays unregistered and no message is shown.
                            If IDSite = 0 Then
                                'Find the tenant
                                Dim IDClient As Double = RetrieveValue("Clients", "ID", "IDClient", CompanyID)
                                If IDClient = 0 Then
                                    Dim IDTenant As Double = RetrieveValue("Tenants", "ID", "IDTenant", ClientID)
                                    If IDTenant > 0 Then
                                        ExecuteCommand("Insert Into Clients (IDTenant, Client, ID) Values (" & IDTenant & ", '" & CleanString(Client, False, False, False) & "', '" & SqlText(CompanyID) & "')")
                                        IDClient = RetrieveValue("Clients", "ID", "IDClient", CompanyID)
                                        Feedback("Registered new client " & Client)
                                    End If
                                End If
                                If IDClient > 0 Then
                                    ExecuteCommand("Insert Into Sites (IDClient, Site, [Site id], Address) Values (" & IDClient & ", '" & CleanString(Site, False, False, False) & "', '" & SqlText(SiteID) & "', '" & CleanString(Address, False, False, False) & "')")
                                    IDSite = RetrieveValue("Sites", "[Site id]", "IDSite", SiteID)
                                    Feedback("Registered new site " & Site)
                                End If
                            End If
                        End If
                        Dim IDAsset As Double = 0
                        ' A device is registered only once its site has a key, whether found or
                        ' just created. An asset already known by Device id keeps its existing
                        ' site and name.
                        If IDSite > 0 Then
                            If DeviceID <> "" Then
                                IDAsset = RetrieveValue("Assets", "[Device id]", "IDAsset", DeviceID)
                                If IDAsset = 0 Then
                                    ExecuteCommand("Insert Into Assets (IDSite, Asset, [Device id], ID, Serial) Values (" & IDSite & ", '" & CleanString(Device, False, False, False) & "', '" & SqlText(DeviceID) & "', 'at-" & SqlText(DeviceSerial) & "', '" & SqlText(DeviceSerial) & "')")
                                    Feedback("Registered new asset " & Device)
                                End If
                            End If
                        End If
                    Catch ex As Exception
                        Feedback(ex.Message)
                    End Try
                Next
                ' Success and failure write the same closing update, so CycleEnded and APIReturned
                ' are stamped even when the list was empty or refused.
                ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
            Else
                ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
            End If
        Catch ex As Exception
            Feedback(ex.Message)
        End Try
        ' CallRoutine runs after the Try, so the pass chain continues whatever happened above.
        CallRoutine()
    End Function

    Private Async Function DeviceCalls(ClientCode As String, APIKey As String, SecretKey As String, IDKey As Double) As Task
        ' Downloads one client's device list and adds devices whose site is already registered. It
        ' never creates sites. Devices already in Assets by Device id are left unchanged,
        ' including their site. Unlike SiteCalls, it writes no closing update on the API row when
        ' the list is processed.
        Try
            Dim options As New RestClientOptions(My.Settings.APIServer) With {.MaxTimeout = 30000}
            Dim client As New RestClient(options)
            Dim request As New RestRequest("/api/v1/api-proxy-service/api/registry/device/list?clientId=" & ClientCode)
            request.AddHeader("X-API-KEY", APIKey)
            request.AddHeader("X-API-SECRET", SecretKey)
            Dim response = Await client.ExecuteAsync(request)
            client.Dispose()
            Dim Content = response.Content
            Dim Running As Boolean = True
            Dim Reason As String = "DATA RETRIEVED"
            If Content Is Nothing Then
                Running = False
                Reason = "NO DATA"
                ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
            End If
            If Content = "[]" Then
                Running = False
                Reason = "NO DATA"
                ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
            End If
            If Running Then
                If Content.ToUpper.Contains("FORBIDDEN") Then
                    Running = False
                    Reason = "API KEY NOT VALID"
                    ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                End If
                If Content = "[]" Then
                    Running = False
                    Reason = "NO DATA"
                    ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                End If
                If Content.ToUpper.Contains("ERROR") Then
                    Running = False
                    Reason = Content
                    Feedback("!!!!!!!!!!!!!! " & Content)
                    ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                End If
            End If
            If Running Then
                Dim Rows = JArray.Parse(Content)
                For Each Row As JObject In Rows
                    ' These five reads sit outside any per-row Try. A device missing one of the
                    ' keys throws on ToString, which ends the loop for the rest of the list; the
                    ' outer Catch logs the error and CallRoutine still runs.
                    Dim SiteID As String = Row("siteId").ToString
                    Dim ID As String = Row("id").ToString
                    Dim Name As String = Row("name").ToString
                    Dim Serial As String = Row("serialNumber").ToString
                    Dim Imei As String = Row("imei").ToString
                    If SiteID <> "" Then
                        If ID <> "" Then
                            Dim IDAsset As Double = RetrieveValue("Assets", "[Device id]", "IDAsset", ID)
                            If IDAsset = 0 Then
                                Dim IDSite As Double = RetrieveValue("Sites", "[Site id]", "IDSite", SiteID)
                                If IDSite > 0 Then
                                    ' This is the only asset insert that also stores the IMEI. The
                                    ' ID and Serial columns follow the at- prefix layout used by
                                    ' every asset insert in this class.
                                    ExecuteCommand("Insert Into Assets (IDSite, Asset, [Device id], ID, Serial, IMEI) Values (" & IDSite & ", '" & CleanString(Name, False, False, False) & "', '" & SqlText(ID) & "', 'at-" & SqlText(Serial) & "', '" & SqlText(Serial) & "', '" & SqlText(Imei) & "')")
                                    Feedback("Added asset " & Name)
                                Else
                                    ' A device whose site is unknown is logged, and the message
                                    ' comes back on every run until the site is registered.
                                    Feedback("Unknown site " & SiteID)
                                End If
                            End If
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Feedback(ex.Message)
        End Try
        CallRoutine()
    End Function

    Private Async Function RouteCalls(ClientCode As String, APIKey As String, SecretKey As String, IDKey As Double) As Task
        ' Downloads one client's routes, adds missing Routes rows under sites that are already
        ' registered, and then fills RouteScheduling from each route's timetable. Existing routes
        ' keep their name and site, and only their missing schedule rows are added.
        Try
            Dim options As New RestClientOptions(My.Settings.APIServer) With {.MaxTimeout = 30000}
            Dim client As New RestClient(options)
            Dim request As New RestRequest("/api/v1/api-proxy-service/api/registry/route/list?clientId=" & ClientCode)
            request.AddHeader("X-API-KEY", APIKey)
            request.AddHeader("X-API-SECRET", SecretKey)
            Dim response = Await client.ExecuteAsync(request)
            client.Dispose()
            Dim Content = response.Content
            Dim Running As Boolean = True
            Dim Reason As String = "DATA RETRIEVED"
            If Content Is Nothing Then
                Running = False
                Reason = "NO DATA"
                ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
            End If
            If Content = "[]" Then
                Running = False
                Reason = "NO DATA"
                ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
            End If
            If Running Then
                If Content.ToUpper.Contains("FORBIDDEN") Then
                    Running = False
                    Reason = "API KEY NOT VALID"
                    ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                End If
                If Content = "[]" Then
                    Running = False
                    Reason = "NO DATA"
                    ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                End If
                If Content.ToUpper.Contains("ERROR") Then
                    Running = False
                    Reason = Content
                    Feedback("!!!!!!!!!!!!!! " & Content)
                    ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                End If
            End If
            If Running Then
                Dim Rows = JArray.Parse(Content)
                For Each Row As JObject In Rows
                    Dim SiteID As String = Row("siteId").ToString
                    Dim ID As String = Row("id").ToString
                    Dim Name As String = Row("name").ToString
                    ' The site is looked up for every route. A route whose site is not registered
                    ' is skipped without a message, so none of its schedule is read.
                    Dim IDSite As Double = RetrieveValue("Sites", "[Site id]", "IDSite", SiteID)
                    If IDSite > 0 Then
                        ' Routes are keyed on the service's route id through the RouteID column.
                        ' The new key is read back the same way right after the insert.
                        Dim IDRoute As Double = RetrieveValue("Routes", "RouteID", "IDRoute", ID)
                        If IDRoute = 0 Then
                            ExecuteCommand("Insert Into Routes (IDSite, Route, RouteID) values (" & IDSite & ", '" & CleanString(Name, False, False, False) & "', '" & CleanString(ID, False, False, False) & "')")
                            IDRoute = RetrieveValue("Routes", "RouteID", "IDRoute", ID)
                            Feedback("Added route " & Name)
                        End If
                        Dim controlPoints As JToken
                        Try
                            controlPoints = Row("controlPoints")
                        Catch ex As Exception

                        End Try
                        ' The schedule is processed for new and existing routes alike. IDRoute
                        ' must be above zero, which also covers an insert that did not produce a
                        ' readable row.
                        If IDRoute > 0 Then
                            Try
                                ' The timetable is read as timeTable.schedule: a list of day
                                ' entries, each with a type and a list of timeTablePoints holding
                                ' startAt and duration. A route without a timetable throws here;
                                ' the Catch logs it and the route itself stays registered.
                                Dim scheduleJA As JArray = Row("timeTable")("schedule")
                                For Each tableJO As JObject In scheduleJA
                                    Dim daySchedule As String = tableJO("type").ToString
                                    Dim pointsJA As JArray = tableJO("timeTablePoints")
                                    For Each schedulePoint As JObject In pointsJA
                                        Dim startAt As String = schedulePoint("startAt").ToString
                                        ' duration is converted from JToken without ToString and
                                        ' is then checked by SqlNumber. A non-numeric or missing
                                        ' value throws, which stops the rest of this route's
                                        ' schedule but not the other routes.
                                        Dim duration As String = schedulePoint("duration")
                                        ' A type other than REPEAT is stored as the day name
                                        ' given. REPEAT expands into one row per weekday. For
                                        ' example, a REPEAT point starting at 22:00 yields seven
                                        ' rows, MONDAY through SUNDAY, and each is checked on its
                                        ' own, so a rerun adds none of them again.
                                        If daySchedule <> "REPEAT" Then
                                            ' A schedule point is identified by route, day name
                                            ' and start text. Duration is not part of the match,
                                            ' so a changed duration for an existing point is not
                                            ' written.
                                            Dim IDSchedule As Double = RetrieveData("Select IDSchedule FROM RouteScheduling WHERE IDRoute = " & IDRoute & " AND DayName = '" & SqlText(daySchedule) & "' AND Start = '" & SqlText(startAt) & "'", "IDSchedule", False, False)
                                            If IDSchedule = 0 Then
                                                ExecuteCommand("Insert Into RouteScheduling (IDRoute, DayName, Start, Duration) Values (" & IDRoute & ", '" & SqlText(daySchedule) & "', '" & SqlText(startAt) & "', " & SqlNumber(duration) & ")")
                                                Feedback("Added scheduled " & Name & " >>> " & daySchedule & " " & startAt)
                                            End If
                                        Else
                                            Dim DayNames = {"MONDAY", "TUESDAY", "WEDNESDAY", "THURSDAY", "FRIDAY", "SATURDAY", "SUNDAY"}
                                            For Each day In DayNames
                                                Dim IDSchedule As Double = RetrieveData("Select IDSchedule FROM RouteScheduling WHERE IDRoute = " & IDRoute & " AND DayName = '" & day & "' AND Start = '" & SqlText(startAt) & "'", "IDSchedule", False, False)
                                                If IDSchedule = 0 Then
                                                    ExecuteCommand("Insert Into RouteScheduling (IDRoute, DayName, Start, Duration) Values (" & IDRoute & ", '" & day & "', '" & SqlText(startAt) & "', " & SqlNumber(duration) & ")")
                                                    Feedback("Added scheduled " & Name & " >>> " & day & " " & startAt)
                                                End If
                                            Next
                                        End If
                                    Next
                                Next
                            Catch ex As Exception
                                Feedback(ex.Message)
                            End Try
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Feedback(ex.Message)
        End Try
        CallRoutine()
    End Function


    Private Async Function PatrolData(ClientCode As String, LastAPICall As DateTime, APIKey As String, SecretKey As String, IDKey As Double, Backlog As Integer) As Task
        ' Fetches one client's patrol report for a fixed window and updates matching Patrols rows
        ' with their tag counts, recording each tag in SiteTags and PatrolTags. Patrols are
        ' matched here, never created. The method ends by recomputing asset links, missed counts
        ' and statuses across the whole Patrols table, then calls CallRoutine.
        Try

            Dim StartCheck As Date
            Dim EndCheck As Date

            ' The window is built through text. Formatting yesterday with a literal 05:00:00 and
            ' converting it back gives yesterday at 05:00; one day later, reformatted with
            ' 07:00:00, gives today at 07:00. Both are then shifted back two hours. A run at any
            ' time today therefore asks for 03:00Z yesterday to 05:00Z today, a 26-hour window
            ' that depends only on the date.
            EndCheck = Now
            StartCheck = DateAdd(DateInterval.Day, -1, EndCheck)
            StartCheck = Format(StartCheck, "yyyy-MM-dd 05:00:00")
            EndCheck = DateAdd(DateInterval.Day, 1, StartCheck)
            EndCheck = Format(EndCheck, "yyyy-MM-dd 07:00:00")
            StartCheck = DateAdd(DateInterval.Hour, -2, StartCheck)
            EndCheck = DateAdd(DateInterval.Hour, -2, EndCheck)

            Dim StartSearch As String = Format(StartCheck, "yyyy-MM-ddTHH:mm:ssZ")
            Dim EndSearch As String = Format(EndCheck, "yyyy-MM-ddTHH:mm:ssZ")

            Dim sourceNames As String = ""
            If DoTags = 0 Then
                sourceNames = "PATROL_FAILED,ALARM,PANIC,CALLME,SAB,TAG_NOT_READ"
            Else
                sourceNames = "READ,TAG_COMPLETED"
            End If


            ' CycleStarted is stamped before the request is sent. DoEvents lets the form process
            ' pending messages, such as repaints, before the call goes out.
            ExecuteCommand("Update API SET CycleStarted = GETDATE() WHERE IDKey = " & IDKey)
            Application.DoEvents()

            Dim options As New RestClientOptions(My.Settings.APIServer) With {.MaxTimeout = 30000}
            Dim client As New RestClient(options)
            ' The patrol report takes only the window and the client code; no source names are
            ' sent.
            Dim request As New RestRequest("/api/v1/api-proxy-service/api/report/patrol?eventRangeStart=" & StartSearch & "&eventRangeEnd=" & EndSearch & "&clientId=" & ClientCode)
            request.AddHeader("X-API-KEY", APIKey)
            request.AddHeader("X-API-SECRET", SecretKey)
            Dim response = Await client.ExecuteAsync(request)
            client.Dispose()
            Dim Content As String = response.Content
            Dim Running As Boolean = True
            Dim Reason As String = "DATA RETRIEVED"
            If Content Is Nothing Then
                Running = False
                Reason = "NO DATA"
                ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
            End If
            If Content = "[]" Then
                Running = False
                Reason = "NO DATA"
                ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
            End If
            If Running Then
                If Content.ToUpper.Contains("FORBIDDEN") Then
                    Running = False
                    Reason = "API KEY NOT VALID"
                    ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                End If
                If Content = "[]" Then
                    Running = False
                    Reason = "NO DATA"
                    ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                End If
                If Content.ToUpper.Contains("ERROR") Then
                    Running = False
                    Reason = Content
                    Feedback("!!!!!!!!!!!!!! " & Content)
                    ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                End If
            End If
            ' This update runs on failure as well as success, and it touches every API row with
            ' this client code, not only IDKey. EndCheck still carries the two-hour shift here, so
            ' the stored LastAPICall is today 05:00 in the example above.
            ExecuteCommand("Update API SET LastAPICall = '" & Format(EndCheck, "yyyy-MM-dd HH:mm:ss") & "', LastResponse = '" & SqlText(Reason) & "' WHERE ClientCode = '" & ClientCode & "'")
            Dim Captured As Integer = 0
            Dim Patrols As Integer = 0
            If Running Then
                ExecuteCommand("Update API SET APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                ' LastAPIData is written only when the body passed the checks, again for every row
                ' of the client code.
                ExecuteCommand("Update API SET LastAPIData = '" & Format(EndCheck, "yyyy-MM-dd HH:mm:ss") & "' WHERE ClientCode = '" & ClientCode & "'")
                Application.DoEvents()
                Try
                    ' Backlog appears only in this log line; the window above does not use it.
                    Feedback("-----> " & ClientCode & " " & Format(EndCheck, "dd/MM/yyyy HH:mm:ss") & " = " & Math.Abs(Backlog) & " hrs")
                    Dim Rows = JArray.Parse(Content)

                    For Each Row As JObject In Rows
                        Captured += 1
                        Dim IDPatrol As Double = 0
                        Dim SiteID As String = ""
                        Dim RouteID As String = ""
                        Dim RouteName As String = ""
                        Dim PatrolID As String = ""
                        Dim PatrolTotal As Integer = 0
                        Dim PatrolScanned As Integer = 0
                        Dim IDRoute As Double = 0
                        Dim PatrolStart As DateTime
                        Dim PatrolEnded As DateTime

                        Try
                            ' Times arrive as ISO text ending in Z. Replacing T with a space and
                            ' dropping Z lets the implicit conversion parse them, and adding two
                            ' hours gives local time: a start of 08:15:00Z is stored as 10:15.
                            Dim tempStart As String = Row("start")
                            Dim tempEnded As String = Row("end")
                            tempStart = tempStart.Replace("T", " ")
                            tempStart = tempStart.Replace("Z", "")
                            PatrolStart = tempStart
                            PatrolStart = DateAdd(DateInterval.Hour, 2, PatrolStart)
                            tempEnded = tempEnded.Replace("T", " ")
                            tempEnded = tempEnded.Replace("Z", "")
                            PatrolEnded = tempEnded
                            PatrolEnded = DateAdd(DateInterval.Hour, 2, PatrolEnded)
                            PatrolID = Row("patrolId")

                            ' Each optional field has its own Try, so a missing site, route, tag
                            ' list or count leaves its default (empty text, Nothing or 0) instead
                            ' of dropping the patrol. Indexing a missing route object throws
                            ' inside the Try and is absorbed the same way.
                            Try
                                SiteID = Row("site")("id")
                            Catch ex As Exception

                            End Try

                            Try
                                RouteID = Row("route")("id")
                            Catch ex As Exception

                            End Try

                            Try
                                RouteName = Row("route")("name")
                            Catch ex As Exception

                            End Try

                            Dim tagArray As JArray
                            Try
                                tagArray = Row("tags")
                            Catch ex As Exception

                            End Try

                            Try
                                PatrolTotal = Row("totalTags")
                            Catch ex As Exception

                            End Try
                            Try
                                PatrolScanned = Row("scannedTags")
                            Catch ex As Exception

                            End Try

                            ' Everything below depends on the route. The site comes from the
                            ' Routes row, not from the patrol's own site field, which is read
                            ' above but not used in the matching.
                            IDRoute = RetrieveValue("Routes", "RouteID", "IDRoute", RouteID)
                            If IDRoute > 0 Then
                                Dim IDSite As Double = RetrieveValue("Routes", "IDRoute", "IDSite", IDRoute)
                                ' Only sites that have a ReportRecipients row are processed.
                                ' Patrols on other sites are passed over without a message.
                                Dim IDReportUnit As Double = RetrieveValue("ReportRecipients", "IDSite", "IDSite", IDSite)
                                If IDReportUnit > 0 Then
                                    ' A patrol is matched on route and start time to the second,
                                    ' after the two-hour shift. A patrol with no existing row is
                                    ' only logged as missing.
                                    IDPatrol = RetrieveData("Select IDPatrol FROM Patrols WHERE IDRoute = " & IDRoute & " AND PatrolStart = '" & Format(PatrolStart, "yyyy-MM-dd HH:mm:ss") & "'", "IDPatrol", False, False)
                                    If IDPatrol > 0 Then
                                        Patrols += 1
                                        ' Required and Scanned are overwritten on every run, so
                                        ' the latest report wins; Missed and Status are recomputed
                                        ' from them at the end.
                                        ExecuteCommand("Update Patrols SET Required = " & PatrolTotal & ", Scanned = " & PatrolScanned & " WHERE IDPatrol = " & IDPatrol)
                                        If tagArray IsNot Nothing Then
                                            For Each tag As JObject In tagArray
                                                Dim TagName As String = ""
                                                ' A tag's read time defaults to the patrol start.
                                                ' When arrived is present it is used as written,
                                                ' without the two-hour shift the patrol times
                                                ' receive.
                                                Dim TagStart As DateTime = PatrolStart
                                                Dim TagStatus As String = "Not scanned"
                                                Try
                                                    TagName = tag("name")
                                                Catch ex As Exception
                                                End Try
                                                Try
                                                    TagStatus = tag("status")
                                                Catch ex As Exception
                                                End Try
                                                Try
                                                    Dim arrived As String = tag("arrived")
                                                    arrived = arrived.Replace("T", " ")
                                                    arrived = arrived.Replace("Z", "")

                                                    TagStart = arrived
                                                Catch ex As Exception
                                                End Try
                                                ' A JSON null status converts to Nothing, which
                                                ' compares equal to "" in Visual Basic, so it is
                                                ' also replaced with "Not scanned".
                                                If TagStatus = "" Then TagStatus = "Not scanned"
                                                '1. Check that the tag is assigned to the site
                                                Dim IDTag As Double = RetrieveData("Select * FROM SiteTags WHERE IDSite = " & IDSite & " AND TagName = '" & CleanString(TagName, False, False, False) & "'", "IDTag", False, False)
                                                If IDTag = 0 Then
                                                    If TagName <> "" Then
                                                        ExecuteCommand("Insert Into SiteTags (IDSite, TagName) Values (" & IDSite & ", '" & CleanString(TagName, False, False, False) & "')")
                                                        IDTag = RetrieveData("Select * FROM SiteTags WHERE IDSite = " & IDSite & " AND TagName = '" & CleanString(TagName, False, False, False) & "'", "IDTag", False, False)
                                                        Feedback("Added tag " & TagName)
                                                    End If
                                                End If
                                                '2. Check that the tag is recorded on the patrol
                                                Dim IDScan As Double = RetrieveData("Select IDTags FROM PatrolTags WHERE IDPatrol = " & IDPatrol & " AND IDTag = " & IDTag, "IDTags", False, False)
                                                If IDScan = 0 Then
                                                    ExecuteCommand("Insert Into PatrolTags (IDPatrol, IDTag, ReadStart, ReadEnd, Status) Values (" & IDPatrol & ", " & IDTag & ", '" & Format(TagStart, "yyyy-MM-dd HH:mm:ss") & "','" & Format(TagStart, "yyyy-MM-dd HH:mm:ss") & "', '" & CleanString(TagStatus, False, False, False) & "')")
                                                    Feedback("Scanned tag " & TagName)
                                                End If
                                            Next
                                        End If
                                    Else
                                        Feedback("Missing patrol " & ClientCode)
                                    End If
                                End If
                            Else
                                Feedback("Missing routes " & ClientCode)
                            End If

                            Application.DoEvents()

                        Catch ex As Exception
                            Feedback(ex.Message)
                        End Try

                    Next
                Catch ex As Exception
                    Feedback(ex.Message)
                End Try
                Feedback(Captured & " events processed, " & Patrols & " patrols managed")
                ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE() WHERE IDKey = " & IDKey)
                Application.DoEvents()
            End If


            ' These statements run after every patrol fetch, whether or not data came back, and
            ' they cover every row in Patrols, not just this client's. A patrol without an asset
            ' takes one from an asset on its site; when a site has several assets, the database
            ' picks which one.
            ExecuteCommand("UPDATE Patrols SET IDAsset = Assets.IDAsset FROM Patrols INNER JOIN Assets ON Patrols.IDSite = Assets.IDSite WHERE (Patrols.IDAsset = 0) AND (Patrols.IDSite > 0)")
            ' A status arriving from the service as READ is stored as Scanned, so all the
            ' PatrolTags rows share one spelling.
            ExecuteCommand("UPDATE PatrolTags SET Status = 'Scanned' WHERE Status = 'READ'")
            Feedback("Update missed tags")
            ' Missed is recomputed for every patrol from the counts written above.
            ExecuteCommand("Update Patrols Set Missed = Required - Scanned")
            Feedback("Update patrol statuses")
            ' The status updates run in order and each one can overwrite the one before. Example:
            ' Required 10 and Scanned 0 gives Failed; Scanned 10 passes the earlier tests but ends
            ' as Complete. Rows whose Required is 0 keep whatever status they had.
            ExecuteCommand("Update Patrols Set Status = 'Failed patrol' WHERE Scanned = 0 AND Required > 0")
            ExecuteCommand("Update Patrols Set Status = 'Incomplete patrol' WHERE Scanned > 0 AND Missed > 0 AND Required > 0")
            ' The percentage is computed by the database with the column types of Scanned and
            ' Required. A patrol that passes this test overrides Incomplete.
            ExecuteCommand("Update Patrols Set Status = 'Acceptable patrol' WHERE Scanned > 0 AND (Scanned/Required)*100 > 80 AND Required > 0")
            ExecuteCommand("Update Patrols Set Status = 'Complete patrol' WHERE Scanned = Required AND Required > 0")
        Catch ex As Exception
            Feedback(ex.Message)
            ' The message is cut to 640 characters and stored as LastResponse on every row of the
            ' client code.
            ExecuteCommand("Update API SET LastResponse = '" & CleanString(Strings.Left(ex.Message, 640), False, False, False) & "' WHERE ClientCode = '" & ClientCode & "'")
            ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE() WHERE IDKey = " & IDKey)
        End Try
        CallRoutine()
    End Function

    Private Async Function TagCalls(ClientCode As String, APIKey As String, SecretKey As String, IDKey As Double) As Task
        ' Downloads one client's tag list and adds tags not yet in SiteTags for their registered
        ' site. The name goes to TagName, tagIdentifier to ID, and the record's own id to [Tag
        ' system id]. The ID column is the one APICallV1Async matches event rfid values against.
        Try
            Dim options As New RestClientOptions(My.Settings.APIServer) With {.MaxTimeout = 30000}
            Dim client As New RestClient(options)
            Dim request As New RestRequest("/api/v1/api-proxy-service/api/registry/tag/list?clientId=" & ClientCode)
            request.AddHeader("X-API-KEY", APIKey)
            request.AddHeader("X-API-SECRET", SecretKey)
            Dim response = Await client.ExecuteAsync(request)
            client.Dispose()
            Dim Content = response.Content
            Dim Running As Boolean = True
            Dim Reason As String = "DATA RETRIEVED"
            If Content Is Nothing Then
                Running = False
                Reason = "NO DATA"
                ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
            End If
            If Content = "[]" Then
                Running = False
                Reason = "NO DATA"
                ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
            End If
            If Running Then
                If Content.ToUpper.Contains("FORBIDDEN") Then
                    Running = False
                    Reason = "API KEY NOT VALID"
                    ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                End If
                If Content = "[]" Then
                    Running = False
                    Reason = "NO DATA"
                    ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                End If
                If Content.ToUpper.Contains("ERROR") Then
                    Running = False
                    Reason = Content
                    Feedback("!!!!!!!!!!!!!! " & Content)
                    ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                End If
            End If
            If Running Then
                Dim Rows = JArray.Parse(Content)
                For Each Row As JObject In Rows
                    Dim siteID As String = ""
                    ' These reads use ToString outside any per-row Try, so a tag missing one of
                    ' the keys ends the loop and is logged by the outer Catch.
                    Dim Name As String = Row("name").ToString
                    Dim Identifier As String = Row("tagIdentifier").ToString
                    Dim ID As String = Row("id").ToString
                    Try
                        siteID = Row("site")("id").ToString
                    Catch ex As Exception

                    End Try
                    ' A missing site object leaves siteID empty. Such a tag has no site key and is
                    ' skipped.
                    Dim IDSite As Double = RetrieveValue("Sites", "[Site id]", "IDSite", siteID)
                    If IDSite > 0 Then
                        ' Tags are matched by identifier within the site, so the same identifier
                        ' on two sites gives two rows.
                        Dim IDTag As Double = RetrieveData("Select IDTag FROM SiteTags WHERE ID = '" & SqlText(Identifier) & "' AND IDSite = " & IDSite, "IDTag", False, False)
                        If IDTag = 0 Then
                            ExecuteCommand("Insert Into SiteTags (IDSite, TagName, ID, [Tag system id]) values (" & IDSite & ", '" & CleanString(Name, False, False, False) & "', '" & CleanString(Identifier, False, False, False) & "', '" & SqlText(ID) & "')")
                            Feedback("Added tag " & Name)
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            Feedback(ex.Message)
        End Try
    End Function

    Private Async Function APICallV1Async(ClientCode As String, LastAPICall As DateTime, APIKey As String, SecretKey As String, IDKey As Double, Backlog As Integer) As Task
        ' Fetches one client's alarm or scan events for the window from LastAPICall plus Backlog
        ' hours up to now, and applies each event directly. It resolves site and asset, creates
        ' them when the event carries enough detail, and stores GPS positions, heartbeats, tag
        ' scans and alerts. It keeps one Payloads row per unresolved site and result. Unlike
        ' EventData, it writes to these tables itself instead of to APIBuffer.
        Try
            ' Example: a stored LastAPICall of 10:00, a Backlog of -1 and a clock at 12:30 give a
            ' window of 07:00Z to 10:30Z. The start takes both the backlog hour and the two-hour
            ' shift.
            Dim StartCheck As Date = LastAPICall
            Dim EndCheck As Date = Now

            StartCheck = DateAdd(DateInterval.Hour, Backlog, StartCheck)
            StartCheck = DateAdd(DateInterval.Hour, -2, StartCheck)
            EndCheck = DateAdd(DateInterval.Hour, -2, EndCheck)

            Dim StartSearch As String = Format(StartCheck, "yyyy-MM-ddTHH:mm:ssZ")
            Dim EndSearch As String = Format(EndCheck, "yyyy-MM-ddTHH:mm:ssZ")
            ' Checked is the local time of this fetch and is written as APICalled on every alert
            ' this run creates.
            Dim Checked As Date = Now

            Dim sourceNames As String = ""
            If DoTags = 0 Then
                sourceNames = "PATROL_FAILED,ALARM,PANIC,CALLME,SAB,TAG_NOT_READ"
            Else
                sourceNames = "READ,TAG_COMPLETED"
            End If


            ExecuteCommand("Update API SET CycleStarted = GETDATE() WHERE IDKey = " & IDKey)

            Dim options As New RestClientOptions(My.Settings.APIServer) With {.MaxTimeout = 30000}
            Dim client As New RestClient(options)
            ' sourceNames restricts the report to the event types of the current mode, either the
            ' alarm list or the scan list.
            Dim request As New RestRequest("/api/v1/api-proxy-service/api/report/eventAlarm?eventRangeStart=" & StartSearch & "&eventRangeEnd=" & EndSearch & "&clientId=" & ClientCode & "&sourceNames=" & sourceNames)
            request.AddHeader("X-API-KEY", APIKey)
            request.AddHeader("X-API-SECRET", SecretKey)
            Dim response = Await client.ExecuteAsync(request)
            client.Dispose()
            Dim Content As String = response.Content
            Dim Running As Boolean = True
            Dim Reason As String = "DATA RETRIEVED"
            If Content Is Nothing Then
                Running = False
                Reason = "NO DATA"
                ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
            End If
            If Content = "[]" Then
                Running = False
                Reason = "NO DATA"
                ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
            End If
            If Running Then
                If Content.ToUpper.Contains("FORBIDDEN") Then
                    Running = False
                    Reason = "API KEY NOT VALID"
                    ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                End If
                If Content = "[]" Then
                    Running = False
                    Reason = "NO DATA"
                    ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                End If
                If Content.ToUpper.Contains("ERROR") Then
                    Running = False
                    Reason = Content
                    Feedback("!!!!!!!!!!!!!! " & Content)
                    ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                End If

            End If
            ' EndCheck still carries the two-hour shift here, so 10:30 is stored in the example
            ' above. The next window then opens at 10:30 minus one hour minus two, which is 07:30,
            ' overlapping this one by three hours. The Scans and Alerts lookups below keep the
            ' overlap from saving an event twice.
            ExecuteCommand("Update API SET LastAPICall = '" & Format(EndCheck, "yyyy-MM-dd HH:mm:ss") & "', LastResponse = '" & SqlText(Reason) & "' WHERE ClientCode = '" & ClientCode & "'")
            If Running Then
                ExecuteCommand("Update API SET APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                ExecuteCommand("Update API SET LastAPIData = '" & Format(EndCheck, "yyyy-MM-dd HH:mm:ss") & "' WHERE ClientCode = '" & ClientCode & "'")
                Try
                    ' The logged window is the shifted pair, so it shows UTC times.
                    Feedback("-----> " & ClientCode & " " & Format(StartCheck, "dd/MM/yyyy HH:mm:ss") & " to " & Format(EndCheck, "dd/MM/yyyy HH:mm:ss"))
                    Dim Rows = JArray.Parse(Content)
                    Dim Packets As Integer = 0

                    For Each Row As JObject In Rows
                        Packets += 1
                        ' The raw JSON of the event is kept so it can be stored in Payloads when
                        ' the site or asset cannot be resolved.
                        Dim obj = Row.ToString
                        Dim Result As String = ""
                        Dim IDClient As Double = 0
                        Dim EventTag As String = ""
                        Dim EventTagName As String = ""
                        Dim DeviceName As String = ""
                        Dim DeviceID As String = ""
                        Dim DeviceSerial As String = ""
                        Dim SiteID As String = ""
                        Dim GPSPosition As String = ""
                        Dim ClientID As String = ""
                        Dim ClientName As String = ""
                        Dim RowClientCode As String = ""
                        Dim TenantName As String = ""
                        Dim SiteName As String = ""

                        Try
                            ' creationTime becomes the event time and
                            ' receivedByAlarmEventServiceTime the received time, both with T and Z
                            ' stripped and shifted two hours ahead. A missing creationTime throws
                            ' on Replace, and that event is logged and skipped.
                            Dim CreationTime As String = Row("creationTime")
                            Dim ReceivedTime As String = Row("receivedByAlarmEventServiceTime")
                            CreationTime = CreationTime.Replace("T", " ")
                            CreationTime = CreationTime.Replace("Z", "")
                            Dim CreationDate As DateTime = CreationTime
                            CreationDate = DateAdd(DateInterval.Hour, 2, CreationDate)
                            ReceivedTime = ReceivedTime.Replace("T", " ")
                            ReceivedTime = ReceivedTime.Replace("Z", "")
                            Dim ReceivedDate As DateTime = ReceivedTime
                            ReceivedDate = DateAdd(DateInterval.Hour, 2, ReceivedDate)

                            Dim EventType As String = ""
                            ' deviceEventType is preferred. eventType is used only when the first
                            ' key is missing or empty, and the result is upper-cased for all the
                            ' comparisons below.
                            Try
                                EventType = Row("deviceEventType")
                            Catch ex As Exception

                            End Try
                            Try
                                If EventType = "" Then EventType = Row("eventType")
                            Catch ex As Exception

                            End Try

                            EventType = EventType.ToUpper
                            If EventType Is Nothing Then
                                Try
                                    EventType = Row("eventType")
                                Catch ex As Exception

                                End Try
                            End If

                            Try
                                RowClientCode = Row("clientId")
                            Catch ex As Exception

                            End Try
                            Try
                                If RowClientCode <> "" Then
                                    ' TenantName comes from ImportClientCodes, matched on the
                                    ' event's clientId. It is only written into Payloads.
                                    TenantName = RetrieveValue("ImportClientCodes", "client_id", "client_name", RowClientCode)
                                End If
                            Catch ex As Exception

                            End Try

                            Try
                                ClientID = Row("site")("companyId")
                            Catch ex As Exception

                            End Try

                            Try
                                ClientName = Row("site")("companyName")
                            Catch ex As Exception

                            End Try

                            Try
                                DeviceName = Row("deviceData")("name")
                            Catch ex As Exception

                            End Try
                            Try
                                DeviceID = Row("deviceData")("id")
                            Catch ex As Exception

                            End Try
                            Try
                                DeviceSerial = Row("deviceData")("sn")
                            Catch ex As Exception

                            End Try
                            Try
                                GPSPosition = Row("deviceData")("gps")
                            Catch ex As Exception

                            End Try
                            Try
                                SiteID = Row("site")("id")
                            Catch ex As Exception

                            End Try

                            Try
                                SiteName = Row("site")("name")
                            Catch ex As Exception

                            End Try

                            Dim IDTag As Double = 0
                            ' The tag comes from tagData.rfid when present. Otherwise, when
                            ' deviceData exists, its evtData value is used.
                            If Row("tagData") IsNot Nothing Then
                                Try
                                    EventTag = Row("tagData")("rfid")
                                Catch ex As Exception

                                End Try
                                Try
                                    EventTagName = Row("tagData")("name")
                                Catch ex As Exception

                                End Try
                            End If
                            Try
                                If Row("deviceData") Is Nothing Then
                                Else
                                    If EventTag = "" Then
                                        EventTag = Row("deviceData")("evtData")
                                    End If
                                End If
                            Catch ex As Exception

                            End Try

                            ' The tag is matched on the SiteTags ID column across all sites, not
                            ' only the event's site.
                            If EventTag <> "" Then IDTag = RetrieveValue("SiteTags", "ID", "IDTag", EventTag)
                            Dim IDSite As Double = 0
                            Dim IDAsset As Double = 0
                            If SiteID <> "" Then IDSite = RetrieveValue("Sites", "[Site id]", "IDSite", SiteID)
                            Try
                                SiteName = Row("site")("name")
                            Catch ex As Exception

                            End Try
                            Try
                                ' The asset is resolved by Device id, then by Serial, and finally
                                ' by any asset on the resolved site. The last fallback means that
                                ' on a site with one asset, an unrecognised device's events are
                                ' booked to that asset.
                                If DeviceID <> "" Then IDAsset = RetrieveValue("Assets", "[Device id]", "IDAsset", DeviceID)
                                If IDAsset = 0 AndAlso DeviceSerial <> "" Then IDAsset = RetrieveValue("Assets", "Serial", "IDAsset", DeviceSerial)
                                If IDAsset = 0 AndAlso IDSite > 0 Then IDAsset = RetrieveValue("Assets", "IDSite", "IDAsset", IDSite)
                            Catch ex As Exception

                            End Try
                            ' Site resolution falls through in order: external Site id, then site
                            ' name, then the site of the asset found above. Example: an event
                            ' whose site id is unknown but whose device is registered takes that
                            ' device's site.
                            If IDSite = 0 AndAlso SiteName <> "" Then
                                IDSite = RetrieveValue("Sites", "[Site id]", "IDSite", SiteID)
                            End If
                            If IDSite = 0 AndAlso SiteName <> "" Then
                                IDSite = RetrieveValue("Sites", "Site", "IDSite", SiteName)
                            End If
                            If IDSite = 0 AndAlso IDAsset > 0 Then IDSite = RetrieveValue("Assets", "IDAsset", "IDSite", IDAsset)
                            ' As a last step, a site is created under the client whose external ID
                            ' matches the event's companyId. No client is created here, so an
                            ' unknown company leaves the site unresolved.
                            If IDSite = 0 AndAlso ClientID <> "" Then
                                IDClient = RetrieveValue("Clients", "ID", "IDClient", ClientID)
                                If IDClient > 0 Then
                                    ExecuteCommand("Insert Into Sites (IDClient, Site, [Site id]) Values (" & IDClient & ", '" & CleanString(SiteName, False, False, False) & "', '" & CleanString(SiteID, False, False, False) & "')")
                                    IDSite = RetrieveValue("Sites", "[Site id]", "IDSite", SiteID)
                                End If
                            End If
                            ' An asset is created only when the event is not PATROL_FAILED, a site
                            ' is known, and device id, serial and name are all non-empty. The new
                            ' key is read back by serial.
                            If IDAsset = 0 AndAlso EventType.ToUpper <> "PATROL_FAILED" AndAlso IDSite > 0 AndAlso (DeviceID <> "" And DeviceSerial <> "" And DeviceName <> "") Then
                                ExecuteCommand("Insert Into Assets (IDSite, Asset, [Device id], ID, Serial) Values (" & IDSite & ", '" & CleanString(DeviceName, False, False, False) & "', '" & SqlText(DeviceID) & "', 'at-" & SqlText(DeviceSerial) & "', '" & SqlText(DeviceSerial) & "')")
                                IDAsset = RetrieveValue("Assets", "Serial", "IDAsset", DeviceSerial)
                            End If
                            ' Unknown site is assigned after Unknown asset, so when both fail the
                            ' site result is the one kept.
                            If IDAsset = 0 Then
                                Feedback("UNKNOWN ASSET " & SiteName & " >> " & EventType & " " & Format(CreationDate, "dd/MM/yyyy HH:mm:ss"))
                                Result = "Unknown asset"
                            End If
                            If IDSite = 0 Then
                                Feedback("UNKNOWN SITE " & SiteName & " >> " & EventType & " " & Format(CreationDate, "dd/MM/yyyy HH:mm:ss"))
                                Result = "Unknown site"
                            End If
                            If IDAsset > 0 Then
                                ' Every event moves its asset to the site it resolved to, so a
                                ' device reported under another site is re-homed.
                                If IDSite > 0 Then ExecuteCommand("Update Assets SET IDSite = " & IDSite & " WHERE IDAsset = " & IDAsset)
                                ' The GPS text is split first on a comma. In the first part, the
                                ' space-separated tokens are read as: token 1 an eight-digit date
                                ' (four digits of year, two of month, two of day), token 2 a time
                                ' cut at its decimal point, and the last token the latitude. The
                                ' first token of the second part is the longitude.
                                If GPSPosition <> "" AndAlso GPSPosition <> "None" Then
                                    Dim Longitude As String = ""
                                    Dim Latitude As String = ""
                                    Dim PositionDate As String = ""
                                    Try
                                        ' Any token that is missing throws, and the empty Catch
                                        ' leaves the values as they stood. When that happens
                                        ' before the longitude is set, it stays empty and nothing
                                        ' is written below.
                                        Dim gpsParts() As String = GPSPosition.Split(","c)
                                        Dim gpsFirst() As String = gpsParts(0).Split(" "c)
                                        Dim gpsSecond() As String = gpsParts(1).Split(" "c)
                                        Latitude = gpsFirst(gpsFirst.Length - 1)
                                        Longitude = gpsSecond(0)
                                        Dim gpsDate As String = gpsFirst(1)
                                        Dim y As String = Strings.Left(gpsDate, 4)
                                        gpsDate = Strings.Right(gpsDate, 4)
                                        Dim m As String = Strings.Left(gpsDate, 2)
                                        Dim d As String = Strings.Right(gpsDate, 2)
                                        PositionDate = y & "-" & m & "-" & d & " " & gpsFirst(2).Split("."c)(0)
                                        PositionDate = DateAdd(DateInterval.Hour, 2, CDate(PositionDate))
                                    Catch ex As Exception

                                    End Try
                                    ' The position is written only when the longitude contains a
                                    ' decimal point. It updates the asset and adds a Movement row;
                                    ' PositionDate is the shifted date in the current culture's
                                    ' text form.
                                    If Longitude.Contains(".") Then
                                        ExecuteCommand("Update Assets SET Longitude = " & SqlNumber(Longitude) & ", Latitude = " & SqlNumber(Latitude) & ", PositionDate = '" & SqlText(PositionDate) & "' WHERE IDAsset = " & IDAsset)
                                        ExecuteCommand("Insert Into Movement (IDAsset, Longitude, Latitude, GPSDate) Values (" & IDAsset & ", " & SqlNumber(Longitude) & ", " & SqlNumber(Latitude) & ", '" & SqlText(PositionDate) & "')")
                                    End If
                                End If
                                ' TEST events update only the asset's Heartbeat, set to the event
                                ' time.
                                If EventType = "TEST" Then ExecuteCommand("Update Assets SET Heartbeat = '" & Format(CreationDate, "yyyy-MM-dd HH:mm:ss") & "' WHERE IDAsset = " & IDAsset)
                                ' READ and TAG_COMPLETED are scan events. An unknown tag is added
                                ' to SiteTags on the resolved site first, so later scans of the
                                ' same rfid find it.
                                If EventType = "READ" Or EventType = "TAG_COMPLETED" Then
                                    If IDTag = 0 Then
                                        ' A tag without a name is stored under its rfid.
                                        If EventTagName = "" Then EventTagName = EventTag
                                        ExecuteCommand("Insert Into SiteTags (IDSite, ID, TagName) Values (" & IDSite & ", '" & SqlText(EventTag) & "', '" & CleanString(EventTagName, False, False, False) & "')")
                                        IDTag = RetrieveValue("SiteTags", "ID", "IDTag", EventTag)
                                    End If
                                    If IDTag > 0 Then
                                        ' Scans are saved only in scan mode; in alarm mode a scan
                                        ' event registers the tag and nothing more.
                                        If DoTags = 1 Then
                                            Feedback("************** " & SiteName & " >> " & EventType & " " & Format(CreationDate, "dd/MM/yyyy HH:mm:ss"))
                                            ' A scan counts as a duplicate when tag, asset and
                                            ' event time match to the second among rows from the
                                            ' service. A second READ of the same tag one second
                                            ' later is saved as a new scan.
                                            Dim IDScan As Double = RetrieveData("Select IDScan FROM Scans WHERE IDTag = " & IDTag & " And IDAsset = " & IDAsset & " And Scanned = '" & Format(CreationDate, "yyyy-MM-dd HH:mm:ss") & "' AND IsAPI = 1", "IDScan", False, False)
                                            If IDScan = 0 Then
                                                ExecuteCommand("Insert Into Scans (IDAsset, IDSite, IDTag, TagNumber, Scanned, IsAPI) Values (" & IDAsset & "," & IDSite & "," & IDTag & ",'" & SqlText(EventTag) & "', '" & Format(CreationDate, "yyyy-MM-dd HH:mm:ss") & "', 1)")
                                                Result = "Scan saved"
                                            End If
                                        End If
                                    Else
                                        Feedback("UNKNOWN TAG " & SiteName & " >> " & EventType & " " & Format(CreationDate, "dd/MM/yyyy HH:mm:ss"))
                                    End If
                                Else
                                    ' Every other event type goes through ManageEventType, and
                                    ' only types linked to an alert type produce an alert.
                                    Dim Incident As IncidentType = ManageEventType(EventType)
                                    If Incident.IDAlertType > 0 Then
                                        Feedback(RowClientCode & vbTab & "************** " & SiteID & " = " & SiteName & " >> " & EventType & " " & Format(CreationDate, "dd/MM/yyyy HH:mm:ss"))
                                        ' Duplicates are judged per site, alert type and minute.
                                        ' Two events of one type on the same site at 10:15:05 and
                                        ' 10:15:50 give one alert; one at 10:16:01 gives a second.
                                        Dim IDAlert As Double = RetrieveData("Select IDAlert FROM Alerts WHERE IsAPI = 1 AND IDAsset IN (Select IDAsset FROM Assets WHERE IDSite = " & IDSite & ") AND IDAlertType = " & Incident.IDAlertType & " AND FORMAT(Started, 'yyyy-MM-dd HH:mm') = '" & Format(CreationDate, "yyyy-MM-dd HH:mm") & "'", "IDAlert", False, False)
                                        If IDAlert = 0 Then
                                            ' The alert is stored against the resolved asset with
                                            ' the event time, the received time and this fetch's
                                            ' time.
                                            ExecuteCommand("Insert Into Alerts (IDAsset, IDAlertType, Started, Received, APICalled, IsAPI) Values (" & IDAsset & ", " & Incident.IDAlertType & ", '" & Format(CreationDate, "yyyy-MM-dd HH:mm:ss") & "', '" & Format(ReceivedDate, "yyyy-MM-dd HH:mm:ss") & "', '" & Format(Checked, "yyyy-MM-dd HH:mm:ss") & "', 1)")
                                            Feedback("XXXXXXXXXXXXX " & SiteID & " = " & SiteName & " >> " & EventType & " " & Format(CreationDate, "dd/MM/yyyy HH:mm:ss"))
                                            Result = "Alert saved"
                                        End If
                                    End If
                                End If
                            Else
                                If IDAsset = 0 Then
                                    Feedback("UNKNOWN ASSET " & SiteName & " >> " & EventType & " " & Format(CreationDate, "dd/MM/yyyy HH:mm:ss"))
                                    Result = "Unknown asset"
                                End If
                                If IDSite = 0 Then
                                    Feedback("UNKNOWN SITE " & SiteName & " >> " & EventType & " " & Format(CreationDate, "dd/MM/yyyy HH:mm:ss"))
                                    Result = "Unknown site"
                                End If
                            End If
                        Catch ex As Exception
                            Feedback(ex.Message)
                        End Try
                        ' Unresolved events are kept in Payloads with their raw JSON, at most once
                        ' per site id and result. An event without a site id is not kept.
                        If Result.ToUpper.Contains("UNKNOWN") Then
                            If Result.ToUpper.Contains("SITE") AndAlso SiteID <> "" Then
                                ' The lookup matches only the site id and result, so a later event
                                ' from the same unknown site leaves the first payload as the only
                                ' record.
                                Dim IDPayload As Double = RetrieveData("Select * FROM Payloads WHERE SiteID = '" & SqlText(SiteID) & "' AND Result = 'Unknown site'", "IDPayload", False, False)
                                If IDPayload = 0 Then ExecuteCommand("Insert Into Payloads (TenantID, Tenant, ClientID, Client, SiteID, Site, AssetID, Serial, Asset, Raw, Result) Values ('" & ClientCode & "', '" & CleanString(TenantName, False, False, False) & "', '" & CleanString(ClientID, False, False, False) & "','" & CleanString(ClientName, False, False, False) & "', '" & CleanString(SiteID, False, False, False) & "','" & CleanString(SiteName, False, False, False) & "','" & CleanString(DeviceID, False, False, False) & "','" & CleanString(DeviceSerial, False, False, False) & "','" & CleanString(DeviceName, False, False, False) & "','" & CleanString(obj, False, False, False) & "','" & CleanString(Result, False, False, False) & "')")
                            End If
                            If Result.ToUpper.Contains("ASSET") AndAlso SiteID <> "" Then
                                Dim IDPayload As Double = RetrieveData("Select * FROM Payloads WHERE SiteID = '" & SqlText(SiteID) & "' AND Result = 'Unknown asset'", "IDPayload", False, False)
                                If IDPayload = 0 Then ExecuteCommand("Insert Into Payloads (TenantID, Tenant, ClientID, Client, SiteID, Site, AssetID, Serial, Asset, Raw, Result) Values ('" & ClientCode & "', '" & CleanString(TenantName, False, False, False) & "', '" & CleanString(ClientID, False, False, False) & "','" & CleanString(ClientName, False, False, False) & "', '" & CleanString(SiteID, False, False, False) & "','" & CleanString(SiteName, False, False, False) & "','" & CleanString(DeviceID, False, False, False) & "','" & CleanString(DeviceSerial, False, False, False) & "','" & CleanString(DeviceName, False, False, False) & "','" & CleanString(obj, False, False, False) & "','" & CleanString(Result, False, False, False) & "')")
                            End If
                        End If
                    Next
                    ' Packets counts every event in the body, including those that failed or were
                    ' unresolved.
                    ExecuteCommand("Update API SET Packets = " & Packets & " WHERE IDKey = " & IDKey)
                Catch ex As Exception
                    Feedback(ex.Message)
                End Try
                ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE() WHERE IDKey = " & IDKey)
                tCycle.Interval = 500
                tCycle.Enabled = True
            Else
                tCycle.Interval = 500
                tCycle.Enabled = True
            End If
        Catch ex As Exception
            Feedback(ex.Message)
            ' The error text, cut to 640 characters, is stored on every row of the client code.
            ExecuteCommand("Update API SET LastResponse = '" & CleanString(Strings.Left(ex.Message, 640), False, False, False) & "' WHERE ClientCode = '" & ClientCode & "'")
            ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE() WHERE IDKey = " & IDKey)
        End Try
        ' CallRoutine runs here in every case, in addition to the timer armed above.
        CallRoutine()
    End Function

    Private Async Function EventData(ClientCode As String, APIName As String, LastAPICall As DateTime, APIKey As String, SecretKey As String, IDKey As Double, Backlog As Integer) As Task
        ' Fetches one client's events for the last My.Settings.Backlog minutes and copies each one
        ' into APIBuffer as a flat row, leaving site, asset, tag and alert handling to whatever
        ' reads that table. Field extraction follows APICallV1Async, plus the eventId as Legacy,
        ' the phone number and a space-separated GPS layout. Each event is inserted as it arrives,
        ' with no lookup for an earlier copy.
        Try
            Dim StartCheck As Date = LastAPICall
            Dim EndCheck As Date = Now
            ' The window ends now and starts the setting's number of minutes earlier. Example: a
            ' setting of 30 at 14:00 gives 13:30 to 14:00, which is logged as local time on the
            ' next line.
            StartCheck = DateAdd(DateInterval.Minute, -My.Settings.Backlog, EndCheck)
            Feedback("Calling " & IDKey & vbTab & ClientCode & vbTab & APIName & " = " & Format(StartCheck, "yyyy-MM-dd HH:mm:ss") & " to " & Format(EndCheck, "yyyy-MM-dd HH:mm:ss"))
            ' Shifted back two hours for the request, so the example is sent as 11:30Z to 12:00Z.
            StartCheck = DateAdd(DateInterval.Hour, -2, StartCheck)
            EndCheck = DateAdd(DateInterval.Hour, -2, EndCheck)

            Dim StartSearch As String = Format(StartCheck, "yyyy-MM-ddTHH:mm:ssZ")
            Dim EndSearch As String = Format(EndCheck, "yyyy-MM-ddTHH:mm:ssZ")

            ' The shift is undone after the request text is built, so LastAPICall and LastAPIData
            ' below store local time, 14:00 in the example.
            StartCheck = DateAdd(DateInterval.Hour, 2, StartCheck)
            EndCheck = DateAdd(DateInterval.Hour, 2, EndCheck)
            Dim sourceNames As String = ""
            If DoTags = 0 Then
                ' The alarm list is longer than the one in APICallV1Async and adds
                ' FAILED_TO_START, COMMAND_EXECUTED and COMMAND_SENT.
                sourceNames = "PATROL_FAILED,ALARM,PANIC,CALLME,SAB,TAG_NOT_READ,FAILED_TO_START,COMMAND_EXECUTED,COMMAND_SENT"
            Else
                ' In scan mode, PATROL_REMINDER is requested along with the two read types.
                sourceNames = "READ,TAG_COMPLETED,PATROL_REMINDER"
            End If


            ExecuteCommand("Update API SET CycleStarted = GETDATE() WHERE IDKey = " & IDKey)
            Application.DoEvents()

            Dim options As New RestClientOptions(My.Settings.APIServer) With {.MaxTimeout = 30000}
            Dim client As New RestClient(options)
            Dim request As New RestRequest("/api/v1/api-proxy-service/api/report/eventAlarm?eventRangeStart=" & StartSearch & "&eventRangeEnd=" & EndSearch & "&clientId=" & ClientCode & "&sourceNames=" & sourceNames)
            request.AddHeader("X-API-KEY", APIKey)
            request.AddHeader("X-API-SECRET", SecretKey)
            Dim response = Await client.ExecuteAsync(request)
            client.Dispose()
            Dim Content As String = response.Content
            Dim Running As Boolean = True
            Dim Reason As String = "DATA RETRIEVED"
            If Content Is Nothing Then
                Running = False
                Reason = "NO DATA"
                ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
            End If
            If Content = "[]" Then
                Running = False
                Reason = "NO DATA"
                ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
            End If
            If Running Then
                If Content.ToUpper.Contains("FORBIDDEN") Then
                    Running = False
                    Reason = "API KEY NOT VALID"
                    ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                End If
                If Content = "[]" Then
                    Running = False
                    Reason = "NO DATA"
                    ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                End If
                If Content.ToUpper.Contains("ERROR") Then
                    Running = False
                    Reason = Content
                    Feedback("!!!!!!!!!!!!!! " & Content)
                    ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE(), APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                End If

            End If
            ' LastAPICall is written for every row of this client code and is advanced even when
            ' the call failed.
            ExecuteCommand("Update API SET LastAPICall = '" & Format(EndCheck, "yyyy-MM-dd HH:mm:ss") & "', LastResponse = '" & SqlText(Reason) & "' WHERE ClientCode = '" & ClientCode & "'")
            Dim CaseCount As Integer = 0
            If Running Then

                ExecuteCommand("Update API SET APIReturned = GETDATE() WHERE IDKey = " & IDKey)
                ' Unlike the other fetchers, LastAPIData is written for this IDKey only.
                ExecuteCommand("Update API SET LastAPIData = '" & Format(EndCheck, "yyyy-MM-dd HH:mm:ss") & "' WHERE IDKey = " & IDKey)
                Application.DoEvents()
                Try
                    ' The logged figure is the size of the window in minutes, taken from the
                    ' setting.
                    Feedback("-----> " & ClientCode & " " & Format(EndCheck, "dd/MM/yyyy HH:mm:ss") & " = " & Math.Abs(My.Settings.Backlog) & " min")

                    Dim Rows = JArray.Parse(Content)

                    For Each Row As JObject In Rows
                        CaseCount += 1
                        Dim EventTag As String = ""
                        Dim EventTagName As String = ""
                        Dim DeviceName As String = ""
                        Dim DeviceID As String = ""
                        Dim DeviceSerial As String = ""
                        Dim Phone As String = ""
                        Dim SiteID As String = ""
                        Dim GPSPosition As String = ""
                        Dim ClientID As String = ""
                        Dim ClientName As String = ""
                        Dim RowClientCode As String = ""
                        Dim TenantName As String = ""
                        Dim SiteName As String = ""
                        Dim Legacy As String = ""
                        Dim Longitude As String = "0"
                        Dim Latitude As String = "0"
                        Dim PositionDate As String = ""

                        Try
                            Dim CreationTime As String = Row("creationTime")
                            Dim ReceivedTime As String = Row("receivedByAlarmEventServiceTime")
                            CreationTime = CreationTime.Replace("T", " ")
                            CreationTime = CreationTime.Replace("Z", "")
                            Dim CreationDate As DateTime = CreationTime
                            CreationDate = DateAdd(DateInterval.Hour, 2, CreationDate)
                            ReceivedTime = ReceivedTime.Replace("T", " ")
                            ReceivedTime = ReceivedTime.Replace("Z", "")
                            Dim ReceivedDate As DateTime = ReceivedTime
                            ReceivedDate = DateAdd(DateInterval.Hour, 2, ReceivedDate)

                            Dim EventType As String = ""
                            Try
                                EventType = Row("deviceEventType")
                            Catch ex As Exception

                            End Try

                            Try
                                If EventType = "" Then EventType = Row("eventType")
                            Catch ex As Exception

                            End Try

                            ' eventId is read outside any Try. When it is missing it converts to
                            ' Nothing, which SqlText writes as an empty Legacy value.
                            Legacy = Row("eventId")

                            EventType = EventType.ToUpper
                            If EventType Is Nothing Then
                                Try
                                    EventType = Row("eventType")
                                Catch ex As Exception

                                End Try
                            End If

                            Try
                                RowClientCode = Row("clientId")
                            Catch ex As Exception

                            End Try
                            Try
                                If RowClientCode <> "" Then
                                    TenantName = RetrieveValue("ImportClientCodes", "client_id", "client_name", RowClientCode)
                                End If
                            Catch ex As Exception

                            End Try

                            Try
                                ClientID = Row("site")("companyId")
                            Catch ex As Exception

                            End Try

                            Try
                                ClientName = Row("site")("companyName")
                            Catch ex As Exception

                            End Try

                            Try
                                DeviceName = Row("deviceData")("name")
                            Catch ex As Exception

                            End Try
                            Try
                                DeviceID = Row("deviceData")("id")
                            Catch ex As Exception

                            End Try
                            Try
                                DeviceSerial = Row("deviceData")("sn")
                            Catch ex As Exception

                            End Try
                            Try
                                GPSPosition = Row("deviceData")("gps")
                                ' The GPS text is split on spaces. Token 1 is read as yyyyMMdd,
                                ' token 2 is the time, and token 3 holds latitude,longitude. Left
                                ' 4 gives the year and Right 4 gives MMdd, whose first two digits
                                ' are the month and last two the day. No two-hour shift is applied
                                ' here.
                                If GPSPosition <> "" Then
                                    Dim gpsArr() As String = GPSPosition.Split(" "c)
                                    Dim gpsLocation() As String = gpsArr(3).Split(","c)
                                    Dim gpsDate As String = gpsArr(1)
                                    Dim y As String = Strings.Left(gpsDate, 4)
                                    gpsDate = Strings.Right(gpsDate, 4)
                                    Dim m As String = Strings.Left(gpsDate, 2)
                                    Dim d As String = Strings.Right(gpsDate, 2)
                                    PositionDate = y & "-" & m & "-" & d & " " & gpsArr(2)
                                    Latitude = gpsLocation(0)
                                    Longitude = gpsLocation(1)
                                End If
                            Catch ex As Exception
                                Debug.Print(ex.Message)
                            End Try
                            Try
                                SiteID = Row("site")("id")
                            Catch ex As Exception

                            End Try

                            Try
                                SiteName = Row("site")("name")
                            Catch ex As Exception

                            End Try

                            ' The phone number updates the matching assets directly, even though
                            ' the event itself only goes to APIBuffer.
                            Try
                                Phone = Row("deviceData")("phoneNumber")
                                If Phone <> "" Then
                                    ' An asset matches on Serial when the serial is not empty;
                                    ' NULLIF turns an empty serial into NULL, which matches no
                                    ' row. It also matches on Device id when that is present; an
                                    ' empty id becomes NULL and matches nothing. A non-numeric
                                    ' Device id throws in SqlNumber, and the empty Catch skips the
                                    ' update.
                                    ExecuteCommand("Update Assets SET Cell = '" & CleanString(Phone, False, False, False) & "' WHERE Serial = NULLIF('" & CleanString(DeviceSerial, False, False, False) & "', '') OR [Device id] = " & If(DeviceID = "", "NULL", SqlNumber(DeviceID)))
                                End If
                            Catch ex As Exception

                            End Try

                            If Row("tagData") IsNot Nothing Then
                                Try
                                    EventTag = Row("tagData")("rfid")
                                Catch ex As Exception

                                End Try
                                Try
                                    EventTagName = Row("tagData")("name")
                                Catch ex As Exception

                                End Try
                            End If
                            Try
                                If Row("deviceData") Is Nothing Then
                                Else
                                    If EventTag = "" Then
                                        EventTag = Row("deviceData")("evtData")
                                    End If
                                End If
                            Catch ex As Exception

                            End Try

                            ' An empty site or device id becomes 0 because the insert below needs
                            ' numbers. A non-numeric id throws in SqlNumber, so that event is
                            ' logged and not buffered.
                            If SiteID = "" Then SiteID = 0
                            If DeviceID = "" Then DeviceID = 0

                            If Debugger.IsAttached Then Feedback("-----> " & Format(EndCheck, "dd/MM/yyyy HH:mm:ss") & " = " & EventType.ToUpper)
                            ' Without a usable GPS time, the position date is the event's creation
                            ' time, and the coordinates keep their defaults of 0.
                            If PositionDate = "" Then PositionDate = Format(CreationDate, "yyyy-MM-dd HH:mm:ss")
                            ' The event is written with local event and received times. Tag and
                            ' event type go in as text, and the coordinates are checked by
                            ' SqlNumber.
                            ExecuteCommand("Insert Into APIBuffer (SiteID, AssetID, Serial, EventType, Tag, EventDate, ReceivedDate, Legacy, Longitude, Latitude, GPSDate) Values (" & SqlNumber(SiteID) & ", " & SqlNumber(DeviceID) & ", '" & SqlText(DeviceSerial) & "', '" & SqlText(EventType) & "', '" & SqlText(EventTag) & "', '" & Format(CreationDate, "yyyy-MM-dd HH:mm:ss") & "', '" & Format(ReceivedDate, "yyyy-MM-dd HH:mm:ss") & "', '" & SqlText(Legacy) & "', " & SqlNumber(Longitude) & "," & SqlNumber(Latitude) & ", '" & SqlText(PositionDate) & "')")
                            Application.DoEvents()
                        Catch ex As Exception
                            Feedback(ex.Message)
                        End Try
                    Next
                Catch ex As Exception
                    Feedback(ex.Message)
                End Try
                Feedback(CaseCount & " events processed")
                ' Done stays 0 and CycleEnded is stamped once the list has been read, even if some
                ' events failed.
                ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE() WHERE IDKey = " & IDKey)
                Application.DoEvents()
            End If
        Catch ex As Exception
            Feedback(ex.Message)
            ExecuteCommand("Update API SET LastResponse = '" & CleanString(Strings.Left(ex.Message, 640), False, False, False) & "' WHERE ClientCode = '" & ClientCode & "'")
            ExecuteCommand("Update API SET Done = 0, CycleEnded = GETDATE() WHERE IDKey = " & IDKey)
        End Try
        ' CallRoutine runs here whatever happened above, which is what carries the pass chain on
        ' to the next Ready row.
        CallRoutine()
    End Function

    ''' <summary>
    ''' Result of ManageEventType. Both fields are zero when the lookup fails, and IDAlertType is
    ''' zero for a type not linked to an alert type.
    ''' </summary>
    Structure IncidentType
        Public IDEventType As Double
        Public IDAlertType As Double
    End Structure

End Class
