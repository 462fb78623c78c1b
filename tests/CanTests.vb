Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports TALRATIX

''' <summary>CAN through the PEAK adapter: Form1's connect path against EcuSim, and the ECU protocol's
''' error paths against a scripted node on the virtual bus.</summary>
Public Class CanTests
    ''' <summary>
    ''' Its shown list gathers the dialog texts, used as failure messages and as proof that the
    ''' lost-connection notice appeared.
    ''' </summary>
    Private ReadOnly answerer As New Answerer(DialogResult.Yes)

    <Fact>
    Public Sub ConnectThroughPeak_ShowsTheEcuAndItsAlarm_ReconnectsAndLosesTheEcuWhenItStops()
        Dim regs = Path.GetTempFileName()
        ' Stays Nothing until startEcuSim runs inside the UI lambda; the Finally there stops
        ' whatever was started.
        Dim sim As Process = Nothing
        UiThread.Run(Sub()
                         answerer.Start()
                         Dim f = UiThread.MainForm()
                         ' Alarm word: bit 15 (summary) and bit 14, the load check, whose register holds text 2.
                         File.WriteAllLines(regs, registriEcu(f, f.lefUID.Address & "=0", f.allarme_active.Address & "=" & &HC000,
                                                              f.alarmMatrix(14).Address & "=2", f.allarme_active2.Address & "=0"))
                         ' EcuSim is started only after the register file is written, since it
                         ' serves the values it finds there.
                         sim = startEcuSim(regs)
                         Try
                             ' Master rights are given before the connect; the Finally takes them
                             ' back with an empty password.
                             f.enableByPassword("<MASTER_PASSWORD>", True)
                             f.CANBusViaPEAKToolStripMenuItem.PerformClick()
                             invoca(f, "ButtonRefreshPCAN_Click", f.ButtonRefreshPCAN)
                             ' Refreshing the channels must list the simulated adapter as channel
                             ' &H51, shown as 51h.
                             Assert.Equal("PCAN_USB 1 (51h)", f.ComboBoxPCANChannels.Text)
                             invoca(f, "PictureBoxConnect_Click", f.PictureBoxConnect)
                             Assert.True(Gestione_device.xConnected, String.Join(" | ", answerer.shown))
                             ' Over PEAK the ECU answers as node 1 itself, unlike the AT device
                             ' that is reached at 17.
                             Assert.Equal(1, CAN_BUS.destCanNode)
                             Assert.Contains(Language.VERSIONI_HW(2) & " ", f.LabelHWFwVersion.Text)
                             Assert.Contains(": 1.2.3.4 ", f.LabelHWFwVersion.Text)
                             Assert.EndsWith(": 65538", f.LabelMatricola.Text)
                             Assert.Equal("BUS OK", CAN_BUS.getBusStatus())
                             f.mng_alarm()
                             ' Bit 14 set and the value 2 in its matrix register select the second
                             ' load-check text.
                             Assert.Equal(Language.ALLARMI_LCHECK(2), f.LabelActiveAlarm.Text)

                             ' PictureBoxConnect toggles: the first click disconnects, the second
                             ' connects again to the same EcuSim.
                             invoca(f, "PictureBoxConnect_Click", f.PictureBoxConnect)
                             Assert.False(Gestione_device.xConnected)
                             invoca(f, "PictureBoxConnect_Click", f.PictureBoxConnect)
                             Assert.True(Gestione_device.xConnected, String.Join(" | ", answerer.shown))

                             ' Killing EcuSim leaves the form connected until the next poll;
                             ' mng_alarm then gets no reply, shows the lost-connection text and
                             ' drops the link.
                             sim.Kill()
                             sim.WaitForExit()
                             f.mng_alarm()
                             Assert.Contains(Language.mui.Get_String_From_Tag("TAG190", "Connessione persa"), answerer.shown)
                             Assert.False(Gestione_device.xConnected)
                         Finally
                             answerer.Stop()
                             ' stop_connection is called only while still connected, since the
                             ' kill above has normally dropped the link already.
                             If Gestione_device.xConnected Then f.stop_connection()
                             f.enableByPassword("", True)
                             stopEcuSim(sim)
                             File.Delete(regs)
                         End Try
                     End Sub)
    End Sub

    <Fact>
    Public Sub Requests_SkipOtherNodesAndRequesters_AndFailOnErrorStatusOrNoReply()
        ' Node 3 on the bus: address 1 gets a reply from node 4, one for requester 9, then its own (333);
        ' address 2 an error status; address 4 the raw value &HFFFF; any other address no reply.
        Dim ecu As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
        ' Port 0 lets the system pick a free port; the variable points the CAN layer at this
        ' socket, so this loopback node plays the bus.
        Environment.SetEnvironmentVariable("TALRATIX_CAN_PORT", CType(ecu.Client.LocalEndPoint, IPEndPoint).Port.ToString)
        Dim node As New Thread(Sub()
                                   Try
                                       Do
                                           Dim ep As IPEndPoint = Nothing
                                           Dim b = ecu.Receive(ep)
                                           ' Requests are taken as 13-byte frames, the address
                                           ' being bytes 9 and 10 with the high byte first.
                                           If b.Length < 13 Then Continue Do
                                           ' A reply keeps the request's byte 5 with bit 7 set,
                                           ' puts source node, requester and status in bytes 6 to
                                           ' 8, echoes the address and carries the value high byte
                                           ' first.
                                           Dim reply = Function(src As Byte, dst As Byte, st As Byte, v As Integer) New Byte() {0, 0, 7, 0, 8, b(5) Or &H80, src, dst, st, b(9), b(10), v >> 8, v And &HFF}
                                           Dim frames As Byte()() = {}
                                           Select Case b(9) * 256 + b(10)
                                               ' Address 1 tests filtering: the reply from node 4
                                               ' and the one for requester 9 must be passed over,
                                               ' so only 333 is taken.
                                               Case 1 : frames = {reply(4, 0, 0, 111), reply(3, 9, 0, 222), reply(3, 0, 0, 333)}
                                               Case 2 : frames = {reply(3, 0, 1, 0)}
                                               Case 4 : frames = {reply(3, 0, 0, &HFFFF)}
                                           End Select
                                           ' Each frame goes back to the endpoint the request came
                                           ' from; for unlisted addresses frames stays empty and
                                           ' nothing is sent.
                                           For Each fr In frames : ecu.Send(fr, 13, ep) : Next
                                       Loop
                                   Catch ex As ObjectDisposedException
                                   Catch ex As SocketException
                                   End Try
                               End Sub) With {.IsBackground = True}
        ' The thread is a background one and ends when ecu.Close makes Receive throw one of the
        ' two caught exceptions.
        node.Start()
        UiThread.Run(Sub()
                         ' Creating the main form may raise dialogs, so the answerer runs only
                         ' around that first call.
                         answerer.Start()
                         UiThread.MainForm()
                         answerer.Stop()
                         ' Mode, channel and node are set by hand, so no connect path runs; node 3
                         ' matches the source the thread puts in its replies.
                         Gestione_device.commMode = Gestione_device.COMM_CHANNEL.PEAK
                         Gestione_device.currentChannel = &H51
                         CAN_BUS.destCanNode = 3
                         Assert.True(CAN_BUS.init_CAN(&H51, CAN_BUS.TPCANBaudrate.PCAN_BAUD_500K, True))
                         Try
                             Dim r = TALRATIX_CAN_COMM.TALRATIX_getVal(1, Nothing, 1000)
                             Assert.False(r.Errore)
                             Assert.Equal(333, r.Valore)
                             Assert.True(TALRATIX_CAN_COMM.TALRATIX_getVal(2, Nothing, 1000).Errore)
                             ' With type 0A the raw &HFFFF is read as signed 16 bits, giving -1.
                             Assert.Equal(-1, TALRATIX_CAN_COMM.TALRATIX_getVal(4, New KeyValuePair(Of String, String)("0A", ""), 1000).Valore)
                             ' Address 5 gets no reply: the call must wait out its 300 ms timeout,
                             ' and 3000 ms is the most it may take.
                             Dim sw = Stopwatch.StartNew()
                             Assert.True(TALRATIX_CAN_COMM.TALRATIX_getVal(5, Nothing, 300).Errore)
                             Assert.InRange(sw.ElapsedMilliseconds, 300, 3000)
                             ' A value that the type cannot hold is refused without asking the bus.
                             Assert.True(TALRATIX_CAN_COMM.TALRATIX_setVal(1, 70000).Errore)
                         Finally
                             ' The bus is released before the socket closes, and the port variable
                             ' is cleared so later tests do not reach this closed port.
                             CAN_BUS.unInit_CAN()
                             ecu.Close()
                             Environment.SetEnvironmentVariable("TALRATIX_CAN_PORT", Nothing)
                         End Try
                     End Sub)
    End Sub

    <Fact>
    Public Sub LocalFile_TakesThePlaceOfTheBus()
        Dim luf = Path.GetTempFileName()
        File.WriteAllLines(luf, {"9=4"})
        ' With a local file set, getVal reads address=value lines from it instead of the bus, so
        ' address 9 gives 4.
        TALRATIX_CAN_COMM.TALRATIX_LOCAL_FILE = luf
        Try
            Assert.Equal(4, TALRATIX_CAN_COMM.TALRATIX_getVal(9).Valore)
            ' An address missing from the file is an error, with -1 as value.
            Dim missing = TALRATIX_CAN_COMM.TALRATIX_getVal(11)
            Assert.True(missing.Errore)
            Assert.Equal(-1, missing.Valore)
        Finally
            ' An empty path puts the bus back for the tests that follow.
            TALRATIX_CAN_COMM.TALRATIX_LOCAL_FILE = ""
            File.Delete(luf)
        End Try
    End Sub
End Class
