' Lets the user edit one or more point curves by dragging points on a chart or typing into a grid,
' and keeps the two views in step. Callers load curves with setSeries and axis settings with
' setConfig. After the dialog closes with OK, they read the edited values back through getSeries
' or getSeriesofCurve. The grid stores every series' points back to back with series 0 first, so a
' grid row maps to a chart point by subtracting the point count of series 0. A timer polls
' variables into a second grid, and a double click copies a polled value into the selected point
' cell.
Imports System.Windows.Forms.DataVisualization.Charting
Public Class CurveEditor

    ''' <summary>
    ''' Drag state shared by the mouse handlers: MouseDown sets the point, its grid row and the hit
    ''' result, MouseMove edits them only while point and hit are both set, and MouseUp clears all
    ''' three.
    ''' </summary>
    Private curPoint As DataVisualization.Charting.DataPoint = Nothing
    Private curRow As DataGridViewRow = Nothing
    Private hit As HitTestResult = Nothing
    Private xAllowRead As Boolean = False
    Public remainingExtras As String = ""

    Private Sub CurveEditor_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.StyleManager = MetroStyleManager
        cloneFormStyle(Me)
        DataGridViewPoints.ClearSelection()
        DataGridViewPoints.Enabled = True
        InitializeCombo()
    End Sub

    ''' <summary>
    ''' Converts the pointer position to axis values and clamps them to zero or above. It then
    ''' rounds them to whole numbers and clamps them to any fixed axis limits before writing them to
    ''' the point and its row. For example, a pointer at 12.6, -3.2 on auto-scaled axes gives 13, 0.
    ''' </summary>
    Private Sub Chart1_MouseMove(sender As Object, e As MouseEventArgs) Handles Chart1.MouseMove
        Try
            If Not curPoint Is Nothing And Not hit Is Nothing Then

                Dim area As ChartArea = Chart1.ChartAreas(0)
                Dim xAxis As Axis = area.AxisX
                Dim yAxis As Axis = area.AxisY
                Dim serie As Series = hit.Series

                Dim posX As Double = xAxis.PixelPositionToValue(e.X)
                Dim posY As Double = yAxis.PixelPositionToValue(e.Y)

                If posX < 0 Then
                    posX = 0
                End If

                If posY < 0 Then
                    posY = 0
                End If

                ' Rounding keeps dragged values whole, matching the Int32 value types set on each
                ' series and the integer Points that getSeries builds from the grid.
                posX = Math.Round(posX, 0)
                posY = Math.Round(posY, 0)


                ' When an axis limit is NaN (auto scale), comparisons against it are false, so no
                ' clamping happens on that side.
                If Chart1.ChartAreas(0).AxisX.Minimum <> Double.NaN Then
                    If posX < Chart1.ChartAreas(0).AxisX.Minimum Then
                        posX = Chart1.ChartAreas(0).AxisX.Minimum
                    End If
                End If

                If Chart1.ChartAreas(0).AxisY.Minimum <> Double.NaN Then
                    If posY < Chart1.ChartAreas(0).AxisY.Minimum Then
                        posY = Chart1.ChartAreas(0).AxisY.Minimum
                    End If
                End If

                If Chart1.ChartAreas(0).AxisX.Maximum <> Double.NaN Then
                    If posX > Chart1.ChartAreas(0).AxisX.Maximum Then
                        posX = Chart1.ChartAreas(0).AxisX.Maximum
                    End If
                End If

                If Chart1.ChartAreas(0).AxisY.Maximum <> Double.NaN Then
                    If posY > Chart1.ChartAreas(0).AxisY.Maximum Then
                        posY = Chart1.ChartAreas(0).AxisY.Maximum
                    End If
                End If

                curPoint.XValue = posX
                curPoint.YValues(0) = posY
                If Not IsNothing(curRow) Then
                    curRow.Cells(0).Value = posX
                    curRow.Cells(1).Value = posY
                End If
            End If
        Catch
        End Try
    End Sub

    Private Sub Chart1_MouseUp(sender As Object, e As MouseEventArgs) Handles Chart1.MouseUp

        curPoint = Nothing
        hit = Nothing
        curRow = Nothing

    End Sub
    ''' <summary>
    ''' Starts a drag when the left button lands on a data point. It records the point and its grid
    ''' row, so MouseMove can update both together.
    ''' </summary>
    Private Sub Chart1_MouseDown(sender As Object, e As MouseEventArgs) Handles Chart1.MouseDown

        Dim I As Integer = 0

        If e.Button.HasFlag(MouseButtons.Left) Then
            hit = Chart1.HitTest(e.X, e.Y)

            If hit.Series Is Nothing Then Exit Sub
            ' Any series not named "0" is treated as the second block of grid rows. For example,
            ' if series 0 has 5 points, point 2 of series "1" maps to row 7.
            If hit.Series.Name <> "0" Then
                I = Chart1.Series(0).Points.Count
            End If

            ' PointIndex is -1 when the click is not on a data point, so no drag starts.
            If hit.PointIndex >= 0 Then
                curPoint = hit.Series.Points(hit.PointIndex)
                curRow = DataGridViewPoints.Rows.Item(hit.PointIndex + I)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Adds each curve as a new series whose position equals its index in the list. Series are
    ''' later addressed by that position, so the chart should hold no series beforehand.
    ''' </summary>
    Public Sub setSeries(Curves As List(Of Curve))
        For I As Integer = 0 To Curves.Count - 1
            setSeries(Curves(I).listaCurve, Curves(I).Colore, I)
        Next
    End Sub

    ''' <summary>
    ''' Each variable becomes a row holding its dictionary value, its key and -1 until the timer
    ''' reads it. The panel stays hidden when there are no variables.
    ''' </summary>
    Public Sub setRealtimeVars(rtVars As Dictionary(Of String, UInt16))
        DataGridViewVar.Rows.Clear()
        For Each key In rtVars.Keys.ToArray
            DataGridViewVar.Rows.Add(rtVars.Item(key), key, -1)
        Next
        PanelVar.Visible = rtVars.Count > 0
    End Sub

    ''' <summary>
    ''' Styles series num as a thick line with circle markers and cross markers for empty points.
    ''' </summary>
    Public Sub SettaParametriCurva(num As Integer, color As Color)
        Chart1.Series(num).Color = color
        Chart1.Series(num).ChartType = DataVisualization.Charting.SeriesChartType.Line
        Chart1.Series(num).EmptyPointStyle.LabelForeColor = System.Drawing.Color.Red
        Chart1.Series(num).EmptyPointStyle.MarkerSize = 20
        Chart1.Series(num).EmptyPointStyle.MarkerStyle = DataVisualization.Charting.MarkerStyle.Cross
        Chart1.Series(num).MarkerSize = 20
        Chart1.Series(num).MarkerStyle = DataVisualization.Charting.MarkerStyle.Circle
        Chart1.Series(num).EmptyPointStyle.MarkerSize = 20
        Chart1.Series(num).BorderWidth = 5
    End Sub


    ''' <summary>
    ''' Disabling clears every series and grid row, so a later setSeries can add series again
    ''' starting from position 0. It also hides the value column, combo box and value text box.
    ''' </summary>
    Public Sub setZapi2uCExtraUI(enabled As Boolean)
        If enabled = False Then
            Chart1.Series.Clear()
            DataGridViewPoints.Rows.Clear()


            ClnValori.Visible = False
            ComboBox1.Visible = False
            TxtValore.Visible = False
        Else
            ClnValori.Visible = True
            ComboBox1.Visible = True
            TxtValore.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Series 0 colours the first legend swatch and any other number colours the second. Each grid
    ''' row takes its series colour, with a darker selection colour.
    ''' </summary>
    Public Sub setSeries(list As List(Of Point), color As Color, num As Integer)

        Chart1.Series.Add(New Series(num))
        SettaParametriCurva(num, color)

        If num = 0 Then
            PBPrima.BackColor = color
        Else
            PBSeconda.BackColor = color
        End If

        Chart1.Series(num).XValueType = ChartValueType.Int32
        Chart1.Series(num).YValueType = ChartValueType.Int32

        For Each pt As Point In list
            Chart1.Series(num).Points.AddXY(pt.X, pt.Y)
            DataGridViewPoints.Rows.Add(pt.X, pt.Y)
            DataGridViewPoints.Rows(DataGridViewPoints.Rows.Count - 1).DefaultCellStyle.BackColor = color
            DataGridViewPoints.Rows(DataGridViewPoints.Rows.Count - 1).DefaultCellStyle.ForeColor = System.Drawing.Color.White
            DataGridViewPoints.Rows(DataGridViewPoints.Rows.Count - 1).DefaultCellStyle.SelectionBackColor = ControlPaint.Dark(color, 0.25)

        Next
    End Sub

    ''' <summary>
    ''' Replaces the points of series 0 and rebuilds the grid from the list. Series 0 must already
    ''' exist.
    ''' </summary>
    Public Sub setSeries(list As List(Of Point))
        DataGridViewPoints.Rows.Clear()
        Chart1.Series(0).Points.Clear()


        Chart1.Series(0).XValueType = ChartValueType.Int32
        Chart1.Series(0).YValueType = ChartValueType.Int32

        For Each pt As Point In list
            Chart1.Series(0).Points.AddXY(pt.X, pt.Y)
            DataGridViewPoints.Rows.Add(pt.X, pt.Y)
        Next

    End Sub

    Public Sub setTitle(displayName As String)
        Me.Text = displayName
    End Sub

    ''' <summary>
    ''' Both point bounds default to (0,0), so when they are omitted or equal, the axes switch to
    ''' auto scale with NaN limits and scale breaks. Any other pair fixes the limits and turns scale
    ''' breaks off.
    ''' </summary>
    Public Sub setConfig(title As String, Optional minimum As Point = Nothing, Optional maximum As Point = Nothing,
                         Optional xInterval As Double = Double.NaN, Optional yInterval As Double = Double.NaN, Optional xTitle As String = "X", Optional yTitle As String = "Y", Optional xUM As String = "X", Optional yUM As String = "Y", Optional PrimaLegenda As String = "", Optional SecondaLegenda As String = "")
        setTitle(title)

        DataGridViewPoints.ClearSelection()
        GroupBoxLegenda.Visible = False
        DataGridViewPoints.CurrentCell = Nothing

        Dim yTitle1 As String = yTitle
        Dim yUM1 As String = yUM

        ' Only the text before the first "&" is used, so "A&B" shows as "A".
        If yTitle.Contains("&") Then
            yTitle1 = yTitle.Split("&")(0)
        End If

        If yUM.Contains("&") Then
            yUM1 = yUM.Split("&")(0)
        End If


        ' The X header takes xTitle while the X axis title takes xUM. The Y side uses the trimmed
        ' yTitle and yUM.
        ColumnX.HeaderText = xTitle
        ColumnY.HeaderText = yTitle1

        If PrimaLegenda <> "" Then
            GroupBoxLegenda.Visible = True
            MLlPrimaLegenda.Text = PrimaLegenda
            MLSecondaLegenda.Text = SecondaLegenda

        End If

        If minimum <> maximum Then
            Chart1.ChartAreas(0).AxisX.Minimum = minimum.X
            Chart1.ChartAreas(0).AxisY.Minimum = minimum.Y
            Chart1.ChartAreas(0).AxisX.Maximum = maximum.X
            Chart1.ChartAreas(0).AxisY.Maximum = maximum.Y

            Chart1.ChartAreas(0).AxisX.ScaleBreakStyle.Enabled = False
            Chart1.ChartAreas(0).AxisY.ScaleBreakStyle.Enabled = False

        Else
            Chart1.ChartAreas(0).AxisX.Minimum = Double.NaN
            Chart1.ChartAreas(0).AxisY.Minimum = Double.NaN
            Chart1.ChartAreas(0).AxisX.Maximum = Double.NaN
            Chart1.ChartAreas(0).AxisY.Maximum = Double.NaN

            Chart1.ChartAreas(0).AxisX.ScaleBreakStyle.Enabled = True
            Chart1.ChartAreas(0).AxisY.ScaleBreakStyle.Enabled = True
        End If

        Chart1.ChartAreas(0).AxisX.Interval = xInterval
        Chart1.ChartAreas(0).AxisY.Interval = yInterval

        Chart1.ChartAreas(0).AxisX.Title = xUM
        Chart1.ChartAreas(0).AxisX.TitleAlignment = StringAlignment.Far
        Chart1.ChartAreas(0).AxisX.TextOrientation = TextOrientation.Horizontal

        Chart1.ChartAreas(0).AxisY.Title = yUM1
        Chart1.ChartAreas(0).AxisY.TitleAlignment = StringAlignment.Far
        Chart1.ChartAreas(0).AxisY.TextOrientation = TextOrientation.Horizontal

    End Sub

    ''' <summary>
    ''' Fills the combo from a comma-separated list of "text|value" pairs returned by the language
    ''' lookup. Each pair becomes an anonymous object that displays its Text. An exception stops
    ''' filling at the failing item.
    ''' </summary>
    Private Sub InitializeCombo()
        Try
            Dim onlycurve As String = Language.mui.Get_String_From_Tag("TAG345", "2uC 120V|750,2uC 96V|800,2uc 80V|1000")
            Dim arOnlyCurve() As String = onlycurve.Split(",")

            ComboBox1.Items.Clear()
            ComboBox1.DisplayMember = "Text"

            For Each item In arOnlyCurve
                ComboBox1.Items.Add(New With {.Text = item.Split("|")(0), .Value = item.Split("|")(1)})
            Next

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads Value late-bound from the anonymous item, shows it in the text box and recomputes the
    ''' third grid column.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        TxtValore.Text = ComboBox1.SelectedItem.Value
        getFormula()
    End Sub

    ''' <summary>
    ''' Returns every grid row as a Point in grid order, across all series, boxed as Object.
    ''' </summary>
    Public Function getSeries() As Object
        Dim points As New List(Of Point)
        For Each row As DataGridViewRow In DataGridViewPoints.Rows()
            points.Add(New Point(row.Cells(0).Value, row.Cells(1).Value))
        Next

        Return points

    End Function

    ''' <summary>
    ''' Sets column 2 of each row to the text box value taken as a percentage of Y. For example, 750
    ''' and Y = 40 give 300. The returned list is never filled, so the work is the change to column
    ''' 2.
    ''' </summary>
    Public Function getFormula() As Object
        Dim points As New List(Of Point)
        For Each row As DataGridViewRow In DataGridViewPoints.Rows()
            row.Cells(2).Value = TxtValore.Text / 100 * row.Cells(1).Value
        Next

        Return points

    End Function

    ''' <summary>
    ''' Splits the grid rows back into curves using each chart series' point count in order. For
    ''' example, with counts 3 and 4, rows 0-2 form the first curve and rows 3-6 the second.
    ''' </summary>
    Public Function getSeriesofCurve() As List(Of Curve)

        Dim listaCurve As New List(Of Curve)
        Dim PointsIndice = 0
        Dim puntiDelGD As Object = New List(Of Point)

        For Each row As DataGridViewRow In DataGridViewPoints.Rows
            puntiDelGD.Add(New Point(row.Cells(0).Value, row.Cells(1).Value))

            If puntiDelGD.Count = Chart1.Series(PointsIndice).Points.Count Then
                listaCurve.Add(New Curve(puntiDelGD))
                puntiDelGD = New List(Of Point)
                PointsIndice = PointsIndice + 1
            End If

        Next row

        Return listaCurve


    End Function

    ''' <summary>
    ''' After a typed edit, first widens the axis maximum to fit the new value. It then resets an
    ''' empty or below-minimum value to 0 and copies the row into its chart point.
    ''' </summary>
    Private Sub DataGridViewPoints_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewPoints.CellEndEdit

        Dim XVal = sender.rows(e.RowIndex).cells(0).value
        Dim YVal = sender.rows(e.RowIndex).cells(1).value


        Dim NumSerie As Integer = 0
        Dim IndicePunto As Integer = e.RowIndex

        If XVal > Chart1.ChartAreas(0).AxisX.Maximum Then
            Chart1.ChartAreas(0).AxisX.Maximum = XVal
        End If
        If YVal > Chart1.ChartAreas(0).AxisY.Maximum Then
            Chart1.ChartAreas(0).AxisY.Maximum = YVal
        End If

        If (IsNothing(XVal) OrElse (XVal < Chart1.ChartAreas(0).AxisX.Minimum)) Or (XVal > Chart1.ChartAreas(0).AxisX.Maximum) Then
            XVal = 0
            sender.rows(e.RowIndex).cells(0).value = XVal
        End If

        If (IsNothing(YVal) OrElse (YVal < Chart1.ChartAreas(0).AxisY.Minimum)) Or
        (YVal > Chart1.ChartAreas(0).AxisY.Maximum) Then
            YVal = 0
            sender.rows(e.RowIndex).cells(1).value = YVal
        End If

        ' Rows past series 0's points belong to series 1. For example, with 5 points in series 0,
        ' row 6 maps to point 1 of series 1.
        If Chart1.Series.Item(0).Points.Count <= e.RowIndex Then
            NumSerie = NumSerie + 1
            IndicePunto = IndicePunto - Chart1.Series(0).Points.Count
        End If

        Chart1.Series(NumSerie).Points.ElementAt(IndicePunto).XValue = XVal
        Chart1.Series(NumSerie).Points.ElementAt(IndicePunto).YValues = {YVal}

        ' Lets the chart recompute its automatic axis values after the point changes.
        Chart1.ResetAutoValues()

    End Sub

    Private Sub MetroButton1_Click(sender As Object, e As EventArgs) Handles MetroButton1.Click
        ' Setting OK tells the caller the edited series can be read back.
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Copies a polled value (column 2) into the selected point cell. It then runs the same
    ''' validation and chart update as a manual edit. Header clicks (row -1) and read-only cells are
    ''' ignored.
    ''' </summary>
    Private Sub DataGridViewVar_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewVar.CellDoubleClick

        If e.RowIndex < 0 Then Exit Sub

        If DataGridViewPoints.CurrentCell Is Nothing Then
            MsgBox(Language.mui.Get_String_From_Tag("TAG633", "Seleziona una cella in ") & """" & Language.mui.Get_String_From_Tag("TAG632", "Punti della curva") & """")
        Else
            If DataGridViewPoints.CurrentCell.ReadOnly Then Exit Sub
            DataGridViewPoints.CurrentCell.Value = DataGridViewVar.Rows(e.RowIndex).Cells(2).Value
            DataGridViewPoints_CellEndEdit(DataGridViewPoints, New DataGridViewCellEventArgs(DataGridViewPoints.CurrentCell.ColumnIndex, DataGridViewPoints.CurrentCell.RowIndex))
        End If
    End Sub

    ''' <summary>
    ''' Polls each variable row and writes the read value into column 2, or "-1" on error. The
    ''' handle check avoids touching the grid before the form exists.
    ''' </summary>
    Private Sub TimerReadVars_Tick(sender As Object, e As EventArgs) Handles TimerReadVars.Tick
        If Not Me.IsHandleCreated() Then Exit Sub
        ' The timer is stopped during the loop because each read may wait up to 5000. This stops
        ' ticks from piling up while reads are pending, and the timer restarts when the loop ends.
        sender.stop()

        Try
            For Each row As DataGridViewRow In DataGridViewVar.Rows
                Dim MsgRes = TALRATIX_CAN_COMM.TALRATIX_getVal(row.Cells(0).Value, My.Forms.Form1.comCmdFromRow(row), 5000)
                If MsgRes.Errore Then
                    row.Cells(2).Value = "-1"
                Else
                    row.Cells(2).Value = If(MsgRes.Errore, -1, MsgRes.Valore)
                End If
            Next
        Catch ex As Exception
            ' An exception ends the pass early and is logged, and the timer still restarts below.
            AggiornaLog(ex)
        End Try

        sender.start()

    End Sub
End Class
