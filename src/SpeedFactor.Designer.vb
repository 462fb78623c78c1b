<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SpeedFactor
    Inherits System.Windows.Forms.Form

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
        Me.RapportoPonte = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBoxMassePolari = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxDRuota = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxSpeedFactor = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LabelFormula = New System.Windows.Forms.Label()
        Me.ListBoxRapportiPonte = New System.Windows.Forms.ListBox()
        Me.ListBoxDiametroRuota = New System.Windows.Forms.ListBox()
        Me.MetroTrackBar1 = New MetroFramework.Controls.MetroTrackBar()
        Me.MetroTile3 = New MetroFramework.Controls.MetroTile()
        Me.TextboxVelocitàCarrello = New System.Windows.Forms.Label()
        Me.MetroTile2 = New MetroFramework.Controls.MetroTile()
        Me.LabelRpmMotore = New System.Windows.Forms.Label()
        Me.CheckBoxLimitRpm = New System.Windows.Forms.CheckBox()
        Me.MetroTextBoxRpmTargaMT = New MetroFramework.Controls.MetroTextBox()
        Me.MetroTile1 = New MetroFramework.Controls.MetroTile()
        Me.LabelHzMotore = New System.Windows.Forms.Label()
        Me.MetroTile4 = New MetroFramework.Controls.MetroTile()
        Me.LabelVelocitaDisplay = New System.Windows.Forms.Label()
        Me.TextBoxCorreggiSpeedFactor = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LabelAcceleratore = New System.Windows.Forms.Label()
        Me.MetroTile3.SuspendLayout()
        Me.MetroTile2.SuspendLayout()
        Me.MetroTile1.SuspendLayout()
        Me.MetroTile4.SuspendLayout()
        Me.SuspendLayout()
        '
        'RapportoPonte
        '
        Me.RapportoPonte.Location = New System.Drawing.Point(22, 272)
        Me.RapportoPonte.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.RapportoPonte.Name = "RapportoPonte"
        Me.RapportoPonte.Size = New System.Drawing.Size(108, 26)
        Me.RapportoPonte.TabIndex = 0
        Me.RapportoPonte.Tag = "DONTLOAD"
        Me.RapportoPonte.Text = "41,64"
        Me.RapportoPonte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(138, 275)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 20)
        Me.Label1.TabIndex = 1
        Me.Label1.Tag = "TAG156"
        Me.Label1.Text = "Rapporto ponte"
        '
        'TextBoxMassePolari
        '
        Me.TextBoxMassePolari.Location = New System.Drawing.Point(22, 310)
        Me.TextBoxMassePolari.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBoxMassePolari.Name = "TextBoxMassePolari"
        Me.TextBoxMassePolari.Size = New System.Drawing.Size(108, 26)
        Me.TextBoxMassePolari.TabIndex = 0
        Me.TextBoxMassePolari.Tag = "DONTLOAD"
        Me.TextBoxMassePolari.Text = "2"
        Me.TextBoxMassePolari.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(138, 313)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 20)
        Me.Label2.TabIndex = 1
        Me.Label2.Tag = "TAG157"
        Me.Label2.Text = "Masse polari"
        '
        'TextBoxDRuota
        '
        Me.TextBoxDRuota.Location = New System.Drawing.Point(22, 350)
        Me.TextBoxDRuota.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBoxDRuota.Name = "TextBoxDRuota"
        Me.TextBoxDRuota.Size = New System.Drawing.Size(108, 26)
        Me.TextBoxDRuota.TabIndex = 0
        Me.TextBoxDRuota.Tag = "DONTLOAD"
        Me.TextBoxDRuota.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(138, 353)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.TabIndex = 1
        Me.Label3.Tag = "TAG158"
        Me.Label3.Text = "Diametro ruota (cm)"
        '
        'TextBoxSpeedFactor
        '
        Me.TextBoxSpeedFactor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSpeedFactor.Location = New System.Drawing.Point(22, 389)
        Me.TextBoxSpeedFactor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBoxSpeedFactor.Name = "TextBoxSpeedFactor"
        Me.TextBoxSpeedFactor.Size = New System.Drawing.Size(141, 26)
        Me.TextBoxSpeedFactor.TabIndex = 2
        Me.TextBoxSpeedFactor.Tag = "DONTLOAD"
        Me.TextBoxSpeedFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(171, 395)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 20)
        Me.Label4.TabIndex = 1
        Me.Label4.Tag = "TAG159"
        Me.Label4.Text = "Speed factor"
        '
        'LabelFormula
        '
        Me.LabelFormula.AutoSize = True
        Me.LabelFormula.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFormula.Location = New System.Drawing.Point(38, 420)
        Me.LabelFormula.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelFormula.Name = "LabelFormula"
        Me.LabelFormula.Size = New System.Drawing.Size(108, 20)
        Me.LabelFormula.TabIndex = 1
        Me.LabelFormula.Tag = "DONTLOAD"
        Me.LabelFormula.Text = "(88 * rr * p) / D"
        '
        'ListBoxRapportiPonte
        '
        Me.ListBoxRapportiPonte.FormattingEnabled = True
        Me.ListBoxRapportiPonte.ItemHeight = 20
        Me.ListBoxRapportiPonte.Location = New System.Drawing.Point(18, 18)
        Me.ListBoxRapportiPonte.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ListBoxRapportiPonte.Name = "ListBoxRapportiPonte"
        Me.ListBoxRapportiPonte.Size = New System.Drawing.Size(329, 244)
        Me.ListBoxRapportiPonte.TabIndex = 3
        Me.ListBoxRapportiPonte.Tag = "DONTLOAD"
        '
        'ListBoxDiametroRuota
        '
        Me.ListBoxDiametroRuota.FormattingEnabled = True
        Me.ListBoxDiametroRuota.ItemHeight = 20
        Me.ListBoxDiametroRuota.Location = New System.Drawing.Point(355, 18)
        Me.ListBoxDiametroRuota.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ListBoxDiametroRuota.Name = "ListBoxDiametroRuota"
        Me.ListBoxDiametroRuota.Size = New System.Drawing.Size(448, 244)
        Me.ListBoxDiametroRuota.TabIndex = 4
        Me.ListBoxDiametroRuota.Tag = "DONTLOAD"
        '
        'MetroTrackBar1
        '
        Me.MetroTrackBar1.BackColor = System.Drawing.Color.Transparent
        Me.MetroTrackBar1.Location = New System.Drawing.Point(42, 481)
        Me.MetroTrackBar1.Maximum = 6000
        Me.MetroTrackBar1.Name = "MetroTrackBar1"
        Me.MetroTrackBar1.Size = New System.Drawing.Size(354, 43)
        Me.MetroTrackBar1.TabIndex = 6
        Me.MetroTrackBar1.Tag = "DONTLOAD"
        Me.MetroTrackBar1.Text = "MetroTrackBar1"
        '
        'MetroTile3
        '
        Me.MetroTile3.ActiveControl = Nothing
        Me.MetroTile3.Controls.Add(Me.TextboxVelocitàCarrello)
        Me.MetroTile3.Location = New System.Drawing.Point(655, 415)
        Me.MetroTile3.Name = "MetroTile3"
        Me.MetroTile3.PaintTileCount = False
        Me.MetroTile3.Size = New System.Drawing.Size(204, 90)
        Me.MetroTile3.TabIndex = 15
        Me.MetroTile3.Tag = "TAG330"
        Me.MetroTile3.Text = "VELOCITA' CARRELLO"
        Me.MetroTile3.TileTextFontSize = MetroFramework.MetroTileTextSize.Tall
        Me.MetroTile3.TileTextFontWeight = MetroFramework.MetroTileTextWeight.Regular
        Me.MetroTile3.UseSelectable = True
        Me.MetroTile3.UseStyleColors = True
        '
        'TextboxVelocitàCarrello
        '
        Me.TextboxVelocitàCarrello.BackColor = System.Drawing.Color.Transparent
        Me.TextboxVelocitàCarrello.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextboxVelocitàCarrello.Font = New System.Drawing.Font("Segoe UI", 32.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextboxVelocitàCarrello.ForeColor = System.Drawing.Color.White
        Me.TextboxVelocitàCarrello.Location = New System.Drawing.Point(0, 0)
        Me.TextboxVelocitàCarrello.Name = "TextboxVelocitàCarrello"
        Me.TextboxVelocitàCarrello.Size = New System.Drawing.Size(204, 60)
        Me.TextboxVelocitàCarrello.TabIndex = 9
        Me.TextboxVelocitàCarrello.Tag = "DONTLOAD"
        Me.TextboxVelocitàCarrello.Text = "0"
        Me.TextboxVelocitàCarrello.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MetroTile2
        '
        Me.MetroTile2.ActiveControl = Nothing
        Me.MetroTile2.Controls.Add(Me.LabelRpmMotore)
        Me.MetroTile2.Location = New System.Drawing.Point(453, 329)
        Me.MetroTile2.Name = "MetroTile2"
        Me.MetroTile2.PaintTileCount = False
        Me.MetroTile2.Size = New System.Drawing.Size(196, 83)
        Me.MetroTile2.TabIndex = 16
        Me.MetroTile2.Tag = "TAG328"
        Me.MetroTile2.Text = "MOTOR RPM"
        Me.MetroTile2.TileTextFontSize = MetroFramework.MetroTileTextSize.Tall
        Me.MetroTile2.TileTextFontWeight = MetroFramework.MetroTileTextWeight.Regular
        Me.MetroTile2.UseSelectable = True
        Me.MetroTile2.UseStyleColors = True
        '
        'LabelRpmMotore
        '
        Me.LabelRpmMotore.BackColor = System.Drawing.Color.Transparent
        Me.LabelRpmMotore.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelRpmMotore.Font = New System.Drawing.Font("Segoe UI", 32.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRpmMotore.ForeColor = System.Drawing.Color.White
        Me.LabelRpmMotore.Location = New System.Drawing.Point(0, 0)
        Me.LabelRpmMotore.Name = "LabelRpmMotore"
        Me.LabelRpmMotore.Size = New System.Drawing.Size(196, 60)
        Me.LabelRpmMotore.TabIndex = 0
        Me.LabelRpmMotore.Tag = "DONTLOAD"
        Me.LabelRpmMotore.Text = "0"
        Me.LabelRpmMotore.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckBoxLimitRpm
        '
        Me.CheckBoxLimitRpm.AutoSize = True
        Me.CheckBoxLimitRpm.Location = New System.Drawing.Point(578, 528)
        Me.CheckBoxLimitRpm.Name = "CheckBoxLimitRpm"
        Me.CheckBoxLimitRpm.Size = New System.Drawing.Size(146, 24)
        Me.CheckBoxLimitRpm.TabIndex = 179
        Me.CheckBoxLimitRpm.Tag = "TAG331"
        Me.CheckBoxLimitRpm.Text = "Attiva limite Rpm"
        Me.CheckBoxLimitRpm.UseVisualStyleBackColor = True
        '
        'MetroTextBoxRpmTargaMT
        '
        Me.MetroTextBoxRpmTargaMT.CustomButton.Image = Nothing
        Me.MetroTextBoxRpmTargaMT.CustomButton.Location = New System.Drawing.Point(103, 1)
        Me.MetroTextBoxRpmTargaMT.CustomButton.Name = ""
        Me.MetroTextBoxRpmTargaMT.CustomButton.Size = New System.Drawing.Size(21, 21)
        Me.MetroTextBoxRpmTargaMT.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroTextBoxRpmTargaMT.CustomButton.TabIndex = 1
        Me.MetroTextBoxRpmTargaMT.CustomButton.Tag = "DONTLOAD"
        Me.MetroTextBoxRpmTargaMT.CustomButton.Text = "Ok"
        Me.MetroTextBoxRpmTargaMT.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.MetroTextBoxRpmTargaMT.CustomButton.UseSelectable = True
        Me.MetroTextBoxRpmTargaMT.CustomButton.Visible = False
        Me.MetroTextBoxRpmTargaMT.FontSize = MetroFramework.MetroTextBoxSize.Medium
        Me.MetroTextBoxRpmTargaMT.Lines = New String(-1) {}
        Me.MetroTextBoxRpmTargaMT.Location = New System.Drawing.Point(730, 528)
        Me.MetroTextBoxRpmTargaMT.MaxLength = 32767
        Me.MetroTextBoxRpmTargaMT.Name = "MetroTextBoxRpmTargaMT"
        Me.MetroTextBoxRpmTargaMT.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MetroTextBoxRpmTargaMT.PromptText = "Rpm Targa Motore"
        Me.MetroTextBoxRpmTargaMT.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.MetroTextBoxRpmTargaMT.SelectedText = ""
        Me.MetroTextBoxRpmTargaMT.SelectionLength = 0
        Me.MetroTextBoxRpmTargaMT.SelectionStart = 0
        Me.MetroTextBoxRpmTargaMT.ShortcutsEnabled = True
        Me.MetroTextBoxRpmTargaMT.Size = New System.Drawing.Size(125, 23)
        Me.MetroTextBoxRpmTargaMT.TabIndex = 178
        Me.MetroTextBoxRpmTargaMT.Tag = "TAG332"
        Me.MetroTextBoxRpmTargaMT.UseSelectable = True
        Me.MetroTextBoxRpmTargaMT.WaterMark = "Rpm Targa Motore"
        Me.MetroTextBoxRpmTargaMT.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.MetroTextBoxRpmTargaMT.WaterMarkFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'MetroTile1
        '
        Me.MetroTile1.ActiveControl = Nothing
        Me.MetroTile1.Controls.Add(Me.LabelHzMotore)
        Me.MetroTile1.Location = New System.Drawing.Point(655, 329)
        Me.MetroTile1.Name = "MetroTile1"
        Me.MetroTile1.PaintTileCount = False
        Me.MetroTile1.Size = New System.Drawing.Size(204, 83)
        Me.MetroTile1.TabIndex = 180
        Me.MetroTile1.Tag = "TAG329"
        Me.MetroTile1.Text = "MOTOR Hz"
        Me.MetroTile1.TileTextFontSize = MetroFramework.MetroTileTextSize.Tall
        Me.MetroTile1.TileTextFontWeight = MetroFramework.MetroTileTextWeight.Regular
        Me.MetroTile1.UseSelectable = True
        Me.MetroTile1.UseStyleColors = True
        '
        'LabelHzMotore
        '
        Me.LabelHzMotore.BackColor = System.Drawing.Color.Transparent
        Me.LabelHzMotore.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelHzMotore.Font = New System.Drawing.Font("Segoe UI", 32.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHzMotore.ForeColor = System.Drawing.Color.White
        Me.LabelHzMotore.Location = New System.Drawing.Point(0, 0)
        Me.LabelHzMotore.Name = "LabelHzMotore"
        Me.LabelHzMotore.Size = New System.Drawing.Size(204, 60)
        Me.LabelHzMotore.TabIndex = 9
        Me.LabelHzMotore.Tag = "DONTLOAD"
        Me.LabelHzMotore.Text = "0"
        Me.LabelHzMotore.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MetroTile4
        '
        Me.MetroTile4.ActiveControl = Nothing
        Me.MetroTile4.Controls.Add(Me.LabelVelocitaDisplay)
        Me.MetroTile4.Location = New System.Drawing.Point(453, 415)
        Me.MetroTile4.Name = "MetroTile4"
        Me.MetroTile4.PaintTileCount = False
        Me.MetroTile4.Size = New System.Drawing.Size(196, 90)
        Me.MetroTile4.TabIndex = 181
        Me.MetroTile4.Tag = "TAG327"
        Me.MetroTile4.Text = "VELOCITA' DISPLAY"
        Me.MetroTile4.TileTextFontSize = MetroFramework.MetroTileTextSize.Tall
        Me.MetroTile4.TileTextFontWeight = MetroFramework.MetroTileTextWeight.Regular
        Me.MetroTile4.UseSelectable = True
        Me.MetroTile4.UseStyleColors = True
        '
        'LabelVelocitaDisplay
        '
        Me.LabelVelocitaDisplay.BackColor = System.Drawing.Color.Transparent
        Me.LabelVelocitaDisplay.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelVelocitaDisplay.Font = New System.Drawing.Font("Segoe UI", 32.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelVelocitaDisplay.ForeColor = System.Drawing.Color.White
        Me.LabelVelocitaDisplay.Location = New System.Drawing.Point(0, 0)
        Me.LabelVelocitaDisplay.Name = "LabelVelocitaDisplay"
        Me.LabelVelocitaDisplay.Size = New System.Drawing.Size(196, 60)
        Me.LabelVelocitaDisplay.TabIndex = 9
        Me.LabelVelocitaDisplay.Tag = "DONTLOAD"
        Me.LabelVelocitaDisplay.Text = "0"
        Me.LabelVelocitaDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TextBoxCorreggiSpeedFactor
        '
        Me.TextBoxCorreggiSpeedFactor.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxCorreggiSpeedFactor.Location = New System.Drawing.Point(694, 286)
        Me.TextBoxCorreggiSpeedFactor.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.TextBoxCorreggiSpeedFactor.Name = "TextBoxCorreggiSpeedFactor"
        Me.TextBoxCorreggiSpeedFactor.Size = New System.Drawing.Size(107, 26)
        Me.TextBoxCorreggiSpeedFactor.TabIndex = 182
        Me.TextBoxCorreggiSpeedFactor.Tag = "DONTLOAD"
        Me.TextBoxCorreggiSpeedFactor.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(495, 292)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(191, 20)
        Me.Label5.TabIndex = 183
        Me.Label5.Tag = "DONTLOAD"
        Me.Label5.Text = "Correggi Speed Factor"
        '
        'LabelAcceleratore
        '
        Me.LabelAcceleratore.AutoSize = True
        Me.LabelAcceleratore.Location = New System.Drawing.Point(179, 527)
        Me.LabelAcceleratore.Name = "LabelAcceleratore"
        Me.LabelAcceleratore.Size = New System.Drawing.Size(99, 20)
        Me.LabelAcceleratore.TabIndex = 184
        Me.LabelAcceleratore.Tag = "TAG333"
        Me.LabelAcceleratore.Text = "Acceleratore"
        '
        'SpeedFactor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(879, 564)
        Me.Controls.Add(Me.LabelAcceleratore)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBoxCorreggiSpeedFactor)
        Me.Controls.Add(Me.MetroTile1)
        Me.Controls.Add(Me.MetroTile4)
        Me.Controls.Add(Me.CheckBoxLimitRpm)
        Me.Controls.Add(Me.MetroTextBoxRpmTargaMT)
        Me.Controls.Add(Me.MetroTile2)
        Me.Controls.Add(Me.MetroTile3)
        Me.Controls.Add(Me.MetroTrackBar1)
        Me.Controls.Add(Me.ListBoxDiametroRuota)
        Me.Controls.Add(Me.ListBoxRapportiPonte)
        Me.Controls.Add(Me.TextBoxSpeedFactor)
        Me.Controls.Add(Me.LabelFormula)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBoxDRuota)
        Me.Controls.Add(Me.TextBoxMassePolari)
        Me.Controls.Add(Me.RapportoPonte)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "SpeedFactor"
        Me.Tag = "TAG153"
        Me.Text = "s"
        Me.MetroTile3.ResumeLayout(False)
        Me.MetroTile2.ResumeLayout(False)
        Me.MetroTile1.ResumeLayout(False)
        Me.MetroTile4.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RapportoPonte As Windows.Forms.TextBox
    Friend WithEvents Label1 As Windows.Forms.Label
    Friend WithEvents TextBoxMassePolari As Windows.Forms.TextBox
    Friend WithEvents Label2 As Windows.Forms.Label
    Friend WithEvents TextBoxDRuota As Windows.Forms.TextBox
    Friend WithEvents Label3 As Windows.Forms.Label
    Friend WithEvents TextBoxSpeedFactor As Windows.Forms.TextBox
    Friend WithEvents Label4 As Windows.Forms.Label
    Friend WithEvents LabelFormula As Windows.Forms.Label
    Friend WithEvents ListBoxRapportiPonte As Windows.Forms.ListBox
    Friend WithEvents ListBoxDiametroRuota As Windows.Forms.ListBox
    Friend WithEvents MetroTrackBar1 As MetroFramework.Controls.MetroTrackBar
    Friend WithEvents MetroTile3 As MetroFramework.Controls.MetroTile
    Friend WithEvents TextboxVelocitàCarrello As Windows.Forms.Label
    Friend WithEvents MetroTile2 As MetroFramework.Controls.MetroTile
    Friend WithEvents LabelRpmMotore As Windows.Forms.Label
    Friend WithEvents CheckBoxLimitRpm As Windows.Forms.CheckBox
    Friend WithEvents MetroTextBoxRpmTargaMT As MetroFramework.Controls.MetroTextBox
    Friend WithEvents MetroTile1 As MetroFramework.Controls.MetroTile
    Friend WithEvents LabelHzMotore As Windows.Forms.Label
    Friend WithEvents MetroTile4 As MetroFramework.Controls.MetroTile
    Friend WithEvents LabelVelocitaDisplay As Windows.Forms.Label
    Friend WithEvents TextBoxCorreggiSpeedFactor As Windows.Forms.TextBox
    Friend WithEvents Label5 As Windows.Forms.Label
    Friend WithEvents LabelAcceleratore As Windows.Forms.Label
End Class
