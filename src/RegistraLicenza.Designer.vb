<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RegistraLicenza
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TextBoxSC_REFERENTE_NOME = New System.Windows.Forms.TextBox()
        Me.TextBoxSC_TEL_REFERENTE = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TextBoxSC_TELEFONO = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TextBoxSC_EMAIL = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxSC_INDIRIZZO = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxSC_PIVA = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxSC_NOME = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TextBoxSC_COD_FISCALE = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TextBoxLicenza = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonAttivaLicenza = New System.Windows.Forms.Button()
        Me.PanelPWP = New System.Windows.Forms.Panel()
        Me.LabelPWP_msg = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox46 = New System.Windows.Forms.PictureBox()
        Me.ButtonPWP_stop = New System.Windows.Forms.Button()
        Me.ProgressBarPWP_total = New System.Windows.Forms.ProgressBar()
        Me.ProgressBarPWP_current = New System.Windows.Forms.ProgressBar()
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.PanelPWP.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox46, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.TextBoxSC_REFERENTE_NOME)
        Me.GroupBox3.Controls.Add(Me.TextBoxSC_TEL_REFERENTE)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(4, 203)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(352, 72)
        Me.GroupBox3.TabIndex = 28
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Tag = "DONTLOAD"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(19, 23)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(121, 17)
        Me.Label11.TabIndex = 21
        Me.Label11.Tag = "TAG68"
        Me.Label11.Text = "Nome referente"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(168, 17)
        Me.Label12.TabIndex = 1
        Me.Label12.Tag = "TAG69"
        Me.Label12.Text = "Informazioni referente"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(182, 23)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(121, 17)
        Me.Label10.TabIndex = 23
        Me.Label10.Tag = "TAG70"
        Me.Label10.Text = "Contatto diretto"
        '
        'TextBoxSC_REFERENTE_NOME
        '
        Me.TextBoxSC_REFERENTE_NOME.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxSC_REFERENTE_NOME.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TextBoxSC_REFERENTE_NOME.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSC_REFERENTE_NOME.ForeColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(99, Byte), Integer))
        Me.TextBoxSC_REFERENTE_NOME.Location = New System.Drawing.Point(16, 40)
        Me.TextBoxSC_REFERENTE_NOME.Name = "TextBoxSC_REFERENTE_NOME"
        Me.TextBoxSC_REFERENTE_NOME.Size = New System.Drawing.Size(157, 23)
        Me.TextBoxSC_REFERENTE_NOME.TabIndex = 20
        Me.TextBoxSC_REFERENTE_NOME.Tag = "DONTLOAD"
        '
        'TextBoxSC_TEL_REFERENTE
        '
        Me.TextBoxSC_TEL_REFERENTE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxSC_TEL_REFERENTE.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TextBoxSC_TEL_REFERENTE.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSC_TEL_REFERENTE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(99, Byte), Integer))
        Me.TextBoxSC_TEL_REFERENTE.Location = New System.Drawing.Point(179, 40)
        Me.TextBoxSC_TEL_REFERENTE.Name = "TextBoxSC_TEL_REFERENTE"
        Me.TextBoxSC_TEL_REFERENTE.Size = New System.Drawing.Size(157, 23)
        Me.TextBoxSC_TEL_REFERENTE.TabIndex = 22
        Me.TextBoxSC_TEL_REFERENTE.Tag = "DONTLOAD"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(182, 206)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 17)
        Me.Label7.TabIndex = 11
        Me.Label7.Tag = "TAG71"
        Me.Label7.Text = "Telefono"
        Me.Label7.Visible = False
        '
        'TextBoxSC_TELEFONO
        '
        Me.TextBoxSC_TELEFONO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxSC_TELEFONO.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TextBoxSC_TELEFONO.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSC_TELEFONO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(99, Byte), Integer))
        Me.TextBoxSC_TELEFONO.Location = New System.Drawing.Point(179, 223)
        Me.TextBoxSC_TELEFONO.Name = "TextBoxSC_TELEFONO"
        Me.TextBoxSC_TELEFONO.Size = New System.Drawing.Size(157, 23)
        Me.TextBoxSC_TELEFONO.TabIndex = 10
        Me.TextBoxSC_TELEFONO.Tag = "DONTLOAD"
        Me.TextBoxSC_TELEFONO.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(19, 206)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(53, 17)
        Me.Label6.TabIndex = 9
        Me.Label6.Tag = "TAG73"
        Me.Label6.Text = "E-mail"
        Me.Label6.Visible = False
        '
        'TextBoxSC_EMAIL
        '
        Me.TextBoxSC_EMAIL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxSC_EMAIL.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TextBoxSC_EMAIL.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSC_EMAIL.ForeColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(99, Byte), Integer))
        Me.TextBoxSC_EMAIL.Location = New System.Drawing.Point(16, 223)
        Me.TextBoxSC_EMAIL.Name = "TextBoxSC_EMAIL"
        Me.TextBoxSC_EMAIL.Size = New System.Drawing.Size(157, 23)
        Me.TextBoxSC_EMAIL.TabIndex = 8
        Me.TextBoxSC_EMAIL.Tag = "DONTLOAD"
        Me.TextBoxSC_EMAIL.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(19, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(69, 17)
        Me.Label5.TabIndex = 7
        Me.Label5.Tag = "TAG74"
        Me.Label5.Text = "Indirizzo"
        Me.Label5.Visible = False
        '
        'TextBoxSC_INDIRIZZO
        '
        Me.TextBoxSC_INDIRIZZO.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxSC_INDIRIZZO.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TextBoxSC_INDIRIZZO.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSC_INDIRIZZO.ForeColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(99, Byte), Integer))
        Me.TextBoxSC_INDIRIZZO.Location = New System.Drawing.Point(16, 177)
        Me.TextBoxSC_INDIRIZZO.Name = "TextBoxSC_INDIRIZZO"
        Me.TextBoxSC_INDIRIZZO.Size = New System.Drawing.Size(322, 23)
        Me.TextBoxSC_INDIRIZZO.TabIndex = 6
        Me.TextBoxSC_INDIRIZZO.Tag = "DONTLOAD"
        Me.TextBoxSC_INDIRIZZO.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(19, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 17)
        Me.Label4.TabIndex = 5
        Me.Label4.Tag = "TAG75"
        Me.Label4.Text = "Codice Fiscale"
        Me.Label4.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(19, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 17)
        Me.Label3.TabIndex = 3
        Me.Label3.Tag = "TAG76"
        Me.Label3.Text = "Partita IVA"
        Me.Label3.Visible = False
        '
        'TextBoxSC_PIVA
        '
        Me.TextBoxSC_PIVA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxSC_PIVA.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TextBoxSC_PIVA.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSC_PIVA.ForeColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(99, Byte), Integer))
        Me.TextBoxSC_PIVA.Location = New System.Drawing.Point(16, 85)
        Me.TextBoxSC_PIVA.Name = "TextBoxSC_PIVA"
        Me.TextBoxSC_PIVA.Size = New System.Drawing.Size(322, 23)
        Me.TextBoxSC_PIVA.TabIndex = 2
        Me.TextBoxSC_PIVA.Tag = "DONTLOAD"
        Me.TextBoxSC_PIVA.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(19, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(126, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Tag = "TAG78"
        Me.Label2.Text = "Ragione Sociale"
        '
        'TextBoxSC_NOME
        '
        Me.TextBoxSC_NOME.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxSC_NOME.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TextBoxSC_NOME.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSC_NOME.ForeColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(99, Byte), Integer))
        Me.TextBoxSC_NOME.Location = New System.Drawing.Point(16, 39)
        Me.TextBoxSC_NOME.Name = "TextBoxSC_NOME"
        Me.TextBoxSC_NOME.Size = New System.Drawing.Size(322, 23)
        Me.TextBoxSC_NOME.TabIndex = 0
        Me.TextBoxSC_NOME.Tag = "DONTLOAD"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.TextBoxSC_TELEFONO)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.TextBoxSC_EMAIL)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.TextBoxSC_INDIRIZZO)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.TextBoxSC_COD_FISCALE)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.TextBoxSC_PIVA)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TextBoxSC_NOME)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(4, 127)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(352, 70)
        Me.GroupBox2.TabIndex = 27
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = "DONTLOAD"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(6, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(166, 17)
        Me.Label9.TabIndex = 1
        Me.Label9.Tag = "TAG72"
        Me.Label9.Text = "Informazioni aziendali"
        '
        'TextBoxSC_COD_FISCALE
        '
        Me.TextBoxSC_COD_FISCALE.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxSC_COD_FISCALE.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TextBoxSC_COD_FISCALE.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSC_COD_FISCALE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(99, Byte), Integer))
        Me.TextBoxSC_COD_FISCALE.Location = New System.Drawing.Point(16, 131)
        Me.TextBoxSC_COD_FISCALE.Name = "TextBoxSC_COD_FISCALE"
        Me.TextBoxSC_COD_FISCALE.Size = New System.Drawing.Size(322, 23)
        Me.TextBoxSC_COD_FISCALE.TabIndex = 4
        Me.TextBoxSC_COD_FISCALE.Tag = "DONTLOAD"
        Me.TextBoxSC_COD_FISCALE.Visible = False
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(209, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(127, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Tag = "TAG77"
        Me.Label13.Text = "*(campo obbligatorio)"
        '
        'TextBoxLicenza
        '
        Me.TextBoxLicenza.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TextBoxLicenza.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBoxLicenza.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxLicenza.ForeColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(99, Byte), Integer))
        Me.TextBoxLicenza.Location = New System.Drawing.Point(3, 19)
        Me.TextBoxLicenza.Name = "TextBoxLicenza"
        Me.TextBoxLicenza.Size = New System.Drawing.Size(346, 30)
        Me.TextBoxLicenza.TabIndex = 0
        Me.TextBoxLicenza.Tag = "DONTLOAD"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TextBoxLicenza)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(4, 66)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(352, 55)
        Me.GroupBox1.TabIndex = 26
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "DONTLOAD"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(6, -3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(131, 17)
        Me.Label8.TabIndex = 1
        Me.Label8.Tag = "TAG67"
        Me.Label8.Text = "Chiave di licenza"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 10, 3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 10, 0, 10)
        Me.Label1.Size = New System.Drawing.Size(361, 63)
        Me.Label1.TabIndex = 25
        Me.Label1.Tag = "TAG65"
        Me.Label1.Text = "Attiva la tua licenza d'uso di TALRATIX compilando il presente modulo"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonAttivaLicenza
        '
        Me.ButtonAttivaLicenza.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ButtonAttivaLicenza.FlatAppearance.BorderSize = 0
        Me.ButtonAttivaLicenza.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonAttivaLicenza.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonAttivaLicenza.ForeColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(99, Byte), Integer))
        Me.ButtonAttivaLicenza.Location = New System.Drawing.Point(7, 286)
        Me.ButtonAttivaLicenza.Name = "ButtonAttivaLicenza"
        Me.ButtonAttivaLicenza.Size = New System.Drawing.Size(346, 44)
        Me.ButtonAttivaLicenza.TabIndex = 29
        Me.ButtonAttivaLicenza.Tag = "TAG66"
        Me.ButtonAttivaLicenza.Text = "ATTIVA"
        Me.ButtonAttivaLicenza.UseVisualStyleBackColor = False
        '
        'PanelPWP
        '
        Me.PanelPWP.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PanelPWP.BackColor = System.Drawing.Color.White
        Me.PanelPWP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PanelPWP.Controls.Add(Me.LabelPWP_msg)
        Me.PanelPWP.Controls.Add(Me.PictureBox1)
        Me.PanelPWP.Controls.Add(Me.PictureBox46)
        Me.PanelPWP.Controls.Add(Me.ButtonPWP_stop)
        Me.PanelPWP.Controls.Add(Me.ProgressBarPWP_total)
        Me.PanelPWP.Controls.Add(Me.ProgressBarPWP_current)
        Me.PanelPWP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.PanelPWP.Location = New System.Drawing.Point(40, 121)
        Me.PanelPWP.Name = "PanelPWP"
        Me.PanelPWP.Size = New System.Drawing.Size(280, 100)
        Me.PanelPWP.TabIndex = 216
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
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureBox1.Location = New System.Drawing.Point(250, 21)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(30, 59)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Tag = "DONTLOAD"
        '
        'PictureBox46
        '
        Me.PictureBox46.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox46.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBox46.Location = New System.Drawing.Point(0, 21)
        Me.PictureBox46.Name = "PictureBox46"
        Me.PictureBox46.Size = New System.Drawing.Size(30, 59)
        Me.PictureBox46.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox46.TabIndex = 4
        Me.PictureBox46.TabStop = False
        Me.PictureBox46.Tag = "DONTLOAD"
        '
        'ButtonPWP_stop
        '
        Me.ButtonPWP_stop.BackColor = System.Drawing.Color.Transparent
        Me.ButtonPWP_stop.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonPWP_stop.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.ButtonPWP_stop.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Maroon
        Me.ButtonPWP_stop.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Red
        Me.ButtonPWP_stop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonPWP_stop.Location = New System.Drawing.Point(0, 0)
        Me.ButtonPWP_stop.Name = "ButtonPWP_stop"
        Me.ButtonPWP_stop.Size = New System.Drawing.Size(280, 21)
        Me.ButtonPWP_stop.TabIndex = 3
        Me.ButtonPWP_stop.Tag = "DONTLOAD"
        Me.ButtonPWP_stop.Text = "STOP"
        Me.ButtonPWP_stop.UseVisualStyleBackColor = False
        '
        'ProgressBarPWP_total
        '
        Me.ProgressBarPWP_total.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBarPWP_total.Location = New System.Drawing.Point(0, 80)
        Me.ProgressBarPWP_total.Name = "ProgressBarPWP_total"
        Me.ProgressBarPWP_total.Size = New System.Drawing.Size(280, 10)
        Me.ProgressBarPWP_total.TabIndex = 1
        Me.ProgressBarPWP_total.Tag = "DONTLOAD"
        '
        'ProgressBarPWP_current
        '
        Me.ProgressBarPWP_current.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ProgressBarPWP_current.Location = New System.Drawing.Point(0, 90)
        Me.ProgressBarPWP_current.Name = "ProgressBarPWP_current"
        Me.ProgressBarPWP_current.Size = New System.Drawing.Size(280, 10)
        Me.ProgressBarPWP_current.TabIndex = 0
        Me.ProgressBarPWP_current.Tag = "DONTLOAD"
        '
        'PageSetupDialog1
        '
        Me.PageSetupDialog1.Tag = "DONTLOAD"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.ButtonAttivaLicenza)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(361, 343)
        Me.Panel1.TabIndex = 217
        Me.Panel1.Tag = "DONTLOAD"
        '
        'RegistraLicenza
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(150, Byte), Integer), CType(CType(243, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(361, 343)
        Me.Controls.Add(Me.PanelPWP)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "RegistraLicenza"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "TAG64"
        Me.Text = "Attivazione licenza"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.PanelPWP.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox46, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSC_REFERENTE_NOME As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxSC_TEL_REFERENTE As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSC_TELEFONO As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSC_EMAIL As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSC_INDIRIZZO As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSC_PIVA As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBoxSC_NOME As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxSC_COD_FISCALE As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxLicenza As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ButtonAttivaLicenza As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PanelPWP As System.Windows.Forms.Panel
    Friend WithEvents LabelPWP_msg As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox46 As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonPWP_stop As System.Windows.Forms.Button
    Friend WithEvents ProgressBarPWP_total As System.Windows.Forms.ProgressBar
    Friend WithEvents ProgressBarPWP_current As System.Windows.Forms.ProgressBar
    Friend WithEvents PageSetupDialog1 As System.Windows.Forms.PageSetupDialog
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
