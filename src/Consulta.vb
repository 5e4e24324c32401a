' Loads every row of the ConsultaDat table, ordered by Renglon, from a Jet database file and shows
' it in the dgDatos1 grid when the form loads. CargarDataGrid opens the shared Cnn field through
' Conectar, fills a new DataSet and binds its table, then closes Cnn through Desconectar.
Imports System.Data.OleDb

Partial Public Class Consulta

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Dim Cnn As OleDbConnection
    Dim ds As DataSet
    Dim Ssql1 As String
    Dim da As OleDbDataAdapter
    Dim ConectionString As String
    Dim rc As Boolean
    Private Sub Consulta_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CargarDataGrid()
    End Sub
    Private Sub CargarDataGrid()
        ' Conectar runs before the Try, so its exception for a failed open is not caught below and
        ' leaves this method before any adapter is built.
        Conectar()
        ds = New DataSet
        Ssql1 = "SELECT * " & _
                "FROM ConsultaDat " & _
                "ORDER BY Renglon"
        da = New OleDbDataAdapter(Ssql1, Cnn)
        Try
            da.Fill(ds, "ConsultaDat")
            dgDatos1.DataSource = ds.Tables("ConsultaDat")
        Catch ex As Exception
            ' Any failure from Fill or from binding shows this same message, and the Finally still
            ' closes the connection.
            MsgBox("La Base de datos no tiene registro", MsgBoxStyle.Critical, "Estado de la base de datos")
        Finally
            Desconectar()
        End Try
    End Sub
    Sub Conectar()
        'Encender conex BD
        ConectionString = "Prec_Unico.mdb"
        Cnn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & ConectionString)
        Try
            Cnn.Open()
        Catch ex As Exception
            Throw New Exception("No existe una Base de Datos en la raiz Llamada Prec_Unico.mdb, debe instalar el programa nuevamente.")
        End Try
    End Sub
    Sub Desconectar()
        'Apagar conex BD
        Cnn.Close()
    End Sub

    Private Sub dgDatos1_Navigate(ByVal sender As System.Object, ByVal ne As System.Windows.Forms.NavigateEventArgs) Handles dgDatos1.Navigate
    End Sub

End Class
