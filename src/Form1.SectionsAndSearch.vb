' Implements the parameter search panel, the save-slot load and save routines, the help browser
' toggles and password-based permission levels, along with several small menu and button handlers.
' Parameter search visits every section of ListBoxParSection and collects (section, row) pairs,
' which the Prev and Next buttons then step through. caricaSalvataggio parses a slot string into
' variables or parameters according to which list box is the sender, and uses mng_uiRefresh to
' show a progress spinner during long loads. salvaSalvataggio writes slots back encrypted and
' persists them through writeSlotsToDB. enableByPassword resets every permission flag before
' setting the ones the password grants, then rebuilds the UI to match.
Imports Microsoft.VisualBasic.FileIO
Imports System.Configuration
Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports MetroFramework
Imports MetroFramework.Controls
Imports System.Collections.Specialized

Partial Public Class Form1
    Inherits MetroFramework.Forms.MetroForm

#Region "Borsellino"

#End Region


#Region "Parameters Search"

    Private Sub MetroButtonSearchPrev_Click(sender As Object, e As EventArgs) Handles MetroButtonSearchPrev.Click
        ' CanNavigateSearchResult works as a re-entrancy guard: changing the list box selection
        ' below can raise events, and a click arriving meanwhile is ignored.
        If Not CanNavigateSearchResult Then
            Return
        End If

        CanNavigateSearchResult = False

        If searchParResult.Count = 0 Then
            MetroLabelSearchRes.Text = Language.mui.Get_String_From_Tag("TAG308", "Nessun risultato")
            CanNavigateSearchResult = True
            Return
        End If

        ' Clamps at the first result instead of wrapping, so pressing Prev on result 1 just shows
        ' result 1 again.
        If searchParCurrentIndex > 0 Then
            searchParCurrentIndex -= 1
        End If

        ' Builds the label as "n of m results" from localized tags; for example, index 2 with 5
        ' results gives "3 di 5 risultati".
        MetroLabelSearchRes.Text = (searchParCurrentIndex + 1) & " " & Language.mui.Get_String_From_Tag("TAG309", "di") & " " & searchParResult.Count & " " & Language.mui.Get_String_From_Tag("TAG310", "risultati")

        ' Item1 is the section index and Item2 is the row index, as stored by
        ' MetroButtonSearchPars_Click. The section is selected first so that the grid shows that
        ' section's rows before the row is selected.
        ListBoxParSection.SelectedIndex = searchParResult(searchParCurrentIndex).Item1
        DataGridViewPar.Rows(0).Selected = False
        DataGridViewPar.Rows(searchParResult(searchParCurrentIndex).Item2).Selected = True

        CanNavigateSearchResult = True
    End Sub

    Private Sub MetroButtonSearchNext_Click(sender As Object, e As EventArgs) Handles MetroButtonSearchNext.Click
        If Not CanNavigateSearchResult Then
            Return
        End If

        CanNavigateSearchResult = False

        If searchParResult.Count = 0 Then
            MetroLabelSearchRes.Text = Language.mui.Get_String_From_Tag("TAG308", "Nessun risultato")
            CanNavigateSearchResult = True
            Return
        End If

        ' Clamps at the last result, mirroring the Prev handler; there is no wrap-around.
        If searchParCurrentIndex < searchParResult.Count - 1 Then
            searchParCurrentIndex += 1
        End If

        MetroLabelSearchRes.Text = (searchParCurrentIndex + 1) & " " & Language.mui.Get_String_From_Tag("TAG309", "di") & " " & searchParResult.Count & " " & Language.mui.Get_String_From_Tag("TAG310", "risultati")

        ListBoxParSection.SelectedIndex = searchParResult(searchParCurrentIndex).Item1
        DataGridViewPar.Rows(0).Selected = False
        DataGridViewPar.Rows(searchParResult(searchParCurrentIndex).Item2).Selected = True

        CanNavigateSearchResult = True
    End Sub

    ''' <summary>
    ''' Shows the search panel and refreshes its label from the current results and index.
    ''' </summary>
    Private Sub showSearchParBox()
        MetroPanelSearchBox.Visible = True
        If searchParResult.Count = 0 Then
            MetroLabelSearchRes.Text = Language.mui.Get_String_From_Tag("TAG308", "Nessun risultato")
        Else
            MetroLabelSearchRes.Text = (searchParCurrentIndex + 1) & " " & Language.mui.Get_String_From_Tag("TAG309", "di") & " " & searchParResult.Count & " " & Language.mui.Get_String_From_Tag("TAG310", "risultati")
        End If
    End Sub

    ''' <summary>
    ''' Replaces the stored results and restarts navigation at the first hit. The label therefore
    ''' reads "1 di N risultati", or "Nessun risultato" when the list is empty.
    ''' </summary>
    Private Sub loadSearchResult(result As List(Of Tuple(Of Integer, Integer)))
        searchParResult = result
        searchParCurrentIndex = 0
        showSearchParBox()
    End Sub

    Private Sub MetroButtonSearchPars_Click(sender As Object, e As EventArgs) Handles MetroButtonSearchPars.Click
        Dim result_list = New List(Of Tuple(Of Integer, Integer))
        ' Matching is case-insensitive because both the query and the cell text are lowered.
        Dim searchString As String = MetroTextBoxCercaPar.Text.ToLower()
        ' An empty query returns before loadSearchResult, so the previous results and index stay
        ' in place.
        If searchString = "" Then Return

        ' Selects each section in turn and scans the grid rows present after that selection. When
        ' the loop ends, the last section is left selected.
        For i As Integer = 0 To ListBoxParSection.Items.Count - 1
            ListBoxParSection.SelectedIndex = i

            For rowIndex As Integer = 0 To DataGridViewPar.Rows.Count - 1
                ' Only column 1 is searched, and DBNull cells are skipped so that ToString is
                ' never called on them.
                If Not IsDBNull(DataGridViewPar.Rows(rowIndex).Cells(1).Value) Then
                    If DataGridViewPar.Rows(rowIndex).Cells(1).Value.ToString.ToLower().Contains(searchString) Then
                        result_list.Add(New Tuple(Of Integer, Integer)(i, rowIndex))
                    End If
                End If
            Next
        Next

        loadSearchResult(result_list)
    End Sub

    Private Sub MetroButtonCloseSearch_Click(sender As Object, e As EventArgs) Handles MetroButtonCloseSearch.Click
        MetroTextBoxCercaPar.Text = ""
        MetroPanelSearchBox.Visible = False
    End Sub

#End Region

    Private Sub MetroButtonExport_Click(sender As Object, e As EventArgs) Handles MetroButtonExport.Click
        exportDataGridInCsv(MetroGridLogbook)
    End Sub

    ''' <summary>
    ''' A double-click on the logo toggles whether the password menu item is enabled.
    ''' </summary>
    Private Sub PictureBoxLogo_Click(sender As Object, e As EventArgs) Handles PictureBoxLogo.DoubleClick
        InserisciPasswordToolStripMenuItem.Enabled = Not InserisciPasswordToolStripMenuItem.Enabled
    End Sub

    Private Sub CheckBoxNonFiltrareLef_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub MetroButtonRefreshUSBPorts_Click(sender As Object, e As EventArgs) Handles MetroButtonRefreshUSBPorts.Click
        MetroComboBoxUSBPorts.Items.Clear()
        MetroComboBoxUSBPorts.Items.AddRange(at.getAllPorts())
        ' Setting index 0 raises SelectedIndexChanged; that handler returns early while the combo
        ' is hidden.
        If MetroComboBoxUSBPorts.Items.Count > 0 Then
            MetroComboBoxUSBPorts.SelectedIndex = 0
        End If

    End Sub

    Private Sub MetroComboBoxUSBPorts_SelectedIndexChanged(sender As Object, e As EventArgs) Handles MetroComboBoxUSBPorts.SelectedIndexChanged
        ' Late-bound access on sender; a hidden combo means the change came from the port refresh
        ' routine.
        If Not sender.Visible Then
            'Chiamata lanciata dalla routine di aggiornamento delle porte
            Return
        End If
        If (sender.selectedItem IsNot Nothing AndAlso sender.selectedItem.ToString().Length > 0) Then
            ' Replaces the UART port object with a new one on the selected port name at 115200
            ' baud.
            at.SerialPortUart = New IO.Ports.SerialPort With {
                .PortName = sender.selectedItem,
                .BaudRate = 115200
            }
        End If

    End Sub

    Sub sendCustomAT(Optional timeout As Integer = 5000)
        ' When there is no connection it returns before stopping the timer, so the stop and start
        ' calls stay paired.
        If Not xConnected Then Return
        Try
            ' The timer is stopped while the modal input and message boxes block. startTimer sits
            ' after the Try, so it runs even when the command throws.
            stopTimer()
            MessageBox.Show(at.RDW_Command(InputBox(Language.mui.Get_String_From_Tag("TAG318", "Inserire comando AT")), "", "", False, False, "", timeout, -1))

        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        startTimer()
    End Sub

    Private Sub InviaComandoATToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InviaComandoATToolStripMenuItem.Click
        sendCustomAT()
    End Sub

    Private Sub AggiornaFirmwareLMPCxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AggiornaFirmwareLMPCxToolStripMenuItem.Click
        ' Requires both a live connection and the USB channel. Or evaluates both operands, which
        ' is harmless here.
        If xConnected = False Or commMode <> COMM_CHANNEL.USB Then Return
        stopTimer()
        promptFirmwareUpdate()
        startTimer()
    End Sub

    Private Sub FileConfigLMPCxToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FileConfigLMPCxToolStripMenuItem.Click
        ' Shows the path of the per-user roaming-and-local configuration file, whether or not that
        ' file exists yet.
        Dim conf = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.PerUserRoamingAndLocal)
        MessageBox.Show(conf.FilePath)
    End Sub

    Private Sub ShowMasterControl_CheckedChanged(sender As Object, e As EventArgs) Handles ShowMasterControl.CheckedChanged

    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Asks the external process's main window to close when this form closes; this is skipped
        ' when no process was started.
        If Not IsNothing(proc) Then proc.CloseMainWindow()
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub ImpostazioniMenu(sender As Object, e As EventArgs) Handles ImpostazioniToolStripMenu.Click
        SettingsManager.Show()
    End Sub

    Private Sub ComboBoxPCANChannels_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxPCANChannels.SelectedIndexChanged


    End Sub



    Private Sub MetroButtonClearLogbook_Click(sender As Object, e As EventArgs) Handles MetroButtonClearLogbook.Click
        Try
            ' logbookLocation from settings is the variable id written with 0 to clear the alarm
            ' log. The success message tells the user to restart the ECU.
            Dim var_id As Integer = My.Settings.logbookLocation

            If TALRATIX_setVal(var_id, 0).Errore Then
                MetroMessageBox.Show(Me, Language.mui.Get_String_From_Tag("TAG51", "Errore di scrittura"))
            Else
                MetroMessageBox.Show(Me, Language.mui.Get_String_From_Tag("TAG293", "Registro allarmi svuotato, riavviare la ECU"))
            End If
        Catch ex As Exception
            AggiornaLog(ex)
        End Try

    End Sub

    Private Sub ButtonOkPassword_Click(sender As Object, e As EventArgs) Handles ButtonOkPassword.Click
        enableByPassword(TextBoxPassword.Text, True)
    End Sub

    Private Sub ButtonParHelp_Click(sender As Object, e As EventArgs) Handles ButtonParHelp.Click
        ' Toggles the parameter help pane. When it opens, the callback replays a click on the
        ' current cell so the help page matches the selected parameter.
        navigateBrowser(SplitContainerParManual, WebBrowserParHelp, Sub()
                                                                        If Not IsNothing(DataGridViewPar.CurrentCell) Then
                                                                            DataGridViewPar_CellClick(DataGridViewPar, New DataGridViewCellEventArgs(DataGridViewPar.CurrentCell.ColumnIndex, DataGridViewPar.CurrentCell.RowIndex))
                                                                        End If
                                                                    End Sub)

    End Sub

    Private Sub ButtonVarHelpPrototype_Click(sender As Object, e As EventArgs) Handles ButtonVarHelpPrototype.Click
        ' Toggles the variable help pane; when it opens, it loads the language-specific manual
        ' page from the startup folder.
        navigateBrowser(SplitContainerVarManual, WebBrowserVarHelp, Sub() WebBrowserVarHelp.Navigate(Application.StartupPath & "/Manual_" & lingua & VAR_HELP_PATH))
    End Sub

#Region "updateRefreshGui"

    ''' <summary>
    ''' Parameters are late-bound Objects, so a mismatched control fails only at run time. Each call
    ''' flips visibility, so calling it twice restores the original state.
    ''' </summary>
    Sub navigateBrowser(container As Object, browser As Object, callback As Object)
        browser.Visible = Not browser.Visible

        ' An open pane puts the splitter at 400 px. A closed pane puts it at the container width,
        ' which collapses the browser side.
        container.SplitterDistance = IIf(browser.Visible, 400, container.Width)
        If browser.Visible AndAlso Not IsNothing(callback) Then
            Invoke(callback)
        End If
    End Sub

    ''' <summary>
    ''' Closes whichever help panes are open by toggling only the visible ones; no callback runs
    ''' because they end up hidden.
    ''' </summary>
    Sub hideHelp()
        If WebBrowserParHelp.Visible Then
            navigateBrowser(SplitContainerParManual, WebBrowserParHelp, Nothing)
        End If

        If WebBrowserVarHelp.Visible Then
            navigateBrowser(SplitContainerVarManual, WebBrowserVarHelp, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Clamps progress so the spinner value never exceeds its maximum; for example, progress 120
    ''' with total 100 becomes 100.
    ''' </summary>
    Sub mng_uiRefresh(tmr As Stopwatch, Optional progress As Integer = 0, Optional total As Integer = 100)
        'mettere qui tutti i refresh ui quando si verifica un evento per capire se deve essere mostrato
        If progress > total Then
            progress = total
        End If
        MetroProgressSpinnerPar.Maximum = total
        MetroProgressSpinnerPar.Value = progress

        MetroProgressSpinnerVar.Maximum = total
        MetroProgressSpinnerVar.Value = progress


        ' A Nothing timer is the restore signal, used in the Finally of caricaSalvataggio.
        If IsNothing(tmr) Then
            ' mostra l'ui
            FlowLayoutPanelVariabili.Visible = True
            DataGridViewPar.Visible = True

        Else
            ' Once the minimum wait has elapsed, the variable panel and parameter grid are hidden
            ' so only the spinner shows. Later calls then pump messages every iUiRefreshInterval
            ' ms and restart the timer, which keeps the spinner animating during the load loop.
            If tmr.ElapsedMilliseconds >= iUiShowPreloaderMinWait AndAlso (FlowLayoutPanelVariabili.Visible Or DataGridViewPar.Visible) Then
                ' disabilita se abilitato
                FlowLayoutPanelVariabili.Visible = False
                DataGridViewPar.Visible = False

            ElseIf tmr.ElapsedMilliseconds >= iUiRefreshInterval AndAlso (Not FlowLayoutPanelVariabili.Visible And Not DataGridViewPar.Visible) Then
                'refresha se disabilitato
                Application.DoEvents()
                tmr.Restart()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Loads one slot into the UI. The sender decides which half is parsed: ListBoxVarSection reads
    ''' section 1 after "$" and ListBoxParSection reads section 2. Any other sender, or Nothing,
    ''' parses nothing and still returns True. It returns False only when an exception is logged.
    ''' </summary>
    Function caricaSalvataggio(saved_slot As String, Optional sender As Control = Nothing) As Boolean
        Dim result As Boolean = False

        Try

            ' A new slot saved as "Group$$" splits into "Group", "" and "", so both sections exist
            ' but are empty.
            Dim saved_slot_split = saved_slot.Split("$")
            Dim watchdog = New Stopwatch()


            watchdog.Reset()
            watchdog.Start()


            'carico i DID
            If Not IsNothing(sender) AndAlso sender Is ListBoxVarSection Then
                ' Resets the read cycle and the list of IDs being read, so polling starts fresh
                ' with the variables added below.
                read_cycle = 0
                readIDs.Clear()
                If Not IsNothing(sender) AndAlso sender Is ListBoxVarSection Then FlowLayoutPanelVariabili.Controls.Clear()


                ' Entries are separated by "#" and fields by "|". An entry with fewer than two
                ' fields, such as the empty trailing piece, is skipped.
                Dim sv_var = saved_slot_split(1).Split("#")
                Dim i As Integer = 0
                For Each v In sv_var
                    i += 1
                    mng_uiRefresh(watchdog, i, sv_var.Count())

                    Dim xt = v.Split("|")
                    If xt.Length < 2 Then Continue For

                    ' The ID is hex with spaces allowed: "1A 2B" becomes 0x1A2B = 6699. It is
                    ' stored as its decimal string.
                    Dim resvID As String = Convert.ToInt32(xt(0).Replace(" ", ""), 16)
                    Dim resVName = xt(1)
                    Dim resType As String = 0
                    Dim resMolt As String = 1
                    Dim resXtra As String = ""
                    Dim resHidden = "0"
                    Dim resUM As String = ""
                    Dim resHelpLink As String = ""
                    Dim resOffset As String = ""
                    Dim resVarType As String = "0"

                    If Not IsNumeric(resvID) Or Not IsNumeric(resType) Then Continue For
                    ' Fields after the name are optional, and each one keeps its default when the
                    ' entry is shorter, so older saves with fewer fields still load.
                    If xt.Length > 2 Then
                        'retro compatibiltà con primo salvataggio
                        resType = xt(2)
                    End If
                    If xt.Length > 3 Then
                        resMolt = xt(3)
                    End If
                    If xt.Length > 4 Then
                        resHidden = xt(4)
                    End If
                    If xt.Length > 5 Then
                        resXtra = xt(5)
                    End If
                    If xt.Length > 6 Then
                        resUM = xt(6)
                    End If
                    If xt.Length > 7 Then
                        ' "#" cannot appear inside an entry because it separates entries, so "?"
                        ' in the stored link is turned back into "#".
                        resHelpLink = xt(7).Replace("?", "#")
                    End If
                    If xt.Length > 8 Then
                        resOffset = xt(8)
                    End If
                    ' Field 9 is not read here. The index that selects the variable type sits at
                    ' field 10.
                    If xt.Length > 10 Then
                        resVarType = xt(10)
                    End If

                    appendVar(resvID, resVName, resType, resMolt, resHidden, resXtra, resUM, resHelpLink, resOffset, getVarType(resVarType))

                Next
            End If


            'carico i PID
            If Not IsNothing(sender) AndAlso sender Is ListBoxParSection Then

                ' Clears the grid so the loaded parameters replace the current ones instead of
                ' being appended.
                If Not IsNothing(sender) AndAlso sender Is ListBoxParSection Then DataGridViewPar.Rows.Clear()

                Dim sv_var = saved_slot_split(2).Split("#")
                Dim i As Integer = 0
                For Each v In sv_var
                    i += 1
                    mng_uiRefresh(watchdog, i, sv_var.Count())

                    Dim xt = v.Split("|")
                    If xt.Length < 2 Then Continue For
                    ' Same hex decoding as for variables; the decimal result is written back into
                    ' xt(0) and then converted to UInt32.
                    xt(0) = Convert.ToInt32(xt(0).Replace(" ", ""), 16)
                    If Not IsNumeric(xt(0)) Then Continue For

                    Dim resID As UInt32 = xt(0)
                    Dim resName = xt(1)

                    Dim resMolt As String = 1
                    Dim resHidden As String = 0
                    Dim resXtra As String = ""
                    Dim resUM As String = ""
                    Dim resType As String = ""
                    Dim resHelpLink As String = ""
                    Dim resOffset As String = ""
                    Dim resNotes As String = ""
                    Dim resVarType As String = ""


                    If xt.Length > 2 Then
                        resType = xt(2)
                    End If
                    If xt.Length > 3 Then
                        resMolt = xt(3)
                    End If
                    If xt.Length > 4 Then
                        resHidden = xt(4)
                    End If
                    If xt.Length > 5 Then
                        resXtra = xt(5)
                    End If
                    If xt.Length > 6 Then
                        resUM = xt(6)
                    End If
                    If xt.Length > 7 Then
                        resHelpLink = xt(7).Replace("?", "#")
                    End If
                    If xt.Length > 8 Then
                        resOffset = xt(8)
                    End If
                    If xt.Length > 9 Then
                        resNotes = xt(9)
                    End If
                    If xt.Length > 10 Then
                        resVarType = xt(10)
                    End If


                    ' Unlike the variable branch, field 9 is read here as notes, and field 10 is
                    ' passed through as raw text.
                    appendPar(resID, resName, resType, resMolt, resHidden, resXtra, resUM, resHelpLink, resOffset, resNotes, resVarType)

                Next


            End If

            result = True
        Catch ex As Exception
            AggiornaLog(ex)
        Finally
            ' Runs even after an exception, so the panel and grid are always made visible again.
            mng_uiRefresh(Nothing) 'ripristina l'interfaccia
        End Try

        Return result
    End Function

    ''' <summary>
    ''' A negative index creates a new empty slot named by the user. Any other index rewrites that
    ''' slot's body from current_vpar_slots and keeps its header line.
    ''' </summary>
    Function salvaSalvataggio(index As Integer) As Boolean
        Try
            Dim slotText As String = "Slot " & index

            If index < 0 Then

                If IsNothing(saveSlots) Then saveSlots = New StringCollection

                ' Only used for the default name: with 3 existing slots the index becomes 2 and
                ' the suggested name is "Slot 4".
                index = saveSlots.Count - 1

                Dim new_save_name = InputBox("Inserire un nome per il nuovo slot", , "Slot " & (index + 2))
                ' InputBox returns an empty string on cancel, so cancelling adds no slot.
                If new_save_name.Length = 0 Then Return False

                ' The header is the name followed by "|0|0", and the body is "Group$$", an empty
                ' variable and parameter layout that caricaSalvataggio can split.
                slotText = new_save_name & "|0|0"
                slotText &= FunzioniVarie.newLineChar(slotText) & "Group$$"

                saveSlots.Add(crp.EncryptData(slotText))
                writeSlotsToDB()

                Return True
            Else
                ' Decrypts the slot, keeps only its first line as the header and strips stray CR
                ' and LF, then appends each current entry on its own line.
                slotText = FunzioniVarie.splitLines(crp.DecryptData(saveSlots.Item(index)))(0).Trim(vbCr).Trim(vbLf)

                For Each var In current_vpar_slots
                    slotText &= FunzioniVarie.newLineChar(slotText) & var
                Next

                ' Re-encrypts the slot in memory before writing every slot to the database.
                saveSlots.Item(index) = crp.EncryptData(slotText)
                writeSlotsToDB()

                Return True
            End If
        Catch ex As Exception
            FunzioniVarie.AggiornaLog(ex)
        End Try
        Return False
    End Function
#End Region

    ''' <summary>
    ''' Draws three grip dots centered on the splitter bar, 10 px apart along the bar. For example,
    ''' a horizontal splitter with width 300, distance 100 and splitter width 4 gives dots at x =
    ''' 140, 150 and 160, y = 102.
    ''' </summary>
    Private Sub SplitContainer_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainerPar.Paint, SplitContainerVarManual.Paint, SplitContainerParManual.Paint
        Dim splitCtrl As SplitContainer = TryCast(sender, SplitContainer)
        Dim control_pts(2) As Point

        Dim cw As Integer = splitCtrl.Width
        Dim ch As Integer = splitCtrl.Height
        Dim ss As Integer = splitCtrl.SplitterDistance
        Dim sw As Integer = splitCtrl.SplitterWidth

        If splitCtrl.Orientation = Orientation.Horizontal Then
            control_pts(0) = New Point(CInt(cw / 2), CInt(ss + sw / 2))

            control_pts(1) = New Point(control_pts(0).X - 10, control_pts(0).Y)


            control_pts(2) = New Point(control_pts(0).X + 10, control_pts(0).Y)


        Else
            control_pts(0) = New Point(CInt(ss + sw / 2), CInt(ch / 2))
            control_pts(1) = New Point(control_pts(0).X, control_pts(0).Y - 10)
            control_pts(2) = New Point(control_pts(0).X, control_pts(0).Y + 10)
        End If

        ' Point is a structure, so Offset changes only the loop copy. Each dot is a dark 3x3
        ' ellipse with a light one drawn 1 px down and right, giving an embossed look.
        For Each pt As Point In control_pts
            pt.Offset(-2, -2)
            e.Graphics.FillEllipse(SystemBrushes.ControlDark, New Rectangle(pt, New Size(3, 3)))
            pt.Offset(1, 1)
            e.Graphics.FillEllipse(SystemBrushes.ControlLight, New Rectangle(pt, New Size(3, 3)))
        Next
    End Sub


    Private Sub Form1_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Any key pressed without both Ctrl and Alt clears the pending A/T chord.
        If Not (e.Control And e.Alt) Then
            HotkeyA = False
            HotkeyT = False
        End If

        ' Ctrl+Alt+M or Ctrl+Alt+D opens the password panel. Pressing Ctrl+Alt+A and Ctrl+Alt+T in
        ' either order, without releasing Ctrl+Alt in between, opens the custom AT command prompt.
        If e.Control And e.Alt And (e.KeyCode = Keys.M Or e.KeyCode = Keys.D) Then
            showPasswordInput()
        Else
            If e.Control And e.Alt And e.KeyCode = Keys.A Then
                HotkeyA = True
            End If
            If e.Control And e.Alt And e.KeyCode = Keys.T Then
                HotkeyT = True
            End If

            If HotkeyA And HotkeyT Then
                sendCustomAT()
                HotkeyA = False
                HotkeyT = False
            End If
        End If


    End Sub

    Sub showPasswordInput(Optional mode_input As Boolean = False)
        ' The modal dialog path passes False to enableByPassword, so a password entered there can
        ' never grant plain Master.
        If mode_input Then
            PasswordInputBox.reset()
            PasswordInputBox.message = Language.mui.Get_String_From_Tag("TAG173", "Inserire password")
            PasswordInputBox.ShowDialog()
            Dim psw As String = PasswordInputBox.result
            enableByPassword(psw, False)
        Else
            PanelPassword.Visible = True
            TextBoxPassword.Text = ""
            TextBoxPassword.Select()
        End If

    End Sub


    ''' <summary>
    ''' All three flags are cleared first. An empty password therefore drops every permission, skips
    ''' the error message, and still rebuilds the UI at user level.
    ''' </summary>
    Sub enableByPassword(psw, permettiAbilitazioneMaster, Optional hashed = False)
        allowMaster = False
        allowService = False
        allowMasterVerbose = False

        Dim psw_serv As String = "<SERVICE_PASSWORD>"
        Dim psw_mast As String = "<MASTER_PASSWORD>"
        Dim psw_master_verbose As String = "<MASTER_VERBOSE_PASSWORD>"

        ' With hashed True, the input is compared with the SHA-1 forms of the stored strings
        ' instead of the plain text.
        If hashed Then
            psw_serv = sha1("<SERVICE_PASSWORD>")
            psw_mast = sha1("<MASTER_PASSWORD>")
            psw_master_verbose = sha1("<MASTER_VERBOSE_PASSWORD>")
        End If

        If psw.Length > 0 Then
            ' The checks run in order: Master is granted only when the caller allows it, while the
            ' verbose level needs no such permission. Both Master levels also grant Service.
            If permettiAbilitazioneMaster AndAlso psw = psw_mast Then
                allowMaster = True
                allowService = True
                LabelAllowedRoba.Text = Language.mui.Get_String_From_Tag("TAG178", "Master")

            ElseIf psw = psw_serv Then
                allowService = True
                LabelAllowedRoba.Text = Language.mui.Get_String_From_Tag("TAG179", "Service")

            ElseIf psw = psw_master_verbose Then
                allowMaster = True
                allowService = True
                allowMasterVerbose = True
                LabelAllowedRoba.Text = "Master Verbose"

            Else
                ' For an unknown password, every flag stays off and the label shows the user
                ' level, with a suffix for the ELTATIX OEM build.
                LabelAllowedRoba.Text = "User" & IIf(OEM_SOFT = oem.ELTATIX, " LTD", "")
                MetroMessageBox.Show(Me, Language.mui.Get_String_From_Tag("TAG175", "Password sconosciuta"), Language.mui.Get_String_From_Tag("TAG134", "Errore"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If


        End If

        ' Applies the resulting flags to editing, the delay boxes, hidden columns and the extra
        ' and alarm UI, so every permission-dependent view is refreshed together.
        showEdit(allowMaster, allowService, allowMasterVerbose)


        PanelPassword.Visible = False

        GroupBoxTXDelay.Visible = allowMasterVerbose
        GroupBoxRXDelay.Visible = allowMasterVerbose

        showHiddenColumns(allowMaster)

        loadExtraUI()
        loadAlarmUi()
    End Sub

End Class
