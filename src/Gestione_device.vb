' Holds the shared connection state (channel handle, baud rate, transport mode) and routes CAN
' traffic to the selected transport. sendCANMessage and receiveCANMessage switch on commMode: PEAK
' and CANCOM both use PCANBasic on currentChannel, CANFLY uses the WAC helpers, and USB returns
' False. For the PCAN modes, initHandlerConnection must run before any traffic, because it sets
' currentChannel and currentBaudrate from the form. The scan functions poll receiveCANMessage in a
' timed loop and collect distinct node numbers.
Imports TALRATIX.Peak.Can.Basic

Module Gestione_device

    Public xConnected As Boolean = False
    Public VFWConnected As Integer = 0
    ''' <summary>
    ''' Indexed in step with the items of ComboBoxPCANChannels: the selected combo index picks the
    ''' channel handle.
    ''' </summary>
    Public handlez() As UInt16
    Public currentChannel As UInt16 = 0
    Public currentBaudrate As CAN_BUS.TPCANBaudrate = CAN_BUS.TPCANBaudrate.PCAN_BAUD_500K
    Public currentDeviceNode As UInt16 = 0
    Public commMode As COMM_CHANNEL = COMM_CHANNEL.PEAK

    Enum COMM_CHANNEL
        PEAK
        CANFLY
        USB
        CANCOM
    End Enum

    Private txStopWatch As New Stopwatch
    Private rxStopWatch As New Stopwatch
    ''' <summary>
    ''' Weight given to the previous value in the latency moving average, e.g. old 2.00 ms and new
    ''' 10 ms give 2×0.95 + 10×0.05 = 2.40.
    ''' </summary>
    Private kFiltroMedia = 0.95

    ''' <summary>
    ''' Only sets the icon and starts the timer, returning the string "OK" or "KO"; no transport is
    ''' opened here.
    ''' </summary>
    Public Function Connessione(parent As Form1)
        Try
            parent.PictureBoxConnect.BackgroundImage = My.Resources.s_top
            parent.Timer.Start()
            Return "OK"
        Catch ex As Exception
            AggiornaLog(ex)
            Return "KO"
        End Try
    End Function

    Public Sub DisconnessioneDispositivo(parent As Form1)
        Try
            parent.Timer.Stop()
            xConnected = False
            parent.PictureBoxConnect.BackgroundImage = My.Resources.play
            ' Closes the transport that matches commMode; StopLoad is set after the Try, so it is
            ' set even when closing throws.
            Select Case commMode
                Case COMM_CHANNEL.USB
                    Form1.at.DisconnessioneDispositivo()
                Case COMM_CHANNEL.PEAK
                    unInit_CAN()
                Case COMM_CHANNEL.CANCOM
                    unInit_CAN()
                Case COMM_CHANNEL.CANFLY
                    closeWACConnection()
            End Select
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        parent.StopLoad = True
    End Sub


    Public Function initHandlerConnection(parent As Form1, xTALRATIXCommMode As Boolean)
        ' Modes other than PEAK and CANCOM report success without touching the channel or baud
        ' rate.
        If Not (commMode = COMM_CHANNEL.PEAK Or commMode = COMM_CHANNEL.CANCOM) Then Return True
        Try

            ' Only a warning; the selected-index checks below decide whether to go on.
            If handlez.Count <= 0 Then MsgBox(mui.Get_String_From_Tag("TAG104", "Nessuna periferica CAN rilevata"))
            ' With nothing selected, the first item is chosen if the list has any; otherwise the
            ' index stays -1 and the function returns False.
            If parent.ComboBoxPCANChannels.SelectedIndex < 0 Then _
                parent.ComboBoxPCANChannels.SelectedIndex = IIf(parent.ComboBoxPCANChannels.Items.Count > 0, 0, -1)
            If parent.ComboBoxPCANChannels.SelectedIndex < 0 Then
                Return False
            End If
            currentChannel = handlez(parent.ComboBoxPCANChannels.SelectedIndex)
            currentBaudrate = TPBRates(parent.ComboBoxPCANBAUD.SelectedIndex)
            Return init_CAN(currentChannel, currentBaudrate, xTALRATIXCommMode)
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Sends one request, then listens for the whole timeout, keeping each distinct SNODE from
    ''' replies that pass isForMe; returns an empty list if the send fails.
    ''' </summary>
    Public Function scanCanTALRATIXNodes(Optional ByVal timeoutMilliseconds As Integer = 1000) As List(Of Byte)
        Dim res As New List(Of Byte)
        Try
            If Not sendCANMessage(encodeMsg(getReq_HRMsg())) Then Return res
            Dim timeout = New Stopwatch
            timeout.Restart()
            While timeout.ElapsedMilliseconds < timeoutMilliseconds
                Dim rxmsg As New TPCANMsg
                If receiveCANMessage(rxmsg) Then
                    Dim s = decodeMsg(rxmsg)
                    If s.isForMe() Then If Not res.Contains(s.SNODE) Then res.Add(s.SNODE)
                End If
            End While
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return res
    End Function

    Public Function scanCanLMPCxNodes(Optional ByVal timeoutMilliseconds As Integer = 5000) As List(Of Byte)
        Dim res As New List(Of Byte)
        Try
            Dim timeout = New Stopwatch
            timeout.Restart()
            While timeout.ElapsedMilliseconds < timeoutMilliseconds
                Dim rxmsg As New TPCANMsg
                If receiveCANMessage(rxmsg) Then
                    ' Derives the node from the CAN ID minus 0x180, e.g. ID 0x185 gives node 5;
                    ' only 0 to 15 is kept.
                    Dim s = rxmsg.ID - &H100 - &H80
                    If s >= 0 And s <= &HF Then If Not res.Contains(s) Then res.Add(s)
                End If
                ' Progress is redrawn only when the elapsed time is an exact multiple of 100 ms,
                ' so a loop pass that misses that millisecond skips the update.
                If timeout.ElapsedMilliseconds Mod 100 = 0 Then _
                    showWait(mui.Get_String_From_Tag("TAG322", "Ricerca nodi, attendere..."),
                             timeout.ElapsedMilliseconds, timeoutMilliseconds, -1, -1, False)
            End While
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        disposeWait(False, False)
        Return res
    End Function

    Public Function sendCANMessage(ByVal msg As TPCANMsg) As Boolean
        Dim ris As Boolean
        ' Timing runs only while the label is visible; the label's current text is parsed as the
        ' previous average, so it must hold a number.
        If Form1.LabeltxDelay.Visible Then txStopWatch.Restart()
        Select Case commMode
            Case COMM_CHANNEL.PEAK
                ris = PCANBasic.Write(currentChannel, msg) = TPCANStatus.PCAN_ERROR_OK
            Case COMM_CHANNEL.CANCOM
                ris = PCANBasic.Write(currentChannel, msg) = TPCANStatus.PCAN_ERROR_OK
            Case COMM_CHANNEL.CANFLY
                ris = sendWACMessage(msg)
            Case Else
                ris = False
        End Select
        If Form1.LabeltxDelay.Visible Then
            Form1.LabeltxDelay.Text = CStr(Math.Round(CDbl(Form1.LabeltxDelay.Text) * kFiltroMedia +
                                                      CDbl(txStopWatch.ElapsedMilliseconds) * (1 - kFiltroMedia), 2))
        End If
        ' Set after every attempt, whether or not the write succeeded.
        Form1.io.ttx = 1
        Return ris
    End Function

    Public Function receiveCANMessage(ByRef targetMsg As TPCANMsg) As Boolean
        Dim ris As Boolean
        If Form1.LabelrxDelay.Visible Then rxStopWatch.Restart()
        Select Case commMode
            Case COMM_CHANNEL.PEAK
                ' A False result can also mean the receive queue is empty, so callers poll in a
                ' loop.
                ris = PCANBasic.Read(currentChannel, targetMsg) = TPCANStatus.PCAN_ERROR_OK
            Case COMM_CHANNEL.CANCOM
                ris = PCANBasic.Read(currentChannel, targetMsg) = TPCANStatus.PCAN_ERROR_OK
            Case COMM_CHANNEL.CANFLY
                ris = receiveWACMessage(targetMsg)
            Case Else
                ris = False
        End Select
        If Form1.LabelrxDelay.Visible Then
            Form1.LabelrxDelay.Text = CStr(Math.Round(CDbl(Form1.LabelrxDelay.Text) * kFiltroMedia +
                                                      CDbl(rxStopWatch.ElapsedMilliseconds) * (1 - kFiltroMedia), 2))
        End If
        Form1.io.trx = 1
        Return ris
    End Function

End Module
