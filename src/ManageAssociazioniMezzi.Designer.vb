<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ManageAssociazioniMezzi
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
        Me.Modelli = New System.Windows.Forms.CheckedListBox()
        Me.MetroButtonSalvaModelliScelti = New MetroFramework.Controls.MetroButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelGruppoMngAssociazione = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.MetroButton1 = New MetroFramework.Controls.MetroButton()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Modelli
        '
        Me.Modelli.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Modelli.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Modelli.FormattingEnabled = True
        Me.Modelli.Location = New System.Drawing.Point(0, 0)
        Me.Modelli.Name = "Modelli"
        Me.Modelli.Size = New System.Drawing.Size(691, 461)
        Me.Modelli.TabIndex = 0
        '
        'MetroButtonSalvaModelliScelti
        '
        Me.MetroButtonSalvaModelliScelti.Dock = System.Windows.Forms.DockStyle.Left
        Me.MetroButtonSalvaModelliScelti.Location = New System.Drawing.Point(0, 0)
        Me.MetroButtonSalvaModelliScelti.Name = "MetroButtonSalvaModelliScelti"
        Me.MetroButtonSalvaModelliScelti.Size = New System.Drawing.Size(75, 72)
        Me.MetroButtonSalvaModelliScelti.TabIndex = 1
        Me.MetroButtonSalvaModelliScelti.Text = "Salva"
        Me.MetroButtonSalvaModelliScelti.UseSelectable = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(193, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Il gruppo "
        '
        'LabelGruppoMngAssociazione
        '
        Me.LabelGruppoMngAssociazione.AutoSize = True
        Me.LabelGruppoMngAssociazione.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGruppoMngAssociazione.Location = New System.Drawing.Point(268, 33)
        Me.LabelGruppoMngAssociazione.Name = "LabelGruppoMngAssociazione"
        Me.LabelGruppoMngAssociazione.Size = New System.Drawing.Size(108, 17)
        Me.LabelGruppoMngAssociazione.TabIndex = 3
        Me.LabelGruppoMngAssociazione.Text = """GROUPNAME"""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(388, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(220, 17)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "sarà visibile per i seguenti modelli"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Modelli)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.MetroButton1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.MetroButtonSalvaModelliScelti)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LabelGruppoMngAssociazione)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainer1.Size = New System.Drawing.Size(691, 537)
        Me.SplitContainer1.SplitterDistance = 461
        Me.SplitContainer1.TabIndex = 5
        '
        'MetroButton1
        '
        Me.MetroButton1.Dock = System.Windows.Forms.DockStyle.Left
        Me.MetroButton1.Location = New System.Drawing.Point(75, 0)
        Me.MetroButton1.Name = "MetroButton1"
        Me.MetroButton1.Size = New System.Drawing.Size(79, 72)
        Me.MetroButton1.TabIndex = 5
        Me.MetroButton1.Text = "Exit"
        Me.MetroButton1.UseSelectable = True
        '
        'ManageAssociazioniMezzi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(691, 537)
        Me.ControlBox = False
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "ManageAssociazioniMezzi"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Modelli As CheckedListBox
    Friend WithEvents MetroButtonSalvaModelliScelti As MetroFramework.Controls.MetroButton
    Friend WithEvents Label1 As Label
    Friend WithEvents LabelGruppoMngAssociazione As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents MetroButton1 As MetroFramework.Controls.MetroButton
End Class
