Imports Xunit

<Collection("Stand-ins")>
Public Class StartTests
    ''' <summary>
    ''' The argument B=batch;mode names the engine in the window title and the title label, and
    ''' Load starts the first pass, which here meets no data layer and logs its error line.
    ''' </summary>
    <Theory>
    <InlineData("B=3;1", "ActiveTrack|API engine 3 (SCANS)")>
    <InlineData("B=x", "ActiveTrack|API engine 0 (ALARMS)")>
    Sub StartNamesTheEngineAndStartsTheFirstPass(Argument As String, Title As String)
        Using Program = StartProgram(Argument, SiloService:="http://localhost:50739/SiloFunctions.asmx")
            Assert.NotNull(Program.WaitFor("Error 8091: "))
            Dim Form = """" & Title & """: ()  761x320", Label = """" & Title & """: ()  456x13"
            Dim Windows = WindowNames(Form, Label)
            Assert.Contains(Form, Windows)
            Assert.Contains(Label, Windows)
        End Using
    End Sub
End Class
