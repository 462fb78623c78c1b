Imports System.IO
Imports TALRATIX

''' <summary>Clone: the loaded slot's parameters saved to a file and imported back into the ECU.</summary>
Public Class CloneTests
    ''' <summary>
    ''' Answers the form's dialogs; the last text in its shown list holds the import result both
    ''' tests check.
    ''' </summary>
    Private ReadOnly answerer As New Answerer(DialogResult.Yes)

    ' Section "Motore": a value at &H300 and a curve of 2 points at &H310..&H313; section "Fabbrica"
    ' holds a factory-level parameter (&H320) that a master does not see.
    Private Shared ReadOnly slotClone As String = crp.EncryptData("Clone|77|0" & vbCrLf &
        "Motore$$0300|Soglia|text|1|0||||||2#0310|Curva|curve|1|0|2|||||2$global" & vbCrLf &
        "Fabbrica$$0320|Segreto|text|1|3||||||2$global")

    <Fact>
    Public Sub SavedFileHoldsTheSeenParameters_ImportPutsThemBackAndStores()
        ' EcuSim's register file, which is also where EcuSim stores its map back, as the asserts
        ' after the import check.
        Dim regs = Path.GetTempFileName()
        ' Saved under a .lexcan name; the other test shows a .lexcom file refused in PEAK mode.
        Dim lexcan = Path.Combine(Path.GetTempPath(), "clonetest.lexcan")
        Dim sim As Process = Nothing
        UiThread.Run(Sub()
                         answerer.Start()
                         Dim f = UiThread.MainForm()
                         ' lefUID is set to the 77 that the slot header Clone|77|0 carries.
                         Dim info = registriEcu(f, f.lefUID.Address & "=77", f.allarme_active.Address & "=0", f.allarme_active2.Address & "=0")
                         ' 768 is &H300; 784 to 787 are the curve at &H310, x points 1 and 2 then
                         ' y points 30 and 40; 800 is the factory parameter at &H320.
                         File.WriteAllLines(regs, info.Concat({"768=12", "784=1", "785=2", "786=30", "787=40", "800=5"}))
                         sim = startEcuSim(regs)
                         Try
                             ' The slot store is replaced by this single slot and reloaded into
                             ' the form; the Finally empties it again.
                             SlotUtils.saveSlots.Clear()
                             SlotUtils.saveSlots.Add(slotClone)
                             SlotUtils.writeSlotsToDB()
                             f.loadSalvataggi()
                             f.enableByPassword("<MASTER_PASSWORD>", True)
                             f.CANBusViaPEAKToolStripMenuItem.PerformClick()
                             invoca(f, "ButtonRefreshPCAN_Click", f.ButtonRefreshPCAN)
                             invoca(f, "PictureBoxConnect_Click", f.PictureBoxConnect)
                             Assert.True(Gestione_device.xConnected, String.Join(" | ", answerer.shown))
                             ' Save and import are offered once the form is connected.
                             Assert.True(f.SalvaConfigurazioneSuFileToolStripMenuItem.Enabled And f.ImportaConfigurazioneDaFileToolStripMenuItem.Enabled)

                             ' Two parameters are saved, the value and the curve; the factory one
                             ' at 800, hidden from a master, is left out.
                             Assert.Equal(2, f.salvaConfigurazione(lexcan))
                             ' A curve is written as its x points joined by &, then ~, then its y
                             ' points: 1&2~30&40.
                             Assert.Equal({"768=12", "784=1&2~30&40"}, File.ReadAllLines(lexcan))

                             ' values moved by hand in the register file
                             File.WriteAllLines(regs, info.Concat({"768=99", "784=1", "785=2", "786=0", "787=40", "800=5"}))
                             ' The import must write both back, 768 from 99 to 12 and the curve's
                             ' 786 from 0 to 30, and count 2.
                             Assert.Equal(2, f.importaConfigurazione(lexcan))
                             ' Read back over the bus from the running EcuSim, not from the file.
                             Assert.Equal(12, TALRATIX_CAN_COMM.TALRATIX_getVal(768).Valore)
                             ' stored: EcuSim wrote its map back to the file
                             Assert.Contains("768=12", File.ReadAllLines(regs))
                             ' Both the value and the curve point reached the stored file.
                             Assert.Contains("786=30", File.ReadAllLines(regs))
                             ' The last dialog reports how many parameters were written.
                             Assert.EndsWith(Language.mui.Get_String_From_Tag("TAG647", "Parametri scritti: ") & "2", answerer.shown.Last())
                         Finally
                             answerer.Stop()
                             If Gestione_device.xConnected Then f.stop_connection()
                             f.enableByPassword("", True)
                             stopEcuSim(sim)
                             ' Emptying and writing the store leaves no test slot behind for later
                             ' tests.
                             SlotUtils.saveSlots.Clear()
                             SlotUtils.writeSlotsToDB()
                             File.Delete(regs)
                             File.Delete(lexcan)
                         End Try
                     End Sub)
    End Sub

    <Fact>
    Public Sub FileOfTheOtherModeIsRefused_LegacyFileIsTaken()
        ' Local file standing in for the bus, so this test needs no EcuSim.
        Dim luf = Path.GetTempFileName()
        Dim lexcom = Path.Combine(Path.GetTempPath(), "clonetest.lexcom")
        ' The same content under the plain .lex extension, the legacy form.
        Dim lex = Path.ChangeExtension(lexcom, ".lex")
        UiThread.Run(Sub()
                         answerer.Start()
                         Dim f = UiThread.MainForm()
                         ' Rights and mode are saved here and put back in the Finally, since all
                         ' tests share one main form.
                         Dim rights = {f.allowMaster, f.allowService, f.allowMasterVerbose}
                         Dim mode = Gestione_device.commMode
                         Try
                             f.allowMaster = True : f.allowService = True : f.allowMasterVerbose = False
                             Gestione_device.commMode = Gestione_device.COMM_CHANNEL.PEAK
                             ' The clone slot is loaded straight from its encrypted text, without
                             ' the slot store.
                             Assert.True(f.caricaSalvataggioMacchina(slotClone, True))
                             File.WriteAllLines(luf, {"768=1", "800=1"})
                             TALRATIX_CAN_COMM.TALRATIX_LOCAL_FILE = luf
                             File.WriteAllLines(lexcom, {"768=7", "800=7"})
                             File.Copy(lexcom, lex, True)

                             ' -1 means refused before anything is written: the message says the
                             ' file does not suit the current mode, and the local file stays at
                             ' 768=1 and 800=1.
                             Assert.Equal(-1, f.importaConfigurazione(lexcom))
                             Assert.Equal(Language.mui.Get_String_From_Tag("TAG649", "Il file di parametri non è adatto alla modalità di connessione attuale!"), answerer.shown.Last())
                             Assert.Equal({"768=1", "800=1"}, File.ReadAllLines(luf))

                             ' the factory parameter at 800 is not one a master sees: it fails
                             Assert.Equal(1, f.importaConfigurazione(lex))
                             ' 768 takes the file's 7 while 800 keeps its 1, and the last message
                             ' ends with the address that failed.
                             Assert.Equal({"768=7", "800=1"}, File.ReadAllLines(luf))
                             Assert.EndsWith("800", answerer.shown.Last())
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
