Partial Public Class Empleados
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnPrimRegistro As System.Windows.Forms.Button
    Friend WithEvents btnUltRegistro As System.Windows.Forms.Button
    Friend WithEvents btnCerrar As System.Windows.Forms.Button
    Friend WithEvents cmdEliminar As System.Windows.Forms.Button
    Friend WithEvents cmdModificar As System.Windows.Forms.Button
    Friend WithEvents btnAgregar As System.Windows.Forms.Button
    Friend WithEvents btnNuevo As System.Windows.Forms.Button
    Friend WithEvents dgDatos As System.Windows.Forms.DataGrid
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtRenglon_Val As System.Windows.Forms.TextBox
    Friend WithEvents txtClasePrecio As System.Windows.Forms.TextBox
    Friend WithEvents ValPrecio As System.Windows.Forms.TextBox
    Friend WithEvents txtNomComercial As System.Windows.Forms.TextBox
    Friend WithEvents txtPresentacion As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblRazonSocial As System.Windows.Forms.Label
    Friend WithEvents lblNumClient As System.Windows.Forms.Label
    Friend WithEvents txtRenglon As System.Windows.Forms.TextBox
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCodigo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtLab As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtMarca As System.Windows.Forms.TextBox
    Friend WithEvents btnConsulta As System.Windows.Forms.Button

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Puede modificarse utilizando el Diseñador de Windows Forms. 
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Empleados))
        Me.btnPrimRegistro = New System.Windows.Forms.Button
        Me.btnUltRegistro = New System.Windows.Forms.Button
        Me.btnCerrar = New System.Windows.Forms.Button
        Me.cmdEliminar = New System.Windows.Forms.Button
        Me.cmdModificar = New System.Windows.Forms.Button
        Me.btnAgregar = New System.Windows.Forms.Button
        Me.btnNuevo = New System.Windows.Forms.Button
        Me.btnConsulta = New System.Windows.Forms.Button
        Me.dgDatos = New System.Windows.Forms.DataGrid
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtRenglon_Val = New System.Windows.Forms.TextBox
        Me.txtClasePrecio = New System.Windows.Forms.TextBox
        Me.ValPrecio = New System.Windows.Forms.TextBox
        Me.txtNomComercial = New System.Windows.Forms.TextBox
        Me.txtPresentacion = New System.Windows.Forms.TextBox
        Me.txtRenglon = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblRazonSocial = New System.Windows.Forms.Label
        Me.lblNumClient = New System.Windows.Forms.Label
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtCodigo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtLab = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtMarca = New System.Windows.Forms.TextBox
        CType(Me.dgDatos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnPrimRegistro
        '
        Me.btnPrimRegistro.Location = New System.Drawing.Point(70, 416)
        Me.btnPrimRegistro.Name = "btnPrimRegistro"
        Me.btnPrimRegistro.Size = New System.Drawing.Size(37, 23)
        Me.btnPrimRegistro.TabIndex = 12
        Me.btnPrimRegistro.TabStop = False
        Me.btnPrimRegistro.Text = "<<"
        '
        'btnUltRegistro
        '
        Me.btnUltRegistro.Location = New System.Drawing.Point(618, 416)
        Me.btnUltRegistro.Name = "btnUltRegistro"
        Me.btnUltRegistro.Size = New System.Drawing.Size(37, 23)
        Me.btnUltRegistro.TabIndex = 19
        Me.btnUltRegistro.TabStop = False
        Me.btnUltRegistro.Text = ">>"
        '
        'btnCerrar
        '
        Me.btnCerrar.Location = New System.Drawing.Point(540, 416)
        Me.btnCerrar.Name = "btnCerrar"
        Me.btnCerrar.Size = New System.Drawing.Size(75, 23)
        Me.btnCerrar.TabIndex = 18
        Me.btnCerrar.TabStop = False
        Me.btnCerrar.Text = "Cerrar"
        '
        'cmdEliminar
        '
        Me.cmdEliminar.Location = New System.Drawing.Point(350, 416)
        Me.cmdEliminar.Name = "cmdEliminar"
        Me.cmdEliminar.Size = New System.Drawing.Size(64, 23)
        Me.cmdEliminar.TabIndex = 16
        Me.cmdEliminar.TabStop = False
        Me.cmdEliminar.Text = "Eliminar"
        '
        'cmdModificar
        '
        Me.cmdModificar.Location = New System.Drawing.Point(270, 416)
        Me.cmdModificar.Name = "cmdModificar"
        Me.cmdModificar.Size = New System.Drawing.Size(75, 23)
        Me.cmdModificar.TabIndex = 15
        Me.cmdModificar.TabStop = False
        Me.cmdModificar.Text = "Actualiza"
        '
        'btnAgregar
        '
        Me.btnAgregar.Enabled = False
        Me.btnAgregar.Location = New System.Drawing.Point(190, 416)
        Me.btnAgregar.Name = "btnAgregar"
        Me.btnAgregar.Size = New System.Drawing.Size(75, 23)
        Me.btnAgregar.TabIndex = 14
        Me.btnAgregar.TabStop = False
        Me.btnAgregar.Text = "Guardar"
        '
        'btnNuevo
        '
        Me.btnNuevo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNuevo.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.btnNuevo.Location = New System.Drawing.Point(111, 416)
        Me.btnNuevo.Name = "btnNuevo"
        Me.btnNuevo.Size = New System.Drawing.Size(75, 23)
        Me.btnNuevo.TabIndex = 13
        Me.btnNuevo.TabStop = False
        Me.btnNuevo.Text = "Agregar"
        '
        'btnConsulta
        '
        Me.btnConsulta.Location = New System.Drawing.Point(419, 416)
        Me.btnConsulta.Name = "btnConsulta"
        Me.btnConsulta.Size = New System.Drawing.Size(117, 23)
        Me.btnConsulta.TabIndex = 17
        Me.btnConsulta.TabStop = False
        Me.btnConsulta.Text = "Consulta Renglones"
        '
        'dgDatos
        '
        Me.dgDatos.DataMember = ""
        Me.dgDatos.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.dgDatos.Location = New System.Drawing.Point(592, 204)
        Me.dgDatos.Name = "dgDatos"
        Me.dgDatos.Size = New System.Drawing.Size(2, 4)
        Me.dgDatos.TabIndex = 18
        Me.dgDatos.TabStop = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label19.Location = New System.Drawing.Point(100, 6)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(442, 37)
        Me.Label19.TabIndex = 105
        Me.Label19.Text = "Registro de Precios por Renglón"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtRenglon_Val
        '
        Me.txtRenglon_Val.Location = New System.Drawing.Point(12, 15)
        Me.txtRenglon_Val.Name = "txtRenglon_Val"
        Me.txtRenglon_Val.Size = New System.Drawing.Size(1, 20)
        Me.txtRenglon_Val.TabIndex = 116
        Me.txtRenglon_Val.TabStop = False
        '
        'txtClasePrecio
        '
        Me.txtClasePrecio.Location = New System.Drawing.Point(168, 113)
        Me.txtClasePrecio.Name = "txtClasePrecio"
        Me.txtClasePrecio.Size = New System.Drawing.Size(406, 20)
        Me.txtClasePrecio.TabIndex = 4
        '
        'ValPrecio
        '
        Me.ValPrecio.Location = New System.Drawing.Point(437, 58)
        Me.ValPrecio.Name = "ValPrecio"
        Me.ValPrecio.Size = New System.Drawing.Size(133, 20)
        Me.ValPrecio.TabIndex = 2
        '
        'txtNomComercial
        '
        Me.txtNomComercial.Location = New System.Drawing.Point(168, 295)
        Me.txtNomComercial.Multiline = True
        Me.txtNomComercial.Name = "txtNomComercial"
        Me.txtNomComercial.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNomComercial.Size = New System.Drawing.Size(534, 70)
        Me.txtNomComercial.TabIndex = 8
        '
        'txtPresentacion
        '
        Me.txtPresentacion.Location = New System.Drawing.Point(168, 216)
        Me.txtPresentacion.Multiline = True
        Me.txtPresentacion.Name = "txtPresentacion"
        Me.txtPresentacion.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPresentacion.Size = New System.Drawing.Size(534, 74)
        Me.txtPresentacion.TabIndex = 7
        '
        'txtRenglon
        '
        Me.txtRenglon.Location = New System.Drawing.Point(168, 59)
        Me.txtRenglon.Name = "txtRenglon"
        Me.txtRenglon.Size = New System.Drawing.Size(72, 20)
        Me.txtRenglon.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Location = New System.Drawing.Point(12, 116)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(150, 18)
        Me.Label13.TabIndex = 147
        Me.Label13.Text = "Clase de Precio"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(300, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(97, 19)
        Me.Label6.TabIndex = 146
        Me.Label6.Text = "Precio ofertado"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(12, 296)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 56)
        Me.Label2.TabIndex = 145
        Me.Label2.Text = "Nombre comercial, concentración y via de administración"
        '
        'lblRazonSocial
        '
        Me.lblRazonSocial.BackColor = System.Drawing.Color.Transparent
        Me.lblRazonSocial.Location = New System.Drawing.Point(12, 217)
        Me.lblRazonSocial.Name = "lblRazonSocial"
        Me.lblRazonSocial.Size = New System.Drawing.Size(150, 73)
        Me.lblRazonSocial.TabIndex = 143
        Me.lblRazonSocial.Text = "Presentación comercial y/o descripcion de envases / forma farmaceutica de acuerdo" & _
        " al registro sanitario, incluir cantidad por envase"
        '
        'lblNumClient
        '
        Me.lblNumClient.BackColor = System.Drawing.Color.Transparent
        Me.lblNumClient.Location = New System.Drawing.Point(12, 60)
        Me.lblNumClient.Name = "lblNumClient"
        Me.lblNumClient.Size = New System.Drawing.Size(140, 19)
        Me.lblNumClient.TabIndex = 142
        Me.lblNumClient.Text = "Número de Renglón"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(12, 87)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(140, 19)
        Me.Label1.TabIndex = 149
        Me.Label1.Text = "Código"
        '
        'txtCodigo
        '
        Me.txtCodigo.Location = New System.Drawing.Point(168, 86)
        Me.txtCodigo.Name = "txtCodigo"
        Me.txtCodigo.Size = New System.Drawing.Size(135, 20)
        Me.txtCodigo.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(12, 142)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(150, 43)
        Me.Label4.TabIndex = 151
        Me.Label4.Text = "Laboratorio Fabricante, país de origen y país de procedencia"
        '
        'txtLab
        '
        Me.txtLab.Location = New System.Drawing.Point(168, 141)
        Me.txtLab.Multiline = True
        Me.txtLab.Name = "txtLab"
        Me.txtLab.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLab.Size = New System.Drawing.Size(534, 70)
        Me.txtLab.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(9, 352)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 43)
        Me.Label3.TabIndex = 144
        Me.Label3.Text = "Marca y Modelo de Fábrica Impreso"
        Me.Label3.Visible = False
        '
        'txtMarca
        '
        Me.txtMarca.CausesValidation = False
        Me.txtMarca.Enabled = False
        Me.txtMarca.HideSelection = False
        Me.txtMarca.Location = New System.Drawing.Point(168, 383)
        Me.txtMarca.Multiline = True
        Me.txtMarca.Name = "txtMarca"
        Me.txtMarca.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMarca.Size = New System.Drawing.Size(135, 31)
        Me.txtMarca.TabIndex = 5
        Me.txtMarca.Visible = False
        '
        'Empleados
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(724, 446)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtLab)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCodigo)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblRazonSocial)
        Me.Controls.Add(Me.lblNumClient)
        Me.Controls.Add(Me.txtClasePrecio)
        Me.Controls.Add(Me.ValPrecio)
        Me.Controls.Add(Me.txtNomComercial)
        Me.Controls.Add(Me.txtMarca)
        Me.Controls.Add(Me.txtPresentacion)
        Me.Controls.Add(Me.txtRenglon)
        Me.Controls.Add(Me.txtRenglon_Val)
        Me.Controls.Add(Me.btnConsulta)
        Me.Controls.Add(Me.btnNuevo)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.btnPrimRegistro)
        Me.Controls.Add(Me.btnUltRegistro)
        Me.Controls.Add(Me.btnCerrar)
        Me.Controls.Add(Me.dgDatos)
        Me.Controls.Add(Me.cmdEliminar)
        Me.Controls.Add(Me.cmdModificar)
        Me.Controls.Add(Me.btnAgregar)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Empleados"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Adiciona renglones a la propuesta"
        CType(Me.dgDatos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
