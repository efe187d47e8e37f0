Imports Xunit

''' <summary>
''' Passes of the program run end to end: fNode's Load starts the chain, both stand-ins serve it,
''' and the assertions read the database.
''' </summary>
<Collection("Stand-ins")>
Public Class EventFetchTests
    Private ReadOnly Data As DataLayer
    Private ReadOnly Base As DateTime
    Private ReadOnly Client As Object = {New With {.clientId = "c-1", .key = "k-1", .secret = "secret"}}

    Public Sub New(Data As DataLayer)
        Me.Data = Data
        Data.Reset()
        Dim Start = Now
        ' Base drops the fraction of a second from the start time, so times built from it equal
        ' stored times, which come from API text written to whole seconds. For example, Start
        ' 10:00:05.4321 (4,321,000 ticks past the second) becomes 10:00:05.
        Base = Start.AddTicks(-(Start.Ticks Mod TimeSpan.TicksPerSecond))
    End Sub

    ''' <summary>The API's time of an event that happened Minutes from now, local time (the program takes local as two hours ahead).</summary>
    Private Function ApiTime(Minutes As Integer) As String
        ' With Base at 12:00:00 and Minutes -10, this gives "…T09:50:00Z". The program adds the
        ' two hours back, so it stores Base minus 10 minutes.
        Return Format(Base.AddMinutes(Minutes).AddHours(-2), "yyyy-MM-ddTHH:mm:ssZ")
    End Function

    ''' <summary>
    ''' Each such event is at site 101, from device 5002 with serial SN-2 and evtData BTN-2. SiteID
    ''' can be changed to a value that cannot be stored.
    ''' </summary>
    Private Function AnEvent(Id As String, Type As String, Minutes As Integer, Optional SiteID As Object = 101) As Object
        Return New With {.eventId = Id, .clientId = "c-1", .creationTime = ApiTime(Minutes), .receivedByAlarmEventServiceTime = ApiTime(Minutes + 1),
            .deviceEventType = Type, .site = New With {.id = SiteID, .name = "Gate", .companyId = 7, .companyName = "Company"},
            .deviceData = New With {.id = 5002, .name = "Phone 2", .sn = "SN-2", .evtData = "BTN-2"}}
    End Function

    Private Function Buffer() As List(Of Dictionary(Of String, Object))
        ' Legacy holds the event id, so rows come back in the order e-1, e-2, and so on.
        Return Data.Rows("SELECT * FROM APIBuffer ORDER BY Legacy")
    End Function

    <Fact>
    Sub APassStoresTheEventsOfItsWindow()
        Data.Execute("INSERT INTO Assets (IDSite, Asset, [Device id], Serial) VALUES (@p0, @p1, @p2, @p3)", 1, "Phone 1", 5001, "SN-1")
        Data.Execute("INSERT INTO Assets (IDSite, Asset, [Device id], Serial) VALUES (@p0, @p1, @p2, @p3)", 1, "Phone 9", 5009, "SN-9")
        Dim Key = Data.AddRow(1, "c-1", "k-1")
        Dim WithGps = New With {.eventId = "e-1", .clientId = "c-1", .creationTime = ApiTime(-10), .receivedByAlarmEventServiceTime = ApiTime(-9),
            .deviceEventType = "alarm", .site = New With {.id = 101, .name = "Gate", .companyId = 7, .companyName = "Company"},
            .deviceData = New With {.id = 5001, .name = "Phone 1", .sn = "SN-1", .gps = "FIX 20261215 10:11:12 -33.9249,18.4241", .phoneNumber = "+27820000001", .evtData = ""},
            .tagData = New With {.rfid = "TAG-1", .name = "Gate"}}
        ' Only e-1 and e-2 are expected in the buffer. e-3 lies an hour back, outside the pass's
        ' window, and e-4 is a READ, which the 0 mode in "B=1;0" does not store. e-2 uses
        ' eventType instead of deviceEventType and has no gps or tagData.
        Dim Events = {WithGps, New With {.eventId = "e-2", .clientId = "c-1", .creationTime = ApiTime(-20), .receivedByAlarmEventServiceTime = ApiTime(-18),
            .eventType = "PANIC", .site = New With {.id = 102, .name = "Store", .companyId = 7, .companyName = "Company"},
            .deviceData = New With {.id = 5002, .name = "Phone 2", .sn = "SN-2", .evtData = "BTN-2"}},
            AnEvent("e-3", "ALARM", -60), AnEvent("e-4", "READ", -5)}

        Using EventsAPI = StartEventsAPI(Client, Events), Program = RunUntilPassOf(Data, Key, "B=1;0")
            Dim Rows = Buffer()
            Assert.Equal(2, Rows.Count)
            ' Skip(1) drops the row's first column. The event type is stored upper-cased, and the
            ' tag's rfid fills the tag column. Both times come back as local Base times. From the
            ' gps text, longitude 18.4241 is stored before latitude -33.9249, followed by the fix
            ' time parsed from that text.
            Assert.Equal(New Object() {101L, 5001L, "SN-1", "ALARM", "TAG-1", Base.AddMinutes(-10), Base.AddMinutes(-9), "e-1", 18.4241, -33.9249, #2026-12-15 10:11:12#}, Rows(0).Values.Skip(1))
            ' Without gps, both coordinates are 0.0 and the fix time is the creation time. Without
            ' tagData, the device's evtData BTN-2 fills the tag column.
            Assert.Equal(New Object() {102L, 5002L, "SN-2", "PANIC", "BTN-2", Base.AddMinutes(-20), Base.AddMinutes(-18), "e-2", 0.0, 0.0, Base.AddMinutes(-20)}, Rows(1).Values.Skip(1))
            ' Ordered by serial, SN-1 comes first and takes e-1's phone number. SN-9 had no event,
            ' so its Cell stays NULL.
            Assert.Equal(New Object() {"+27820000001", DBNull.Value}, Data.Rows("SELECT Cell FROM Assets ORDER BY Serial").Select(Function(R) R("Cell")))
            Dim Row = Data.Rows("SELECT * FROM API WHERE IDKey = @p0", Key)(0)
            Assert.Equal("DATA RETRIEVED", Row("LastResponse"))
            Assert.Equal(0, Row("Done"))
            Assert.All({"CycleStarted", "CycleEnded", "APIReturned", "LastAPIData"}, Sub(Column) Assert.IsType(Of DateTime)(Row(Column)))
            ' Two events are counted, matching the two stored rows and not the four events the API
            ' holds.
            Assert.Contains(Program.Lines, Function(L) L.EndsWith(vbTab & "2 events processed"))
        End Using
    End Sub

    <Fact>
    Sub ScanModeStoresScansAndNotAlarms()
        Dim Key = Data.AddRow(1, "c-1", "k-1")
        ' With mode 1, only the READ is stored and the ALARM is not.
        Using EventsAPI = StartEventsAPI(Client, {AnEvent("e-1", "READ", -5), AnEvent("e-2", "ALARM", -5)}), Program = RunUntilPassOf(Data, Key, "B=1;1")
            Assert.Equal({"READ"}, Buffer().Select(Function(R) R("EventType")))
        End Using
    End Sub

    ''' <summary>A wrong key, an empty window and an API out of reach store nothing, and the chain goes on.</summary>
    <Fact>
    Sub RepliesWithoutDataAreRecordedAndStoreNothing()
        Dim WrongKey = Data.AddRow(1, "c-1", "wrong")
        Dim Clients = {New With {.clientId = "c-1", .key = "k-1", .secret = "secret"}, New With {.clientId = "c-2", .key = "k-2", .secret = "secret"}}
        Dim Empty = Data.AddRow(1, "c-2", "k-2")
        Using EventsAPI = StartEventsAPI(Clients, {AnEvent("e-1", "ALARM", -5)}), Program = RunUntilPassOf(Data, Empty, "B=1;0")
            Assert.Equal("API KEY NOT VALID", Data.Rows("SELECT LastResponse FROM API WHERE IDKey = @p0", WrongKey)(0)("LastResponse"))
            Assert.Equal("NO DATA", Data.Rows("SELECT LastResponse FROM API WHERE IDKey = @p0", Empty)(0)("LastResponse"))
        End Using
        Data.Reset()
        Dim Unreachable = Data.AddRow(1, "c-1", "k-1")
        Using Program = RunUntilPassOf(Data, Unreachable, "B=1;0", APIServer:="http://localhost:50739")
            Assert.Equal("NO DATA", Data.Rows("SELECT LastResponse FROM API WHERE IDKey = @p0", Unreachable)(0)("LastResponse"))
        End Using
        Assert.Empty(Buffer())
    End Sub

    <Fact>
    Sub BatchResetRearmsOnlyItsBatchAndClaimsTheFirstRowAgain()
        ' First and Second are in batch 1, and Other is in batch 2. None is ready, and all have
        ' Done 2, so the batch must be reset before any row can be called.
        Dim First = Data.AddRow(1, "c-1", "k-1", Ready:=0, Done:=2)
        Dim Second = Data.AddRow(1, "c-1", "k-1", Ready:=0, Done:=2)
        Dim Other = Data.AddRow(2, "c-1", "k-1", Ready:=0, Done:=2)
        Using EventsAPI = StartEventsAPI(Client, {}), Program = RunUntilPassOf(Data, First, "B=1;0")
            Dim Log = Program.Lines.ToList()
            Dim Calling = Log.FindIndex(Function(L) L.Contains(vbTab & "Calling "))
            ' FindIndex gives -1 when no line is found, so this requires the reset line to be
            ' logged and to come no later than the first Calling line.
            Assert.InRange(Log.FindIndex(Function(L) L.EndsWith(vbTab & "BATCH RESET")), 0, Calling)
            Assert.Contains(vbTab & "Calling " & First & vbTab, Log(Calling))
            ' Values follow the query's column order, Ready then Done.
            Dim State = Function(Key As Long) Data.Rows("SELECT Ready, Done FROM API WHERE IDKey = @p0", Key)(0).Values
            ' The claimed First row ends with Ready 0, while Second is rearmed to Ready 1. Other,
            ' in batch 2, keeps 0 and 2.
            Assert.Equal(New Object() {0, 0}, State(First))
            Assert.Equal(New Object() {1, 0}, State(Second))
            Assert.Equal(New Object() {0, 2}, State(Other))
        End Using
    End Sub

    ''' <summary>An empty batch lets Load end, so the window is shown, and the engine waits for a row.</summary>
    <Fact>
    Sub AnEmptyBatchWaitsForItsFirstRow()
        Using EventsAPI = StartEventsAPI(Client, {}), Program = StartProgram("B=5;0")
            Assert.NotNull(Program.WaitFor(vbTab & "BATCH RESET"))
            ' The title carries the batch number and ALARMS for mode 0. WindowInfo asks again for
            ' up to about ten seconds until the window is viewable.
            Assert.Contains("Map State: IsViewable", WindowInfo("-name ""ActiveTrack|API engine 5 (ALARMS)""", "Map State: IsViewable"))
            ' The row is added only after the program has started, so the running engine must find
            ' it without a restart.
            Dim Key = Data.AddRow(5, "c-1", "k-1")
            Assert.NotNull(Program.WaitFor(vbTab & "Calling " & Key & vbTab))
        End Using
    End Sub

    <Fact>
    Sub APassHeldByADoneRowGoesOnOnceItIsCleared()
        Dim Key = Data.AddRow(1, "c-1", "k-1")
        Using EventsAPI = StartEventsAPI(Client, {}), Program = RunUntilPassOf(Data, Key, "B=1;0")
            ' This clears the Done = 1 row that RunUntilPassOf put in batch 0 to hold every batch.
            ' The next Done check then lets the chain go on.
            Data.Execute("UPDATE API SET Done = 0 WHERE Batch = 0")
            Assert.NotNull(Program.WaitFor(vbTab & "BATCH RESET"))
        End Using
    End Sub

    ''' <summary>The row after a fetch cannot be read: its error is logged and it is read again on the next tick.</summary>
    <Fact>
    Sub ARowThatCannotBeReadIsLoggedAndTriedAgain()
        Dim Key = Data.AddRow(1, "c-1", "k-1")
        Dim Unread = Data.AddRow(1, "c-1", "k-1")
        ' A NULL SecretKey makes the row fail to read, and the logged error names DBNull. Once the
        ' key is restored, the same row must be called on a later tick.
        Data.Execute("UPDATE API SET SecretKey = NULL WHERE IDKey = @p0", Unread)
        Using EventsAPI = StartEventsAPI(Client, {}), Program = StartProgram("B=1;0")
            Assert.NotNull(Program.WaitFor(vbTab & "Calling " & Key & vbTab))
            Assert.NotNull(Program.WaitFor("DBNull"))
            Data.Execute("UPDATE API SET SecretKey = 'secret' WHERE IDKey = @p0", Unread)
            Assert.NotNull(Program.WaitFor(vbTab & "Calling " & Unread & vbTab))
        End Using
    End Sub

    ''' <summary>An event without a serial gives its phone number to its device's asset alone.</summary>
    <Fact>
    Sub APhoneNumberGoesToItsOwnAssetOnly()
        ' Phone 1's empty serial equals the event's empty sn. The number must still go to Phone 2,
        ' which is matched by device id 5002.
        Data.Execute("INSERT INTO Assets (IDSite, Asset, [Device id], Serial) VALUES (@p0, @p1, @p2, @p3)", 1, "Phone 1", 5001, "")
        Data.Execute("INSERT INTO Assets (IDSite, Asset, [Device id], Serial) VALUES (@p0, @p1, @p2, @p3)", 1, "Phone 2", 5002, "SN-2")
        Dim Key = Data.AddRow(1, "c-1", "k-1")
        Dim NoSerial = New With {.eventId = "e-1", .clientId = "c-1", .creationTime = ApiTime(-5), .receivedByAlarmEventServiceTime = ApiTime(-4),
            .deviceEventType = "ALARM", .site = New With {.id = 101, .name = "Gate"}, .deviceData = New With {.id = 5002, .name = "Phone 2", .sn = "", .phoneNumber = "+27820000002"}}
        Using EventsAPI = StartEventsAPI(Client, {NoSerial}), Program = RunUntilPassOf(Data, Key, "B=1;0")
            ' Ordered by IDAsset, Phone 1 keeps NULL and Phone 2 gets the number.
            Assert.Equal(New Object() {DBNull.Value, "+27820000002"}, Data.Rows("SELECT Cell FROM Assets ORDER BY IDAsset").Select(Function(R) R("Cell")))
        End Using
    End Sub

    <Fact>
    Sub AnEventThatCannotBeStoredIsLoggedAndSkipped()
        Dim Key = Data.AddRow(1, "c-1", "k-1")
        ' Site id "north" is not a number, so e-1 cannot be stored. The pass must log it and still
        ' store e-2.
        Using EventsAPI = StartEventsAPI(Client, {AnEvent("e-1", "ALARM", -5, SiteID:="north"), AnEvent("e-2", "ALARM", -6)}), Program = RunUntilPassOf(Data, Key, "B=1;0")
            Assert.Contains(Program.Lines, Function(L) L.EndsWith(vbTab & "Invalid number: north"))
            Assert.Equal({"e-2"}, Buffer().Select(Function(R) R("Legacy")))
        End Using
    End Sub
End Class
