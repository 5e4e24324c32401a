' Windows form that keeps company records in an Access database file through OLE DB, showing them
' in a grid and editing one record at a time in text boxes. Loading the form, and each successful
' add, modify or delete, reloads the whole table into the shared DataSet `ds` and then calls
' val_contenido, which sets the buttons and shows the first row. Writes run saved queries named by
' string, each given ten values read from the text boxes. Every database call opens its own
' connection with Conectar and closes it with Desconectar, and validador_de_campos must pass, by
' clearing `rc`, before add or modify will write.
Option Explicit On 
Imports System.Windows.Forms
Imports System.Data.OleDb

Public Class AccesoaDatos
    '#############################DECLARACION DE VARIABLES########
    Private ds1 As New DataSet()
    Private Cnn As OleDbConnection
    Private ds As DataSet 'Declaramos una variable para el repositorio de informacion
    Private Ssql As String 'Declaramos una variable para almacenar la consulta
    Private da As OleDbDataAdapter 'Declaramos una variable para el repositorio de consulta
    Private ConectionString As String
    ''' <summary>
    ''' Result of the last validation: True means a field failed, so add and modify stop before
    ''' writing.
    ''' </summary>
    Private rc As Boolean = True

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#Region "Automatizando la Base de Datos"
    ''' <summary>
    ''' CargarDataGrid must run before val_contenido, because val_contenido reads row counts from
    ''' the `ds` it fills.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        btnUltRegistro.Enabled = False
        btnPrimRegistro.Enabled = False
        CargarDataGrid()
        val_contenido()
    End Sub
    Private Sub BtnCargarGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CargarDataGrid()
    End Sub
    ''' <summary>
    ''' Any error from ExecuteNonQuery reaches the calling click handler, after the Finally block
    ''' has closed the connection.
    ''' </summary>
    Private Sub EjecutarConsulta(ByVal NombreConsulta As String)
        Conectar()
        Dim cmd As OleDbCommand = New OleDbCommand(NombreConsulta, Cnn)
        ' With the Jet provider, StoredProcedure runs the saved query whose name is passed, such
        ' as "01AgregarEmpresa".
        cmd.CommandType = CommandType.StoredProcedure
        CargarParametros(cmd.Parameters)
        Try
            cmd.ExecuteNonQuery()
        Finally
            Desconectar()
        End Try
    End Sub
    ''' <summary>
    ''' OLE DB matches parameters by position, not by name, so these ten must stay in the order the
    ''' saved queries declare them. The same list serves add, modify and delete.
    ''' </summary>
    Private Sub CargarParametros(ByRef Parametros As OleDbParameterCollection)
        With Parametros
            ' Mid keeps at most the first 50 characters, so a 60-character name sends characters 1
            ' to 50, and empty text sends an empty string.
            .AddWithValue("Paramp1", Mid(txtNomEmp.Text, 1, 50))
            .AddWithValue("Paramp2", Mid(txtRuc.Text, 1, 20))
            .AddWithValue("Paramp3", Mid(txtDigVer.Text, 1, 2))
            .AddWithValue("Paramp4", Mid(txtPatrono.Text, 1, 20))
            .AddWithValue("Paramp5", Mid(txtRepLeg.Text, 1, 50))
            .AddWithValue("Paramp6", Mid(txtDir.Text, 1, 100))
            .AddWithValue("Paramp7", Mid(txtTel1.Text, 1, 8))
            .AddWithValue("Paramp8", Mid(txtTel2.Text, 1, 8))
            .AddWithValue("Paramp9", Mid(TxtFax.Text, 1, 8))
            ' The date goes as the picker's display text, not as a DateTime value.
            .AddWithValue("Paramp10", Mid(fechaProp.Text, 1, 50))
        End With
    End Sub
    ''' <summary>
    ''' Builds a new connection on each call. The bare file name is resolved against the process's
    ''' current directory.
    ''' </summary>
    Public Sub Conectar()
        'guarda la ruta en la que trabajara la BD

        ConectionString = "Prec_Unico.mdb"
        'pasar la config de BD al objeto cnn

        Cnn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & ConectionString)

        'Establecemos la conexion
        Try
            Cnn.Open()
        Catch ex As Exception

            ' Net effect on failure: Close, Delete and Modify are disabled and only Add stays
            ' enabled. The original exception is replaced by the message below.
            btnCerrar.Enabled = False
            btnAgregar.Enabled = False
            cmdEliminar.Enabled = False
            cmdModificar.Enabled = False
            btnAgregar.Enabled = True

            Throw New Exception("No existe una Base de Datos en la raiz Llamada Prec_Unico.mdb, debe instalar el programa nuevamente.")
        End Try

    End Sub
    Public Sub Desconectar()
        ' Closes whichever connection the most recent Conectar call created.
        Cnn.Close()
    End Sub

    Private Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregar.Click

        validador_de_campos()
        ' Jumps past the write and the reload when any field failed validation.
        If rc = True Then GoTo salir_sin
        'Almacena registro en la base de datos
        EjecutarConsulta("01AgregarEmpresa")
        MsgBox("Registro Guardado Satisfactoriamente")
        CargarDataGrid()
        val_contenido()


salir_sin:

    End Sub

    Private Sub cmdModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModificar.Click

        validador_de_campos()
        If rc = True Then GoTo salir_sin
        'Actualiza registro en la base de datos
        EjecutarConsulta("03ModificarEmpresa")
        MsgBox("Registro Actualizado Satisfactoriamente")
        CargarDataGrid()
        val_contenido()

salir_sin:

    End Sub

    ''' <summary>
    ''' Runs no field validation first. The delete query gets the same ten values from the text
    ''' boxes as add and modify.
    ''' </summary>
    Private Sub cmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEliminar.Click
        'Elimina registro en la base de datos
        EjecutarConsulta("02EliminarEmpresa")
        MsgBox("Registro Eliminado Satisfactoriamente")
        ' Clears the boxes first, then val_contenido refills them from the first row if any rows
        ' remain.
        Me.Blanquear()
        CargarDataGrid()
        val_contenido()
    End Sub
    Private Sub CargarDataGrid()
        Conectar()

        ' A fresh DataSet on each reload keeps Fill from adding rows to those already loaded.
        ds = New DataSet
        Ssql = "SELECT * FROM db_01_Empresas"

        da = New OleDbDataAdapter(Ssql, Cnn)

        'Llenamos el dataGrid 
        Try
            da.Fill(ds, "db_01_Empresas")

            'Asignamos el resultado del query a la tabla 
            dgDatos.DataSource = ds.Tables("db_01_Empresas")

        Catch ex As Exception
            ' Any failure inside Fill or the binding shows this same message.
            MsgBox("La Base de datos no tiene registro", MsgBoxStyle.Critical, "Estado de la base de datos")
        Finally
            Desconectar()
        End Try
    End Sub
    Private Sub btnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Like the first-record button, this reloads row 0 and does not move through the records.
    ''' </summary>
    Private Sub btnUltRegistro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUltRegistro.Click
        Call val_contenido()
    End Sub
    ''' <summary>
    ''' Reads columns by name from row `indice` of table 0. Convert.ToString turns a DBNull into an
    ''' empty string, while Convert.ToDateTime throws on a DBNull date.
    ''' </summary>
    Private Sub cargarDatos(ByRef indice As Integer)
        txtNomEmp.Text = Convert.ToString(ds.Tables(0).Rows(indice)("Nom_empresa"))
        txtRuc.Text = Convert.ToString(ds.Tables(0).Rows(indice)("Ced_RUC"))
        txtDigVer.Text = Convert.ToString(ds.Tables(0).Rows(indice)("Dig_verificador"))
        txtPatrono.Text = Convert.ToString(ds.Tables(0).Rows(indice)("Ced_Patrono"))
        txtRepLeg.Text = Convert.ToString(ds.Tables(0).Rows(indice)("Nom_RepLegal"))
        txtDir.Text = Convert.ToString(ds.Tables(0).Rows(indice)("Direccion"))
        txtTel1.Text = Convert.ToString(ds.Tables(0).Rows(indice)("Tel_1"))
        txtTel2.Text = Convert.ToString(ds.Tables(0).Rows(indice)("Tel_2"))
        TxtFax.Text = Convert.ToString(ds.Tables(0).Rows(indice)("Fax"))
        fechaProp.Text = Convert.ToDateTime(ds.Tables(0).Rows(indice)("Fecha_propuesta"))
    End Sub
    Private Sub btnPrimRegistro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrimRegistro.Click
        Call val_contenido()
    End Sub
    Private Sub Blanquear()
        txtNomEmp.Text = ""
        txtRuc.Text = ""
        txtDigVer.Text = ""
        txtPatrono.Text = ""
        txtRepLeg.Text = ""
        txtDir.Text = ""
        txtTel1.Text = ""
        txtTel2.Text = ""
        TxtFax.Text = ""
        ' The date resets to the current time instead of being left empty. Value takes it as a date,
        ' where Mono's Text setter parses only the picker's short date format.
        fechaProp.Value = Now
        txtNomEmp.Focus()
    End Sub
    ''' <summary>
    ''' Worked cases: with 0 rows the boxes are cleared and only Add is enabled. With 3 rows Add is
    ''' disabled, Modify and Delete are enabled, and row 0 is shown.
    ''' </summary>
    Private Sub val_contenido()
        Dim num_de_regs As Integer

        num_de_regs = ds.Tables(0).Rows.Count

        If num_de_regs = 0 Then
            Blanquear()
            MsgBox("Puede inicar la captura de datos", MsgBoxStyle.Information, "Mensaje del Sistema")
            btnAgregar.Enabled = True
            cmdModificar.Enabled = False
            cmdEliminar.Enabled = False

        Else
            btnAgregar.Enabled = False
            cmdModificar.Enabled = True
            cmdEliminar.Enabled = True
            Me.cargarDatos(0)

        End If
    End Sub
    ''' <summary>
    ''' Checks the fields in screen order and stops at the first failure, so at most one error icon
    ''' shows at a time. The date field is not checked.
    ''' </summary>
    Private Sub validador_de_campos()

        rc = True
        ErrorProvider1.Clear()

        ' A field fails when it is longer than its column or is blank after trimming. A name of
        ' only spaces fails, and so does a 9-character phone such as "123456789".
        If Len(txtNomEmp.Text) > 50 Or Len(Trim(txtNomEmp.Text)) = 0 Then
            ErrorProvider1.SetError(txtNomEmp, "El largo del Nombre de la empresa es de 50 dígitos")
            GoTo salir_sin

        ElseIf Len(txtRuc.Text) > 20 Or Len(Trim(txtRuc.Text)) = 0 Then
            ErrorProvider1.SetError(txtRuc, "El largo del No. de R.U.C. es de 20 dígitos")
            GoTo salir_sin

        ElseIf Len(txtDigVer.Text) > 2 Or Len(Trim(txtDigVer.Text)) = 0 Then
            ErrorProvider1.SetError(txtDigVer, "El largo del Dígito Verificador es de 2 dígitos")
            GoTo salir_sin

        ElseIf Len(txtPatrono.Text) > 20 Or Len(Trim(txtPatrono.Text)) = 0 Then
            ErrorProvider1.SetError(txtPatrono, "El largo del No. de Patrono es de 20 dígitos")
            GoTo salir_sin

        ElseIf Len(txtRepLeg.Text) > 50 Or Len(Trim(txtRepLeg.Text)) = 0 Then
            ErrorProvider1.SetError(txtRepLeg, "El largo del Nombre del Representate legal es de 50 dígitos")
            GoTo salir_sin

        ElseIf Len(txtDir.Text) > 100 Or Len(Trim(txtDir.Text)) = 0 Then
            ErrorProvider1.SetError(txtDir, "El largo de la Dirección es de 100 dígitos")
            GoTo salir_sin

        ElseIf Len(txtTel1.Text) > 8 Or Len(Trim(txtTel1.Text)) = 0 Then
            ErrorProvider1.SetError(txtTel1, "El largo del Teléfono1 es de 8 dígitos")
            GoTo salir_sin

        ElseIf Len(txtTel2.Text) > 8 Or Len(Trim(txtTel2.Text)) = 0 Then
            ErrorProvider1.SetError(txtTel2, "El largo del Teléfono2 es de 8 dígitos")
            GoTo salir_sin

        ElseIf Len(TxtFax.Text) > 8 Or Len(Trim(TxtFax.Text)) = 0 Then
            ErrorProvider1.SetError(TxtFax, "El largo del Fax es de 8 dígitos")
            GoTo salir_sin
        End If

        ' Reached only when every check passed, so only a complete, in-range form lets add and
        ' modify proceed.
        rc = False

salir_sin:

    End Sub
#End Region

End Class
