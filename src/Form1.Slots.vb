' Manages the memory-slot menu, the user-level visibility of grid columns and parameter rows, and
' reading and writing parameters in DataGridViewPar. Each slot is an encrypted string in
' SlotUtils.saveSlots; decrypted, its first line is a header "name|idMaster|idEngine". Import and
' auto-sync both run checkSlotDuplicate, then caricaSalvataggioMacchina, add the slot, call
' writeSlotsToDB and rebuild the menu with loadSalvataggi. enableSlotActions depends on the offset
' that loadSalvataggi records. Edited rows are written back through the same cell-click handler
' that a user click on the Set column goes through.
Imports System.IO
Partial Public Class Form1
    Inherits MetroFramework.Forms.MetroForm

#Region "Memory slots management"
    ''' <summary>
    ''' Rebuilds the slot drop-down from scratch: two fixed items first, then one item for each
    ''' stored slot whose decrypted text has at least two lines. A slot with fewer lines gets no
    ''' item.
    ''' </summary>
    Public Sub loadSalvataggi()
        Try
            SlotDiMemoriaToolStripMenuItem.DropDownItems.Clear()
            Dim salvaFileItem As New ToolStripMenuItem With {.Text = [Language].mui.Get_String_From_Tag("TAG47", "Carica da file")}
            AddHandler salvaFileItem.Click, Sub() importaSalvataggio()
            SlotDiMemoriaToolStripMenuItem.DropDownItems.Add(salvaFileItem)
            Dim gestisciItem As New ToolStripMenuItem With {.Text = [Language].mui.Get_String_From_Tag("TAG48", "Gestisci"), .Visible = allowMaster Or allowMasterVerbose}
            AddHandler gestisciItem.Click, Sub() OpenSalvataggi()
            SlotDiMemoriaToolStripMenuItem.DropDownItems.Add(gestisciItem)
            ' Here the offset is 2, the two fixed items. enableSlotActions adds it to a slot index
            ' to find that slot's menu item.
            iDropDownOffsetBeforeSlots = SlotDiMemoriaToolStripMenuItem.DropDownItems.Count
            SlotUtils.readSlotsFromDB()
            For i = 0 To SlotUtils.saveSlots.Count - 1
                Dim tempid As Integer
                Dim righe() As String = splitLines(crp.DecryptData(SlotUtils.saveSlots(i)))
                If righe.Length >= 2 Then
                    ' Header example: "Test|3|7" gives Text "Test", Tag 3 and Name
                    ' "0#separatoreacaso#7" for slot 0. Missing fields stay 0. A non-numeric id
                    ' fails the Integer conversion, and the Catch then leaves the remaining slots
                    ' off the menu.
                    Dim parts() As String = righe(0).Split("|")
                    Dim hdr As String = parts(0)
                    Dim idMaster As Integer = 0
                    Dim idEngine As Integer = 0
                    If parts.Length > 1 Then
                        idMaster = parts(1)
                    End If
                    If parts.Length > 2 Then
                        idEngine = parts(2)
                    End If
                    Dim tsItem As New ToolStripMenuItem() With {.Text = hdr, .Tag = idMaster, .Name = i & "#separatoreacaso#" & idEngine}
                    ' Each click handler loads the slot index that was copied into tempid on its
                    ' own iteration.
                    tempid = i
                    AddHandler tsItem.Click, Sub(sender, e) loadSalvataggio(tempid, sender, e)
                    SlotDiMemoriaToolStripMenuItem.DropDownItems.Add(tsItem)
                End If
            Next
            mngSlotEnableByCommType()
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
    End Sub

#Region "slot saving management"
    ''' <summary>
    ''' Ticks only the menu item for slot i; every other slot item is unticked. With offset 2 and i
    ''' = 0, item 2 is ticked. The default -1 ticks none, because every slot item sits at the offset
    ''' or above. Item 1 is the "Gestisci" entry.
    ''' </summary>
    Public Sub enableSlotActions(Optional i As Integer = -1)
        SlotDiMemoriaToolStripMenuItem.DropDownItems(1).Visible = editEnabled
        FileConfigLMPCxToolStripMenuItem.Enabled = (allowMaster Or allowMasterVerbose)
        'disable all others saved slots
        For indexSlots = iDropDownOffsetBeforeSlots To SlotDiMemoriaToolStripMenuItem.DropDownItems.Count - 1
            Dim itm As ToolStripMenuItem = SlotDiMemoriaToolStripMenuItem.DropDownItems(indexSlots)
            itm.Checked = indexSlots = (i + iDropDownOffsetBeforeSlots)
        Next
    End Sub
    ''' <summary>
    ''' Removes the slot and saves the list; the menu is not rebuilt here.
    ''' </summary>
    Public Sub eliminaSalvataggio(ByVal index As Integer)
        SlotUtils.saveSlots.RemoveAt(index)
        SlotUtils.writeSlotsToDB()
    End Sub

    ''' <summary>
    ''' Writes the stored encrypted string unchanged, so the .LUC file has the same content that
    ''' importaSalvataggio reads back. The suggested file name is the header's name part.
    ''' </summary>
    Public Sub esportaSalvataggio(ByVal index As Integer)
        Dim raw As String = SlotUtils.saveSlots(index)
        Dim SaveFD As New SaveFileDialog
        SaveFD.Filter = "LUConfigurator export file|*.LUC"
        SaveFD.FileName = splitLines(crp.DecryptData(raw))(0).Split("|")(0)
        If (SaveFD.ShowDialog() = DialogResult.OK) Then
            ' A name ending in ".luc" in any case keeps its extension.
            If (Not SaveFD.FileName.EndsWith(".LUC", StringComparison.OrdinalIgnoreCase)) Then
                SaveFD.FileName += ".LUC"
            End If
            'write file to disk
            If (File.Exists(SaveFD.FileName)) Then
                File.Delete(SaveFD.FileName)
            End If
            File.Create(SaveFD.FileName).Close()
            Using outputFile As New StreamWriter(SaveFD.FileName)
                outputFile.Write(raw)
            End Using
            ' Opens Explorer with the new file selected.
            Process.Start("explorer.exe", "/select," & SaveFD.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Runs only for users without master rights. It clears the in-memory list and refills it from
    ''' the *.LEF files in the LEF folder, so duplicate checks compare only against files already
    ''' taken in this pass. It then saves the list and rebuilds the menu.
    ''' </summary>
    Public Sub autoSyncLef()
        'recupero anche da qua i salvataggi
        If (allowMaster Or allowMasterVerbose) Then
            Return
        End If
        SlotUtils.saveSlots.Clear()
        Dim fsize As String = ""
        Dim dir As New DirectoryInfo(Application.StartupPath & "\LEF")
        Dim fif As FileInfo() = dir.GetFiles("*.LEF")
        For Each sfile In fif
            fsize = Math.Round(sfile.Length / 1024).ToString()
            Dim fline As String = File.ReadAllText(sfile.FullName)
            If (checkSlotDuplicate(fline)) Then
                ' Only files that caricaSalvataggioMacchina accepts become slots.
                If (caricaSalvataggioMacchina(fline, True)) Then
                    SlotUtils.saveSlots.Add(fline)
                End If
            End If
        Next
        SlotUtils.writeSlotsToDB()
        loadSalvataggi()
    End Sub

    ''' <summary>
    ''' A .LUC file holds one encrypted slot. A confirmed duplicate is dropped from the in-memory
    ''' list first. The new slot is added and saved only when caricaSalvataggioMacchina returns
    ''' True. The menu is rebuilt either way unless the user declines the overwrite.
    ''' </summary>
    Public Sub importaSalvataggio()
        Dim OpenFD As New OpenFileDialog() With {.Filter = "LUConfigurator export file|*.LUC", .InitialDirectory = Application.StartupPath & "\LEF"}
        If (OpenFD.ShowDialog() = DialogResult.OK) Then
            If (File.Exists(OpenFD.FileName) = True) Then
                Dim fline As String = File.ReadAllText(OpenFD.FileName)
                If (checkSlotDuplicate(fline)) Then
                    If (caricaSalvataggioMacchina(fline, True)) Then
                        SlotUtils.saveSlots.Add(fline)
                        SlotUtils.writeSlotsToDB()
                    End If
                    loadSalvataggi()
                End If
            Else
                MetroFramework.MetroMessageBox.Show(Me, [Language].mui.Get_String_From_Tag("TAG49", "Importazione fallita"), [Language].mui.Get_String_From_Tag("TAG134", "Errore"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Compares the whole decrypted first line, ids included, against each stored slot and stops at
    ''' the first match. Returns True when there is no match, or when the user agrees to replace it.
    ''' In that case the old slot is removed only from memory, and the caller saves.
    ''' </summary>
    Public Function checkSlotDuplicate(ByVal rawslot As String) As Boolean
        Dim headerImported As String = splitLines(crp.DecryptData(rawslot))(0)
        For i = 0 To SlotUtils.saveSlots.Count - 1
            Dim headerCurrent As String = splitLines(crp.DecryptData(SlotUtils.saveSlots(i)))(0)
            If (headerImported.Equals(headerCurrent)) Then
                If (MetroFramework.MetroMessageBox.Show(Me, [Language].mui.Get_String_From_Tag("TAG118", "Esiste già una slot con lo stesso nome. Se si continua con l'importazione quella già presente verrà eliminata. Proseguire?"), String.Empty, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes) Then
                    SlotUtils.saveSlots.RemoveAt(i)
                    Return True
                Else
                    Return False
                End If
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' The input box starts with the whole header, so the "|idMaster|idEngine" part survives only
    ''' if the user leaves it in the text. An empty answer, which Cancel also gives, changes nothing
    ''' and returns False.
    ''' </summary>
    Public Function rinominaSalvataggio(ByVal index As Integer) As Boolean
        Try
            Dim righe As String() = splitLines(crp.DecryptData(SlotUtils.saveSlots(index)))
            Dim nome As String = InputBox("Inserire un nuovo nome per lo slot", "", righe(0))
            If (nome.Length = 0) Then
                Return False
            End If
            righe(0) = nome
            SlotUtils.saveSlots(index) = ""
            ' Rejoins the lines with a CRLF after each one, re-encrypts the text and saves it. The
            ' menu text is not refreshed here.
            For Each r In righe
                SlotUtils.saveSlots(index) += r & vbCrLf
            Next
            SlotUtils.saveSlots(index) = crp.EncryptData(SlotUtils.saveSlots(index))
            SlotUtils.writeSlotsToDB()
            Return True
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return False
    End Function

#End Region

#Region "bus reset"
    Private Sub ButtonResetBus_Click(sender As Object, e As EventArgs) Handles ButtonResetBus.Click
        CAN_BUS.resetBus()
    End Sub
#End Region

    ''' <summary>
    ''' The nine technical columns are shown only for master users.
    ''' </summary>
    Public Sub showHiddenColumns(master As Boolean)
        Me.ColumnAddr.Visible = master
        Me.ColumnMultiplier.Visible = master
        Me.ColumnHidden.Visible = master
        Me.ColumnHelp.Visible = master
        Me.ColumnTypeExtra.Visible = master
        Me.ColumnType.Visible = master
        Me.ColumnOffset.Visible = master
        Me.ColumnNotes.Visible = master
        Me.ColumnVarType.Visible = master
    End Sub

#End Region

#Region "gestione elementi dipendenti dall'utente (Tasti, password, ecc )"

    ''' <summary>
    ''' editEnabled follows the allowMaster field, not the master argument. Columns are hidden for
    ''' non-master users but not shown again here. The call to enableSlotActions with no index
    ''' unticks every slot. Row visibility is then reapplied for the current rights.
    ''' </summary>
    Public Sub showEdit(master As Boolean, service As Boolean, Optional masterVerbose As Boolean = False)
        Try
            'mostra i tasti di scrittura o richiami della macchina
            editEnabled = allowMaster
            If (Not allowMaster) Then
                showHiddenColumns(False)
            End If
            'mostra il tasto di calcolo speed factor
            CalcoloSpeedFactorToolStripMenuItem.Visible = (master Or service)
            'mostra il tasto di calcolo angolo di sterzo
            ToolStripMenuItemCalcoloAngoloDiSterzo.Visible = (master Or service)
            'mostra il pannello "Impostazioni"
            ImpostazioniToolStripMenu.Visible = (master)
            Me.enableSlotActions()
            showHiddenParameters()
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' An empty hidden cell counts as level 0.
    ''' </summary>
    Public Sub showHiddenParameters()
        For Each row As Windows.Forms.DataGridViewRow In DataGridViewPar.Rows
            Dim curr_hidden As Integer = 0
            If (Not IsNothing(row.Cells(ColumnHidden.Index).Value)) Then
                curr_hidden = row.Cells(ColumnHidden.Index).Value.ToString()
            End If
            row.Visible = parameterVisible(curr_hidden)
        Next
    End Sub

    ''' <summary>
    ''' The checks run in order, and the last one that matches sets the list. Verbose master sees
    ''' everything. Master hides only CLIENT_FACTORY. Service without master hides CLIENT_FACTORY
    ''' and CLIENT_APPLICATION. Neither right hides all three levels. A non-numeric level is treated
    ''' as 0.
    ''' </summary>
    Public Function parameterVisible(hide As Object)
        If (allowMasterVerbose) Then
            Return True
        End If

        Dim hiddenList() As Integer = {ACCESS_LEVEL.CLIENT_APPLICATION, ACCESS_LEVEL.CLIENT_SERVICE, ACCESS_LEVEL.CLIENT_FACTORY}
        If ((allowService And Not allowMaster)) Then
            hiddenList = {ACCESS_LEVEL.CLIENT_FACTORY, ACCESS_LEVEL.CLIENT_APPLICATION}
        End If
        If ((Not allowService And Not allowMaster)) Then
            hiddenList = {ACCESS_LEVEL.CLIENT_APPLICATION, ACCESS_LEVEL.CLIENT_SERVICE, ACCESS_LEVEL.CLIENT_FACTORY}
        End If
        If ((allowMaster And Not allowMasterVerbose)) Then
            hiddenList = {ACCESS_LEVEL.CLIENT_FACTORY}
        End If
        If Not IsNumeric(hide) Then
            hide = 0
        End If
        Return Not hiddenList.Contains(hide)
    End Function

#End Region

#Region "variables set/get"


    ''' <summary>
    ''' The timer is stopped while pending edits are committed and applied, then started again.
    ''' Write differs only in calling TALRATIX_write.
    ''' </summary>
    Private Sub ButtonApply_Click(sender As Object, e As EventArgs) Handles ButtonApply.Click
        Me.stopTimer()
        Me.commitParChanges()
        TALRATIX_apply(500)
        Me.startTimer()
    End Sub

    Private Sub ButtonWrite_Click(sender As Object, e As EventArgs) Handles ButtonWrite.Click
        Me.stopTimer()
        Me.commitParChanges()
        TALRATIX_write(500)
        Me.startTimer()
    End Sub

    ''' <summary>
    ''' Every visible row still painted editColor is written by simulating a click on its Set
    ''' column, which routes it to writePar. Hidden rows are skipped even if edited. mng_uiRefresh
    ''' reports progress, and the final call with Nothing resets it.
    ''' </summary>
    Public Sub commitParChanges()
        Dim sw As New Stopwatch()
        sw.Reset()
        sw.Start()
        Dim iRow As Integer = 0
        For Each row As Windows.Forms.DataGridViewRow In DataGridViewPar.Rows
            iRow = iRow + 1
            mng_uiRefresh(sw, iRow, DataGridViewPar.Rows.Count)

            If (Not row.Visible) Then
                Continue For
            End If
            If (row.DefaultCellStyle.BackColor = editColor) Then
                Dim cell As New Windows.Forms.DataGridViewCellEventArgs(ColumnSetVal.Index, row.Index)
                DataGridViewPar_CellClick(DataGridViewPar, cell)
            End If
        Next
        DataGridViewPar.CurrentCell = Nothing
        mng_uiRefresh(Nothing, 0, 100)
    End Sub


    ''' <summary>
    ''' A created handle means the form is already open, so it is only brought to the front.
    ''' </summary>
    Private Sub CalcoloSpeedFactorToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CalcoloSpeedFactorToolStripMenuItem.Click
        If (SpeedFactor.IsHandleCreated) Then
            SpeedFactor.BringToFront()
        Else
            SpeedFactor.Show()
        End If
    End Sub

#Region "PAR"

    ''' <summary>
    ''' Header clicks (row -1) are ignored. Get and Set columns read or write the row. A Value
    ''' button cell whose Tag is {Delegate, state} calls the delegate with the state and the row,
    ''' then stores the result as the new state. Any other column shows the row's help page when the
    ''' help browser is visible.
    ''' </summary>
    Private Sub DataGridViewPar_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewPar.CellClick
        Try
            If (e.RowIndex < 0) Then
                Return
            End If
            Dim row As DataGridViewRow = sender.rows(e.RowIndex)
            If (e.ColumnIndex = ColumnGetVal.Index) Then
                readPar(row)
            ElseIf (e.ColumnIndex = ColumnSetVal.Index) Then
                writePar(row)
            ElseIf (e.ColumnIndex = ColumnValue.Index) Then
                Dim cella As Object = sender.rows(e.RowIndex).cells(e.ColumnIndex)
                If ((TypeOf (cella) Is DataGridViewButtonCell) AndAlso
                    (TypeOf (cella.tag) Is Object()) AndAlso
                      (TypeOf (cella.tag(0)) Is [Delegate])) Then
                    cella.Tag(1) = cella.tag(0).DynamicInvoke(cella.Tag(1), sender.rows(e.RowIndex))
                End If
            Else
                If (WebBrowserParHelp.Visible) Then
                    Dim helpPage As Object = row.Cells(ColumnHelp.Index).Value
                    If (Not IsNothing(helpPage) AndAlso helpPage.Length > 0) Then
                        WebBrowserParHelp.Navigate(Application.StartupPath & "/Manual_" & [Language].lingua & "\help\" & helpPage)
                    End If
                End If
            End If
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Parses the address cell as hexadecimal; "1A" gives 26.
    ''' </summary>
    Public Function addrFromRow(row As Object) As UInt32
        Return Convert.ToUInt32(row.Cells(ColumnAddr.Index).Value, 16)
    End Function

    Public Function comCmdFromRow(row As Object) As KeyValuePair(Of String, String)
        Return getVarType(row.Cells(ColumnVarType.Index).Value)
    End Function

    ''' <summary>
    ''' A numeric result is divided by the row multiplier and then offset before display. A
    ''' successful read restores the default colours, so commitParChanges will not write the row
    ''' again. Any failure shows "?" in error colours.
    ''' </summary>
    Public Sub readPar(row As Object)
        Try
            Dim myPar As String = readValue(addrFromRow(row), row.cells(ColumnType.Index).value, row.cells(ColumnTypeExtra.Index).value, comCmdFromRow(row))
            ' readValue gives "-1" for a failed read, which the Catch below shows.
            If myPar = "-1" Then Throw New InvalidOperationException("read failed")
            If (IsNumeric(myPar)) Then
                myPar = dividiPerMoltiplicatore(myPar, getMultiplier(row.cells(ColumnMultiplier.Index).value))
                myPar = applicaOffset(myPar, row)
            End If
            setParValue(row.Cells(ColumnValue.Index), myPar, row.Cells(ColumnTypeExtra.Index).Value)
            DataGridViewPar.Rows(row.Index).DefaultCellStyle.BackColor = defaultColor
            DataGridViewPar.Rows(row.Index).DefaultCellStyle.ForeColor = textColor
        Catch ex As Exception
            LabelParStatus.Text = [Language].mui.Get_String_From_Tag("TAG50", "Errore di lettura")
            setParValue(row.Cells(ColumnValue.Index), "?", "")
            DataGridViewPar.Rows(row.Index).DefaultCellStyle.BackColor = errorColor
            DataGridViewPar.Rows(row.Index).DefaultCellStyle.ForeColor = accentTextColor
        End Try
    End Sub

    ''' <summary>
    ''' Curves are separated by "-", segments by "~" and items by "&amp;". Only the first two
    ''' segments of a curve are divided by molt.ch; further segments are appended unchanged. A
    ''' non-numeric item becomes 0. Rounding to molt.precisione applies only when it is 0 or more.
    ''' </summary>
    Public Function dividiPerMoltiplicatore(ByVal value As String, ByVal molt As moltiplicatore)
        ' A plain number (a negative one too) is one value; "-" separates curves only.
        Dim stra As String() = If(IsNumeric(value), {value}, value.Split("-"))
        Dim ris As String = ""
        For i = 0 To stra.Length - 1
            Dim strb() As String = stra(i).Split("~")
            Dim strc As String = ""
            ' Example with ch 10 and precisione 0: "10&20~30&40~50-60". The first curve gives
            ' "1&2~3&4" plus the untouched "~50", then "-". The second curve's "6" is appended
            ' after "~", so the text reads "...~50-~6-".
            Dim counter As Integer = If(strb.Length > 1, 1, strb.Length - 1)
            For k = 0 To counter
                Dim strd() As String = strb(k).Split("&")
                strc = ""
                For Each set_item In strd
                    Dim lValue As Decimal = 0
                    If (IsNumeric(set_item)) Then
                        lValue = CDec(set_item) / molt.ch
                        If (molt.precisione >= 0) Then
                            lValue = lValue.ToString("0.00000000")
                            lValue = Math.Round(lValue, molt.precisione)
                        End If
                        ' A value that is one numeric item alone returns at once as a Decimal.
                        If (strd.Length <= 1 AndAlso strb.Length <= 1 AndAlso stra.Length <= 1) Then
                            Return lValue
                        End If
                    End If
                    strc += lValue & "&"
                Next
                If (strc.Length > 0) Then
                    strc = strc.Substring(0, strc.Length - 1)
                End If
                ris &= IIf(ris.Length > 0, "~", "") & strc
            Next
            Dim remaining As String = ""
            For j = 2 To strb.Length - 1
                remaining += "~" & strb(j)
            Next
            If (ris.Length > 0) Then
                ris = ris.Substring(0, ris.Length).Trim("~") + remaining + "-"
            End If
        Next
        ' Drops the trailing "-" and turns "-~" back into "-", so the example above returns
        ' "1&2~3&4~50-6".
        Return ris.Substring(0, ris.Length - 1).Replace("-~", "-")
    End Function


#End Region

#End Region

End Class
