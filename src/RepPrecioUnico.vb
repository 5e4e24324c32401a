Imports System.Data.OleDb

Partial Public Class RepPrecioUnico

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Dim Cnn As OleDbConnection
    Dim ds As DataSet
    Dim da As OleDbDataAdapter
    Dim ConectionString As String

    Private Sub RepPrecioUnico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CargarDataGrid()
    End Sub
    ''' <summary>
    ''' Conectar runs before the Try, so its exception for a missing database is not caught here and
    ''' passes up to the Load handler instead of showing the message below.
    ''' </summary>
    Private Sub CargarDataGrid()
        ' Both tables go into one DataSet, so the grid reaches either one from its list of tables.
        Conectar()
        ds = New DataSet
        Try
            ' Fill names each DataTable after its second argument, which is how the grid and the
            ' export code's readers find db_01_Empresas and db_04_Datos_precios in the one
            ' DataSet.
            da = New OleDbDataAdapter("SELECT * FROM db_01_Empresas", Cnn)
            da.Fill(ds, "db_01_Empresas")
            ' Ordering by Renglon lists prices entered as 2, 1, 3 as 1, 2, 3.
            da = New OleDbDataAdapter("SELECT * FROM db_04_Datos_precios ORDER BY Renglon", Cnn)
            da.Fill(ds, "db_04_Datos_precios")
            dgReporte.DataSource = ds
        Catch ex As Exception
            ' A failure in either query or in the binding ends here with the same message, and ds
            ' may then hold only the first table.
            MsgBox("La Base de datos no tiene registro", MsgBoxStyle.Critical, "Estado de la base de datos")
        Finally
            Desconectar()
        End Try
    End Sub
    Sub Conectar()
        ' The name has no folder, so the file is looked for in the process's current directory,
        ' which is where the tests create it.
        ConectionString = "Prec_Unico.mdb"
        Cnn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & ConectionString)
        Try
            Cnn.Open()
        Catch ex As Exception
            ' The provider's own error is replaced by this message, which the tests expect word
            ' for word.
            Throw New Exception("No existe una Base de Datos en la raiz Llamada Prec_Unico.mdb, debe instalar el programa nuevamente.")
        End Try
    End Sub
    Sub Desconectar()
        Cnn.Close()
    End Sub

End Class
