<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Slot_manager
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Slot_manager))
        Me.ButtonResetSlots = New System.Windows.Forms.Button()
        Me.ListBoxSlots = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.ButtonMoveSUp = New System.Windows.Forms.Button()
        Me.ButtonMoveSDown = New System.Windows.Forms.Button()
        Me.ButtonExportSlot = New System.Windows.Forms.Button()
        Me.ButtonRinominaSlot = New System.Windows.Forms.Button()
        Me.ButtonImportSlot = New System.Windows.Forms.Button()
        Me.ButtonRemoveSlot = New System.Windows.Forms.Button()
        Me.ButtonNewSlot = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TextBoxNGRUPPI = New System.Windows.Forms.Label()
        Me.ListBoxGroups = New System.Windows.Forms.ListBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ButtonMoveGUP = New System.Windows.Forms.Button()
        Me.ButtonMoveGDown = New System.Windows.Forms.Button()
        Me.ButtonRinominaGruppo = New System.Windows.Forms.Button()
        Me.ButtonAddGroup = New System.Windows.Forms.Button()
        Me.ButtonRemoveGroup = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.SplitContainerParametri = New System.Windows.Forms.SplitContainer()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.DataGridViewVar = New System.Windows.Forms.DataGridView()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.DataGridViewPar = New System.Windows.Forms.DataGridView()
        Me.ButtonSave = New System.Windows.Forms.Button()
        Me.ButtonLoadData = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ButtonRinominaTag_ = New System.Windows.Forms.Button()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ButtonCarica = New System.Windows.Forms.Button()
        Me.ButtonCript = New System.Windows.Forms.Button()
        Me.ButtonDecript = New System.Windows.Forms.Button()
        Me.ButtonSavesettings = New System.Windows.Forms.Button()
        Me.FLP = New System.Windows.Forms.FlowLayoutPanel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ComboBoxLEFType = New System.Windows.Forms.ComboBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TextboxNInGlobal = New System.Windows.Forms.Label()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxLEFUID = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.LabelTimerInterval = New System.Windows.Forms.Label()
        Me.ButtonTimerIntervalChange = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.MetroTextBoxMasterNote = New MetroFramework.Controls.MetroTextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.MetroButtonSaveMasterNote = New MetroFramework.Controls.MetroButton()
        Me.MetroContextMenu1 = New MetroFramework.Controls.MetroContextMenu(Me.components)
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnOffset = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Notes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewComboBoxColumnType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.GroupBox1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.SplitContainerParametri, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerParametri.Panel1.SuspendLayout()
        Me.SplitContainerParametri.Panel2.SuspendLayout()
        Me.SplitContainerParametri.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.DataGridViewVar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.DataGridViewPar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonResetSlots
        '
        Me.ButtonResetSlots.BackColor = System.Drawing.Color.Red
        Me.ButtonResetSlots.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonResetSlots.Location = New System.Drawing.Point(268, 6)
        Me.ButtonResetSlots.Name = "ButtonResetSlots"
        Me.ButtonResetSlots.Size = New System.Drawing.Size(123, 23)
        Me.ButtonResetSlots.TabIndex = 0
        Me.ButtonResetSlots.Tag = "TAG11"
        Me.ButtonResetSlots.Text = "Cancella tutto"
        Me.ButtonResetSlots.UseVisualStyleBackColor = False
        '
        'ListBoxSlots
        '
        Me.ListBoxSlots.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBoxSlots.FormattingEnabled = True
        Me.ListBoxSlots.Location = New System.Drawing.Point(3, 16)
        Me.ListBoxSlots.Name = "ListBoxSlots"
        Me.ListBoxSlots.Size = New System.Drawing.Size(235, 201)
        Me.ListBoxSlots.TabIndex = 1
        Me.ListBoxSlots.Tag = "DONTLOAD"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ListBoxSlots)
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(241, 253)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "TAG19"
        Me.GroupBox1.Text = "Slot"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.ButtonMoveSUp)
        Me.Panel2.Controls.Add(Me.ButtonMoveSDown)
        Me.Panel2.Controls.Add(Me.ButtonExportSlot)
        Me.Panel2.Controls.Add(Me.ButtonRinominaSlot)
        Me.Panel2.Controls.Add(Me.ButtonImportSlot)
        Me.Panel2.Controls.Add(Me.ButtonRemoveSlot)
        Me.Panel2.Controls.Add(Me.ButtonNewSlot)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(3, 217)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(235, 33)
        Me.Panel2.TabIndex = 3
        Me.Panel2.Tag = "DONTLOAD"
        '
        'ButtonMoveSUp
        '
        Me.ButtonMoveSUp.BackgroundImage = My.Resources.Resources.up
        Me.ButtonMoveSUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonMoveSUp.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonMoveSUp.FlatAppearance.BorderSize = 0
        Me.ButtonMoveSUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMoveSUp.Location = New System.Drawing.Point(59, 0)
        Me.ButtonMoveSUp.Name = "ButtonMoveSUp"
        Me.ButtonMoveSUp.Size = New System.Drawing.Size(22, 33)
        Me.ButtonMoveSUp.TabIndex = 10
        Me.ButtonMoveSUp.Tag = "DONTLOAD"
        Me.ToolTip1.SetToolTip(Me.ButtonMoveSUp, "Move down")
        Me.ButtonMoveSUp.UseVisualStyleBackColor = True
        '
        'ButtonMoveSDown
        '
        Me.ButtonMoveSDown.BackgroundImage = My.Resources.Resources.donw
        Me.ButtonMoveSDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonMoveSDown.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonMoveSDown.FlatAppearance.BorderSize = 0
        Me.ButtonMoveSDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMoveSDown.Location = New System.Drawing.Point(81, 0)
        Me.ButtonMoveSDown.Name = "ButtonMoveSDown"
        Me.ButtonMoveSDown.Size = New System.Drawing.Size(22, 33)
        Me.ButtonMoveSDown.TabIndex = 9
        Me.ButtonMoveSDown.Tag = "DONTLOAD"
        Me.ToolTip1.SetToolTip(Me.ButtonMoveSDown, "Move up")
        Me.ButtonMoveSDown.UseVisualStyleBackColor = True
        '
        'ButtonExportSlot
        '
        Me.ButtonExportSlot.BackgroundImage = My.Resources.Resources.file_down
        Me.ButtonExportSlot.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonExportSlot.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonExportSlot.FlatAppearance.BorderSize = 0
        Me.ButtonExportSlot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonExportSlot.Location = New System.Drawing.Point(103, 0)
        Me.ButtonExportSlot.Name = "ButtonExportSlot"
        Me.ButtonExportSlot.Size = New System.Drawing.Size(33, 33)
        Me.ButtonExportSlot.TabIndex = 8
        Me.ButtonExportSlot.Tag = "DONTLOAD"
        Me.ToolTip1.SetToolTip(Me.ButtonExportSlot, "Save on file")
        Me.ButtonExportSlot.UseVisualStyleBackColor = True
        '
        'ButtonRinominaSlot
        '
        Me.ButtonRinominaSlot.BackgroundImage = My.Resources.Resources.rename
        Me.ButtonRinominaSlot.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonRinominaSlot.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonRinominaSlot.FlatAppearance.BorderSize = 0
        Me.ButtonRinominaSlot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonRinominaSlot.Location = New System.Drawing.Point(136, 0)
        Me.ButtonRinominaSlot.Name = "ButtonRinominaSlot"
        Me.ButtonRinominaSlot.Size = New System.Drawing.Size(33, 33)
        Me.ButtonRinominaSlot.TabIndex = 6
        Me.ButtonRinominaSlot.Tag = "DONTLOAD"
        Me.ToolTip1.SetToolTip(Me.ButtonRinominaSlot, "Rename")
        Me.ButtonRinominaSlot.UseVisualStyleBackColor = True
        '
        'ButtonImportSlot
        '
        Me.ButtonImportSlot.BackgroundImage = My.Resources.Resources.file_new
        Me.ButtonImportSlot.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonImportSlot.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonImportSlot.FlatAppearance.BorderSize = 0
        Me.ButtonImportSlot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonImportSlot.Location = New System.Drawing.Point(169, 0)
        Me.ButtonImportSlot.Name = "ButtonImportSlot"
        Me.ButtonImportSlot.Size = New System.Drawing.Size(33, 33)
        Me.ButtonImportSlot.TabIndex = 7
        Me.ButtonImportSlot.Tag = "DONTLOAD"
        Me.ToolTip1.SetToolTip(Me.ButtonImportSlot, "Import")
        Me.ButtonImportSlot.UseVisualStyleBackColor = True
        '
        'ButtonRemoveSlot
        '
        Me.ButtonRemoveSlot.BackgroundImage = My.Resources.Resources.delete_64
        Me.ButtonRemoveSlot.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonRemoveSlot.Dock = System.Windows.Forms.DockStyle.Left
        Me.ButtonRemoveSlot.FlatAppearance.BorderSize = 0
        Me.ButtonRemoveSlot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonRemoveSlot.Location = New System.Drawing.Point(0, 0)
        Me.ButtonRemoveSlot.Name = "ButtonRemoveSlot"
        Me.ButtonRemoveSlot.Size = New System.Drawing.Size(33, 33)
        Me.ButtonRemoveSlot.TabIndex = 3
        Me.ButtonRemoveSlot.Tag = "DONTLOAD"
        Me.ToolTip1.SetToolTip(Me.ButtonRemoveSlot, "Delete")
        Me.ButtonRemoveSlot.UseVisualStyleBackColor = True
        '
        'ButtonNewSlot
        '
        Me.ButtonNewSlot.BackgroundImage = My.Resources.Resources.add_64
        Me.ButtonNewSlot.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonNewSlot.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonNewSlot.FlatAppearance.BorderSize = 0
        Me.ButtonNewSlot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonNewSlot.Location = New System.Drawing.Point(202, 0)
        Me.ButtonNewSlot.Name = "ButtonNewSlot"
        Me.ButtonNewSlot.Size = New System.Drawing.Size(33, 33)
        Me.ButtonNewSlot.TabIndex = 2
        Me.ButtonNewSlot.Tag = "DONTLOAD"
        Me.ToolTip1.SetToolTip(Me.ButtonNewSlot, "New")
        Me.ButtonNewSlot.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.AutoSize = False ' Mono sizes it past its content, over the grids below
        Me.GroupBox2.Controls.Add(Me.TextBoxNGRUPPI)
        Me.GroupBox2.Controls.Add(Me.ListBoxGroups)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Location = New System.Drawing.Point(393, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(305, 256)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = "TAG17"
        Me.GroupBox2.Text = "Gruppi"
        '
        'TextBoxNGRUPPI
        '
        Me.TextBoxNGRUPPI.AutoSize = True
        Me.TextBoxNGRUPPI.Location = New System.Drawing.Point(68, 0)
        Me.TextBoxNGRUPPI.Name = "TextBoxNGRUPPI"
        Me.TextBoxNGRUPPI.Size = New System.Drawing.Size(56, 13)
        Me.TextBoxNGRUPPI.TabIndex = 13
        Me.TextBoxNGRUPPI.Tag = "DONTLOAD"
        Me.TextBoxNGRUPPI.Text = "NGRUPPI"
        '
        'ListBoxGroups
        '
        Me.ListBoxGroups.FormattingEnabled = True
        Me.ListBoxGroups.Location = New System.Drawing.Point(9, 16)
        Me.ListBoxGroups.Name = "ListBoxGroups"
        Me.ListBoxGroups.Size = New System.Drawing.Size(290, 199)
        Me.ListBoxGroups.TabIndex = 1
        Me.ListBoxGroups.Tag = "DONTLOAD"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.ButtonMoveGUP)
        Me.Panel1.Controls.Add(Me.ButtonMoveGDown)
        Me.Panel1.Controls.Add(Me.ButtonRinominaGruppo)
        Me.Panel1.Controls.Add(Me.ButtonAddGroup)
        Me.Panel1.Controls.Add(Me.ButtonRemoveGroup)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(3, 220)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(299, 33)
        Me.Panel1.TabIndex = 2
        Me.Panel1.Tag = "DONTLOAD"
        '
        'ButtonMoveGUP
        '
        Me.ButtonMoveGUP.BackgroundImage = My.Resources.Resources.up
        Me.ButtonMoveGUP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonMoveGUP.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonMoveGUP.FlatAppearance.BorderSize = 0
        Me.ButtonMoveGUP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMoveGUP.Location = New System.Drawing.Point(189, 0)
        Me.ButtonMoveGUP.Name = "ButtonMoveGUP"
        Me.ButtonMoveGUP.Size = New System.Drawing.Size(22, 33)
        Me.ButtonMoveGUP.TabIndex = 7
        Me.ButtonMoveGUP.Tag = "DONTLOAD"
        Me.ToolTip1.SetToolTip(Me.ButtonMoveGUP, "Move down")
        Me.ButtonMoveGUP.UseVisualStyleBackColor = True
        '
        'ButtonMoveGDown
        '
        Me.ButtonMoveGDown.BackgroundImage = My.Resources.Resources.donw
        Me.ButtonMoveGDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonMoveGDown.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonMoveGDown.FlatAppearance.BorderSize = 0
        Me.ButtonMoveGDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonMoveGDown.Location = New System.Drawing.Point(211, 0)
        Me.ButtonMoveGDown.Name = "ButtonMoveGDown"
        Me.ButtonMoveGDown.Size = New System.Drawing.Size(22, 33)
        Me.ButtonMoveGDown.TabIndex = 6
        Me.ButtonMoveGDown.Tag = "DONTLOAD"
        Me.ToolTip1.SetToolTip(Me.ButtonMoveGDown, "Move up")
        Me.ButtonMoveGDown.UseVisualStyleBackColor = True
        '
        'ButtonRinominaGruppo
        '
        Me.ButtonRinominaGruppo.BackgroundImage = My.Resources.Resources.rename
        Me.ButtonRinominaGruppo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonRinominaGruppo.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonRinominaGruppo.FlatAppearance.BorderSize = 0
        Me.ButtonRinominaGruppo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonRinominaGruppo.Location = New System.Drawing.Point(233, 0)
        Me.ButtonRinominaGruppo.Name = "ButtonRinominaGruppo"
        Me.ButtonRinominaGruppo.Size = New System.Drawing.Size(33, 33)
        Me.ButtonRinominaGruppo.TabIndex = 5
        Me.ButtonRinominaGruppo.Tag = "DONTLOAD"
        Me.ToolTip1.SetToolTip(Me.ButtonRinominaGruppo, "Rename")
        Me.ButtonRinominaGruppo.UseVisualStyleBackColor = True
        '
        'ButtonAddGroup
        '
        Me.ButtonAddGroup.BackgroundImage = My.Resources.Resources.add_64
        Me.ButtonAddGroup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonAddGroup.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonAddGroup.FlatAppearance.BorderSize = 0
        Me.ButtonAddGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAddGroup.Location = New System.Drawing.Point(266, 0)
        Me.ButtonAddGroup.Name = "ButtonAddGroup"
        Me.ButtonAddGroup.Size = New System.Drawing.Size(33, 33)
        Me.ButtonAddGroup.TabIndex = 4
        Me.ButtonAddGroup.Tag = "DONTLOAD"
        Me.ToolTip1.SetToolTip(Me.ButtonAddGroup, "New")
        Me.ButtonAddGroup.UseVisualStyleBackColor = True
        '
        'ButtonRemoveGroup
        '
        Me.ButtonRemoveGroup.BackgroundImage = My.Resources.Resources.delete_64
        Me.ButtonRemoveGroup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonRemoveGroup.Dock = System.Windows.Forms.DockStyle.Left
        Me.ButtonRemoveGroup.FlatAppearance.BorderSize = 0
        Me.ButtonRemoveGroup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonRemoveGroup.Location = New System.Drawing.Point(0, 0)
        Me.ButtonRemoveGroup.Name = "ButtonRemoveGroup"
        Me.ButtonRemoveGroup.Size = New System.Drawing.Size(33, 33)
        Me.ButtonRemoveGroup.TabIndex = 3
        Me.ButtonRemoveGroup.Tag = "DONTLOAD"
        Me.ToolTip1.SetToolTip(Me.ButtonRemoveGroup, "Delete")
        Me.ButtonRemoveGroup.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.SplitContainerParametri)
        Me.GroupBox3.Controls.Add(Me.ButtonSave)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 252)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(1024, 421)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Tag = "TAG12"
        Me.GroupBox3.Text = "Parametri"
        '
        'SplitContainerParametri
        '
        Me.SplitContainerParametri.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerParametri.Location = New System.Drawing.Point(3, 16)
        Me.SplitContainerParametri.Name = "SplitContainerParametri"
        '
        'SplitContainerParametri.Panel1
        '
        Me.SplitContainerParametri.Panel1.Controls.Add(Me.GroupBox4)
        Me.SplitContainerParametri.Panel1.Tag = "DONTLOAD"
        '
        'SplitContainerParametri.Panel2
        '
        Me.SplitContainerParametri.Panel2.Controls.Add(Me.GroupBox5)
        Me.SplitContainerParametri.Panel2.Tag = "DONTLOAD"
        Me.SplitContainerParametri.Size = New System.Drawing.Size(1018, 361)
        Me.SplitContainerParametri.SplitterDistance = 505
        Me.SplitContainerParametri.TabIndex = 1
        Me.SplitContainerParametri.Tag = "DONTLOAD"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.DataGridViewVar)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(505, 361)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Tag = "TAG14"
        Me.GroupBox4.Text = "Diagnosi"
        '
        'DataGridViewVar
        '
        Me.DataGridViewVar.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridViewVar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewVar.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.Column2, Me.Column1, Me.Column5, Me.ColumnOffset, Me.Notes, Me.DataGridViewComboBoxColumnType})
        Me.DataGridViewVar.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewVar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewVar.Location = New System.Drawing.Point(3, 16)
        Me.DataGridViewVar.Name = "DataGridViewVar"
        Me.DataGridViewVar.Size = New System.Drawing.Size(499, 342)
        Me.DataGridViewVar.TabIndex = 159
        Me.DataGridViewVar.Tag = "TAG15"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.DataGridViewPar)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(509, 361)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Tag = "TAG33"
        Me.GroupBox5.Text = "Configurazione"
        '
        'DataGridViewPar
        '
        Me.DataGridViewPar.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridViewPar.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridViewPar.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewPar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridViewPar.Location = New System.Drawing.Point(3, 16)
        Me.DataGridViewPar.Name = "DataGridViewPar"
        Me.DataGridViewPar.Size = New System.Drawing.Size(503, 342)
        Me.DataGridViewPar.TabIndex = 158
        Me.DataGridViewPar.Tag = "DONTLOAD"
        '
        'ButtonSave
        '
        Me.ButtonSave.BackColor = System.Drawing.Color.GreenYellow
        Me.ButtonSave.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ButtonSave.Location = New System.Drawing.Point(3, 377)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(1018, 41)
        Me.ButtonSave.TabIndex = 2
        Me.ButtonSave.Tag = "TAG13"
        Me.ButtonSave.Text = "Salva!"
        Me.ButtonSave.UseVisualStyleBackColor = False
        '
        'ButtonLoadData
        '
        Me.ButtonLoadData.Location = New System.Drawing.Point(279, 217)
        Me.ButtonLoadData.Name = "ButtonLoadData"
        Me.ButtonLoadData.Size = New System.Drawing.Size(76, 23)
        Me.ButtonLoadData.TabIndex = 7
        Me.ButtonLoadData.Tag = "TAG10"
        Me.ButtonLoadData.Text = "Refresh"
        Me.ButtonLoadData.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.Tag = "DONTLOAD"
        '
        'ButtonRinominaTag_
        '
        Me.ButtonRinominaTag_.BackgroundImage = My.Resources.Resources.icons8_etichetta_aggiornamento_80
        Me.ButtonRinominaTag_.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.ButtonRinominaTag_.Dock = System.Windows.Forms.DockStyle.Right
        Me.ButtonRinominaTag_.FlatAppearance.BorderSize = 0
        Me.ButtonRinominaTag_.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonRinominaTag_.Location = New System.Drawing.Point(241, 0)
        Me.ButtonRinominaTag_.Name = "ButtonRinominaTag_"
        Me.ButtonRinominaTag_.Padding = New System.Windows.Forms.Padding(3)
        Me.ButtonRinominaTag_.Size = New System.Drawing.Size(33, 33)
        Me.ButtonRinominaTag_.TabIndex = 9
        Me.ButtonRinominaTag_.Tag = "DONTLOAD"
        Me.ToolTip1.SetToolTip(Me.ButtonRinominaTag_, "Rename")
        Me.ButtonRinominaTag_.UseVisualStyleBackColor = True
        '
        'PictureBox2
        '
        Me.PictureBox2.BackgroundImage = My.Resources.Resources.ic_subdirectory_arrow_left_black_18dp___Copia
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox2.Location = New System.Drawing.Point(697, 97)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(37, 29)
        Me.PictureBox2.TabIndex = 6
        Me.PictureBox2.TabStop = False
        Me.PictureBox2.Tag = "DONTLOAD"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.ic_arrow_forward_black_18dp
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Location = New System.Drawing.Point(246, 97)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(29, 26)
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Tag = "DONTLOAD"
        '
        'ButtonCarica
        '
        Me.ButtonCarica.BackColor = System.Drawing.Color.Red
        Me.ButtonCarica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonCarica.Location = New System.Drawing.Point(139, 35)
        Me.ButtonCarica.Name = "ButtonCarica"
        Me.ButtonCarica.Size = New System.Drawing.Size(123, 23)
        Me.ButtonCarica.TabIndex = 0
        Me.ButtonCarica.Tag = "TAG170"
        Me.ButtonCarica.Text = "Carica"
        Me.ButtonCarica.UseVisualStyleBackColor = False
        '
        'ButtonCript
        '
        Me.ButtonCript.BackColor = System.Drawing.Color.Red
        Me.ButtonCript.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonCript.Location = New System.Drawing.Point(139, 64)
        Me.ButtonCript.Name = "ButtonCript"
        Me.ButtonCript.Size = New System.Drawing.Size(123, 23)
        Me.ButtonCript.TabIndex = 0
        Me.ButtonCript.Tag = "TAG169"
        Me.ButtonCript.Text = "Cripta"
        Me.ButtonCript.UseVisualStyleBackColor = False
        '
        'ButtonDecript
        '
        Me.ButtonDecript.BackColor = System.Drawing.Color.Red
        Me.ButtonDecript.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonDecript.Location = New System.Drawing.Point(268, 64)
        Me.ButtonDecript.Name = "ButtonDecript"
        Me.ButtonDecript.Size = New System.Drawing.Size(123, 23)
        Me.ButtonDecript.TabIndex = 0
        Me.ButtonDecript.Tag = "TAG171"
        Me.ButtonDecript.Text = "Decripta"
        Me.ButtonDecript.UseVisualStyleBackColor = False
        '
        'ButtonSavesettings
        '
        Me.ButtonSavesettings.BackColor = System.Drawing.Color.Red
        Me.ButtonSavesettings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonSavesettings.Location = New System.Drawing.Point(268, 35)
        Me.ButtonSavesettings.Name = "ButtonSavesettings"
        Me.ButtonSavesettings.Size = New System.Drawing.Size(123, 23)
        Me.ButtonSavesettings.TabIndex = 0
        Me.ButtonSavesettings.Tag = "TAG37"
        Me.ButtonSavesettings.Text = "Salva"
        Me.ButtonSavesettings.UseVisualStyleBackColor = False
        '
        'FLP
        '
        Me.FLP.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FLP.AutoScroll = True
        Me.FLP.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.FLP.Location = New System.Drawing.Point(8, 93)
        Me.FLP.Name = "FLP"
        Me.FLP.Size = New System.Drawing.Size(992, 577)
        Me.FLP.TabIndex = 8
        Me.FLP.Tag = "DONTLOAD"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1032, 699)
        Me.TabControl1.TabIndex = 9
        Me.TabControl1.Tag = "DONTLOAD"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.AliceBlue
        Me.TabPage1.Controls.Add(Me.ComboBoxLEFType)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.PictureBox3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.TextBoxLEFUID)
        Me.TabPage1.Controls.Add(Me.ButtonLoadData)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.PictureBox2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1024, 673)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Tag = "TAG9"
        Me.TabPage1.Text = "Slot manager"
        '
        'ComboBoxLEFType
        '
        Me.ComboBoxLEFType.FormattingEnabled = True
        Me.ComboBoxLEFType.Items.AddRange(New Object() {"TALRATIX via CAN", "Lxx via COM o CAN-COM"})
        Me.ComboBoxLEFType.Location = New System.Drawing.Point(244, 141)
        Me.ComboBoxLEFType.Name = "ComboBoxLEFType"
        Me.ComboBoxLEFType.Size = New System.Drawing.Size(148, 21)
        Me.ComboBoxLEFType.TabIndex = 13
        Me.ComboBoxLEFType.Tag = "TAG316"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Panel3)
        Me.GroupBox6.Controls.Add(Me.TextboxNInGlobal)
        Me.GroupBox6.Controls.Add(Me.TreeView1)
        Me.GroupBox6.Location = New System.Drawing.Point(739, 3)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(0)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox6.Size = New System.Drawing.Size(280, 253)
        Me.GroupBox6.TabIndex = 12
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Tag = "TAG18"
        Me.GroupBox6.Text = "SuperGruppi"
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
        Me.Panel3.Controls.Add(Me.ButtonRinominaTag_)
        Me.Panel3.Location = New System.Drawing.Point(3, 217)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(274, 33)
        Me.Panel3.TabIndex = 15
        Me.Panel3.Tag = "DONTLOAD"
        '
        'TextboxNInGlobal
        '
        Me.TextboxNInGlobal.AutoSize = True
        Me.TextboxNInGlobal.Location = New System.Drawing.Point(72, -1)
        Me.TextboxNInGlobal.Name = "TextboxNInGlobal"
        Me.TextboxNInGlobal.Size = New System.Drawing.Size(60, 13)
        Me.TextboxNInGlobal.TabIndex = 14
        Me.TextboxNInGlobal.Tag = "DONTLOAD"
        Me.TextboxNInGlobal.Text = "N-In-Global"
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(3, 15)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(274, 196)
        Me.TreeView1.TabIndex = 11
        Me.TreeView1.Tag = "DONTLOAD"
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.ic_arrow_forward_black_18dp
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox3.Location = New System.Drawing.Point(350, 97)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(31, 26)
        Me.PictureBox3.TabIndex = 10
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Tag = "DONTLOAD"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(276, 125)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Tag = "DONTLOAD"
        Me.Label2.Text = "TIPOLOGIA"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(285, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 9
        Me.Label1.Tag = "DONTLOAD"
        Me.Label1.Text = "LEF UID"
        '
        'TextBoxLEFUID
        '
        Me.TextBoxLEFUID.Location = New System.Drawing.Point(244, 70)
        Me.TextBoxLEFUID.Name = "TextBoxLEFUID"
        Me.TextBoxLEFUID.Size = New System.Drawing.Size(148, 20)
        Me.TextBoxLEFUID.TabIndex = 8
        Me.TextBoxLEFUID.Tag = "DONTLOAD"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.LabelTimerInterval)
        Me.TabPage2.Controls.Add(Me.ButtonTimerIntervalChange)
        Me.TabPage2.Controls.Add(Me.ButtonResetSlots)
        Me.TabPage2.Controls.Add(Me.FLP)
        Me.TabPage2.Controls.Add(Me.ButtonCarica)
        Me.TabPage2.Controls.Add(Me.ButtonDecript)
        Me.TabPage2.Controls.Add(Me.ButtonSavesettings)
        Me.TabPage2.Controls.Add(Me.ButtonCript)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1024, 673)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Tag = "TAG172"
        Me.TabPage2.Text = "Gestione avazata"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'LabelTimerInterval
        '
        Me.LabelTimerInterval.AutoSize = True
        Me.LabelTimerInterval.Location = New System.Drawing.Point(847, 32)
        Me.LabelTimerInterval.Name = "LabelTimerInterval"
        Me.LabelTimerInterval.Size = New System.Drawing.Size(25, 13)
        Me.LabelTimerInterval.TabIndex = 10
        Me.LabelTimerInterval.Tag = "DONTLOAD"
        Me.LabelTimerInterval.Text = "???"
        '
        'ButtonTimerIntervalChange
        '
        Me.ButtonTimerIntervalChange.Location = New System.Drawing.Point(850, 6)
        Me.ButtonTimerIntervalChange.Name = "ButtonTimerIntervalChange"
        Me.ButtonTimerIntervalChange.Size = New System.Drawing.Size(142, 23)
        Me.ButtonTimerIntervalChange.TabIndex = 9
        Me.ButtonTimerIntervalChange.Tag = "TAG181"
        Me.ButtonTimerIntervalChange.Text = "Edit refresh parametri"
        Me.ButtonTimerIntervalChange.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.MetroTextBoxMasterNote)
        Me.TabPage3.Controls.Add(Me.Panel4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(1024, 673)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Tag = "TAG295"
        Me.TabPage3.Text = "Note"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'MetroTextBoxMasterNote
        '
        '
        '
        '
        Me.MetroTextBoxMasterNote.CustomButton.Image = Nothing
        Me.MetroTextBoxMasterNote.CustomButton.Location = New System.Drawing.Point(386, 1)
        Me.MetroTextBoxMasterNote.CustomButton.Name = ""
        Me.MetroTextBoxMasterNote.CustomButton.Size = New System.Drawing.Size(631, 631)
        Me.MetroTextBoxMasterNote.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroTextBoxMasterNote.CustomButton.TabIndex = 1
        Me.MetroTextBoxMasterNote.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.MetroTextBoxMasterNote.CustomButton.UseSelectable = True
        Me.MetroTextBoxMasterNote.CustomButton.Visible = False
        Me.MetroTextBoxMasterNote.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MetroTextBoxMasterNote.Lines = New String() {"MetroTextBox1"}
        Me.MetroTextBoxMasterNote.Location = New System.Drawing.Point(3, 37)
        Me.MetroTextBoxMasterNote.MaxLength = 32767
        Me.MetroTextBoxMasterNote.Multiline = True
        Me.MetroTextBoxMasterNote.Name = "MetroTextBoxMasterNote"
        Me.MetroTextBoxMasterNote.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MetroTextBoxMasterNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.MetroTextBoxMasterNote.SelectedText = ""
        Me.MetroTextBoxMasterNote.SelectionLength = 0
        Me.MetroTextBoxMasterNote.SelectionStart = 0
        Me.MetroTextBoxMasterNote.ShortcutsEnabled = True
        Me.MetroTextBoxMasterNote.Size = New System.Drawing.Size(1018, 633)
        Me.MetroTextBoxMasterNote.TabIndex = 0
        Me.MetroTextBoxMasterNote.Tag = "DONTLOAD"
        Me.MetroTextBoxMasterNote.Text = "MetroTextBox1"
        Me.MetroTextBoxMasterNote.UseSelectable = True
        Me.MetroTextBoxMasterNote.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.MetroTextBoxMasterNote.WaterMarkFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.MetroButtonSaveMasterNote)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1018, 34)
        Me.Panel4.TabIndex = 2
        Me.Panel4.Tag = "DONTLOAD"
        '
        'MetroButtonSaveMasterNote
        '
        Me.MetroButtonSaveMasterNote.Dock = System.Windows.Forms.DockStyle.Right
        Me.MetroButtonSaveMasterNote.Location = New System.Drawing.Point(884, 0)
        Me.MetroButtonSaveMasterNote.Name = "MetroButtonSaveMasterNote"
        Me.MetroButtonSaveMasterNote.Size = New System.Drawing.Size(134, 34)
        Me.MetroButtonSaveMasterNote.TabIndex = 0
        Me.MetroButtonSaveMasterNote.Tag = "TAG13"
        Me.MetroButtonSaveMasterNote.Text = "Salva!"
        Me.MetroButtonSaveMasterNote.UseSelectable = True
        '
        'MetroContextMenu1
        '
        Me.MetroContextMenu1.Name = "MetroContextMenu1"
        Me.MetroContextMenu1.Size = New System.Drawing.Size(61, 4)
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Indirizzo"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Width = 70
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.HeaderText = "Descrizione"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 87
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.HeaderText = "Tipologia"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Width = 75
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Moltiplicatore"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Width = 94
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.HeaderText = "Nascosto"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.Width = 77
        '
        'Column2
        '
        Me.Column2.HeaderText = "Type extra"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 82
        '
        'Column1
        '
        Me.Column1.HeaderText = "U.M."
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 55
        '
        'Column5
        '
        Me.Column5.HeaderText = "Help link"
        Me.Column5.Name = "Column5"
        Me.Column5.Width = 73
        '
        'ColumnOffset
        '
        Me.ColumnOffset.HeaderText = "Offset"
        Me.ColumnOffset.Name = "ColumnOffset"
        Me.ColumnOffset.Width = 60
        '
        'Notes
        '
        Me.Notes.HeaderText = "Notes"
        Me.Notes.Name = "Notes"
        Me.Notes.Width = 60
        '
        'DataGridViewComboBoxColumnType
        '
        Me.DataGridViewComboBoxColumnType.HeaderText = "Tipo variabile"
        Me.DataGridViewComboBoxColumnType.Items.AddRange(New Object() {"N/A", "x07 - Byte", "x08 - Intero senza segno", "x0A - Intero con segno", "x09 - Decimale", "x0B - Stringa", "x08 - Intero senza segno (hex)", "x08 - Intero senza segno (MAC address)"})
        Me.DataGridViewComboBoxColumnType.Name = "DataGridViewComboBoxColumnType"
        Me.DataGridViewComboBoxColumnType.Width = 76
        '
        'Slot_manager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(1032, 699)
        Me.Controls.Add(Me.TabControl1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Slot_manager"
        Me.Tag = "TAG9"
        Me.Text = "Slot manager"
        Me.GroupBox1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.SplitContainerParametri.Panel1.ResumeLayout(False)
        Me.SplitContainerParametri.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerParametri, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerParametri.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.DataGridViewVar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.DataGridViewPar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ButtonResetSlots As Button
    Friend WithEvents ListBoxSlots As ListBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents ListBoxGroups As ListBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents SplitContainerParametri As SplitContainer
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents DataGridViewVar As DataGridView
    Friend WithEvents DataGridViewPar As DataGridView
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents ButtonSave As Button
    Friend WithEvents ButtonNewSlot As Button
    Friend WithEvents ButtonLoadData As Button
    Friend WithEvents ButtonAddGroup As Button
    Friend WithEvents ButtonRemoveGroup As Button
    Friend WithEvents ButtonRemoveSlot As Button
    Friend WithEvents ButtonRinominaGruppo As Button
    Friend WithEvents ButtonRinominaSlot As Button
    Friend WithEvents ButtonImportSlot As Button
    Friend WithEvents ButtonExportSlot As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ButtonMoveGUP As Button
    Friend WithEvents ButtonMoveGDown As Button
    Friend WithEvents ButtonMoveSUp As Button
    Friend WithEvents ButtonMoveSDown As Button
    Friend WithEvents ButtonCarica As Button
    Friend WithEvents ButtonCript As Button
    Friend WithEvents ButtonDecript As Button
    Friend WithEvents ButtonSavesettings As Button
    Friend WithEvents FLP As FlowLayoutPanel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents LabelTimerInterval As Label
    Friend WithEvents ButtonTimerIntervalChange As Button
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents MetroTextBoxMasterNote As MetroFramework.Controls.MetroTextBox
    Friend WithEvents MetroButtonSaveMasterNote As MetroFramework.Controls.MetroButton
    Friend WithEvents MetroContextMenu1 As MetroFramework.Controls.MetroContextMenu
    Friend WithEvents Panel4 As Panel
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBoxLEFUID As TextBox
    Friend WithEvents TreeView1 As TreeView
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents TextBoxNGRUPPI As Label
    Friend WithEvents TextboxNInGlobal As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents ButtonRinominaTag_ As Button
    Friend WithEvents ComboBoxLEFType As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents ColumnOffset As DataGridViewTextBoxColumn
    Friend WithEvents Notes As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumnType As DataGridViewComboBoxColumn
End Class
