Partial Class Consulta
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents dgDatos1 As System.Windows.Forms.DataGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DataGridTableStyle1 As System.Windows.Forms.DataGridTableStyle
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim AppReader As System.Configuration.AppSettingsReader = New System.Configuration.AppSettingsReader()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Consulta))
        Me.dgDatos1 = New System.Windows.Forms.DataGrid
        Me.DataGridTableStyle1 = New System.Windows.Forms.DataGridTableStyle
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.dgDatos1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgDatos1
        '
        Me.dgDatos1.AlternatingBackColor = System.Drawing.Color.Lavender
        Me.dgDatos1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top _
                    Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.dgDatos1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dgDatos1.BackgroundColor = System.Drawing.Color.LightGray
        Me.dgDatos1.CaptionBackColor = System.Drawing.Color.LightSteelBlue
        Me.dgDatos1.CaptionForeColor = System.Drawing.Color.MidnightBlue
        Me.dgDatos1.DataMember = ""
        Me.dgDatos1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.dgDatos1.ForeColor = System.Drawing.Color.MidnightBlue
        Me.dgDatos1.GridLineColor = System.Drawing.Color.Gainsboro
        Me.dgDatos1.HeaderBackColor = System.Drawing.Color.MidnightBlue
        Me.dgDatos1.HeaderFont = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.dgDatos1.HeaderForeColor = System.Drawing.Color.WhiteSmoke
        Me.dgDatos1.LinkColor = System.Drawing.Color.Teal
        Me.dgDatos1.Location = New System.Drawing.Point(16, 48)
        Me.dgDatos1.Name = "dgDatos1"
        Me.dgDatos1.ParentRowsBackColor = System.Drawing.Color.Gainsboro
        Me.dgDatos1.ParentRowsForeColor = System.Drawing.Color.MidnightBlue
        Me.dgDatos1.PreferredColumnWidth = 90
        Me.dgDatos1.SelectionBackColor = System.Drawing.Color.CadetBlue
        Me.dgDatos1.SelectionForeColor = System.Drawing.Color.WhiteSmoke
        Me.dgDatos1.Size = New System.Drawing.Size(592, 320)
        Me.dgDatos1.TabIndex = 19
        Me.dgDatos1.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.DataGridTableStyle1})
        Me.dgDatos1.TabStop = False
        '
        'DataGridTableStyle1
        '
        Me.DataGridTableStyle1.ColumnHeadersVisible = CType(AppReader.GetValue("DataGridTableStyle1.ColumnHeadersVisible", GetType(System.Boolean)), Boolean)
        Me.DataGridTableStyle1.DataGrid = Me.dgDatos1
        Me.DataGridTableStyle1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGridTableStyle1.PreferredColumnWidth = CType(AppReader.GetValue("DataGridTableStyle1.PreferredColumnWidth", GetType(System.Int32)), Integer)
        Me.DataGridTableStyle1.PreferredRowHeight = 30
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.Label1.Location = New System.Drawing.Point(24, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(576, 24)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Consulta de datos Captados en el Sistema"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Consulta
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(626, 392)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgDatos1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Consulta"
        Me.Opacity = 0.95
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consulta de Capturas realizadas"
        CType(Me.dgDatos1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
