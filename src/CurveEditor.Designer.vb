<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CurveEditor
    Inherits MetroFramework.Forms.MetroForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.MetroStyleManager = New MetroFramework.Components.MetroStyleManager(Me.components)
        Me.DataGridViewPoints = New System.Windows.Forms.DataGridView()
        Me.ColumnX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ClnValori = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MetroButton1 = New MetroFramework.Controls.MetroButton()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TxtValore = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MLlPrimaLegenda = New MetroFramework.Controls.MetroLabel()
        Me.MLSecondaLegenda = New MetroFramework.Controls.MetroLabel()
        Me.GroupBoxLegenda = New System.Windows.Forms.GroupBox()
        Me.PBSeconda = New System.Windows.Forms.PictureBox()
        Me.PBPrima = New System.Windows.Forms.PictureBox()
        Me.MetroLabel1 = New MetroFramework.Controls.MetroLabel()
        Me.PanelVar = New System.Windows.Forms.Panel()
        Me.DataGridViewVar = New System.Windows.Forms.DataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.MetroLabel2 = New MetroFramework.Controls.MetroLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TimerReadVars = New System.Windows.Forms.Timer(Me.components)
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MetroStyleManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewPoints, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxLegenda.SuspendLayout()
        CType(Me.PBSeconda, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBPrima, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelVar.SuspendLayout()
        CType(Me.DataGridViewVar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Chart1
        '
        Me.Chart1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        ChartArea1.AxisX.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea1.AxisX.LabelStyle.Interval = 0R
        ChartArea1.AxisX.LabelStyle.IntervalOffset = 0R
        ChartArea1.AxisX.MajorGrid.Interval = 0R
        ChartArea1.AxisX.MajorGrid.IntervalOffset = 0R
        ChartArea1.AxisX.MajorTickMark.Interval = 0R
        ChartArea1.AxisY.IntervalAutoMode = System.Windows.Forms.DataVisualization.Charting.IntervalAutoMode.VariableCount
        ChartArea1.AxisY.LabelStyle.Interval = 0R
        ChartArea1.AxisY.LabelStyle.IntervalOffset = 0R
        ChartArea1.AxisY.MajorGrid.Interval = 0R
        ChartArea1.AxisY.MajorGrid.IntervalOffset = 0R
        ChartArea1.AxisY.MajorTickMark.Interval = 0R
        ChartArea1.AxisY.MajorTickMark.IntervalOffset = 0R
        ChartArea1.Name = "ChartArea1"
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Me.Chart1.Location = New System.Drawing.Point(215, 63)
        Me.Chart1.Name = "Chart1"
        Series1.BorderWidth = 5
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.EmptyPointStyle.LabelForeColor = System.Drawing.Color.Red
        Series1.EmptyPointStyle.MarkerSize = 20
        Series1.EmptyPointStyle.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Cross
        Series1.Legend = "Legend1"
        Series1.MarkerSize = 20
        Series1.MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Circle
        Series1.Name = "Series1"
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Size = New System.Drawing.Size(562, 364)
        Me.Chart1.TabIndex = 0
        Me.Chart1.Tag = "DONTLOAD"
        Me.Chart1.Text = "Chart1"
        '
        'MetroStyleManager
        '
        Me.MetroStyleManager.Owner = Me
        Me.MetroStyleManager.Style = MetroFramework.MetroColorStyle.Orange
        '
        'DataGridViewPoints
        '
        Me.DataGridViewPoints.AllowUserToAddRows = False
        Me.DataGridViewPoints.AllowUserToDeleteRows = False
        Me.DataGridViewPoints.AllowUserToResizeColumns = False
        Me.DataGridViewPoints.AllowUserToResizeRows = False
        Me.DataGridViewPoints.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridViewPoints.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewPoints.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGridViewPoints.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewPoints.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnX, Me.ColumnY, Me.ClnValori})
        Me.DataGridViewPoints.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewPoints.Location = New System.Drawing.Point(0, 19)
        Me.DataGridViewPoints.MultiSelect = False
        Me.DataGridViewPoints.Name = "DataGridViewPoints"
        Me.DataGridViewPoints.RowHeadersVisible = False
        Me.DataGridViewPoints.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridViewPoints.Size = New System.Drawing.Size(186, 209)
        Me.DataGridViewPoints.TabIndex = 3
        Me.DataGridViewPoints.TabStop = False
        Me.DataGridViewPoints.Tag = "DONTLOAD"
        '
        'ColumnX
        '
        Me.ColumnX.HeaderText = "X"
        Me.ColumnX.Name = "ColumnX"
        Me.ColumnX.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ColumnY
        '
        Me.ColumnY.HeaderText = "Y"
        Me.ColumnY.Name = "ColumnY"
        Me.ColumnY.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ClnValori
        '
        Me.ClnValori.HeaderText = "RMS (A)"
        Me.ClnValori.Name = "ClnValori"
        '
        'MetroButton1
        '
        Me.MetroButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroButton1.Location = New System.Drawing.Point(23, 404)
        Me.MetroButton1.Name = "MetroButton1"
        Me.MetroButton1.Size = New System.Drawing.Size(186, 23)
        Me.MetroButton1.TabIndex = 2
        Me.MetroButton1.Tag = "DONTLOAD"
        Me.MetroButton1.Text = "OK"
        Me.MetroButton1.UseSelectable = True
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(311, 26)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(92, 21)
        Me.ComboBox1.TabIndex = 4
        '
        'TxtValore
        '
        Me.TxtValore.Location = New System.Drawing.Point(407, 28)
        Me.TxtValore.Name = "TxtValore"
        Me.TxtValore.ReadOnly = True
        Me.TxtValore.Size = New System.Drawing.Size(84, 20)
        Me.TxtValore.TabIndex = 5
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'MLlPrimaLegenda
        '
        Me.MLlPrimaLegenda.AutoSize = True
        Me.MLlPrimaLegenda.Location = New System.Drawing.Point(51, 15)
        Me.MLlPrimaLegenda.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.MLlPrimaLegenda.Name = "MLlPrimaLegenda"
        Me.MLlPrimaLegenda.Size = New System.Drawing.Size(130, 19)
        Me.MLlPrimaLegenda.TabIndex = 6
        Me.MLlPrimaLegenda.Text = "MetroPrimaLegenda"
        '
        'MLSecondaLegenda
        '
        Me.MLSecondaLegenda.AutoSize = True
        Me.MLSecondaLegenda.Location = New System.Drawing.Point(50, 35)
        Me.MLSecondaLegenda.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.MLSecondaLegenda.Name = "MLSecondaLegenda"
        Me.MLSecondaLegenda.Size = New System.Drawing.Size(83, 19)
        Me.MLSecondaLegenda.TabIndex = 7
        Me.MLSecondaLegenda.Text = "MetroLabel2"
        '
        'GroupBoxLegenda
        '
        Me.GroupBoxLegenda.Controls.Add(Me.PBSeconda)
        Me.GroupBoxLegenda.Controls.Add(Me.PBPrima)
        Me.GroupBoxLegenda.Controls.Add(Me.MLSecondaLegenda)
        Me.GroupBoxLegenda.Controls.Add(Me.MLlPrimaLegenda)
        Me.GroupBoxLegenda.Location = New System.Drawing.Point(532, 15)
        Me.GroupBoxLegenda.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBoxLegenda.Name = "GroupBoxLegenda"
        Me.GroupBoxLegenda.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBoxLegenda.Size = New System.Drawing.Size(214, 64)
        Me.GroupBoxLegenda.TabIndex = 9
        Me.GroupBoxLegenda.TabStop = False
        Me.GroupBoxLegenda.Tag = "TAG348"
        Me.GroupBoxLegenda.Text = "Legenda Curve"
        '
        'PBSeconda
        '
        Me.PBSeconda.BackColor = System.Drawing.Color.MidnightBlue
        Me.PBSeconda.Location = New System.Drawing.Point(15, 35)
        Me.PBSeconda.Margin = New System.Windows.Forms.Padding(2)
        Me.PBSeconda.Name = "PBSeconda"
        Me.PBSeconda.Size = New System.Drawing.Size(22, 15)
        Me.PBSeconda.TabIndex = 9
        Me.PBSeconda.TabStop = False
        '
        'PBPrima
        '
        Me.PBPrima.BackColor = System.Drawing.Color.Red
        Me.PBPrima.Location = New System.Drawing.Point(15, 15)
        Me.PBPrima.Margin = New System.Windows.Forms.Padding(2)
        Me.PBPrima.Name = "PBPrima"
        Me.PBPrima.Size = New System.Drawing.Size(22, 15)
        Me.PBPrima.TabIndex = 8
        Me.PBPrima.TabStop = False
        '
        'MetroLabel1
        '
        Me.MetroLabel1.AutoSize = True
        Me.MetroLabel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MetroLabel1.Location = New System.Drawing.Point(0, 0)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(59, 19)
        Me.MetroLabel1.TabIndex = 10
        Me.MetroLabel1.Tag = "TAG32"
        Me.MetroLabel1.Text = "Diagnosi"
        '
        'PanelVar
        '
        Me.PanelVar.Controls.Add(Me.DataGridViewVar)
        Me.PanelVar.Controls.Add(Me.MetroLabel1)
        Me.PanelVar.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelVar.Location = New System.Drawing.Point(0, 228)
        Me.PanelVar.Name = "PanelVar"
        Me.PanelVar.Size = New System.Drawing.Size(186, 107)
        Me.PanelVar.TabIndex = 11
        Me.PanelVar.Tag = "DONTLOAD"
        '
        'DataGridViewVar
        '
        Me.DataGridViewVar.AllowUserToAddRows = False
        Me.DataGridViewVar.AllowUserToDeleteRows = False
        Me.DataGridViewVar.AllowUserToResizeColumns = False
        Me.DataGridViewVar.AllowUserToResizeRows = False
        Me.DataGridViewVar.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DataGridViewVar.BackgroundColor = System.Drawing.Color.White
        Me.DataGridViewVar.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGridViewVar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewVar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        Me.DataGridViewVar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewVar.Location = New System.Drawing.Point(0, 19)
        Me.DataGridViewVar.MultiSelect = False
        Me.DataGridViewVar.Name = "DataGridViewVar"
        Me.DataGridViewVar.RowHeadersVisible = False
        Me.DataGridViewVar.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewVar.Size = New System.Drawing.Size(186, 88)
        Me.DataGridViewVar.TabIndex = 11
        Me.DataGridViewVar.TabStop = False
        Me.DataGridViewVar.Tag = "TAG628"
        '
        'ID
        '
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Nome"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Valore"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.DataGridViewPoints)
        Me.Panel2.Controls.Add(Me.MetroLabel2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(186, 228)
        Me.Panel2.TabIndex = 12
        Me.Panel2.Tag = "DONTLOAD"
        '
        'MetroLabel2
        '
        Me.MetroLabel2.AutoSize = True
        Me.MetroLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.MetroLabel2.Location = New System.Drawing.Point(0, 0)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(106, 19)
        Me.MetroLabel2.TabIndex = 11
        Me.MetroLabel2.Tag = "TAG632"
        Me.MetroLabel2.Text = "Punti della curva"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Panel2)
        Me.Panel3.Controls.Add(Me.PanelVar)
        Me.Panel3.Location = New System.Drawing.Point(23, 63)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(186, 335)
        Me.Panel3.TabIndex = 12
        Me.Panel3.Tag = "DONTLOAD"
        '
        'TimerReadVars
        '
        Me.TimerReadVars.Enabled = True
        Me.TimerReadVars.Interval = 500
        '
        'CurveEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.GroupBoxLegenda)
        Me.Controls.Add(Me.TxtValore)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.MetroButton1)
        Me.Controls.Add(Me.Chart1)
        Me.Name = "CurveEditor"
        Me.ShadowType = MetroFramework.Forms.MetroFormShadowType.AeroShadow
        Me.Tag = "DONTLOAD"
        Me.Text = "Curve Editor"
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MetroStyleManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewPoints, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxLegenda.ResumeLayout(False)
        Me.GroupBoxLegenda.PerformLayout()
        CType(Me.PBSeconda, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBPrima, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelVar.ResumeLayout(False)
        Me.PanelVar.PerformLayout()
        CType(Me.DataGridViewVar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Chart1 As DataVisualization.Charting.Chart
    Friend WithEvents MetroStyleManager As MetroFramework.Components.MetroStyleManager
    Friend WithEvents DataGridViewPoints As DataGridView
    Friend WithEvents MetroButton1 As MetroFramework.Controls.MetroButton
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents TxtValore As TextBox
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ColumnX As DataGridViewTextBoxColumn
    Friend WithEvents ColumnY As DataGridViewTextBoxColumn
    Friend WithEvents ClnValori As DataGridViewTextBoxColumn
    Friend WithEvents GroupBoxLegenda As GroupBox
    Friend WithEvents PBSeconda As PictureBox
    Friend WithEvents PBPrima As PictureBox
    Friend WithEvents MLSecondaLegenda As MetroFramework.Controls.MetroLabel
    Friend WithEvents MLlPrimaLegenda As MetroFramework.Controls.MetroLabel
    Friend WithEvents PanelVar As Panel
    Friend WithEvents DataGridViewVar As DataGridView
    Friend WithEvents MetroLabel1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents MetroLabel2 As MetroFramework.Controls.MetroLabel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents TimerReadVars As Timer
    Friend WithEvents ID As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
End Class
