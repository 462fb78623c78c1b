<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.ColumnLBOre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnLBMinuti = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnLBGruppo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnLBAllarme = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnLBConteggio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnGetVal = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColumnSetVal = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColumnAddr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnNotes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnUM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnMultiplier = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnHidden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnHelp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnTypeExtra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnOffset = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewButtonColumn1 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.DataGridViewButtonColumn2 = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ToolStripMenuItem50 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem51 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem55 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem56 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem58 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ETSConfigurazioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MessaInServizioETSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurazioneContattoriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurazioneSoglieUrtoETSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurazioneCodPinTastieraETSTouchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurazioneProfiliUtenteTALRATIXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConversioneDaETSLECUAETSETSDNToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ETSSaftyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ETSAnticollisionTalratixQuiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ETSAnticollisionConfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ITAETSquickstartmanualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RadarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ITAManualeRadarStandaloneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FESDManualeconfigurazionelaneradarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LaserSoffittoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ITAManualeLaserSoffittoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PortaleZalviNixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigurazioneFWDaPortaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiornareBDILECUDaRemotoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProcedureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProceduraFlashTTDownloaderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProceduraCreareEInstallareBootloaderTTDownloaderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProceduraConversioneSchedaTTcontrolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AquisizioneEncoderEResolverToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProcedureSBSAutotuning2ucToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CurrentTorqueProfileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PCCanconsoleCanTraceAquisitionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfDeviceFileForCustomerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZapiInMProductionListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirmwareEProtocolloCanopenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FirmwareCanopenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProtocolloCanopenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuidaRapidaWinFlashToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WinFlashManualeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.PictureBox40 = New System.Windows.Forms.PictureBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.PictureBox23 = New System.Windows.Forms.PictureBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApriGrafici2ucToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HistoryProgettiToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HistoryACToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox35 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.PictureBox36 = New System.Windows.Forms.PictureBox()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.PictureBox37 = New System.Windows.Forms.PictureBox()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.PictureBox38 = New System.Windows.Forms.PictureBox()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.PictureBox39 = New System.Windows.Forms.PictureBox()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApriCartellaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DocumentiArchimedeBatterieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GuidaBMSMonitorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ApriCartellaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HistoryProgettiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HVPrototypeBriviRixToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PbInfo = New System.Windows.Forms.PictureBox()
        Me.GBPassword = New System.Windows.Forms.GroupBox()
        Me.OK = New System.Windows.Forms.Button()
        Me.PasswordTextBox = New System.Windows.Forms.TextBox()
        Me.FlowLayoutPanelServiceControl = New System.Windows.Forms.FlowLayoutPanel()
        CType(Me.PictureBox40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PbInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBPassword.SuspendLayout()
        Me.SuspendLayout()
        '
        'ColumnLBOre
        '
        Me.ColumnLBOre.HeaderText = "Ore ECU"
        Me.ColumnLBOre.MinimumWidth = 6
        Me.ColumnLBOre.Name = "ColumnLBOre"
        Me.ColumnLBOre.Width = 73
        '
        'ColumnLBMinuti
        '
        Me.ColumnLBMinuti.HeaderText = "Minuti"
        Me.ColumnLBMinuti.MinimumWidth = 6
        Me.ColumnLBMinuti.Name = "ColumnLBMinuti"
        Me.ColumnLBMinuti.Width = 64
        '
        'ColumnLBGruppo
        '
        Me.ColumnLBGruppo.HeaderText = "Gruppo"
        Me.ColumnLBGruppo.MinimumWidth = 6
        Me.ColumnLBGruppo.Name = "ColumnLBGruppo"
        Me.ColumnLBGruppo.Width = 70
        '
        'ColumnLBAllarme
        '
        Me.ColumnLBAllarme.HeaderText = "Allarme"
        Me.ColumnLBAllarme.MinimumWidth = 6
        Me.ColumnLBAllarme.Name = "ColumnLBAllarme"
        Me.ColumnLBAllarme.Width = 68
        '
        'ColumnLBConteggio
        '
        Me.ColumnLBConteggio.HeaderText = "Conteggio"
        Me.ColumnLBConteggio.MinimumWidth = 6
        Me.ColumnLBConteggio.Name = "ColumnLBConteggio"
        Me.ColumnLBConteggio.Width = 85
        '
        'ColumnGetVal
        '
        Me.ColumnGetVal.HeaderText = "Get"
        Me.ColumnGetVal.MinimumWidth = 6
        Me.ColumnGetVal.Name = "ColumnGetVal"
        Me.ColumnGetVal.Text = "GET"
        Me.ColumnGetVal.UseColumnTextForButtonValue = True
        Me.ColumnGetVal.Visible = False
        Me.ColumnGetVal.Width = 29
        '
        'ColumnSetVal
        '
        Me.ColumnSetVal.HeaderText = "Set"
        Me.ColumnSetVal.MinimumWidth = 6
        Me.ColumnSetVal.Name = "ColumnSetVal"
        Me.ColumnSetVal.Text = "SET"
        Me.ColumnSetVal.UseColumnTextForButtonValue = True
        Me.ColumnSetVal.Visible = False
        Me.ColumnSetVal.Width = 27
        '
        'ColumnAddr
        '
        Me.ColumnAddr.HeaderText = "Indirizzo"
        Me.ColumnAddr.MinimumWidth = 6
        Me.ColumnAddr.Name = "ColumnAddr"
        Me.ColumnAddr.ReadOnly = True
        Me.ColumnAddr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnAddr.Width = 55
        '
        'ColumnDescription
        '
        Me.ColumnDescription.HeaderText = "Descrizione"
        Me.ColumnDescription.MinimumWidth = 6
        Me.ColumnDescription.Name = "ColumnDescription"
        Me.ColumnDescription.ReadOnly = True
        Me.ColumnDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnDescription.Width = 70
        '
        'ColumnValue
        '
        Me.ColumnValue.HeaderText = "Valore"
        Me.ColumnValue.MinimumWidth = 6
        Me.ColumnValue.Name = "ColumnValue"
        Me.ColumnValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnValue.Width = 43
        '
        'ColumnNotes
        '
        Me.ColumnNotes.HeaderText = "Notes"
        Me.ColumnNotes.MinimumWidth = 6
        Me.ColumnNotes.Name = "ColumnNotes"
        Me.ColumnNotes.ReadOnly = True
        Me.ColumnNotes.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnNotes.Visible = False
        Me.ColumnNotes.Width = 41
        '
        'ColumnUM
        '
        Me.ColumnUM.HeaderText = "U.M."
        Me.ColumnUM.MinimumWidth = 6
        Me.ColumnUM.Name = "ColumnUM"
        Me.ColumnUM.ReadOnly = True
        Me.ColumnUM.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnUM.Width = 35
        '
        'ColumnMultiplier
        '
        Me.ColumnMultiplier.HeaderText = "Moltiplicatore"
        Me.ColumnMultiplier.MinimumWidth = 6
        Me.ColumnMultiplier.Name = "ColumnMultiplier"
        Me.ColumnMultiplier.ReadOnly = True
        Me.ColumnMultiplier.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnMultiplier.Width = 83
        '
        'ColumnHidden
        '
        Me.ColumnHidden.HeaderText = "Nascosto"
        Me.ColumnHidden.MinimumWidth = 6
        Me.ColumnHidden.Name = "ColumnHidden"
        Me.ColumnHidden.ReadOnly = True
        Me.ColumnHidden.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnHidden.Width = 58
        '
        'ColumnHelp
        '
        Me.ColumnHelp.HeaderText = "Aiuto"
        Me.ColumnHelp.MinimumWidth = 6
        Me.ColumnHelp.Name = "ColumnHelp"
        Me.ColumnHelp.ReadOnly = True
        Me.ColumnHelp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnHelp.Visible = False
        Me.ColumnHelp.Width = 39
        '
        'ColumnTypeExtra
        '
        Me.ColumnTypeExtra.HeaderText = "Type extra"
        Me.ColumnTypeExtra.MinimumWidth = 6
        Me.ColumnTypeExtra.Name = "ColumnTypeExtra"
        Me.ColumnTypeExtra.ReadOnly = True
        Me.ColumnTypeExtra.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnTypeExtra.Visible = False
        Me.ColumnTypeExtra.Width = 61
        '
        'ColumnType
        '
        Me.ColumnType.HeaderText = "Type"
        Me.ColumnType.MinimumWidth = 6
        Me.ColumnType.Name = "ColumnType"
        Me.ColumnType.ReadOnly = True
        Me.ColumnType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnType.Visible = False
        Me.ColumnType.Width = 33
        '
        'ColumnOffset
        '
        Me.ColumnOffset.HeaderText = "Offset"
        Me.ColumnOffset.MinimumWidth = 6
        Me.ColumnOffset.Name = "ColumnOffset"
        Me.ColumnOffset.ReadOnly = True
        Me.ColumnOffset.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnOffset.Visible = False
        Me.ColumnOffset.Width = 43
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Ore ECU"
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 73
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Minuti"
        Me.DataGridViewTextBoxColumn2.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 64
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Gruppo"
        Me.DataGridViewTextBoxColumn3.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 70
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Allarme"
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 68
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Conteggio"
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 85
        '
        'DataGridViewButtonColumn1
        '
        Me.DataGridViewButtonColumn1.HeaderText = "Get"
        Me.DataGridViewButtonColumn1.MinimumWidth = 6
        Me.DataGridViewButtonColumn1.Name = "DataGridViewButtonColumn1"
        Me.DataGridViewButtonColumn1.Text = "GET"
        Me.DataGridViewButtonColumn1.UseColumnTextForButtonValue = True
        Me.DataGridViewButtonColumn1.Visible = False
        Me.DataGridViewButtonColumn1.Width = 29
        '
        'DataGridViewButtonColumn2
        '
        Me.DataGridViewButtonColumn2.HeaderText = "Set"
        Me.DataGridViewButtonColumn2.MinimumWidth = 6
        Me.DataGridViewButtonColumn2.Name = "DataGridViewButtonColumn2"
        Me.DataGridViewButtonColumn2.Text = "SET"
        Me.DataGridViewButtonColumn2.UseColumnTextForButtonValue = True
        Me.DataGridViewButtonColumn2.Visible = False
        Me.DataGridViewButtonColumn2.Width = 27
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Indirizzo"
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 55
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.HeaderText = "Descrizione"
        Me.DataGridViewTextBoxColumn7.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Width = 70
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.HeaderText = "Valore"
        Me.DataGridViewTextBoxColumn8.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn8.Width = 43
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.HeaderText = "Notes"
        Me.DataGridViewTextBoxColumn9.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        Me.DataGridViewTextBoxColumn9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn9.Visible = False
        Me.DataGridViewTextBoxColumn9.Width = 41
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.HeaderText = "U.M."
        Me.DataGridViewTextBoxColumn10.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn10.Width = 35
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.HeaderText = "Moltiplicatore"
        Me.DataGridViewTextBoxColumn11.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn11.Width = 83
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.HeaderText = "Nascosto"
        Me.DataGridViewTextBoxColumn12.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn12.Width = 58
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.HeaderText = "Aiuto"
        Me.DataGridViewTextBoxColumn13.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn13.Visible = False
        Me.DataGridViewTextBoxColumn13.Width = 39
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.HeaderText = "Type extra"
        Me.DataGridViewTextBoxColumn14.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn14.Visible = False
        Me.DataGridViewTextBoxColumn14.Width = 61
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.HeaderText = "Type"
        Me.DataGridViewTextBoxColumn15.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn15.Visible = False
        Me.DataGridViewTextBoxColumn15.Width = 33
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "Offset"
        Me.DataGridViewTextBoxColumn16.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn16.Visible = False
        Me.DataGridViewTextBoxColumn16.Width = 43
        '
        'ToolStripMenuItem50
        '
        Me.ToolStripMenuItem50.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ToolStripMenuItem50.Image = CType(resources.GetObject("ToolStripMenuItem50.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem50.Name = "ToolStripMenuItem50"
        Me.ToolStripMenuItem50.Size = New System.Drawing.Size(53, 20)
        Me.ToolStripMenuItem50.Text = "ETS"
        '
        'ToolStripMenuItem51
        '
        Me.ToolStripMenuItem51.Name = "ToolStripMenuItem51"
        Me.ToolStripMenuItem51.Size = New System.Drawing.Size(195, 22)
        Me.ToolStripMenuItem51.Text = "Codici ETS"
        '
        'ToolStripMenuItem55
        '
        Me.ToolStripMenuItem55.Name = "ToolStripMenuItem55"
        Me.ToolStripMenuItem55.Size = New System.Drawing.Size(195, 22)
        Me.ToolStripMenuItem55.Text = "Manuale completo ETS"
        '
        'ToolStripMenuItem56
        '
        Me.ToolStripMenuItem56.Name = "ToolStripMenuItem56"
        Me.ToolStripMenuItem56.Size = New System.Drawing.Size(195, 22)
        Me.ToolStripMenuItem56.Text = "Sostituzione ETS"
        '
        'ToolStripMenuItem58
        '
        Me.ToolStripMenuItem58.Name = "ToolStripMenuItem58"
        Me.ToolStripMenuItem58.Size = New System.Drawing.Size(195, 22)
        Me.ToolStripMenuItem58.Text = "Lettore Badge Office"
        '
        'ETSConfigurazioneToolStripMenuItem
        '
        Me.ETSConfigurazioneToolStripMenuItem.Image = CType(resources.GetObject("ETSConfigurazioneToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ETSConfigurazioneToolStripMenuItem.Name = "ETSConfigurazioneToolStripMenuItem"
        Me.ETSConfigurazioneToolStripMenuItem.Size = New System.Drawing.Size(137, 20)
        Me.ETSConfigurazioneToolStripMenuItem.Text = "Configurazione ETS"
        '
        'MessaInServizioETSToolStripMenuItem
        '
        Me.MessaInServizioETSToolStripMenuItem.Name = "MessaInServizioETSToolStripMenuItem"
        Me.MessaInServizioETSToolStripMenuItem.Size = New System.Drawing.Size(298, 22)
        Me.MessaInServizioETSToolStripMenuItem.Text = "Messa in servizio ETS"
        '
        'ConfigurazioneContattoriToolStripMenuItem
        '
        Me.ConfigurazioneContattoriToolStripMenuItem.Name = "ConfigurazioneContattoriToolStripMenuItem"
        Me.ConfigurazioneContattoriToolStripMenuItem.Size = New System.Drawing.Size(298, 22)
        Me.ConfigurazioneContattoriToolStripMenuItem.Text = "Configurazione Contattori"
        '
        'ConfigurazioneSoglieUrtoETSToolStripMenuItem
        '
        Me.ConfigurazioneSoglieUrtoETSToolStripMenuItem.Name = "ConfigurazioneSoglieUrtoETSToolStripMenuItem"
        Me.ConfigurazioneSoglieUrtoETSToolStripMenuItem.Size = New System.Drawing.Size(298, 22)
        Me.ConfigurazioneSoglieUrtoETSToolStripMenuItem.Text = "Configurazione soglie urto ETS"
        '
        'ConfigurazioneCodPinTastieraETSTouchToolStripMenuItem
        '
        Me.ConfigurazioneCodPinTastieraETSTouchToolStripMenuItem.Name = "ConfigurazioneCodPinTastieraETSTouchToolStripMenuItem"
        Me.ConfigurazioneCodPinTastieraETSTouchToolStripMenuItem.Size = New System.Drawing.Size(298, 22)
        Me.ConfigurazioneCodPinTastieraETSTouchToolStripMenuItem.Text = "Configurazione cod. Pin tastiera ETS Touch"
        '
        'ConfigurazioneProfiliUtenteTALRATIXToolStripMenuItem
        '
        Me.ConfigurazioneProfiliUtenteTALRATIXToolStripMenuItem.Name = "ConfigurazioneProfiliUtenteTALRATIXToolStripMenuItem"
        Me.ConfigurazioneProfiliUtenteTALRATIXToolStripMenuItem.Size = New System.Drawing.Size(298, 22)
        Me.ConfigurazioneProfiliUtenteTALRATIXToolStripMenuItem.Text = "Configurazione profili utente TALRATIX"
        '
        'ConversioneDaETSLECUAETSETSDNToolStripMenuItem
        '
        Me.ConversioneDaETSLECUAETSETSDNToolStripMenuItem.Name = "ConversioneDaETSLECUAETSETSDNToolStripMenuItem"
        Me.ConversioneDaETSLECUAETSETSDNToolStripMenuItem.Size = New System.Drawing.Size(298, 22)
        Me.ConversioneDaETSLECUAETSETSDNToolStripMenuItem.Text = "Conversione da ETS TALRATIX a ETS+ETSDN"
        '
        'ETSSaftyToolStripMenuItem
        '
        Me.ETSSaftyToolStripMenuItem.Image = CType(resources.GetObject("ETSSaftyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ETSSaftyToolStripMenuItem.Name = "ETSSaftyToolStripMenuItem"
        Me.ETSSaftyToolStripMenuItem.Size = New System.Drawing.Size(122, 20)
        Me.ETSSaftyToolStripMenuItem.Text = "ETS Anticollision"
        '
        'ETSAnticollisionTalratixQuiToolStripMenuItem
        '
        Me.ETSAnticollisionTalratixQuiToolStripMenuItem.Name = "ETSAnticollisionTalratixQuiToolStripMenuItem"
        Me.ETSAnticollisionTalratixQuiToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ETSAnticollisionTalratixQuiToolStripMenuItem.Text = "ETS Anticollision Talratix quick start manual"
        '
        'ETSAnticollisionConfigurationToolStripMenuItem
        '
        Me.ETSAnticollisionConfigurationToolStripMenuItem.Name = "ETSAnticollisionConfigurationToolStripMenuItem"
        Me.ETSAnticollisionConfigurationToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ETSAnticollisionConfigurationToolStripMenuItem.Text = "ETS Anticollision Talratix configuration"
        '
        'ITAETSquickstartmanualToolStripMenuItem
        '
        Me.ITAETSquickstartmanualToolStripMenuItem.Name = "ITAETSquickstartmanualToolStripMenuItem"
        Me.ITAETSquickstartmanualToolStripMenuItem.Size = New System.Drawing.Size(290, 22)
        Me.ITAETSquickstartmanualToolStripMenuItem.Text = "ETS Safety quick start manual"
        '
        'RadarToolStripMenuItem
        '
        Me.RadarToolStripMenuItem.Image = CType(resources.GetObject("RadarToolStripMenuItem.Image"), System.Drawing.Image)
        Me.RadarToolStripMenuItem.Name = "RadarToolStripMenuItem"
        Me.RadarToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.RadarToolStripMenuItem.Text = "Radar"
        '
        'ITAManualeRadarStandaloneToolStripMenuItem
        '
        Me.ITAManualeRadarStandaloneToolStripMenuItem.Name = "ITAManualeRadarStandaloneToolStripMenuItem"
        Me.ITAManualeRadarStandaloneToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.ITAManualeRadarStandaloneToolStripMenuItem.Text = "ITA-Manuale-Radar-Standalone"
        '
        'FESDManualeconfigurazionelaneradarToolStripMenuItem
        '
        Me.FESDManualeconfigurazionelaneradarToolStripMenuItem.Name = "FESDManualeconfigurazionelaneradarToolStripMenuItem"
        Me.FESDManualeconfigurazionelaneradarToolStripMenuItem.Size = New System.Drawing.Size(279, 22)
        Me.FESDManualeconfigurazionelaneradarToolStripMenuItem.Text = "FESD-Manualeconfigurazionelaneradar"
        '
        'LaserSoffittoToolStripMenuItem
        '
        Me.LaserSoffittoToolStripMenuItem.Image = CType(resources.GetObject("LaserSoffittoToolStripMenuItem.Image"), System.Drawing.Image)
        Me.LaserSoffittoToolStripMenuItem.Name = "LaserSoffittoToolStripMenuItem"
        Me.LaserSoffittoToolStripMenuItem.Size = New System.Drawing.Size(104, 20)
        Me.LaserSoffittoToolStripMenuItem.Text = "Laser Soffitto"
        '
        'ITAManualeLaserSoffittoToolStripMenuItem
        '
        Me.ITAManualeLaserSoffittoToolStripMenuItem.Name = "ITAManualeLaserSoffittoToolStripMenuItem"
        Me.ITAManualeLaserSoffittoToolStripMenuItem.Size = New System.Drawing.Size(217, 22)
        Me.ITAManualeLaserSoffittoToolStripMenuItem.Text = "ITA-Manuale-Laser-Soffitto"
        '
        'PortaleZalviNixToolStripMenuItem
        '
        Me.PortaleZalviNixToolStripMenuItem.Image = CType(resources.GetObject("PortaleZalviNixToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PortaleZalviNixToolStripMenuItem.Name = "PortaleZalviNixToolStripMenuItem"
        Me.PortaleZalviNixToolStripMenuItem.Size = New System.Drawing.Size(131, 20)
        Me.PortaleZalviNixToolStripMenuItem.Text = "Portale ZalviNix"
        '
        'ConfigurazioneFWDaPortaleToolStripMenuItem
        '
        Me.ConfigurazioneFWDaPortaleToolStripMenuItem.Name = "ConfigurazioneFWDaPortaleToolStripMenuItem"
        Me.ConfigurazioneFWDaPortaleToolStripMenuItem.Size = New System.Drawing.Size(246, 22)
        Me.ConfigurazioneFWDaPortaleToolStripMenuItem.Text = "Aggiornamento FW da portale"
        '
        'AggiornareBDILECUDaRemotoToolStripMenuItem1
        '
        Me.AggiornareBDILECUDaRemotoToolStripMenuItem1.Name = "AggiornareBDILECUDaRemotoToolStripMenuItem1"
        Me.AggiornareBDILECUDaRemotoToolStripMenuItem1.Size = New System.Drawing.Size(246, 22)
        Me.AggiornareBDILECUDaRemotoToolStripMenuItem1.Text = "Aggiornare BDI TALRATIX da Remoto"
        '
        'ProcedureToolStripMenuItem
        '
        Me.ProcedureToolStripMenuItem.Name = "ProcedureToolStripMenuItem"
        Me.ProcedureToolStripMenuItem.Size = New System.Drawing.Size(127, 20)
        Me.ProcedureToolStripMenuItem.Text = "Procedure TTControl"
        '
        'ProceduraFlashTTDownloaderToolStripMenuItem
        '
        Me.ProceduraFlashTTDownloaderToolStripMenuItem.Name = "ProceduraFlashTTDownloaderToolStripMenuItem"
        Me.ProceduraFlashTTDownloaderToolStripMenuItem.Size = New System.Drawing.Size(364, 22)
        Me.ProceduraFlashTTDownloaderToolStripMenuItem.Text = "Procedura Flash TTDownloader"
        '
        'ProceduraCreareEInstallareBootloaderTTDownloaderToolStripMenuItem
        '
        Me.ProceduraCreareEInstallareBootloaderTTDownloaderToolStripMenuItem.Name = "ProceduraCreareEInstallareBootloaderTTDownloaderToolStripMenuItem"
        Me.ProceduraCreareEInstallareBootloaderTTDownloaderToolStripMenuItem.Size = New System.Drawing.Size(364, 22)
        Me.ProceduraCreareEInstallareBootloaderTTDownloaderToolStripMenuItem.Text = "Procedura Creare e installare Bootloader TTDownloader"
        '
        'ProceduraConversioneSchedaTTcontrolToolStripMenuItem
        '
        Me.ProceduraConversioneSchedaTTcontrolToolStripMenuItem.Name = "ProceduraConversioneSchedaTTcontrolToolStripMenuItem"
        Me.ProceduraConversioneSchedaTTcontrolToolStripMenuItem.Size = New System.Drawing.Size(364, 22)
        Me.ProceduraConversioneSchedaTTcontrolToolStripMenuItem.Text = "Procedura conversione scheda TTcontrol"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ToolStripMenuItem3.Image = CType(resources.GetObject("ToolStripMenuItem3.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(155, 20)
        Me.ToolStripMenuItem3.Text = "Documenti CanConsol"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(257, 22)
        Me.ToolStripMenuItem4.Text = "PC Canconsol 089"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(257, 22)
        Me.ToolStripMenuItem5.Text = "Autotuning Procedure"
        '
        'AquisizioneEncoderEResolverToolStripMenuItem
        '
        Me.AquisizioneEncoderEResolverToolStripMenuItem.Name = "AquisizioneEncoderEResolverToolStripMenuItem"
        Me.AquisizioneEncoderEResolverToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.AquisizioneEncoderEResolverToolStripMenuItem.Text = "Aquisizione Encoder e resolver"
        '
        'ProcedureSBSAutotuning2ucToolStripMenuItem
        '
        Me.ProcedureSBSAutotuning2ucToolStripMenuItem.Name = "ProcedureSBSAutotuning2ucToolStripMenuItem"
        Me.ProcedureSBSAutotuning2ucToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.ProcedureSBSAutotuning2ucToolStripMenuItem.Text = "Procedure S.B.S. Autotuning 2uc"
        '
        'CurrentTorqueProfileToolStripMenuItem
        '
        Me.CurrentTorqueProfileToolStripMenuItem.Name = "CurrentTorqueProfileToolStripMenuItem"
        Me.CurrentTorqueProfileToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.CurrentTorqueProfileToolStripMenuItem.Text = "Current Torque profile"
        '
        'PCCanconsoleCanTraceAquisitionToolStripMenuItem
        '
        Me.PCCanconsoleCanTraceAquisitionToolStripMenuItem.Name = "PCCanconsoleCanTraceAquisitionToolStripMenuItem"
        Me.PCCanconsoleCanTraceAquisitionToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.PCCanconsoleCanTraceAquisitionToolStripMenuItem.Text = "PCCanconsole can trace aquisition"
        '
        'ConfDeviceFileForCustomerToolStripMenuItem
        '
        Me.ConfDeviceFileForCustomerToolStripMenuItem.Name = "ConfDeviceFileForCustomerToolStripMenuItem"
        Me.ConfDeviceFileForCustomerToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.ConfDeviceFileForCustomerToolStripMenuItem.Text = "Conf. device file for customer"
        '
        'ZapiInMProductionListToolStripMenuItem
        '
        Me.ZapiInMProductionListToolStripMenuItem.Name = "ZapiInMProductionListToolStripMenuItem"
        Me.ZapiInMProductionListToolStripMenuItem.Size = New System.Drawing.Size(257, 22)
        Me.ZapiInMProductionListToolStripMenuItem.Text = "Zapi & In-M production list"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Image = CType(resources.GetObject("ToolStripMenuItem6.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(163, 20)
        Me.ToolStripMenuItem6.Text = "Documenti PC CanFlash"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(122, 22)
        Me.ToolStripMenuItem7.Text = "CanFlash"
        '
        'FirmwareEProtocolloCanopenToolStripMenuItem
        '
        Me.FirmwareEProtocolloCanopenToolStripMenuItem.Image = CType(resources.GetObject("FirmwareEProtocolloCanopenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FirmwareEProtocolloCanopenToolStripMenuItem.Name = "FirmwareEProtocolloCanopenToolStripMenuItem"
        Me.FirmwareEProtocolloCanopenToolStripMenuItem.Size = New System.Drawing.Size(205, 20)
        Me.FirmwareEProtocolloCanopenToolStripMenuItem.Text = "Firmware e protocollo can-open"
        '
        'FirmwareCanopenToolStripMenuItem
        '
        Me.FirmwareCanopenToolStripMenuItem.Name = "FirmwareCanopenToolStripMenuItem"
        Me.FirmwareCanopenToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.FirmwareCanopenToolStripMenuItem.Text = "Firmware can-open"
        '
        'ProtocolloCanopenToolStripMenuItem
        '
        Me.ProtocolloCanopenToolStripMenuItem.Name = "ProtocolloCanopenToolStripMenuItem"
        Me.ProtocolloCanopenToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.ProtocolloCanopenToolStripMenuItem.Text = "Protocollo can-open"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Image = CType(resources.GetObject("ToolStripMenuItem9.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(145, 20)
        Me.ToolStripMenuItem9.Text = "Documenti WinFlash"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(192, 22)
        Me.ToolStripMenuItem10.Text = "WinFlash 1.47"
        '
        'GuidaRapidaWinFlashToolStripMenuItem
        '
        Me.GuidaRapidaWinFlashToolStripMenuItem.Name = "GuidaRapidaWinFlashToolStripMenuItem"
        Me.GuidaRapidaWinFlashToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.GuidaRapidaWinFlashToolStripMenuItem.Text = "Guida rapida WinFlash"
        '
        'WinFlashManualeToolStripMenuItem
        '
        Me.WinFlashManualeToolStripMenuItem.Name = "WinFlashManualeToolStripMenuItem"
        Me.WinFlashManualeToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.WinFlashManualeToolStripMenuItem.Text = "WinFlash manuale"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(44, 37)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(85, 13)
        Me.Label14.TabIndex = 30
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(44, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(83, 13)
        Me.Label13.TabIndex = 31
        '
        'PictureBox40
        '
        Me.PictureBox40.Image = CType(resources.GetObject("PictureBox40.Image"), System.Drawing.Image)
        Me.PictureBox40.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox40.Location = New System.Drawing.Point(79, 86)
        Me.PictureBox40.Name = "PictureBox40"
        Me.PictureBox40.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox40.TabIndex = 120
        Me.PictureBox40.TabStop = False
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(3, 36)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(40, 20)
        Me.TextBox11.TabIndex = 120
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(3, 14)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(40, 20)
        Me.TextBox10.TabIndex = 120
        '
        'PictureBox23
        '
        Me.PictureBox23.Image = CType(resources.GetObject("PictureBox23.Image"), System.Drawing.Image)
        Me.PictureBox23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox23.Location = New System.Drawing.Point(5, 86)
        Me.PictureBox23.Name = "PictureBox23"
        Me.PictureBox23.Size = New System.Drawing.Size(18, 18)
        Me.PictureBox23.TabIndex = 122
        Me.PictureBox23.TabStop = False
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(3, 57)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(40, 20)
        Me.TextBox9.TabIndex = 123
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(47, 59)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(74, 13)
        Me.Label12.TabIndex = 124
        '
        'Button18
        '
        Me.Button18.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button18.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button18.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button18.Image = CType(resources.GetObject("Button18.Image"), System.Drawing.Image)
        Me.Button18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button18.Location = New System.Drawing.Point(41, 86)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(18, 18)
        Me.Button18.TabIndex = 137
        Me.Button18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button18.UseVisualStyleBackColor = True
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ToolStripMenuItem8.Image = CType(resources.GetObject("ToolStripMenuItem8.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(74, 20)
        Me.ToolStripMenuItem8.Text = "Schemi"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(213, 22)
        Me.ToolStripMenuItem11.Text = "Funzionale AC 2MT EL 2uc"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(213, 22)
        Me.ToolStripMenuItem12.Text = "Funzionale AC 3MT EL 2uc"
        '
        'ToolsToolStripMenuItem2
        '
        Me.ToolsToolStripMenuItem2.Image = CType(resources.GetObject("ToolsToolStripMenuItem2.Image"), System.Drawing.Image)
        Me.ToolsToolStripMenuItem2.Name = "ToolsToolStripMenuItem2"
        Me.ToolsToolStripMenuItem2.Size = New System.Drawing.Size(62, 20)
        Me.ToolsToolStripMenuItem2.Text = "Tools"
        '
        'ApriGrafici2ucToolStripMenuItem
        '
        Me.ApriGrafici2ucToolStripMenuItem.Name = "ApriGrafici2ucToolStripMenuItem"
        Me.ApriGrafici2ucToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ApriGrafici2ucToolStripMenuItem.Text = "Acc. Modulation"
        '
        'ApriToolStripMenuItem
        '
        Me.ApriToolStripMenuItem.Image = CType(resources.GetObject("ApriToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ApriToolStripMenuItem.Name = "ApriToolStripMenuItem"
        Me.ApriToolStripMenuItem.Size = New System.Drawing.Size(57, 20)
        Me.ApriToolStripMenuItem.Text = "Apri"
        '
        'HistoryProgettiToolStripMenuItem1
        '
        Me.HistoryProgettiToolStripMenuItem1.Image = CType(resources.GetObject("HistoryProgettiToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.HistoryProgettiToolStripMenuItem1.Name = "HistoryProgettiToolStripMenuItem1"
        Me.HistoryProgettiToolStripMenuItem1.Size = New System.Drawing.Size(118, 20)
        Me.HistoryProgettiToolStripMenuItem1.Text = "History Progetti"
        '
        'HistoryACToolStripMenuItem
        '
        Me.HistoryACToolStripMenuItem.Name = "HistoryACToolStripMenuItem"
        Me.HistoryACToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.HistoryACToolStripMenuItem.Text = "History AC "
        '
        'PictureBox35
        '
        Me.PictureBox35.Image = CType(resources.GetObject("PictureBox35.Image"), System.Drawing.Image)
        Me.PictureBox35.Location = New System.Drawing.Point(6, 66)
        Me.PictureBox35.Name = "PictureBox35"
        Me.PictureBox35.Size = New System.Drawing.Size(85, 100)
        Me.PictureBox35.TabIndex = 15
        Me.PictureBox35.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(104, 66)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(85, 100)
        Me.PictureBox4.TabIndex = 18
        Me.PictureBox4.TabStop = False
        '
        'Button41
        '
        Me.Button41.Image = CType(resources.GetObject("Button41.Image"), System.Drawing.Image)
        Me.Button41.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button41.Location = New System.Drawing.Point(93, 15)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(98, 22)
        Me.Button41.TabIndex = 18
        Me.Button41.Text = "TTDowloader"
        Me.Button41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button41.UseVisualStyleBackColor = True
        '
        'Button40
        '
        Me.Button40.Image = CType(resources.GetObject("Button40.Image"), System.Drawing.Image)
        Me.Button40.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button40.Location = New System.Drawing.Point(6, 15)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(81, 22)
        Me.Button40.TabIndex = 19
        Me.Button40.Text = "TALRATIX GUI"
        Me.Button40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button40.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button7.Location = New System.Drawing.Point(4, 38)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(99, 22)
        Me.Button7.TabIndex = 156
        Me.Button7.Text = "ETS Tool PC"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button6.Location = New System.Drawing.Point(4, 15)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(99, 22)
        Me.Button6.TabIndex = 155
        Me.Button6.Text = "ETS GUI"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button6.UseVisualStyleBackColor = True
        '
        'PictureBox36
        '
        Me.PictureBox36.Image = CType(resources.GetObject("PictureBox36.Image"), System.Drawing.Image)
        Me.PictureBox36.Location = New System.Drawing.Point(12, 66)
        Me.PictureBox36.Name = "PictureBox36"
        Me.PictureBox36.Size = New System.Drawing.Size(85, 100)
        Me.PictureBox36.TabIndex = 15
        Me.PictureBox36.TabStop = False
        '
        'Button15
        '
        Me.Button15.Image = CType(resources.GetObject("Button15.Image"), System.Drawing.Image)
        Me.Button15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button15.Location = New System.Drawing.Point(6, 37)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(105, 22)
        Me.Button15.TabIndex = 158
        Me.Button15.Text = "UCScope Moog"
        Me.Button15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button15.UseVisualStyleBackColor = True
        '
        'PictureBox37
        '
        Me.PictureBox37.Image = CType(resources.GetObject("PictureBox37.Image"), System.Drawing.Image)
        Me.PictureBox37.Location = New System.Drawing.Point(13, 67)
        Me.PictureBox37.Name = "PictureBox37"
        Me.PictureBox37.Size = New System.Drawing.Size(85, 100)
        Me.PictureBox37.TabIndex = 15
        Me.PictureBox37.TabStop = False
        '
        'Button43
        '
        Me.Button43.Image = CType(resources.GetObject("Button43.Image"), System.Drawing.Image)
        Me.Button43.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button43.Location = New System.Drawing.Point(6, 15)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(105, 22)
        Me.Button43.TabIndex = 156
        Me.Button43.Text = "GUI Moog"
        Me.Button43.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button43.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Image = CType(resources.GetObject("Button19.Image"), System.Drawing.Image)
        Me.Button19.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button19.Location = New System.Drawing.Point(2, 15)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(105, 22)
        Me.Button19.TabIndex = 159
        Me.Button19.Text = "CanSpy"
        Me.Button19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button19.UseVisualStyleBackColor = True
        '
        'PictureBox38
        '
        Me.PictureBox38.Image = CType(resources.GetObject("PictureBox38.Image"), System.Drawing.Image)
        Me.PictureBox38.Location = New System.Drawing.Point(6, 66)
        Me.PictureBox38.Name = "PictureBox38"
        Me.PictureBox38.Size = New System.Drawing.Size(85, 100)
        Me.PictureBox38.TabIndex = 14
        Me.PictureBox38.TabStop = False
        '
        'Button22
        '
        Me.Button22.Image = CType(resources.GetObject("Button22.Image"), System.Drawing.Image)
        Me.Button22.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button22.Location = New System.Drawing.Point(108, 37)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(90, 22)
        Me.Button22.TabIndex = 160
        Me.Button22.Text = "BMSMonitor"
        Me.Button22.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button42
        '
        Me.Button42.Image = CType(resources.GetObject("Button42.Image"), System.Drawing.Image)
        Me.Button42.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button42.Location = New System.Drawing.Point(2, 37)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(105, 22)
        Me.Button42.TabIndex = 157
        Me.Button42.Text = "Battery Check"
        Me.Button42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button42.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Image = CType(resources.GetObject("Button23.Image"), System.Drawing.Image)
        Me.Button23.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button23.Location = New System.Drawing.Point(108, 15)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(90, 22)
        Me.Button23.TabIndex = 155
        Me.Button23.Text = "Fw Updater"
        Me.Button23.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button23.UseVisualStyleBackColor = True
        '
        'PictureBox39
        '
        Me.PictureBox39.Image = CType(resources.GetObject("PictureBox39.Image"), System.Drawing.Image)
        Me.PictureBox39.Location = New System.Drawing.Point(108, 65)
        Me.PictureBox39.Name = "PictureBox39"
        Me.PictureBox39.Size = New System.Drawing.Size(85, 100)
        Me.PictureBox39.TabIndex = 161
        Me.PictureBox39.TabStop = False
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ToolStripMenuItem1.Image = CType(resources.GetObject("ToolStripMenuItem1.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(132, 20)
        Me.ToolStripMenuItem1.Text = "Documenti  Moog"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(139, 22)
        Me.ToolStripMenuItem2.Text = "Inverter"
        '
        'ApriCartellaToolStripMenuItem
        '
        Me.ApriCartellaToolStripMenuItem.Name = "ApriCartellaToolStripMenuItem"
        Me.ApriCartellaToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.ApriCartellaToolStripMenuItem.Text = "Apri Cartella"
        '
        'DocumentiArchimedeBatterieToolStripMenuItem
        '
        Me.DocumentiArchimedeBatterieToolStripMenuItem.Image = CType(resources.GetObject("DocumentiArchimedeBatterieToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DocumentiArchimedeBatterieToolStripMenuItem.Name = "DocumentiArchimedeBatterieToolStripMenuItem"
        Me.DocumentiArchimedeBatterieToolStripMenuItem.Size = New System.Drawing.Size(198, 20)
        Me.DocumentiArchimedeBatterieToolStripMenuItem.Text = "Documenti Archimede Batterie"
        '
        'GuidaBMSMonitorToolStripMenuItem
        '
        Me.GuidaBMSMonitorToolStripMenuItem.Name = "GuidaBMSMonitorToolStripMenuItem"
        Me.GuidaBMSMonitorToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.GuidaBMSMonitorToolStripMenuItem.Text = "Guida BMSMonitor"
        '
        'ApriCartellaToolStripMenuItem1
        '
        Me.ApriCartellaToolStripMenuItem1.Name = "ApriCartellaToolStripMenuItem1"
        Me.ApriCartellaToolStripMenuItem1.Size = New System.Drawing.Size(175, 22)
        Me.ApriCartellaToolStripMenuItem1.Text = "Apri Cartella"
        '
        'HistoryProgettiToolStripMenuItem
        '
        Me.HistoryProgettiToolStripMenuItem.Image = CType(resources.GetObject("HistoryProgettiToolStripMenuItem.Image"), System.Drawing.Image)
        Me.HistoryProgettiToolStripMenuItem.Name = "HistoryProgettiToolStripMenuItem"
        Me.HistoryProgettiToolStripMenuItem.Size = New System.Drawing.Size(118, 20)
        Me.HistoryProgettiToolStripMenuItem.Text = "History Progetti"
        '
        'HVPrototypeBriviRixToolStripMenuItem
        '
        Me.HVPrototypeBriviRixToolStripMenuItem.Name = "HVPrototypeBriviRixToolStripMenuItem"
        Me.HVPrototypeBriviRixToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.HVPrototypeBriviRixToolStripMenuItem.Text = "HV Prototype BriviRix"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1
        '
        'PbInfo
        '
        Me.PbInfo.Image = CType(resources.GetObject("PbInfo.Image"), System.Drawing.Image)
        Me.PbInfo.Location = New System.Drawing.Point(984, 27)
        Me.PbInfo.Name = "PbInfo"
        Me.PbInfo.Size = New System.Drawing.Size(29, 27)
        Me.PbInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PbInfo.TabIndex = 209
        Me.PbInfo.TabStop = False
        '
        'GBPassword
        '
        Me.GBPassword.Controls.Add(Me.OK)
        Me.GBPassword.Controls.Add(Me.PasswordTextBox)
        Me.GBPassword.Location = New System.Drawing.Point(8, 15)
        Me.GBPassword.Name = "GBPassword"
        Me.GBPassword.Size = New System.Drawing.Size(141, 48)
        Me.GBPassword.TabIndex = 231
        Me.GBPassword.TabStop = False
        Me.GBPassword.Text = "Password"
        '
        'OK
        '
        Me.OK.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OK.Location = New System.Drawing.Point(110, 17)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(25, 25)
        Me.OK.TabIndex = 9
        Me.OK.Text = "&OK"
        '
        'PasswordTextBox
        '
        Me.PasswordTextBox.Location = New System.Drawing.Point(5, 20)
        Me.PasswordTextBox.Name = "PasswordTextBox"
        Me.PasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.PasswordTextBox.Size = New System.Drawing.Size(96, 20)
        Me.PasswordTextBox.TabIndex = 8
        '
        'FlowLayoutPanelServiceControl
        '
        Me.FlowLayoutPanelServiceControl.BackColor = System.Drawing.SystemColors.Control
        Me.FlowLayoutPanelServiceControl.Location = New System.Drawing.Point(178, 18)
        Me.FlowLayoutPanelServiceControl.Name = "FlowLayoutPanelServiceControl"
        Me.FlowLayoutPanelServiceControl.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FlowLayoutPanelServiceControl.Size = New System.Drawing.Size(780, 40)
        Me.FlowLayoutPanelServiceControl.TabIndex = 232
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(1040, 70)
        Me.Controls.Add(Me.GBPassword)
        Me.Controls.Add(Me.FlowLayoutPanelServiceControl)
        Me.Controls.Add(Me.PbInfo)
        Me.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Form1"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Style = MetroFramework.MetroColorStyle.Red
        Me.Text = "ServiceControl"
        CType(Me.PictureBox40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PbInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBPassword.ResumeLayout(False)
        Me.GBPassword.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ColumnLBOre As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnLBMinuti As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnLBGruppo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnLBAllarme As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnLBConteggio As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnGetVal As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColumnSetVal As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents ColumnAddr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnNotes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnUM As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnMultiplier As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnHidden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnHelp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnTypeExtra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnOffset As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewButtonColumn1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents DataGridViewButtonColumn2 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripMenuItem50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem51 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem55 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem56 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem58 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ETSConfigurazioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MessaInServizioETSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurazioneContattoriToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurazioneSoglieUrtoETSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurazioneCodPinTastieraETSTouchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurazioneProfiliUtenteTALRATIXToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConversioneDaETSLECUAETSETSDNToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ETSSaftyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ETSAnticollisionTalratixQuiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ETSAnticollisionConfigurationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITAETSquickstartmanualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RadarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITAManualeRadarStandaloneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FESDManualeconfigurazionelaneradarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaserSoffittoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ITAManualeLaserSoffittoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PortaleZalviNixToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigurazioneFWDaPortaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AggiornareBDILECUDaRemotoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProcedureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProceduraFlashTTDownloaderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProceduraCreareEInstallareBootloaderTTDownloaderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProceduraConversioneSchedaTTcontrolToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AquisizioneEncoderEResolverToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProcedureSBSAutotuning2ucToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CurrentTorqueProfileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PCCanconsoleCanTraceAquisitionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfDeviceFileForCustomerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZapiInMProductionListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FirmwareEProtocolloCanopenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FirmwareCanopenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProtocolloCanopenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GuidaRapidaWinFlashToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WinFlashManualeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PictureBox40 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox23 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApriGrafici2ucToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApriToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HistoryProgettiToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HistoryACToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox35 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents Button40 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents PictureBox36 As System.Windows.Forms.PictureBox
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents PictureBox37 As System.Windows.Forms.PictureBox
    Friend WithEvents Button43 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents PictureBox38 As System.Windows.Forms.PictureBox
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents PictureBox39 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApriCartellaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DocumentiArchimedeBatterieToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GuidaBMSMonitorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApriCartellaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HistoryProgettiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HVPrototypeBriviRixToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PbInfo As System.Windows.Forms.PictureBox
    Friend WithEvents GBPassword As System.Windows.Forms.GroupBox
    Friend WithEvents PasswordTextBox As System.Windows.Forms.TextBox
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents FlowLayoutPanelServiceControl As System.Windows.Forms.FlowLayoutPanel
End Class
