Partial Class RepPrecioUnico
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dgReporte As System.Windows.Forms.DataGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.dgReporte = New System.Windows.Forms.DataGrid
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.dgReporte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgReporte
        '
        Me.dgReporte.AlternatingBackColor = System.Drawing.Color.Lavender
        Me.dgReporte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgReporte.CaptionText = "Precio Único"
        Me.dgReporte.DataMember = ""
        Me.dgReporte.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgReporte.Location = New System.Drawing.Point(16, 48)
        Me.dgReporte.Name = "dgReporte"
        Me.dgReporte.ReadOnly = True
        Me.dgReporte.Size = New System.Drawing.Size(692, 380)
        Me.dgReporte.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(24, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(676, 24)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Reporte de Precio Único por Renglón"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RepPrecioUnico
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(724, 446)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgReporte)
        Me.Name = "RepPrecioUnico"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reporte de Precio Único"
        CType(Me.dgReporte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
