Partial Class Form1
    Inherits MetroFramework.Forms.MetroForm
    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelMain = New System.Windows.Forms.Panel()
        Me.PanelPassword = New System.Windows.Forms.Panel()
        Me.TextBoxPassword = New System.Windows.Forms.TextBox()
        Me.ButtonOkPassword = New MetroFramework.Controls.MetroButton()
        Me.TabControlMain = New MetroFramework.Controls.MetroTabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.SplitContainerVar = New System.Windows.Forms.SplitContainer()
        Me.ListBoxVarSection = New System.Windows.Forms.ListBox()
        Me.GroupBoxValuePrototype_bool = New System.Windows.Forms.GroupBox()
        Me.FlowLayoutPanelBoolContainer = New System.Windows.Forms.FlowLayoutPanel()
        Me.RadioButton_value = New System.Windows.Forms.RadioButton()
        Me.Button3_remove = New System.Windows.Forms.Button()
        Me.Label2_cursor = New System.Windows.Forms.Label()
        Me.SplitContainerVarManual = New System.Windows.Forms.SplitContainer()
        Me.FlowLayoutPanelVariabili = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.ButtonVarHelp = New MetroFramework.Controls.MetroButton()
        Me.ButtonVarHelpPrototype = New System.Windows.Forms.Button()
        Me.ButtonAddVariabile = New MetroFramework.Controls.MetroButton()
        Me.MetroProgressSpinnerVar = New MetroFramework.Controls.MetroProgressSpinner()
        Me.WebBrowserVarHelp = New System.Windows.Forms.WebBrowser()
        Me.MetroTabPageLogbook = New MetroFramework.Controls.MetroTabPage()
        Me.MetroButtonExport = New MetroFramework.Controls.MetroButton()
        Me.MetroButtonClearLogbook = New MetroFramework.Controls.MetroButton()
        Me.MetroButtonReadLogbook = New MetroFramework.Controls.MetroButton()
        Me.MetroGridLogbook = New TALRATIX.RsMetroGrid()
        Me.ColumnLBOre = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnLBMinuti = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnLBGruppo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnLBAllarme = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnLBConteggio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnLbPercBatt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.SplitContainerPar = New System.Windows.Forms.SplitContainer()
        Me.ListBoxParSection = New System.Windows.Forms.ListBox()
        Me.SplitContainerParManual = New System.Windows.Forms.SplitContainer()
        Me.DataGridViewPar = New TALRATIX.RsMetroGrid()
        Me.ColumnAddr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnGetVal = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColumnSetVal = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.ColumnValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnUM = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnNotes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnMultiplier = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnHidden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnHelp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnTypeExtra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnOffset = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnVarType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MetroProgressSpinnerPar = New MetroFramework.Controls.MetroProgressSpinner()
        Me.WebBrowserParHelp = New System.Windows.Forms.WebBrowser()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ButtonParHelp = New MetroFramework.Controls.MetroButton()
        Me.ButtonAddParametro = New MetroFramework.Controls.MetroButton()
        Me.LabelParStatus = New System.Windows.Forms.Label()
        Me.ButtonReadAllPar = New MetroFramework.Controls.MetroButton()
        Me.ButtonApply = New MetroFramework.Controls.MetroButton()
        Me.ButtonWrite = New MetroFramework.Controls.MetroButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PanelAlarmActive = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.LabelActiveAlarm = New MetroFramework.Controls.MetroLabel()
        Me.Label4 = New MetroFramework.Controls.MetroLabel()
        Me.PictureBoxAlarm = New System.Windows.Forms.PictureBox()
        Me.PanelECURinfo = New System.Windows.Forms.GroupBox()
        Me.PanelSimBg = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.LabelMatricola = New MetroFramework.Controls.MetroLabel()
        Me.LabelSeriesModel = New MetroFramework.Controls.MetroLabel()
        Me.LabelHWFwVersion = New MetroFramework.Controls.MetroLabel()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.GroupBoxValuePrototype_prg = New System.Windows.Forms.GroupBox()
        Me.prg_value = New System.Windows.Forms.ProgressBar()
        Me.button2_remove = New System.Windows.Forms.Button()
        Me.Label1_cursor = New System.Windows.Forms.Label()
        Me.PanelConnection = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.PicTX = New System.Windows.Forms.PictureBox()
        Me.PicRX = New System.Windows.Forms.PictureBox()
        Me.Label8 = New MetroFramework.Controls.MetroLabel()
        Me.LPing = New System.Windows.Forms.Label()
        Me.Label9 = New MetroFramework.Controls.MetroLabel()
        Me.LabelAllowedRoba = New MetroFramework.Controls.MetroLabel()
        Me.LabelClickToConn = New MetroFramework.Controls.MetroLabel()
        Me.PictureBoxConnect = New System.Windows.Forms.PictureBox()
        Me.PictureBoxLogo = New System.Windows.Forms.PictureBox()
        Me.PanelConnectionTypeSelector = New System.Windows.Forms.Panel()
        Me.PanelConnessioneCAN = New System.Windows.Forms.Panel()
        Me.ButtonRefreshPCAN = New MetroFramework.Controls.MetroButton()
        Me.ComboBoxPCANBAUD = New MetroFramework.Controls.MetroComboBox()
        Me.ComboBoxPCANChannels = New MetroFramework.Controls.MetroComboBox()
        Me.LabelBusStatus = New MetroFramework.Controls.MetroLabel()
        Me.ButtonResetBus = New MetroFramework.Controls.MetroButton()
        Me.PanelUSBConnection = New System.Windows.Forms.Panel()
        Me.MetroButtonRefreshUSBPorts = New MetroFramework.Controls.MetroButton()
        Me.MetroComboBoxUSBPorts = New MetroFramework.Controls.MetroComboBox()
        Me.PanelConnessioneWifi = New System.Windows.Forms.Panel()
        Me.ButtonSearchWACs = New MetroFramework.Controls.MetroButton()
        Me.ButtonRefreshPeaks = New MetroFramework.Controls.MetroButton()
        Me.ComboBoxWACIP = New System.Windows.Forms.ComboBox()
        Me.Label1 = New MetroFramework.Controls.MetroLabel()
        Me.LabelTimer = New MetroFramework.Controls.MetroLabel()
        Me.GroupBoxValuePrototype = New System.Windows.Forms.GroupBox()
        Me.button_remove = New System.Windows.Forms.Button()
        Me.label_cursor = New System.Windows.Forms.Label()
        Me.label_value = New System.Windows.Forms.Label()
        Me.DatagridviewPrototype = New TALRATIX.RsMetroGrid()
        Me.GroupBoxRXDelay = New System.Windows.Forms.GroupBox()
        Me.LabelrxDelay = New MetroFramework.Controls.MetroLabel()
        Me.GroupBoxTXDelay = New System.Windows.Forms.GroupBox()
        Me.LabeltxDelay = New MetroFramework.Controls.MetroLabel()
        Me.textbox_value = New System.Windows.Forms.TextBox()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.TCicloSistema = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SlotDiMemoriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpostazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConnessioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CANBusViaPEAKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WiFiViaWACToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PortaCOMUSBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CANBusSerialeViaPEAKToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ModalitàOfflineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LinguaToolStrip = New System.Windows.Forms.ToolStripMenuItem()
        Me.RisparmioEnergeticoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LogoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpostaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImpostazioniToolStripMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.InviaComandoATToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiornaFirmwareLMPCxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileConfigLMPCxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AiutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CercaAggiornamentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TeamViewerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BollettiniTecniciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InformazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExtraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InserisciPasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CalcoloSpeedFactorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemCalcoloAngoloDiSterzo = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlarmToolstripMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SalvaConfigurazioneSuFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImportaConfigurazioneDaFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ManualeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PanelPWP = New System.Windows.Forms.Panel()
        Me.LabelPWP_msg = New MetroFramework.Controls.MetroLabel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ButtonPWP_stop = New MetroFramework.Controls.MetroButton()
        Me.ProgressBarPWP_total = New MetroFramework.Controls.MetroProgressBar()
        Me.ProgressBarPWP_current = New MetroFramework.Controls.MetroProgressBar()
        Me.button_read = New System.Windows.Forms.Button()
        Me.button_rmv = New System.Windows.Forms.Button()
        Me.button_write = New System.Windows.Forms.Button()
        Me.TimerUI = New System.Windows.Forms.Timer(Me.components)
        Me.TimerWAC = New System.Windows.Forms.Timer(Me.components)
        Me.MetroStyleManager = New MetroFramework.Components.MetroStyleManager(Me.components)
        Me.MetroButtonSearchPars = New MetroFramework.Controls.MetroButton()
        Me.MetroPanel1 = New MetroFramework.Controls.MetroPanel()
        Me.MetroButtonCloseSearch = New MetroFramework.Controls.MetroButton()
        Me.MetroTextBoxCercaPar = New MetroFramework.Controls.MetroTextBox()
        Me.MetroPanelSearchBox = New MetroFramework.Controls.MetroPanel()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.MetroLabelSearchRes = New MetroFramework.Controls.MetroLabel()
        Me.MetroButtonSearchNext = New MetroFramework.Controls.MetroButton()
        Me.MetroButtonSearchPrev = New MetroFramework.Controls.MetroButton()
        Me.OpenFileDialogLogo = New System.Windows.Forms.OpenFileDialog()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ShowMasterControl = New MetroFramework.Controls.MetroCheckBox()
        Me.PanelMain.SuspendLayout()
        Me.PanelPassword.SuspendLayout()
        Me.TabControlMain.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.SplitContainerVar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerVar.Panel1.SuspendLayout()
        Me.SplitContainerVar.Panel2.SuspendLayout()
        Me.SplitContainerVar.SuspendLayout()
        Me.GroupBoxValuePrototype_bool.SuspendLayout()
        Me.FlowLayoutPanelBoolContainer.SuspendLayout()
        CType(Me.SplitContainerVarManual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerVarManual.Panel1.SuspendLayout()
        Me.SplitContainerVarManual.Panel2.SuspendLayout()
        Me.SplitContainerVarManual.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.MetroTabPageLogbook.SuspendLayout()
        CType(Me.MetroGridLogbook, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.SplitContainerPar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerPar.Panel1.SuspendLayout()
        Me.SplitContainerPar.Panel2.SuspendLayout()
        Me.SplitContainerPar.SuspendLayout()
        CType(Me.SplitContainerParManual, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerParManual.Panel1.SuspendLayout()
        Me.SplitContainerParManual.Panel2.SuspendLayout()
        Me.SplitContainerParManual.SuspendLayout()
        CType(Me.DataGridViewPar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.PanelAlarmActive.SuspendLayout()
        Me.Panel7.SuspendLayout()
        CType(Me.PictureBoxAlarm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelECURinfo.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxValuePrototype_prg.SuspendLayout()
        Me.PanelConnection.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.PicTX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicRX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxConnect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelConnectionTypeSelector.SuspendLayout()
        Me.PanelConnessioneCAN.SuspendLayout()
        Me.PanelUSBConnection.SuspendLayout()
        Me.PanelConnessioneWifi.SuspendLayout()
        Me.GroupBoxValuePrototype.SuspendLayout()
        CType(Me.DatagridviewPrototype, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxRXDelay.SuspendLayout()
        Me.GroupBoxTXDelay.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.PanelPWP.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MetroStyleManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MetroPanel1.SuspendLayout()
        Me.MetroPanelSearchBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelMain
        '
        Me.PanelMain.BackColor = System.Drawing.Color.Transparent
        Me.PanelMain.Controls.Add(Me.PanelPassword)
        Me.PanelMain.Controls.Add(Me.TabControlMain)
        Me.PanelMain.Controls.Add(Me.Panel2)
        Me.PanelMain.Controls.Add(Me.GroupBoxValuePrototype_prg)
        Me.PanelMain.Controls.Add(Me.PanelConnection)
        Me.PanelMain.Controls.Add(Me.LabelTimer)
        Me.PanelMain.Controls.Add(Me.GroupBoxValuePrototype)
        Me.PanelMain.Controls.Add(Me.DatagridviewPrototype)
        Me.PanelMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMain.Location = New System.Drawing.Point(20, 84)
        Me.PanelMain.Name = "PanelMain"
        Me.PanelMain.Size = New System.Drawing.Size(1040, 627)
        Me.PanelMain.TabIndex = 5
        Me.PanelMain.Tag = "DONTLOAD"
        '
        'PanelPassword
        '
        Me.PanelPassword.Controls.Add(Me.TextBoxPassword)
        Me.PanelPassword.Controls.Add(Me.ButtonOkPassword)
        Me.PanelPassword.Location = New System.Drawing.Point(872, 90)
        Me.PanelPassword.Name = "PanelPassword"
        Me.PanelPassword.Size = New System.Drawing.Size(81, 56)
        Me.PanelPassword.TabIndex = 161
        Me.PanelPassword.Tag = "DONTLOAD"
        Me.PanelPassword.Visible = False
        '
        'TextBoxPassword
        '
        Me.TextBoxPassword.Location = New System.Drawing.Point(3, 3)
        Me.TextBoxPassword.Name = "TextBoxPassword"
        Me.TextBoxPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TextBoxPassword.Size = New System.Drawing.Size(75, 20)
        Me.TextBoxPassword.TabIndex = 159
        Me.TextBoxPassword.Tag = "DONTLOAD"
        Me.TextBoxPassword.Text = "asdfghjkl"
        '
        'ButtonOkPassword
        '
        Me.ButtonOkPassword.Location = New System.Drawing.Point(3, 29)
        Me.ButtonOkPassword.Name = "ButtonOkPassword"
        Me.ButtonOkPassword.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOkPassword.TabIndex = 160
        Me.ButtonOkPassword.Tag = "DONTLOAD"
        Me.ButtonOkPassword.Text = "Invia"
        Me.ButtonOkPassword.UseSelectable = True
        '
        'TabControlMain
        '
        Me.TabControlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControlMain.Controls.Add(Me.TabPage1)
        Me.TabControlMain.Controls.Add(Me.MetroTabPageLogbook)
        Me.TabControlMain.Controls.Add(Me.TabPage2)
        Me.TabControlMain.Location = New System.Drawing.Point(0, 150)
        Me.TabControlMain.Name = "TabControlMain"
        Me.TabControlMain.SelectedIndex = 2
        Me.TabControlMain.Size = New System.Drawing.Size(1040, 476)
        Me.TabControlMain.TabIndex = 158
        Me.TabControlMain.Tag = "DONTLOAD"
        Me.TabControlMain.UseSelectable = True
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.Controls.Add(Me.SplitContainerVar)
        Me.TabPage1.Location = New System.Drawing.Point(4, 38)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1032, 434)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Tag = "TAG32"
        Me.TabPage1.Text = "Diagnosi"
        '
        'SplitContainerVar
        '
        Me.SplitContainerVar.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainerVar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerVar.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainerVar.Name = "SplitContainerVar"
        '
        'SplitContainerVar.Panel1
        '
        Me.SplitContainerVar.Panel1.Controls.Add(Me.ListBoxVarSection)
        Me.SplitContainerVar.Panel1.Controls.Add(Me.GroupBoxValuePrototype_bool)
        Me.SplitContainerVar.Panel1.Tag = "DONTLOAD"
        '
        'SplitContainerVar.Panel2
        '
        Me.SplitContainerVar.Panel2.Controls.Add(Me.SplitContainerVarManual)
        Me.SplitContainerVar.Panel2.Tag = "DONTLOAD"
        Me.SplitContainerVar.Size = New System.Drawing.Size(1026, 428)
        Me.SplitContainerVar.SplitterDistance = 209
        Me.SplitContainerVar.TabIndex = 160
        Me.SplitContainerVar.Tag = "DONTLOAD"
        '
        'ListBoxVarSection
        '
        Me.ListBoxVarSection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBoxVarSection.FormattingEnabled = True
        Me.ListBoxVarSection.Location = New System.Drawing.Point(0, 0)
        Me.ListBoxVarSection.Name = "ListBoxVarSection"
        Me.ListBoxVarSection.Size = New System.Drawing.Size(209, 428)
        Me.ListBoxVarSection.TabIndex = 0
        Me.ListBoxVarSection.Tag = "DONTLOAD"
        '
        'GroupBoxValuePrototype_bool
        '
        Me.GroupBoxValuePrototype_bool.AutoSize = True
        Me.GroupBoxValuePrototype_bool.Controls.Add(Me.FlowLayoutPanelBoolContainer)
        Me.GroupBoxValuePrototype_bool.Controls.Add(Me.Button3_remove)
        Me.GroupBoxValuePrototype_bool.Controls.Add(Me.Label2_cursor)
        Me.GroupBoxValuePrototype_bool.Location = New System.Drawing.Point(29, 80)
        Me.GroupBoxValuePrototype_bool.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBoxValuePrototype_bool.Name = "GroupBoxValuePrototype_bool"
        Me.GroupBoxValuePrototype_bool.Padding = New System.Windows.Forms.Padding(0, 3, 0, 3)
        Me.GroupBoxValuePrototype_bool.Size = New System.Drawing.Size(175, 76)
        Me.GroupBoxValuePrototype_bool.TabIndex = 8
        Me.GroupBoxValuePrototype_bool.TabStop = False
        Me.GroupBoxValuePrototype_bool.Tag = "TAG28"
        Me.GroupBoxValuePrototype_bool.Text = "Variabile di rete"
        '
        'FlowLayoutPanelBoolContainer
        '
        Me.FlowLayoutPanelBoolContainer.Controls.Add(Me.RadioButton_value)
        Me.FlowLayoutPanelBoolContainer.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.FlowLayoutPanelBoolContainer.Location = New System.Drawing.Point(19, 17)
        Me.FlowLayoutPanelBoolContainer.Name = "FlowLayoutPanelBoolContainer"
        Me.FlowLayoutPanelBoolContainer.Size = New System.Drawing.Size(153, 18)
        Me.FlowLayoutPanelBoolContainer.TabIndex = 9
        Me.FlowLayoutPanelBoolContainer.Tag = "DONTLOAD"
        '
        'RadioButton_value
        '
        Me.RadioButton_value.Location = New System.Drawing.Point(3, 3)
        Me.RadioButton_value.Name = "RadioButton_value"
        Me.RadioButton_value.Size = New System.Drawing.Size(13, 13)
        Me.RadioButton_value.TabIndex = 8
        Me.RadioButton_value.TabStop = True
        Me.RadioButton_value.Tag = "DONTLOAD"
        '
        'Button3_remove
        '
        Me.Button3_remove.BackgroundImage = My.Resources.Resources.delete_64
        Me.Button3_remove.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button3_remove.Location = New System.Drawing.Point(125, 17)
        Me.Button3_remove.Name = "Button3_remove"
        Me.Button3_remove.Size = New System.Drawing.Size(24, 24)
        Me.Button3_remove.TabIndex = 7
        Me.Button3_remove.Tag = "DONTLOAD"
        Me.Button3_remove.Visible = False
        '
        'Label2_cursor
        '
        Me.Label2_cursor.AutoSize = True
        Me.Label2_cursor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2_cursor.ForeColor = System.Drawing.Color.Red
        Me.Label2_cursor.Location = New System.Drawing.Point(14, 44)
        Me.Label2_cursor.Name = "Label2_cursor"
        Me.Label2_cursor.Size = New System.Drawing.Size(22, 13)
        Me.Label2_cursor.TabIndex = 2
        Me.Label2_cursor.Tag = "DONTLOAD"
        Me.Label2_cursor.Text = "-->"
        Me.Label2_cursor.Visible = False
        '
        'SplitContainerVarManual
        '
        Me.SplitContainerVarManual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerVarManual.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerVarManual.Name = "SplitContainerVarManual"
        '
        'SplitContainerVarManual.Panel1
        '
        Me.SplitContainerVarManual.Panel1.Controls.Add(Me.FlowLayoutPanelVariabili)
        Me.SplitContainerVarManual.Panel1.Controls.Add(Me.Panel3)
        Me.SplitContainerVarManual.Panel1.Controls.Add(Me.MetroProgressSpinnerVar)
        Me.SplitContainerVarManual.Panel1.Tag = "DONTLOAD"
        '
        'SplitContainerVarManual.Panel2
        '
        Me.SplitContainerVarManual.Panel2.Controls.Add(Me.WebBrowserVarHelp)
        Me.SplitContainerVarManual.Panel2.Tag = "DONTLOAD"
        Me.SplitContainerVarManual.Size = New System.Drawing.Size(813, 428)
        Me.SplitContainerVarManual.SplitterDistance = 758
        Me.SplitContainerVarManual.TabIndex = 163
        Me.SplitContainerVarManual.Tag = "DONTLOAD"
        '
        'FlowLayoutPanelVariabili
        '
        Me.FlowLayoutPanelVariabili.AutoScroll = True
        Me.FlowLayoutPanelVariabili.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanelVariabili.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanelVariabili.Margin = New System.Windows.Forms.Padding(3, 3, 3, 36)
        Me.FlowLayoutPanelVariabili.Name = "FlowLayoutPanelVariabili"
        Me.FlowLayoutPanelVariabili.Size = New System.Drawing.Size(758, 392)
        Me.FlowLayoutPanelVariabili.TabIndex = 4
        Me.FlowLayoutPanelVariabili.Tag = "DONTLOAD"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.ButtonVarHelp)
        Me.Panel3.Controls.Add(Me.ButtonVarHelpPrototype)
        Me.Panel3.Controls.Add(Me.ButtonAddVariabile)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 392)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(758, 36)
        Me.Panel3.TabIndex = 8
        Me.Panel3.Tag = "DONTLOAD"
        '
        'ButtonVarHelp
        '
        Me.ButtonVarHelp.BackgroundImage = My.Resources.Resources.if_Help_1493288
        Me.ButtonVarHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonVarHelp.Dock = System.Windows.Forms.DockStyle.Left
        Me.ButtonVarHelp.Location = New System.Drawing.Point(33, 0)
        Me.ButtonVarHelp.Name = "ButtonVarHelp"
        Me.ButtonVarHelp.Size = New System.Drawing.Size(38, 36)
        Me.ButtonVarHelp.TabIndex = 160
        Me.ButtonVarHelp.Tag = "DONTLOAD"
        Me.ButtonVarHelp.UseSelectable = True
        '
        'ButtonVarHelpPrototype
        '
        Me.ButtonVarHelpPrototype.BackgroundImage = My.Resources.Resources.if_paper_document_107198
        Me.ButtonVarHelpPrototype.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonVarHelpPrototype.FlatAppearance.BorderSize = 0
        Me.ButtonVarHelpPrototype.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonVarHelpPrototype.Location = New System.Drawing.Point(33, 0)
        Me.ButtonVarHelpPrototype.Name = "ButtonVarHelpPrototype"
        Me.ButtonVarHelpPrototype.Size = New System.Drawing.Size(38, 36)
        Me.ButtonVarHelpPrototype.TabIndex = 159
        Me.ButtonVarHelpPrototype.Tag = "DONTLOAD"
        Me.ButtonVarHelpPrototype.Visible = False
        '
        'ButtonAddVariabile
        '
        Me.ButtonAddVariabile.BackgroundImage = My.Resources.Resources.add_64
        Me.ButtonAddVariabile.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonAddVariabile.Dock = System.Windows.Forms.DockStyle.Left
        Me.ButtonAddVariabile.Location = New System.Drawing.Point(0, 0)
        Me.ButtonAddVariabile.Name = "ButtonAddVariabile"
        Me.ButtonAddVariabile.Size = New System.Drawing.Size(33, 36)
        Me.ButtonAddVariabile.TabIndex = 6
        Me.ButtonAddVariabile.Tag = "DONTLOAD"
        Me.ButtonAddVariabile.UseSelectable = True
        Me.ButtonAddVariabile.Visible = False
        '
        'MetroProgressSpinnerVar
        '
        Me.MetroProgressSpinnerVar.Location = New System.Drawing.Point(10, 10)
        Me.MetroProgressSpinnerVar.Maximum = 100
        Me.MetroProgressSpinnerVar.Name = "MetroProgressSpinnerVar"
        Me.MetroProgressSpinnerVar.Size = New System.Drawing.Size(70, 70)
        Me.MetroProgressSpinnerVar.Speed = 1.5!
        Me.MetroProgressSpinnerVar.TabIndex = 0
        Me.MetroProgressSpinnerVar.Tag = "DONTLOAD"
        Me.MetroProgressSpinnerVar.UseSelectable = True
        Me.MetroProgressSpinnerVar.Value = 100
        '
        'WebBrowserVarHelp
        '
        Me.WebBrowserVarHelp.AllowWebBrowserDrop = False
        Me.WebBrowserVarHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowserVarHelp.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowserVarHelp.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowserVarHelp.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowserVarHelp.Name = "WebBrowserVarHelp"
        Me.WebBrowserVarHelp.Size = New System.Drawing.Size(51, 428)
        Me.WebBrowserVarHelp.TabIndex = 161
        Me.WebBrowserVarHelp.Tag = "DONTLOAD"
        Me.WebBrowserVarHelp.Visible = False
        Me.WebBrowserVarHelp.WebBrowserShortcutsEnabled = False
        '
        'MetroTabPageLogbook
        '
        Me.MetroTabPageLogbook.Controls.Add(Me.MetroButtonExport)
        Me.MetroTabPageLogbook.Controls.Add(Me.MetroButtonClearLogbook)
        Me.MetroTabPageLogbook.Controls.Add(Me.MetroButtonReadLogbook)
        Me.MetroTabPageLogbook.Controls.Add(Me.MetroGridLogbook)
        Me.MetroTabPageLogbook.HorizontalScrollbarBarColor = True
        Me.MetroTabPageLogbook.HorizontalScrollbarHighlightOnWheel = False
        Me.MetroTabPageLogbook.HorizontalScrollbarSize = 10
        Me.MetroTabPageLogbook.Location = New System.Drawing.Point(4, 38)
        Me.MetroTabPageLogbook.Name = "MetroTabPageLogbook"
        Me.MetroTabPageLogbook.Size = New System.Drawing.Size(1032, 434)
        Me.MetroTabPageLogbook.TabIndex = 2
        Me.MetroTabPageLogbook.Tag = "TAG292"
        Me.MetroTabPageLogbook.Text = "Logbook"
        Me.MetroTabPageLogbook.VerticalScrollbarBarColor = True
        Me.MetroTabPageLogbook.VerticalScrollbarHighlightOnWheel = False
        Me.MetroTabPageLogbook.VerticalScrollbarSize = 10
        '
        'MetroButtonExport
        '
        Me.MetroButtonExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroButtonExport.Location = New System.Drawing.Point(120, 297)
        Me.MetroButtonExport.Name = "MetroButtonExport"
        Me.MetroButtonExport.Size = New System.Drawing.Size(136, 23)
        Me.MetroButtonExport.TabIndex = 6
        Me.MetroButtonExport.Tag = "TAG307"
        Me.MetroButtonExport.Text = "Esporta"
        Me.MetroButtonExport.UseSelectable = True
        '
        'MetroButtonClearLogbook
        '
        Me.MetroButtonClearLogbook.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroButtonClearLogbook.Location = New System.Drawing.Point(233, 297)
        Me.MetroButtonClearLogbook.Name = "MetroButtonClearLogbook"
        Me.MetroButtonClearLogbook.Size = New System.Drawing.Size(136, 23)
        Me.MetroButtonClearLogbook.TabIndex = 5
        Me.MetroButtonClearLogbook.Tag = "TAG289"
        Me.MetroButtonClearLogbook.Text = "Svuota"
        Me.MetroButtonClearLogbook.UseSelectable = True
        '
        'MetroButtonReadLogbook
        '
        Me.MetroButtonReadLogbook.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MetroButtonReadLogbook.Location = New System.Drawing.Point(7, 297)
        Me.MetroButtonReadLogbook.Name = "MetroButtonReadLogbook"
        Me.MetroButtonReadLogbook.Size = New System.Drawing.Size(136, 23)
        Me.MetroButtonReadLogbook.TabIndex = 4
        Me.MetroButtonReadLogbook.Tag = "TAG290"
        Me.MetroButtonReadLogbook.Text = "Aggiorna"
        Me.MetroButtonReadLogbook.UseSelectable = True
        '
        'MetroGridLogbook
        '
        Me.MetroGridLogbook.AllowUserToResizeRows = False
        Me.MetroGridLogbook.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroGridLogbook.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MetroGridLogbook.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MetroGridLogbook.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.MetroGridLogbook.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer))
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MetroGridLogbook.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.MetroGridLogbook.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.MetroGridLogbook.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnLBOre, Me.ColumnLBMinuti, Me.ColumnLBGruppo, Me.ColumnLBAllarme, Me.ColumnLBConteggio, Me.ColumnLbPercBatt})
        Me.MetroGridLogbook.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer))
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.MetroGridLogbook.DefaultCellStyle = DataGridViewCellStyle9
        Me.MetroGridLogbook.EnableHeadersVisualStyles = False
        Me.MetroGridLogbook.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.MetroGridLogbook.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MetroGridLogbook.Location = New System.Drawing.Point(8, 11)
        Me.MetroGridLogbook.Name = "MetroGridLogbook"
        Me.MetroGridLogbook.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        DataGridViewCellStyle17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer))
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.MetroGridLogbook.RowHeadersDefaultCellStyle = DataGridViewCellStyle17
        Me.MetroGridLogbook.RowHeadersWidth = 75
        Me.MetroGridLogbook.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.MetroGridLogbook.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.MetroGridLogbook.Size = New System.Drawing.Size(850, 270)
        Me.MetroGridLogbook.TabIndex = 2
        Me.MetroGridLogbook.Tag = "TAG291"
        '
        'ColumnLBOre
        '
        Me.ColumnLBOre.HeaderText = "Ore ECU"
        Me.ColumnLBOre.MinimumWidth = 6
        Me.ColumnLBOre.Name = "ColumnLBOre"
        Me.ColumnLBOre.Width = 67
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
        'ColumnLbPercBatt
        '
        Me.ColumnLbPercBatt.HeaderText = "Percentuale Batteria"
        Me.ColumnLbPercBatt.Name = "ColumnLbPercBatt"
        Me.ColumnLbPercBatt.Width = 121
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.SplitContainerPar)
        Me.TabPage2.Location = New System.Drawing.Point(4, 38)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1032, 434)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Tag = "TAG33"
        Me.TabPage2.Text = "Configurazione"
        '
        'SplitContainerPar
        '
        Me.SplitContainerPar.BackColor = System.Drawing.Color.Transparent
        Me.SplitContainerPar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerPar.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainerPar.Name = "SplitContainerPar"
        '
        'SplitContainerPar.Panel1
        '
        Me.SplitContainerPar.Panel1.Controls.Add(Me.ListBoxParSection)
        Me.SplitContainerPar.Panel1.Tag = "DONTLOAD"
        '
        'SplitContainerPar.Panel2
        '
        Me.SplitContainerPar.Panel2.Controls.Add(Me.SplitContainerParManual)
        Me.SplitContainerPar.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainerPar.Panel2.Tag = "DONTLOAD"
        Me.SplitContainerPar.Size = New System.Drawing.Size(1026, 428)
        Me.SplitContainerPar.SplitterDistance = 209
        Me.SplitContainerPar.TabIndex = 159
        Me.SplitContainerPar.Tag = "DONTLOAD"
        '
        'ListBoxParSection
        '
        Me.ListBoxParSection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBoxParSection.FormattingEnabled = True
        Me.ListBoxParSection.Location = New System.Drawing.Point(0, 0)
        Me.ListBoxParSection.Name = "ListBoxParSection"
        Me.ListBoxParSection.Size = New System.Drawing.Size(209, 428)
        Me.ListBoxParSection.TabIndex = 0
        Me.ListBoxParSection.Tag = "DONTLOAD"
        '
        'SplitContainerParManual
        '
        Me.SplitContainerParManual.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerParManual.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerParManual.Name = "SplitContainerParManual"
        '
        'SplitContainerParManual.Panel1
        '
        Me.SplitContainerParManual.Panel1.Controls.Add(Me.DataGridViewPar)
        Me.SplitContainerParManual.Panel1.Controls.Add(Me.MetroProgressSpinnerPar)
        Me.SplitContainerParManual.Panel1.Tag = "DONTLOAD"
        '
        'SplitContainerParManual.Panel2
        '
        Me.SplitContainerParManual.Panel2.Controls.Add(Me.WebBrowserParHelp)
        Me.SplitContainerParManual.Panel2.Tag = "DONTLOAD"
        Me.SplitContainerParManual.Size = New System.Drawing.Size(813, 392)
        Me.SplitContainerParManual.SplitterDistance = 748
        Me.SplitContainerParManual.TabIndex = 162
        Me.SplitContainerParManual.Tag = "DONTLOAD"
        '
        'DataGridViewPar
        '
        Me.DataGridViewPar.AllowUserToAddRows = False
        Me.DataGridViewPar.AllowUserToDeleteRows = False
        Me.DataGridViewPar.AllowUserToResizeRows = False
        Me.DataGridViewPar.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DataGridViewPar.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridViewPar.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DataGridViewPar.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer))
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewPar.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewPar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewPar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnAddr, Me.ColumnDescription, Me.ColumnGetVal, Me.ColumnSetVal, Me.ColumnValue, Me.ColumnUM, Me.ColumnNotes, Me.ColumnMultiplier, Me.ColumnHidden, Me.ColumnHelp, Me.ColumnTypeExtra, Me.ColumnType, Me.ColumnOffset, Me.ColumnVarType})
        Me.DataGridViewPar.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer))
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewPar.DefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridViewPar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewPar.EnableHeadersVisualStyles = False
        Me.DataGridViewPar.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.DataGridViewPar.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DataGridViewPar.Location = New System.Drawing.Point(0, 0)
        Me.DataGridViewPar.Name = "DataGridViewPar"
        Me.DataGridViewPar.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle25.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        DataGridViewCellStyle25.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        DataGridViewCellStyle25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle25.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle25.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer))
        DataGridViewCellStyle25.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewPar.RowHeadersDefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridViewPar.RowHeadersWidth = 51
        Me.DataGridViewPar.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridViewPar.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewPar.Size = New System.Drawing.Size(748, 392)
        Me.DataGridViewPar.TabIndex = 157
        Me.DataGridViewPar.Tag = "TAG34"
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
        'ColumnValue
        '
        Me.ColumnValue.HeaderText = "Valore"
        Me.ColumnValue.MinimumWidth = 6
        Me.ColumnValue.Name = "ColumnValue"
        Me.ColumnValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnValue.Width = 43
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
        Me.ColumnTypeExtra.Width = 62
        '
        'ColumnType
        '
        Me.ColumnType.HeaderText = "Type"
        Me.ColumnType.MinimumWidth = 6
        Me.ColumnType.Name = "ColumnType"
        Me.ColumnType.ReadOnly = True
        Me.ColumnType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnType.Visible = False
        Me.ColumnType.Width = 34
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
        'ColumnVarType
        '
        Me.ColumnVarType.HeaderText = "Tipo variabile"
        Me.ColumnVarType.MinimumWidth = 6
        Me.ColumnVarType.Name = "ColumnVarType"
        Me.ColumnVarType.Visible = False
        Me.ColumnVarType.Width = 99
        '
        'MetroProgressSpinnerPar
        '
        Me.MetroProgressSpinnerPar.Location = New System.Drawing.Point(10, 10)
        Me.MetroProgressSpinnerPar.Maximum = 100
        Me.MetroProgressSpinnerPar.Name = "MetroProgressSpinnerPar"
        Me.MetroProgressSpinnerPar.Size = New System.Drawing.Size(70, 70)
        Me.MetroProgressSpinnerPar.Speed = 1.5!
        Me.MetroProgressSpinnerPar.TabIndex = 158
        Me.MetroProgressSpinnerPar.Tag = "DONTLOAD"
        Me.MetroProgressSpinnerPar.UseSelectable = True
        Me.MetroProgressSpinnerPar.Value = 100
        '
        'WebBrowserParHelp
        '
        Me.WebBrowserParHelp.AllowWebBrowserDrop = False
        Me.WebBrowserParHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowserParHelp.IsWebBrowserContextMenuEnabled = False
        Me.WebBrowserParHelp.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowserParHelp.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowserParHelp.Name = "WebBrowserParHelp"
        Me.WebBrowserParHelp.Size = New System.Drawing.Size(61, 392)
        Me.WebBrowserParHelp.TabIndex = 161
        Me.WebBrowserParHelp.Tag = "DONTLOAD"
        Me.WebBrowserParHelp.Visible = False
        Me.WebBrowserParHelp.WebBrowserShortcutsEnabled = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ButtonParHelp)
        Me.Panel1.Controls.Add(Me.ButtonAddParametro)
        Me.Panel1.Controls.Add(Me.LabelParStatus)
        Me.Panel1.Controls.Add(Me.ButtonReadAllPar)
        Me.Panel1.Controls.Add(Me.ButtonApply)
        Me.Panel1.Controls.Add(Me.ButtonWrite)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 392)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(813, 36)
        Me.Panel1.TabIndex = 158
        Me.Panel1.Tag = "DONTLOAD"
        '
        'ButtonParHelp
        '
        Me.ButtonParHelp.BackgroundImage = My.Resources.Resources.if_Help_1493288
        Me.ButtonParHelp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonParHelp.Dock = System.Windows.Forms.DockStyle.Left
        Me.ButtonParHelp.Location = New System.Drawing.Point(38, 0)
        Me.ButtonParHelp.Name = "ButtonParHelp"
        Me.ButtonParHelp.Size = New System.Drawing.Size(38, 36)
        Me.ButtonParHelp.TabIndex = 158
        Me.ButtonParHelp.Tag = "DONTLOAD"
        Me.ButtonParHelp.UseSelectable = True
        '
        'ButtonAddParametro
        '
        Me.ButtonAddParametro.BackgroundImage = My.Resources.Resources.add_64
        Me.ButtonAddParametro.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonAddParametro.Dock = System.Windows.Forms.DockStyle.Left
        Me.ButtonAddParametro.Location = New System.Drawing.Point(0, 0)
        Me.ButtonAddParametro.Name = "ButtonAddParametro"
        Me.ButtonAddParametro.Size = New System.Drawing.Size(38, 36)
        Me.ButtonAddParametro.TabIndex = 6
        Me.ButtonAddParametro.Tag = "DONTLOAD"
        Me.ButtonAddParametro.UseSelectable = True
        Me.ButtonAddParametro.Visible = False
        '
        'LabelParStatus
        '
        Me.LabelParStatus.AutoSize = True
        Me.LabelParStatus.Location = New System.Drawing.Point(80, 18)
        Me.LabelParStatus.Name = "LabelParStatus"
        Me.LabelParStatus.Size = New System.Drawing.Size(0, 13)
        Me.LabelParStatus.TabIndex = 157
        Me.LabelParStatus.Tag = "DONTLOAD"
        '
        'ButtonReadAllPar
        '
        Me.ButtonReadAllPar.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonReadAllPar.FontSize = MetroFramework.MetroButtonSize.Medium
        Me.ButtonReadAllPar.Location = New System.Drawing.Point(513, 0)
        Me.ButtonReadAllPar.Name = "ButtonReadAllPar"
        Me.ButtonReadAllPar.Size = New System.Drawing.Size(100, 36)
        Me.ButtonReadAllPar.TabIndex = 157
        Me.ButtonReadAllPar.Tag = "TAG35"
        Me.ButtonReadAllPar.Text = "Leggi"
        Me.ButtonReadAllPar.UseSelectable = True
        '
        'ButtonApply
        '
        Me.ButtonApply.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonApply.FontSize = MetroFramework.MetroButtonSize.Medium
        Me.ButtonApply.Location = New System.Drawing.Point(613, 0)
        Me.ButtonApply.Name = "ButtonApply"
        Me.ButtonApply.Size = New System.Drawing.Size(100, 36)
        Me.ButtonApply.TabIndex = 156
        Me.ButtonApply.Tag = "TAG36"
        Me.ButtonApply.Text = "Applica"
        Me.ButtonApply.UseSelectable = True
        '
        'ButtonWrite
        '
        Me.ButtonWrite.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonWrite.FontSize = MetroFramework.MetroButtonSize.Medium
        Me.ButtonWrite.Location = New System.Drawing.Point(713, 0)
        Me.ButtonWrite.Name = "ButtonWrite"
        Me.ButtonWrite.Size = New System.Drawing.Size(100, 36)
        Me.ButtonWrite.TabIndex = 156
        Me.ButtonWrite.Tag = "TAG37"
        Me.ButtonWrite.Text = "Salva"
        Me.ButtonWrite.UseSelectable = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.PanelAlarmActive)
        Me.Panel2.Controls.Add(Me.PanelECURinfo)
        Me.Panel2.Location = New System.Drawing.Point(347, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(613, 147)
        Me.Panel2.TabIndex = 162
        Me.Panel2.Tag = "DONTLOAD"
        '
        'PanelAlarmActive
        '
        Me.PanelAlarmActive.Controls.Add(Me.Panel7)
        Me.PanelAlarmActive.Controls.Add(Me.PictureBoxAlarm)
        Me.PanelAlarmActive.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelAlarmActive.Location = New System.Drawing.Point(0, 100)
        Me.PanelAlarmActive.Name = "PanelAlarmActive"
        Me.PanelAlarmActive.Size = New System.Drawing.Size(613, 47)
        Me.PanelAlarmActive.TabIndex = 2
        Me.PanelAlarmActive.Tag = "DONTLOAD"
        Me.PanelAlarmActive.Visible = False
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Transparent
        Me.Panel7.Controls.Add(Me.LabelActiveAlarm)
        Me.Panel7.Controls.Add(Me.Label4)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(81, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(532, 47)
        Me.Panel7.TabIndex = 2
        Me.Panel7.Tag = "DONTLOAD"
        '
        'LabelActiveAlarm
        '
        Me.LabelActiveAlarm.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelActiveAlarm.ForeColor = System.Drawing.Color.Red
        Me.LabelActiveAlarm.Location = New System.Drawing.Point(0, 23)
        Me.LabelActiveAlarm.Name = "LabelActiveAlarm"
        Me.LabelActiveAlarm.Size = New System.Drawing.Size(532, 23)
        Me.LabelActiveAlarm.TabIndex = 2
        Me.LabelActiveAlarm.Tag = "DONTLOAD"
        Me.LabelActiveAlarm.Text = "Allarme importante attivo!"
        Me.LabelActiveAlarm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(532, 23)
        Me.Label4.TabIndex = 1
        Me.Label4.Tag = "TAG300"
        Me.Label4.Text = "Allarme attivo"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBoxAlarm
        '
        Me.PictureBoxAlarm.BackgroundImage = My.Resources.Resources.if_caution_1055096
        Me.PictureBoxAlarm.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBoxAlarm.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBoxAlarm.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxAlarm.Name = "PictureBoxAlarm"
        Me.PictureBoxAlarm.Size = New System.Drawing.Size(81, 47)
        Me.PictureBoxAlarm.TabIndex = 0
        Me.PictureBoxAlarm.TabStop = False
        Me.PictureBoxAlarm.Tag = "DONTLOAD"
        '
        'PanelECURinfo
        '
        Me.PanelECURinfo.BackColor = System.Drawing.Color.Transparent
        Me.PanelECURinfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PanelECURinfo.Controls.Add(Me.PanelSimBg)
        Me.PanelECURinfo.Controls.Add(Me.Panel5)
        Me.PanelECURinfo.Controls.Add(Me.PictureBox5)
        Me.PanelECURinfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelECURinfo.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.PanelECURinfo.Location = New System.Drawing.Point(0, 0)
        Me.PanelECURinfo.Name = "PanelECURinfo"
        Me.PanelECURinfo.Size = New System.Drawing.Size(613, 100)
        Me.PanelECURinfo.TabIndex = 163
        Me.PanelECURinfo.TabStop = False
        Me.PanelECURinfo.Tag = "DONTLOAD"
        '
        'PanelSimBg
        '
        Me.PanelSimBg.BackColor = System.Drawing.Color.Transparent
        Me.PanelSimBg.BackgroundImage = My.Resources.Resources.sim_bg
        Me.PanelSimBg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PanelSimBg.Location = New System.Drawing.Point(446, 64)
        Me.PanelSimBg.Name = "PanelSimBg"
        Me.PanelSimBg.Size = New System.Drawing.Size(160, 31)
        Me.PanelSimBg.TabIndex = 4
        Me.PanelSimBg.Tag = "DONTLOAD"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.Add(Me.LabelMatricola)
        Me.Panel5.Controls.Add(Me.LabelSeriesModel)
        Me.Panel5.Controls.Add(Me.LabelHWFwVersion)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(81, 16)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(529, 81)
        Me.Panel5.TabIndex = 2
        Me.Panel5.Tag = "DONTLOAD"
        '
        'LabelMatricola
        '
        Me.LabelMatricola.BackColor = System.Drawing.Color.Transparent
        Me.LabelMatricola.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelMatricola.Location = New System.Drawing.Point(0, 46)
        Me.LabelMatricola.Name = "LabelMatricola"
        Me.LabelMatricola.Size = New System.Drawing.Size(529, 23)
        Me.LabelMatricola.TabIndex = 3
        Me.LabelMatricola.Tag = "DONTLOAD"
        Me.LabelMatricola.Text = "Matricola: 123456789"
        Me.LabelMatricola.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelMatricola.UseCustomBackColor = True
        '
        'LabelSeriesModel
        '
        Me.LabelSeriesModel.BackColor = System.Drawing.Color.Transparent
        Me.LabelSeriesModel.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelSeriesModel.Location = New System.Drawing.Point(0, 23)
        Me.LabelSeriesModel.Name = "LabelSeriesModel"
        Me.LabelSeriesModel.Size = New System.Drawing.Size(529, 23)
        Me.LabelSeriesModel.TabIndex = 2
        Me.LabelSeriesModel.Tag = "DONTLOAD"
        Me.LabelSeriesModel.Text = "Categoria: alta frequenza  - Modello: ACL"
        Me.LabelSeriesModel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelSeriesModel.UseCustomBackColor = True
        '
        'LabelHWFwVersion
        '
        Me.LabelHWFwVersion.BackColor = System.Drawing.Color.Transparent
        Me.LabelHWFwVersion.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelHWFwVersion.Location = New System.Drawing.Point(0, 0)
        Me.LabelHWFwVersion.Name = "LabelHWFwVersion"
        Me.LabelHWFwVersion.Size = New System.Drawing.Size(529, 23)
        Me.LabelHWFwVersion.TabIndex = 1
        Me.LabelHWFwVersion.Tag = "DONTLOAD"
        Me.LabelHWFwVersion.Text = "Hardware: 540  -  Firmware: 0.1.0.0"
        Me.LabelHWFwVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelHWFwVersion.UseCustomBackColor = True
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.BackgroundImage = My.Resources.Resources.HY_TTC_500_Family
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox5.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox5.Location = New System.Drawing.Point(3, 16)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(78, 81)
        Me.PictureBox5.TabIndex = 0
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Tag = "DONTLOAD"
        '
        'GroupBoxValuePrototype_prg
        '
        Me.GroupBoxValuePrototype_prg.Controls.Add(Me.prg_value)
        Me.GroupBoxValuePrototype_prg.Controls.Add(Me.button2_remove)
        Me.GroupBoxValuePrototype_prg.Controls.Add(Me.Label1_cursor)
        Me.GroupBoxValuePrototype_prg.Location = New System.Drawing.Point(79, 243)
        Me.GroupBoxValuePrototype_prg.MinimumSize = New System.Drawing.Size(200, 53)
        Me.GroupBoxValuePrototype_prg.Name = "GroupBoxValuePrototype_prg"
        Me.GroupBoxValuePrototype_prg.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBoxValuePrototype_prg.Size = New System.Drawing.Size(200, 53)
        Me.GroupBoxValuePrototype_prg.TabIndex = 5
        Me.GroupBoxValuePrototype_prg.TabStop = False
        Me.GroupBoxValuePrototype_prg.Tag = "TAG28"
        Me.GroupBoxValuePrototype_prg.Text = "Variabile di rete"
        '
        'prg_value
        '
        Me.prg_value.Location = New System.Drawing.Point(34, 17)
        Me.prg_value.Name = "prg_value"
        Me.prg_value.Size = New System.Drawing.Size(85, 23)
        Me.prg_value.TabIndex = 8
        Me.prg_value.Tag = "DONTLOAD"
        '
        'button2_remove
        '
        Me.button2_remove.BackgroundImage = My.Resources.Resources.delete_64
        Me.button2_remove.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.button2_remove.Location = New System.Drawing.Point(125, 17)
        Me.button2_remove.Name = "button2_remove"
        Me.button2_remove.Size = New System.Drawing.Size(25, 25)
        Me.button2_remove.TabIndex = 7
        Me.button2_remove.Tag = "DONTLOAD"
        Me.button2_remove.Visible = False
        '
        'Label1_cursor
        '
        Me.Label1_cursor.AutoSize = True
        Me.Label1_cursor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1_cursor.ForeColor = System.Drawing.Color.Red
        Me.Label1_cursor.Location = New System.Drawing.Point(3, 20)
        Me.Label1_cursor.Name = "Label1_cursor"
        Me.Label1_cursor.Size = New System.Drawing.Size(22, 13)
        Me.Label1_cursor.TabIndex = 2
        Me.Label1_cursor.Tag = "DONTLOAD"
        Me.Label1_cursor.Text = "-->"
        Me.Label1_cursor.Visible = False
        '
        'PanelConnection
        '
        Me.PanelConnection.Controls.Add(Me.Panel4)
        Me.PanelConnection.Controls.Add(Me.LabelAllowedRoba)
        Me.PanelConnection.Controls.Add(Me.LabelClickToConn)
        Me.PanelConnection.Controls.Add(Me.PictureBoxConnect)
        Me.PanelConnection.Controls.Add(Me.PictureBoxLogo)
        Me.PanelConnection.Controls.Add(Me.PanelConnectionTypeSelector)
        Me.PanelConnection.Controls.Add(Me.PanelConnessioneWifi)
        Me.PanelConnection.Location = New System.Drawing.Point(0, 0)
        Me.PanelConnection.Name = "PanelConnection"
        Me.PanelConnection.Size = New System.Drawing.Size(345, 147)
        Me.PanelConnection.TabIndex = 0
        Me.PanelConnection.Tag = "DONTLOAD"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.PicTX)
        Me.Panel4.Controls.Add(Me.PicRX)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.LPing)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Location = New System.Drawing.Point(12, 129)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(195, 20)
        Me.Panel4.TabIndex = 171
        Me.Panel4.Tag = "DONTLOAD"
        '
        'PicTX
        '
        Me.PicTX.BackgroundImage = CType(resources.GetObject("PicTX.BackgroundImage"), System.Drawing.Image)
        Me.PicTX.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicTX.Location = New System.Drawing.Point(0, 2)
        Me.PicTX.Name = "PicTX"
        Me.PicTX.Size = New System.Drawing.Size(15, 15)
        Me.PicTX.TabIndex = 154
        Me.PicTX.TabStop = False
        Me.PicTX.Tag = "DONTLOAD"
        '
        'PicRX
        '
        Me.PicRX.BackgroundImage = CType(resources.GetObject("PicRX.BackgroundImage"), System.Drawing.Image)
        Me.PicRX.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PicRX.InitialImage = My.Resources.Resources.pallina_nera
        Me.PicRX.Location = New System.Drawing.Point(43, 2)
        Me.PicRX.Name = "PicRX"
        Me.PicRX.Size = New System.Drawing.Size(15, 15)
        Me.PicRX.TabIndex = 153
        Me.PicRX.TabStop = False
        Me.PicRX.Tag = "DONTLOAD"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(55, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(25, 19)
        Me.Label8.TabIndex = 149
        Me.Label8.Tag = "TAG93"
        Me.Label8.Text = "RX"
        '
        'LPing
        '
        Me.LPing.AutoSize = True
        Me.LPing.Location = New System.Drawing.Point(106, 0)
        Me.LPing.Name = "LPing"
        Me.LPing.Size = New System.Drawing.Size(0, 13)
        Me.LPing.TabIndex = 152
        Me.LPing.Tag = "DONTLOAD"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(24, 19)
        Me.Label9.TabIndex = 150
        Me.Label9.Tag = "TAG96"
        Me.Label9.Text = "TX"
        '
        'LabelAllowedRoba
        '
        Me.LabelAllowedRoba.AutoSize = True
        Me.LabelAllowedRoba.ForeColor = System.Drawing.Color.DarkRed
        Me.LabelAllowedRoba.Location = New System.Drawing.Point(3, 49)
        Me.LabelAllowedRoba.Name = "LabelAllowedRoba"
        Me.LabelAllowedRoba.Size = New System.Drawing.Size(0, 0)
        Me.LabelAllowedRoba.TabIndex = 148
        Me.LabelAllowedRoba.Tag = "DONTLOAD"
        '
        'LabelClickToConn
        '
        Me.LabelClickToConn.ForeColor = System.Drawing.Color.DarkRed
        Me.LabelClickToConn.Location = New System.Drawing.Point(204, 128)
        Me.LabelClickToConn.Name = "LabelClickToConn"
        Me.LabelClickToConn.Size = New System.Drawing.Size(141, 19)
        Me.LabelClickToConn.TabIndex = 148
        Me.LabelClickToConn.Tag = "TAG55"
        Me.LabelClickToConn.Text = "Clicca per connettere"
        Me.LabelClickToConn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBoxConnect
        '
        Me.PictureBoxConnect.BackgroundImage = My.Resources.Resources.DISCONNESSO
        Me.PictureBoxConnect.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBoxConnect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxConnect.Location = New System.Drawing.Point(204, 64)
        Me.PictureBoxConnect.Name = "PictureBoxConnect"
        Me.PictureBoxConnect.Size = New System.Drawing.Size(137, 64)
        Me.PictureBoxConnect.TabIndex = 141
        Me.PictureBoxConnect.TabStop = False
        Me.PictureBoxConnect.Tag = "DONTLOAD"
        '
        'PictureBoxLogo
        '
        Me.PictureBoxLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBoxLogo.Location = New System.Drawing.Point(0, 1)
        Me.PictureBoxLogo.Name = "PictureBoxLogo"
        Me.PictureBoxLogo.Size = New System.Drawing.Size(341, 64)
        Me.PictureBoxLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBoxLogo.TabIndex = 140
        Me.PictureBoxLogo.TabStop = False
        Me.PictureBoxLogo.Tag = "DONTLOAD"
        '
        'PanelConnectionTypeSelector
        '
        Me.PanelConnectionTypeSelector.Controls.Add(Me.PanelConnessioneCAN)
        Me.PanelConnectionTypeSelector.Controls.Add(Me.PanelUSBConnection)
        Me.PanelConnectionTypeSelector.Location = New System.Drawing.Point(0, 64)
        Me.PanelConnectionTypeSelector.Name = "PanelConnectionTypeSelector"
        Me.PanelConnectionTypeSelector.Size = New System.Drawing.Size(207, 85)
        Me.PanelConnectionTypeSelector.TabIndex = 170
        Me.PanelConnectionTypeSelector.Tag = "DONTLOAD"
        '
        'PanelConnessioneCAN
        '
        Me.PanelConnessioneCAN.Controls.Add(Me.ButtonRefreshPCAN)
        Me.PanelConnessioneCAN.Controls.Add(Me.ComboBoxPCANBAUD)
        Me.PanelConnessioneCAN.Controls.Add(Me.ComboBoxPCANChannels)
        Me.PanelConnessioneCAN.Controls.Add(Me.LabelBusStatus)
        Me.PanelConnessioneCAN.Controls.Add(Me.ButtonResetBus)
        Me.PanelConnessioneCAN.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelConnessioneCAN.Location = New System.Drawing.Point(0, 0)
        Me.PanelConnessioneCAN.Name = "PanelConnessioneCAN"
        Me.PanelConnessioneCAN.Size = New System.Drawing.Size(207, 85)
        Me.PanelConnessioneCAN.TabIndex = 161
        Me.PanelConnessioneCAN.Tag = "DONTLOAD"
        '
        'ButtonRefreshPCAN
        '
        Me.ButtonRefreshPCAN.BackColor = System.Drawing.Color.Transparent
        Me.ButtonRefreshPCAN.BackgroundImage = CType(resources.GetObject("ButtonRefreshPCAN.BackgroundImage"), System.Drawing.Image)
        Me.ButtonRefreshPCAN.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonRefreshPCAN.Location = New System.Drawing.Point(3, 3)
        Me.ButtonRefreshPCAN.Name = "ButtonRefreshPCAN"
        Me.ButtonRefreshPCAN.Size = New System.Drawing.Size(25, 21)
        Me.ButtonRefreshPCAN.TabIndex = 143
        Me.ButtonRefreshPCAN.Tag = "DONTLOAD"
        Me.ButtonRefreshPCAN.UseSelectable = True
        '
        'ComboBoxPCANBAUD
        '
        Me.ComboBoxPCANBAUD.FontSize = MetroFramework.MetroComboBoxSize.Small
        Me.ComboBoxPCANBAUD.FormattingEnabled = True
        Me.ComboBoxPCANBAUD.ItemHeight = 19
        Me.ComboBoxPCANBAUD.Location = New System.Drawing.Point(34, 25)
        Me.ComboBoxPCANBAUD.Name = "ComboBoxPCANBAUD"
        Me.ComboBoxPCANBAUD.Size = New System.Drawing.Size(155, 25)
        Me.ComboBoxPCANBAUD.TabIndex = 156
        Me.ComboBoxPCANBAUD.Tag = "DONTLOAD"
        Me.ComboBoxPCANBAUD.UseSelectable = True
        '
        'ComboBoxPCANChannels
        '
        Me.ComboBoxPCANChannels.FontSize = MetroFramework.MetroComboBoxSize.Small
        Me.ComboBoxPCANChannels.FormattingEnabled = True
        Me.ComboBoxPCANChannels.ItemHeight = 19
        Me.ComboBoxPCANChannels.Location = New System.Drawing.Point(34, 1)
        Me.ComboBoxPCANChannels.Name = "ComboBoxPCANChannels"
        Me.ComboBoxPCANChannels.Size = New System.Drawing.Size(155, 25)
        Me.ComboBoxPCANChannels.TabIndex = 142
        Me.ComboBoxPCANChannels.Tag = "DONTLOAD"
        Me.ComboBoxPCANChannels.UseSelectable = True
        '
        'LabelBusStatus
        '
        Me.LabelBusStatus.AutoSize = True
        Me.LabelBusStatus.Location = New System.Drawing.Point(3, 50)
        Me.LabelBusStatus.Name = "LabelBusStatus"
        Me.LabelBusStatus.Size = New System.Drawing.Size(69, 19)
        Me.LabelBusStatus.TabIndex = 155
        Me.LabelBusStatus.Tag = "DONTLOAD"
        Me.LabelBusStatus.Text = "BUS status"
        Me.LabelBusStatus.Visible = False
        '
        'ButtonResetBus
        '
        Me.ButtonResetBus.BackColor = System.Drawing.Color.Transparent
        Me.ButtonResetBus.BackgroundImage = CType(resources.GetObject("ButtonResetBus.BackgroundImage"), System.Drawing.Image)
        Me.ButtonResetBus.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonResetBus.Location = New System.Drawing.Point(3, 29)
        Me.ButtonResetBus.Name = "ButtonResetBus"
        Me.ButtonResetBus.Size = New System.Drawing.Size(25, 21)
        Me.ButtonResetBus.TabIndex = 143
        Me.ButtonResetBus.Tag = "DONTLOAD"
        Me.ButtonResetBus.UseSelectable = True
        '
        'PanelUSBConnection
        '
        Me.PanelUSBConnection.Controls.Add(Me.MetroButtonRefreshUSBPorts)
        Me.PanelUSBConnection.Controls.Add(Me.MetroComboBoxUSBPorts)
        Me.PanelUSBConnection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelUSBConnection.Location = New System.Drawing.Point(0, 0)
        Me.PanelUSBConnection.Name = "PanelUSBConnection"
        Me.PanelUSBConnection.Size = New System.Drawing.Size(207, 85)
        Me.PanelUSBConnection.TabIndex = 162
        Me.PanelUSBConnection.Tag = "DONTLOAD"
        '
        'MetroButtonRefreshUSBPorts
        '
        Me.MetroButtonRefreshUSBPorts.BackColor = System.Drawing.Color.Transparent
        Me.MetroButtonRefreshUSBPorts.BackgroundImage = CType(resources.GetObject("MetroButtonRefreshUSBPorts.BackgroundImage"), System.Drawing.Image)
        Me.MetroButtonRefreshUSBPorts.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.MetroButtonRefreshUSBPorts.Location = New System.Drawing.Point(3, 3)
        Me.MetroButtonRefreshUSBPorts.Name = "MetroButtonRefreshUSBPorts"
        Me.MetroButtonRefreshUSBPorts.Size = New System.Drawing.Size(25, 21)
        Me.MetroButtonRefreshUSBPorts.TabIndex = 143
        Me.MetroButtonRefreshUSBPorts.Tag = "DONTLOAD"
        Me.MetroButtonRefreshUSBPorts.UseSelectable = True
        '
        'MetroComboBoxUSBPorts
        '
        Me.MetroComboBoxUSBPorts.FontSize = MetroFramework.MetroComboBoxSize.Small
        Me.MetroComboBoxUSBPorts.FormattingEnabled = True
        Me.MetroComboBoxUSBPorts.ItemHeight = 19
        Me.MetroComboBoxUSBPorts.Location = New System.Drawing.Point(34, 1)
        Me.MetroComboBoxUSBPorts.Name = "MetroComboBoxUSBPorts"
        Me.MetroComboBoxUSBPorts.Size = New System.Drawing.Size(155, 25)
        Me.MetroComboBoxUSBPorts.TabIndex = 142
        Me.MetroComboBoxUSBPorts.Tag = "DONTLOAD"
        Me.MetroComboBoxUSBPorts.UseSelectable = True
        '
        'PanelConnessioneWifi
        '
        Me.PanelConnessioneWifi.Controls.Add(Me.ButtonSearchWACs)
        Me.PanelConnessioneWifi.Controls.Add(Me.ButtonRefreshPeaks)
        Me.PanelConnessioneWifi.Controls.Add(Me.ComboBoxWACIP)
        Me.PanelConnessioneWifi.Controls.Add(Me.Label1)
        Me.PanelConnessioneWifi.Location = New System.Drawing.Point(0, 64)
        Me.PanelConnessioneWifi.Name = "PanelConnessioneWifi"
        Me.PanelConnessioneWifi.Size = New System.Drawing.Size(207, 64)
        Me.PanelConnessioneWifi.TabIndex = 162
        Me.PanelConnessioneWifi.Tag = "DONTLOAD"
        '
        'ButtonSearchWACs
        '
        Me.ButtonSearchWACs.BackColor = System.Drawing.Color.Transparent
        Me.ButtonSearchWACs.BackgroundImage = CType(resources.GetObject("ButtonSearchWACs.BackgroundImage"), System.Drawing.Image)
        Me.ButtonSearchWACs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonSearchWACs.Location = New System.Drawing.Point(4, 4)
        Me.ButtonSearchWACs.Name = "ButtonSearchWACs"
        Me.ButtonSearchWACs.Size = New System.Drawing.Size(25, 21)
        Me.ButtonSearchWACs.TabIndex = 143
        Me.ButtonSearchWACs.Tag = "DONTLOAD"
        Me.ButtonSearchWACs.UseSelectable = True
        '
        'ButtonRefreshPeaks
        '
        Me.ButtonRefreshPeaks.BackColor = System.Drawing.Color.Transparent
        Me.ButtonRefreshPeaks.BackgroundImage = CType(resources.GetObject("ButtonRefreshPeaks.BackgroundImage"), System.Drawing.Image)
        Me.ButtonRefreshPeaks.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonRefreshPeaks.Location = New System.Drawing.Point(3, 3)
        Me.ButtonRefreshPeaks.Name = "ButtonRefreshPeaks"
        Me.ButtonRefreshPeaks.Size = New System.Drawing.Size(25, 21)
        Me.ButtonRefreshPeaks.TabIndex = 143
        Me.ButtonRefreshPeaks.Tag = "DONTLOAD"
        Me.ButtonRefreshPeaks.UseSelectable = True
        '
        'ComboBoxWACIP
        '
        Me.ComboBoxWACIP.FormattingEnabled = True
        Me.ComboBoxWACIP.ItemHeight = 13
        Me.ComboBoxWACIP.Location = New System.Drawing.Point(34, 3)
        Me.ComboBoxWACIP.Name = "ComboBoxWACIP"
        Me.ComboBoxWACIP.Size = New System.Drawing.Size(155, 21)
        Me.ComboBoxWACIP.TabIndex = 142
        Me.ComboBoxWACIP.Tag = "DONTLOAD"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(34, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 19)
        Me.Label1.TabIndex = 155
        Me.Label1.Tag = "DONTLOAD"
        Me.Label1.Text = "BUS status"
        '
        'LabelTimer
        '
        Me.LabelTimer.AutoSize = True
        Me.LabelTimer.ForeColor = System.Drawing.Color.DarkRed
        Me.LabelTimer.Location = New System.Drawing.Point(378, 153)
        Me.LabelTimer.Name = "LabelTimer"
        Me.LabelTimer.Size = New System.Drawing.Size(0, 0)
        Me.LabelTimer.TabIndex = 155
        Me.LabelTimer.Tag = "DONTLOAD"
        '
        'GroupBoxValuePrototype
        '
        Me.GroupBoxValuePrototype.Controls.Add(Me.button_remove)
        Me.GroupBoxValuePrototype.Controls.Add(Me.label_cursor)
        Me.GroupBoxValuePrototype.Controls.Add(Me.label_value)
        Me.GroupBoxValuePrototype.Location = New System.Drawing.Point(79, 243)
        Me.GroupBoxValuePrototype.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBoxValuePrototype.Name = "GroupBoxValuePrototype"
        Me.GroupBoxValuePrototype.Padding = New System.Windows.Forms.Padding(0, 15, 0, 0)
        Me.GroupBoxValuePrototype.Size = New System.Drawing.Size(240, 53)
        Me.GroupBoxValuePrototype.TabIndex = 5
        Me.GroupBoxValuePrototype.TabStop = False
        Me.GroupBoxValuePrototype.Tag = "TAG28"
        Me.GroupBoxValuePrototype.Text = "Variabile di rete"
        '
        'button_remove
        '
        Me.button_remove.BackgroundImage = My.Resources.Resources.delete_64
        Me.button_remove.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.button_remove.Location = New System.Drawing.Point(125, 17)
        Me.button_remove.Name = "button_remove"
        Me.button_remove.Size = New System.Drawing.Size(25, 25)
        Me.button_remove.TabIndex = 7
        Me.button_remove.Tag = "DONTLOAD"
        Me.button_remove.Visible = False
        '
        'label_cursor
        '
        Me.label_cursor.AutoSize = True
        Me.label_cursor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_cursor.ForeColor = System.Drawing.Color.Red
        Me.label_cursor.Location = New System.Drawing.Point(-8, 23)
        Me.label_cursor.Name = "label_cursor"
        Me.label_cursor.Size = New System.Drawing.Size(22, 13)
        Me.label_cursor.TabIndex = 2
        Me.label_cursor.Tag = "DONTLOAD"
        Me.label_cursor.Text = "-->"
        Me.label_cursor.Visible = False
        '
        'label_value
        '
        Me.label_value.AutoSize = True
        Me.label_value.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label_value.Location = New System.Drawing.Point(20, 21)
        Me.label_value.Name = "label_value"
        Me.label_value.Size = New System.Drawing.Size(17, 17)
        Me.label_value.TabIndex = 1
        Me.label_value.Tag = "DONTLOAD"
        Me.label_value.Text = "?"
        '
        'DatagridviewPrototype
        '
        Me.DatagridviewPrototype.AllowUserToAddRows = False
        Me.DatagridviewPrototype.AllowUserToDeleteRows = False
        Me.DatagridviewPrototype.AllowUserToOrderColumns = True
        Me.DatagridviewPrototype.AllowUserToResizeRows = False
        Me.DatagridviewPrototype.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DatagridviewPrototype.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DatagridviewPrototype.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DatagridviewPrototype.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.DatagridviewPrototype.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer))
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DatagridviewPrototype.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DatagridviewPrototype.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer), CType(CType(136, Byte), Integer))
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer))
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DatagridviewPrototype.DefaultCellStyle = DataGridViewCellStyle4
        Me.DatagridviewPrototype.EnableHeadersVisualStyles = False
        Me.DatagridviewPrototype.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        Me.DatagridviewPrototype.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DatagridviewPrototype.Location = New System.Drawing.Point(0, 176)
        Me.DatagridviewPrototype.Name = "DatagridviewPrototype"
        Me.DatagridviewPrototype.ReadOnly = True
        Me.DatagridviewPrototype.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(174, Byte), Integer), CType(CType(219, Byte), Integer))
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(198, Byte), Integer), CType(CType(247, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer))
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DatagridviewPrototype.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.DatagridviewPrototype.RowHeadersVisible = False
        Me.DatagridviewPrototype.RowHeadersWidth = 51
        Me.DatagridviewPrototype.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DatagridviewPrototype.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DatagridviewPrototype.Size = New System.Drawing.Size(240, 150)
        Me.DatagridviewPrototype.TabIndex = 161
        Me.DatagridviewPrototype.Tag = "DONTLOAD"
        '
        'GroupBoxRXDelay
        '
        Me.GroupBoxRXDelay.Controls.Add(Me.LabelrxDelay)
        Me.GroupBoxRXDelay.Location = New System.Drawing.Point(465, 40)
        Me.GroupBoxRXDelay.Name = "GroupBoxRXDelay"
        Me.GroupBoxRXDelay.Size = New System.Drawing.Size(87, 37)
        Me.GroupBoxRXDelay.TabIndex = 168
        Me.GroupBoxRXDelay.TabStop = False
        Me.GroupBoxRXDelay.Tag = "DONTLOAD"
        Me.GroupBoxRXDelay.Text = "RX delay"
        '
        'LabelrxDelay
        '
        Me.LabelrxDelay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelrxDelay.Location = New System.Drawing.Point(3, 16)
        Me.LabelrxDelay.Name = "LabelrxDelay"
        Me.LabelrxDelay.Size = New System.Drawing.Size(81, 18)
        Me.LabelrxDelay.TabIndex = 164
        Me.LabelrxDelay.Tag = "DONTLOAD"
        Me.LabelrxDelay.Text = "0"
        Me.LabelrxDelay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBoxTXDelay
        '
        Me.GroupBoxTXDelay.Controls.Add(Me.LabeltxDelay)
        Me.GroupBoxTXDelay.Location = New System.Drawing.Point(370, 40)
        Me.GroupBoxTXDelay.Name = "GroupBoxTXDelay"
        Me.GroupBoxTXDelay.Size = New System.Drawing.Size(87, 37)
        Me.GroupBoxTXDelay.TabIndex = 167
        Me.GroupBoxTXDelay.TabStop = False
        Me.GroupBoxTXDelay.Tag = "DONTLOAD"
        Me.GroupBoxTXDelay.Text = "TX delay"
        '
        'LabeltxDelay
        '
        Me.LabeltxDelay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabeltxDelay.Location = New System.Drawing.Point(3, 16)
        Me.LabeltxDelay.Name = "LabeltxDelay"
        Me.LabeltxDelay.Size = New System.Drawing.Size(81, 18)
        Me.LabeltxDelay.TabIndex = 164
        Me.LabeltxDelay.Tag = "DONTLOAD"
        Me.LabeltxDelay.Text = "0"
        Me.LabeltxDelay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'textbox_value
        '
        Me.textbox_value.Location = New System.Drawing.Point(67, 17)
        Me.textbox_value.Name = "textbox_value"
        Me.textbox_value.Size = New System.Drawing.Size(100, 20)
        Me.textbox_value.TabIndex = 9
        '
        'Timer
        '
        Me.Timer.Interval = 9999
        Me.Timer.Tag = "DONTLOAD"
        '
        'TCicloSistema
        '
        Me.TCicloSistema.Enabled = True
        Me.TCicloSistema.Interval = 1
        Me.TCicloSistema.Tag = "DONTLOAD"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SlotDiMemoriaToolStripMenuItem, Me.ImpostazioniToolStripMenuItem, Me.AiutToolStripMenuItem, Me.ExtraToolStripMenuItem, Me.AlarmToolstripMenu, Me.CloneToolStripMenuItem, Me.ManualeToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(20, 60)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 2, 0, 2)
        Me.MenuStrip1.Size = New System.Drawing.Size(1040, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Tag = "DONTLOAD"
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SlotDiMemoriaToolStripMenuItem
        '
        Me.SlotDiMemoriaToolStripMenuItem.Name = "SlotDiMemoriaToolStripMenuItem"
        Me.SlotDiMemoriaToolStripMenuItem.Size = New System.Drawing.Size(103, 20)
        Me.SlotDiMemoriaToolStripMenuItem.Tag = "TAG2"
        Me.SlotDiMemoriaToolStripMenuItem.Text = "Slot di memoria"
        '
        'ImpostazioniToolStripMenuItem
        '
        Me.ImpostazioniToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnessioneToolStripMenuItem, Me.ModalitàOfflineToolStripMenuItem, Me.LinguaToolStrip, Me.RisparmioEnergeticoToolStripMenuItem, Me.LogoToolStripMenuItem, Me.ImpostazioniToolStripMenu, Me.InviaComandoATToolStripMenuItem, Me.AggiornaFirmwareLMPCxToolStripMenuItem, Me.FileConfigLMPCxToolStripMenuItem})
        Me.ImpostazioniToolStripMenuItem.Name = "ImpostazioniToolStripMenuItem"
        Me.ImpostazioniToolStripMenuItem.Size = New System.Drawing.Size(87, 20)
        Me.ImpostazioniToolStripMenuItem.Tag = "TAG148"
        Me.ImpostazioniToolStripMenuItem.Text = "Impostazioni"
        '
        'ConnessioneToolStripMenuItem
        '
        Me.ConnessioneToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CANBusViaPEAKToolStripMenuItem, Me.WiFiViaWACToolStripMenuItem, Me.PortaCOMUSBToolStripMenuItem, Me.CANBusSerialeViaPEAKToolStripMenuItem})
        Me.ConnessioneToolStripMenuItem.Name = "ConnessioneToolStripMenuItem"
        Me.ConnessioneToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ConnessioneToolStripMenuItem.Tag = "TAG270"
        Me.ConnessioneToolStripMenuItem.Text = "Connessione"
        '
        'CANBusViaPEAKToolStripMenuItem
        '
        Me.CANBusViaPEAKToolStripMenuItem.Checked = True
        Me.CANBusViaPEAKToolStripMenuItem.CheckOnClick = True
        Me.CANBusViaPEAKToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CANBusViaPEAKToolStripMenuItem.Name = "CANBusViaPEAKToolStripMenuItem"
        Me.CANBusViaPEAKToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.CANBusViaPEAKToolStripMenuItem.Tag = "TAG271"
        Me.CANBusViaPEAKToolStripMenuItem.Text = "CAN bus via PEAK®"
        '
        'WiFiViaWACToolStripMenuItem
        '
        Me.WiFiViaWACToolStripMenuItem.CheckOnClick = True
        Me.WiFiViaWACToolStripMenuItem.Name = "WiFiViaWACToolStripMenuItem"
        Me.WiFiViaWACToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.WiFiViaWACToolStripMenuItem.Tag = "TAG272"
        Me.WiFiViaWACToolStripMenuItem.Text = "WiFi via WAC"
        '
        'PortaCOMUSBToolStripMenuItem
        '
        Me.PortaCOMUSBToolStripMenuItem.CheckOnClick = True
        Me.PortaCOMUSBToolStripMenuItem.Name = "PortaCOMUSBToolStripMenuItem"
        Me.PortaCOMUSBToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.PortaCOMUSBToolStripMenuItem.Tag = "TAG339"
        Me.PortaCOMUSBToolStripMenuItem.Text = "USB"
        '
        'CANBusSerialeViaPEAKToolStripMenuItem
        '
        Me.CANBusSerialeViaPEAKToolStripMenuItem.CheckOnClick = True
        Me.CANBusSerialeViaPEAKToolStripMenuItem.Name = "CANBusSerialeViaPEAKToolStripMenuItem"
        Me.CANBusSerialeViaPEAKToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.CANBusSerialeViaPEAKToolStripMenuItem.Tag = "TAG337"
        Me.CANBusSerialeViaPEAKToolStripMenuItem.Text = "COM virtuale su PEAK®"
        '
        'ModalitàOfflineToolStripMenuItem
        '
        Me.ModalitàOfflineToolStripMenuItem.CheckOnClick = True
        Me.ModalitàOfflineToolStripMenuItem.Name = "ModalitàOfflineToolStripMenuItem"
        Me.ModalitàOfflineToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ModalitàOfflineToolStripMenuItem.Tag = "TAG191"
        Me.ModalitàOfflineToolStripMenuItem.Text = "Modalità simulazione"
        '
        'LinguaToolStrip
        '
        Me.LinguaToolStrip.Name = "LinguaToolStrip"
        Me.LinguaToolStrip.Size = New System.Drawing.Size(187, 22)
        Me.LinguaToolStrip.Tag = "TAG102"
        Me.LinguaToolStrip.Text = "Lingua"
        '
        'RisparmioEnergeticoToolStripMenuItem
        '
        Me.RisparmioEnergeticoToolStripMenuItem.CheckOnClick = True
        Me.RisparmioEnergeticoToolStripMenuItem.Name = "RisparmioEnergeticoToolStripMenuItem"
        Me.RisparmioEnergeticoToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.RisparmioEnergeticoToolStripMenuItem.Tag = "TAG296"
        Me.RisparmioEnergeticoToolStripMenuItem.Text = "Risparmio energetico"
        '
        'LogoToolStripMenuItem
        '
        Me.LogoToolStripMenuItem.CheckOnClick = True
        Me.LogoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImpostaToolStripMenuItem})
        Me.LogoToolStripMenuItem.Name = "LogoToolStripMenuItem"
        Me.LogoToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.LogoToolStripMenuItem.Text = "Logo custom"
        Me.LogoToolStripMenuItem.Visible = False
        '
        'ImpostaToolStripMenuItem
        '
        Me.ImpostaToolStripMenuItem.Name = "ImpostaToolStripMenuItem"
        Me.ImpostaToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.ImpostaToolStripMenuItem.Text = "Imposta"
        '
        'ImpostazioniToolStripMenu
        '
        Me.ImpostazioniToolStripMenu.Name = "ImpostazioniToolStripMenu"
        Me.ImpostazioniToolStripMenu.Size = New System.Drawing.Size(187, 22)
        Me.ImpostazioniToolStripMenu.Tag = "TAG626"
        Me.ImpostazioniToolStripMenu.Text = "Impostazioni Profilo"
        '
        'InviaComandoATToolStripMenuItem
        '
        Me.InviaComandoATToolStripMenuItem.Enabled = False
        Me.InviaComandoATToolStripMenuItem.Name = "InviaComandoATToolStripMenuItem"
        Me.InviaComandoATToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.InviaComandoATToolStripMenuItem.Tag = "TAG317"
        Me.InviaComandoATToolStripMenuItem.Text = "Invia comando AT"
        '
        'AggiornaFirmwareLMPCxToolStripMenuItem
        '
        Me.AggiornaFirmwareLMPCxToolStripMenuItem.Enabled = False
        Me.AggiornaFirmwareLMPCxToolStripMenuItem.Name = "AggiornaFirmwareLMPCxToolStripMenuItem"
        Me.AggiornaFirmwareLMPCxToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.AggiornaFirmwareLMPCxToolStripMenuItem.Tag = "TAG323"
        Me.AggiornaFirmwareLMPCxToolStripMenuItem.Text = "Aggiorna firmware"
        '
        'FileConfigLMPCxToolStripMenuItem
        '
        Me.FileConfigLMPCxToolStripMenuItem.Enabled = False
        Me.FileConfigLMPCxToolStripMenuItem.Name = "FileConfigLMPCxToolStripMenuItem"
        Me.FileConfigLMPCxToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.FileConfigLMPCxToolStripMenuItem.Tag = "TAG623"
        Me.FileConfigLMPCxToolStripMenuItem.Text = "File Configurazione"
        '
        'AiutToolStripMenuItem
        '
        Me.AiutToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.AiutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CercaAggiornamentiToolStripMenuItem, Me.TeamViewerToolStripMenuItem, Me.BollettiniTecniciToolStripMenuItem, Me.InformazioniToolStripMenuItem})
        Me.AiutToolStripMenuItem.Name = "AiutToolStripMenuItem"
        Me.AiutToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.AiutToolStripMenuItem.Tag = "TAG22"
        Me.AiutToolStripMenuItem.Text = "Aiuto"
        '
        'CercaAggiornamentiToolStripMenuItem
        '
        Me.CercaAggiornamentiToolStripMenuItem.Enabled = False
        Me.CercaAggiornamentiToolStripMenuItem.Name = "CercaAggiornamentiToolStripMenuItem"
        Me.CercaAggiornamentiToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.CercaAggiornamentiToolStripMenuItem.Tag = "TAG25"
        Me.CercaAggiornamentiToolStripMenuItem.Text = "Cerca aggiornamenti"
        '
        'TeamViewerToolStripMenuItem
        '
        Me.TeamViewerToolStripMenuItem.Name = "TeamViewerToolStripMenuItem"
        Me.TeamViewerToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.TeamViewerToolStripMenuItem.Tag = "TAG27"
        Me.TeamViewerToolStripMenuItem.Text = "Supporto remoto"
        '
        'BollettiniTecniciToolStripMenuItem
        '
        Me.BollettiniTecniciToolStripMenuItem.Name = "BollettiniTecniciToolStripMenuItem"
        Me.BollettiniTecniciToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.BollettiniTecniciToolStripMenuItem.Tag = "TAG268"
        Me.BollettiniTecniciToolStripMenuItem.Text = "Bollettini tecnici"
        '
        'InformazioniToolStripMenuItem
        '
        Me.InformazioniToolStripMenuItem.Name = "InformazioniToolStripMenuItem"
        Me.InformazioniToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.InformazioniToolStripMenuItem.Tag = "TAG105"
        Me.InformazioniToolStripMenuItem.Text = "Informazioni..."
        '
        'ExtraToolStripMenuItem
        '
        Me.ExtraToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InserisciPasswordToolStripMenuItem, Me.CalcoloSpeedFactorToolStripMenuItem, Me.ToolStripMenuItemCalcoloAngoloDiSterzo})
        Me.ExtraToolStripMenuItem.Name = "ExtraToolStripMenuItem"
        Me.ExtraToolStripMenuItem.Size = New System.Drawing.Size(45, 20)
        Me.ExtraToolStripMenuItem.Tag = "TAG152"
        Me.ExtraToolStripMenuItem.Text = "Extra"
        '
        'InserisciPasswordToolStripMenuItem
        '
        Me.InserisciPasswordToolStripMenuItem.Name = "InserisciPasswordToolStripMenuItem"
        Me.InserisciPasswordToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.InserisciPasswordToolStripMenuItem.Tag = "TAG174"
        Me.InserisciPasswordToolStripMenuItem.Text = "Inserisci password"
        '
        'CalcoloSpeedFactorToolStripMenuItem
        '
        Me.CalcoloSpeedFactorToolStripMenuItem.Name = "CalcoloSpeedFactorToolStripMenuItem"
        Me.CalcoloSpeedFactorToolStripMenuItem.Size = New System.Drawing.Size(201, 22)
        Me.CalcoloSpeedFactorToolStripMenuItem.Tag = "TAG153"
        Me.CalcoloSpeedFactorToolStripMenuItem.Text = "Calcolo speed factor"
        '
        'ToolStripMenuItemCalcoloAngoloDiSterzo
        '
        Me.ToolStripMenuItemCalcoloAngoloDiSterzo.Name = "ToolStripMenuItemCalcoloAngoloDiSterzo"
        Me.ToolStripMenuItemCalcoloAngoloDiSterzo.Size = New System.Drawing.Size(201, 22)
        Me.ToolStripMenuItemCalcoloAngoloDiSterzo.Tag = "TAG276"
        Me.ToolStripMenuItemCalcoloAngoloDiSterzo.Text = "Calcolo angolo di sterzo"
        '
        'AlarmToolstripMenu
        '
        Me.AlarmToolstripMenu.Name = "AlarmToolstripMenu"
        Me.AlarmToolstripMenu.Size = New System.Drawing.Size(51, 20)
        Me.AlarmToolstripMenu.Tag = "TAG338"
        Me.AlarmToolstripMenu.Text = "Alarm"
        '
        'CloneToolStripMenuItem
        '
        Me.CloneToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SalvaConfigurazioneSuFileToolStripMenuItem, Me.ImportaConfigurazioneDaFileToolStripMenuItem})
        Me.CloneToolStripMenuItem.Name = "CloneToolStripMenuItem"
        Me.CloneToolStripMenuItem.Size = New System.Drawing.Size(50, 20)
        Me.CloneToolStripMenuItem.Tag = "TAG180"
        Me.CloneToolStripMenuItem.Text = "Clone"
        '
        'SalvaConfigurazioneSuFileToolStripMenuItem
        '
        Me.SalvaConfigurazioneSuFileToolStripMenuItem.Enabled = False
        Me.SalvaConfigurazioneSuFileToolStripMenuItem.Name = "SalvaConfigurazioneSuFileToolStripMenuItem"
        Me.SalvaConfigurazioneSuFileToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.SalvaConfigurazioneSuFileToolStripMenuItem.Tag = "TAG164"
        Me.SalvaConfigurazioneSuFileToolStripMenuItem.Text = "Salva configurazione su file"
        '
        'ImportaConfigurazioneDaFileToolStripMenuItem
        '
        Me.ImportaConfigurazioneDaFileToolStripMenuItem.Enabled = False
        Me.ImportaConfigurazioneDaFileToolStripMenuItem.Name = "ImportaConfigurazioneDaFileToolStripMenuItem"
        Me.ImportaConfigurazioneDaFileToolStripMenuItem.Size = New System.Drawing.Size(233, 22)
        Me.ImportaConfigurazioneDaFileToolStripMenuItem.Tag = "TAG165"
        Me.ImportaConfigurazioneDaFileToolStripMenuItem.Text = "Importa configurazione da file"
        '
        'ManualeToolStripMenuItem
        '
        Me.ManualeToolStripMenuItem.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ManualeToolStripMenuItem.Name = "ManualeToolStripMenuItem"
        Me.ManualeToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.ManualeToolStripMenuItem.Tag = "TAG26"
        Me.ManualeToolStripMenuItem.Text = "Manuale"
        '
        'PanelPWP
        '
        Me.PanelPWP.BackColor = System.Drawing.Color.White
        Me.PanelPWP.BackgroundImage = CType(resources.GetObject("PanelPWP.BackgroundImage"), System.Drawing.Image)
        Me.PanelPWP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PanelPWP.Controls.Add(Me.LabelPWP_msg)
        Me.PanelPWP.Controls.Add(Me.PictureBox2)
        Me.PanelPWP.Controls.Add(Me.PictureBox1)
        Me.PanelPWP.Controls.Add(Me.ButtonPWP_stop)
        Me.PanelPWP.Controls.Add(Me.ProgressBarPWP_total)
        Me.PanelPWP.Controls.Add(Me.ProgressBarPWP_current)
        Me.PanelPWP.Location = New System.Drawing.Point(272, 177)
        Me.PanelPWP.Name = "PanelPWP"
        Me.PanelPWP.Size = New System.Drawing.Size(280, 100)
        Me.PanelPWP.TabIndex = 4
        Me.PanelPWP.Tag = "DONTLOAD"
        Me.PanelPWP.Visible = False
        '
        'LabelPWP_msg
        '
        Me.LabelPWP_msg.BackColor = System.Drawing.Color.Transparent
        Me.LabelPWP_msg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelPWP_msg.Location = New System.Drawing.Point(30, 21)
        Me.LabelPWP_msg.Name = "LabelPWP_msg"
        Me.LabelPWP_msg.Size = New System.Drawing.Size(220, 59)
        Me.LabelPWP_msg.TabIndex = 2
        Me.LabelPWP_msg.Tag = "DONTLOAD"
        Me.LabelPWP_msg.Text = "Label123"
        Me.LabelPWP_msg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelPWP_msg.UseCustomBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(250, 21)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(30, 59)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 5
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Tag = "DONTLOAD"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 21)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(30, 59)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Tag = "DONTLOAD"
        '
        'ButtonPWP_stop
        '
        Me.ButtonPWP_stop.BackColor = System.Drawing.Color.White
        Me.ButtonPWP_stop.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonPWP_stop.ForeColor = System.Drawing.Color.Red
        Me.ButtonPWP_stop.Location = New System.Drawing.Point(0, 0)
        Me.ButtonPWP_stop.Name = "ButtonPWP_stop"
        Me.ButtonPWP_stop.Size = New System.Drawing.Size(280, 21)
        Me.ButtonPWP_stop.Style = MetroFramework.MetroColorStyle.Red
        Me.ButtonPWP_stop.TabIndex = 3
        Me.ButtonPWP_stop.Tag = "DONTLOAD"
        Me.ButtonPWP_stop.Text = "STOP"
        Me.ButtonPWP_stop.UseCustomBackColor = True
        Me.ButtonPWP_stop.UseCustomForeColor = True
        Me.ButtonPWP_stop.UseSelectable = True
        '
        'ProgressBarPWP_total
        '
        Me.ProgressBarPWP_total.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBarPWP_total.Location = New System.Drawing.Point(0, 80)
        Me.ProgressBarPWP_total.Name = "ProgressBarPWP_total"
        Me.ProgressBarPWP_total.Size = New System.Drawing.Size(280, 10)
        Me.ProgressBarPWP_total.TabIndex = 6
        Me.ProgressBarPWP_total.Tag = "DONTLOAD"
        Me.ProgressBarPWP_total.Value = 50
        '
        'ProgressBarPWP_current
        '
        Me.ProgressBarPWP_current.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBarPWP_current.Location = New System.Drawing.Point(0, 90)
        Me.ProgressBarPWP_current.Name = "ProgressBarPWP_current"
        Me.ProgressBarPWP_current.Size = New System.Drawing.Size(280, 10)
        Me.ProgressBarPWP_current.TabIndex = 6
        Me.ProgressBarPWP_current.Tag = "DONTLOAD"
        Me.ProgressBarPWP_current.Value = 50
        '
        'button_read
        '
        Me.button_read.BackgroundImage = My.Resources.Resources.up_64
        Me.button_read.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.button_read.Location = New System.Drawing.Point(6, 14)
        Me.button_read.Name = "button_read"
        Me.button_read.Size = New System.Drawing.Size(25, 25)
        Me.button_read.TabIndex = 7
        '
        'button_rmv
        '
        Me.button_rmv.BackgroundImage = My.Resources.Resources.delete_64
        Me.button_rmv.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.button_rmv.Location = New System.Drawing.Point(173, 14)
        Me.button_rmv.Name = "button_rmv"
        Me.button_rmv.Size = New System.Drawing.Size(25, 25)
        Me.button_rmv.TabIndex = 7
        Me.button_rmv.Visible = False
        '
        'button_write
        '
        Me.button_write.BackgroundImage = My.Resources.Resources.valid_64
        Me.button_write.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.button_write.Location = New System.Drawing.Point(37, 14)
        Me.button_write.Name = "button_write"
        Me.button_write.Size = New System.Drawing.Size(25, 25)
        Me.button_write.TabIndex = 7
        '
        'TimerUI
        '
        Me.TimerUI.Enabled = True
        Me.TimerUI.Interval = 1000
        '
        'TimerWAC
        '
        Me.TimerWAC.Enabled = True
        '
        'MetroStyleManager
        '
        Me.MetroStyleManager.Owner = Me
        Me.MetroStyleManager.Style = MetroFramework.MetroColorStyle.Teal
        '
        'MetroButtonSearchPars
        '
        Me.MetroButtonSearchPars.Location = New System.Drawing.Point(136, 4)
        Me.MetroButtonSearchPars.Name = "MetroButtonSearchPars"
        Me.MetroButtonSearchPars.Size = New System.Drawing.Size(64, 23)
        Me.MetroButtonSearchPars.TabIndex = 6
        Me.MetroButtonSearchPars.Tag = "TAG305"
        Me.MetroButtonSearchPars.Text = "Cerca"
        Me.MetroButtonSearchPars.UseSelectable = True
        '
        'MetroPanel1
        '
        Me.MetroPanel1.Controls.Add(Me.MetroButtonCloseSearch)
        Me.MetroPanel1.Controls.Add(Me.MetroTextBoxCercaPar)
        Me.MetroPanel1.Controls.Add(Me.MetroButtonSearchPars)
        Me.MetroPanel1.HorizontalScrollbarBarColor = True
        Me.MetroPanel1.HorizontalScrollbarHighlightOnWheel = False
        Me.MetroPanel1.HorizontalScrollbarSize = 10
        Me.MetroPanel1.Location = New System.Drawing.Point(582, 12)
        Me.MetroPanel1.Name = "MetroPanel1"
        Me.MetroPanel1.Size = New System.Drawing.Size(244, 30)
        Me.MetroPanel1.TabIndex = 7
        Me.MetroPanel1.Tag = "DONTLOAD"
        Me.MetroPanel1.VerticalScrollbarBarColor = True
        Me.MetroPanel1.VerticalScrollbarHighlightOnWheel = False
        Me.MetroPanel1.VerticalScrollbarSize = 10
        '
        'MetroButtonCloseSearch
        '
        Me.MetroButtonCloseSearch.Location = New System.Drawing.Point(205, 4)
        Me.MetroButtonCloseSearch.Name = "MetroButtonCloseSearch"
        Me.MetroButtonCloseSearch.Size = New System.Drawing.Size(35, 23)
        Me.MetroButtonCloseSearch.TabIndex = 8
        Me.MetroButtonCloseSearch.Tag = "DONTLOAD"
        Me.MetroButtonCloseSearch.Text = "X"
        Me.MetroButtonCloseSearch.UseSelectable = True
        '
        'MetroTextBoxCercaPar
        '
        '
        '
        '
        Me.MetroTextBoxCercaPar.CustomButton.Image = Nothing
        Me.MetroTextBoxCercaPar.CustomButton.Location = New System.Drawing.Point(107, 1)
        Me.MetroTextBoxCercaPar.CustomButton.Name = ""
        Me.MetroTextBoxCercaPar.CustomButton.Size = New System.Drawing.Size(21, 21)
        Me.MetroTextBoxCercaPar.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroTextBoxCercaPar.CustomButton.TabIndex = 1
        Me.MetroTextBoxCercaPar.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.MetroTextBoxCercaPar.CustomButton.UseSelectable = True
        Me.MetroTextBoxCercaPar.CustomButton.Visible = False
        Me.MetroTextBoxCercaPar.Lines = New String(-1) {}
        Me.MetroTextBoxCercaPar.Location = New System.Drawing.Point(4, 4)
        Me.MetroTextBoxCercaPar.MaxLength = 32767
        Me.MetroTextBoxCercaPar.Name = "MetroTextBoxCercaPar"
        Me.MetroTextBoxCercaPar.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MetroTextBoxCercaPar.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.MetroTextBoxCercaPar.SelectedText = ""
        Me.MetroTextBoxCercaPar.SelectionLength = 0
        Me.MetroTextBoxCercaPar.SelectionStart = 0
        Me.MetroTextBoxCercaPar.ShortcutsEnabled = True
        Me.MetroTextBoxCercaPar.Size = New System.Drawing.Size(129, 23)
        Me.MetroTextBoxCercaPar.TabIndex = 7
        Me.MetroTextBoxCercaPar.Tag = "DONTLOAD"
        Me.MetroTextBoxCercaPar.UseSelectable = True
        Me.MetroTextBoxCercaPar.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.MetroTextBoxCercaPar.WaterMarkFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'MetroPanelSearchBox
        '
        Me.MetroPanelSearchBox.Controls.Add(Me.FlowLayoutPanel1)
        Me.MetroPanelSearchBox.Controls.Add(Me.MetroLabelSearchRes)
        Me.MetroPanelSearchBox.Controls.Add(Me.MetroButtonSearchNext)
        Me.MetroPanelSearchBox.Controls.Add(Me.MetroButtonSearchPrev)
        Me.MetroPanelSearchBox.HorizontalScrollbarBarColor = True
        Me.MetroPanelSearchBox.HorizontalScrollbarHighlightOnWheel = False
        Me.MetroPanelSearchBox.HorizontalScrollbarSize = 10
        Me.MetroPanelSearchBox.Location = New System.Drawing.Point(582, 46)
        Me.MetroPanelSearchBox.Name = "MetroPanelSearchBox"
        Me.MetroPanelSearchBox.Size = New System.Drawing.Size(244, 32)
        Me.MetroPanelSearchBox.TabIndex = 8
        Me.MetroPanelSearchBox.Tag = "DONTLOAD"
        Me.MetroPanelSearchBox.VerticalScrollbarBarColor = True
        Me.MetroPanelSearchBox.VerticalScrollbarHighlightOnWheel = False
        Me.MetroPanelSearchBox.VerticalScrollbarSize = 10
        Me.MetroPanelSearchBox.Visible = False
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(62, 28)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(200, 100)
        Me.FlowLayoutPanel1.TabIndex = 5
        Me.FlowLayoutPanel1.Tag = "DONTLOAD"
        '
        'MetroLabelSearchRes
        '
        Me.MetroLabelSearchRes.AutoSize = True
        Me.MetroLabelSearchRes.Location = New System.Drawing.Point(70, 6)
        Me.MetroLabelSearchRes.Name = "MetroLabelSearchRes"
        Me.MetroLabelSearchRes.Size = New System.Drawing.Size(87, 19)
        Me.MetroLabelSearchRes.TabIndex = 4
        Me.MetroLabelSearchRes.Tag = "TAG306"
        Me.MetroLabelSearchRes.Text = "0 di 0 risultati"
        '
        'MetroButtonSearchNext
        '
        Me.MetroButtonSearchNext.Location = New System.Drawing.Point(205, 4)
        Me.MetroButtonSearchNext.Name = "MetroButtonSearchNext"
        Me.MetroButtonSearchNext.Size = New System.Drawing.Size(35, 23)
        Me.MetroButtonSearchNext.TabIndex = 3
        Me.MetroButtonSearchNext.Tag = "DONTLOAD"
        Me.MetroButtonSearchNext.Text = ">"
        Me.MetroButtonSearchNext.UseSelectable = True
        '
        'MetroButtonSearchPrev
        '
        Me.MetroButtonSearchPrev.Location = New System.Drawing.Point(4, 4)
        Me.MetroButtonSearchPrev.Name = "MetroButtonSearchPrev"
        Me.MetroButtonSearchPrev.Size = New System.Drawing.Size(35, 23)
        Me.MetroButtonSearchPrev.TabIndex = 2
        Me.MetroButtonSearchPrev.Tag = "DONTLOAD"
        Me.MetroButtonSearchPrev.Text = "<"
        Me.MetroButtonSearchPrev.UseSelectable = True
        '
        'OpenFileDialogLogo
        '
        Me.OpenFileDialogLogo.Filter = "All Files|*.*|Image Files|*.jpg;*.gif;*.png;*.bmp"
        Me.OpenFileDialogLogo.InitialDirectory = AppDomain.CurrentDomain.BaseDirectory
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(473, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 13)
        Me.Label2.TabIndex = 169
        Me.Label2.Tag = "TAG304"
        Me.Label2.Text = "Parametro da cercare:"
        '
        'ShowMasterControl
        '
        Me.ShowMasterControl.AutoSize = True
        Me.ShowMasterControl.Location = New System.Drawing.Point(852, 42)
        Me.ShowMasterControl.Name = "ShowMasterControl"
        Me.ShowMasterControl.Size = New System.Drawing.Size(128, 15)
        Me.ShowMasterControl.TabIndex = 171
        Me.ShowMasterControl.Tag = "DONTLOAD"
        Me.ShowMasterControl.Text = "ShowMasterControl"
        Me.ShowMasterControl.UseSelectable = True
        Me.ShowMasterControl.Visible = False
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1080, 731)
        Me.Controls.Add(Me.ShowMasterControl)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBoxRXDelay)
        Me.Controls.Add(Me.MetroPanelSearchBox)
        Me.Controls.Add(Me.GroupBoxTXDelay)
        Me.Controls.Add(Me.MetroPanel1)
        Me.Controls.Add(Me.PanelMain)
        Me.Controls.Add(Me.PanelPWP)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(600, 500)
        Me.Name = "Form1"
        Me.Style = MetroFramework.MetroColorStyle.Teal
        Me.StyleManager = Me.MetroStyleManager
        Me.Tag = "DONTLOAD"
        Me.Text = "TALRATIX"
        Me.PanelMain.ResumeLayout(False)
        Me.PanelMain.PerformLayout()
        Me.PanelPassword.ResumeLayout(False)
        Me.PanelPassword.PerformLayout()
        Me.TabControlMain.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.SplitContainerVar.Panel1.ResumeLayout(False)
        Me.SplitContainerVar.Panel1.PerformLayout()
        Me.SplitContainerVar.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerVar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerVar.ResumeLayout(False)
        Me.GroupBoxValuePrototype_bool.ResumeLayout(False)
        Me.GroupBoxValuePrototype_bool.PerformLayout()
        Me.FlowLayoutPanelBoolContainer.ResumeLayout(False)
        Me.SplitContainerVarManual.Panel1.ResumeLayout(False)
        Me.SplitContainerVarManual.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerVarManual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerVarManual.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.MetroTabPageLogbook.ResumeLayout(False)
        CType(Me.MetroGridLogbook, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.SplitContainerPar.Panel1.ResumeLayout(False)
        Me.SplitContainerPar.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerPar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerPar.ResumeLayout(False)
        Me.SplitContainerParManual.Panel1.ResumeLayout(False)
        Me.SplitContainerParManual.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerParManual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerParManual.ResumeLayout(False)
        CType(Me.DataGridViewPar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.PanelAlarmActive.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        CType(Me.PictureBoxAlarm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelECURinfo.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxValuePrototype_prg.ResumeLayout(False)
        Me.GroupBoxValuePrototype_prg.PerformLayout()
        Me.PanelConnection.ResumeLayout(False)
        Me.PanelConnection.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.PicTX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicRX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxConnect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelConnectionTypeSelector.ResumeLayout(False)
        Me.PanelConnessioneCAN.ResumeLayout(False)
        Me.PanelConnessioneCAN.PerformLayout()
        Me.PanelUSBConnection.ResumeLayout(False)
        Me.PanelConnessioneWifi.ResumeLayout(False)
        Me.PanelConnessioneWifi.PerformLayout()
        Me.GroupBoxValuePrototype.ResumeLayout(False)
        Me.GroupBoxValuePrototype.PerformLayout()
        CType(Me.DatagridviewPrototype, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxRXDelay.ResumeLayout(False)
        Me.GroupBoxTXDelay.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.PanelPWP.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MetroStyleManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MetroPanel1.ResumeLayout(False)
        Me.MetroPanelSearchBox.ResumeLayout(False)
        Me.MetroPanelSearchBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
