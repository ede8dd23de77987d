Imports System.Diagnostics
Imports System.IO
Imports System.Threading
Imports System.Threading.Tasks

' Test helper: a pty pair in the device's place, whose far end the test drives, for replies that
' the stand-in never gives. The caller closes the program's port first.
Public Class Peer
    Implements IDisposable
    Private Const FarEnd As String = "/tmp/progtools-peer"
    Private ReadOnly socat As Process
    Private ReadOnly far As FileStream
    Private ReadOnly farOut As FileStream

    Public Sub New()
        Device.Stop()
        socat = Process.Start("socat", "pty,raw,echo=0,link=" & Device.Port & " pty,raw,echo=0,link=" & FarEnd)
        While Not (File.Exists(Device.Port) AndAlso File.Exists(FarEnd))
            Thread.Sleep(50)
        End While
        ' One stream each way: Mono's FileStream, switching from reading to writing on a pty,
        ' writes back what it read.
        far = New FileStream(FarEnd, FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1)
        farOut = New FileStream(FarEnd, FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
    End Sub

    Private Function Take(ByVal count As Integer) As Byte()
        Dim got(count - 1) As Byte
        Dim n As Integer = 0
        While n < count
            n += far.Read(got, n, count - n)
        End While
        Return got
    End Function

    ' In the background, on a thread of its own: takes count bytes from the program, then sends reply.
    Public Function Serve(ByVal count As Integer, ByVal ParamArray reply As Byte()) As Task(Of Byte())
        Return Task.Factory.StartNew(Function()
                                         Dim got As Byte() = Take(count)
                                         farOut.Write(reply, 0, reply.Length)
                                         farOut.Flush()
                                         Return got
                                     End Function, TaskCreationOptions.LongRunning)
    End Function

    ' In the background: answers every two-byte read frame with value(address) and ignores writes.
    Public Sub AnswerReads(ByVal value As Func(Of Byte, Byte))
        Dim t As New Thread(Sub()
                                Try
                                    Do
                                        Dim address As Byte = Take(2)(0)
                                        If address < 128 Then
                                            farOut.WriteByte(value(address))
                                            farOut.Flush()
                                        End If
                                    Loop
                                Catch ex As Exception
                                End Try
                            End Sub)
        t.IsBackground = True
        t.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Process.Start("kill", socat.Id.ToString()).WaitForExit()
        socat.WaitForExit()
        far.Dispose()
        farOut.Dispose()
    End Sub
End Class
