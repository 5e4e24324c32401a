' Stand-in for the Jet 4.0 OLE DB provider behind System.Data.OleDb, which Mono does not implement
' and which is a Windows component. It holds only the members that the forms call and does their
' work with Mono.Data.Sqlite on the file that the connection string's Data Source names. The
' build compiles it into the program when it is not on Windows (see src/PrecioUnico.vbproj).
Imports System.Collections.Generic
Imports System.Data.Common
Imports System.IO
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Private ReadOnly Archivo As String
        Friend Sqlite As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Dim Cadena As New DbConnectionStringBuilder()
            Cadena.ConnectionString = connectionString
            Archivo = CStr(Cadena("Data Source"))
        End Sub

        ' Like Jet, this opens an existing database only and never creates one.
        Public Sub Open()
            If Not File.Exists(Archivo) Then Throw New FileNotFoundException("No existe la base de datos.", Archivo)
            Sqlite = New SqliteConnection("Data Source=" & Archivo)
            Sqlite.Open()
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Private ReadOnly Seleccion As String
        Private ReadOnly Conexion As OleDbConnection

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            Seleccion = selectCommandText
            Conexion = selectConnection
        End Sub

        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Using Adaptador As New SqliteDataAdapter(Seleccion, Conexion.Sqlite)
                Return Adaptador.Fill(dataSet, srcTable)
            End Using
        End Function
    End Class

    Public Class OleDbCommand
        Private ReadOnly Texto As String
        Private ReadOnly Conexion As OleDbConnection
        Public Property CommandType As CommandType = CommandType.Text
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            Texto = cmdText
            Conexion = connection
        End Sub

        ' A stored procedure is a saved query of the database, kept as a row of Consultas_guardadas
        ' whose parameters are numbered ?1, ?2... in the order Jet binds them.
        Public Function ExecuteNonQuery() As Integer
            Dim Sentencia As String = Texto
            If CommandType = CommandType.StoredProcedure Then Sentencia = ConsultaGuardada()
            Using Cmd As New SqliteCommand(Sentencia, Conexion.Sqlite)
                ' Jet binds by position: the first value added goes to ?1, and so on; Mono.Data.Sqlite
                ' leaves unused the values beyond the query's parameters.
                For k As Integer = 1 To Parameters.Valores.Count
                    Cmd.Parameters.AddWithValue(k.ToString(), Parameters.Valores(k - 1))
                Next
                Return Cmd.ExecuteNonQuery()
            End Using
        End Function

        Private Function ConsultaGuardada() As String
            Using Cmd As New SqliteCommand("SELECT Sentencia FROM Consultas_guardadas WHERE Nombre = @nombre", Conexion.Sqlite)
                Cmd.Parameters.AddWithValue("@nombre", Texto)
                Dim Sentencia As Object = Cmd.ExecuteScalar()
                If Sentencia Is Nothing Then Throw New InvalidOperationException("La base de datos no tiene la consulta " & Texto & ".")
                Return CStr(Sentencia)
            End Using
        End Function
    End Class

    Public Class OleDbParameterCollection
        Friend ReadOnly Valores As New List(Of Object)

        ' Jet binds by position, so only the order of the values counts, not their names.
        Public Sub AddWithValue(ByVal parameterName As String, ByVal value As Object)
            Valores.Add(value)
        End Sub
    End Class

End Namespace
