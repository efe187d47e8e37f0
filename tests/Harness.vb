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

        Public Sub New(Exe As String, Arguments As String, Optional Environment As Dictionary(Of String, String) = Nothing)
            Dim Info As New ProcessStartInfo("mono", """" & Path.Combine(Bin, Exe) & """ " & Arguments) With {
                .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .WorkingDirectory = Bin}
            If Environment IsNot Nothing Then
                For Each Pair In Environment
                    Info.EnvironmentVariables(Pair.Key) = Pair.Value
                Next
            End If
            Process = New Process With {.StartInfo = Info}
            AddHandler Process.OutputDataReceived, Sub(s, e) If e.Data IsNot Nothing Then Lines.Enqueue(e.Data)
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
    ''' Starts ActiveAPI.exe with its settings in ActiveAPI.exe.config set as given, and its log
    ''' (Feedback's copy to the debug output) printed to standard output.
    ''' </summary>
    Public Function StartProgram(Arguments As String, Settings As Dictionary(Of String, String)) As Running
        Dim ConfigFile = Path.Combine(Bin, "ActiveAPI.exe.config")
        Dim Config = XDocument.Load(ConfigFile)
        For Each Setting In Config.Descendants("setting")
            If Settings.ContainsKey(Setting.@name) Then Setting.Element("value").Value = Settings(Setting.@name)
        Next
        Config.Save(ConfigFile)
        Return New Running("ActiveAPI.exe", Arguments, New Dictionary(Of String, String) From {{"MONO_TRACE_LISTENER", "Console.Out"}})
    End Function

    ''' <summary>The names of the X windows on the display: the forms' titles and their controls' texts.</summary>
    Public Function WindowNames() As String
        Dim Info As New ProcessStartInfo("xwininfo", "-root -tree") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using Lister = Process.Start(Info)
            Dim Text = Lister.StandardOutput.ReadToEnd()
            Lister.WaitForExit()
            Return Text
        End Using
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
