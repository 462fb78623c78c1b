<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormInfoService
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormInfoService))
        Me.FlowLayoutPanelOEMControl = New System.Windows.Forms.FlowLayoutPanel()
        Me.SuspendLayout()
        '
        'FlowLayoutPanelOEMControl
        '
        Me.FlowLayoutPanelOEMControl.Location = New System.Drawing.Point(12, 12)
        Me.FlowLayoutPanelOEMControl.Name = "FlowLayoutPanelOEMControl"
        Me.FlowLayoutPanelOEMControl.Size = New System.Drawing.Size(460, 40)
        Me.FlowLayoutPanelOEMControl.TabIndex = 0
        '
        'FormInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 61)
        Me.Controls.Add(Me.FlowLayoutPanelOEMControl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximumSize = New System.Drawing.Size(500, 100)
        Me.Name = "FormInfo"
        Me.Text = "OEM Control"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FlowLayoutPanelOEMControl As FlowLayoutPanel
End Class
