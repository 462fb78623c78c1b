' Polls a connected device on a timer and builds the UI that shows its values and alarms. Each
' tick, while runTimer is set and a connection exists, it refreshes the bus status, checks alarms
' at most every three seconds through mng_alarm and, when the first tab is shown, reads one
' visible network variable through readNetVariables. appendVar registers each panel value in
' readIDs, the list the polling walks round-robin, while appendPar fills the parameter grid.
' craftValueContainer supplies the cloned control for each variable type, and startTimer/stopTimer
' set the flag the tick checks before its work and again before restarting.
Imports GCP
Imports System.Threading
Imports System.Net.Sockets
Imports TALRATIX.FunzioniVarie
Imports TALRATIX.CtrlCloneTst
Imports System.Security.Cryptography
Imports MetroFramework
Imports System.Net.NetworkInformation
Imports System.ComponentModel
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Drawing.Printing
Imports System.Runtime.CompilerServices
Imports FTP

Partial Public Class Form1
    Inherits MetroFramework.Forms.MetroForm

    Private Sub Timer_Tick(sender As Object, e As System.EventArgs) Handles Timer.Tick
        If Not runTimer Then Exit Sub

        ' The timer is stopped for the whole tick so a slow device read cannot cause overlapping
        ' ticks; it is restarted only in the Finally below.
        sender.stop()
        If Not xConnected Then

            LabelTimer.Text = Language.mui.Get_String_From_Tag("TAG163", "Disconnesso")
            ' Clearing runTimer here means the timer, already stopped above, is not restarted, so
            ' polling ends once the connection is gone until startTimer is called again.
            runTimer = False

        Else

            Try

                ' When a local file is set, no device is polled and the tick does nothing except
                ' restart the timer.
                If TALRATIX_LOCAL_FILE.Length > 0 Then
                    'nop
                Else

                    LabelBusStatus.Text = getBusStatus()
                    ' The bus label is shown only when the status text differs from exactly "BUS
                    ' OK".
                    LabelBusStatus.Visible = Not LabelBusStatus.Text = "BUS OK"

                    ' Alarms are throttled to one check every three seconds, while variables are
                    ' read on every tick.
                    If alarmChecksw.ElapsedMilliseconds > 3000 Then
                        mng_alarm()
                        alarmChecksw.Restart()
                    End If

                    If TabPage1.Visible Then
                        readNetVariables()
                    End If

                    If connsw.IsRunning Then
                        LabelTimer.Text = Language.mui.Get_String_From_Tag("TAG162", "Connesso al dispositivo da") + " " + connsw.Elapsed.ToString("hh\:mm\:ss")
                    End If

                End If

            Catch ex As Exception

                AggiornaLog(ex)

            Finally

                ' The timer restarts only if runTimer is still set after the work, so a stopTimer
                ' call or a cleared flag during the tick leaves it stopped.
                If runTimer Then sender.start()

            End Try

        End If

    End Sub

    ''' <summary>
    ''' Builds the active-alarm text from device status words and shows the alarm panel; any read
    ''' error triggers a single warning box and a disconnect.
    ''' </summary>
    Public Sub mng_alarm()
        Try

            Dim sSep As String = "  -  "
            Dim sAlarmActive As String = ""
            Dim sAlarmDEActive As String = ""
            Dim cc As TALRATIX_CAN_COMM.TALRATIX_MSG_RESULT
            Dim summaryFlag As Integer
            Dim b As Boolean
            Dim sTrace As String
            Dim bErr As Boolean = False
            Dim valore As Integer

            ' USB returns at once, so in the branch below only CANCOM reaches the R00 query.
            If commMode = COMM_CHANNEL.USB Then Exit Sub

            If commMode = COMM_CHANNEL.USB Or commMode = COMM_CHANNEL.CANCOM Then

                sTrace = at.RDW_Command("R00")
                ' The R00 reply is taken as valid only when it contains a "|"; otherwise it counts
                ' as a communication error.
                If sTrace.Contains("|") Then

                Else
                    bErr = True
                End If


            Else

                cc = TALRATIX_getVal(allarme_active.Address)
                If cc.Errore Then bErr = True
                valore = cc.Valore
                ' Bit 15 of the first status word is the summary flag that alone decides whether
                ' the alarm panel is shown.
                summaryFlag = (valore >> 15) And 1
                b = summaryFlag And 1
                LabelActiveAlarm.Text = ""

                ' Bits 14 down to 0 each map to alarmMatrix at the same index; for each set bit,
                ' the value at that entry's address is read to fill in its text.
                For i As Integer = 14 To 0 Step -1

                    b = (valore >> i) And 1
                    If b Then

                        cc = TALRATIX_getVal(alarmMatrix(i).Address)
                        If cc.Errore Then bErr = True
                        ' Once any read has failed, bErr stays set, so no further alarm texts are
                        ' appended during this call.
                        If Not bErr Then

                            ' Name is either a string array indexed by the read value or a
                            ' template whose "~" is replaced by the value; for example, a template
                            ' "Error ~" with value 3 gives "Error 3".
                            If TypeOf (alarmMatrix(i).Name) Is String() Then
                                LabelActiveAlarm.Text += alarmMatrix(i).Name(cc.Valore) & sSep
                            Else
                                LabelActiveAlarm.Text += alarmMatrix(i).Name.Replace("~", cc.Valore) & sSep
                            End If

                        End If

                    End If

                Next


                cc = TALRATIX_getVal(allarme_active2.Address)
                If cc.Errore Then bErr = True
                valore = cc.Valore
                ' Only bits 15 and 14 of the second status word are checked; 15 - i + 15 maps bit
                ' 15 to alarmMatrix(15) and bit 14 to alarmMatrix(16).
                For i As Integer = 15 To 14 Step -1

                    b = (valore >> i) And 1

                    If b Then

                        cc = TALRATIX_getVal(alarmMatrix(15 - i + 15).Address)
                        If cc.Errore Then bErr = True
                        If Not bErr Then

                            If TypeOf (alarmMatrix(15 - i + 15).Name) Is String() Then
                                LabelActiveAlarm.Text += alarmMatrix(15 - i + 15).Name(cc.Valore) & sSep
                            Else
                                LabelActiveAlarm.Text += alarmMatrix(15 - i + 15).Name.Replace("~", cc.Valore) & sSep
                            End If

                        End If

                    End If

                Next

                ' Removes the trailing separator; its length is 5, so the text is trimmed only
                ' when it holds more than a separator.
                If LabelActiveAlarm.Text.Length > 5 Then LabelActiveAlarm.Text = LabelActiveAlarm.Text.Substring(0, LabelActiveAlarm.Text.Length - sSep.Length)
                PanelAlarmActive.Visible = summaryFlag = 1

            End If

            ' bMngAlarmAlertOnce keeps the message box from repeating on later checks after the
            ' first error.
            If bErr And Not bMngAlarmAlertOnce Then
                MetroMessageBox.Show(Me, Language.mui.Get_String_From_Tag("TAG190", "Connessione persa"), Language.mui.Get_String_From_Tag("TAG163", "Disconnesso"), MessageBoxButtons.OK, MessageBoxIcon.Warning)
                bMngAlarmAlertOnce = True
                stop_connection()
            End If

        Catch ex As Exception

            AggiornaLog(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Reads at most one visible variable per call, resuming at read_cycle, which persists between
    ''' calls, so the visible variables are served in turn across ticks.
    ''' </summary>
    Public Sub readNetVariables()

        Try
            If readIDs.Count = 0 Then Exit Sub

            Dim queryList As New List(Of NetVariable)
            ' Works on a copy of readIDs, so the list used for indexing cannot change during the
            ' loop.
            queryList.AddRange(From x As NetVariable In readIDs)

            Dim finished As Boolean = False
            Dim count As Integer = 0
            Dim Value As String = "?"

            If Not sw.IsRunning Then sw.Start()

            ' The count limit stops the loop after one full pass when nothing is visible. For
            ' example, with four variables where only index 2 is visible and read_cycle = 0,
            ' indices 0 and 1 are marked indefinite, index 2 is read, and the next call starts at
            ' 3.
            While Not (finished = True) And (count < queryList.Count)
                count += 1
                ' read_cycle is used as an index before it is advanced, so it must be lower than
                ' the current list size.
                Dim c = queryList(read_cycle)

                'remove reference if the viewcontainer was removed
                If Not IsNothing(firstNetVar) Then
                    If Not firstNetVar.isVisible Then
                        firstNetVar = Nothing
                    End If
                End If

                'assign reference to checklist to exit the loop at the right time
                If IsNothing(firstNetVar) Then
                    firstNetVar = c
                    ' sw restarts each time the round reaches firstNetVar again, so it measures
                    ' the time since the current pass began.
                    sw.Reset()
                Else
                    If c.unique_id = firstNetVar.unique_id Then sw.Reset()
                End If

                'increment read check counter
                If read_cycle >= queryList.Count - 1 Then
                    read_cycle = 0
                    ' visibleNetVariables is reset on wrap-around and counts the visible variables
                    ' read during the current pass.
                    visibleNetVariables = 0
                Else
                    read_cycle += 1
                End If

                If c.isVisible Then
                    'if visible read variable
                    visibleNetVariables += 1
                    finished = True
                    Value = readValue(c.Address, c.Type, c.extra, c.sAtString)

                    ' readValue signals failure with "-1", which leaves the variable indefinite
                    ' instead of showing a value.
                    If Value <> "-1" Then
                        c.setValue(Value, False)
                    Else
                        c.setIndefinite()
                    End If

                    ' Short pause after each device read, before the tick continues.
                    Wait(5, False)
                Else
                    ' Hidden variables are not read; they are only marked indefinite so they show
                    ' no stale value.
                    c.setIndefinite()
                End If

            End While

        Catch ex As Exception

            AggiornaLog(ex)

        End Try

    End Sub

    Public Sub stopTimer()
        runTimer = False
        Timer.Stop()

    End Sub

    ''' <summary>
    ''' Returns the entered hex address as an integer, or -1 when the input is empty or cannot be
    ''' parsed; for example, "1A" gives 26.
    ''' </summary>
    Private Function promptAddress() As Integer

        Try
            Dim address As String = InputBox("Address (hex)", , -1)
            If address.Length = 0 Then Return -1
            ' The parsed UInt16 is stored back in the string and converted to Integer on return,
            ' so the result ranges from 0 to 65535.
            address = Convert.ToUInt16(address, 16)
            Return address
        Catch ex As Exception
            AggiornaLog(ex)
        End Try

        Return -1

    End Function
    Private Sub appendVar(address As UInt16, display_name As String, type As String, molt As String, hidden As String, xtra As String, um As String, help_link As String, offset As String, varType As KeyValuePair(Of String, String))
        Try

            ' A non-button, non-table entry with address 0 is a section heading, not a variable;
            ' it gets a bold label on its own line, with flow breaks before it (unless it is
            ' first) and after it.
            If type <> "button" And type <> "table" AndAlso Not address > 0 Then

                If FlowLayoutPanelVariabili.Controls.Count > 0 Then breakFlowLayout(FlowLayoutPanelVariabili)
                Dim titleLabel As New Label With {
                    .Text = display_name,
                    .TextAlign = ContentAlignment.BottomLeft,
                    .Font = New Font(Me.Font.FontFamily, 15, FontStyle.Bold),
                    .AutoSize = True,
                    .Margin = New Padding(0, 20, 0, 0),
                    .AutoEllipsis = True,
                    .Visible = parameterVisible(hidden)
                }
                FlowLayoutPanelVariabili.Controls.Add(titleLabel)
                breakFlowLayout(FlowLayoutPanelVariabili)
                Exit Sub

            End If

            Dim newItem As Control = Me.craftValueContainer(type)
            newItem.Visible = parameterVisible(hidden)
            Dim valueControl As Object = findControl(newItem, "_value", True)
            Dim removeButton As Button = findControl(newItem, "_remove", True)
            ' Each variable receives a unique id from uiCounter, which is then advanced for the
            ' next one.
            Dim localuicounter As Long = uiCounter
            uiCounter += 1

            If display_name.Length > 0 Then


                ' Names longer than 100 characters are cut to 90 plus "..."; the tooltip still
                ' shows the full name.
                If display_name.Length > 100 Then
                    newItem.Text = display_name.Substring(0, 90) & "..."
                Else
                    newItem.Text = display_name
                End If

                Dim tt As New ToolTip
                tt.SetToolTip(newItem, display_name)
                If um.Length > 0 Then newItem.Text &= " [" & um & "]"
            Else

                ' Without a name, the caption falls back to the hex address, and an empty
                ' display_name is passed to the NetVariable.
                newItem.Text = "Variabile di rete 0x" & Hex(address)
                display_name = ""

            End If

            newItem.Tag = address

            ' xtra holds "value=label" pairs separated by "&"; each pair adds one radio button
            ' named "<index>_value", and the whole flow panel becomes the value control.
            If type = "multibool" Or type = "inverse-multibool" Then

                Dim vv As String() = xtra.Split("&"c)
                Dim fp As FlowLayoutPanel = findControl(newItem, "FlowLayoutPanelBoolContainer", False)
                With fp

                    valueControl = fp
                    fp.Controls.Clear()
                    fp.AutoSize = True
                    For i As Integer = 0 To vv.Length - 1

                        Dim q As String() = vv(i).Split("="c)
                        ' Entries without "=" are skipped, but their index is still used, so the
                        ' numbers in the radio names can have gaps.
                        If q.Length < 2 Then Continue For

                        Dim rb As New RadioButton
                        With rb
                            .AutoSize = True
                            .Tag = "DONTLOAD"
                            .Text = q(1)
                            .Name = i & "_value"
                            .Margin = New Padding(0)
                            .Padding = New Padding(0)
                        End With
                        Dim p As New Panel
                        With p
                            .Tag = "DONTLOAD"
                            .Margin = New Padding(0)
                            .Padding = New Padding(0)
                            .AutoSize = True
                            .Height = rb.Height
                            .Controls.Add(rb)
                        End With
                        fp.Controls.Add(p)
                    Next

                End With

            End If

            ' A single-bit variable gets one radio button captioned with the display name, and
            ' that button, not the panel, becomes the value control.
            If type = "bool" Or type = "inverse-bool" Then

                Dim fp As FlowLayoutPanel = (findControl(newItem, "FlowLayoutPanelBoolContainer", False))
                With fp

                    Dim rb As New RadioButton
                    With rb
                        .AutoSize = True
                        .Tag = "DONTLOAD"
                        .Text = display_name
                        .Name = "rb_value"
                        .Margin = New Padding(0)
                        .Padding = New Padding(0)
                    End With
                    valueControl = rb
                    fp.Controls.Clear()
                    Dim p As New Panel
                    With p
                        .Tag = "DONTLOAD"
                        .Margin = New Padding(0)
                        .Padding = New Padding(0)
                        .Height = rb.Height
                        .Controls.Add(rb)
                    End With

                    fp.Controls.Add(p)

                End With

            End If

            ' Adding to readIDs is what makes readNetVariables poll this control; headings return
            ' earlier and are never registered.
            readIDs.Add(New NetVariable(localuicounter, display_name, address, valueControl, type, molt, xtra, offset, varType))
            If Not IsNothing(removeButton) Then AddHandler removeButton.Click, AddressOf newItem_Click

            FlowLayoutPanelVariabili.Controls.Add(newItem)

            If type = "button" Then

                Dim hb As Button = newItem
                hb.Text = ""
                hb.FlatAppearance.BorderSize = 0
                Dim tokens As String() = xtra.Split("&") '& es. 0x0086=0&0x0086=1 (notare l'assenza dello spazio in coda cosi da eliminare la necessita di un trim
                ' A button with no xtra sends a pulse and ends its row; one with tokens uses
                ' manageButtonClick, showing its name as text or, with no name, the command image.
                If xtra = "" Then
                    AddHandler hb.Click, AddressOf sendPulse
                    Me.FlowLayoutPanelVariabili.SetFlowBreak(newItem, True)

                Else

                    If display_name.Length > 0 Then
                        hb.BackgroundImage = Nothing
                        hb.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowOnly
                        hb.FlatAppearance.BorderSize = 1
                        hb.AutoSize = True
                        hb.Text = display_name
                    Else
                        hb.BackgroundImage = My.Resources.comand
                    End If

                    AddHandler hb.Click, AddressOf manageButtonClick
                End If

            ElseIf type = "table" Then

            End If

        Catch ex As Exception
            AggiornaLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one parameter-grid row; address 0 makes a bold, colored heading row, and any other
    ''' address gets a value cell whose kind depends on type.
    ''' </summary>
    Public Sub appendPar(address As UInt32, display_name As String, type As String, molt As String, hidden As String, xtra As String, um As String, help_link As String, offset As String, notes As String, varType As String)

        Try

            DataGridViewPar.Rows.Add()
            With DataGridViewPar.Rows(DataGridViewPar.Rows.Count - 1)
                .Cells(Me.ColumnDescription.Index).Value = display_name
                .Visible = parameterVisible(hidden)
                .Cells(ColumnHelp.Index).Value = help_link
            End With

            If address <> 0 Then

                With DataGridViewPar.Rows(DataGridViewPar.Rows.Count - 1)

                    .Cells(ColumnAddr.Index).Value = Hex(address)
                    .Cells(Me.ColumnValue.Index).Value = "?"
                    .Cells(ColumnMultiplier.Index).Value = molt
                    .Cells(ColumnGetVal.Index).Value = "GET"
                    .Cells(ColumnSetVal.Index).Value = "SET"
                    .Cells(ColumnHidden.Index).Value = hidden
                    .Cells(ColumnUM.Index).Value = um
                    .Cells(ColumnTypeExtra.Index).Value = xtra
                    .Cells(ColumnType.Index).Value = type
                    .Cells(ColumnOffset.Index).Value = offset
                    .Cells(ColumnNotes.Index).Value = notes
                    .Cells(ColumnVarType.Index).Value = varType

                End With

                If type = "bool" Or type = "inverse-bool" Then

                    Dim rowCheckBox As New DataGridViewCheckBoxCell
                    rowCheckBox.ThreeState = True
                    DataGridViewPar.Item(ColumnValue.Index, DataGridViewPar.Rows.Count - 1) = rowCheckBox
                    ' The tri-state checkbox starts indeterminate, meaning the device value has
                    ' not been read yet.
                    rowCheckBox.Value = CheckState.Indeterminate

                ElseIf type = "combo" Then

                    Dim rowCombo As New DataGridViewComboBoxCell
                    rowCombo.FlatStyle = FlatStyle.Flat
                    ' Only the label after "=" in each "&"-separated pair goes into the combo, so
                    ' every pair must contain "=".
                    For Each kv As String In xtra.Split("&"c)

                        Dim q As String() = kv.Split("="c)
                        rowCombo.Items.Add(q(1))

                    Next
                    DataGridViewPar.Item(ColumnValue.Index, DataGridViewPar.Rows.Count - 1) = rowCombo
                    rowCombo.DropDownWidth = FunzioniVarie.getMaxDropdownWidth(rowCombo)
                    rowCombo.Value = Nothing

                ElseIf type = "curve" Then

                    Dim rowButton As New DataGridViewButtonCell()
                    rowButton.Value = Language.mui.Get_String_From_Tag("TAG297", "Modifica")

                    ' Slot 0 of the cell Tag holds the curve-editing delegate; the other three
                    ' slots are left empty.
                    rowButton.Tag = New Object(3) {}
                    rowButton.Tag(0) = New Func(Of String, DataGridViewRow, String)(AddressOf editCurve) 'delegato chreato sulla funzione
                    DataGridViewPar.Item(ColumnValue.Index, DataGridViewPar.Rows.Count - 1) = rowButton

                Else

                    Dim rowTextbox As New DataGridViewTextBoxCell
                    DataGridViewPar.Item(ColumnValue.Index, DataGridViewPar.Rows.Count - 1) = rowTextbox
                    rowTextbox.Value = "?"
                    ' A "readonly" cell becomes editable once editEnabled is set; cells of every
                    ' other type stay editable.
                    rowTextbox.ReadOnly = type = "readonly" And Not editEnabled

                End If
                ' Mono's grid inserts a cell set through Item instead of replacing it: the old cell, now after it, goes.
                With DataGridViewPar.Rows(DataGridViewPar.Rows.Count - 1).Cells
                    If .Count > DataGridViewPar.ColumnCount Then .Remove(.Item(ColumnValue.Index + 1))
                End With

            Else

                With DataGridViewPar.Rows(DataGridViewPar.Rows.Count - 1)

                    .DefaultCellStyle.Font = New Font(Me.Font.FontFamily, Me.Font.Size + 2, FontStyle.Bold)
                    .DefaultCellStyle.BackColor = infoColor
                    .DefaultCellStyle.ForeColor = textColor
                    .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomCenter

                End With

            End If

        Catch ex As Exception
            AggiornaLog(ex)
        End Try

    End Sub

    Public Sub startTimer()
        runTimer = True
        Timer.Start()
    End Sub

    ''' <summary>
    ''' Maps a variable type to a cloned prototype: all four bool variants share one container,
    ''' button and table use ControlFactory clones, and unknown types get the generic value
    ''' container.
    ''' </summary>
    Public Function craftValueContainer(type As String) As Control

        Select Case type

            Case "prg" : Return clonePrototype(GroupBoxValuePrototype_prg)
            Case "bool", "multibool", "inverse-bool", "inverse-multibool" : Return clonePrototype(GroupBoxValuePrototype_bool)
            Case "button" : Return (ControlFactory.CloneCtrl(ButtonVarHelpPrototype))
            Case "table" : Return (ControlFactory.CloneCtrl(DatagridviewPrototype))
            Case Else : Return clonePrototype(GroupBoxValuePrototype)

        End Select

    End Function

End Class
