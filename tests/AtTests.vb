Imports System.IO
Imports System.Reflection
Imports TALRATIX

''' <summary>AT-command devices in "COM virtuale su PEAK": Form1's connect and readInfo against EcuSim's AT
''' device (node 1, addressed as 17).</summary>
Public Class AtTests
    Implements IDisposable

    ''' <summary>
    ''' Built with DialogResult.Yes; between Start and Stop it handles the dialogs the form raises,
    ''' and the texts in its shown list become the failure message of the connect assertions.
    ''' </summary>
    Private ReadOnly answerer As New Answerer(DialogResult.Yes)
    ''' <summary>
    ''' Register file handed to EcuSim, holding address=value lines and at.* keys; startSim writes
    ''' it anew for each test and Dispose deletes it.
    ''' </summary>
    Private ReadOnly regs As String = Path.GetTempFileName()
    Private sim As Process

    ' As master, so that the licence's serial check of readInfo does not refuse the stand-in's serial.
    Private Sub startSim(ParamArray righe As String())
        ' Master rights and the answerer are set on the UI thread first, then the register file is
        ' written, and only then is EcuSim started on it.
        UiThread.Run(Sub()
                         UiThread.MainForm().enableByPassword("<MASTER_PASSWORD>", True)
                         answerer.Start()
                     End Sub)
        File.WriteAllLines(regs, righe)
        sim = startEcuSim(regs)
    End Sub

    ''' <summary>
    ''' Form1 keeps the requested LEF id in a non-public field, so the tests read and set it by
    ''' reflection to see what connect and readInfo leave there.
    ''' </summary>
    Private ReadOnly requestedLef As FieldInfo = GetType(Form1).GetField("iECURequestedLEFID", BindingFlags.NonPublic Or BindingFlags.Instance)

    ''' <summary>
    ''' xUnit disposes the class after each test, so every test ends here: the link is closed
    ''' whichever way it stands, rights are dropped, and EcuSim and its register file go away.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        UiThread.Run(Sub()
                         answerer.Stop()
                         ' A form that went through PictureBoxConnect is stopped with
                         ' stop_connection; one that only reached initHandlerConnection, as in the
                         ' R00 test, is released with DisconnessioneDispositivo.
                         If Gestione_device.xConnected Then UiThread.MainForm().stop_connection() Else Gestione_device.DisconnessioneDispositivo(UiThread.MainForm())
                         ' The tests switch to the serial-via-PEAK item, so this click puts the
                         ' form back on plain PEAK for the other test classes.
                         UiThread.MainForm().CANBusViaPEAKToolStripMenuItem.PerformClick()
                         UiThread.MainForm().enableByPassword("", True)
                     End Sub)
        stopEcuSim(sim)
        File.Delete(regs)
    End Sub

    <Fact>
    Public Sub ComVirtualeSuPeak_FindsConnectsAndTalksToTheAtDevice()
        ' Register 5 holds 12, and the at.* lines give the AT device the hardware, category and
        ' serial that readInfo must show.
        startSim("5=12", "at.hardware=KWSAFE", "at.category=Standard", "at.serial=123456")
        UiThread.Run(Sub()
                         Dim f = UiThread.MainForm()
                         f.CANBusSerialeViaPEAKToolStripMenuItem.PerformClick()
                         invoca(f, "ButtonRefreshPCAN_Click", f)
                         invoca(f, "PictureBoxConnect_Click", f.PictureBoxConnect)
                         Assert.True(Gestione_device.xConnected, String.Join(" | ", answerer.shown))
                         ' Node 1 is reached at 17, so after the connect destCanNode must be 17,
                         ' not 1.
                         Assert.Equal(17, CInt(CAN_BUS.destCanNode))
                         Assert.Contains(": KWSAFE ", f.LabelHWFwVersion.Text)
                         Assert.Contains(": Standard ", f.LabelSeriesModel.Text)
                         Assert.EndsWith(": 123456", f.LabelMatricola.Text)
                         ' A full connect with a complete R00 answer leaves the requested LEF id
                         ' at 1; compare the -1 after the failed answer in the next test.
                         Assert.Equal(1, requestedLef.GetValue(f))

                         ' The first call gives OK and the second returns 34, the value the first
                         ' call sent through 08.
                         Assert.Equal("OK", f.at.RDW_Command("", "08", "34", False, True, "", 2000, 5))
                         Assert.Equal("34", f.at.RDW_Command("", "08", "", True, False, "", 2000, 5))
                         ' A command the device does not know is answered with ERR rather than an
                         ' empty reply.
                         Assert.Equal("ERR", f.at.RDW_Command("XYZ"))
                         ' An alarm poll against an AT device must leave the link connected.
                         f.mng_alarm()
                         Assert.True(Gestione_device.xConnected)
                     End Sub)
    End Sub

    <Fact>
    Public Sub FirmwareChecksum_AlsoForAnImageOfSeveralMegabytes()
        Dim immagine = Path.GetTempFileName()
        Try
            ' 9,000,000 bytes of 255 sum to 2,295,000,000, which is &H88CAEBC0 and above
            ' Int32.MaxValue, so the checksum must hold the sum without signed overflow.
            File.WriteAllBytes(immagine, Enumerable.Repeat(CByte(255), 9000000).ToArray())
            Assert.Equal("88CAEBC0", Checksum.getChecksum(immagine))          ' 9000000 * 255
            ' The check ignores case: the lower-case text passes against the upper-case result.
            Assert.True(Checksum.checkaChecksum(immagine, "88caebc0"))
        Finally
            File.Delete(immagine)
        End Try
    End Sub

    <Fact>
    Public Sub ReadInfo_R00WithMissingFields_ShowsTheErrorText()
        startSim("at.hardware=KWCA9")
        UiThread.Run(Sub()
                         Dim f = UiThread.MainForm()
                         ' Localized error text, with Errore as default, which readInfo puts in
                         ' the fields it did not get.
                         Dim errore = Language.mui.Get_String_From_Tag("TAG134", "Errore")
                         f.CANBusSerialeViaPEAKToolStripMenuItem.PerformClick()
                         invoca(f, "ButtonRefreshPCAN_Click", f)
                         ' Only the handler is opened, without PictureBoxConnect, so node, network
                         ' mode and LEF id are set by hand below instead of by the connect path.
                         Assert.True(Gestione_device.initHandlerConnection(f, False))
                         CAN_BUS.destCanNode = 17
                         f.at.LavoraRETE_CAN = True
                         ' Set to 2 so that the -1 after readInfo proves the failed answer reset
                         ' it.
                         requestedLef.SetValue(f, 2)

                         ' The device lacks category and serial, so it answers R00 with its error line.
                         f.readInfo()
                         Assert.Contains(": ERR ", f.LabelHWFwVersion.Text)
                         Assert.Contains(": " & errore & " ", f.LabelSeriesModel.Text)
                         Assert.EndsWith(": " & errore, f.LabelMatricola.Text)
                         Assert.Equal(-1, requestedLef.GetValue(f))

                         ' No reply at all (no device at node 18): only the hardware field is left, empty.
                         CAN_BUS.destCanNode = 18
                         f.readInfo()
                         ' With no reply the hardware field holds seven spaces after its label,
                         ' and the serial falls back to the error text.
                         Assert.StartsWith(f.hw_version.Name & ": " & "       ", f.LabelHWFwVersion.Text)
                         Assert.EndsWith(": " & errore, f.LabelMatricola.Text)
                     End Sub)
    End Sub
End Class
