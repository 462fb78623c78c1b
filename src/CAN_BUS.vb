Imports System.Text
Imports TALRATIX.Peak.Can.Basic

''' <summary>
''' The PEAK adapter through the PCANBasic API: channel list, bit rates, opening and closing of the
''' channel (Gestione_device.currentChannel), bus reset and bus status.
''' </summary>
Module CAN_BUS

    ''' <summary>PEAK's bit rate codes (BTR0/BTR1): the same names and values as Peak.Can.Basic.TPCANBaudrate.</summary>
    Public Enum TPCANBaudrate As UShort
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

    ''' <summary>
    ''' The rates of ComboBoxPCANBAUD, in combo order. Form1_Load selects index 0, so Gestione_device's default
    ''' (500K) comes first.
    ''' </summary>
    Public TPBRates As TPCANBaudrate() = {TPCANBaudrate.PCAN_BAUD_500K, TPCANBaudrate.PCAN_BAUD_1M, TPCANBaudrate.PCAN_BAUD_800K,
                                          TPCANBaudrate.PCAN_BAUD_250K, TPCANBaudrate.PCAN_BAUD_125K, TPCANBaudrate.PCAN_BAUD_100K,
                                          TPCANBaudrate.PCAN_BAUD_95K, TPCANBaudrate.PCAN_BAUD_83K, TPCANBaudrate.PCAN_BAUD_50K,
                                          TPCANBaudrate.PCAN_BAUD_47K, TPCANBaudrate.PCAN_BAUD_33K, TPCANBaudrate.PCAN_BAUD_20K,
                                          TPCANBaudrate.PCAN_BAUD_10K, TPCANBaudrate.PCAN_BAUD_5K}

    ''' <summary>The CAN node that the ECU requests go to (node picker); the PC is node 0.</summary>
    Public destCanNode As Integer = 0

    ' Every channel handle of the USB adapter that getAvailableCanChannels asks about.
    Private m_HandlesArray As UShort() = {}

    Public Sub InitializeBasicComponents()
        m_HandlesArray = {PCANBasic.PCAN_USBBUS1, PCANBasic.PCAN_USBBUS2, PCANBasic.PCAN_USBBUS3, PCANBasic.PCAN_USBBUS4,
                          PCANBasic.PCAN_USBBUS5, PCANBasic.PCAN_USBBUS6, PCANBasic.PCAN_USBBUS7, PCANBasic.PCAN_USBBUS8}
    End Sub

    ''' <summary>The driver's API version ("4.0.2.65"), or "MISSING" when the driver is absent or does not answer.</summary>
    Public Function getAPIversion() As String
        Try
            Dim sb As New StringBuilder(256)
            If PCANBasic.GetValue(PCANBasic.PCAN_NONEBUS, TPCANParameter.PCAN_API_VERSION, sb, 256) = TPCANStatus.PCAN_ERROR_OK Then Return sb.ToString
        Catch ex As DllNotFoundException
        End Try
        Return "MISSING"
    End Function

    ''' <summary>The handles whose channel condition is "available" (a channel already opened is left out).</summary>
    Public Function getAvailableCanChannels() As UShort()
        Dim res As New List(Of UShort)
        For Each h As UShort In m_HandlesArray
            Dim condition As UInteger = 0
            If PCANBasic.GetValue(h, TPCANParameter.PCAN_CHANNEL_CONDITION, condition, 4) = TPCANStatus.PCAN_ERROR_OK AndAlso
               (condition And PCANBasic.PCAN_CHANNEL_AVAILABLE) = PCANBasic.PCAN_CHANNEL_AVAILABLE Then res.Add(h)
        Next
        Return res.ToArray
    End Function

    ''' <summary>Device and channel of a handle, e.g. &amp;H51 gives "PCAN_USB 1 (51h)".</summary>
    Public Function FormatChannelName(handle As UShort, isFD As Boolean) As String
        Dim device As TPCANDevice
        Dim channel As Byte
        If handle < &H100 Then
            device = CType(handle >> 4, TPCANDevice)
            channel = CByte(handle And &HF)
        Else
            device = CType(handle >> 8, TPCANDevice)
            channel = CByte(handle And &HFF)
        End If
        Return String.Format(If(isFD, "{0}:FD {1} ({2:X2}h)", "{0} {1} ({2:X2}h)"), device, channel, handle)
    End Function

    Public Function resetBus() As Boolean
        Return PCANBasic.Reset(currentChannel) = TPCANStatus.PCAN_ERROR_OK
    End Function

    ''' <summary>
    ''' Opens the channel. In the TALRATIX protocol mode the channel admits only the protocol's ID
    ''' (TALRATIX_CAN_COMM); the AT-over-CAN mode (CANCOM) keeps every ID.
    ''' </summary>
    Public Function init_CAN(channel As UShort, baudrate As TPCANBaudrate, talratixMode As Boolean) As Boolean
        If PCANBasic.Initialize(channel, CType(baudrate, Peak.Can.Basic.TPCANBaudrate)) <> TPCANStatus.PCAN_ERROR_OK Then Return False
        If talratixMode Then PCANBasic.FilterMessages(channel, TALRATIX_CAN_ID, TALRATIX_CAN_ID, TPCANMode.PCAN_MODE_STANDARD)
        Return True
    End Function

    Public Sub unInit_CAN()
        PCANBasic.Uninitialize(currentChannel)
    End Sub

    ''' <summary>"BUS OK" while the channel is healthy, else the driver's text of the status.</summary>
    Public Function getBusStatus() As String
        Dim st = PCANBasic.GetStatus(currentChannel)
        If st = TPCANStatus.PCAN_ERROR_OK Then Return "BUS OK"
        Dim sb As New StringBuilder(256)
        If PCANBasic.GetErrorText(st, 0, sb) = TPCANStatus.PCAN_ERROR_OK Then Return sb.ToString
        Return st.ToString
    End Function

End Module
