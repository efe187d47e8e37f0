Imports System.Collections.Concurrent
Imports System.IO
Imports System.Threading

''' <summary>Starts the built programs with Mono, as their users do, and reads what they print.</summary>
Module Harness
    Public ReadOnly Bin As String = AppDomain.CurrentDomain.BaseDirectory

    Public Class Running
        Implements IDisposable
        Public ReadOnly Lines As New ConcurrentQueue(Of String)
        Private ReadOnly Process As Process

        ''' <summary>OnLine, when given, is called with each printed line as it comes.</summary>
        Public Sub New(Exe As String, Arguments As String, Optional Environment As Dictionary(Of String, String) = Nothing, Optional OnLine As Action(Of String) = Nothing)
            Dim Info As New ProcessStartInfo("mono", """" & Path.Combine(Bin, Exe) & """ " & Arguments) With {
                .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .WorkingDirectory = Bin}
            If Environment IsNot Nothing Then
                For Each Pair In Environment
                    Info.EnvironmentVariables(Pair.Key) = Pair.Value
                Next
            End If
            Process = New Process With {.StartInfo = Info}
            AddHandler Process.OutputDataReceived, Sub(s, e)
                                                       If e.Data Is Nothing Then Return
                                                       Lines.Enqueue(e.Data)
                                                       OnLine?.Invoke(e.Data)
                                                   End Sub
            AddHandler Process.ErrorDataReceived, Sub(s, e) If e.Data IsNot Nothing Then Lines.Enqueue(e.Data)
            Process.Start()
            Process.BeginOutputReadLine()
            Process.BeginErrorReadLine()
        End Sub

        ''' <summary>Waits until a printed line contains Text; returns that line, or Nothing.</summary>
        Public Function WaitFor(Text As String, Optional Seconds As Integer = 30) As String
            Dim Until = Now.AddSeconds(Seconds)
            Do
                Dim Found = Lines.FirstOrDefault(Function(L) L.Contains(Text))
                If Found IsNot Nothing OrElse Now > Until Then Return Found
                Thread.Sleep(20)
            Loop
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            If Not Process.HasExited Then Process.Kill()
            Process.WaitForExit(5000)
        End Sub
    End Class

    ''' <summary>
    ''' Starts ActiveAPI.exe pointed through ActiveAPI.exe.config at the data layer and events API
    ''' given, with its log (Feedback's copy to the debug output) printed to standard output.
    ''' </summary>
    Public Function StartProgram(Arguments As String, Optional SiloService As String = "http://localhost:50731/SiloFunctions.asmx",
                                 Optional APIServer As String = "http://localhost:50732", Optional OnLine As Action(Of String) = Nothing) As Running
        Dim ConfigFile = Path.Combine(Bin, "ActiveAPI.exe.config")
        Dim Config = XDocument.Load(ConfigFile)
        For Each Setting In Config.Descendants("setting")
            If Setting.@name = "Procedures_SiloService_SiloFunctions" Then Setting.Element("value").Value = SiloService
            If Setting.@name = "APIServer" Then Setting.Element("value").Value = APIServer
        Next
        Config.Save(ConfigFile)
        Return New Running("ActiveAPI.exe", Arguments, New Dictionary(Of String, String) From {{"MONO_TRACE_LISTENER", "Console.Out"}}, OnLine)
    End Function

    ''' <summary>
    ''' Runs the program until the pass that calls the API row IDKey has ended. When that pass
    ''' starts, a row with Done = 1 is put in batch 0; the next pass's Done check finds it and the
    ''' chain holds, as one such row holds every batch.
    ''' </summary>
    Public Function RunUntilPassOf(Data As DataLayer, IDKey As Long, Arguments As String, Optional APIServer As String = "http://localhost:50732") As Running
        Dim Checks As Integer = -1
        Dim Hold = Sub(Line As String)
                       If Checks >= 0 OrElse Not Line.Contains(vbTab & "Calling " & IDKey & vbTab) Then Return
                       Data.Execute("INSERT INTO API (Batch, Done) VALUES (0, 1)")
                       Checks = Data.DoneChecks()
                   End Sub
        Dim Program = StartProgram(Arguments, APIServer:=APIServer, OnLine:=Hold)
        Dim Until = Now.AddSeconds(30)
        Do Until Checks >= 0 AndAlso Data.DoneChecks() > Checks
            If Now > Until Then Throw New TimeoutException(String.Join(vbLf, Program.Lines))
            Thread.Sleep(20)
        Loop
        Return Program
    End Function

    ''' <summary>Starts the events API stand-in with the given clients and events as its data file.</summary>
    Public Function StartEventsAPI(Clients As Object, Events As Object) As Running
        Dim DataFile = Path.Combine(Path.GetTempPath(), "activeapi-events-" & Guid.NewGuid().ToString("N") & ".json")
        File.WriteAllText(DataFile, Newtonsoft.Json.Linq.JObject.FromObject(New With {.clients = Clients, .events = Events}).ToString())
        Dim Service As New Running("EventsAPI.exe", """" & DataFile & """")
        If Service.WaitFor("stand-in on") Is Nothing Then Throw New InvalidOperationException(String.Join(vbLf, Service.Lines))
        Return Service
    End Function

    ''' <summary>
    ''' The names of the X windows on the display: the forms' titles and their controls' texts, read
    ''' again for up to 10 seconds until they hold all of Expected, since a window is named after Load.
    ''' </summary>
    Public Function WindowNames(ParamArray Expected() As String) As String
        Return WindowInfo("-root -tree", Expected)
    End Function

    ''' <summary>What xwininfo prints with the given arguments, read again in the same way until it holds all of Expected.</summary>
    Public Function WindowInfo(Arguments As String, ParamArray Expected() As String) As String
        Dim Info As New ProcessStartInfo("xwininfo", Arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Dim Text = ""
        For Attempt = 1 To 50
            Using Lister = Process.Start(Info)
                Text = Lister.StandardOutput.ReadToEnd() & Lister.StandardError.ReadToEnd()
                Lister.WaitForExit()
            End Using
            If Expected.All(Function(Name) Text.Contains(Name)) Then Exit For
            Thread.Sleep(200)
        Next
        Return Text
    End Function
End Module

''' <summary>
''' The SiloFunctions stand-in, started once for all tests on the address of the program's settings,
''' with a new database file; the tests put their rows in place and read the results directly.
''' </summary>
Public Class DataLayer
    Implements IDisposable
    Public ReadOnly Database As String = Path.Combine(Path.GetTempPath(), "activeapi-tests-" & Guid.NewGuid().ToString("N") & ".db")
    Private ReadOnly Service As Running

    Public Sub New()
        Service = New Running("SiloService.exe", """" & Database & """")
        If Service.WaitFor("stand-in on") Is Nothing Then Throw New InvalidOperationException(String.Join(vbLf, Service.Lines))
    End Sub

    ''' <summary>Empties the tables, so that each test starts from its own rows.</summary>
    Public Sub Reset()
        Execute("DELETE FROM API; DELETE FROM APIBuffer; DELETE FROM Assets; DELETE FROM ImportClientCodes")
    End Sub

    ''' <summary>How many Done checks (CallRoutine's first query) the stand-in has been asked.</summary>
    Public Function DoneChecks() As Integer
        Return Service.Lines.Where(Function(L) L.EndsWith("From API Where Done = '1'")).Count()
    End Function

    ''' <summary>Puts an API row in place and returns its IDKey.</summary>
    Public Function AddRow(Batch As Integer, ClientCode As String, APIKey As String, Optional Ready As Integer = 1, Optional Done As Integer = 0) As Long
        Execute("INSERT INTO API (Batch, Ready, Done, Client, ClientCode, APIKey, SecretKey) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6)",
                Batch, Ready, Done, "Client " & ClientCode, ClientCode, APIKey, "secret")
        Return CLng(Rows("SELECT MAX(IDKey) AS IDKey FROM API")(0)("IDKey"))
    End Function

    Public Sub Execute(SQL As String, ParamArray Values As Object())
        Using Connection = Open(), Command = Prepare(Connection, SQL, Values)
            Command.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>The rows of a query, each as a dictionary from column name to value.</summary>
    Public Function Rows(SQL As String, ParamArray Values As Object()) As List(Of Dictionary(Of String, Object))
        Dim Result As New List(Of Dictionary(Of String, Object))
        Using Connection = Open(), Command = Prepare(Connection, SQL, Values), Reader = Command.ExecuteReader()
            While Reader.Read()
                Dim Row As New Dictionary(Of String, Object)
                For Index = 0 To Reader.FieldCount - 1
                    Row(Reader.GetName(Index)) = Reader.GetValue(Index)
                Next
                Result.Add(Row)
            End While
        End Using
        Return Result
    End Function

    Private Function Open() As Mono.Data.Sqlite.SqliteConnection
        Dim Connection As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & Database & ";Version=3")
        Connection.Open()
        Return Connection
    End Function

    Private Function Prepare(Connection As Mono.Data.Sqlite.SqliteConnection, SQL As String, Values As Object()) As Mono.Data.Sqlite.SqliteCommand
        Dim Command As New Mono.Data.Sqlite.SqliteCommand(SQL, Connection)
        For Index = 0 To Values.Length - 1
            Command.Parameters.AddWithValue("@p" & Index, Values(Index))
        Next
        Return Command
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Service.Dispose()
        File.Delete(Database)
    End Sub
End Class

<Xunit.CollectionDefinition("Stand-ins")>
Public Class StandInsCollection
    Implements Xunit.ICollectionFixture(Of DataLayer)
End Class
