Partial Public Class Form1
    Inherits MetroFramework.Forms.MetroForm

#Region "Slot di memoria"

    ''' <summary>
    ''' A slot entry of the menu: its sections fill the two lists and the entry is checked. The
    ''' variables and parameters of the slot shown before are dropped.
    ''' </summary>
    Public Sub loadSalvataggio(index As Integer, sender As Object, e As EventArgs)
        Try
            readIDs.Clear()
            FlowLayoutPanelVariabili.Controls.Clear()
            DataGridViewPar.Rows.Clear()
            If caricaSalvataggioMacchina(SlotUtils.saveSlots(index)) Then
                enableSlotActions(index)
            Else
                enableSlotActions()
            End If
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
    End Sub

    ''' <summary>The slot manager ("Gestisci"); the menu is rebuilt when it closes.</summary>
    Public Sub OpenSalvataggi()
        Slot_manager.ShowDialog()
        loadSalvataggi()
    End Sub

    ''' <summary>
    ''' The model name of the connected ECU, as readInfo shows it; empty when not connected over
    ''' CAN or when the model register cannot be read.
    ''' </summary>
    Public Function getModel() As String
        If Not xConnected Or atMode() Then Return ""
        Dim rx = TALRATIX_CAN_COMM.TALRATIX_getVal(modello.Address, Nothing, 5000)
        If rx.Errore OrElse rx.Valore < 0 OrElse rx.Valore >= Language.MODELLI.Length Then Return ""
        Return Language.MODELLI(rx.Valore)
    End Function

    Public Sub addModelloAssociato(tag As String, modello As String)
        If Not modelliAssociati.ContainsKey(tag) Then modelliAssociati.Add(tag, New List(Of String))
        If Not modelliAssociati(tag).Contains(modello) Then modelliAssociati(tag).Add(modello)
    End Sub

    ''' <summary>The models associated with a section tag; an unknown tag gives an empty list.</summary>
    Public Function getModelliAssociati(tag As String) As List(Of String)
        If modelliAssociati.ContainsKey(tag) Then Return modelliAssociati(tag)
        Return New List(Of String)
    End Function

    ''' <summary>
    ''' A picked section is loaded from its line in current_vpar_slots (the first line with that
    ''' section name) into the variables panel or the parameters grid, as the list is.
    ''' </summary>
    Private Sub ListBoxSection_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBoxVarSection.SelectedIndexChanged, ListBoxParSection.SelectedIndexChanged
        If sender.SelectedIndex < 0 Then Exit Sub
        For Each riga As String In current_vpar_slots
            If riga.Split("$")(0) = sender.SelectedItem.ToString Then
                caricaSalvataggio(riga, sender)
                Exit For
            End If
        Next
    End Sub

#End Region

#Region "Variabili: lettura, scrittura, comandi"

    ''' <summary>
    ''' The "Tipo variabile" index of a slot row as (AT type code, label), e.g. 2 gives ("08",
    ''' "x08 - Intero senza segno"). "N/A" (0), empty, out of range or not numeric give an empty pair.
    ''' </summary>
    Public Function getVarType(indice As Object) As KeyValuePair(Of String, String)
        Dim codici As String() = {"", "07", "08", "0A", "09", "0B", "08", "08"}
        Dim nomi As String() = {"N/A", "x07 - Byte", "x08 - Intero senza segno", "x0A - Intero con segno", "x09 - Decimale", "x0B - Stringa", "x08 - Intero senza segno (hex)", "x08 - Intero senza segno (MAC address)"}
        If Not IsNumeric(indice) OrElse CDec(indice) < 1 OrElse CDec(indice) >= codici.Length Then Return New KeyValuePair(Of String, String)
        Return New KeyValuePair(Of String, String)(codici(CInt(indice)), nomi(CInt(indice)))
    End Function

    ''' <summary>
    ''' Multiplier text ("10", "0,1", "0.1") into moltiplicatore: ch is the divisor of the raw value
    ''' and precisione the decimal places that 1 / ch gives (at most 8), e.g. "10" gives 1 and "0,1"
    ''' gives 0. Empty or not numeric text gives ch 1 with precisione -1 (unset).
    ''' </summary>
    Public Shared Function getMultiplier(testo As Object) As moltiplicatore
        Dim molt As New moltiplicatore With {.ch = 1, .precisione = -1}
        If IsNothing(testo) Then Return molt
        Dim s As String = formatSeparator(testo.ToString.Trim)
        If Not IsNumeric(s) OrElse CDec(s) = 0 Then Return molt
        molt.ch = CDec(s)
        Dim inverso As String = Math.Round(1D / molt.ch, 8).ToString("0.########", Globalization.CultureInfo.InvariantCulture)
        molt.precisione = If(inverso.Contains("."), inverso.Length - inverso.IndexOf(".") - 1, 0)
        Return molt
    End Function

    Private Function atMode() As Boolean
        Return commMode = COMM_CHANNEL.USB Or commMode = COMM_CHANNEL.CANCOM
    End Function

    ''' <summary>One register: over CAN (or the offline file) with TALRATIX_getVal, over USB and CANCOM
    ''' with the AT line "R" &amp; type code &amp; address; "-1" when the read fails.</summary>
    Private Function readRegister(address As Integer, varType As KeyValuePair(Of String, String)) As String
        If atMode() Then
            If IsNothing(varType.Key) Then Return "-1"
            Dim risposta As String = at.RDW_Command("", varType.Key, lettura:=True, indirizzo:=address)
            If risposta = "" Or risposta = "ERR" Then Return "-1"
            Return risposta
        End If
        Dim rx = TALRATIX_CAN_COMM.TALRATIX_getVal(address, varType)
        If rx.Errore Then Return "-1"
        Return rx.Valore
    End Function

    ''' <summary>
    ''' The value at an address as text, "-1" when the read fails. A curve spans consecutive
    ''' addresses: extra gives the point count of each curve joined by "&amp;" (e.g. "4&amp;4"), each
    ''' curve holds its X values then its Y values, and the result is the packed text that
    ''' dividiPerMoltiplicatore reads ("x&amp;x~y&amp;y-x&amp;x~y&amp;y").
    ''' </summary>
    Public Function readValue(address As Integer, type As String, extra As String, varType As KeyValuePair(Of String, String)) As String
        Try
            If type <> "curve" Then Return readRegister(address, varType)
            Dim curve As New List(Of String)
            For Each punti As String In extra.Split("&"c)
                Dim assi As New List(Of String)
                For asse As Integer = 0 To 1
                    Dim valori As New List(Of String)
                    For p As Integer = 1 To CInt(punti)
                        Dim v As String = readRegister(address, varType)
                        If v = "-1" Then Return "-1"
                        valori.Add(v)
                        address += 1
                    Next
                    assi.Add(String.Join("&", valori))
                Next
                curve.Add(String.Join("~", assi))
            Next
            Return String.Join("-", curve)
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return "-1"
    End Function

    ''' <summary>
    ''' Writes a raw value: over CAN with TALRATIX_setVal, over USB and CANCOM with the AT line
    ''' "W" &amp; type code &amp; address &amp; "=" &amp; value (reply "OK"). A curve (type "curve") takes
    ''' the packed text of readValue and writes each number to the next address, in the same order.
    ''' Returns False at the first failed write.
    ''' </summary>
    Public Function writeValue(address As Integer, value As String, type As String, varType As KeyValuePair(Of String, String)) As Boolean
        Try
            Dim valori As New List(Of String)
            If type = "curve" Then
                For Each curva As String In value.Split("-"c)
                    Dim campi As String() = curva.Split("~"c)
                    For asse As Integer = 0 To Math.Min(1, campi.Length - 1)
                        valori.AddRange(campi(asse).Split("&"c))
                    Next
                Next
            Else
                valori.Add(value)
            End If
            For Each v As String In valori
                If atMode() Then
                    If IsNothing(varType.Key) OrElse at.RDW_Command("", varType.Key, v, scrittura:=True, indirizzo:=address) <> "OK" Then Return False
                Else
                    If TALRATIX_CAN_COMM.TALRATIX_setVal(address, v, varType).Errore Then Return False
                End If
                address += 1
            Next
            Return True
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        Return False
    End Function

    ''' <summary>The variable row behind a command button: same address and, when the button shows
    ''' text, the same name.</summary>
    Private Function buttonVariable(hb As Control) As NetVariable
        Return readIDs.FirstOrDefault(Function(x) x.Type = "button" AndAlso x.Address = CInt(hb.Tag) AndAlso (hb.Text = "" OrElse x.Name = hb.Text))
    End Function

    Private Sub writeError()
        MetroFramework.MetroMessageBox.Show(Me, Language.mui.Get_String_From_Tag("TAG51", "Errore di scrittura"))
    End Sub

    ''' <summary>
    ''' A command button: its extra holds "address=value" tokens joined by "&amp;" (e.g.
    ''' "0x0086=0&amp;0x0086=1", hexadecimal address), written in order; a failed write stops the rest.
    ''' </summary>
    Public Sub manageButtonClick(sender As Object, e As EventArgs)
        Dim nv As NetVariable = buttonVariable(sender)
        If IsNothing(nv) Then Exit Sub
        stopTimer()
        Try
            For Each token As String In nv.extra.Split("&"c)
                Dim q As String() = token.Split("="c)
                If q.Length < 2 Then Continue For
                If Not writeValue(Convert.ToInt32(q(0).Trim, 16), q(1).Trim, "", nv.sAtString) Then
                    writeError()
                    Exit For
                End If
            Next
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        startTimer()
    End Sub

    ''' <summary>
    ''' A button without tokens sends a pulse to its address: 1, then 0 after 200 ms. With address 0
    ''' it is the section's manual button and opens the help pane as the prototype does.
    ''' </summary>
    Public Sub sendPulse(sender As Object, e As EventArgs)
        Dim address As Integer = CInt(sender.Tag)
        If address = 0 Then
            ButtonVarHelpPrototype_Click(sender, e)
            Exit Sub
        End If
        Dim nv As NetVariable = buttonVariable(sender)
        Dim varType As KeyValuePair(Of String, String) = If(IsNothing(nv), Nothing, nv.sAtString)
        stopTimer()
        If writeValue(address, "1", "", varType) Then
            Wait(200, False)
            If Not writeValue(address, "0", "", varType) Then writeError()
        Else
            writeError()
        End If
        startTimer()
    End Sub

    ''' <summary>The remove button of a variable box: the box leaves the panel and is no longer read.</summary>
    Public Sub newItem_Click(sender As Object, e As EventArgs)
        Dim box As Control = sender.Parent
        readIDs.RemoveAll(Function(x) Not IsNothing(x.getControl) AndAlso box.Contains(x.getControl))
        FlowLayoutPanelVariabili.Controls.Remove(box)
    End Sub

#End Region

End Class
