Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Runtime.CompilerServices
Imports System.Threading
Imports TALRATIX

''' <summary>
''' Answers every modal box the program opens with risposta and keeps its text (the program's message
''' box text, else the title) in shown; a box for which proprio returns True is left to proprio.
''' Start and Stop it on the UI thread, like any Windows.Forms.Timer.
''' </summary>
Public Class Answerer
    Inherits Windows.Forms.Timer

    Public ReadOnly shown As New List(Of String)
    Private ReadOnly risposta As DialogResult
    Private ReadOnly proprio As Func(Of Form, Boolean)

    Public Sub New(risposta As DialogResult, Optional proprio As Func(Of Form, Boolean) = Nothing)
        Interval = 100
        Me.risposta = risposta
        Me.proprio = proprio
    End Sub

    Protected Overrides Sub OnTick(e As EventArgs)
        For Each frm In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
            If proprio IsNot Nothing AndAlso proprio(frm) Then Continue For
            Dim t = frm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            shown.Add(If(t Is Nothing, frm.Text, t.GetValue(frm)))
            frm.DialogResult = risposta
        Next
    End Sub
End Class

''' <summary>The devices and windows the tests drive: EcuSim, the program's modal windows, its private handlers.</summary>
Public Module TestDevices

    ''' <summary>Runs answer on the modal window that the next click opens, then closes it if still open.
    ''' Returns the waiting timer, which the caller may dispose once the window should have come.</summary>
    Public Function quando(cerca As Func(Of Form, Boolean), answer As Action(Of Form)) As Windows.Forms.Timer
        Dim t As New Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim frm = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso x.Visible AndAlso cerca(x))
                               If frm Is Nothing Then Return
                               t.Dispose()
                               Try
                                   answer(frm)
                               Finally
                                   If frm.Visible Then frm.Close()
                               End Try
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>Runs Form1's private event handler as its control's event does.</summary>
    Public Sub invoca(f As Form1, handler As String, sender As Object)
        GetType(Form1).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {sender, EventArgs.Empty})
    End Sub

    ''' <summary>A click on c, as the mouse gives it (Control.OnClick).</summary>
    Public Sub clic(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>The registers of an ECU with hardware 2, firmware 1.2.3.4, category 1, model 3 and serial 65538,
    ''' then altri (lines address=value).</summary>
    Public Function registriEcu(f As Form1, ParamArray altri As String()) As String()
        Return {f.password_lv0.Address & "=0", f.password_lv1.Address & "=0", f.hw_version.Address & "=2",
                f.firmware_H.Address & "=258", f.firmware_L.Address & "=772", f.categoria_fw.Address & "=1",
                f.modello.Address & "=3", f.matricola_H.Address & "=1", f.matricola_L.Address & "=2"}.Concat(altri).ToArray()
    End Function

    ' EcuSim.exe next to the tests, else the one built in stubs/EcuSim/bin.
    Private Function ecuSimExe(<CallerFilePath> Optional thisFile As String = "") As String
        Dim here = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EcuSim.exe")
        If File.Exists(here) Then Return here
        Return Directory.GetFiles(Path.Combine(Path.GetDirectoryName(thisFile), "..", "stubs", "EcuSim", "bin"), "EcuSim.exe", SearchOption.AllDirectories).First()
    End Function

    ''' <summary>Starts EcuSim on regs on free ports, which the program's bus and gateway then follow
    ''' (TALRATIX_CAN_PORT, TALRATIX_WAC_PORT), and waits until it listens.</summary>
    Public Function startEcuSim(regs As String) As Process
        Dim udpProbe As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0)), tcpProbe As New TcpListener(IPAddress.Loopback, 0)
        tcpProbe.Start()
        Dim psi As New ProcessStartInfo("mono", """" & ecuSimExe() & """ """ & regs & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        psi.EnvironmentVariables("TALRATIX_CAN_PORT") = CType(udpProbe.Client.LocalEndPoint, IPEndPoint).Port.ToString
        psi.EnvironmentVariables("TALRATIX_WAC_PORT") = CType(tcpProbe.LocalEndpoint, IPEndPoint).Port.ToString
        udpProbe.Close()
        tcpProbe.Stop()
        Environment.SetEnvironmentVariable("TALRATIX_CAN_PORT", psi.EnvironmentVariables("TALRATIX_CAN_PORT"))
        Environment.SetEnvironmentVariable("TALRATIX_WAC_PORT", psi.EnvironmentVariables("TALRATIX_WAC_PORT"))
        Dim sim = Process.Start(psi)
        Dim listening As New ManualResetEventSlim(False)
        AddHandler sim.OutputDataReceived, Sub() listening.Set()
        sim.BeginOutputReadLine()
        Assert.True(listening.Wait(10000))
        Return sim
    End Function

    ''' <summary>Stops sim if it still runs; the program's bus and gateway go back to their default ports.</summary>
    Public Sub stopEcuSim(sim As Process)
        If sim IsNot Nothing AndAlso Not sim.HasExited Then sim.Kill()
        Environment.SetEnvironmentVariable("TALRATIX_CAN_PORT", Nothing)
        Environment.SetEnvironmentVariable("TALRATIX_WAC_PORT", Nothing)
    End Sub
End Module
