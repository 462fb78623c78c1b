Imports System.Drawing
Imports System.IO
Imports TALRATIX

''' <summary>The Parameters tab: a section loaded into the grid, read and written through the offline file.</summary>
Public Class ParTests

    ' address|name|type|multiplier|hidden|extra|unit|help|offset|notes|var type
    Private Const SEZIONE As String = "Param$$" &
        "64|Scalato|text|10|0||V||-5||3#" &
        "65|Acceso|bool|1|0||||0||2#" &
        "66|Inverso|inverse-bool|1|0||||0||2#" &
        "67|Modo|combo|1|0|0=Off&1=On&2=Auto|||0||2#" &
        "68|Nascosto|text|1|3||||0||2#" &
        "69|Numero|text|1|0||||0||2#" &
        "C8|Curva|curve|1|0|4|||0||2$global"
    ''' <summary>
    ''' Raw register values: 100 to 105 are the six single rows at &amp;H64 to &amp;H69, and 200 to
    ''' 207 the curve at &amp;HC8 with x points 0 to 30 and y points 5 to 35.
    ''' </summary>
    Private Shared ReadOnly REGISTRI As String() = {"100=250", "101=1", "102=1", "103=2", "104=9", "105=7",
        "200=0", "201=10", "202=20", "203=30", "204=5", "205=15", "206=25", "207=35"}
    ''' <summary>
    ''' Back colour of a row whose value was edited and not yet applied.
    ''' </summary>
    Private Shared ReadOnly EDIT_COLOR As Color = Color.FromArgb(211, 158, 0)

    ''' <summary>Runs body with the section in the grid of the main window (master user, PEAK, offline file).</summary>
    Private Shared Sub conGriglia(body As Action(Of Form1, String))
        ' Everything runs on the UI thread; rights and mode are saved first and restored in the
        ' Finally, and the local file takes the bus's place so reads and writes go to the
        ' temporary file.
        UiThread.Run(Sub()
                         Dim f = UiThread.MainForm()
                         Dim file = Path.GetTempFileName()
                         Dim rights = {f.allowMaster, f.allowMasterVerbose}
                         Dim mode = Gestione_device.commMode
                         Try
                             IO.File.WriteAllLines(file, REGISTRI)
                             TALRATIX_CAN_COMM.TALRATIX_LOCAL_FILE = file
                             f.allowMaster = True : f.allowMasterVerbose = False
                             Gestione_device.commMode = Gestione_device.COMM_CHANNEL.PEAK
                             ' Rows follow the section order, so row 0 is Scalato, row 5 Numero
                             ' and row 6 the curve.
                             Assert.True(f.caricaSalvataggio(SEZIONE, f.ListBoxParSection))
                             body(f, file)
                         Finally
                             f.stopTimer()
                             TALRATIX_CAN_COMM.TALRATIX_LOCAL_FILE = ""
                             Gestione_device.commMode = mode
                             f.allowMaster = rights(0) : f.allowMasterVerbose = rights(1)
                             IO.File.Delete(file)
                         End Try
                     End Sub)
    End Sub

    Private Shared Function registro(file As String, address As Integer) As String
        ' Matching with the = included keeps 100 from matching 1000; Single throws if the address
        ' is absent or repeated.
        Return IO.File.ReadAllLines(file).Single(Function(l) l.StartsWith(address & "=")).Split("="c)(1)
    End Function

    Private Shared Function valore(f As Form1, riga As Integer) As DataGridViewCell
        Return f.DataGridViewPar.Rows(riga).Cells(f.ColumnValue.Index)
    End Function

    ''' <summary>As a user types into a value cell.</summary>
    Private Shared Sub digita(f As Form1, riga As Integer, testo As Object)
        ' The current cell is set before the value, so the change reaches the grid as an edit of
        ' the current cell, as typing would.
        f.DataGridViewPar.CurrentCell = valore(f, riga)
        valore(f, riga).Value = testo
    End Sub

    <Fact>
    Public Sub GetShowsScaledValue_SetWritesRawValue_FailedReadShowsError()
        conGriglia(Sub(f, file)
                       Dim row = f.DataGridViewPar.Rows(0)
                       ' readPar takes the raw value and applies the row's multiplier and offset:
                       ' 250 / 10 - 5 = 20.
                       f.readPar(row)
                       Assert.Equal(20D, CDec(valore(f, 0).Value))     ' 250 / 10 - 5
                       IO.File.WriteAllLines(file, {"100=65166"})      ' signed ("0A"): -370
                       f.readPar(row)
                       ' 65166 read as signed 16 bits is 65166 - 65536 = -370, and -370 / 10 - 5 =
                       ' -42.
                       Assert.Equal(-42D, CDec(valore(f, 0).Value))
                       valore(f, 0).Value = CStr(-41.5D)
                       ' writePar reverses the scaling: (-41.5 + 5) * 10 = -365, stored as 65536 -
                       ' 365 = 65171.
                       f.writePar(row)
                       Assert.Equal("65171", registro(file, 100))   ' (-41.5 + 5) * 10 = -365
                       ' address 105 is no longer in the file
                       f.readPar(f.DataGridViewPar.Rows(5))
                       ' A failed read shows ? and paints the row in red, 189, 33, 48.
                       Assert.Equal("?", valore(f, 5).Value)
                       Assert.Equal(Color.FromArgb(189, 33, 48), f.DataGridViewPar.Rows(5).DefaultCellStyle.BackColor)
                   End Sub)
    End Sub

    <Fact>
    Public Sub EditMarksRow_ApplicaWritesMarkedRows_AndRefusesText()
        conGriglia(Sub(f, file)
                       ' Typing 30 in Scalato becomes raw (30 + 5) * 10 = 350; On in the combo row
                       ' is option 1.
                       digita(f, 0, "30")
                       digita(f, 3, "On")
                       ' abc is no number for Numero, so Apply must leave register 105 at 7 and
                       ' mark the row in red.
                       digita(f, 5, "abc")
                       Assert.Equal(EDIT_COLOR, f.DataGridViewPar.Rows(0).DefaultCellStyle.BackColor)
                       Assert.Equal(EDIT_COLOR, f.DataGridViewPar.Rows(3).DefaultCellStyle.BackColor)
                       ' A row that was not typed into keeps its colour.
                       Assert.NotEqual(EDIT_COLOR, f.DataGridViewPar.Rows(1).DefaultCellStyle.BackColor)

                       ' Apply writes only the marked rows and turns their mark back to white.
                       clic(f.ButtonApply)
                       Assert.Equal("350", registro(file, 100))
                       Assert.Equal("1", registro(file, 103))
                       Assert.Equal("7", registro(file, 105))
                       Assert.Equal(Color.White, f.DataGridViewPar.Rows(0).DefaultCellStyle.BackColor)
                       Assert.Equal(Color.White, f.DataGridViewPar.Rows(3).DefaultCellStyle.BackColor)
                       Assert.Equal(Color.FromArgb(189, 33, 48), f.DataGridViewPar.Rows(5).DefaultCellStyle.BackColor)
                   End Sub)
    End Sub

    <Fact>
    Public Sub LeggiReadsEveryVisibleRow()
        conGriglia(Sub(f, file)
                       clic(f.ButtonReadAllPar)
                       Assert.Equal(20D, CDec(valore(f, 0).Value))
                       ' Acceso reads the 1 in 101 as Checked, while Inverso reads the same 1 in
                       ' 102 as Unchecked.
                       Assert.Equal(CheckState.Checked, valore(f, 1).Value)
                       Assert.Equal(CheckState.Unchecked, valore(f, 2).Value)   ' inverse-bool of 1
                       ' 103 holds 2, which the extra list 0=Off&1=On&2=Auto names Auto.
                       Assert.Equal("Auto", valore(f, 3).Value)
                       Assert.Equal("?", valore(f, 4).Value)                    ' hidden from a master
                       ' The curve cell keeps its points in Tag(1): x values from 200 to 203, then
                       ' y values from 204 to 207.
                       Assert.Equal("0&10&20&30~5&15&25&35", valore(f, 6).Tag(1))
                   End Sub)
    End Sub

    <Fact>
    Public Sub CurveEditorShowsThePoints_AndWritesAMovedPoint()
        conGriglia(Sub(f, file)
                       Dim cell = valore(f, 6)
                       ' Filled inside the handler, then checked after the editor has closed.
                       Dim visti As New List(Of Point)
                       Dim minimoX As Double = 0
                       ' The handler runs on the CurveEditor once it appears: it records the
                       ' points and the X axis minimum, sets the third point's y to 77 and clicks
                       ' MetroButton1.
                       Dim t = quando(Function(x) TypeOf x Is CurveEditor,
                                      Sub(frm)
                                          Dim ed = DirectCast(frm, CurveEditor)
                                          visti.AddRange(ed.getSeries())
                                          minimoX = ed.Chart1.ChartAreas(0).AxisX.Minimum
                                          ed.DataGridViewPoints.Rows(2).Cells(1).Value = 77
                                          ed.MetroButton1.PerformClick()
                                      End Sub)
                       ' as DataGridViewPar_CellClick runs the curve cell
                       cell.Tag(1) = cell.Tag(0).DynamicInvoke(cell.Tag(1), f.DataGridViewPar.Rows(6))
                       ' t is disposed so the handler does not act on editors of later tests.
                       t.Dispose()
                       Assert.Equal({New Point(0, 5), New Point(10, 15), New Point(20, 25), New Point(30, 35)}, visti)
                       Assert.True(Double.IsNaN(minimoX))                 ' no limits given: the axes scale themselves
                       ' Only the third y value changed, 25 to 77, and register 206 now holds it.
                       Assert.Equal("0&10&20&30~5&15&77&35", cell.Tag(1))
                       Assert.Equal("77", registro(file, 206))
                   End Sub)
    End Sub

End Class
