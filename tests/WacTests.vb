Imports System.IO
Imports TALRATIX

''' <summary>WiFi through the WAC gateway: Form1's connect button against EcuSim's gateway, and the
''' gateway address history.</summary>
Public Class WacTests
    Implements IDisposable

    ''' <summary>
    ''' The shared default settings object; tests change WACIPHistory on it directly.
    ''' </summary>
    Private ReadOnly cfg As Global.TALRATIX.My.MySettings = Global.TALRATIX.My.MySettings.Default
    ''' <summary>
    ''' An element copy, not a reference, because a test clears the live collection in place.
    ''' </summary>
    Private ReadOnly savedHistory As New Specialized.StringCollection
    ''' <summary>
    ''' Its shown list collects the dialog texts checked by the asserts and joined into the connect
    ''' failure message.
    ''' </summary>
    Private ReadOnly answerer As New Answerer(DialogResult.Yes)

    Public Sub New()
        ' The history can be Nothing, in which case savedHistory stays empty.
        If cfg.WACIPHistory IsNot Nothing Then
            For Each s In cfg.WACIPHistory : savedHistory.Add(s) : Next
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Settings are restored and saved so later runs see the history as it was before these
        ' tests.
        UiThread.Run(Sub()
                         answerer.Dispose()
                         cfg.WACIPHistory = savedHistory
                         cfg.Save()
                     End Sub)
    End Sub

    <Fact>
    Public Sub ConnectThroughTheGateway_ShowsTheEcu_ReadsAParameter()
        Dim regs = Path.GetTempFileName()
        Dim sim As Process = Nothing
        UiThread.Run(Sub()
                         Dim f = UiThread.MainForm()
                         ' Register file for EcuSim, one address=value per line; "100=7" puts 7 at
                         ' decimal 100, the &H64 parameter read below.
                         File.WriteAllLines(regs, registriEcu(f, f.lefUID.Address & "=0", f.allarme_active.Address & "=0", f.allarme_active2.Address & "=0", "100=7"))
                         sim = startEcuSim(regs)
                         Try
                             f.enableByPassword("<MASTER_PASSWORD>", True)
                             f.WiFiViaWACToolStripMenuItem.PerformClick()
                             ' Started only around the connect step and stopped in Finally.
                             answerer.Start()
                             f.ComboBoxWACIP.Text = "127.0.0.1"
                             invoca(f, "PictureBoxConnect_Click", f.PictureBoxConnect)
                             Assert.True(Gestione_device.xConnected, String.Join(" | ", answerer.shown))
                             ' The address just used goes to the front of the history.
                             Assert.Equal("127.0.0.1", f.ComboBoxWACIP.Items(0))
                             Assert.EndsWith(": 65538", f.LabelMatricola.Text)
                             ' a parameter (address &H64) read through the gateway
                             Assert.True(f.caricaSalvataggio("Param$$64|P|text|1|0||||0||2$global", f.ListBoxParSection))
                             ' Reads the row's address &H64 through the gateway, so the value cell
                             ' must hold the 7 written to register 100.
                             f.readPar(f.DataGridViewPar.Rows(0))
                             Assert.Equal(7D, CDec(f.DataGridViewPar.Rows(0).Cells(f.ColumnValue.Index).Value))
                         Finally
                             answerer.Stop()
                             f.enableByPassword("", True)
                             ' stop_connection is called only when a connection was made.
                             If Gestione_device.xConnected Then f.stop_connection()
                             stopEcuSim(sim)
                             File.Delete(regs)
                             ' Puts the form back on CAN via PEAK for the following tests.
                             f.CANBusViaPEAKToolStripMenuItem.PerformClick()
                         End Try
                     End Sub)
    End Sub

    <Fact>
    Public Sub History_KeepsFiveNewestFirst_AndABadAddressIsRefused()
        UiThread.Run(Sub()
                         Dim f = UiThread.MainForm()
                         ' Emptied first so the five-entry limit is tested from zero.
                         cfg.WACIPHistory.Clear()
                         For i = 1 To 6
                             f.pushWACIPHistory("127.0.0." & i)
                         Next
                         ' After pushing .1 to .6 only .6,.5,.4,.3,.2 remain; pushing .3 again
                         ' moves it to the front instead of adding a duplicate.
                         f.pushWACIPHistory("127.0.0.3")
                         Assert.Equal({"127.0.0.3", "127.0.0.6", "127.0.0.5", "127.0.0.4", "127.0.0.2"}, f.ComboBoxWACIP.Items.Cast(Of String))

                         f.WiFiViaWACToolStripMenuItem.PerformClick()
                         answerer.Start()
                         Try
                             ' An octet of 999 is out of range, so the address must be refused.
                             f.ComboBoxWACIP.Text = "999.1.1.1"
                             invoca(f, "PictureBoxConnect_Click", f.PictureBoxConnect)
                         Finally
                             answerer.Stop()
                             f.CANBusViaPEAKToolStripMenuItem.PerformClick()
                         End Try
                         ' Exactly one dialog, the invalid IP message (TAG273, with its Italian
                         ' fallback).
                         Assert.Equal({Language.mui.Get_String_From_Tag("TAG273", "Quello inserito non è un indirizzo IP valido!")}, answerer.shown)
                         ' The refused address leaves the history at its five entries.
                         Assert.Equal(5, cfg.WACIPHistory.Count)
                         Assert.False(cfg.WACIPHistory.Contains("999.1.1.1"))
                         Assert.False(Gestione_device.xConnected)
                     End Sub)
    End Sub
End Class
