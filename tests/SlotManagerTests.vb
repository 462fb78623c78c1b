Imports TALRATIX

''' <summary>The slot manager (Slot di memoria > Gestisci) as Form1 opens it for a master user.</summary>
Public Class SlotManagerTests

    ''' <summary>Stores the plain slots, opens the manager through Form1 as a verbose master and runs
    ''' body in it; rights are put back afterwards.</summary>
    Private Shared Sub nelManager(slots As String(), body As Action(Of Slot_manager, Form1))
        UiThread.Run(Sub()
                         Dim f = UiThread.MainForm()
                         ' The three rights are saved so the Finally block can put them back
                         ' whatever body does.
                         Dim rights = {f.allowMaster, f.allowService, f.allowMasterVerbose}
                         ' body runs inside a timer tick while the manager is modal, where an
                         ' exception cannot fail the test directly; it is kept here and rethrown
                         ' once the manager has closed.
                         Dim failure As Exception = Nothing
                         f.allowMaster = True : f.allowService = True : f.allowMasterVerbose = True
                         ' The store is cleared, filled with the encrypted slots and written, so
                         ' the manager reads exactly these.
                         SlotUtils.saveSlots.Clear()
                         For Each s In slots
                             SlotUtils.saveSlots.Add(crp.EncryptData(s))
                         Next
                         SlotUtils.writeSlotsToDB()
                         ' Registered before OpenSalvataggi, which shows the manager modally and
                         ' returns only after quando closes it.
                         quando(Function(x) TypeOf x Is Slot_manager, Sub(sm)
                                                                         Try
                                                                             body(sm, f)
                                                                         Catch ex As Exception
                                                                             failure = ex
                                                                         End Try
                                                                     End Sub)
                         Try
                             f.OpenSalvataggi()
                         Finally
                             f.allowMaster = rights(0) : f.allowService = rights(1) : f.allowMasterVerbose = rights(2)
                         End Try
                         ' Rethrown outside the modal loop so xUnit reports the assertion that
                         ' failed in body.
                         If failure IsNot Nothing Then Throw failure
                     End Sub)
    End Sub

    ''' <summary>Answers the next name prompt (InputBox) with text, or cancels it when text is Nothing.</summary>
    Private Shared Sub rispondi(text As String)
        ' Matching the exact type Form picks the plain prompt window and skips Form subclasses
        ' such as Slot_manager itself.
        quando(Function(x) x.GetType() Is GetType(Form), Sub(box)
                                                              If text IsNot Nothing Then box.Controls.OfType(Of TextBox).First.Text = text
                                                              ' The button is found by its text: OK to confirm the
                                                              ' typed text, Cancel when text is Nothing.
                                                              box.Controls.OfType(Of Button).First(Function(b) b.Text = If(text Is Nothing, "Cancel", "OK")).PerformClick()
                                                          End Sub)
    End Sub

    Private Shared Function righe(index As Integer) As String()
        ' Decrypts the stored slot at index and gives its lines, header first.
        Return splitLines(crp.DecryptData(SlotUtils.saveSlots(index)))
    End Function

    <Fact>
    Public Sub GroupTypedIntoTheGrids_IsSavedAndReadBack()
        ' -1 (a "Tipo variabile" left unpicked) loads as N/A; a short row loads too
        nelManager({"Prova|7|0" & vbCrLf & "Motore$$0200|Soglia|text|1|0||||0||-1|#0201|Corto|text|1#$global"},
                   Sub(sm, f)
                       ' Answers with OK every modal box the save may open; the manager itself is
                       ' claimed, so it is left alone.
                       Dim promemoria As New Answerer(DialogResult.OK, Function(x) TypeOf x Is Slot_manager)
                       promemoria.Start()
                       ' The slot is picked before the group, since the group list comes from the
                       ' selected slot.
                       sm.ListBoxSlots.SelectedIndex = 0
                       sm.ListBoxGroups.SelectedIndex = 0
                       Assert.Equal("N/A", sm.DataGridViewPar.Rows(0).Cells(10).Value)
                       ' The second parameter row, which has only four fields, is still listed.
                       Assert.Equal("Corto", sm.DataGridViewPar.Rows(1).Cells(1).Value)
                       ' Eleven values, one per column; the last is the type as its choice text.
                       sm.DataGridViewVar.Rows.Add("0100", "Temp", "text", "10", "0", "", "C", "", "0", "", "x08 - Intero senza segno")
                       sm.ButtonSave.PerformClick()

                       ' Disposed before the checks so no later box is answered by it.
                       promemoria.Dispose()
                       ' In the stored text the new variable's type choice becomes 2, the N/A
                       ' parameter goes back to 0, the four-field row is padded to eleven fields
                       ' ending in 0, and the tag part now ends with a separator.
                       Assert.Equal({"Prova|7|0", "Motore$0100|Temp|text|10|0||C||0||2|#$0200|Soglia|text|1|0||||0||0|#0201|Corto|text|1|||||||0|#$global$"}, righe(0))
                       ' the save reloads the slot and the group from the store
                       Assert.Equal(2, sm.DataGridViewVar.Rows.Count)
                       Assert.Equal("Temp", sm.DataGridViewVar.Rows(0).Cells(1).Value)
                       Assert.Equal("x08 - Intero senza segno", sm.DataGridViewVar.Rows(0).Cells(10).Value)
                       Assert.Equal("Soglia", sm.DataGridViewPar.Rows(0).Cells(1).Value)
                       ' and the main window lists the group as a section
                       Assert.True(f.caricaSalvataggioMacchina(SlotUtils.saveSlots(0), True))
                       Assert.Equal("Motore", f.ListBoxVarSection.Items(0))
                   End Sub)
    End Sub

    <Fact>
    Public Sub ModelsAssociatedWithATag_AreStoredUnderIt()
        nelManager({"Prova|7|0" & vbCrLf & "Base$0100|A|text|1|0||||0||0|#$$global" & vbCrLf & "Pompa$0101|B|text|1|0||||0||0|#$$pompe"},
                   Sub(sm, f)
                       sm.ListBoxSlots.SelectedIndex = 0
                       ' Tree nodes are keyed by tag name, so "pompe" finds the tag of the Pompa
                       ' group.
                       sm.TreeView1.SelectedNode = sm.TreeView1.Nodes("pompe")
                       ' Set before the button click, which opens the association window modally.
                       quando(Function(x) TypeOf x Is ManageAssociazioniMezzi,
                              Sub(frm)
                                  Dim m = DirectCast(frm, ManageAssociazioniMezzi)
                                  m.Modelli.SetItemChecked(2, True)
                                  m.Modelli.SetItemChecked(1, True)
                                  m.MetroButtonSalvaModelliScelti.PerformClick()
                              End Sub)
                       sm.ButtonRinominaTag_.PerformClick()
                       sm.ButtonSave.PerformClick()

                       ' The associations are kept on the first group line, after its tags, as
                       ' tag:model,model in the order shown.
                       Assert.Equal("Base$0100|A|text|1|0||||0||0|#$$global$pompe:AC MVC,AC HVC", righe(0)(1))
                       ' A tag with stored associations is shown green.
                       Assert.Equal(Drawing.Color.Green, sm.TreeView1.Nodes("pompe").BackColor)
                       Assert.True(f.caricaSalvataggioMacchina(SlotUtils.saveSlots(0), True))
                       ' After loading, the main window reads the same two models back for the
                       ' tag.
                       Assert.Equal({"AC MVC", "AC HVC"}, f.getModelliAssociati("pompe"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub CancelledPromptsChangeNothing_RenameKeepsLefUidAndType()
        ' a slot with no group line is listed, so the list and the store keep the same order
        nelManager({"Vuota|1|0", "Seriale|07|1" & vbCrLf & "Porta$$"},
                   Sub(sm, f)
                       ' Slot 1 is Seriale and group 0 is its group Porta, which the group rename
                       ' works on.
                       sm.ListBoxSlots.SelectedIndex = 1
                       sm.ListBoxGroups.SelectedIndex = 0
                       ' Copied to an array so the check compares with a snapshot, not the live
                       ' list.
                       Dim prima = SlotUtils.saveSlots.Cast(Of String).ToArray
                       For Each b In {sm.ButtonRinominaSlot, sm.ButtonAddGroup, sm.ButtonRinominaGruppo}
                           ' The cancel answer is set up before each click, since each click
                           ' blocks in its prompt.
                           rispondi(Nothing)
                           b.PerformClick()
                       Next
                       Assert.Equal(prima, SlotUtils.saveSlots.Cast(Of String))

                       rispondi("Seriale 2")
                       sm.ButtonRinominaSlot.PerformClick()
                       Assert.Equal({"Vuota", "Seriale 2"}, sm.ListBoxSlots.Items.Cast(Of String))
                       ' Reloading from the database shows the rename was written, not only kept
                       ' in memory.
                       SlotUtils.readSlotsFromDB()
                       Assert.Equal({"Vuota|1|0"}, righe(0))
                       ' Only the name changes: "07" keeps its leading zero and the last field
                       ' stays 1.
                       Assert.Equal({"Seriale 2|07|1", "Porta$$"}, righe(1))
                   End Sub)
    End Sub

End Class
