Imports System.IO
Imports TALRATIX

''' <summary>
''' Drives Form1's slot import, section filtering, polling, search and register reads, with
''' registers taken from an offline text file of address=value lines.
''' </summary>
Public Class SlotTests

    ''' <summary>An encrypted slot as the program stores it: header line, then one line per section.</summary>
    Private Shared Function slot(header As String, ParamArray sezioni As String()) As String
        ' Sections are joined with CRLF under the header before encryption, so a slot with one
        ' section is two lines.
        Return crp.EncryptData(header & vbCrLf & String.Join(vbCrLf, sezioni))
    End Function

    ''' <summary>Runs body on the main window as a master user over PEAK, with the offline file holding
    ''' righe; rights, mode, connection and file are put back afterwards.</summary>
    Private Shared Sub conForm(righe As String(), body As Action(Of Form1, String))
        UiThread.Run(Sub()
                         Dim f = UiThread.MainForm()
                         ' The temp file holds register lines such as "256=1234"; it is deleted in
                         ' Finally.
                         Dim file = Path.GetTempFileName()
                         Dim rights = {f.allowMaster, f.allowService, f.allowMasterVerbose}
                         ' The channel mode is global, so it is saved and restored like the
                         ' rights.
                         Dim mode = Gestione_device.commMode
                         Try
                             IO.File.WriteAllLines(file, righe)
                             ' Verbose stays off, so sections that need it stay hidden unless a
                             ' test turns it on.
                             f.allowMaster = True : f.allowService = True : f.allowMasterVerbose = False
                             Gestione_device.commMode = Gestione_device.COMM_CHANNEL.PEAK
                             ' Each test starts from an empty store on disk as well as in memory.
                             SlotUtils.saveSlots.Clear()
                             SlotUtils.writeSlotsToDB()
                             body(f, file)
                         Finally
                             ' Everything body may change is put back even when an assertion
                             ' fails: the timer, the register file, the connection flag, the mode
                             ' and the rights.
                             f.stopTimer()
                             TALRATIX_CAN_COMM.TALRATIX_LOCAL_FILE = ""
                             Gestione_device.xConnected = False
                             Gestione_device.commMode = mode
                             f.allowMaster = rights(0) : f.allowService = rights(1) : f.allowMasterVerbose = rights(2)
                             IO.File.Delete(file)
                         End Try
                     End Sub)
    End Sub

    Private Shared Function items(lb As ListBox) As String()
        ' Items may be any object, so each is turned into text for comparison.
        Return lb.Items.Cast(Of Object).Select(Function(x) x.ToString).ToArray
    End Function

    ''' <summary>Slot di memoria > Carica da file, its file dialog answered with file; gives the boxes' texts.</summary>
    Private Shared Function importa(f As Form1, file As String) As List(Of String)
        ' Recognises the file dialog by its Open button, types the path into its editable combo
        ' box and opens; any other box gets False and is answered and recorded by the answerer.
        Dim scegli = Function(frm As Form)
                         Dim open = frm.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "Open")
                         If open Is Nothing Then Return False
                         frm.Controls.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                         open.PerformClick()
                         Return True
                     End Function
        Using answerer As New Answerer(DialogResult.OK, scegli)
            answerer.Start()
            f.importaSalvataggio()
            ' The list holds the texts of the other boxes shown during the import, and is empty
            ' when none came up.
            Return answerer.shown
        End Using
    End Function

    <Fact>
    Public Sub ImportedSlotIsListedPickedAndChosenByLefUid()
        conForm({}, Sub(f, file)
                        ' an empty file cannot be decrypted: refused, nothing stored
                        Assert.NotEmpty(importa(f, file))
                        Assert.Empty(SlotUtils.saveSlots)

                        IO.File.WriteAllText(file, slot("Prova|321|0", "Motore$0100|Temp|text|10|0||C||0||2|#$0200|Soglia|text|1|0||||0||2|#$global"))
                        ' Added to the in-memory store only, so the import must keep it alongside
                        ' the imported slot.
                        SlotUtils.saveSlots.Add(slot("Seriale|77|1", "Porta$0100|X|text|1|0|||||||#$$global"))
                        ' A valid file imports without any box.
                        Assert.Empty(importa(f, file))

                        Dim menu = f.SlotDiMemoriaToolStripMenuItem.DropDownItems.OfType(Of ToolStripMenuItem).ToList
                        ' Menu entries are found by slot name, the first header field.
                        Dim prova = menu.Single(Function(m) m.Text = "Prova")
                        Assert.True(prova.Enabled)
                        ' Seriale is listed but disabled for this user.
                        Assert.False(menu.Single(Function(m) m.Text = "Seriale").Enabled)

                        f.ListBoxVarSection.Items.Clear()
                        ' Picking the slot checks it and lists its one group, Motore, in both
                        ' section lists.
                        prova.PerformClick()
                        Assert.True(prova.Checked)
                        Assert.Equal({"Motore"}, items(f.ListBoxVarSection))
                        Assert.Equal({"Motore"}, items(f.ListBoxParSection))

                        prova.Checked = False
                        f.ListBoxVarSection.Items.Clear()
                        ' autoSelectLEF matches 321 against the second header field of
                        ' "Prova|321|0", then checks and loads that slot as a click would.
                        Assert.True(f.autoSelectLEF(321))
                        Assert.True(prova.Checked)
                        Assert.Equal({"Motore"}, items(f.ListBoxVarSection))
                    End Sub)
    End Sub

    <Fact>
    Public Sub SectionsFollowAccessLevelAndModelAssociation()
        conForm({"4=1"}, Sub(f, file)
                             ' a section for each level ("Nascosto") 0..3, one tagged with a model
                             Dim raw = slot("Filtro|5|0",
                                            "Base$0100|A|text|1|0|||||||#$$global$t1:" & Language.MODELLI(1),
                                            "Master$0101|B|text|1|1|||||||#$$global",
                                            "Service$0102|B|text|1|2|||||||#$$global",
                                            "Fabbrica$0103|B|text|1|3|||||||#$$global",
                                            "Modello$0104|C|text|1|0|||||||#$$t1")
                             ' vede sets the three rights, reloads the slot and gives the listed
                             ' sections as one space-joined string.
                             Dim vede = Function(master As Boolean, service As Boolean, verbose As Boolean) As String
                                            f.allowMaster = master : f.allowService = service : f.allowMasterVerbose = verbose
                                            Assert.True(f.caricaSalvataggioMacchina(raw, True))
                                            Return String.Join(" ", items(f.ListBoxVarSection))
                                        End Function
                             ' not connected: no model, so the tagged section is left out
                             Assert.Equal("Base", vede(False, False, False))
                             Assert.Equal("Base Service", vede(False, True, False))
                             Assert.Equal("Base Master Service Fabbrica", vede(True, True, True))

                             ' connected to an ECU whose model (register 4) is the associated one
                             TALRATIX_CAN_COMM.TALRATIX_LOCAL_FILE = file
                             Gestione_device.xConnected = True
                             ' With register 4 at 1 the Modello section appears; Fabbrica is gone
                             ' since verbose is off.
                             Assert.Equal("Base Master Service Modello", vede(True, True, False))

                             IO.File.WriteAllLines(file, {"4=2"})
                             ' Register 4 at 2 no longer matches the model tagged on Base, so
                             ' Modello drops out.
                             Assert.Equal("Base Master Service", vede(True, True, False))
                         End Sub)
    End Sub

    <Fact>
    Public Sub PickedSectionIsPolledAndCommandButtonWrites()
        ' Registers 256 and 257 are 0x0100 and 0x0101, the addresses of the Temp and Carico rows.
        conForm({"256=1234", "257=50"}, Sub(f, file)
                                  ' Temp divides its raw value by 10, its fourth field, so 1234
                                  ' reads as 123.4; the button's extra writes 5 then 7 to 0x0100.
                                  SlotUtils.saveSlots.Add(slot("Poll|9|0", "Motore$0100|Temp|text|10|0||C||0||3|#0000|Cmd|button||0|0x0100=5&0x0100=7||||||#$$global",
                                                               "Carico$0101|Carico|prg|1|0||||0||3|#$$global"))
                                  SlotUtils.writeSlotsToDB()
                                  f.loadSalvataggi()
                                  f.SlotDiMemoriaToolStripMenuItem.DropDownItems.OfType(Of ToolStripMenuItem).Single(Function(m) m.Text = "Poll").PerformClick()
                                  ' TabPage1 may be out of the tab control, so it is put back
                                  ' before selecting it.
                                  If Not f.TabControlMain.TabPages.Contains(f.TabPage1) Then f.TabControlMain.TabPages.Add(f.TabPage1)
                                  f.TabControlMain.SelectedTab = f.TabPage1
                                  ' Selecting the first section builds its controls in the panel:
                                  ' one group box for Temp, and the Cmd button as a direct child
                                  ' of the panel.
                                  f.ListBoxVarSection.SelectedIndex = 0

                                  Dim box = f.FlowLayoutPanelVariabili.Controls.OfType(Of GroupBox).Single()
                                  Dim valore As Control = FunzioniVarie.findControl(box, "_value", True)
                                  Assert.StartsWith("Temp [C]", box.Text)
                                  TALRATIX_CAN_COMM.TALRATIX_LOCAL_FILE = file
                                  Gestione_device.xConnected = True
                                  ' One poll reads the registers now that the local file is set
                                  ' and the device counts as connected.
                                  f.readNetVariables()
                                  ' Compared with Decimal.ToString so the decimal separator
                                  ' follows the current culture.
                                  Assert.Equal((123.4D).ToString, valore.Text)

                                  ' a value changed in the file shows at the next poll, signed ("0A": 65336 is -200)
                                  IO.File.WriteAllLines(file, {"256=65336", "257=50"})
                                  f.readNetVariables()
                                  ' The signed -200 over the divisor 10 gives -20.0.
                                  Assert.Equal((-20.0D).ToString, valore.Text)

                                  ' the command button writes its tokens in order; the last one stays
                                  Dim cmd = f.FlowLayoutPanelVariabili.Controls.OfType(Of Button).Single(Function(b) b.Text = "Cmd")
                                  ' Called directly with the button as sender, as the button's
                                  ' click would.
                                  f.manageButtonClick(cmd, EventArgs.Empty)
                                  f.readNetVariables()
                                  ' Register 0x0100 ends at 7, the last write, which reads as 0.7.
                                  Assert.Equal((0.7D).ToString, valore.Text)

                                  ' a progress bar whose extra gives no min&max, shown with no error box
                                  Using errori As New Answerer(DialogResult.OK)
                                      errori.Start()
                                      ' Selecting Carico builds the progress bar; any box would be
                                      ' answered and recorded, so an empty list means none
                                      ' appeared.
                                      f.ListBoxVarSection.SelectedIndex = 1
                                      Assert.Empty(errori.shown)
                                  End Using
                                  f.readNetVariables()
                                  Dim barra As ProgressBar = FunzioniVarie.findControl(f.FlowLayoutPanelVariabili, "_value", True)
                                  ' The bar shows register 257's value, 50, over the multiplier 1.
                                  Assert.Equal(50, barra.Value)
                              End Sub)
    End Sub

    <Fact>
    Public Sub ParameterSearchIsNavigated_AlsoAfterASearchWithNone()
        conForm({}, Sub(f, file)
                        ' Motore holds Acceso and Inverso, and Freni holds Nascosto and Modo, all
                        ' as parameters since the variable part is empty.
                        SlotUtils.saveSlots.Add(slot("Cerca|9|0", "Motore$$0100|Acceso|text|1|0||||0||3|#0101|Inverso|text|1|0||||0||3|#$global",
                                                     "Freni$$0102|Nascosto|text|1|0||||0||3|#0103|Modo|text|1|0||||0||3|#$global"))
                        SlotUtils.writeSlotsToDB()
                        f.loadSalvataggi()
                        f.SlotDiMemoriaToolStripMenuItem.DropDownItems.OfType(Of ToolStripMenuItem).Single(Function(m) m.Text = "Cerca").PerformClick()
                        Dim cerca = Sub(testo As String)
                                        f.MetroTextBoxCercaPar.Text = testo
                                        ' The search is started through the private handler, as
                                        ' its button would.
                                        invoca(f, "MetroButtonSearchPars_Click", Nothing)
                                    End Sub
                        Dim avanti = Sub() invoca(f, "MetroButtonSearchNext_Click", Nothing)
                        cerca("zzz")
                        Assert.Equal("Nessun risultato", f.MetroLabelSearchRes.Text)
                        ' Next and Previous after an empty search must not fail.
                        avanti()
                        invoca(f, "MetroButtonSearchPrev_Click", Nothing)
                        cerca("s")                                     ' Acceso, Inverso, Nascosto
                        avanti()
                        ' From the first result, two steps reach the third, Nascosto, in Freni,
                        ' the second section.
                        avanti()
                        Assert.StartsWith("3 di 3", f.MetroLabelSearchRes.Text)
                        Assert.Equal(1, f.ListBoxParSection.SelectedIndex)
                        ' a new search starts at its first result
                        cerca("modo")
                        ' With a single result Next stays on 1 of 1; the lower-case "modo" still
                        ' finds Modo.
                        avanti()
                        Assert.StartsWith("1 di 1", f.MetroLabelSearchRes.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub CurvesSpanConsecutiveAddressesAndFailedReadsGiveMinusOne()
        conForm({"768=1", "769=2", "770=30", "771=40", "772=3", "773=50"},
                Sub(f, file)
                    TALRATIX_CAN_COMM.TALRATIX_LOCAL_FILE = file
                    ' Extra "1&1&1" gives three points from six consecutive registers: 768/769 →
                    ' 1~2, 770/771 → 30~40, 772/773 → 3~50, with the points joined by "-".
                    Assert.Equal("1~2-30~40-3~50", f.readValue(768, "curve", "1&1&1", Nothing))
                    ' The curve read from 772 with extra "2" is expected to fail as a whole and
                    ' give "-1".
                    Assert.Equal("-1", f.readValue(772, "curve", "2", Nothing))
                    ' Address 900 is absent from the file, so a plain text read also gives "-1".
                    Assert.Equal("-1", f.readValue(900, "text", "", Nothing))
                End Sub)
    End Sub

    <Fact>
    Public Sub MultiplierTextGivesDivisorAndDecimals()
        Dim m = Form1.getMultiplier("0,1")
        ' "0,1" gives divisor 0.1 with no decimals; precisione is made Decimal so both values fit
        ' one array.
        Assert.Equal({0.1D, 0D}, {m.ch, CDec(m.precisione)})
        m = Form1.getMultiplier("")
        ' Empty text gives divisor 1 and precision -1.
        Assert.Equal({1D, -1D}, {m.ch, CDec(m.precisione)})
    End Sub
End Class
