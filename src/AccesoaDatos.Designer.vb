Partial Public Class AccesoaDatos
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents lblNumClient As System.Windows.Forms.Label
    Friend WithEvents lblDomicilio As System.Windows.Forms.Label
    Friend WithEvents dgDatos As System.Windows.Forms.DataGrid
    Friend WithEvents cmdModificar As System.Windows.Forms.Button
    Friend WithEvents cmdEliminar As System.Windows.Forms.Button
    Friend WithEvents btnCerrar As System.Windows.Forms.Button
    Friend WithEvents btnUltRegistro As System.Windows.Forms.Button
    Friend WithEvents btnPrimRegistro As System.Windows.Forms.Button
    Friend WithEvents btnAgregar As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtRuc As System.Windows.Forms.TextBox
    Friend WithEvents txtDigVer As System.Windows.Forms.TextBox
    Friend WithEvents txtRepLeg As System.Windows.Forms.TextBox
    Friend WithEvents txtPatrono As System.Windows.Forms.TextBox
    Friend WithEvents txtNomEmp As System.Windows.Forms.TextBox
    Friend WithEvents TxtFax As System.Windows.Forms.TextBox
    Friend WithEvents txtTel2 As System.Windows.Forms.TextBox
    Friend WithEvents txtTel1 As System.Windows.Forms.TextBox
    Friend WithEvents txtDir As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents fechaProp As System.Windows.Forms.DateTimePicker
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AccesoaDatos))
        Me.fechaProp = New System.Windows.Forms.DateTimePicker()
        Me.lblNumClient = New System.Windows.Forms.Label()
        Me.txtRuc = New System.Windows.Forms.TextBox()
        Me.lblDomicilio = New System.Windows.Forms.Label()
        Me.txtDigVer = New System.Windows.Forms.TextBox()
        Me.dgDatos = New System.Windows.Forms.DataGrid()
        Me.btnAgregar = New System.Windows.Forms.Button()
        Me.cmdModificar = New System.Windows.Forms.Button()
        Me.cmdEliminar = New System.Windows.Forms.Button()
        Me.btnCerrar = New System.Windows.Forms.Button()
        Me.btnUltRegistro = New System.Windows.Forms.Button()
        Me.btnPrimRegistro = New System.Windows.Forms.Button()
        Me.txtRepLeg = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPatrono = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtNomEmp = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtFax = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtTel2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtTel1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtDir = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.dgDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fechaProp
        '
        Me.fechaProp.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.fechaProp.Location = New System.Drawing.Point(162, 302)
        Me.fechaProp.Name = "fechaProp"
        Me.fechaProp.Size = New System.Drawing.Size(148, 20)
        Me.fechaProp.TabIndex = 10
        '
        'lblNumClient
        '
        Me.lblNumClient.BackColor = System.Drawing.Color.Transparent
        Me.lblNumClient.Location = New System.Drawing.Point(23, 87)
        Me.lblNumClient.Name = "lblNumClient"
        Me.lblNumClient.Size = New System.Drawing.Size(136, 18)
        Me.lblNumClient.TabIndex = 0
        Me.lblNumClient.Text = "No. de R.U.C."
        Me.lblNumClient.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRuc
        '
        Me.txtRuc.Location = New System.Drawing.Point(162, 85)
        Me.txtRuc.Name = "txtRuc"
        Me.txtRuc.Size = New System.Drawing.Size(157, 20)
        Me.txtRuc.TabIndex = 2
        '
        'lblDomicilio
        '
        Me.lblDomicilio.BackColor = System.Drawing.Color.Transparent
        Me.lblDomicilio.Location = New System.Drawing.Point(361, 87)
        Me.lblDomicilio.Name = "lblDomicilio"
        Me.lblDomicilio.Size = New System.Drawing.Size(87, 18)
        Me.lblDomicilio.TabIndex = 4
        Me.lblDomicilio.Text = "Dig. Verificador"
        '
        'txtDigVer
        '
        Me.txtDigVer.Location = New System.Drawing.Point(450, 85)
        Me.txtDigVer.Name = "txtDigVer"
        Me.txtDigVer.Size = New System.Drawing.Size(42, 20)
        Me.txtDigVer.TabIndex = 3
        '
        'dgDatos
        '
        Me.dgDatos.DataMember = ""
        Me.dgDatos.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgDatos.Location = New System.Drawing.Point(612, 359)
        Me.dgDatos.Name = "dgDatos"
        Me.dgDatos.Size = New System.Drawing.Size(3, 3)
        Me.dgDatos.TabIndex = 28
        Me.dgDatos.TabStop = False
        '
        'btnAgregar
        '
        Me.btnAgregar.Enabled = False
        Me.btnAgregar.Location = New System.Drawing.Point(107, 339)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(75, 23)
        Me.btnAgregar.TabIndex = 23
        Me.btnAgregar.TabStop = False
        Me.btnAgregar.Text = "Guardar"
        '
        'cmdModificar
        '
        Me.cmdModificar.Location = New System.Drawing.Point(187, 339)
        Me.cmdModificar.Name = "cmdModificar"
        Me.cmdModificar.Size = New System.Drawing.Size(75, 23)
        Me.cmdModificar.TabIndex = 24
        Me.cmdModificar.TabStop = False
        Me.cmdModificar.Text = "Actualizar"
        '
        'cmdEliminar
        '
        Me.cmdEliminar.Location = New System.Drawing.Point(267, 339)
        Me.cmdEliminar.Name = "cmdEliminar"
        Me.cmdEliminar.Size = New System.Drawing.Size(75, 23)
        Me.cmdEliminar.TabIndex = 25
        Me.cmdEliminar.TabStop = False
        Me.cmdEliminar.Text = "Eliminar"
        '
        'btnCerrar
        '
        Me.btnCerrar.Location = New System.Drawing.Point(347, 339)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(75, 23)
        Me.btnCerrar.TabIndex = 26
        Me.btnCerrar.TabStop = False
        Me.btnCerrar.Text = "Cerrar"
        '
        'btnUltRegistro
        '
        Me.btnUltRegistro.Location = New System.Drawing.Point(426, 339)
        Me.btnUltRegistro.Name = "btnUltRegistro"
        Me.btnUltRegistro.Size = New System.Drawing.Size(37, 23)
        Me.btnUltRegistro.TabIndex = 27
        Me.btnUltRegistro.TabStop = False
        Me.btnUltRegistro.Text = ">>"
        '
        'btnPrimRegistro
        '
        Me.btnPrimRegistro.Location = New System.Drawing.Point(66, 339)
        Me.btnPrimRegistro.Name = "btnPrimRegistro"
        Me.btnPrimRegistro.Size = New System.Drawing.Size(37, 23)
        Me.btnPrimRegistro.TabIndex = 22
        Me.btnPrimRegistro.TabStop = False
        Me.btnPrimRegistro.Text = "<<"
        '
        'txtRepLeg
        '
        Me.txtRepLeg.Location = New System.Drawing.Point(162, 145)
        Me.txtRepLeg.Name = "txtRepLeg"
        Me.txtRepLeg.Size = New System.Drawing.Size(368, 20)
        Me.txtRepLeg.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(23, 149)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 16)
        Me.Label1.TabIndex = 19
        Me.Label1.Text = "Representate legal"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPatrono
        '
        Me.txtPatrono.Location = New System.Drawing.Point(162, 115)
        Me.txtPatrono.Name = "txtPatrono"
        Me.txtPatrono.Size = New System.Drawing.Size(157, 20)
        Me.txtPatrono.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(23, 115)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 20)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "No. de Patrono"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtNomEmp
        '
        Me.txtNomEmp.Location = New System.Drawing.Point(162, 55)
        Me.txtNomEmp.Name = "txtNomEmp"
        Me.txtNomEmp.Size = New System.Drawing.Size(489, 20)
        Me.txtNomEmp.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(23, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(139, 20)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Nombre de la Empresa"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtFax
        '
        Me.TxtFax.Location = New System.Drawing.Point(162, 270)
        Me.TxtFax.Name = "TxtFax"
        Me.TxtFax.Size = New System.Drawing.Size(103, 20)
        Me.TxtFax.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(23, 273)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(130, 17)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Fax"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTel2
        '
        Me.txtTel2.Location = New System.Drawing.Point(162, 238)
        Me.txtTel2.Name = "txtTel2"
        Me.txtTel2.Size = New System.Drawing.Size(102, 20)
        Me.txtTel2.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(23, 241)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(132, 17)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Teléfono 2"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTel1
        '
        Me.txtTel1.Location = New System.Drawing.Point(162, 205)
        Me.txtTel1.Name = "txtTel1"
        Me.txtTel1.Size = New System.Drawing.Size(103, 20)
        Me.txtTel1.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(23, 208)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 17)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "Teléfono 1"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDir
        '
        Me.txtDir.Location = New System.Drawing.Point(162, 175)
        Me.txtDir.Name = "txtDir"
        Me.txtDir.Size = New System.Drawing.Size(368, 20)
        Me.txtDir.TabIndex = 6
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(23, 180)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(86, 15)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "Dirección"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Location = New System.Drawing.Point(23, 304)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(133, 18)
        Me.Label17.TabIndex = 47
        Me.Label17.Text = "Fecha de la Propuesta"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label19.Location = New System.Drawing.Point(95, 5)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(462, 43)
        Me.Label19.TabIndex = 53
        Me.Label19.Text = "Datos Generales de la Empresa"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'AccesoaDatos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(663, 382)
        Me.Controls.Add(Me.fechaProp)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtDir)
        Me.Controls.Add(Me.TxtFax)
        Me.Controls.Add(Me.txtTel2)
        Me.Controls.Add(Me.txtTel1)
        Me.Controls.Add(Me.txtRepLeg)
        Me.Controls.Add(Me.txtPatrono)
        Me.Controls.Add(Me.txtNomEmp)
        Me.Controls.Add(Me.txtDigVer)
        Me.Controls.Add(Me.txtRuc)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnPrimRegistro)
        Me.Controls.Add(Me.btnUltRegistro)
        Me.Controls.Add(Me.btnCerrar)
        Me.Controls.Add(Me.dgDatos)
        Me.Controls.Add(Me.cmdEliminar)
        Me.Controls.Add(Me.cmdModificar)
        Me.Controls.Add(Me.btnAgregar)
        Me.Controls.Add(Me.lblDomicilio)
        Me.Controls.Add(Me.lblNumClient)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AccesoaDatos"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Datos Generales de la Empresa"
        CType(Me.dgDatos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
