' Manages the stored configuration slots. Each entry of SlotUtils.saveSlots is an encrypted text.
' Its first line is a header "name|LEFUID|type", and each further line is a group
' "name$variables$parameters$tag$models", where variables and parameters are "#"-separated rows of
' "|"-separated fields. ButtonLoadData_Click decrypts every entry into macchine and lists the slot
' names; selecting a slot fills gruppi, the tag tree and the associated-models map, and selecting
' a group fills both grids through caricaGruppo. ButtonSave_Click rebuilds the header, every group
' in gruppi and the model pattern into one text, encrypts it, writes all slots and reloads. A
' second tab edits the stored strings directly.
Imports System.Collections.Specialized
Imports System.Configuration
Imports System.IO

Public Class Slot_manager
    ''' <summary>
    ''' Decrypted lines of each slot in saveSlots order, so position s here, item s of ListBoxSlots
    ''' and storage entry s refer to the same slot.
    ''' </summary>
    Dim macchine As List(Of String()) = New List(Of String())
    ''' <summary>
    ''' Split group lines of the selected slot in display order; entry i matches ListBoxGroups item
    ''' i. Reordering, removal and tag edits change only this list until ButtonSave_Click rewrites
    ''' the slot from it.
    ''' </summary>
    Dim gruppi As List(Of String()) = New List(Of String())
    Dim modelli As List(Of String()) = New List(Of String())
    ''' <summary>
    ''' Associated models keyed by group tag; read from the fifth "$" field of the slot's first
    ''' group line and written back there by ButtonSave_Click.
    ''' </summary>
    Dim modelliAssociati As Dictionary(Of String, List(Of String)) = New Dictionary(Of String, List(Of String))

    ''' <summary>
    ''' After confirmation every slot is removed and the empty collection is persisted before the
    ''' list is rebuilt.
    ''' </summary>
    Private Sub ButtonResetSlots_Click(sender As Object, e As EventArgs) Handles ButtonResetSlots.Click
        If (MsgBox("ATTENZIONE!" & vbCrLf & "Tutte le slot di configurazione verranno eliminate, continuare?", vbYesNo) = MsgBoxResult.Yes) Then
            SlotUtils.saveSlots.Clear()
            SlotUtils.writeSlotsToDB()
            ' Called directly: PerformClick does nothing while ButtonLoadData's tab is hidden.
            ButtonLoadData_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The slot list is filled on first display by running the load handler.
    ''' </summary>
    Private Sub Slot_manager_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ButtonLoadData.PerformClick()
    End Sub

    ''' <summary>
    ''' Rebuilds the slot list from storage and empties the group list, tree and grids, so no stale
    ''' group stays shown after any change that reloads. On an exception the error is logged and the
    ''' slots read so far stay listed.
    ''' </summary>
    Private Sub ButtonLoadData_Click(sender As Object, e As EventArgs) Handles ButtonLoadData.Click
        Try
            macchine.Clear()
            modelliAssociati.Clear()
            ListBoxSlots.Items.Clear()
            TreeView1.Nodes.Clear()
            ListBoxGroups.Items.Clear()
            DataGridViewPar.Rows.Clear()
            DataGridViewVar.Rows.Clear()
            For s As Integer = 0 To SlotUtils.saveSlots.Count - 1
                Dim lines As String() = FunzioniVarie.splitLines(defines.crp.DecryptData(SlotUtils.saveSlots(s)))
                ' Entries that decrypt to fewer than two lines, a header without groups, are
                ' listed too, so that a list index is always a saveSlots index.
                Dim macchinaName As String = lines(0).Split("|")(0)
                'Aggiungo l'oggetto allo storage e alla listbox
                macchine.Add(lines)
                ListBoxSlots.Items.Add(macchinaName)
            Next
        Catch ex As Exception
            FunzioniVarie.AggiornaLog(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Returns "GLOBAL" whatever name is passed.
    ''' </summary>
    Private Function getGroupTag(name As String)
        Return "GLOBAL"
    End Function

    ''' <summary>
    ''' Parses the model pattern held in slot(1) into modelliAssociati, expecting at least five "$"
    ''' fields on that line. Example: "cab:m1,m2;door:" adds m1 and m2 under "cab" and nothing for
    ''' "door".
    ''' </summary>
    Private Sub loadModelliAssociati(slot)

        Dim modelliAssociatiStr As String = slot(1).Split("$")(4)

        'Modelli associati
        Dim modelliAssociatiAR = modelliAssociatiStr.Split(";")
        'carico la lista dei modelli associati
        For i As Integer = 0 To modelliAssociatiAR.Length - 1
            Dim tagModello As String = modelliAssociatiAR(i).Split(":")(0)
            ' An entry without ":" names a tag with no models and adds nothing, so that tag gets
            ' no dictionary entry.
            If modelliAssociatiAR(i).Split(":").Length > 1 Then
                Dim arrayModelliAssociati = modelliAssociatiAR(i).Split(":")(1).Split(",")
                'carico la lista dei modelli associati
                For j As Integer = 0 To arrayModelliAssociati.Length - 1
                    ' An empty piece comes from "tag:" or a trailing comma and is dropped.
                    If arrayModelliAssociati(j) = "" Then
                        Continue For
                    End If

                    addModelloAssociato(tagModello, arrayModelliAssociati(j))
                Next

            End If
        Next
    End Sub

    ''' <summary>
    ''' Colours each root tag node green when its tag has at least one associated model and white
    ''' otherwise. Root text is the tag in upper case, so it is lowered to reach the dictionary key.
    ''' </summary>
    Private Sub coloraVerdi()
        For i As Integer = 0 To TreeView1.Nodes.Count - 1

            If TreeView1.Nodes(i).Level = 0 Then

                Dim countModelliAssociati As Integer = 0
                If (modelliAssociati.ContainsKey(TreeView1.Nodes(i).Text.ToLower)) Then
                    countModelliAssociati = modelliAssociati(TreeView1.Nodes(i).Text.ToLower).Count
                End If


                If countModelliAssociati > 0 Then
                    TreeView1.Nodes(i).BackColor = Color.Green
                Else
                    TreeView1.Nodes(i).BackColor = Color.White
                End If
            End If
        Next
    End Sub


    ''' <summary>
    ''' Fills the group list, gruppi and the tag tree for the selected slot. The model map is
    ''' cleared before the early return, so deselecting a slot leaves it empty.
    ''' </summary>
    Private Sub ListBoxSlots_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBoxSlots.SelectedIndexChanged
        Dim nMaxInGlobal As Integer = 0
        modelliAssociati.Clear()
        If ListBoxSlots.SelectedIndex < 0 Then Return 'Not select anything
        ListBoxGroups.Items.Clear()
        gruppi.Clear()
        TreeView1.Nodes.Clear()

        ' Models are read from the freshly decrypted stored text, while groups come from macchine
        ' below. A tag edit held only in macchine therefore shows in the tree while the map still
        ' reflects what was last saved.
        Dim lines As String() = FunzioniVarie.splitLines(defines.crp.DecryptData(SlotUtils.saveSlots(Me.ListBoxSlots.SelectedIndex)))

        ' Only the first group line carries the model pattern; a slot without groups, or with
        ' fewer than five fields on that line, leaves the map empty.
        If (lines.Length > 1 AndAlso lines(1).Split("$").Length > 4) Then
            Dim modelliAssociatiStr = lines(1).Split("$")(4)
            'Modelli associati
            Dim modelliAssociatiAR = modelliAssociatiStr.Split(";")
            'carico la lista dei modelli associati
            For i As Integer = 0 To modelliAssociatiAR.Length - 1
                Dim tagModello As String = modelliAssociatiAR(i).Split(":")(0)
                If modelliAssociatiAR(i).Split(":").Length > 1 Then
                    Dim arrayModelliAssociati = modelliAssociatiAR(i).Split(":")(1).Split(",")
                    'carico la lista dei modelli associati
                    For j = 0 To arrayModelliAssociati.Length - 1
                        If arrayModelliAssociati(j) = "" Then
                            Continue For
                        End If

                        addModelloAssociato(tagModello, arrayModelliAssociati(j))
                    Next
                End If
            Next
        End If


        Dim slot = macchine(Me.ListBoxSlots.SelectedIndex)
        Dim intestazione = slot(0).Split("|")
        Dim type As Integer = 0
        ' Header "Truck" alone gives LEFUID "0" and type 0; "Truck|5|1" gives "5" and type 1,
        ' which falls back to 0 when the combo holds a single item.
        TextBoxLEFUID.Text = "0"
        If (intestazione.Length > 1) Then
            TextBoxLEFUID.Text = intestazione(1)
        End If
        If (intestazione.Length > 2) Then
            type = intestazione(2)
        End If
        If (type >= ComboBoxLEFType.Items.Count) Then
            type = 0
        End If
        ' Setting the index raises ComboBoxLEFType_SelectedIndexChanged, which shows or hides the
        ' type columns.
        ComboBoxLEFType.SelectedIndex = type
        For i As Integer = 1 To slot.Count - 1
            Dim gruppo As String() = slot(i).Split("$")
            ' Lines with fewer than three "$" fields are left out of both gruppi and the list,
            ' which keeps the two aligned.
            If gruppo.Length < 3 Then Continue For
            ListBoxGroups.Items.Add(gruppo(0))
            Dim nomeGruppo As String = gruppo(0)
            Dim tagGruppo As String = "global"
            If (gruppo.Length > 3) Then
                tagGruppo = gruppo(3)
            End If
            ' Roots are keyed by the tag as written and labelled in upper case; "A$v$p$cab" and
            ' "B$v$p" give root CAB holding A and root GLOBAL holding B.
            If TreeView1.Nodes.Find(tagGruppo, False).Length() = 0 Then
                TreeView1.Nodes.Add(tagGruppo, tagGruppo.ToUpper)
            End If
            TreeView1.Nodes.Find(tagGruppo, False)(0).Nodes.Add(nomeGruppo)
            If tagGruppo = "global" Then
                nMaxInGlobal = nMaxInGlobal + 1
            End If
            ' The first box counts groups tagged "global"; the second counts every line after the
            ' header, including lines skipped above.
            TextboxNInGlobal.Text = nMaxInGlobal
            TextBoxNGRUPPI.Text = slot.Count - 1
            gruppi.Add(gruppo)
        Next
        coloraVerdi()
    End Sub

    ''' <summary>
    ''' Selection goes by text, so clicking a node loads the grids only when a list item equals its
    ''' label.
    ''' </summary>
    Private Sub TreeView1_SelectedIndexChanged(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterSelect


        ListBoxGroups.SelectedItem = e.Node.Text
        If ListBoxGroups.SelectedIndex < 0 Then Return 'Not select anything
        caricaGruppo(ListBoxGroups.SelectedIndex)

    End Sub

    ''' <summary>
    ''' Replaces any list for the tag with an empty one, adding the key if it is absent.
    ''' </summary>
    Public Sub resetModelliAssociati(tag As String)
        modelliAssociati(tag) = New List(Of String)
    End Sub

    ''' <summary>
    ''' Adds a model under a tag unless it is already there. For a missing key the indexer throws,
    ''' the catch adds an entry, and the fresh list created at the top is then stored over it.
    ''' Example: adding "m1" twice under "cab" leaves ["m1"].
    ''' </summary>
    Public Sub addModelloAssociato(tag As String, modello As String)
        'aggiungo moello associato con pattern veloce senza cercare se esiste 
        Dim listaModelli As List(Of String) = New List(Of String)
        Try
            listaModelli = modelliAssociati(tag)
        Catch ex As Exception
            modelliAssociati.Add(tag, New List(Of String))
        End Try
        If listaModelli.FindIndex(0, Function(s) s = modello) = -1 Then
            listaModelli.Add(modello)
        End If

        modelliAssociati(tag) = listaModelli
    End Sub

    ''' <summary>
    ''' Returns the stored list itself, so callers that change it change the map; a missing tag
    ''' yields a new empty list that is not stored.
    ''' </summary>
    Public Function getModelliAssociati(tag As String)
        Dim listaModelli As List(Of String) = New List(Of String)
        Try
            listaModelli = modelliAssociati(tag)
        Catch ex As Exception
            Return New List(Of String)
        End Try
        Return listaModelli
    End Function
    ''' <summary>
    ''' Fills the variable and parameter grids from gruppi(index). Field 1 holds variable rows and
    ''' field 2 parameter rows, each "#"-separated with "|"-separated cells. The type column is
    ''' stored as a combo index; this routine turns it into the combo item, and ButtonSave_Click
    ''' turns it back into its index.
    ''' </summary>
    Private Sub caricaGruppo(index As Integer)
        DataGridViewVar.Rows.Clear()
        DataGridViewPar.Rows.Clear()
        Dim group As String() = gruppi(index)

        'Carico la parte dedicata alla diagnosi
        Dim var As String() = group(1).Split("#")
        Dim i As Integer = 0
        Do While i < var.Length

            Dim fields = var(i).Split("|")
            ' The visibility reminder appears only to users with master, master-verbose or service
            ' rights, and only for rows that already have a fifth field.
            If fields.Length > 4 Then
                If fields(4) = "" And (Form1.allowMasterVerbose Or Form1.allowMaster Or Form1.allowService) Then
                    MsgBox(Language.mui.Get_String_From_Tag("TAG344", "Ricorda di settare la visibilita' per la variabile ") + fields(1) + " (" + group(0) + " )")
                End If
            End If
            ' Empty rows include the one after the final "#" that ButtonSave_Click writes:
            ' "a|b|#".Split("#") gives "a|b|" and "".
            If fields(0).Length = 0 Then
                i = i + 1
                Continue Do
            End If
            ' A row with fewer fields than columns gets the missing ones empty.
            If fields.Length < DataGridViewVar.Columns.Count Then ReDim Preserve fields(DataGridViewVar.Columns.Count - 1)

            ' Rows.Add places the new row before the grid's new-row placeholder, so the row just
            ' added sits at Count - 2.
            DataGridViewVar.Rows.Add()
            For j As Integer = 0 To DataGridViewVar.Columns.Count - 1

                If DataGridViewVar.Columns(j).HeaderText = "Tipo variabile" Then
                    If j >= fields.Length Then
                        'Se il campo non esiste lo aggiungo e poi controllo che il tipo sia esistente
                        FunzioniVarie.Add(Of String)(fields, 0)
                    End If

                    ' Example with three combo items: "2" shows item 2, while "7", "-1", text, or
                    ' a padded Nothing all show item 0.
                    If IsNumeric(fields(j)) = False Then
                        fields(j) = 0
                    Else
                        If fields(j) < 0 OrElse fields(j) >= TryCast(DataGridViewVar.Columns(j), DataGridViewComboBoxColumn).Items.Count Then
                            fields(j) = 0
                        End If
                    End If

                    DataGridViewVar.Rows(DataGridViewVar.Rows.Count - 2).Cells(j).Value =
                     TryCast(DataGridViewVar.Columns(j), DataGridViewComboBoxColumn).Items(CInt(fields(j)))

                Else

                    DataGridViewVar.Rows(DataGridViewVar.Rows.Count - 2).Cells(j).Value = fields(j)
                End If
            Next
            i = i + 1
        Loop

        'Carico la parte dedicata alla configurazione
        Dim par As String() = group(2).Split("#")
        For k As Integer = 0 To par.Length - 1
            Dim fields = par(k).Split("|")
            If fields(0).Length = 0 Then
                Continue For
            End If
            If fields.Length < DataGridViewPar.Columns.Count Then ReDim Preserve fields(DataGridViewPar.Columns.Count - 1)
            DataGridViewPar.Rows.Add()
            ' Padding leaves Nothing in missing fields, and Nothing = "" is True in VB, so a
            ' parameter row too short to have a fifth field also triggers the reminder. Unlike the
            ' variable reminder, this one shows whatever the user's rights.
            If fields(4) = "" Then
                MsgBox(Language.mui.Get_String_From_Tag("TAG343", "Ricorda di settare la visibilita' per il parametro ") + fields(1) + " (" + group(0) + " )")
            End If
            For j As Integer = 0 To DataGridViewPar.Columns.Count - 1

                If DataGridViewPar.Columns(j).HeaderText = "Tipo variabile" Then
                    If j >= fields.Length Then
                        'Se il campo non esiste lo aggiungo e poi controllo che il tipo sia esistente
                        FunzioniVarie.Add(Of String)(fields, 0)
                    End If

                    If IsNumeric(fields(j)) = False Then
                        fields(j) = 0
                    Else
                        If fields(j) < 0 OrElse fields(j) >= TryCast(DataGridViewPar.Columns(j), DataGridViewComboBoxColumn).Items.Count Then
                            fields(j) = 0
                        End If
                    End If

                    DataGridViewPar.Rows(DataGridViewPar.Rows.Count - 2).Cells(j).Value =
                     TryCast(DataGridViewPar.Columns(j), DataGridViewComboBoxColumn).Items(CInt(fields(j)))

                Else
                    DataGridViewPar.Rows(DataGridViewPar.Rows.Count - 2).Cells(j).Value = fields(j)
                End If

            Next
        Next

    End Sub

    Private Sub ListBoxGroups_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBoxGroups.SelectedIndexChanged
        If ListBoxGroups.SelectedIndex < 0 Then Return 'Not select anything
        caricaGruppo(ListBoxGroups.SelectedIndex)

    End Sub

    ''' <summary>
    ''' Rebuilds the whole slot text. The header comes from the list name, the LEFUID box and the
    ''' type combo, followed by one line per entry of gruppi, with the model pattern appended to the
    ''' first group line. Only the selected group takes its content from the grids; with no group
    ''' selected, every group is written back as loaded.
    ''' </summary>
    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click

        If ListBoxSlots.SelectedIndex < 0 Then
            MsgBox("Selezionare uno slot")
            Return
        End If

        'Converto i modelli associati in pattern

        Dim modelliAssociatiPattern As String = ""

        ' Builds "tag:m1,m2;tag2:" from each non-global root, keyed by the node Name, which is the
        ' tag as written; a tag with no models still yields "tag:".
        For i As Integer = 0 To TreeView1.Nodes.Count - 1
            Dim nodo As String = ""
            If TreeView1.Nodes(i).Level = 0 And TreeView1.Nodes(i).Text.ToLower() <> "global" Then
                nodo = TreeView1.Nodes(i).Name


                Dim listaModelli As List(Of String) = getModelliAssociati(nodo)
                Dim modelliAssociatitxt As String = String.Join(",", listaModelli)


                If modelliAssociatiPattern <> "" Then
                    modelliAssociatiPattern = modelliAssociatiPattern & ";"
                End If

                modelliAssociatiPattern = modelliAssociatiPattern & nodo & ":" & modelliAssociatitxt

            End If
        Next

        'Recupero la slot corrente   gruppi
        Dim indexSlot = ListBoxSlots.SelectedIndex

        'Recupero il gruppo corrente    
        Dim indexGroups = ListBoxGroups.SelectedIndex

        'Area gruppo corrente
        Dim groupstring As String = ""
        ' The selected group becomes "name$" plus variable rows plus "$" plus parameter rows. Each
        ' row is written as every cell followed by "|" and closed by "#", so cells a and b give
        ' "a|b|#". Rows with an empty first cell, the placeholder included, are dropped.
        If ListBoxGroups.SelectedIndex >= 0 Then
            groupstring = ListBoxGroups.SelectedItem.ToString() & "$"

            'Creo la seguenza di variabili
            For Each row As DataGridViewRow In DataGridViewVar.Rows
                If IsNothing(row.Cells(0).Value) OrElse (row.Cells(0).Value.ToString.Length = 0) Then
                    Continue For
                End If

                For Each cell As DataGridViewCell In row.Cells
                    Dim val_ As String = "0"

                    ' The type cell is saved as its position among the combo items, with an empty
                    ' cell first set to item 0, so caricaGruppo can map it back.
                    If DataGridViewVar.Columns(cell.ColumnIndex).HeaderText = "Tipo variabile" Then
                        If cell.Value Is Nothing Then
                            cell.Value = TryCast(DataGridViewVar.Columns(cell.ColumnIndex), DataGridViewComboBoxColumn).Items(0)
                        End If
                        val_ = TryCast(DataGridViewVar.Columns(cell.ColumnIndex), DataGridViewComboBoxColumn).Items.IndexOf(cell.Value)
                    Else
                        val_ = cell.Value
                    End If

                    groupstring = groupstring & val_ & "|"
                Next
                groupstring = groupstring & "#"
            Next

            groupstring = groupstring & "$"

            For Each row As DataGridViewRow In DataGridViewPar.Rows
                If IsNothing(row.Cells(0).Value) OrElse (row.Cells(0).Value.ToString.Length = 0) Then
                    Continue For
                End If

                For Each cell As DataGridViewCell In row.Cells
                    Dim val_ As String = "0"

                    If DataGridViewPar.Columns(cell.ColumnIndex).HeaderText = "Tipo variabile" Then
                        If cell.Value Is Nothing Then
                            cell.Value = TryCast(DataGridViewVar.Columns(cell.ColumnIndex), DataGridViewComboBoxColumn).Items(0)
                        End If
                        val_ = TryCast(DataGridViewPar.Columns(cell.ColumnIndex), DataGridViewComboBoxColumn).Items.IndexOf(cell.Value)
                    Else
                        val_ = cell.Value
                    End If

                    groupstring = groupstring & val_ & "|"
                Next
                groupstring = groupstring & "#"
            Next

        End If
        'End area gruppo corrente

        'Area intera slot
        Dim slot_ As String = ListBoxSlots.SelectedItem & "|" & TextBoxLEFUID.Text & "|" & ComboBoxLEFType.SelectedIndex & vbCrLf

        Dim [global] As Integer = 0
        Dim local As Integer = 0
        For i As Integer = 0 To gruppi.Count - 1
            Dim group_
            ' Grid content replaces the group only when a group is selected. Group 0 always gets
            ' the model pattern as its fifth field, rebuilt from the tree and the map.
            If i = ListBoxGroups.SelectedIndex And groupstring.Length > 0 Then
                Dim tagGruppo As String = "global"
                If gruppi(i).Length > 3 Then
                    tagGruppo = gruppi(i)(3)
                End If
                group_ = groupstring & "$" & tagGruppo
                If i = 0 Then
                    group_ &= "$" & modelliAssociatiPattern
                End If

            Else
                Dim tagGruppo = "global"
                If gruppi(i).Length > 3 Then
                    tagGruppo = gruppi(i)(3)
                End If
                ' Unselected groups are written from their first three fields plus the tag, so
                ' whatever followed the tag is replaced.
                group_ = gruppi(i)(0) & "$" & gruppi(i)(1) & "$" & gruppi(i)(2) & "$" & tagGruppo

                If i = 0 Then
                    group_ &= "$" & modelliAssociatiPattern
                End If
                If tagGruppo = "global" Then
                    [global] = [global] + 1
                End If
            End If
            local = local + 1
            slot_ &= group_ & vbCrLf
        Next

        'Salvo il risultati
        Try
            SlotUtils.saveSlots(ListBoxSlots.SelectedIndex) = " "
            SlotUtils.saveSlots(ListBoxSlots.SelectedIndex) = defines.crp.EncryptData(slot_)
            SlotUtils.writeSlotsToDB()
        Catch ex As Exception
            'Problem while saving
            Dim cfg As Configuration = ConfigurationManager.OpenExeConfiguration(ConfigurationUserLevel.PerUserRoamingAndLocal)


            ' When writing fails, the user configuration file is copied next to the executable as
            ' backup_user_<timestamp>.config, overwriting a same-named copy, and the user is asked
            ' to try again.
            File.Copy(cfg.FilePath, Path.Combine(Application.StartupPath, "backup_user_" & DateTime.Now.ToString("yyyyMMddHHmmss") & ".config"), True)
            MsgBox("Please, try again")
        End Try
        ' Reloading clears both selections; the indexes taken earlier reselect the slot and the
        ' group, each only if it is still in range.
        ButtonLoadData.PerformClick()
        'Riseleziono lo slot iniziale se ancora esiste
        If (ListBoxSlots.Items.Count > indexSlot) Then
            ListBoxSlots.SelectedIndex = indexSlot
        End If
        'Provo ad aspettare qualche decimo prima di risellezionare il gruppo
        FunzioniVarie.Wait(200, False)
        ' Reselecting the group reloads its grids from the freshly parsed gruppi.
        If (ListBoxGroups.Items.Count > indexGroups) Then
            ListBoxGroups.SelectedIndex = indexGroups
        End If
    End Sub

    ''' <summary>
    ''' Pastes tab-separated clipboard text into dgv from the first selected cell, one clipboard
    ''' line per row, and needs at least one selected cell. Example: selecting row 2, column 1 of a
    ''' three-column grid and pasting "a&lt;TAB&gt;b&lt;TAB&gt;c" puts a and b in columns 1 and 2
    ''' and drops c.
    ''' </summary>
    Public Sub PasteData(ByRef dgv As DataGridView)

        Dim myLines As String() =
            Clipboard.GetText().Split(Environment.NewLine)


        Dim myCells() As String
        Dim iRow As Integer
        Dim iCol As Integer

        iRow = dgv.SelectedCells(0).RowIndex
        Dim currentColumn = dgv.SelectedCells(0).ColumnIndex
        For r As Integer = 0 To myLines.Length - 1
            ' Empty lines, such as the one after a trailing newline, use up no grid row.
            If myLines(r) <> "" Then

                myCells = myLines(r).Split(vbTab)

                iCol = currentColumn
                For i As Integer = 0 To myCells.GetUpperBound(0)
                    If iCol > dgv.ColumnCount - 1 Then
                        Exit For
                    End If
                    ' Count - 2 is the last real row when the placeholder is present, so reaching
                    ' the placeholder adds a row first.
                    If iRow > dgv.Rows.Count - 2 Then
                        dgv.Rows.Add()
                    End If
                    dgv.Item(iCol, iRow).Value = myCells(i).TrimStart()
                    iCol = iCol + 1
                Next

                iRow = iRow + 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Ctrl+V in either grid pastes into that same grid.
    ''' </summary>
    Private Sub DataGridViewPar_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridViewPar.KeyDown
        If e.Control And e.KeyCode = Keys.V Then
            PasteData(DataGridViewPar)
        End If
    End Sub
    Private Sub DataGridViewVar_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridViewVar.KeyDown
        If e.Control And e.KeyCode = Keys.V Then
            PasteData(DataGridViewVar)
        End If
    End Sub
    ''' <summary>
    ''' Removes the group from gruppi and from the list, then saves. Removing the list item clears
    ''' the group selection, so the save writes every remaining group from gruppi rather than from
    ''' the grids.
    ''' </summary>
    Private Sub ButtonRemoveGroup_Click(sender As Object, e As EventArgs) Handles ButtonRemoveGroup.Click
        If ListBoxGroups.SelectedIndex < 0 Or gruppi.Count <= ListBoxGroups.SelectedIndex Then
            MsgBox("Selezionare un gruppo")
            Return
        End If
        Dim indexSlot = ListBoxSlots.SelectedIndex
        If (MsgBox("Eliminare il gruppo " & ListBoxGroups.SelectedItem & " in maniera definitiva?", vbYesNo) = MsgBoxResult.Yes) Then
            gruppi.RemoveAt(ListBoxGroups.SelectedIndex)
            ListBoxGroups.Items.Remove(ListBoxGroups.SelectedItem)
            ButtonSave.PerformClick()
            'Provo ad aspettare qualche sec prima di risellezionare lo slot
            FunzioniVarie.Wait(200, False)
            If (ListBoxSlots.Items.Count > indexSlot) Then
                ListBoxSlots.SelectedIndex = indexSlot
            End If
        End If
    End Sub

    ''' <summary>
    ''' Appends the group line "name$$" to the selected slot and stores it at once. The line has
    ''' empty variables and parameters and no tag, so it shows under GLOBAL. The suggested name
    ''' counts from the current groups: with two groups it offers "Gruppo 3".
    ''' </summary>
    Private Sub ButtonAddGroup_Click(sender As Object, e As EventArgs) Handles ButtonAddGroup.Click

        If (ListBoxSlots.SelectedIndex < 0) Then Return

        'Recupero la slot corrente   gruppi
        Dim indexSlot = -1

        Try

            If IsNothing(SlotUtils.saveSlots) Then
                SlotUtils.saveSlots = New StringCollection()
            End If
            Dim newGroupName As String
            Dim index = gruppi.Count - 1
            Dim tmp = InputBox("Inserire un nome per il nuovo gruppo", "", "Gruppo " & (index + 2))
            ' InputBox returns "" on cancel, and Return inside the Try leaves before the reload.
            If (tmp.Length = 0) Then
                Return
            End If
            newGroupName = tmp


            ' indexSlot holds the slot index, used to reselect the slot after the reload.
            indexSlot = ListBoxSlots.SelectedIndex
            newGroupName = newGroupName & "$$"

            'Inserisco il nuovo elemeno  
            SlotUtils.saveSlots(ListBoxSlots.SelectedIndex) = defines.crp.DecryptData(SlotUtils.saveSlots(ListBoxSlots.SelectedIndex)) & FunzioniVarie.newLineChar(SlotUtils.saveSlots(ListBoxSlots.SelectedIndex)) & newGroupName
            SlotUtils.saveSlots(ListBoxSlots.SelectedIndex) = defines.crp.EncryptData(SlotUtils.saveSlots(ListBoxSlots.SelectedIndex))
            SlotUtils.writeSlotsToDB()
        Catch ex As Exception
            FunzioniVarie.AggiornaLog(ex)
        End Try
        ButtonLoadData.PerformClick()


        'Provo ad aspettare qualche decimo prima di risellezionare lo slot
        If Not (indexSlot < 0) Then
            FunzioniVarie.Wait(200, False)
            If (ListBoxSlots.Items.Count > indexSlot) Then
                ListBoxSlots.SelectedIndex = indexSlot
            End If
        End If
    End Sub


    ''' <summary>
    ''' Deletes the entry from storage at once and reloads; later slots move up by one index.
    ''' </summary>
    Private Sub ButtonRemoveSlot_Click(sender As Object, e As EventArgs) Handles ButtonRemoveSlot.Click
        If ListBoxSlots.SelectedIndex < 0 Or SlotUtils.saveSlots.Count <= ListBoxSlots.SelectedIndex Then
            MsgBox("Selezionare una slot")
            Return
        End If

        If (MsgBox("Eliminare la slot " & ListBoxSlots.SelectedItem & " in maniera definitiva?", vbYesNo) = MsgBoxResult.Yes) Then
            SlotUtils.saveSlots.RemoveAt(ListBoxSlots.SelectedIndex)
            SlotUtils.writeSlotsToDB()
            ButtonLoadData.PerformClick()
        End If
    End Sub


    ''' <summary>
    ''' Form1.salvaSalvataggio(-1) creates the entry; the list reloads even after a failure.
    ''' </summary>
    Private Sub ButtonNewSlot_Click(sender As Object, e As EventArgs) Handles ButtonNewSlot.Click


        If (Not Form1.salvaSalvataggio(-1)) Then
            MsgBox("Errore")
        End If

        ButtonLoadData.PerformClick()
    End Sub

    ''' <summary>
    ''' Rewrites the header with the new name and the other header fields, copies the group lines
    ''' unchanged, then encrypts and stores. "Truck|5|1" renamed to "Van" becomes "Van|5|1", and a
    ''' bare "Truck" becomes "Van|0".
    ''' </summary>
    Private Sub ButtonRinominaSlot_Click(sender As Object, e As EventArgs) Handles ButtonRinominaSlot.Click
        If ListBoxSlots.SelectedIndex < 0 Or SlotUtils.saveSlots.Count <= ListBoxSlots.SelectedIndex Then
            Return
        End If

        Dim newval = InputBox("Inserire un nuovo nome per la slot " & ListBoxSlots.SelectedItem, "", ListBoxSlots.SelectedItem)
        If (newval.Length = 0) Then
            Return
        End If

        Dim lines As String() = FunzioniVarie.splitLines(defines.crp.DecryptData(SlotUtils.saveSlots(Me.ListBoxSlots.SelectedIndex)))
        Dim type As String = "0"
        Dim intestazione As String() = lines(0).Split("|")
        If (intestazione.Length >= 2) Then
            type = intestazione(1)
        End If
        ' The LEF type (third header field) is kept too.
        SlotUtils.saveSlots(ListBoxSlots.SelectedIndex) = newval & "|" & type & If(intestazione.Length > 2, "|" & intestazione(2), "")
        For i As Integer = 1 To lines.Length - 1
            Dim line As String = lines(i)
            SlotUtils.saveSlots(ListBoxSlots.SelectedIndex) = SlotUtils.saveSlots(ListBoxSlots.SelectedIndex) & FunzioniVarie.newLineChar(SlotUtils.saveSlots(ListBoxSlots.SelectedIndex)) & line
        Next

        SlotUtils.saveSlots(ListBoxSlots.SelectedIndex) = defines.crp.EncryptData(SlotUtils.saveSlots(ListBoxSlots.SelectedIndex))
        SlotUtils.writeSlotsToDB()
        ButtonLoadData.PerformClick()

    End Sub

    ''' <summary>
    ''' Returns the lowered label of the root above the selected node, which is the model-map key
    ''' for that tag; a node must be selected.
    ''' </summary>
    Public Function getCurrentGroupTag()
        Return TreeView1.SelectedNode.FullPath.Split("\")(0).ToLower

    End Function

    ''' <summary>
    ''' Gives the associated models of the selected node's root tag, or a new empty list when the
    ''' tag has none.
    ''' </summary>
    Public Function getCurrentAssociati()
        Return getModelliAssociati(TreeView1.SelectedNode.FullPath.Split("\")(0).ToLower)

    End Function

    ''' <summary>
    ''' On a root node, replaces the tag's models with the dialog's selection; the change stays in
    ''' the map until ButtonSave_Click writes it as the pattern. On a group node, asks for a new tag
    ''' and applies it to the selected group and to every group with the same name.
    ''' </summary>
    Private Sub ButtonRinominaTag_Click_1(sender As Object, e As EventArgs) Handles ButtonRinominaTag_.Click
        If TreeView1.SelectedNode Is Nothing Then
            MsgBox("select a node")
            Return
        End If

        If TreeView1.SelectedNode.Level = 0 Then
            'La riga selezionata è un Global, gestisco i modelli associati
            Dim Tag_ = TreeView1.SelectedNode.FullPath.Split("\")(0).ToLower

            Dim modAssociati As ManageAssociazioniMezzi = New ManageAssociazioniMezzi()
            modAssociati.ShowDialog()
            Dim listaModelli As List(Of String) = modAssociati.associati

            resetModelliAssociati(Tag_)
            For Each modello In listaModelli
                addModelloAssociato(Tag_, modello)
            Next
        Else

            If (ListBoxGroups.SelectedIndex < 0 Or gruppi.Count <= ListBoxGroups.SelectedIndex) Then
                Return
            End If

            Dim newTag = InputBox("Inserire un nuovo tag per sostituire:" & TreeView1.SelectedNode.FullPath.Split("\")(0), "", TreeView1.SelectedNode.FullPath.Split("\")(0))
            If (newTag.Length = 0) Then
                Return
            End If
            Dim indexGroups = ListBoxSlots.SelectedIndex
            If (gruppi(ListBoxGroups.SelectedIndex).Length < 4) Then
                ' Array.Resize works on a list element because VB copies the resized array back
                ' into the list after the ByRef call.
                Array.Resize(gruppi(ListBoxGroups.SelectedIndex), gruppi(ListBoxGroups.SelectedIndex).Length + 1)
            End If
            ' input below is this same array, so the lowercase assignment that follows overwrites
            ' the tag as typed.
            gruppi(ListBoxGroups.SelectedIndex)(3) = newTag

            Dim input = gruppi(ListBoxGroups.SelectedIndex)
            Dim s_ = defines.crp.DecryptData(SlotUtils.saveSlots(ListBoxSlots.SelectedIndex))

            Dim modelliAssociatiStringaRecuperata = input(3)
            Dim m_ = macchine(ListBoxSlots.SelectedIndex)

            input(3) = newTag.ToLower 'Setto il tag prima di tutto

            ' The selected group's line in macchine is rewritten, joined back with "$", and so are
            ' those of the groups with its name below. Storage is untouched until Salva.
            macchine(ListBoxSlots.SelectedIndex)(ListBoxGroups.SelectedIndex + 1) = String.Join("$", input)

            'per ogni gruppo che ha lo stesso nome aggiorno il tag
            For i As Integer = 0 To gruppi.Count - 1
                If gruppi(i)(0) = input(0) Then
                    If gruppi(i).Length < 4 Then Array.Resize(gruppi(i), 4)
                    gruppi(i)(3) = newTag.ToLower()
                    macchine(ListBoxSlots.SelectedIndex)(i + 1) = String.Join("$", gruppi(i))
                End If
            Next

            'Aggiorno gui
            Dim indexSlot = ListBoxSlots.SelectedIndex
            ' Setting -1 and then the old index forces SelectedIndexChanged to run again and
            ' rebuild the tree from the edited macchine.
            ListBoxSlots.SelectedIndex = -1
            ListBoxSlots.SelectedIndex = indexSlot
            TreeView1.Invalidate()
            FunzioniVarie.Wait(200, False)

        End If
    End Sub

    ''' <summary>
    ''' Renames by text replacement on the decrypted slot, so every group line that starts with the
    ''' old name followed by "$" changes. Example: "\r\nPorte$" becomes "\r\nDoors$". The header has
    ''' no line break before it and is never matched.
    ''' </summary>
    Private Sub ButtonRinominaGruppo_Click(sender As Object, e As EventArgs) Handles ButtonRinominaGruppo.Click
        If ListBoxGroups.SelectedIndex < 0 Or gruppi.Count <= ListBoxGroups.SelectedIndex Then
            Return
        End If

        Dim newval = InputBox("Inserire un nuovo nome per il gruppo " & ListBoxGroups.SelectedItem, "", ListBoxGroups.SelectedItem)
        If (newval.Length = 0) Then
            Return
        End If
        Dim indexSlot = ListBoxSlots.SelectedIndex
        Dim input = gruppi(ListBoxGroups.SelectedIndex)
        Dim s_ = defines.crp.DecryptData(SlotUtils.saveSlots(ListBoxSlots.SelectedIndex))
        Dim s2 As String = s_.Replace(vbCrLf & ListBoxGroups.SelectedItem & "$", vbCrLf & newval & "$")


        'Aggiorno db
        SlotUtils.saveSlots(ListBoxSlots.SelectedIndex) = defines.crp.EncryptData(s2)
        SlotUtils.writeSlotsToDB()

        'Aggiorno gui
        ButtonLoadData.PerformClick()
        'Provo ad aspettare qualche decimo prima di risellezionare lo slot
        FunzioniVarie.Wait(200, False)
        If (ListBoxSlots.Items.Count > indexSlot) Then

            ListBoxSlots.SelectedIndex = indexSlot

        End If
    End Sub

    ''' <summary>
    ''' Import is handled by Form1; the list reloads afterwards.
    ''' </summary>
    Private Sub ButtonImportSlot_Click(sender As Object, e As EventArgs) Handles ButtonImportSlot.Click
        Form1.importaSalvataggio()
        ButtonLoadData.PerformClick()
    End Sub

    Private Sub ButtonExportSlot_Click(sender As Object, e As EventArgs) Handles ButtonExportSlot.Click
        If ListBoxSlots.SelectedIndex < 0 Then
            MsgBox("Selezionare una slot")
            Return
        End If

        Form1.esportaSalvataggio(ListBoxSlots.SelectedIndex)

    End Sub

    ''' <summary>
    ''' The parameter grid's columns are cloned from the variable grid, so both share the layout and
    ''' the type combo that caricaGruppo and ButtonSave_Click index by column position. The master
    ''' note is kept encrypted in the settings, and a failed decryption shows an empty note.
    ''' </summary>
    Private Sub Slot_manager_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Traduco gli elementi
        FunzioniVarie.recursiveSearchMetroFrameworkEmptyTags(Me)
        Language.mui.Load_Traduzioni(Me, Language.lingua, Language.ShowTags)


        'Genero il datagrid per i parametri come dei diagnosi
        DataGridViewPar.Columns.Clear()
        ' Mono's grid fails sizing by content while columns are added (here at every opening), so
        ' the mode is set back once they are in.
        DataGridViewPar.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        For Each column As DataGridViewColumn In DataGridViewVar.Columns
            DataGridViewPar.Columns.Add(column.Clone)
        Next
        DataGridViewPar.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
        LabelTimerInterval.Text = Form1.io.Timer.Interval
        Try
            MetroTextBoxMasterNote.Text = defines.crp.DecryptData(My.Settings.masterNote)
        Catch
            MetroTextBoxMasterNote.Text = ""
        End Try

        ' The tag editing button is shown only with master-verbose rights.
        ButtonRinominaTag_.Visible = Form1.allowMasterVerbose
    End Sub
    Private Sub ButtonMoveGUP_Click(sender As Object, e As EventArgs) Handles ButtonMoveGUP.Click
        moveGroup(ListBoxGroups.SelectedIndex - 1)
    End Sub

    Private Sub ButtonMoveGDown_Click(sender As Object, e As EventArgs) Handles ButtonMoveGDown.Click
        moveGroup(ListBoxGroups.SelectedIndex + 1)
    End Sub

    ''' <summary>
    ''' Moves the selected group in gruppi and in the list together. Nothing is stored until the
    ''' next save writes the groups in the new order; the selection follows the group, so its grid
    ''' content is saved to the right line.
    ''' </summary>
    Sub moveGroup(ByVal newindex)
        If newindex >= 0 And newindex < ListBoxGroups.Items.Count And ListBoxSlots.SelectedIndex >= 0 And ListBoxGroups.SelectedIndex >= 0 Then
            Dim group = gruppi(ListBoxGroups.SelectedIndex)
            Dim nome = ListBoxGroups.SelectedItem

            If (newindex >= ListBoxGroups.Items.Count) Then Return
            gruppi.RemoveAt(ListBoxGroups.SelectedIndex)
            ListBoxGroups.Items.RemoveAt(ListBoxGroups.SelectedIndex)

            gruppi.Insert(newindex, group)
            ListBoxGroups.Items.Insert(newindex, nome)
            ListBoxGroups.SelectedIndex = newindex
        End If
    End Sub

    ''' <summary>
    ''' Unlike moveGroup, moves the entry in storage and writes at once, then reloads and selects it
    ''' at its new position.
    ''' </summary>
    Sub moveSlot(ByVal newindex)
        If newindex >= 0 And newindex < ListBoxSlots.Items.Count And ListBoxSlots.SelectedIndex >= 0 Then
            Dim slot = SlotUtils.saveSlots(ListBoxSlots.SelectedIndex)


            If (newindex >= SlotUtils.saveSlots.Count) Then
                Return
            End If
            SlotUtils.saveSlots.RemoveAt(ListBoxSlots.SelectedIndex)
            SlotUtils.saveSlots.Insert(newindex, slot)
            SlotUtils.writeSlotsToDB()

            ButtonLoadData.PerformClick()
            ListBoxSlots.SelectedIndex = newindex

        End If
    End Sub

    Private Sub ButtonMoveSUp_Click(sender As Object, e As EventArgs) Handles ButtonMoveSUp.Click
        moveSlot(ListBoxSlots.SelectedIndex - 1)

    End Sub

    Private Sub ButtonMoveSDown_Click(sender As Object, e As EventArgs) Handles ButtonMoveSDown.Click
        moveSlot(ListBoxSlots.SelectedIndex + 1)
    End Sub

    ''' <summary>
    ''' Shows each stored entry as it is kept, still encrypted, in its own box; empty entries are
    ''' skipped.
    ''' </summary>
    Private Sub ButtonCarica_Click(sender As Object, e As EventArgs) Handles ButtonCarica.Click
        FLP.Controls.Clear()
        Dim slotEnumerator As StringEnumerator = SlotUtils.saveSlots.GetEnumerator
        While slotEnumerator.MoveNext
            Dim slot = slotEnumerator.Current
            If slot = "" Then
                Continue While
            End If
            Dim TXR As New RichTextBox()
            TXR.Text = slot
            TXR.Width = 370
            FLP.Controls.Add(TXR)
        End While
    End Sub

    ''' <summary>
    ''' Encrypts each non-empty box in place; ButtonDecript_Click reverses this.
    ''' </summary>
    Private Sub ButtonConvert_Click(sender As Object, e As EventArgs) Handles ButtonCript.Click
        For i As Integer = 0 To FLP.Controls.Count - 1
            If FLP.Controls(i).Text = "" Then
                Continue For
            End If
            FLP.Controls(i).Text = defines.crp.EncryptData(FLP.Controls(i).Text)
        Next
    End Sub

    Private Sub ButtonDecript_Click(sender As Object, e As EventArgs) Handles ButtonDecript.Click
        For i As Integer = 0 To FLP.Controls.Count - 1
            If FLP.Controls(i).Text = "" Then
                Continue For
            End If
            FLP.Controls(i).Text = defines.crp.DecryptData(FLP.Controls(i).Text)
        Next
    End Sub

    ''' <summary>
    ''' Replaces the whole collection with the box texts exactly as shown and drops empty boxes. The
    ''' boxes must hold encrypted text, because the load handler decrypts every entry.
    ''' </summary>
    Private Sub ButtonSavesettings_Click(sender As Object, e As EventArgs) Handles ButtonSavesettings.Click
        SlotUtils.saveSlots.Clear()
        For i As Integer = 0 To FLP.Controls.Count - 1
            If FLP.Controls(i).Text = "" Then
                Continue For
            End If
            SlotUtils.saveSlots.Add(FLP.Controls(i).Text)
        Next
        SlotUtils.writeSlotsToDB()
    End Sub

    ''' <summary>
    ''' The raw-entry boxes are discarded when the form closes.
    ''' </summary>
    Private Sub Slot_manager_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        FLP.Controls.Clear()
    End Sub

    ''' <summary>
    ''' Accepts only a positive number, stores it in the settings and applies it to the timer at
    ''' once; the dialog title shows the current interval.
    ''' </summary>
    Private Sub ButtonTimerIntervalChange_Click(sender As Object, e As EventArgs) Handles ButtonTimerIntervalChange.Click

        Dim risposta As String = InputBox("", Form1.io.Timer.Interval, "")
        If IsNumeric(risposta) AndAlso CInt(risposta) > 0 Then
            My.Settings.ParTimerInterval = CInt(risposta)
            Form1.io.Timer.Interval = My.Settings.ParTimerInterval
        End If
    End Sub

    ''' <summary>
    ''' Stores the note encrypted and saves the settings.
    ''' </summary>
    Private Sub MetroButtonSaveMasterNote_Click(sender As Object, e As EventArgs) Handles MetroButtonSaveMasterNote.Click
        My.Settings.masterNote = defines.crp.EncryptData(MetroTextBoxMasterNote.Text)
        My.Settings.Save()
        MsgBox("Ok!")
    End Sub

    ''' <summary>
    ''' The type column is shown in both grids only while LEF type index 1 is selected.
    ''' </summary>
    Private Sub ComboBoxLEFType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxLEFType.SelectedIndexChanged

        Dim aggiornaColonne = Sub(dgv)
                                  For Each column As DataGridViewColumn In dgv.Columns
                                      If column.HeaderText = "Tipo variabile" Then
                                          column.Visible = sender.SelectedIndex = 1
                                      End If
                                  Next
                              End Sub
        aggiornaColonne(DataGridViewPar)
        aggiornaColonne(DataGridViewVar)

    End Sub
End Class
