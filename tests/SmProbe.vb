Imports TALRATIX
Public Class SmProbe
    <Fact>
    Public Sub Probe()
        UiThread.Run(Sub()
                         Dim f = UiThread.MainForm()
                         f.allowMaster = True : f.allowMasterVerbose = True
                         SlotUtils.saveSlots.Clear()
                         SlotUtils.saveSlots.Add(crp.EncryptData("Prova|7|0" & vbCrLf & "Motore$0100|Temp|text|10|0||C||0||2|#$$global"))
                         SlotUtils.writeSlotsToDB()
                         Dim t As New Timer With {.Interval = 300}
                         AddHandler t.Tick, Sub()
                                                t.Stop()
                                                Dim sm = Application.OpenForms.OfType(Of Slot_manager).First
                                                Try
                                                    sm.ListBoxSlots.SelectedIndex = 0
                                                    sm.ListBoxGroups.SelectedIndex = 0
                                                    Clipboard.SetText("0006" & vbTab & "Paste" & vbTab & "text" & vbCrLf & "0007" & vbTab & "Due" & vbTab & "text" & vbCrLf)
                                                    Console.WriteLine("clip: [" & Clipboard.GetText() & "]")
                                                    sm.DataGridViewVar.Focus()
                                                    sm.DataGridViewVar.CurrentCell = sm.DataGridViewVar.Rows(1).Cells(0)
                                                    Console.WriteLine("sel " & sm.DataGridViewVar.SelectedCells.Count & " " & sm.DataGridViewVar.SelectedCells(0).RowIndex)
                                                    AddHandler sm.DataGridViewVar.KeyDown, Sub(s, e) Console.WriteLine("keydown " & e.KeyData.ToString)
                                                    Process.Start("xdotool", "keydown ctrl")
                                                    FunzioniVarie.Wait(500)
                                                    Process.Start("xdotool", "key v")
                                                    FunzioniVarie.Wait(500)
                                                    Process.Start("xdotool", "keyup ctrl")
                                                    FunzioniVarie.Wait(500)
                                                    For Each r As DataGridViewRow In sm.DataGridViewVar.Rows
                                                        Console.WriteLine("row " & String.Join("|", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value)))
                                                    Next
                                                Catch ex As Exception
                                                    Console.WriteLine(ex.ToString)
                                                End Try
                                                sm.Close()
                                            End Sub
                         t.Start()
                         f.OpenSalvataggi()
                     End Sub)
    End Sub
End Class
