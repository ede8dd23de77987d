Imports System.Diagnostics
Imports System.IO
Imports System.Threading

' Test helper: starts the device stand-in (stubs/sxdevice.sh) and collects the lines it prints.
Public Module Device
    Public Const Port As String = "/dev/ttyUSB7"
    Public ReadOnly Root As String = FindRoot()
    Private proc As Process
    Private ReadOnly lines As New List(Of String)

    Private Function FindRoot() As String
        Dim d As String = AppDomain.CurrentDomain.BaseDirectory
        While Not Directory.Exists(Path.Combine(d, "stubs"))
            d = Path.GetDirectoryName(d.TrimEnd("/"c))
        End While
        Return d
    End Function

    ' Starts a fresh device of the given central type; the old one, if any, is stopped first.
    Public Sub Start(ByVal type As Integer, Optional ByVal options As String = "")
        [Stop]()
        Static once As Boolean
        If Not once Then AddHandler AppDomain.CurrentDomain.ProcessExit, Sub(s, e) [Stop]()
        once = True
        Dim psi As New ProcessStartInfo("bash", Path.Combine(Root, "stubs", "sxdevice.sh") & " " & type & " " & options)
        psi.UseShellExecute = False
        psi.RedirectStandardError = True
        psi.EnvironmentVariables("SXPORT") = Port
        proc = Process.Start(psi)
        AddHandler proc.ErrorDataReceived, Sub(s, e)
                                               If e.Data IsNot Nothing Then SyncLock lines : lines.Add(e.Data) : End SyncLock
                                           End Sub
        proc.BeginErrorReadLine()
        Dim limit As DateTime = DateTime.Now.AddSeconds(60)
        While Not (File.Exists(Port) AndAlso Log().Any(Function(l) l.StartsWith("central unit type")))
            If DateTime.Now > limit Then Throw New TimeoutException("device did not start")
            Thread.Sleep(50)
        End While
    End Sub

    Public Sub [Stop]()
        If proc Is Nothing Then Exit Sub
        ' SIGTERM lets socat remove its link and end the device.
        If Not proc.HasExited Then Process.Start("kill", proc.Id.ToString()).WaitForExit()
        proc.WaitForExit()
        proc = Nothing
        Dim limit As DateTime = DateTime.Now.AddSeconds(10)
        While File.Exists(Port) AndAlso DateTime.Now < limit
            Thread.Sleep(50)
        End While
        SyncLock lines : lines.Clear() : End SyncLock
    End Sub

    Public ReadOnly Property Pid As Integer
        Get
            Return proc.Id
        End Get
    End Property

    ' Whether the device printed a line with this text since it started, or after its first lines.
    Public Function Saw(ByVal text As String, Optional ByVal after As Integer = 0) As Boolean
        Return Log().Skip(after).Any(Function(l) l.Contains(text))
    End Function

    ' The lines the device printed since it started.
    Public Function Log() As List(Of String)
        SyncLock lines
            Return New List(Of String)(lines)
        End SyncLock
    End Function
End Module
