' Menu, timer and button handlers of the main form, plus the routines that load a saved slot and
' decide what it shows. caricaSalvataggioMacchina parses the slot text into header, linked models
' and rows, and fills the variable and parameter lists through sectionVisible, which compares each
' section's access levels with the current rights. The connection-mode handler sets commMode,
' saves it, updates the panels and then calls mngSlotEnableByCommType, which enables only slots
' that match that mode. manageTheme sets the shared colours (defaultColor, textColor, infoColor)
' that the logbook reader later uses for its cells.
Imports System.IO
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits MetroFramework.Forms.MetroForm

    Function caricaSalvataggioMacchina(saved_slot As String, Optional xIgnoreTypeCheck As Boolean = False) As Boolean
        Try
            Dim lefName As String = getModel()
            ListBoxParSection.Items.Clear()
            ListBoxVarSection.Items.Clear()
            ' The text returned by crp.DecryptData is split into lines. At least two lines are
            ' needed: the header and one row.
            Dim allLines As String() = FunzioniVarie.splitLines(crp.DecryptData(saved_slot))
            If allLines.Length < 2 Then
                MetroFramework.MetroMessageBox.Show(Me, "", Language.mui.Get_String_From_Tag("TAG134", "Errore"), MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If

            ' A header such as "Name|12|1" gives name "Name", UID 12 and type 1. Fields that are
            ' missing keep "" or -1. A UID or type that is not a number throws here and ends in
            ' the catch.
            Dim v = allLines(0).Split("|")
            sCurrentLEFName = ""
            iCurrentLEFUID = -1
            iCurrentLEFType = -1
            If v.Length > 0 Then
                sCurrentLEFName = v(0)
            End If
            If v.Length > 1 Then
                iCurrentLEFUID = v(1)
            End If
            If v.Length > 2 Then
                iCurrentLEFType = v(2)
            End If
            'Controlli di compatibilita
            '0 - macchina 1 - veicolo
            If Not xIgnoreTypeCheck AndAlso ((v.Length <= 2 OrElse v(2) = 0) And (commMode <> COMM_CHANNEL.PEAK) And (commMode <> COMM_CHANNEL.CANFLY) Or (v.Length > 2 AndAlso v(2) = 1 And commMode <> COMM_CHANNEL.USB And commMode <> COMM_CHANNEL.CANCOM)) Then
                MetroFramework.MetroMessageBox.Show(Me, Language.mui.Get_String_From_Tag("TAG315", "Il LEF scelto non è supportato per la modalità di connessione attuale!"), "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
            ' Only the first row is read for linked models. Its field 4 looks like "m1:a,b;m2:c",
            ' which registers (m1,a), (m1,b) and (m2,c). A model with no ":" part, or with empty
            ' names after it, adds nothing.
            Dim firstRowFields As String() = allLines(1).Split("$")
            If firstRowFields.Length > 4 Then
                Dim allModelsAttachedStr As String = allLines(1).Split("$")(4)
                Dim models As String() = allModelsAttachedStr.Split(";")
                For j As Integer = 0 To models.Length - 1
                    Dim model As String = models(j).Split(":")(0)
                    Dim attached As String() = New String() {}
                    If models(j).Split(":").Length > 1 Then
                        attached = models(j).Split(":")(1).Split(",")
                    End If

                    For q As Integer = 0 To attached.Length - 1
                        If attached(q) <> "" Then
                            addModelloAssociato(model, attached(q))
                        End If
                    Next
                Next
            End If
            ' current_vpar_slots gets every row, including rows later filtered out of the list
            ' boxes. Its order therefore does not follow the list box items.
            current_vpar_slots.Clear()
            For I As Integer = 1 To allLines.Length - 1
                ' Only line-feed characters are trimmed from the ends of each row. The trimmed row
                ' is stored and split.
                allLines(I) = allLines(I).Trim(vbLf)
                current_vpar_slots.Add(allLines(I))
                Dim r As String() = allLines(I).Split("$")
                ' Rows with fewer than four fields, or with the model "global", skip the model
                ' filter. Any other row is listed only if one of its linked models equals the
                ' current model, or if the master control exists and its no-filter box is checked.
                If r.Length > 3 Then
                    Dim rowModel = r(3)

                    'Controllo IMPORTANTE TALRATIX FACTORY, basta che una sola variabile o parametro includa il lef corrente per far mostrare la sezione!

                    If rowModel <> "global" Then
                        Dim conf = getModelliAssociati(rowModel)
                        Dim ModelFoundFlag As Boolean = False
                        For Each model_name In conf
                            If TALRATIX.MasterControl.IsHandleCreated AndAlso TALRATIX.MasterControl.CheckBoxNonFiltrareLef.Checked Or model_name = lefName Then
                                ModelFoundFlag = True
                            End If
                        Next
                        If Not ModelFoundFlag Then Continue For
                    End If
                End If
                ' A row can appear in both lists, one list, or neither, depending on its two
                ' section strings. Rows need at least three fields; fewer make r(2) throw, and the
                ' catch turns that into a False result.
                If (sectionVisible(r(1))) Then
                    ListBoxVarSection.Items.Add(r(0))
                End If

                If (sectionVisible(r(2))) Then
                    ListBoxParSection.Items.Add(r(0))
                End If

            Next
            Return True
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return False
    End Function
    ''' <summary>
    ''' With master-verbose rights, any non-empty section is visible straight away. Otherwise the
    ''' section string is split on "#" into items, and each item is split on "|" with its access
    ''' level in field 4. Items with five or fewer fields never make a section visible, and an empty
    ''' string returns False.
    ''' </summary>
    Function sectionVisible(sectionString) As Boolean
        If allowMasterVerbose AndAlso sectionString.Length > 0 Then
            Return True
        End If
        ' The later rules override the earlier ones, so master rights decide before service rights
        ' when both are set.
        Dim access_allowance As Integer() = {ACCESS_LEVEL.CLIENT_APPLICATION, ACCESS_LEVEL.CLIENT_SERVICE, ACCESS_LEVEL.CLIENT_FACTORY}
        If allowService = True And allowMaster = False Then
            access_allowance = {ACCESS_LEVEL.CLIENT_FACTORY, ACCESS_LEVEL.CLIENT_APPLICATION}
        End If
        If allowService = False And allowMaster = False Then
            access_allowance = {ACCESS_LEVEL.CLIENT_APPLICATION, ACCESS_LEVEL.CLIENT_SERVICE, ACCESS_LEVEL.CLIENT_FACTORY}
        End If
        If allowMaster = True And allowMasterVerbose = False Then
            access_allowance = {ACCESS_LEVEL.CLIENT_FACTORY}
        End If
        Try
            If (sectionString) <> "" Then
                For Each item In sectionString.Split("#")
                    Dim obj = item.Split("|")
                    If obj.length > 4 Then
                        ' An empty level counts as 0, and 0 is not in any allowance list, so such
                        ' an item makes the section visible.
                        If obj(4) = "" Then obj(4) = 0
                        ' The allowance array lists the levels that stay hidden, so the method
                        ' returns True on the first item whose level is not in it. With no rights,
                        ' levels 1, 2 and 3 are hidden; with service only, factory and application
                        ' are hidden; with master but not verbose, only factory is hidden. A level
                        ' that is not a number throws, the catch logs it, and the section stays
                        ' hidden.
                        If Not access_allowance.Contains(obj(4)) Then
                            Return True
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return False
    End Function
    Private Sub ManualeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ManualeToolStripMenuItem.Click
        ' With lingua set to "en", for example, the manual root becomes the startup folder
        ' followed by "/Manual_en". An open manual window is brought forward instead of being
        ' shown again.
        Manuale.pageRoot = Application.StartupPath + "/Manual_" & lingua
        If Manuale.IsHandleCreated Then Manuale.BringToFront() Else Manuale.Show()
    End Sub
    Private Sub CercaAggiornamentiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CercaAggiornamentiToolStripMenuItem.Click
        ' After the update task starts, the menu dropdown that held the item is shown again.
        doUpdateDownloadTask(True, False)
        CercaAggiornamentiToolStripMenuItem.GetCurrentParent().Show()

    End Sub
    ''' <summary>
    ''' The first file matching the pattern in SupportLocalDir is launched. If none is found, the
    ''' update task is asked for the download. A call with both sender and e set to Nothing only
    ''' shows an error and downloads nothing. The finally block always removes the wait panel and
    ''' enables the form again.
    ''' </summary>
    Sub TeamViewerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TeamViewerToolStripMenuItem.Click
        Try
            Dim supportDir As New IO.DirectoryInfo(SupportLocalDir)
            Dim supportExes As IO.FileInfo() = Nothing
            If supportDir.Exists Then
                supportExes = supportDir.GetFiles("Supremo*.exe")
            End If
            If System.IO.Directory.Exists(SupportLocalDir) AndAlso Not IsNothing(supportExes) AndAlso supportExes.Length > 0 Then
                Process.Start(supportExes(0).FullName)
            Else
                If IsNothing(sender) And IsNothing(e) Then
                    MetroFramework.MetroMessageBox.Show(Me, Language.mui.Get_String_From_Tag("TAG52", "Errore, impossibile scaricare il software di assistenza remota"))
                    Exit Sub
                End If
                doUpdateDownloadTask(True, True)
                CercaAggiornamentiToolStripMenuItem.GetCurrentParent().Show()
            End If
        Catch ex As Exception
            AggiornaLog(ex)
        Finally
            WaitPanel.disposeWait(False, False)
            Enabled = True
        End Try
    End Sub
    Private Sub ModalitàOfflineToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModalitàOfflineToolStripMenuItem.Click
        ' When checked, the local file is set to baseOfflineFile and the connect handler is
        ' invoked at once. When unchecked, the local file becomes "" and both background images
        ' are removed.
        If sender.checked Then
            TALRATIX_CAN_COMM.TALRATIX_LOCAL_FILE = baseOfflineFile
            PanelSimBg.BackgroundImage = My.Resources.sim_bg
            PanelSimBg.Visible = True
            PictureBoxConnect_Click(PictureBoxConnect, Nothing)
        Else
            TALRATIX_CAN_COMM.TALRATIX_LOCAL_FILE = ""
            PanelSimBg.BackgroundImage = Nothing
            PanelECURinfo.BackgroundImage = Nothing
        End If
    End Sub
    Private Sub InformazioniToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InformazioniToolStripMenuItem.Click
        FormInfoService.Show()
        FormInfoService.BringToFront()
        ' The info form gets the saved theme each time it is opened, because manageTheme styles
        ' only the control it is given.
        manageTheme(My.Settings.uiTheme, FormInfoService)
    End Sub
    ''' <summary>
    ''' skippaEventi stops re-entry while the Checked properties below change. It is restored before
    ''' mngSlotEnableByCommType runs. A sender that is none of the four items restores the saved
    ''' mode without writing it back.
    ''' </summary>
    Private Sub WiFiViaWACToolStripMenuItem_CheckedChanged(sender As Object, e As EventArgs) Handles CANBusViaPEAKToolStripMenuItem.Click, WiFiViaWACToolStripMenuItem.Click, PortaCOMUSBToolStripMenuItem.Click, CANBusSerialeViaPEAKToolStripMenuItem.Click
        If skippaEventi Then Exit Sub
        Dim stato As Boolean = skippaEventi
        skippaEventi = True
        Dim xSaveConnectMethod As Boolean = True
        If sender Is CANBusViaPEAKToolStripMenuItem Then
            commMode = COMM_CHANNEL.PEAK
        ElseIf sender Is WiFiViaWACToolStripMenuItem Then
            commMode = COMM_CHANNEL.CANFLY
        ElseIf sender Is PortaCOMUSBToolStripMenuItem Then
            commMode = COMM_CHANNEL.USB
        ElseIf sender Is CANBusSerialeViaPEAKToolStripMenuItem Then
            commMode = COMM_CHANNEL.CANCOM
        Else
            commMode = CType(My.Settings.lastConnectMode, COMM_CHANNEL)
            xSaveConnectMethod = False
        End If
        If xSaveConnectMethod Then
            My.Settings.lastConnectMode = commMode
            My.Settings.Save()
        End If
        Select Case commMode
            Case COMM_CHANNEL.PEAK
                PictureBox5.BackgroundImage = My.Resources.HY_TTC_500_Family
            Case COMM_CHANNEL.CANFLY
                PictureBox5.BackgroundImage = My.Resources.ttc_wifi
            Case COMM_CHANNEL.USB
                PictureBox5.BackgroundImage = My.Resources.usb
            Case COMM_CHANNEL.CANCOM
                PictureBox5.BackgroundImage = My.Resources.can
        End Select
        ' Only the PEAK and CANCOM modes count as CAN for the CAN panel and the PEAK refresh
        ' button.
        Dim xCANEnabled As Boolean = commMode = COMM_CHANNEL.PEAK Or commMode = COMM_CHANNEL.CANCOM
        CANBusViaPEAKToolStripMenuItem.Checked = commMode = COMM_CHANNEL.PEAK
        WiFiViaWACToolStripMenuItem.Checked = commMode = COMM_CHANNEL.CANFLY
        PortaCOMUSBToolStripMenuItem.Checked = commMode = COMM_CHANNEL.USB
        CANBusSerialeViaPEAKToolStripMenuItem.Checked = commMode = COMM_CHANNEL.CANCOM
        PanelConnessioneCAN.Visible = xCANEnabled
        PanelConnessioneWifi.Visible = commMode = COMM_CHANNEL.CANFLY
        If PanelConnessioneWifi.Visible Then
            PanelConnessioneWifi.BringToFront()
        Else
            PanelConnessioneWifi.SendToBack()
        End If

        ButtonRefreshPeaks.Visible = xCANEnabled
        ButtonSearchWACs.Visible = commMode = COMM_CHANNEL.CANFLY
        PanelUSBConnection.Visible = commMode = COMM_CHANNEL.USB
        ' Apply is enabled only for the PEAK and CANFLY modes. AT commands are enabled only for
        ' USB and CANCOM.
        ButtonApply.Enabled = commMode = COMM_CHANNEL.PEAK Or commMode = COMM_CHANNEL.CANFLY '* La modalità USB VERRA chiusa in connectType, solo a connesso effettuato cambio possibile
        InviaComandoATToolStripMenuItem.Enabled = commMode = COMM_CHANNEL.USB Or commMode = COMM_CHANNEL.CANCOM
        AggiornaFirmwareLMPCxToolStripMenuItem.Enabled = commMode = COMM_CHANNEL.USB '* Aggiornamento Firmware - Verifica firmware funzionante solo USB
        FileConfigLMPCxToolStripMenuItem.Enabled = allowMaster Or allowMasterVerbose '* Abilita I comandi Config LMPC1/2 solo ad amministratori

        If commMode = COMM_CHANNEL.USB Then
            ' Choosing USB refreshes the port list right away through its button.
            MetroButtonRefreshUSBPorts.PerformClick()
        End If
        skippaEventi = stato
        mngSlotEnableByCommType()
    End Sub
    Public Function getSlotDetailsFromName(sName As String) As String()
        ' A name such as "Slot#separatoreacaso#1" gives {"Slot","1"}. A name without the separator
        ' gives one element.
        Return sName.Split(New String() {"#separatoreacaso#"}, StringSplitOptions.None)
    End Function
    '* Metodo abilitazione slots in funzione della modalita di connessione
    Sub mngSlotEnableByCommType()
        ' The first pass enables each slot whose type fits the mode: type 0 (also when the type is
        ' missing) fits PEAK or CANFLY, and type 1 fits USB or CANCOM. A checked slot that gets
        ' disabled is unchecked. Only in that case does the second pass click the first enabled
        ' slot, so a valid selection is never replaced.
        Dim xDeselectFlag As Boolean = False
        For Each xItemSlot As ToolStripMenuItem In SlotDiMemoriaToolStripMenuItem.DropDownItems
            If xItemSlot.Name = "" Then Continue For
            Dim xDetails As String() = getSlotDetailsFromName(xItemSlot.Name)
            Dim xSlotComType As Integer = 0
            ' The type part is converted from text. A non-numeric part would throw, since there is
            ' no catch here.
            If xDetails.Length > 1 Then xSlotComType = xDetails(1)
            xItemSlot.Enabled = (xSlotComType = 0 And (commMode = COMM_CHANNEL.PEAK Or commMode = COMM_CHANNEL.CANFLY)) Or (xSlotComType = 1 And (commMode = COMM_CHANNEL.USB Or commMode = COMM_CHANNEL.CANCOM))
            If xItemSlot.Checked And Not xItemSlot.Enabled Then xItemSlot.Checked = False : xDeselectFlag = True
        Next
        '* Fix, ogni volta che si selezionava un nuovo slot senza ancora la connessione da menu attivo veniva disabilitato, ora il "Click" viene lanciato solo se un'opzione e stata disabilitata
        If xDeselectFlag Then
            For Each xItemSlot As ToolStripMenuItem In SlotDiMemoriaToolStripMenuItem.DropDownItems
                If xItemSlot.Name = "" Then Continue For
                Dim xDetails As String() = getSlotDetailsFromName(xItemSlot.Name)
                Dim xSlotComType As Integer = 0
                If xDetails.Length > 1 Then xSlotComType = xDetails(1)
                If (xSlotComType = 0 And (commMode = COMM_CHANNEL.PEAK Or commMode = COMM_CHANNEL.CANFLY)) Or (xSlotComType = 1 And (commMode = COMM_CHANNEL.USB Or commMode = COMM_CHANNEL.CANCOM)) Then
                    xItemSlot.PerformClick()
                    Exit For
                End If
            Next
        End If
    End Sub
    Private Sub TimerUI_Tick(sender As Object, e As EventArgs) Handles TimerUI.Tick
        ' While a device is connected, the connection menu and the type selector stay disabled.
        ' Master control and Form2 are shown again whenever their flag is set but their handle
        ' does not exist.
        ConnessioneToolStripMenuItem.Enabled = Not Gestione_device.xConnected
        If xShowMasterControl And Not MasterControl.IsHandleCreated Then
            ShowMasterControl.Visible = True
            PanelConnectionTypeSelector.Enabled = Not Gestione_device.xConnected
            If ShowMasterControl.Checked Then MasterControl.Show()
        End If
        If xShowServiceControl And Not Form2.IsHandleCreated Then
            Form2.Show()
        End If
        PanelConnectionTypeSelector.Enabled = Not Gestione_device.xConnected
    End Sub
    Private Sub TimerWAC_Tick(sender As Object, e As EventArgs) Handles TimerWAC.Tick
        ' Each tick passes control to WAC.mngWACHeartRate.
        WAC.mngWACHeartRate()
    End Sub
    Private Sub ButtonSearchWACs_Click(sender As Object, e As EventArgs) Handles ButtonSearchWACs.Click
        RemoteSearch.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItemCalcoloAngoloDiSterzo_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemCalcoloAngoloDiSterzo.Click
        CalcoloAngoloSterzo.Show()
        CalcoloAngoloSterzo.BringToFront()
    End Sub
    Private Sub MetroButtonReadLogbook_Click(sender As Object, e As EventArgs) Handles MetroButtonReadLogbook.Click
        Try
            Dim g = MetroGridLogbook
            ' Each logbook entry spans itemSize consecutive addresses after logbookLocation. With
            ' base 100 and size 4, the addresses are 101 to 104, and entry j=2, column 0 reads
            ' 101+4*2=109.
            Dim addresses As New List(Of Integer)
            Dim baseLoc As Integer = My.Settings.logbookLocation
            Dim itemSize As Integer = My.Settings.logbookItemSize
            For addressOffset = 1 To itemSize
                addresses.Add(baseLoc + addressOffset)
            Next
            g.Rows.Clear()
            For j = 0 To My.Settings.logbookItemCount - 1
                g.Rows.Add()
                For i = 0 To addresses.Count - 1
                    ' Addresses beyond the grid's column count are not read.
                    If i >= g.ColumnCount Then Exit For
                    'SOLO PER TALRATIX si puo fare un controllo semplice sulla risposta
                    Dim xResult = TALRATIX_CAN_COMM.TALRATIX_getVal(addresses(i) + itemSize * j, Nothing, 5000)
                    ' A failed read marks the cell "?" with errorColor. Good cells reset both
                    ' colours, so earlier error marks do not carry over.
                    If xResult.Errore Then
                        g.Rows(j).Cells(i).Style.BackColor = errorColor
                        g.Rows(j).Cells(i).Value = "?"
                    Else
                        ' In the group column, a value below the number of alarm groups is shown
                        ' as that group's name. Larger values stay numeric.
                        If i = ColumnLBGruppo.Index AndAlso xResult.Valore < saAlarmGroups.Count Then
                            g.Rows(j).Cells(i).Value = saAlarmGroups(xResult.Valore)
                        Else
                            g.Rows(j).Cells(i).Value = xResult.Valore
                        End If

                        g.Rows(j).Cells(i).Style.BackColor = defaultColor
                        g.Rows(j).Cells(i).Style.ForeColor = Me.ForeColor
                    End If
                Next
            Next
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
    End Sub

    Private Sub RisparmioEnergeticoToolStripMenuItem_CheckedChanged(sender As Object, e As EventArgs) Handles RisparmioEnergeticoToolStripMenuItem.CheckedChanged
        ' Checked means Dark, unchecked means Light. The form is restyled and the choice is saved
        ' at once.
        If sender.Checked Then
            My.Settings.uiTheme = MetroFramework.MetroThemeStyle.Dark
        Else
            My.Settings.uiTheme = MetroFramework.MetroThemeStyle.Light
        End If
        manageTheme(My.Settings.uiTheme, Me)
        My.Settings.Save()

    End Sub

    Private Sub LogoToolStripMenuItem_CheckedChanged(sender As Object, e As EventArgs) Handles LogoToolStripMenuItem.CheckedChanged
        If sender.Checked Then
            ' The flag is saved straight away. No logo is changed here.
            My.Settings.customLogo = True
        Else
            My.Settings.customLogo = False
        End If
        My.Settings.Save()
    End Sub
    Private Sub ImpostaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImpostaToolStripMenuItem.Click
        Dim iconsDir = Application.StartupPath + "/Icons/"
        Dim dr As DialogResult = OpenFileDialogLogo.ShowDialog()
        ' When a custom logo is active and a file is chosen, the logo box first goes back to the
        ' built-in resource image.
        If My.Settings.customLogo AndAlso dr = Windows.Forms.DialogResult.OK Then
            PictureBoxLogo.BackgroundImage = My.Resources.LOGOALDERIO
        End If
        If dr = Windows.Forms.DialogResult.OK Then
            Dim pfad As String = OpenFileDialogLogo.FileName
            Dim bmp As Image
            Try
                ' An image that cannot be loaded ends the handler with a message. A failed save
                ' only shows a message, and the new logo is read only after a restart.
                bmp = Image.FromFile(pfad)
            Catch ex As Exception
                MsgBox("Immagine non compatibile, errore: " + ex.Message)
                Exit Sub
            End Try
            Try
                bmp.Save(iconsDir + "customLogo2")
            Catch ex As Exception
                MsgBox("Impossibile salvare (risorsa occupata), errore: " + ex.Message)
            End Try
            bmp.Dispose()
            MsgBox("Riavvia manualmente l'applicazione per apportare le modifiche")
        End If
    End Sub
    ''' <summary>
    ''' Light colours are the defaults and Dark replaces them. The three shared colour fields are
    ''' set for every call, whatever control is passed. The three button images change only when
    ''' srcParent is this form.
    ''' </summary>
    Sub manageTheme(themeStyle As MetroFramework.MetroThemeStyle, srcParent As Control)
        Try
            Dim dColor As Color = Color.White
            Dim tColor As Color = Color.Black
            Dim iColor As Color = Color.WhiteSmoke
            If srcParent Is Me Then
                ButtonRefreshPCAN.BackgroundImage = My.Resources.refresh_64
                ButtonResetBus.BackgroundImage = My.Resources.uturn_64
                ButtonSearchWACs.BackgroundImage = My.Resources.search_wifi
            End If
            If themeStyle = MetroFramework.MetroThemeStyle.Dark Then
                dColor = Color.FromArgb(30, 30, 30)
                tColor = Color.White
                iColor = Color.DarkSlateGray
                If srcParent Is Me Then
                    ButtonRefreshPCAN.BackgroundImage = My.Resources.refresh_64_white
                    ButtonResetBus.BackgroundImage = My.Resources.uturn_64_white
                    ButtonSearchWACs.BackgroundImage = My.Resources.search_wifi_white
                End If
            End If
            MetroStyleManager.Theme = themeStyle
            defaultColor = dColor
            textColor = tColor
            infoColor = iColor
            ' Besides applyChildControlThemeEx, the direct children of the parent are handled
            ' here. Those whose name contains "labelInfo" get infoColor, every child gets zoomed
            ' background images, and DataGridViews get the background and text colours.
            Dim applyTheme As Action(Of Object) = Sub(parent)
                                                      Dim parentControl As Control = parent
                                                      applyChildControlThemeEx(parentControl, dColor, tColor)
                                                      For Each lbls In parentControl.Controls
                                                          If lbls.name <> "" AndAlso lbls.name Like "*labelInfo*" Then
                                                              lbls.backcolor = infoColor
                                                              lbls.ForeColor = tColor
                                                          End If
                                                          CType(lbls, Control).BackgroundImageLayout = ImageLayout.Zoom
                                                      Next

                                                      For Each rsMdatagrid In parentControl.Controls.OfType(Of System.Windows.Forms.DataGridView)()
                                                          rsMdatagrid.BackgroundColor = dColor
                                                          rsMdatagrid.DefaultCellStyle.BackColor = dColor
                                                          rsMdatagrid.DefaultCellStyle.ForeColor = tColor
                                                      Next
                                                  End Sub
            applyTheme.DynamicInvoke(srcParent)
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
    End Sub
    Private Sub ButtonVarHelp_Click(sender As Object, e As EventArgs) Handles ButtonVarHelp.Click
        Dim manualeTrovato As Boolean = False
        ' The first control whose type name is exactly "Button" and whose text is empty is treated
        ' as the section's manual button and clicked. If there is none, a message is shown.
        For Each xControl As Control In FlowLayoutPanelVariabili.Controls
            If xControl.GetType.Name = "Button" And xControl.Text = "" Then
                DirectCast(xControl, Button).PerformClick()
                manualeTrovato = True
                Exit For
            End If
        Next
        If Not manualeTrovato Then
            MetroFramework.MetroMessageBox.Show(Me, Language.mui.Get_String_From_Tag("TAG301", "Manuale non disponibile per questa sezione"))
        End If
    End Sub
End Class
