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
