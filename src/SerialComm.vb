Imports System.IO.Ports
Public Class SerialComm

    Public SerialPort1 As New SerialPort


#Region " Serial Communication "
    Private WithEvents SerialPort As SerialPort

    Public Sub PortIni(ByVal PortName As String, ByVal BaudRate As Integer)
        '*********************************
        '* Initialize the serial port.
        '*********************************

        If SerialPort1.IsOpen Then SerialPort1.Close()

        ' The port is closed first because SerialPort does not allow PortName to change while it
        ' is open, so this sub can also reopen on another port or baud rate.
        Try
            With SerialPort1
                ' Use Properties to set the serial port.
                .PortName = PortName
                ' Properties for the open port
                .BaudRate = BaudRate
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One
                .Handshake = Handshake.None
                .RtsEnable = False
                .WriteBufferSize = 1024
                .ReadBufferSize = 1024
                ' ReceivedBytesThreshold (1) and DiscardNull (False) keep their defaults: Mono's
                ' SerialPort throws NotImplementedException when either is set.
                ' Every ReadByte and Write waits at most 3 s. A silent device raises a
                ' TimeoutException, which the senders below catch and report.
                .ReadTimeout = 3000
                .WriteTimeout = 3000
            End With
            SerialPort1.Open()
            ' This is reached only after Open succeeded, so a failed open leaves the language box
            ' enabled.
            frmProgTools.cboSprache.Enabled = False
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + My.Resources.ErrorString8, MsgBoxStyle.Critical, My.Resources.ErrorString9)
        End Try
    End Sub

    Public Sub PortClose()
        If SerialPort1.IsOpen Then SerialPort1.Close()
    End Sub

    Private Sub SerialPort1_DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort.DataReceived
        Debug.Print("DataReceived")
    End Sub

    Private Sub SerialPort1_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles SerialPort.Disposed
        Debug.Print("Disposed")
    End Sub

    Private Sub SerialPort1_ErrorReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialErrorReceivedEventArgs) Handles SerialPort.ErrorReceived
        Debug.Print("ErrorReceived")
    End Sub


    Private Sub SerialPort1_PinChanged(ByVal sender As Object, ByVal e As System.IO.Ports.SerialPinChangedEventArgs) Handles SerialPort.PinChanged
        Debug.Print("PinChanged")
    End Sub
#End Region

#Region " Spannungsversorgung schalten "
    Public Sub Version(ByVal CD As Byte, ByRef code As Byte, ByRef vers As Single, ByRef datum As String, ByRef sTF As Boolean)
        '*********************************
        '******** serielles Senden *******
        '*********************************
        ' CD=58 für ELCo301 und 302, CD=244 für ELCo303
        Dim txData As Byte()
        ReDim txData(1)
        Dim txX As Integer
        Dim day As Byte
        Dim month As Byte
        Dim rxData As Byte()
        ' The reply is always 7 bytes. Byte 0 selects the layout: 97 for the old layout, 243 for
        ' the new one, and anything else counts as a fault.
        ReDim rxData(6)

        ' The outputs are cleared first, so any early exit returns vers 0, datum "" and code 0.
        vers = 0
        datum = ""
        code = 0
        txData(0) = CD
        sTF = True        'Die Variable sTF zeigt bei ihrem Rückgabewert 
        '"False" an, dass beim Senden oder Lesen ein Fehler 
        'aufgetreten ist und die Sub-Prozedur frühzeitig beendet
        'werden soll. Bei fehlerfreiem Vorgang steht sTF auf 
        '"True", um ein Standard-Programmverhalten zu gewährleis-
        'ten. Diese Technik ist mehrfach in diesem Modul ange-
        'wendet.
        Try
            SerialPort1.Write(txData, 0, 1)
        Catch ex As Exception
            sTF = False 'Beim Senden ist ein Fehler aufgetreten.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Serial Communication")
        End Try
        If sTF = False Then
            'Wenn beim Senden ein Fehler aufgetreten ist, wird die 
            'Sub-Prozedur frühzeitig beendet.
        Else
            '*********************************
            '********* serielles Lesen *******
            '*********************************
            Try
                '*********************************
                ' read Byte from serial interface
                '*********************************
                For txX = 0 To 6
                    rxData(txX) = SerialPort1.ReadByte()
                Next txX
            Catch ex As Exception
                sTF = False 'Beim Lesen ist ein Fehler aufgetreten.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Serial Communication")
            End Try
            ' This is set before the check, so on a fault or an old-layout reply code holds byte
            ' 6. Bytes not received stay 0 in the fresh array.
            code = rxData(6)
            'Prüfe auf Störungen:
            If (sTF = False) Or ((rxData(0) <> 97) And (rxData(0) <> 243)) Then
                'Wenn beim Lesen ein Fehler aufgetreten ist, wird 
                'beim Aufrufer der Sub-Prozedur angezeigt, dass die 
                'Prozedur mit einem Fehler beendet worden ist. Nur 
                'bei fehlerfreier Abarbeitung der Prozedur kann ein
                'Wert zurückgegeben werden.
                sTF = False
            ElseIf rxData(0) = 97 Then
                'Altgeräte-Version kann nur Versionsnummer zurückgeben
                vers = rxData(5) + rxData(4) / 100
            Else
                code = rxData(1)
                ' For example, bytes 2 and 3 of 3 and 12 give vers 3.12.
                vers = rxData(2) + rxData(3) / 100
                'Verarbeitung der Herstellerkennung
                'Bytes: 4,5
                day = rxData(4) And &H1F '00011111
                ' Byte 4 holds day in bits 0-4 and month bits 0-2 in bits 5-7. Byte 5 holds month
                ' bit 3 in bit 0 and the year offset from 2000 in bits 1-7. For example, 0x4F and
                ' 0x2B give "15.10.2021".
                month = Int(rxData(4) / 32)
                Dim hilf As Byte
                hilf = rxData(5)
                If (hilf And &H1) = 1 Then month = month + 8
                hilf = hilf \ 2
                datum = Trim(Str(day)) & "." & Trim(Str(month)) & "." & Trim(Str(2000 + hilf))
            End If
        End If
    End Sub

    Public Sub SXwriteCMD(ByVal bus As Byte, ByVal addr As Byte, ByVal data As Byte, ByVal zC As Short, ByRef TF As Boolean)
        Dim txAddr As Byte
        Dim txData As Byte()
        Dim txX As Integer
        '*********************************
        ' write register to serial interface
        '*********************************
        If Not SerialPort1.IsOpen Then
            ' TF is not touched here, so the caller's value stays as it was.
            Exit Sub
        ElseIf (zC = 1) Or (zC = 2) Then
            ' txX is the last index. With zC 1 or 2 the frame is bus, address, data (3 bytes);
            ' otherwise it is address, data (2 bytes).
            txX = 2
        Else : txX = 1
            ' index to Byte that is to be transmitted
        End If

        ReDim txData(txX)

        ' A write sends the address with bit 7 set, while SXreadCMD sends it unchanged. addr must
        ' be 0..127 so the sum still fits a Byte.
        txAddr = addr + 128
        TF = True
        If (zC = 1) Or (zC = 2) Then
            txData(0) = bus
            txData(1) = txAddr
            txData(2) = data
        Else
            txData(0) = txAddr
            txData(1) = data
        End If

        Try
            ' Stale input is dropped so the next byte read is the reply to this frame. On a failed
            ' line this throws too, and is reported like a failed write.
            SerialPort1.DiscardInBuffer()
            '*********************************
            ' send Bytes to serial interface
            '*********************************
            SerialPort1.Write(txData, 0, txX + 1)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Serial Communication")
            frmProgTools.AbnormalEnd()
        End Try
        If (zC = 1) Or (zC = 2) Then
            ' Only bus frames expect a reply. It lands in the ByVal copy of data and is not
            ' returned to the caller.
            readdata(data, TF)
        End If
        Exit Sub


    End Sub

    Public Sub SXreadCMD(ByVal bus As Byte, ByVal addr As Byte, ByRef data As Byte, ByVal zC As Short, ByRef TF As Boolean)
        'Zweitcodiererfähige Version
        Dim txData As Byte()
        Dim txX As Integer

        '*********************************
        ' read register from serial interface
        '*********************************
        If Not SerialPort1.IsOpen Then
            Exit Sub
        ElseIf (zC = 1) Or (zC = 2) Then
            txX = 2
            ' index to Byte that is to be transmitted
        Else : txX = 1
        End If
        ReDim txData(txX)
        TF = True
        If (zC = 1) Or (zC = 2) Then
            txData(0) = bus
            txData(1) = addr
            ' The caller's data is sent with the request and then overwritten by the reply byte.
            txData(2) = data
        Else : txData(0) = addr
            txData(1) = data
        End If
        Try
            SerialPort1.DiscardInBuffer()
            '*********************************
            ' send Bytes to serial interface
            '*********************************
            SerialPort1.Write(txData, 0, txX + 1)
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + My.Resources.ErrorString12 + vbCrLf + My.Resources.ErrorString11, MsgBoxStyle.Critical, My.Resources.ErrorString10)
            frmProgTools.AbnormalEnd()
        End Try
        readdata(data, TF)
    End Sub

    Private Sub readdata(ByRef data As Byte, ByRef TF As Boolean)
        TF = True
        Try
            '*********************************
            ' read Byte from serial interface
            '*********************************
            data = SerialPort1.ReadByte()
        Catch ex As Exception
            MsgBox(ex.Message + vbCrLf + My.Resources.ErrorString12 + vbCrLf + My.Resources.ErrorString11, MsgBoxStyle.Critical, My.Resources.ErrorString10)
            frmProgTools.AbnormalEnd()
        End Try
    End Sub
#End Region
End Class
