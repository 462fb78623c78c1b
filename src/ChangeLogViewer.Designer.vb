<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChangeLogViewer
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
    'Non modificarla con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.LabelCurrent = New System.Windows.Forms.Label()
        Me.LabelNew = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.White
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.Location = New System.Drawing.Point(3, 16)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(478, 156)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Tag = "DONTLOAD"
        Me.RichTextBox1.Text = ""
        '
        'LabelCurrent
        '
        Me.LabelCurrent.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelCurrent.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelCurrent.Location = New System.Drawing.Point(0, 124)
        Me.LabelCurrent.Name = "LabelCurrent"
        Me.LabelCurrent.Size = New System.Drawing.Size(484, 27)
        Me.LabelCurrent.TabIndex = 1
        Me.LabelCurrent.Tag = "DONTLOAD"
        Me.LabelCurrent.Text = "Versione attuale: 1.00A"
        Me.LabelCurrent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelNew
        '
        Me.LabelNew.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelNew.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelNew.Location = New System.Drawing.Point(0, 151)
        Me.LabelNew.Name = "LabelNew"
        Me.LabelNew.Size = New System.Drawing.Size(484, 31)
        Me.LabelNew.TabIndex = 2
        Me.LabelNew.Tag = "DONTLOAD"
        Me.LabelNew.Text = "Nuova versione: 2.00A"
        Me.LabelNew.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox1.Controls.Add(Me.RichTextBox1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 182)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(484, 175)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "TAG6"
        Me.GroupBox1.Text = "Novità"
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Button1.Location = New System.Drawing.Point(0, 357)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(484, 23)
        Me.Button1.TabIndex = 1
        Me.Button1.Tag = "TAG116"
        Me.Button1.Text = "Installa ora"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(484, 124)
        Me.Label3.TabIndex = 4
        Me.Label3.Tag = "TAG8"
        Me.Label3.Text = "Una nuova versione di software è disponibile. Di seguito sono elencati i cambiame" &
    "nti principali dell'aggiornamento. Si consiglia sempre di eseguire l'ultima vers" &
    "ione di software disponibile"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChangeLogViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(484, 380)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.LabelNew)
        Me.Controls.Add(Me.LabelCurrent)
        Me.Controls.Add(Me.Label3)
        Me.Name = "ChangeLogViewer"
        Me.Tag = "TAG5"
        Me.Text = "Aggiornamento disponibile"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents LabelCurrent As System.Windows.Forms.Label
    Friend WithEvents LabelNew As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
