<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Manuale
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
        Me.WebBrowserManuale = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'WebBrowserManuale
        '
        Me.WebBrowserManuale.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowserManuale.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowserManuale.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowserManuale.Name = "WebBrowserManuale"
        Me.WebBrowserManuale.Size = New System.Drawing.Size(784, 561)
        Me.WebBrowserManuale.TabIndex = 0
        Me.WebBrowserManuale.Tag = "DONTLOAD"
        '
        'Manuale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.WebBrowserManuale)
        Me.Name = "Manuale"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "TAG26"
        Me.Text = "Manuale"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WebBrowserManuale As System.Windows.Forms.WebBrowser
End Class
