<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RemoteSearch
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGWSocket = New System.Windows.Forms.DataGridView()
        Me.DGWSOCK_ST3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGWSOCK_ST2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PBTimeEllapsed = New System.Windows.Forms.ProgressBar()
        Me.TimerPB = New System.Windows.Forms.Timer(Me.components)
        CType(Me.DGWSocket, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DGWSocket
        '
        Me.DGWSocket.AllowUserToAddRows = False
        Me.DGWSocket.AllowUserToDeleteRows = False
        Me.DGWSocket.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DGWSocket.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGWSocket.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DGWSocket.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGWSocket.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DGWSOCK_ST3, Me.DGWSOCK_ST2})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGWSocket.DefaultCellStyle = DataGridViewCellStyle2
        Me.DGWSocket.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGWSocket.Location = New System.Drawing.Point(0, 0)
        Me.DGWSocket.Name = "DGWSocket"
        Me.DGWSocket.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGWSocket.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DGWSocket.RowHeadersVisible = False
        Me.DGWSocket.Size = New System.Drawing.Size(373, 272)
        Me.DGWSocket.TabIndex = 0
        '
        'DGWSOCK_ST3
        '
        Me.DGWSOCK_ST3.HeaderText = "IP"
        Me.DGWSOCK_ST3.Name = "DGWSOCK_ST3"
        Me.DGWSOCK_ST3.ReadOnly = True
        '
        'DGWSOCK_ST2
        '
        Me.DGWSOCK_ST2.HeaderText = "CODE"
        Me.DGWSOCK_ST2.Name = "DGWSOCK_ST2"
        Me.DGWSOCK_ST2.ReadOnly = True
        Me.DGWSOCK_ST2.Width = 200
        '
        'PBTimeEllapsed
        '
        Me.PBTimeEllapsed.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PBTimeEllapsed.Location = New System.Drawing.Point(0, 272)
        Me.PBTimeEllapsed.Name = "PBTimeEllapsed"
        Me.PBTimeEllapsed.Size = New System.Drawing.Size(373, 23)
        Me.PBTimeEllapsed.TabIndex = 1
        '
        'TimerPB
        '
        Me.TimerPB.Enabled = True
        '
        'RemoteSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(373, 295)
        Me.Controls.Add(Me.DGWSocket)
        Me.Controls.Add(Me.PBTimeEllapsed)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RemoteSearch"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "RemoteSearch"
        CType(Me.DGWSocket, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents DGWSocket As DataGridView
    Friend WithEvents PBTimeEllapsed As ProgressBar
    Friend WithEvents TimerPB As Timer
    Friend WithEvents DGWSOCK_ST3 As DataGridViewTextBoxColumn
    Friend WithEvents DGWSOCK_ST2 As DataGridViewTextBoxColumn
End Class
