<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MasterControl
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
        Me.PanelSbloccaScrittura = New System.Windows.Forms.Panel()
        Me.CheckBoxNonFiltrareLef = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBoxManualLefUnlock = New System.Windows.Forms.TextBox()
        Me.LabelRequestedLefValue = New System.Windows.Forms.Label()
        Me.LabelRequestedLef = New System.Windows.Forms.Label()
        Me.MetroButtonSbloccaLef = New MetroFramework.Controls.MetroButton()
        Me.PanelSbloccaScrittura.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelSbloccaScrittura
        '
        Me.PanelSbloccaScrittura.BackColor = System.Drawing.Color.LightGray
        Me.PanelSbloccaScrittura.Controls.Add(Me.CheckBoxNonFiltrareLef)
        Me.PanelSbloccaScrittura.Controls.Add(Me.Label3)
        Me.PanelSbloccaScrittura.Controls.Add(Me.TextBoxManualLefUnlock)
        Me.PanelSbloccaScrittura.Controls.Add(Me.LabelRequestedLefValue)
        Me.PanelSbloccaScrittura.Controls.Add(Me.LabelRequestedLef)
        Me.PanelSbloccaScrittura.Controls.Add(Me.MetroButtonSbloccaLef)
        Me.PanelSbloccaScrittura.Location = New System.Drawing.Point(26, 24)
        Me.PanelSbloccaScrittura.Name = "PanelSbloccaScrittura"
        Me.PanelSbloccaScrittura.Size = New System.Drawing.Size(202, 59)
        Me.PanelSbloccaScrittura.TabIndex = 5
        Me.PanelSbloccaScrittura.Tag = "DONTLOAD"
        '
        'CheckBoxNonFiltrareLef
        '
        Me.CheckBoxNonFiltrareLef.AutoSize = True
        Me.CheckBoxNonFiltrareLef.Location = New System.Drawing.Point(117, 5)
        Me.CheckBoxNonFiltrareLef.Name = "CheckBoxNonFiltrareLef"
        Me.CheckBoxNonFiltrareLef.Size = New System.Drawing.Size(77, 17)
        Me.CheckBoxNonFiltrareLef.TabIndex = 10
        Me.CheckBoxNonFiltrareLef.Tag = "DONTLOAD"
        Me.CheckBoxNonFiltrareLef.Text = "Non filtrare"
        Me.CheckBoxNonFiltrareLef.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(3, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Tag = "TAG313"
        Me.Label3.Text = "Unlock with:"
        '
        'TextBoxManualLefUnlock
        '
        Me.TextBoxManualLefUnlock.BackColor = System.Drawing.SystemColors.Menu
        Me.TextBoxManualLefUnlock.Location = New System.Drawing.Point(75, 22)
        Me.TextBoxManualLefUnlock.Name = "TextBoxManualLefUnlock"
        Me.TextBoxManualLefUnlock.Size = New System.Drawing.Size(52, 20)
        Me.TextBoxManualLefUnlock.TabIndex = 8
        Me.TextBoxManualLefUnlock.Tag = "DONTLOAD"
        Me.TextBoxManualLefUnlock.Text = "255"
        '
        'LabelRequestedLefValue
        '
        Me.LabelRequestedLefValue.AutoSize = True
        Me.LabelRequestedLefValue.Location = New System.Drawing.Point(87, 6)
        Me.LabelRequestedLefValue.Name = "LabelRequestedLefValue"
        Me.LabelRequestedLefValue.Size = New System.Drawing.Size(22, 13)
        Me.LabelRequestedLefValue.TabIndex = 7
        Me.LabelRequestedLefValue.Tag = "DONTLOAD"
        Me.LabelRequestedLefValue.Text = "NA"
        '
        'LabelRequestedLef
        '
        Me.LabelRequestedLef.AutoSize = True
        Me.LabelRequestedLef.Location = New System.Drawing.Point(3, 6)
        Me.LabelRequestedLef.Name = "LabelRequestedLef"
        Me.LabelRequestedLef.Size = New System.Drawing.Size(84, 13)
        Me.LabelRequestedLef.TabIndex = 5
        Me.LabelRequestedLef.Tag = "TAG312"
        Me.LabelRequestedLef.Text = "Requested LEF:"
        '
        'MetroButtonSbloccaLef
        '
        Me.MetroButtonSbloccaLef.Location = New System.Drawing.Point(130, 21)
        Me.MetroButtonSbloccaLef.Name = "MetroButtonSbloccaLef"
        Me.MetroButtonSbloccaLef.Size = New System.Drawing.Size(50, 23)
        Me.MetroButtonSbloccaLef.TabIndex = 4
        Me.MetroButtonSbloccaLef.Tag = "TAG314"
        Me.MetroButtonSbloccaLef.Text = "Sblocca"
        Me.MetroButtonSbloccaLef.UseSelectable = True
        '
        'MasterControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(429, 121)
        Me.Controls.Add(Me.PanelSbloccaScrittura)
        Me.Name = "MasterControl"
        Me.Text = "MasterControl"
        Me.PanelSbloccaScrittura.ResumeLayout(False)
        Me.PanelSbloccaScrittura.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelSbloccaScrittura As Panel
    Friend WithEvents CheckBoxNonFiltrareLef As CheckBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBoxManualLefUnlock As TextBox
    Friend WithEvents LabelRequestedLefValue As Label
    Friend WithEvents LabelRequestedLef As Label
    Friend WithEvents MetroButtonSbloccaLef As MetroFramework.Controls.MetroButton
End Class
