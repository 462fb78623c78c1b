<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcoloAngoloSterzo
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
        Me.MetroTextBoxVelocitaIngresso = New MetroFramework.Controls.MetroTextBox()
        Me.MetroTabControl1 = New MetroFramework.Controls.MetroTabControl()
        Me.MetroTabPage1 = New MetroFramework.Controls.MetroTabPage()
        Me.MetroTile4 = New MetroFramework.Controls.MetroTile()
        Me.LabelAngoloSterzataMax = New System.Windows.Forms.Label()
        Me.MetroTextBoxAngoloSterzo = New MetroFramework.Controls.MetroTextBox()
        Me.MetroTile2 = New MetroFramework.Controls.MetroTile()
        Me.LabelRuotaDestra = New System.Windows.Forms.Label()
        Me.MetroTile1 = New MetroFramework.Controls.MetroTile()
        Me.LabelRuotaSinistra = New System.Windows.Forms.Label()
        Me.MetroPanel2 = New MetroFramework.Controls.MetroPanel()
        Me.MetroPanel1 = New MetroFramework.Controls.MetroPanel()
        Me.MetroLabel2 = New MetroFramework.Controls.MetroLabel()
        Me.MetroLabel1 = New MetroFramework.Controls.MetroLabel()
        Me.MetroLabel3 = New MetroFramework.Controls.MetroLabel()
        Me.MetroTrackBarSterzatura = New MetroFramework.Controls.MetroTrackBar()
        Me.MetroPanel3 = New MetroFramework.Controls.MetroPanel()
        Me.MetroLabel5 = New MetroFramework.Controls.MetroLabel()
        Me.MetroLabel4 = New MetroFramework.Controls.MetroLabel()
        Me.MetroTextBoxCarreggiata = New MetroFramework.Controls.MetroTextBox()
        Me.MetroTextBoxPasso = New MetroFramework.Controls.MetroTextBox()
        Me.Timer = New System.Windows.Forms.Timer(Me.components)
        Me.MetroStyleManager = New MetroFramework.Components.MetroStyleManager(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MetroTile3 = New MetroFramework.Controls.MetroTile()
        Me.LabelAngoloSterzataMaxPer2 = New System.Windows.Forms.Label()
        Me.MetroTabControl1.SuspendLayout()
        Me.MetroTabPage1.SuspendLayout()
        Me.MetroTile4.SuspendLayout()
        Me.MetroTile2.SuspendLayout()
        Me.MetroTile1.SuspendLayout()
        Me.MetroPanel2.SuspendLayout()
        Me.MetroPanel1.SuspendLayout()
        Me.MetroPanel3.SuspendLayout()
        CType(Me.MetroStyleManager, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MetroTile3.SuspendLayout()
        Me.SuspendLayout()
        '
        'MetroTextBoxVelocitaIngresso
        '
        '
        '
        '
        Me.MetroTextBoxVelocitaIngresso.CustomButton.Image = Nothing
        Me.MetroTextBoxVelocitaIngresso.CustomButton.Location = New System.Drawing.Point(198, 1)
        Me.MetroTextBoxVelocitaIngresso.CustomButton.Name = ""
        Me.MetroTextBoxVelocitaIngresso.CustomButton.Size = New System.Drawing.Size(21, 21)
        Me.MetroTextBoxVelocitaIngresso.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroTextBoxVelocitaIngresso.CustomButton.TabIndex = 1
        Me.MetroTextBoxVelocitaIngresso.CustomButton.Tag = "DONTLOAD"
        Me.MetroTextBoxVelocitaIngresso.CustomButton.Text = "Ok"
        Me.MetroTextBoxVelocitaIngresso.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.MetroTextBoxVelocitaIngresso.CustomButton.UseSelectable = True
        Me.MetroTextBoxVelocitaIngresso.CustomButton.Visible = False
        Me.MetroTextBoxVelocitaIngresso.FontSize = MetroFramework.MetroTextBoxSize.Medium
        Me.MetroTextBoxVelocitaIngresso.Lines = New String(-1) {}
        Me.MetroTextBoxVelocitaIngresso.Location = New System.Drawing.Point(3, 12)
        Me.MetroTextBoxVelocitaIngresso.MaxLength = 32767
        Me.MetroTextBoxVelocitaIngresso.Name = "MetroTextBoxVelocitaIngresso"
        Me.MetroTextBoxVelocitaIngresso.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MetroTextBoxVelocitaIngresso.PromptText = "Inserisci la velocità in ingresso (RPM)"
        Me.MetroTextBoxVelocitaIngresso.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.MetroTextBoxVelocitaIngresso.SelectedText = ""
        Me.MetroTextBoxVelocitaIngresso.SelectionLength = 0
        Me.MetroTextBoxVelocitaIngresso.SelectionStart = 0
        Me.MetroTextBoxVelocitaIngresso.ShortcutsEnabled = True
        Me.MetroTextBoxVelocitaIngresso.Size = New System.Drawing.Size(220, 23)
        Me.MetroTextBoxVelocitaIngresso.TabIndex = 0
        Me.MetroTextBoxVelocitaIngresso.Tag = "DONTLOAD"
        Me.MetroTextBoxVelocitaIngresso.UseSelectable = True
        Me.MetroTextBoxVelocitaIngresso.WaterMark = "Inserisci la velocità in ingresso (RPM)"
        Me.MetroTextBoxVelocitaIngresso.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.MetroTextBoxVelocitaIngresso.WaterMarkFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'MetroTabControl1
        '
        Me.MetroTabControl1.Controls.Add(Me.MetroTabPage1)
        Me.MetroTabControl1.Location = New System.Drawing.Point(20, 118)
        Me.MetroTabControl1.Name = "MetroTabControl1"
        Me.MetroTabControl1.SelectedIndex = 0
        Me.MetroTabControl1.Size = New System.Drawing.Size(460, 361)
        Me.MetroTabControl1.TabIndex = 1
        Me.MetroTabControl1.Tag = "DONTLOAD"
        Me.MetroTabControl1.UseSelectable = True
        '
        'MetroTabPage1
        '
        Me.MetroTabPage1.Controls.Add(Me.MetroTile4)
        Me.MetroTabPage1.Controls.Add(Me.MetroTextBoxAngoloSterzo)
        Me.MetroTabPage1.Controls.Add(Me.MetroTile2)
        Me.MetroTabPage1.Controls.Add(Me.MetroTile1)
        Me.MetroTabPage1.Controls.Add(Me.MetroPanel2)
        Me.MetroTabPage1.Controls.Add(Me.MetroTextBoxVelocitaIngresso)
        Me.MetroTabPage1.HorizontalScrollbarBarColor = True
        Me.MetroTabPage1.HorizontalScrollbarHighlightOnWheel = False
        Me.MetroTabPage1.HorizontalScrollbarSize = 10
        Me.MetroTabPage1.Location = New System.Drawing.Point(4, 38)
        Me.MetroTabPage1.Name = "MetroTabPage1"
        Me.MetroTabPage1.Size = New System.Drawing.Size(452, 319)
        Me.MetroTabPage1.TabIndex = 0
        Me.MetroTabPage1.Tag = "TAG278"
        Me.MetroTabPage1.Text = "Simulatore sterzata"
        Me.MetroTabPage1.VerticalScrollbarBarColor = True
        Me.MetroTabPage1.VerticalScrollbarHighlightOnWheel = False
        Me.MetroTabPage1.VerticalScrollbarSize = 10
        '
        'MetroTile4
        '
        Me.MetroTile4.ActiveControl = Nothing
        Me.MetroTile4.Controls.Add(Me.LabelAngoloSterzataMax)
        Me.MetroTile4.Location = New System.Drawing.Point(3, 198)
        Me.MetroTile4.Name = "MetroTile4"
        Me.MetroTile4.PaintTileCount = False
        Me.MetroTile4.Size = New System.Drawing.Size(446, 100)
        Me.MetroTile4.TabIndex = 9
        Me.MetroTile4.Tag = "TAG279"
        Me.MetroTile4.Text = "Gradi di sterzata per il blocco della ruota interna"
        Me.MetroTile4.TileTextFontSize = MetroFramework.MetroTileTextSize.Tall
        Me.MetroTile4.TileTextFontWeight = MetroFramework.MetroTileTextWeight.Regular
        Me.MetroTile4.UseSelectable = True
        Me.MetroTile4.UseStyleColors = True
        '
        'LabelAngoloSterzataMax
        '
        Me.LabelAngoloSterzataMax.BackColor = System.Drawing.Color.Transparent
        Me.LabelAngoloSterzataMax.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelAngoloSterzataMax.Font = New System.Drawing.Font("Segoe UI", 32.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAngoloSterzataMax.ForeColor = System.Drawing.Color.White
        Me.LabelAngoloSterzataMax.Location = New System.Drawing.Point(0, 0)
        Me.LabelAngoloSterzataMax.Name = "LabelAngoloSterzataMax"
        Me.LabelAngoloSterzataMax.Size = New System.Drawing.Size(446, 60)
        Me.LabelAngoloSterzataMax.TabIndex = 9
        Me.LabelAngoloSterzataMax.Tag = "DONTLOAD"
        Me.LabelAngoloSterzataMax.Text = "0"
        Me.LabelAngoloSterzataMax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MetroTextBoxAngoloSterzo
        '
        '
        '
        '
        Me.MetroTextBoxAngoloSterzo.CustomButton.Image = Nothing
        Me.MetroTextBoxAngoloSterzo.CustomButton.Location = New System.Drawing.Point(198, 1)
        Me.MetroTextBoxAngoloSterzo.CustomButton.Name = ""
        Me.MetroTextBoxAngoloSterzo.CustomButton.Size = New System.Drawing.Size(21, 21)
        Me.MetroTextBoxAngoloSterzo.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroTextBoxAngoloSterzo.CustomButton.TabIndex = 1
        Me.MetroTextBoxAngoloSterzo.CustomButton.Tag = "DONTLOAD"
        Me.MetroTextBoxAngoloSterzo.CustomButton.Text = "Ok"
        Me.MetroTextBoxAngoloSterzo.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.MetroTextBoxAngoloSterzo.CustomButton.UseSelectable = True
        Me.MetroTextBoxAngoloSterzo.CustomButton.Visible = False
        Me.MetroTextBoxAngoloSterzo.FontSize = MetroFramework.MetroTextBoxSize.Medium
        Me.MetroTextBoxAngoloSterzo.Lines = New String(-1) {}
        Me.MetroTextBoxAngoloSterzo.Location = New System.Drawing.Point(232, 12)
        Me.MetroTextBoxAngoloSterzo.MaxLength = 32767
        Me.MetroTextBoxAngoloSterzo.Name = "MetroTextBoxAngoloSterzo"
        Me.MetroTextBoxAngoloSterzo.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MetroTextBoxAngoloSterzo.PromptText = "Angolo di sterzata (gradi)"
        Me.MetroTextBoxAngoloSterzo.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.MetroTextBoxAngoloSterzo.SelectedText = ""
        Me.MetroTextBoxAngoloSterzo.SelectionLength = 0
        Me.MetroTextBoxAngoloSterzo.SelectionStart = 0
        Me.MetroTextBoxAngoloSterzo.ShortcutsEnabled = True
        Me.MetroTextBoxAngoloSterzo.Size = New System.Drawing.Size(220, 23)
        Me.MetroTextBoxAngoloSterzo.TabIndex = 8
        Me.MetroTextBoxAngoloSterzo.Tag = "DONTLOAD"
        Me.MetroTextBoxAngoloSterzo.UseSelectable = True
        Me.MetroTextBoxAngoloSterzo.WaterMark = "Angolo di sterzata (gradi)"
        Me.MetroTextBoxAngoloSterzo.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.MetroTextBoxAngoloSterzo.WaterMarkFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'MetroTile2
        '
        Me.MetroTile2.ActiveControl = Nothing
        Me.MetroTile2.Controls.Add(Me.LabelRuotaDestra)
        Me.MetroTile2.Location = New System.Drawing.Point(229, 92)
        Me.MetroTile2.Name = "MetroTile2"
        Me.MetroTile2.PaintTileCount = False
        Me.MetroTile2.Size = New System.Drawing.Size(220, 100)
        Me.MetroTile2.TabIndex = 7
        Me.MetroTile2.Tag = "TAG280"
        Me.MetroTile2.Text = "RPM Ruota destra"
        Me.MetroTile2.TileTextFontSize = MetroFramework.MetroTileTextSize.Tall
        Me.MetroTile2.TileTextFontWeight = MetroFramework.MetroTileTextWeight.Regular
        Me.MetroTile2.UseSelectable = True
        Me.MetroTile2.UseStyleColors = True
        '
        'LabelRuotaDestra
        '
        Me.LabelRuotaDestra.BackColor = System.Drawing.Color.Transparent
        Me.LabelRuotaDestra.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelRuotaDestra.Font = New System.Drawing.Font("Segoe UI", 32.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRuotaDestra.ForeColor = System.Drawing.Color.White
        Me.LabelRuotaDestra.Location = New System.Drawing.Point(0, 0)
        Me.LabelRuotaDestra.Name = "LabelRuotaDestra"
        Me.LabelRuotaDestra.Size = New System.Drawing.Size(220, 60)
        Me.LabelRuotaDestra.TabIndex = 0
        Me.LabelRuotaDestra.Tag = "DONTLOAD"
        Me.LabelRuotaDestra.Text = "0"
        Me.LabelRuotaDestra.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MetroTile1
        '
        Me.MetroTile1.ActiveControl = Nothing
        Me.MetroTile1.Controls.Add(Me.LabelRuotaSinistra)
        Me.MetroTile1.Location = New System.Drawing.Point(3, 92)
        Me.MetroTile1.Name = "MetroTile1"
        Me.MetroTile1.PaintTileCount = False
        Me.MetroTile1.Size = New System.Drawing.Size(220, 100)
        Me.MetroTile1.TabIndex = 6
        Me.MetroTile1.Tag = "TAG281"
        Me.MetroTile1.Text = "RPM Ruota sinistra"
        Me.MetroTile1.TileTextFontSize = MetroFramework.MetroTileTextSize.Tall
        Me.MetroTile1.TileTextFontWeight = MetroFramework.MetroTileTextWeight.Regular
        Me.MetroTile1.UseSelectable = True
        Me.MetroTile1.UseStyleColors = True
        '
        'LabelRuotaSinistra
        '
        Me.LabelRuotaSinistra.BackColor = System.Drawing.Color.Transparent
        Me.LabelRuotaSinistra.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelRuotaSinistra.Font = New System.Drawing.Font("Segoe UI", 32.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRuotaSinistra.ForeColor = System.Drawing.Color.White
        Me.LabelRuotaSinistra.Location = New System.Drawing.Point(0, 0)
        Me.LabelRuotaSinistra.Name = "LabelRuotaSinistra"
        Me.LabelRuotaSinistra.Size = New System.Drawing.Size(220, 60)
        Me.LabelRuotaSinistra.TabIndex = 9
        Me.LabelRuotaSinistra.Tag = "DONTLOAD"
        Me.LabelRuotaSinistra.Text = "0"
        Me.LabelRuotaSinistra.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MetroPanel2
        '
        Me.MetroPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MetroPanel2.Controls.Add(Me.MetroPanel1)
        Me.MetroPanel2.Controls.Add(Me.MetroTrackBarSterzatura)
        Me.MetroPanel2.HorizontalScrollbarBarColor = True
        Me.MetroPanel2.HorizontalScrollbarHighlightOnWheel = False
        Me.MetroPanel2.HorizontalScrollbarSize = 10
        Me.MetroPanel2.Location = New System.Drawing.Point(3, 41)
        Me.MetroPanel2.Name = "MetroPanel2"
        Me.MetroPanel2.Size = New System.Drawing.Size(449, 45)
        Me.MetroPanel2.TabIndex = 5
        Me.MetroPanel2.Tag = "DONTLOAD"
        Me.MetroPanel2.VerticalScrollbarBarColor = True
        Me.MetroPanel2.VerticalScrollbarHighlightOnWheel = False
        Me.MetroPanel2.VerticalScrollbarSize = 10
        '
        'MetroPanel1
        '
        Me.MetroPanel1.Controls.Add(Me.MetroLabel2)
        Me.MetroPanel1.Controls.Add(Me.MetroLabel1)
        Me.MetroPanel1.Controls.Add(Me.MetroLabel3)
        Me.MetroPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MetroPanel1.HorizontalScrollbarBarColor = True
        Me.MetroPanel1.HorizontalScrollbarHighlightOnWheel = False
        Me.MetroPanel1.HorizontalScrollbarSize = 10
        Me.MetroPanel1.Location = New System.Drawing.Point(0, 23)
        Me.MetroPanel1.Name = "MetroPanel1"
        Me.MetroPanel1.Size = New System.Drawing.Size(449, 22)
        Me.MetroPanel1.TabIndex = 4
        Me.MetroPanel1.Tag = "DONTLOAD"
        Me.MetroPanel1.VerticalScrollbarBarColor = True
        Me.MetroPanel1.VerticalScrollbarHighlightOnWheel = False
        Me.MetroPanel1.VerticalScrollbarSize = 10
        '
        'MetroLabel2
        '
        Me.MetroLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MetroLabel2.Location = New System.Drawing.Point(29, 0)
        Me.MetroLabel2.Name = "MetroLabel2"
        Me.MetroLabel2.Size = New System.Drawing.Size(388, 22)
        Me.MetroLabel2.TabIndex = 4
        Me.MetroLabel2.Tag = "TAG282"
        Me.MetroLabel2.Text = "Angolo di sterzata"
        Me.MetroLabel2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MetroLabel1
        '
        Me.MetroLabel1.AutoSize = True
        Me.MetroLabel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.MetroLabel1.Location = New System.Drawing.Point(417, 0)
        Me.MetroLabel1.Name = "MetroLabel1"
        Me.MetroLabel1.Size = New System.Drawing.Size(32, 19)
        Me.MetroLabel1.TabIndex = 3
        Me.MetroLabel1.Tag = "DONTLOAD"
        Me.MetroLabel1.Text = "+90"
        '
        'MetroLabel3
        '
        Me.MetroLabel3.AutoSize = True
        Me.MetroLabel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.MetroLabel3.Location = New System.Drawing.Point(0, 0)
        Me.MetroLabel3.Name = "MetroLabel3"
        Me.MetroLabel3.Size = New System.Drawing.Size(29, 19)
        Me.MetroLabel3.TabIndex = 5
        Me.MetroLabel3.Tag = "DONTLOAD"
        Me.MetroLabel3.Text = "-90"
        '
        'MetroTrackBarSterzatura
        '
        Me.MetroTrackBarSterzatura.BackColor = System.Drawing.Color.Transparent
        Me.MetroTrackBarSterzatura.Dock = System.Windows.Forms.DockStyle.Top
        Me.MetroTrackBarSterzatura.Location = New System.Drawing.Point(0, 0)
        Me.MetroTrackBarSterzatura.Maximum = 90
        Me.MetroTrackBarSterzatura.Minimum = -90
        Me.MetroTrackBarSterzatura.Name = "MetroTrackBarSterzatura"
        Me.MetroTrackBarSterzatura.Size = New System.Drawing.Size(449, 23)
        Me.MetroTrackBarSterzatura.TabIndex = 2
        Me.MetroTrackBarSterzatura.Tag = "DONTLOAD"
        Me.MetroTrackBarSterzatura.Value = 0
        '
        'MetroPanel3
        '
        Me.MetroPanel3.AutoSize = True
        Me.MetroPanel3.Controls.Add(Me.MetroLabel5)
        Me.MetroPanel3.Controls.Add(Me.MetroLabel4)
        Me.MetroPanel3.Controls.Add(Me.MetroTextBoxCarreggiata)
        Me.MetroPanel3.Controls.Add(Me.MetroTextBoxPasso)
        Me.MetroPanel3.HorizontalScrollbarBarColor = True
        Me.MetroPanel3.HorizontalScrollbarHighlightOnWheel = False
        Me.MetroPanel3.HorizontalScrollbarSize = 10
        Me.MetroPanel3.Location = New System.Drawing.Point(20, 60)
        Me.MetroPanel3.Name = "MetroPanel3"
        Me.MetroPanel3.Size = New System.Drawing.Size(460, 58)
        Me.MetroPanel3.TabIndex = 2
        Me.MetroPanel3.Tag = "DONTLOAD"
        Me.MetroPanel3.VerticalScrollbarBarColor = True
        Me.MetroPanel3.VerticalScrollbarHighlightOnWheel = False
        Me.MetroPanel3.VerticalScrollbarSize = 10
        '
        'MetroLabel5
        '
        Me.MetroLabel5.AutoSize = True
        Me.MetroLabel5.Location = New System.Drawing.Point(233, 32)
        Me.MetroLabel5.Name = "MetroLabel5"
        Me.MetroLabel5.Size = New System.Drawing.Size(109, 19)
        Me.MetroLabel5.TabIndex = 4
        Me.MetroLabel5.Tag = "TAG283"
        Me.MetroLabel5.Text = "Carreggiata (cm)"
        '
        'MetroLabel4
        '
        Me.MetroLabel4.AutoSize = True
        Me.MetroLabel4.Location = New System.Drawing.Point(233, 3)
        Me.MetroLabel4.Name = "MetroLabel4"
        Me.MetroLabel4.Size = New System.Drawing.Size(71, 19)
        Me.MetroLabel4.TabIndex = 4
        Me.MetroLabel4.Tag = "TAG284"
        Me.MetroLabel4.Text = "Passo (cm)"
        '
        'MetroTextBoxCarreggiata
        '
        '
        '
        '
        Me.MetroTextBoxCarreggiata.CustomButton.Image = Nothing
        Me.MetroTextBoxCarreggiata.CustomButton.Location = New System.Drawing.Point(202, 1)
        Me.MetroTextBoxCarreggiata.CustomButton.Name = ""
        Me.MetroTextBoxCarreggiata.CustomButton.Size = New System.Drawing.Size(21, 21)
        Me.MetroTextBoxCarreggiata.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroTextBoxCarreggiata.CustomButton.TabIndex = 1
        Me.MetroTextBoxCarreggiata.CustomButton.Tag = "DONTLOAD"
        Me.MetroTextBoxCarreggiata.CustomButton.Text = "Ok"
        Me.MetroTextBoxCarreggiata.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.MetroTextBoxCarreggiata.CustomButton.UseSelectable = True
        Me.MetroTextBoxCarreggiata.CustomButton.Visible = False
        Me.MetroTextBoxCarreggiata.FontSize = MetroFramework.MetroTextBoxSize.Medium
        Me.MetroTextBoxCarreggiata.Lines = New String(-1) {}
        Me.MetroTextBoxCarreggiata.Location = New System.Drawing.Point(3, 32)
        Me.MetroTextBoxCarreggiata.MaxLength = 32767
        Me.MetroTextBoxCarreggiata.Name = "MetroTextBoxCarreggiata"
        Me.MetroTextBoxCarreggiata.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MetroTextBoxCarreggiata.PromptText = "Inserisci la carreggiata del carrello..."
        Me.MetroTextBoxCarreggiata.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.MetroTextBoxCarreggiata.SelectedText = ""
        Me.MetroTextBoxCarreggiata.SelectionLength = 0
        Me.MetroTextBoxCarreggiata.SelectionStart = 0
        Me.MetroTextBoxCarreggiata.ShortcutsEnabled = True
        Me.MetroTextBoxCarreggiata.Size = New System.Drawing.Size(224, 23)
        Me.MetroTextBoxCarreggiata.TabIndex = 3
        Me.MetroTextBoxCarreggiata.Tag = "DONTLOAD"
        Me.MetroTextBoxCarreggiata.UseSelectable = True
        Me.MetroTextBoxCarreggiata.WaterMark = "Inserisci la carreggiata del carrello..."
        Me.MetroTextBoxCarreggiata.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.MetroTextBoxCarreggiata.WaterMarkFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'MetroTextBoxPasso
        '
        '
        '
        '
        Me.MetroTextBoxPasso.CustomButton.Image = Nothing
        Me.MetroTextBoxPasso.CustomButton.Location = New System.Drawing.Point(202, 1)
        Me.MetroTextBoxPasso.CustomButton.Name = ""
        Me.MetroTextBoxPasso.CustomButton.Size = New System.Drawing.Size(21, 21)
        Me.MetroTextBoxPasso.CustomButton.Style = MetroFramework.MetroColorStyle.Blue
        Me.MetroTextBoxPasso.CustomButton.TabIndex = 1
        Me.MetroTextBoxPasso.CustomButton.Tag = "DONTLOAD"
        Me.MetroTextBoxPasso.CustomButton.Text = "Ok"
        Me.MetroTextBoxPasso.CustomButton.Theme = MetroFramework.MetroThemeStyle.Light
        Me.MetroTextBoxPasso.CustomButton.UseSelectable = True
        Me.MetroTextBoxPasso.CustomButton.Visible = False
        Me.MetroTextBoxPasso.FontSize = MetroFramework.MetroTextBoxSize.Medium
        Me.MetroTextBoxPasso.Lines = New String(-1) {}
        Me.MetroTextBoxPasso.Location = New System.Drawing.Point(3, 3)
        Me.MetroTextBoxPasso.MaxLength = 32767
        Me.MetroTextBoxPasso.Name = "MetroTextBoxPasso"
        Me.MetroTextBoxPasso.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.MetroTextBoxPasso.PromptText = "Inserisci il passo del carrello..."
        Me.MetroTextBoxPasso.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.MetroTextBoxPasso.SelectedText = ""
        Me.MetroTextBoxPasso.SelectionLength = 0
        Me.MetroTextBoxPasso.SelectionStart = 0
        Me.MetroTextBoxPasso.ShortcutsEnabled = True
        Me.MetroTextBoxPasso.Size = New System.Drawing.Size(224, 23)
        Me.MetroTextBoxPasso.TabIndex = 2
        Me.MetroTextBoxPasso.Tag = "DONTLOAD"
        Me.MetroTextBoxPasso.UseSelectable = True
        Me.MetroTextBoxPasso.WaterMark = "Inserisci il passo del carrello..."
        Me.MetroTextBoxPasso.WaterMarkColor = System.Drawing.Color.FromArgb(CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer), CType(CType(109, Byte), Integer))
        Me.MetroTextBoxPasso.WaterMarkFont = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Pixel)
        '
        'Timer
        '
        Me.Timer.Enabled = True
        Me.Timer.Interval = 200
        Me.Timer.Tag = "DONTLOAD"
        '
        'MetroStyleManager
        '
        Me.MetroStyleManager.Owner = Me
        Me.MetroStyleManager.Style = MetroFramework.MetroColorStyle.Orange
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.autoset
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Location = New System.Drawing.Point(486, 60)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(348, 288)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Tag = "DONTLOAD"
        '
        'MetroTile3
        '
        Me.MetroTile3.ActiveControl = Nothing
        Me.MetroTile3.Controls.Add(Me.LabelAngoloSterzataMaxPer2)
        Me.MetroTile3.Location = New System.Drawing.Point(479, 354)
        Me.MetroTile3.Name = "MetroTile3"
        Me.MetroTile3.PaintTileCount = False
        Me.MetroTile3.Size = New System.Drawing.Size(355, 100)
        Me.MetroTile3.TabIndex = 10
        Me.MetroTile3.Tag = "TAG298"
        Me.MetroTile3.Text = "Valore da impostare (click per copiare)"
        Me.MetroTile3.TileTextFontSize = MetroFramework.MetroTileTextSize.Tall
        Me.MetroTile3.TileTextFontWeight = MetroFramework.MetroTileTextWeight.Regular
        Me.MetroTile3.UseSelectable = True
        Me.MetroTile3.UseStyleColors = True
        '
        'LabelAngoloSterzataMaxPer2
        '
        Me.LabelAngoloSterzataMaxPer2.BackColor = System.Drawing.Color.Transparent
        Me.LabelAngoloSterzataMaxPer2.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelAngoloSterzataMaxPer2.Font = New System.Drawing.Font("Segoe UI", 32.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAngoloSterzataMaxPer2.ForeColor = System.Drawing.Color.White
        Me.LabelAngoloSterzataMaxPer2.Location = New System.Drawing.Point(0, 0)
        Me.LabelAngoloSterzataMaxPer2.Name = "LabelAngoloSterzataMaxPer2"
        Me.LabelAngoloSterzataMaxPer2.Size = New System.Drawing.Size(355, 60)
        Me.LabelAngoloSterzataMaxPer2.TabIndex = 9
        Me.LabelAngoloSterzataMaxPer2.Tag = "DONTLOAD"
        Me.LabelAngoloSterzataMaxPer2.Text = "0"
        Me.LabelAngoloSterzataMaxPer2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CalcoloAngoloSterzo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(874, 499)
        Me.Controls.Add(Me.MetroTile3)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.MetroTabControl1)
        Me.Controls.Add(Me.MetroPanel3)
        Me.Name = "CalcoloAngoloSterzo"
        Me.ShadowType = MetroFramework.Forms.MetroFormShadowType.AeroShadow
        Me.Tag = "TAG277"
        Me.Text = "Calcolo Angolo Sterzo"
        Me.MetroTabControl1.ResumeLayout(False)
        Me.MetroTabPage1.ResumeLayout(False)
        Me.MetroTile4.ResumeLayout(False)
        Me.MetroTile2.ResumeLayout(False)
        Me.MetroTile1.ResumeLayout(False)
        Me.MetroPanel2.ResumeLayout(False)
        Me.MetroPanel1.ResumeLayout(False)
        Me.MetroPanel1.PerformLayout()
        Me.MetroPanel3.ResumeLayout(False)
        Me.MetroPanel3.PerformLayout()
        CType(Me.MetroStyleManager, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MetroTile3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MetroTextBoxVelocitaIngresso As MetroFramework.Controls.MetroTextBox
    Friend WithEvents MetroTabControl1 As MetroFramework.Controls.MetroTabControl
    Friend WithEvents MetroTabPage1 As MetroFramework.Controls.MetroTabPage
    Friend WithEvents MetroPanel2 As MetroFramework.Controls.MetroPanel
    Friend WithEvents MetroPanel1 As MetroFramework.Controls.MetroPanel
    Friend WithEvents MetroLabel2 As MetroFramework.Controls.MetroLabel
    Friend WithEvents MetroLabel1 As MetroFramework.Controls.MetroLabel
    Friend WithEvents MetroLabel3 As MetroFramework.Controls.MetroLabel
    Friend WithEvents MetroTrackBarSterzatura As MetroFramework.Controls.MetroTrackBar
    Friend WithEvents MetroPanel3 As MetroFramework.Controls.MetroPanel
    Friend WithEvents MetroTile2 As MetroFramework.Controls.MetroTile
    Friend WithEvents MetroTile1 As MetroFramework.Controls.MetroTile
    Friend WithEvents MetroLabel5 As MetroFramework.Controls.MetroLabel
    Friend WithEvents MetroLabel4 As MetroFramework.Controls.MetroLabel
    Friend WithEvents MetroTextBoxCarreggiata As MetroFramework.Controls.MetroTextBox
    Friend WithEvents MetroTextBoxPasso As MetroFramework.Controls.MetroTextBox
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents LabelRuotaSinistra As Label
    Friend WithEvents LabelRuotaDestra As Label
    Friend WithEvents MetroStyleManager As MetroFramework.Components.MetroStyleManager
    Friend WithEvents MetroTextBoxAngoloSterzo As MetroFramework.Controls.MetroTextBox
    Friend WithEvents MetroTile4 As MetroFramework.Controls.MetroTile
    Friend WithEvents LabelAngoloSterzataMax As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents MetroTile3 As MetroFramework.Controls.MetroTile
    Friend WithEvents LabelAngoloSterzataMaxPer2 As Label
End Class
