Partial Public Class Form1
    Inherits MetroFramework.Forms.MetroForm

#Region "Parametri: lettura, scrittura, curve"

    ''' <summary>Set while setParValue writes a cell, so that the change is not taken for an edit.</summary>
    Private parInScrittura As Boolean = False

    ''' <summary>The row's offset added to a scaled value; an empty or non-numeric offset adds nothing.</summary>
    Public Function applicaOffset(value As Object, row As Object) As String
        Dim offset As Object = row.Cells(ColumnOffset.Index).Value
        If Not IsNumeric(value) Or Not IsNumeric(offset) Then Return value
        Return CDec(value) + CDec(offset)
    End Function

    ''' <summary>
    ''' The raw register value of a shown value, undoing applicaOffset and dividiPerMoltiplicatore:
    ''' (value - offset) * multiplier, rounded to a whole number except for the decimal type ("09").
    ''' </summary>
    Public Function valoreGrezzo(value As Object, row As Object) As String
        Dim offset As Object = row.Cells(ColumnOffset.Index).Value
        Dim raw As Decimal = CDec(value) - If(IsNumeric(offset), CDec(offset), 0D)
        raw *= getMultiplier(row.Cells(ColumnMultiplier.Index).Value).ch
        If comCmdFromRow(row).Key = "09" Then Return raw.ToString()
        Return CLng(Math.Round(raw)).ToString()
    End Function

    ''' <summary>
    ''' Shows a read value in a value cell: a check box is checked for a value other than 0 (not
    ''' checked for inverse-bool) and indeterminate when the value is not a number; a combo shows the
    ''' label of the "value=label" pair of extra that matches; a curve button keeps the packed text
    ''' in Tag(1); any other cell shows the value.
    ''' </summary>
    Public Sub setParValue(cell As DataGridViewCell, value As Object, extra As String)
        parInScrittura = True
        Try
            If TypeOf cell Is DataGridViewCheckBoxCell Then
                If IsNumeric(value) Then
                    Dim acceso As Boolean = CDec(value) <> 0
                    If cell.OwningRow.Cells(ColumnType.Index).Value = "inverse-bool" Then acceso = Not acceso
                    cell.Value = If(acceso, CheckState.Checked, CheckState.Unchecked)
                Else
                    cell.Value = CheckState.Indeterminate
                End If
            ElseIf TypeOf cell Is DataGridViewComboBoxCell Then
                cell.Value = Nothing
                For Each kv As String In If(extra, "").Split("&"c)
                    Dim q As String() = kv.Split("="c)
                    If q.Length > 1 AndAlso (q(0) = CStr(value) OrElse (IsNumeric(q(0)) AndAlso IsNumeric(value) AndAlso CDec(q(0)) = CDec(value))) Then cell.Value = q(1)
                Next
            ElseIf TypeOf cell Is DataGridViewButtonCell Then
                cell.Tag(1) = value
            Else
                cell.Value = value
            End If
        Finally
            parInScrittura = False
        End Try
    End Sub

    ''' <summary>
    ''' The raw value to write for a row: the packed text of a curve as it is, 1 or 0 for a check box
    ''' (the other way round for inverse-bool), the value of the combo's label, or the typed number;
    ''' numbers go through valoreGrezzo. Text is taken only by the string type ("0B"); Nothing for a
    ''' wrong entry.
    ''' </summary>
    Private Function valoreDaScrivere(row As DataGridViewRow) As String
        Dim cell As DataGridViewCell = row.Cells(ColumnValue.Index)
        Dim v As Object = cell.Value
        If TypeOf cell Is DataGridViewButtonCell Then
            Dim packed As Object = cell.Tag(1)
            Return If(TypeOf packed Is String AndAlso packed.Contains("&"), packed, Nothing)
        ElseIf TypeOf cell Is DataGridViewCheckBoxCell Then
            If IsNothing(v) OrElse v.Equals(CheckState.Indeterminate) Then Return Nothing
            Dim acceso As Boolean = v.Equals(CheckState.Checked) OrElse v.Equals(True)
            If row.Cells(ColumnType.Index).Value = "inverse-bool" Then acceso = Not acceso
            v = If(acceso, 1, 0)
        ElseIf TypeOf cell Is DataGridViewComboBoxCell Then
            Dim label As Object = v
            v = Nothing
            For Each kv As String In CStr(row.Cells(ColumnTypeExtra.Index).Value).Split("&"c)
                Dim q As String() = kv.Split("="c)
                If q.Length > 1 AndAlso q(1) = CStr(label) Then v = q(0)
            Next
        End If
        If IsNumeric(v) Then Return valoreGrezzo(v, row)
        If comCmdFromRow(row).Key = "0B" AndAlso Not IsNothing(v) Then Return v.ToString()
        Return Nothing
    End Function

    ''' <summary>
    ''' Writes a row's value (the SET cell, commitParChanges). A written row loses the edit mark; a
    ''' wrong entry or a failed write makes it an error row.
    ''' </summary>
    Public Sub writePar(row As Object)
        Dim scritto As Boolean = False
        Try
            Dim raw As String = valoreDaScrivere(row)
            scritto = Not IsNothing(raw) AndAlso writeValue(addrFromRow(row), raw, row.Cells(ColumnType.Index).Value, comCmdFromRow(row))
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
        If Not scritto Then LabelParStatus.Text = [Language].mui.Get_String_From_Tag("TAG51", "Errore di scrittura")
        DataGridViewPar.Rows(row.Index).DefaultCellStyle.BackColor = If(scritto, defaultColor, errorColor)
        DataGridViewPar.Rows(row.Index).DefaultCellStyle.ForeColor = If(scritto, textColor, accentTextColor)
    End Sub

    ''' <summary>An edit in the value column marks its row with editColor, for Applica and Salva.</summary>
    Private Sub DataGridViewPar_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewPar.CellValueChanged
        If parInScrittura OrElse e.RowIndex < 0 OrElse e.ColumnIndex <> ColumnValue.Index Then Exit Sub
        Dim cur As DataGridViewCell = DataGridViewPar.CurrentCell
        ' Only the cell the user is on: appendPar fills value cells too.
        If IsNothing(cur) OrElse cur.RowIndex <> e.RowIndex OrElse cur.ColumnIndex <> e.ColumnIndex Then Exit Sub
        DataGridViewPar.Rows(e.RowIndex).DefaultCellStyle.BackColor = editColor
        DataGridViewPar.Rows(e.RowIndex).DefaultCellStyle.ForeColor = textColor
    End Sub

    ''' <summary>A check box or combo commits its choice at once, so its row is marked without leaving the cell.</summary>
    Private Sub DataGridViewPar_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridViewPar.CurrentCellDirtyStateChanged
        If DataGridViewPar.IsCurrentCellDirty AndAlso Not TypeOf DataGridViewPar.CurrentCell Is DataGridViewTextBoxCell Then
            DataGridViewPar.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub

    ''' <summary>"Leggi": reads every visible parameter row (section headers have no address).</summary>
    Private Sub ButtonReadAllPar_Click(sender As Object, e As EventArgs) Handles ButtonReadAllPar.Click
        Me.stopTimer()
        Dim sw As New Stopwatch()
        sw.Start()
        Dim iRow As Integer = 0
        For Each row As DataGridViewRow In DataGridViewPar.Rows
            iRow += 1
            mng_uiRefresh(sw, iRow, DataGridViewPar.Rows.Count)
            If row.Visible AndAlso Not IsNothing(row.Cells(ColumnAddr.Index).Value) Then readPar(row)
        Next
        mng_uiRefresh(Nothing, 0, 100)
        Me.startTimer()
    End Sub

    ''' <summary>
    ''' The curve button: opens the curve editor with the curves of the packed text (read first when
    ''' none was read), one colour a curve; on OK the points are written back at once. Returns the
    ''' packed text that the cell keeps.
    ''' </summary>
    Public Function editCurve(stato As String, row As DataGridViewRow) As String
        If IsNothing(stato) OrElse Not stato.Contains("&") Then
            readPar(row)
            stato = row.Cells(ColumnValue.Index).Tag(1)
            If IsNothing(stato) OrElse Not stato.Contains("&") Then Return stato
        End If
        Dim curve As New List(Of Curve)
        Dim extras As New List(Of String)
        For Each curva As String In stato.Split("-"c)
            Dim campi As String() = curva.Split("~"c)
            Dim xs As String() = campi(0).Split("&"c)
            Dim ys As String() = If(campi.Length > 1, campi(1), "").Split("&"c)
            Dim punti As New List(Of Point)
            For i = 0 To Math.Min(xs.Length, ys.Length) - 1
                punti.Add(New Point(CInt(xs(i)), CInt(ys(i))))
            Next
            Dim c As New Curve(punti)
            c.paintColor(curve.Count)
            curve.Add(c)
            extras.Add(String.Concat(campi.Skip(2).Select(Function(x) "~" & x)))
        Next
        Using editor As New CurveEditor
            editor.remainingExtras = String.Join("-", extras)
            editor.setZapi2uCExtraUI(False)
            editor.setConfig(row.Cells(ColumnDescription.Index).Value, xUM:="X", yUM:=CStr(row.Cells(ColumnUM.Index).Value))
            editor.setSeries(curve)
            If editor.ShowDialog(Me) <> DialogResult.OK Then Return stato
            Dim altri As String() = editor.remainingExtras.Split("-"c)
            Dim parti As New List(Of String)
            For Each c As Curve In editor.getSeriesofCurve()
                parti.Add(String.Join("&", c.listaCurve.Select(Function(p) p.X)) & "~" & String.Join("&", c.listaCurve.Select(Function(p) p.Y)) & If(parti.Count < altri.Length, altri(parti.Count), ""))
            Next
            stato = String.Join("-", parti)
        End Using
        row.Cells(ColumnValue.Index).Tag(1) = stato
        writePar(row)
        Return stato
    End Function

#End Region

End Class
