' Stand-in for PEAK's PCANBasic .NET API (the wrapper file and the PCANBasic.dll driver of the PCAN-USB
' adapter), with PEAK's names for the members this project calls. In place of the driver it carries the
' frames over UDP on 127.0.0.1 to the device stand-in stubs/EcuSim (port: env TALRATIX_CAN_PORT, default
' 47000). One datagram = one CAN frame = 13 bytes: ID (4 bytes, big-endian), DLC (1 byte), 8 data bytes.
' Initialize binds a UDP socket on 127.0.0.1:0 and sends a 0-length datagram so EcuSim registers it.
' The only channel offered is PCAN_USBBUS1 (occupied while this program has it open). When nothing answers on the port the bus reports no
' acknowledge (PCAN_ERROR_BUSHEAVY) until a frame arrives again.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports TPCANHandle = System.UInt16

Namespace Peak.Can.Basic

    Public Enum TPCANStatus As UInt32
        PCAN_ERROR_OK = &H0
        PCAN_ERROR_BUSLIGHT = &H4
        PCAN_ERROR_BUSHEAVY = &H8
        PCAN_ERROR_BUSOFF = &H10
        PCAN_ERROR_QRCVEMPTY = &H20
        PCAN_ERROR_ILLHW = &H1400
        PCAN_ERROR_ILLPARAMTYPE = &H4000
        PCAN_ERROR_INITIALIZE = &H4000000
        PCAN_ERROR_ILLOPERATION = &H8000000
    End Enum

    Public Enum TPCANBaudrate As UInt16
        PCAN_BAUD_1M = &H14
        PCAN_BAUD_800K = &H16
        PCAN_BAUD_500K = &H1C
        PCAN_BAUD_250K = &H11C
        PCAN_BAUD_125K = &H31C
        PCAN_BAUD_100K = &H432F
        PCAN_BAUD_95K = &HC34E
        PCAN_BAUD_83K = &H852B
        PCAN_BAUD_50K = &H472F
        PCAN_BAUD_47K = &H1414
        PCAN_BAUD_33K = &H8B2F
        PCAN_BAUD_20K = &H532F
        PCAN_BAUD_10K = &H672F
        PCAN_BAUD_5K = &H7F7F
    End Enum

    Public Enum TPCANParameter As Byte
        PCAN_API_VERSION = 5
        PCAN_CHANNEL_CONDITION = 13
    End Enum

    Public Enum TPCANDevice As Byte
        PCAN_NONE = 0
        PCAN_USB = 5
    End Enum

    Public Enum TPCANMode As Byte
        PCAN_MODE_STANDARD = 0
        PCAN_MODE_EXTENDED = 2
    End Enum

    Public Enum TPCANMessageType As Byte
        PCAN_MESSAGE_STANDARD = &H0
        PCAN_MESSAGE_EXTENDED = &H2
    End Enum

    Public Structure TPCANMsg
        Public ID As UInt32
        Public MSGTYPE As TPCANMessageType
        Public LEN As Byte
        Public DATA As Byte()
    End Structure

    Public Structure TPCANTimestamp
        Public millis As UInt32
        Public millis_overflow As UInt16
        Public micros As UInt16
    End Structure

    Public NotInheritable Class PCANBasic
        Public Const PCAN_NONEBUS As TPCANHandle = &H0
        Public Const PCAN_USBBUS1 As TPCANHandle = &H51
        Public Const PCAN_USBBUS2 As TPCANHandle = &H52
        Public Const PCAN_USBBUS3 As TPCANHandle = &H53
        Public Const PCAN_USBBUS4 As TPCANHandle = &H54
        Public Const PCAN_USBBUS5 As TPCANHandle = &H55
        Public Const PCAN_USBBUS6 As TPCANHandle = &H56
        Public Const PCAN_USBBUS7 As TPCANHandle = &H57
        Public Const PCAN_USBBUS8 As TPCANHandle = &H58

        Public Const PCAN_CHANNEL_UNAVAILABLE As UInt32 = 0
        Public Const PCAN_CHANNEL_AVAILABLE As UInt32 = 1
        Public Const PCAN_CHANNEL_OCCUPIED As UInt32 = 2

        ' Version of this stand-in's API (the program asks for 4.0.2.65 or later).
        Private Const API_VERSION As String = "4.0.2.65"

        Private Class Canale
            Public Sock As UdpClient
            Public Clock As Stopwatch = Stopwatch.StartNew()
            Public NoAck As Boolean
            Public FiltroDa, FiltroA As UInt32?
        End Class

        Private Shared ReadOnly canali As New Dictionary(Of TPCANHandle, Canale)
        Private Shared ReadOnly lck As New Object

        Private Sub New()
        End Sub

        Private Shared Function porta() As Integer
            Dim p = Environment.GetEnvironmentVariable("TALRATIX_CAN_PORT")
            Return If(String.IsNullOrEmpty(p), 47000, CInt(p))
        End Function

        ''' <summary>
        ''' The Btr0Btr1 bit rate is ignored here, so any value opens the channel; PCAN-Basic sets
        ''' up the adapter's bus timing with it.
        ''' </summary>
        Public Shared Function Initialize(Channel As TPCANHandle, Btr0Btr1 As TPCANBaudrate) As TPCANStatus
            SyncLock lck
                If Channel <> PCAN_USBBUS1 Then Return TPCANStatus.PCAN_ERROR_ILLHW
                If canali.ContainsKey(Channel) Then Return TPCANStatus.PCAN_ERROR_INITIALIZE
                Dim c As New Canale With {.Sock = New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))}
                c.Sock.Connect(IPAddress.Loopback, porta())
                Try
                    ' Mono's UdpClient.Send drops an empty datagram; the socket itself sends it.
                    c.Sock.Client.SendTo(New Byte() {}, New IPEndPoint(IPAddress.Loopback, porta()))
                Catch ex As SocketException
                    c.NoAck = True
                End Try
                canali(Channel) = c
                Return TPCANStatus.PCAN_ERROR_OK
            End SyncLock
        End Function

        ' PCAN_NONEBUS closes every channel.
        Public Shared Function Uninitialize(Channel As TPCANHandle) As TPCANStatus
            SyncLock lck
                For Each h In canali.Keys.ToList()
                    If h = Channel Or Channel = PCAN_NONEBUS Then
                        canali(h).Sock.Close()
                        canali.Remove(h)
                        If h = Channel Then Return TPCANStatus.PCAN_ERROR_OK
                    End If
                Next
                Return If(Channel = PCAN_NONEBUS, TPCANStatus.PCAN_ERROR_OK, TPCANStatus.PCAN_ERROR_INITIALIZE)
            End SyncLock
        End Function

        ' Empties the receive queue and clears the bus error state.
        Public Shared Function Reset(Channel As TPCANHandle) As TPCANStatus
            SyncLock lck
                If Not canali.ContainsKey(Channel) Then Return TPCANStatus.PCAN_ERROR_INITIALIZE
                Dim c = canali(Channel)
                Dim ep As IPEndPoint = Nothing
                Try
                    While c.Sock.Available > 0
                        c.Sock.Receive(ep)
                    End While
                Catch ex As SocketException
                End Try
                c.NoAck = False
                Return TPCANStatus.PCAN_ERROR_OK
            End SyncLock
        End Function

        Public Shared Function GetStatus(Channel As TPCANHandle) As TPCANStatus
            SyncLock lck
                If Not canali.ContainsKey(Channel) Then Return TPCANStatus.PCAN_ERROR_INITIALIZE
                Return If(canali(Channel).NoAck, TPCANStatus.PCAN_ERROR_BUSHEAVY, TPCANStatus.PCAN_ERROR_OK)
            End SyncLock
        End Function

        Public Shared Function Read(Channel As TPCANHandle, ByRef MessageBuffer As TPCANMsg) As TPCANStatus
            Dim ts As TPCANTimestamp
            Return Read(Channel, MessageBuffer, ts)
        End Function

        ' Non-blocking: PCAN_ERROR_QRCVEMPTY when no frame waits.
        Public Shared Function Read(Channel As TPCANHandle, ByRef MessageBuffer As TPCANMsg, ByRef TimestampBuffer As TPCANTimestamp) As TPCANStatus
            SyncLock lck
                If Not canali.ContainsKey(Channel) Then Return TPCANStatus.PCAN_ERROR_INITIALIZE
                Dim c = canali(Channel)
                Dim b As Byte(), id As UInt32
                Do
                    Try
                        If Not c.Sock.Client.Poll(0, SelectMode.SelectRead) Then Return TPCANStatus.PCAN_ERROR_QRCVEMPTY
                        Dim ep As IPEndPoint = Nothing
                        b = c.Sock.Receive(ep)
                    Catch ex As SocketException
                        ' ICMP "port unreachable": no device on the bus acknowledges.
                        c.NoAck = True
                        Return TPCANStatus.PCAN_ERROR_QRCVEMPTY
                    End Try
                    If b.Length < 13 Then Continue Do
                    c.NoAck = False
                    id = (CUInt(b(0)) << 24) Or (CUInt(b(1)) << 16) Or (CUInt(b(2)) << 8) Or b(3)
                Loop While c.FiltroDa.HasValue AndAlso (id < c.FiltroDa OrElse id > c.FiltroA)
                MessageBuffer.ID = id
                ' The frame type is inferred from the ID here (above 0x7FF means extended),
                ' whereas PCAN-Basic reports the format the frame really had, so an extended frame
                ' with an ID of 0x7FF or less comes back as standard.
                MessageBuffer.MSGTYPE = If(MessageBuffer.ID > &H7FF, TPCANMessageType.PCAN_MESSAGE_EXTENDED, TPCANMessageType.PCAN_MESSAGE_STANDARD)
                MessageBuffer.LEN = Math.Min(b(4), CByte(8))
                MessageBuffer.DATA = New Byte(7) {}
                Array.Copy(b, 5, MessageBuffer.DATA, 0, 8)
                Dim us = c.Clock.ElapsedTicks * 1000000L \ Stopwatch.Frequency
                TimestampBuffer.millis = CUInt((us \ 1000) And &HFFFFFFFFL)
                TimestampBuffer.millis_overflow = CUShort((us \ 1000) >> 32 And &HFFFF)
                TimestampBuffer.micros = CUShort(us Mod 1000)
                Return TPCANStatus.PCAN_ERROR_OK
            End SyncLock
        End Function

        Public Shared Function Write(Channel As TPCANHandle, ByRef MessageBuffer As TPCANMsg) As TPCANStatus
            SyncLock lck
                If Not canali.ContainsKey(Channel) Then Return TPCANStatus.PCAN_ERROR_INITIALIZE
                Dim c = canali(Channel)
                Dim b(12) As Byte
                ' MSGTYPE is not carried in the datagram, so the caller's extended flag is lost;
                ' PCAN-Basic sends an 11-bit or 29-bit frame according to it.
                b(0) = (MessageBuffer.ID >> 24) And &HFF
                b(1) = (MessageBuffer.ID >> 16) And &HFF
                b(2) = (MessageBuffer.ID >> 8) And &HFF
                b(3) = MessageBuffer.ID And &HFF
                b(4) = Math.Min(MessageBuffer.LEN, CByte(8))
                If MessageBuffer.DATA IsNot Nothing Then Array.Copy(MessageBuffer.DATA, 0, b, 5, Math.Min(b(4), MessageBuffer.DATA.Length))
                Try
                    c.Sock.Send(b, b.Length)
                Catch ex As SocketException
                    c.NoAck = True
                    Return TPCANStatus.PCAN_ERROR_BUSHEAVY
                End Try
                Return TPCANStatus.PCAN_ERROR_OK
            End SyncLock
        End Function

        ' A fresh channel admits every ID: the first call admits only FromID..ToID, later calls widen the range.
        Public Shared Function FilterMessages(Channel As TPCANHandle, FromID As UInt32, ToID As UInt32, Mode As TPCANMode) As TPCANStatus
            SyncLock lck
                If Not canali.ContainsKey(Channel) Then Return TPCANStatus.PCAN_ERROR_INITIALIZE
                Dim c = canali(Channel)
                ' Mode is ignored and one range serves both ID kinds; PCAN-Basic applies the range
                ' to standard or extended frames according to Mode.
                c.FiltroDa = If(c.FiltroDa.HasValue, Math.Min(c.FiltroDa.Value, FromID), FromID)
                c.FiltroA = If(c.FiltroA.HasValue, Math.Max(c.FiltroA.Value, ToID), ToID)
                Return TPCANStatus.PCAN_ERROR_OK
            End SyncLock
        End Function

        Public Shared Function GetValue(Channel As TPCANHandle, Parameter As TPCANParameter, StringBuffer As StringBuilder, BufferLength As UInt32) As TPCANStatus
            ' Only PCAN_API_VERSION is answered, with a fixed string, and Channel and BufferLength
            ' are ignored; PCAN-Basic answers more parameters and reports the installed library's
            ' version.
            If Parameter <> TPCANParameter.PCAN_API_VERSION Then Return TPCANStatus.PCAN_ERROR_ILLPARAMTYPE
            StringBuffer.Clear()
            StringBuffer.Append(API_VERSION)
            Return TPCANStatus.PCAN_ERROR_OK
        End Function

        Public Shared Function GetValue(Channel As TPCANHandle, Parameter As TPCANParameter, ByRef NumericBuffer As UInt32, BufferLength As UInt32) As TPCANStatus
            Select Case Parameter
                Case TPCANParameter.PCAN_CHANNEL_CONDITION
                    NumericBuffer = If(Channel <> PCAN_USBBUS1, PCAN_CHANNEL_UNAVAILABLE,
                                       If(canali.ContainsKey(Channel), PCAN_CHANNEL_OCCUPIED, PCAN_CHANNEL_AVAILABLE))
                Case Else
                    Return TPCANStatus.PCAN_ERROR_ILLPARAMTYPE
            End Select
            Return TPCANStatus.PCAN_ERROR_OK
        End Function

        Public Shared Function GetErrorText(anError As TPCANStatus, Language As UInt16, StringBuffer As StringBuilder) As TPCANStatus
            StringBuffer.Clear()
            ' Gives the enum member's name whatever Language asks for; PCAN-Basic returns a
            ' descriptive message in the requested language.
            StringBuffer.Append(anError.ToString())
            Return TPCANStatus.PCAN_ERROR_OK
        End Function

    End Class

End Namespace
