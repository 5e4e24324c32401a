' Maintains a table of price records in a Jet .mdb database through a form that shows one record
' at a time in text boxes and the whole table in a grid. Every database step opens a new
' connection with Conectar and closes it with Desconectar. CargarDataGrid refills the shared
' DataSet ds, which val_contenido and the navigation buttons read through the row index
' datagridcant. Inserts, updates and deletes go through EjecutarConsulta, which runs a stored
' query with the text box values that CargarParametros binds. After each reload the index returns
' to row 0, and val_contenido switches the buttons between capture mode for an empty table and
' edit mode.
Imports System.Data.OleDb

Partial Public Class Empleados
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregar cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

    ''' <summary>
    ''' Replaced with a new connection on each Conectar call; Desconectar closes whichever one was
    ''' opened last.
    ''' </summary>
    Private Cnn As OleDb.OleDbConnection
    ''' <summary>
    ''' Holds the result of the latest CargarDataGrid; val_contenido, cargarDatos and navigation
    ''' read Tables(0), so a load must happen before them.
    ''' </summary>
    Private ds As DataSet
    Private Ssql As String
    Private da As OleDb.OleDbDataAdapter

    Private ConectionString As String
    ''' <summary>
    ''' Result flag of validador_de_campos: False means the checked fields passed, and callers read
    ''' it right after the call.
    ''' </summary>
    Private rc As Boolean
    ''' <summary>
    ''' Index of the row of ds.Tables(0) shown in the text boxes; navigation keeps it between 0 and
    ''' Count-1.
    ''' </summary>
    Private datagridcant As Integer

    Private Sub Empleados_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The grid must be filled first because val_contenido counts the rows of ds.
        CargarDataGrid()
        val_contenido()
        datagridcant = 0
    End Sub

    Private Sub BtnCargarGrid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CargarDataGrid()
    End Sub
    ''' <summary>
    ''' Conectar runs outside the Try, so a failed connection throws before anything needs closing;
    ''' once open, the Finally closes it even when the query throws, and the exception still reaches
    ''' the caller.
    ''' </summary>
    Private Sub EjecutarConsulta(ByVal NombreConsulta As String)
        'Ejecuta Consultas que no retornan valores

        Conectar()
        Dim cmd As New OleDb.OleDbCommand(NombreConsulta, Cnn)
        cmd.CommandType = CommandType.StoredProcedure
        ' OleDb binds parameters by position, so the order Paramp1 to Paramp8 must match the
        ' stored query's parameter order; the names are not used for matching.
        CargarParametros(cmd.Parameters)
        Try
            cmd.ExecuteNonQuery()
        Finally
            Desconectar()
        End Try
    End Sub
    Private Sub CargarParametros(ByRef Parametros As OleDbParameterCollection)
        'Se agregan los paràmetros a las consultas que los requieran
        With Parametros
            ' Mid(text, 1, n) cuts each value to its column width (renglon 3, codigo 50, the rest
            ' 250) and returns shorter text unchanged.
            .AddWithValue("Paramp1", Mid(txtRenglon.Text, 1, 3))
            .AddWithValue("Paramp2", Mid(txtCodigo.Text, 1, 50))
            .AddWithValue("Paramp3", Mid(txtMarca.Text, 1, 250))
            .AddWithValue("Paramp4", Mid(txtLab.Text, 1, 250))
            .AddWithValue("Paramp5", Mid(txtPresentacion.Text, 1, 250))
            .AddWithValue("Paramp6", Mid(txtNomComercial.Text, 1, 250))
            ' The price is parsed as Double and written with eight decimals, e.g. "12.5" becomes
            ' "12.50000000", then limited to 25 characters; validation checks IsNumeric first so
            ' the conversion has numeric text.
            .AddWithValue("Paramp7", Mid(Format(Convert.ToDouble(ValPrecio.Text), "######0.00000000"), 1, 25))
            .AddWithValue("Paramp8", Mid(txtClasePrecio.Text, 1, 250))
        End With
    End Sub

    Public Sub Conectar()
        ' A bare file name, so Jet resolves it against the process's current directory.
        ConectionString = "Prec_Unico.mdb"

        Cnn = New OleDbConnection( _
        "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & ConectionString)
        ' On failure the editing buttons are disabled, leaving only Close usable, and a new
        ' exception replaces the original; CargarDataGrid does not catch it.
        Try
            Cnn.Open()
        Catch ex As Exception
            btnCerrar.Enabled = True
            btnAgregar.Enabled = False
            cmdEliminar.Enabled = False
            cmdModificar.Enabled = False
            btnAgregar.Enabled = False
            Throw New Exception("No existe una Base de Datos en la raiz Llamada Prec_Unico.mdb, debe instalar el programa nuevamente.")
        End Try
    End Sub
    Public Sub Desconectar()
        Cnn.Close()
    End Sub

    Private Sub btnAgregar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAgregar.Click

        ' The insert runs only when every checked field passed, signalled by rc being False.
        validador_de_campos()
        If rc = False Then
            Try
                ' Any failure here, including a failed connection, shows the same message about
                ' the renglon number; on success the grid reloads and row 0 is displayed.
                EjecutarConsulta("07AgregarPrecio")
                MsgBox("Registro Guardado Satisfactoriamente")
                CargarDataGrid()
                datagridcant = 0
                val_contenido()
            Catch ex As Exception
                MsgBox("Error al agregar registro, debe verificar el número del renglon registrado", MsgBoxStyle.Critical, "Estado de la base de datos")
            End Try

        End If
    End Sub

    Private Sub cmdModificar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdModificar.Click
        validador_de_campos()
        If rc = False Then
            ' Exceptions from the update are not caught in this handler and propagate to the form.
            EjecutarConsulta("09ModificarPrecio")
            MsgBox("Registro Actualizado Satisfactoriamente")
            CargarDataGrid()
            datagridcant = 0
            val_contenido()
        End If
    End Sub

    Private Sub cmdEliminar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdEliminar.Click

        ' Passes all eight text box values, so which record the stored query removes depends on
        ' what the boxes currently show.
        EjecutarConsulta("08EliminarPrecio")
        datagridcant = datagridcant - 1
        If datagridcant < 0 Then datagridcant = 0
        MsgBox("Registro Eliminado Satisfactoriamente")
        ' Fields are cleared before the reload; if rows remain, val_contenido refills them from
        ' row 0.
        Blanquear()
        CargarDataGrid()
        val_contenido()
        datagridcant = 0
    End Sub
    Private Sub CargarDataGrid()
        Conectar()
        ' A new DataSet each time, so row indexes from before are no longer meaningful, which is
        ' why callers reset datagridcant to 0.
        ds = New DataSet
        ' Sorted by Renglon, so index 0 is the lowest renglon.
        Ssql = "SELECT * FROM db_04_Datos_precios ORDER BY Renglon"
        da = New OleDb.OleDbDataAdapter(Ssql, Cnn)
        Try
            da.Fill(ds, "db_04_Datos_precios")
            dgDatos.DataSource = ds.Tables("db_04_Datos_precios")
        Catch ex As Exception
            ' Any fill error is reported as an empty database.
            MsgBox("La Base de datos no tiene registro", MsgBoxStyle.Critical, "Estado de la base de datos")
        Finally
            Desconectar()
        End Try
    End Sub

    Private Sub btnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub

    Private Sub btnUltRegistro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUltRegistro.Click
        Dim CU As Integer
        ' Steps forward one row and clamps to the last index: with 5 rows and index 4, the step
        ' gives 5, which is cut back to 4.
        datagridcant = datagridcant + 1
        CU = ds.Tables(0).Rows.Count
        If CU - 1 < datagridcant Then datagridcant = CU - 1
        val_contenido()
    End Sub

    Private Sub btnPrimRegistro_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrimRegistro.Click
        ' Steps back one row and stops at 0.
        datagridcant = datagridcant - 1
        If datagridcant < 0 Then datagridcant = 0
        val_contenido()
    End Sub
    Private Sub cargarDatos(ByRef indice As Integer)
        ' The number is converted to Int32 and then implicitly back to text for the box.
        txtRenglon.Text = Convert.ToInt32(ds.Tables(0).Rows(indice).Item("Renglon"))
        txtCodigo.Text = Convert.ToString(ds.Tables(0).Rows(indice).Item("Codigo"))
        txtMarca.Text = Convert.ToString(ds.Tables(0).Rows(indice).Item("Marca_Modelo"))
        txtLab.Text = Convert.ToString(ds.Tables(0).Rows(indice).Item("Laboratorio_fabricante"))
        txtPresentacion.Text = Convert.ToString(ds.Tables(0).Rows(indice).Item("Presentacion"))
        txtNomComercial.Text = Convert.ToString(ds.Tables(0).Rows(indice).Item("Nombre_Comercial"))
        ' Same eight-decimal format used when saving, so an unchanged price is written back
        ' identically.
        ValPrecio.Text = Format(Convert.ToDouble(ds.Tables(0).Rows(indice).Item("Precio_ofertado")), "######0.00000000")
        txtClasePrecio.Text = Convert.ToString(ds.Tables(0).Rows(indice).Item("Clase_precio"))
    End Sub
    Private Sub Blanquear()
        txtRenglon.Text = ""
        txtCodigo.Text = ""
        txtMarca.Text = ""
        txtLab.Text = ""
        txtPresentacion.Text = ""
        txtNomComercial.Text = ""
        ' Reset to "0.00" rather than empty so the price still passes IsNumeric.
        ValPrecio.Text = "0.00"
        txtClasePrecio.Text = ""
        txtRenglon.Focus()
    End Sub
    Private Sub val_contenido()
        Dim CU As Integer
        CU = ds.Tables(0).Rows.Count

        ' An empty table puts the form in capture mode with only Agregar usable; otherwise the row
        ' at datagridcant is shown and edit buttons are enabled.
        If CU = 0 Then
            Blanquear()
            MsgBox("Puede inicar la captura de datos", MsgBoxStyle.Information, "Mensaje del Sistema")
            btnNuevo.Enabled = False
            btnAgregar.Enabled = True
            cmdModificar.Enabled = False
            cmdEliminar.Enabled = False
        Else
            btnNuevo.Enabled = True
            btnAgregar.Enabled = False
            cmdModificar.Enabled = True
            cmdEliminar.Enabled = True
            cargarDatos(datagridcant)
        End If
    End Sub
    ''' <summary>
    ''' Checks fields in a fixed order and stops at the first failure, so at most one error icon
    ''' shows; rc stays True unless every check passes.
    ''' </summary>
    Private Sub validador_de_campos()
        rc = True
        'PRECAUCION, ES NECESARIO CORROBORAR QUE EL VALOR SEA NUMERICO
        ErrorProvider1.Clear()
        ' Renglon must be numeric, non-blank and at most 3 characters: "12" passes, "1234" fails.
        If Not IsNumeric(txtRenglon.Text) Or Trim(txtRenglon.Text) = "" Or Len(txtRenglon.Text) > 3 Then
            ErrorProvider1.SetError(txtRenglon, "Debe asignar un Número de renglón de hasta 3 dígitos")
        ElseIf Not IsNumeric(ValPrecio.Text) Or Trim(ValPrecio.Text) = "" Then
            ErrorProvider1.SetError(ValPrecio, "Debe asignar un valor Precio")
        ElseIf Len(txtCodigo.Text) > 50 Or Trim(txtCodigo.Text) = "" Then
            ErrorProvider1.SetError(txtCodigo, "Debe asignar un valor o limitar el largo a 50 caracteres")
        ElseIf Len(txtLab.Text) > 250 Or Trim(txtLab.Text) = "" Then
            ErrorProvider1.SetError(txtLab, "Debe asignar un valor o limitar el largo a 250 caracteres")
        ElseIf Len(txtClasePrecio.Text) > 250 Or Trim(txtClasePrecio.Text) = "" Then
            ErrorProvider1.SetError(txtClasePrecio, "Debe asignar un valor o limitar el largo a 250 caracteres")
        ElseIf Len(txtPresentacion.Text) > 250 Or Trim(txtPresentacion.Text) = "" Then
            ErrorProvider1.SetError(txtPresentacion, "Debe asignar un valor o limitar el largo a 250 caracteres")
        ElseIf Len(txtNomComercial.Text) > 250 Or Trim(txtNomComercial.Text) = "" Then
            ErrorProvider1.SetError(txtNomComercial, "Debe asignar un valor o limitar el largo a 250 caracteres")
        Else
            rc = False
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNuevo.Click
        ' Only the form is reset to add mode; ds and datagridcant keep their values.
        Blanquear()
        MsgBox("Agregar nuevos datos", MsgBoxStyle.Information, "Mensaje del Sistema")
        btnNuevo.Enabled = False
        btnAgregar.Enabled = True
        cmdModificar.Enabled = False
        cmdEliminar.Enabled = False
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConsulta.Click
        Dim FrmConsulta As New Consulta
        FrmConsulta.Opacity = 0.99
        FrmConsulta.Size = New Size(600, 400)
        FrmConsulta.StartPosition = FormStartPosition.CenterScreen
        ' Opened modally, so this form waits until the Consulta window closes.
        FrmConsulta.ShowDialog()

    End Sub

    Private Sub Label19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label19.Click

    End Sub

    Private Sub lblNumClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblNumClient.Click

    End Sub

    Private Sub txtPresentacion_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtNomComercial_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lblRazonSocial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txtLab_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
