' Stand-in for hardware these machines lack, not part of the program: the bus interface (the
' "central unit") on the serial line, with a decoder in programming mode behind it. socat joins
' its standard input and output to the pseudo-terminal that the program opens as its serial port
' (see ../sxdevice.sh). It answers the frames that src/SerialComm.vb sends, holds what is written
' and prints one line for each frame on standard error.
Imports System.IO

Module SxDevice

    Private Const ParamDefault As Byte = 50
    Private zType As Integer
    Private progMode As Boolean = True
    Private power As Byte = 128
    Private ch(1, 127) As Byte
    Private par(255) As Byte
    Private selPar As Byte
    Private selBus As Integer
    Private outS As Stream

    Function Main(ByVal args As String()) As Integer
        For Each a As String In args
            If a = "--no-prog" Then
                progMode = False
            ElseIf a.Length = 1 AndAlso a >= "1" AndAlso a <= "5" Then
                zType = CInt(a)
            End If
        Next
        If zType = 0 Then
            Console.Error.WriteLine("usage: SxDevice.exe TYPE [--no-prog]   (central unit type 1 to 5)")
            Return 2
        End If
        For i As Integer = 0 To 255 : par(i) = ParamDefault : Next
        Console.Error.WriteLine("central unit type " & zType & ", track power on, programming mode " & If(progMode, "on", "off"))

        Dim inS As Stream = Console.OpenStandardInput()
        outS = Console.OpenStandardOutput()
        Dim buf(63) As Byte
        Dim frame As New List(Of Byte)
        Dim last As DateTime = DateTime.Now
        Do
            Dim n As Integer = inS.Read(buf, 0, buf.Length)
            If n <= 0 Then Return 0
            ' A frame left unfinished for half a second is dropped, as the program drops stale input.
            If (DateTime.Now - last).TotalMilliseconds > 500 Then frame.Clear()
            last = DateTime.Now
            For i As Integer = 0 To n - 1
                frame.Add(buf(i))
                If Handle(frame) Then frame.Clear()
            Next
        Loop
    End Function

    ' Returns True once the bytes in frame made a whole frame and it was answered.
    Private Function Handle(ByVal frame As List(Of Byte)) As Boolean
        If zType <= 2 Then
            If frame.Count = 1 AndAlso frame(0) > 1 Then
                Version(frame(0))
                Return True
            End If
            If frame.Count < 3 Then Return False
            Dim bus As Integer = frame(0)
            If frame(1) >= 128 Then
                WriteCh(bus, frame(1) - 128, frame(2))
            Else
                Log(bus, frame(1), ReadCh(bus, frame(1)), "->")
            End If
            Reply(ReadCh(bus, frame(1) And 127))
            Return True
        End If
        If frame.Count < 2 Then Return False
        Dim b As Integer = If(zType = 5, selBus, 0)
        If frame(0) >= 128 Then
            WriteCh(b, frame(0) - 128, frame(1))
        Else
            Log(b, frame(0), ReadCh(b, frame(0)), "->")
            Reply(ReadCh(b, frame(0)))
        End If
        Return True
    End Function

    ' The version reply in the new layout: 243, code, version, hundredths, packed date.
    Private Sub Version(ByVal query As Byte)
        Dim code As Byte = CByte(zType)
        If zType = 2 AndAlso query = 129 Then code = 252
        Dim d As Date = Date.Today
        Dim rx As Byte() = {243, code, 1, 0, CByte(d.Day Or ((d.Month And 7) << 5)), CByte((d.Month >> 3) Or ((d.Year - 2000) << 1)), 0}
        Console.Error.WriteLine("version query " & query & " -> code " & code)
        outS.Write(rx, 0, rx.Length)
        outS.Flush()
    End Sub

    Private Function ReadCh(ByVal bus As Integer, ByVal addr As Integer) As Byte
        Select Case addr
            Case 2 : Return par(selPar)
            Case 106 : Return If(power = 0, CByte(32), CByte(0))
            Case 109 : Return If(progMode, CByte(32), CByte(0))
            Case 127 : Return power
            Case Else : Return ch(bus And 1, addr)
        End Select
    End Function

    Private Sub WriteCh(ByVal bus As Integer, ByVal addr As Integer, ByVal data As Byte)
        ch(bus And 1, addr) = data
        Dim note As String = ""
        Select Case addr
            Case 0 : note = "servo test bits " & Convert.ToString(data, 2).PadLeft(8, "0"c)
            Case 1
                selPar = data
                note = "parameter " & data & " selected"
            Case 2
                If selPar = 0 AndAlso data = 255 Then
                    For i As Integer = 0 To 255 : par(i) = ParamDefault : Next
                    note = "decoder reset to its initial parameters"
                Else
                    par(selPar) = data
                    note = "parameter " & selPar & " = " & data
                End If
            Case 126
                selBus = data And 1
                note = "bus " & selBus & " chosen"
            Case 127
                power = data
                note = "track power " & If(data = 0, "off, decoder ready", "on")
        End Select
        Log(bus, addr, data, "<-", note)
    End Sub

    Private Sub Reply(ByVal b As Byte)
        outS.WriteByte(b)
        outS.Flush()
    End Sub

    Private Sub Log(ByVal bus As Integer, ByVal addr As Integer, ByVal data As Byte, ByVal dir As String, Optional ByVal note As String = "")
        Console.Error.WriteLine("bus " & (bus And 1) & " channel " & addr & " " & dir & " " & data & If(note = "", "", "   " & note))
    End Sub

End Module
