Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading
Imports TALRATIX

''' <summary>Clone: the loaded slot's parameters saved to a file and imported back into the ECU.</summary>
Public Class CloneTests
    Private ReadOnly shown As New List(Of String)
    Private WithEvents answerer As New Windows.Forms.Timer With {.Interval = 100}

    ' Section "Motore": a value at &H300 and a curve of 2 points at &H310..&H313; section "Fabbrica"
    ' holds a factory-level parameter (&H320) that a master does not see.
    Private Shared ReadOnly slotClone As String = crp.EncryptData("Clone|77|0" & vbCrLf &
        "Motore$$0300|Soglia|text|1|0||||||2#0310|Curva|curve|1|0|2|||||2$global" & vbCrLf &
        "Fabbrica$$0320|Segreto|text|1|2||||||2$global")

    ' Answers every modal box the program opens and keeps its text.
    Private Sub answerer_Tick(sender As Object, e As EventArgs) Handles answerer.Tick
        For Each frm In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
            Dim t = frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            shown.Add(If(t Is Nothing, frm.Text, t.GetValue(frm)))
            frm.DialogResult = DialogResult.Yes
        Next
    End Sub

    ''' <summary>EcuSim on free ports (next to the tests), started on regs; returns once it listens.</summary>
    Private Shared Function startEcuSim(regs As String) As Process
        Dim probe As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0)), tcp As New TcpListener(IPAddress.Loopback, 0)
        tcp.Start()
        Dim psi As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EcuSim.exe") & """ """ & regs & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        psi.EnvironmentVariables("TALRATIX_CAN_PORT") = CType(probe.Client.LocalEndPoint, IPEndPoint).Port.ToString
        psi.EnvironmentVariables("TALRATIX_WAC_PORT") = CType(tcp.LocalEndpoint, IPEndPoint).Port.ToString
        probe.Close()
        tcp.Stop()
        Environment.SetEnvironmentVariable("TALRATIX_CAN_PORT", psi.EnvironmentVariables("TALRATIX_CAN_PORT"))
        Dim sim = Process.Start(psi)
        Dim listening As New ManualResetEventSlim(False)
        AddHandler sim.OutputDataReceived, Sub() listening.Set()
        sim.BeginOutputReadLine()
        Assert.True(listening.Wait(10000))
        Return sim
    End Function

    <Fact>
    Public Sub SavedFileHoldsTheSeenParameters_ImportPutsThemBackAndStores()
        Dim regs = Path.GetTempFileName()
        Dim lexcan = Path.Combine(Path.GetTempPath(), "clonetest.lexcan")
        Dim sim As Process = Nothing
        UiThread.Run(Sub()
                         answerer.Start()
                         Dim f = UiThread.MainForm()
                         Dim info = {f.password_lv0.Address & "=0", f.password_lv1.Address & "=0", f.hw_version.Address & "=2",
                                     f.firwmare_H.Address & "=258", f.firwmare_L.Address & "=772", f.categoria_fw.Address & "=1",
                                     f.modello.Address & "=3", f.matricola_H.Address & "=1", f.matricola_L.Address & "=2",
                                     f.lefUID.Address & "=77", f.allarme_active.Address & "=0", f.allarme_active2.Address & "=0"}
                         File.WriteAllLines(regs, info.Concat({"768=12", "784=1", "785=2", "786=30", "787=40", "800=5"}))
                         sim = startEcuSim(regs)
                         Try
                             SlotUtils.saveSlots.Clear()
                             SlotUtils.saveSlots.Add(slotClone)
                             SlotUtils.writeSlotsToDB()
                             f.loadSalvataggi()
                             f.enableByPassword("<MASTER_PASSWORD>", True)
                             f.CANBusViaPEAKToolStripMenuItem.PerformClick()
                             GetType(Form1).GetMethod("ButtonRefreshPCAN_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.ButtonRefreshPCAN, EventArgs.Empty})
                             GetType(Form1).GetMethod("PictureBoxConnect_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {f.PictureBoxConnect, EventArgs.Empty})
                             Assert.True(Gestione_device.xConnected, String.Join(" | ", shown))
                             Assert.True(f.SalvaConfigurazioneSuFileToolStripMenuItem.Enabled And f.ImportaConfigurazioneDaFileToolStripMenuItem.Enabled)

                             Assert.Equal(2, f.salvaConfigurazione(lexcan))
                             Assert.Equal({"768=12", "784=1&2~30&40"}, File.ReadAllLines(lexcan))

                             ' values moved by hand in the register file
                             File.WriteAllLines(regs, info.Concat({"768=99", "784=1", "785=2", "786=0", "787=40", "800=5"}))
                             Assert.Equal(2, f.importaConfigurazione(lexcan))
                             Assert.Equal(12, TALRATIX_CAN_COMM.TALRATIX_getVal(768).Valore)
                             ' stored: EcuSim wrote its map back to the file
                             Assert.Contains("768=12", File.ReadAllLines(regs))
                             Assert.Contains("786=30", File.ReadAllLines(regs))
                             Assert.EndsWith(Language.mui.Get_String_From_Tag("TAG647", "Parametri scritti: ") & "2", shown.Last())
                         Finally
                             answerer.Stop()
                             If Gestione_device.xConnected Then f.stop_connection()
                             f.enableByPassword("", True)
                             If Not sim.HasExited Then sim.Kill()
                             SlotUtils.saveSlots.Clear()
                             SlotUtils.writeSlotsToDB()
                             File.Delete(regs)
                             File.Delete(lexcan)
                             Environment.SetEnvironmentVariable("TALRATIX_CAN_PORT", Nothing)
                         End Try
                     End Sub)
    End Sub

    <Fact>
    Public Sub FileOfTheOtherModeIsRefused_LegacyFileIsTaken()
        Dim luf = Path.GetTempFileName()
        Dim lexcom = Path.Combine(Path.GetTempPath(), "clonetest.lexcom")
        Dim lex = Path.ChangeExtension(lexcom, ".lex")
        UiThread.Run(Sub()
                         answerer.Start()
                         Dim f = UiThread.MainForm()
                         Dim rights = {f.allowMaster, f.allowService, f.allowMasterVerbose}
                         Dim mode = Gestione_device.commMode
                         Try
                             f.allowMaster = True : f.allowService = True : f.allowMasterVerbose = False
                             Gestione_device.commMode = Gestione_device.COMM_CHANNEL.PEAK
                             Assert.True(f.__caricaSalvataggioMacchina(slotClone, True))
                             File.WriteAllLines(luf, {"768=1", "800=1"})
                             TALRATIX_CAN_COMM.TALRATIX_LOCAL_FILE = luf
                             File.WriteAllLines(lexcom, {"768=7", "800=7"})
                             File.Copy(lexcom, lex, True)

                             Assert.Equal(-1, f.importaConfigurazione(lexcom))
                             Assert.Equal(Language.mui.Get_String_From_Tag("TAG649", "Il file di parametri non è adatto alla modalità di connessione attuale!"), shown.Last())
                             Assert.Equal({"768=1", "800=1"}, File.ReadAllLines(luf))

                             ' the factory parameter at 800 is not one a master sees: it fails
                             Assert.Equal(1, f.importaConfigurazione(lex))
                             Assert.Equal({"768=7", "800=1"}, File.ReadAllLines(luf))
                             Assert.EndsWith("800", shown.Last())
                         Finally
                             answerer.Stop()
                             f.stopTimer()
                             TALRATIX_CAN_COMM.TALRATIX_LOCAL_FILE = ""
                             Gestione_device.commMode = mode
                             f.allowMaster = rights(0) : f.allowService = rights(1) : f.allowMasterVerbose = rights(2)
                             File.Delete(luf) : File.Delete(lexcom) : File.Delete(lex)
                         End Try
                     End Sub)
    End Sub
End Class
