Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: a run folder of their own, with a database made from src/Prec_Unico.sql,
''' and a way to act on the modal windows that a click opens, from a timer that ticks inside them.
''' </summary>
Public Module Ui

    Public ReadOnly Mensajes As New List(Of String)

    ''' <summary>Makes a new folder the current one, with a fresh Prec_Unico.mdb unless conBase is False.</summary>
    Public Function NuevaCarpeta(Optional ByVal conBase As Boolean = True) As String
        Dim Esquema As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Prec_Unico.sql")
        Dim Carpeta As String = Path.Combine(Path.GetTempPath(), "PrecioUnico-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Carpeta)
        Directory.SetCurrentDirectory(Carpeta)
        Mensajes.Clear()
        If conBase Then
            Using Cn As New SqliteConnection("Data Source=Prec_Unico.mdb")
                Cn.Open()
                Using Cmd As New SqliteCommand(File.ReadAllText(Esquema), Cn)
                    Cmd.ExecuteNonQuery()
                End Using
            End Using
        End If
        Return Carpeta
    End Function

    ''' <summary>Reads the rows of a query from Prec_Unico.mdb in the current folder.</summary>
    Public Function Filas(ByVal consulta As String) As DataRow()
        Dim Tabla As New DataTable
        Using Cn As New SqliteConnection("Data Source=Prec_Unico.mdb")
            Using Da As New SqliteDataAdapter(consulta, Cn)
                Da.Fill(Tabla)
            End Using
        End Using
        Return Tabla.Select()
    End Function

    ''' <summary>
    ''' Runs accion. Each form that then opens modally on top goes, in turn, to the next of pasos,
    ''' which must close it; each message box has its text added to Mensajes and is closed.
    ''' </summary>
    Public Sub Hacer(ByVal accion As Action, ByVal ParamArray pasos() As Action(Of Form))
        Dim Pendientes As New Queue(Of Action(Of Form))(pasos)
        Dim Vistos As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim Fallo As Exception = Nothing
        Dim Inicio As DateTime = DateTime.Now
        Dim Reloj As New Timer With {.Interval = 50}
        AddHandler Reloj.Tick,
            Sub()
                Dim Modales = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible).ToList()
                If Modales.Count = 0 Then Return
                If (DateTime.Now - Inicio).TotalSeconds > 30 Then
                    Fallo = New TimeoutException("Ventana sin cerrar: " & Modales.Last().Text)
                    Modales.ForEach(Sub(f) f.Close())
                    Return
                End If
                Dim Ventana As Form = Modales.Last()
                If Not Vistos.Add(Ventana) Then Return
                If Ventana.GetType().Name = "MessageBoxForm" Then
                    Mensajes.Add(CStr(Ventana.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Ventana)))
                    Ventana.Close()
                ElseIf Pendientes.Count = 0 Then
                    Fallo = New InvalidOperationException("Ventana inesperada: " & Ventana.Text)
                    Ventana.Close()
                Else
                    ' The step runs after the tick, since the timer does not tick again inside its
                    ' own handler, and a step's click may open a message box.
                    Dim Paso As Action(Of Form) = Pendientes.Dequeue()
                    Ventana.BeginInvoke(Sub()
                                            Try
                                                Paso(Ventana)
                                            Catch ex As Exception
                                                Fallo = ex
                                                Ventana.Close()
                                            End Try
                                        End Sub)
                End If
            End Sub
        Reloj.Start()
        Try
            accion()
        Finally
            Reloj.Stop()
            Reloj.Dispose()
        End Try
        If Fallo IsNot Nothing Then Throw New Exception(Fallo.Message, Fallo)
        Assert.Empty(Pendientes)
    End Sub

End Module
