Imports System.Diagnostics
Imports System.IO
Imports R = ProgTools.My.Resources

' The jobs that end the program, each run in a child process (see Child.vb) with settings of its own.
Public Class EndTests
    Private ReadOnly registry As String = Path.Combine(Path.GetTempPath(), "progtools-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly outFile As String = registry & ".out"

    Private Function RunChild(ByVal ParamArray args As String()) As String()
        Dim psi As New ProcessStartInfo("mono", """" & New Uri(GetType(Child).Assembly.CodeBase).LocalPath & """ " & String.Join(" ", args))
        psi.UseShellExecute = False
        psi.EnvironmentVariables("HOME") = registry
        psi.EnvironmentVariables("CHILD_OUT") = outFile
        Using p As Process = Process.Start(psi)
            Assert.True(p.WaitForExit(120000), "the program did not end")
        End Using
        Return If(File.Exists(outFile), File.ReadAllLines(outFile), New String() {})
    End Function

    ' Closing while the decoder is ready asks first, a refused close keeps the program,
    ' the next close asks again, then saves the settings and ends; the next start finds them.
    <Fact>
    Public Sub CloseAsksWhileTheDecoderIsReadyAndSavesTheSettings()
        Ui.Run(Sub() Prog.Disconnect())
        Device.Start(5)
        Assert.Equal({"asked Close program", "asked Close program"}, RunChild("close"))
        Assert.Contains(Device.Log(), Function(l) l.Contains("channel 106 -> 32"))
        File.Delete(outFile)
        Assert.Equal({"4 1 1 True 40 " & GetSettingFrom("pT") & " Read"}, RunChild("show"))
    End Sub

    Private Function GetSettingFrom(ByVal key As String) As String
        Dim values As String = File.ReadAllText(Directory.GetFiles(registry, "values.xml", SearchOption.AllDirectories).Single(Function(p) p.ToLower().Contains("sd8v2")))
        Dim at As Integer = values.IndexOf("name=""" & key & """")
        Dim start As Integer = values.IndexOf(">", at) + 1
        Return values.Substring(start, values.IndexOf("<", start) - start).Trim()
    End Function

    ' A serial call that fails after the device stopped shows the serial error and ends.
    <Fact>
    Public Sub LineFailureShowsTheSerialErrorAndEnds()
        Ui.Run(Sub() Prog.Disconnect())
        Device.Start(1)
        Dim seen As String() = RunChild("linefail", Device.Pid.ToString())
        Assert.Equal("connected", seen(0))
        Assert.Equal(2, seen.Length)
        Assert.StartsWith("asked ", seen(1))
    End Sub

    ' Choosing Deutsch saves de-DE, confirms and restarts in German.
    <Fact>
    Public Sub LanguageChoiceSavesAndRestartsInThatLanguage()
        Ui.Run(Sub() Prog.Disconnect())
        Device.Start(1)
        Dim seen As String() = RunChild("lang")
        Dim limit As DateTime = DateTime.Now.AddSeconds(60)
        While seen.Length < 2 AndAlso DateTime.Now < limit
            Threading.Thread.Sleep(200)
            seen = File.ReadAllLines(outFile)
        End While
        Assert.Equal({"asked SD8 / AZM decoder programming", "restarted Lesen / Zentrale (230400 Baud)"}, seen)
        Assert.Equal("de-DE", GetSettingFrom("CultInfo"))
    End Sub
End Class
