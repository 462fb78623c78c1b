Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports TALRATIX

''' <summary>AT-command devices in "COM virtuale su PEAK": Form1's connect and readInfo against EcuSim's AT
''' device (node 1, addressed as 17).</summary>
Public Class AtTests
    Implements IDisposable

    Private ReadOnly shown As New List(Of String)
    Private WithEvents answerer As New Timer With {.Interval = 100}
    Private ReadOnly regs As String = Path.GetTempFileName()
    Private sim As Process
    Private masterPrima As Boolean

    ' Answers Yes to every modal box the program opens and keeps its text.
    Private Sub answerer_Tick(sender As Object, e As EventArgs) Handles answerer.Tick
        For Each frm In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
            Dim t = frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            shown.Add(If(t Is Nothing, frm.Text, t.GetValue(frm)))
            frm.DialogResult = DialogResult.Yes
        Next
    End Sub

    ' EcuSim.exe next to the tests, else the one built in stubs/EcuSim/bin.
    Private Function ecuSimExe(<CallerFilePath> Optional thisFile As String = "") As String
        Dim here = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EcuSim.exe")
        If File.Exists(here) Then Return here
        Return Directory.GetFiles(Path.Combine(Path.GetDirectoryName(thisFile), "..", "stubs", "EcuSim", "bin"), "EcuSim.exe", SearchOption.AllDirectories).First()
    End Function

    ' As master, so that the licence's serial check of readInfo does not refuse the stand-in's serial.
    Private Sub startSim(ParamArray righe As String())
        UiThread.Run(Sub()
                         masterPrima = UiThread.MainForm().allowMaster
                         UiThread.MainForm().allowMaster = True
                         answerer.Start()
                     End Sub)
        File.WriteAllLines(regs, righe)
        Dim probe As New Sockets.UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
        Dim port = CType(probe.Client.LocalEndPoint, IPEndPoint).Port.ToString
        probe.Close()
        Environment.SetEnvironmentVariable("TALRATIX_CAN_PORT", port)
        Dim psi As New ProcessStartInfo("mono", """" & ecuSimExe() & """ """ & regs & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        psi.EnvironmentVariables("TALRATIX_CAN_PORT") = port
        psi.EnvironmentVariables("TALRATIX_WAC_PORT") = "0"
        Dim listening As New Threading.ManualResetEventSlim(False)
        sim = Process.Start(psi)
        AddHandler sim.OutputDataReceived, Sub() listening.Set()
        sim.BeginOutputReadLine()
        Assert.True(listening.Wait(10000))
    End Sub

    Private ReadOnly requestedLef As FieldInfo = GetType(Form1).GetField("iECURequestedLEFID", BindingFlags.NonPublic Or BindingFlags.Instance)

    Public Sub Dispose() Implements IDisposable.Dispose
        UiThread.Run(Sub()
                         answerer.Stop()
                         If Gestione_device.xConnected Then UiThread.MainForm().stop_connection() Else Gestione_device.DisconnessioneDispositivo(UiThread.MainForm())
                         UiThread.MainForm().CANBusViaPEAKToolStripMenuItem.PerformClick()
                         UiThread.MainForm().allowMaster = masterPrima
                     End Sub)
        If sim IsNot Nothing AndAlso Not sim.HasExited Then sim.Kill()
        File.Delete(regs)
    End Sub

    <Fact>
    Public Sub ComVirtualeSuPeak_FindsConnectsAndTalksToTheAtDevice()
        startSim("5=12", "at.hardware=KWSAFE", "at.category=Standard", "at.serial=123456")
        UiThread.Run(Sub()
                         Dim f = UiThread.MainForm()
                         f.CANBusSerialeViaPEAKToolStripMenuItem.PerformClick()
                         GetType(Form1).GetMethod("ButtonRefreshPCAN_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty})
                         GetType(Form1).GetMethod("PictureBoxConnect_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.PictureBoxConnect, EventArgs.Empty})
                         Assert.True(Gestione_device.xConnected, String.Join(" | ", shown))
                         Assert.Equal(17, CInt(CAN_BUS.destCanNode))
                         Assert.Contains(": KWSAFE ", f.LabelHWFwVersion.Text)
                         Assert.Contains(": Standard ", f.LabelSeriesModel.Text)
                         Assert.EndsWith(": 123456", f.LabelMatricola.Text)
                         Assert.Equal(1, requestedLef.GetValue(f))

                         Assert.Equal("OK", f.at.RDW_Command("", "08", "34", False, True, "", 2000, 5))
                         Assert.Equal("34", f.at.RDW_Command("", "08", "", True, False, "", 2000, 5))
                         Assert.Equal("ERR", f.at.RDW_Command("XYZ"))
                         f.mng_alarm()
                         Assert.True(Gestione_device.xConnected)
                     End Sub)
    End Sub

    <Fact>
    Public Sub ReadInfo_R00WithMissingFields_ShowsTheErrorText()
        startSim("at.hardware=KWCA9")
        UiThread.Run(Sub()
                         Dim f = UiThread.MainForm()
                         Dim errore = Language.mui.Get_String_From_Tag("TAG134", "Errore")
                         f.CANBusSerialeViaPEAKToolStripMenuItem.PerformClick()
                         GetType(Form1).GetMethod("ButtonRefreshPCAN_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f, EventArgs.Empty})
                         Assert.True(Gestione_device.initHandlerConnection(f, False))
                         CAN_BUS.destCanNode = 17
                         f.at.LavoraRETE_CAN = True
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
                         Assert.StartsWith(f.hw_version.Name & ": " & "       ", f.LabelHWFwVersion.Text)
                         Assert.EndsWith(": " & errore, f.LabelMatricola.Text)
                     End Sub)
    End Sub
End Class
