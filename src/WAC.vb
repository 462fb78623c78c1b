Imports System.Net.Sockets
Imports TALRATIX.Peak.Can.Basic

' CAN frames through the WiFi CAN gateway (WAC) over TCP, to the typed address on port TALRATIX_WAC_PORT
' (default 47001). Framing, the same both ways: each CAN frame is 13 bytes,
'   bytes 0-3  ID, big-endian
'   byte 4     DLC
'   bytes 5-12 data, zero padded to 8 bytes
' Heartbeat from the PC (mngWACHeartRate, on each TimerWAC tick while connected): a frame with ID &HFFFFFFFF and
' DLC 0, which the gateway discards; it keeps the link alive. The gateway announces itself with a UDP datagram
' to port 55555 (its code in bytes 60-90), which RemoteSearch lists.
Module WAC
    Private Const FRAME_LEN As Integer = 13
    Private wacClient As TcpClient = Nothing
    Private wacStream As NetworkStream = Nothing
    Private wacRx As New List(Of Byte)

    ''' <summary>
    ''' Opens the TCP link to the gateway.
    ''' </summary>
    ''' <param name="address">Gateway IP address</param>
    ''' <param name="timeoutMs">Connect timeout in milliseconds (the connect runs on the UI thread)</param>
    ''' <returns>True when the link is open</returns>
    Public Function initializeWACSocket(address As String, timeoutMs As String) As Boolean
        closeWACConnection()
        Try
            Dim port As String = Environment.GetEnvironmentVariable("TALRATIX_WAC_PORT")
            If Not IsNumeric(port) Then port = "47001"
            wacClient = New TcpClient()
            Dim ar = wacClient.BeginConnect(address, CInt(port), Nothing, Nothing)
            If Not ar.AsyncWaitHandle.WaitOne(CInt(timeoutMs)) Then
                closeWACConnection()
                Return False
            End If
            wacClient.EndConnect(ar)
            wacClient.NoDelay = True
            wacStream = wacClient.GetStream()
            Return True
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        closeWACConnection()
        Return False
    End Function

    Public Function sendWACMessage(ByVal msg As TPCANMsg) As Boolean
        If wacStream Is Nothing Then Return False
        Try
            Dim buf(FRAME_LEN - 1) As Byte
            buf(0) = (msg.ID >> 24) And &HFF
            buf(1) = (msg.ID >> 16) And &HFF
            buf(2) = (msg.ID >> 8) And &HFF
            buf(3) = msg.ID And &HFF
            buf(4) = msg.LEN
            For i As Integer = 0 To Math.Min(CInt(msg.LEN), 8) - 1
                buf(5 + i) = msg.DATA(i)
            Next
            wacStream.Write(buf, 0, FRAME_LEN)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Takes the next frame from the gateway without waiting: False when no whole frame is there.
    ''' </summary>
    Public Function receiveWACMessage(ByRef targetMsg As TPCANMsg) As Boolean
        If wacStream Is Nothing Then Return False
        Try
            While wacClient.Available > 0
                Dim buf(wacClient.Available - 1) As Byte
                wacRx.AddRange(buf.Take(wacStream.Read(buf, 0, buf.Length)))
            End While
            If wacRx.Count < FRAME_LEN Then Return False
            targetMsg.ID = (CUInt(wacRx(0)) << 24) Or (CUInt(wacRx(1)) << 16) Or (CUInt(wacRx(2)) << 8) Or wacRx(3)
            targetMsg.MSGTYPE = If(targetMsg.ID > &H7FF, TPCANMessageType.PCAN_MESSAGE_EXTENDED, TPCANMessageType.PCAN_MESSAGE_STANDARD)
            targetMsg.LEN = Math.Min(wacRx(4), CByte(8))
            targetMsg.DATA = wacRx.GetRange(5, 8).ToArray()
            wacRx.RemoveRange(0, FRAME_LEN)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Sub closeWACConnection()
        Try
            If wacClient IsNot Nothing Then wacClient.Close()
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        wacClient = Nothing
        wacStream = Nothing
        wacRx.Clear()
    End Sub

    ''' <summary>
    ''' Called by TimerWAC on every tick: sends the heartbeat frame while a gateway link is open,
    ''' does nothing otherwise.
    ''' </summary>
    Public Sub mngWACHeartRate()
        If wacStream Is Nothing Then Exit Sub
        sendWACMessage(New TPCANMsg With {.ID = &HFFFFFFFFUI, .LEN = 0, .DATA = New Byte(7) {}})
    End Sub
End Module
