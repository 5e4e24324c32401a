Imports System.Text.RegularExpressions

Public Class ExportTests

    ''' <summary>Enters a company and renglones 2, 1 and 3 through the main menu's forms.</summary>
    Private Shared Sub Capturar(ByVal Principal As Formulario1)
        Hacer(Sub() Principal.MenuItem3.PerformClick(),
              Sub(f)
                  DatosTests.LlenarEmpresa(f, "Empresa Uno")
                  DirectCast(f, AccesoaDatos).btnAgregar.PerformClick()
                  f.Close()
              End Sub)
        ' The company goes in first, then the three prices, each form closed by its step.
        Hacer(Sub() Principal.MenuItem2.PerformClick(),
              Sub(f)
                  PreciosTests.AgregarTres(f)
                  f.Close()
              End Sub)
        ' Cleared so each test sees only the messages of its own action.
        Mensajes.Clear()
    End Sub

    <Fact>
    Public Sub ReportShowsBothTables()
        NuevaCarpeta()
        Using Principal As New Formulario1
            Capturar(Principal)
            ' The report is not passed to a step: Hacer would call any modal window it did not
            ' expect a failure, so the report opens non-modally and is found among the open forms.
            Hacer(Sub() Principal.MenuItem28.PerformClick())
            Dim Reporte As RepPrecioUnico = Application.OpenForms.OfType(Of RepPrecioUnico)().Single()
            ' The grid is bound to the whole DataSet, so both tables are reached through it.
            Dim Datos As DataSet = Reporte.dgReporte.DataSource
            Assert.True(Reporte.dgReporte.ReadOnly)
            Assert.Equal("Empresa Uno", Datos.Tables("db_01_Empresas").Rows(0)("Nom_empresa"))
            ' Renglones come back as Long and in order 1, 2, 3, although they were entered as 2,
            ' 1, 3.
            Assert.Equal({1L, 2L, 3L}, Datos.Tables("db_04_Datos_precios").Select().Select(Function(r) r("Renglon")))
            Reporte.Close()
        End Using
        Assert.Empty(Mensajes)
    End Sub

    <Fact>
    Public Sub ExportWritesXmlXlsAndStampedFilesOfBothTables()
        NuevaCarpeta()
        ' An earlier stamped file, named as 290001 plus fourteen digits like the ones checked
        ' below, which the export is expected to remove.
        Dim Anterior As String = Path.Combine("c:\SistemaPrecioUnico", "29000101012026010101.PMACSS")
        Directory.CreateDirectory("c:\SistemaPrecioUnico")
        File.WriteAllText(Anterior, "")
        Using Principal As New Formulario1
            Capturar(Principal)
            Hacer(Sub() Principal.MenuItem8.PerformClick())
        End Using
        Assert.Equal({"Carga Finalizada... Proceda a ingresar la unidad extraible para pasar la carga."}, Mensajes)
        Assert.False(File.Exists(Anterior))
        Dim Empresas As New DataSet
        ' 290001.xml holds the companies table and 290003.xml the prices table, each written as
        ' DataSet XML.
        Empresas.ReadXml("290001.xml")
        Assert.Equal("Empresa Uno", Empresas.Tables("db_01_Empresas").Rows(0)("Nom_empresa"))
        Dim Precios As New DataSet
        Precios.ReadXml("290003.xml")
        ' Read back from XML, every value is a string, so renglones compare as "1", "2", "3" and
        ' not as the Long values of the report test.
        Assert.Equal({"1", "2", "3"}, Precios.Tables("db_04_Datos_precios").Select().Select(Function(r) r("Renglon")))
        ' Rows(1) is renglon 2, entered as 3.5 and kept with eight decimals.
        Assert.Equal("3.50000000", Precios.Tables("db_04_Datos_precios").Rows(1)("Precio_ofertado"))
        For Each Archivo As String In {"290001", "290003"}
            ' Single requires exactly one stamped file per table in the current folder.
            Dim Sellado As String = Path.GetFileName(Directory.GetFiles(".", Archivo & "*.PMACSS").Single())
            Assert.Matches("^" & Archivo & "\d{14}\.PMACSS$", Sellado)
            ' The stamped file and the .xls carry the same text as the .xml, so the .xls is the
            ' same XML under another extension.
            Assert.Equal(File.ReadAllText(Archivo & ".xml"), File.ReadAllText(Sellado))
            Assert.Equal(File.ReadAllText(Archivo & ".xml"), File.ReadAllText(Archivo & ".xls"))
        Next
    End Sub

    <Fact>
    Public Sub ExportWithoutDatabaseSaysSoAndWritesNothing()
        NuevaCarpeta(False)
        Using Principal As New Formulario1
            Hacer(Sub() Principal.MenuItem8.PerformClick())
        End Using
        Assert.Equal({"No existe una Base de Datos en la raiz Llamada Prec_Unico.mdb, debe instalar el programa nuevamente."}, Mensajes)
        ' Not even the database file is created.
        Assert.Empty(Directory.GetFiles("."))
    End Sub

    <Fact>
    Public Sub CopyFindsNoDriveThenCopiesTheFiveFilesToE()
        ' No c:\SistemaPrecioUnico here: the export runs without it.
        NuevaCarpeta()
        Using Principal As New Formulario1
            Capturar(Principal)
            ' The export runs first so that the files to be copied exist.
            Hacer(Sub() Principal.MenuItem8.PerformClick())
            Mensajes.Clear()
            Hacer(Sub() Principal.MenuItem5.PerformClick())
            ' With no E: drive, the copy shows two messages, and the second says no drive was
            ' found.
            Assert.Equal(2, Mensajes.Count)
            Assert.StartsWith("No se ha detectado unidad extraible", Mensajes(1))
            Mensajes.Clear()
            ' The drive holds other files of these kinds, which the copy leaves alone.
            Directory.CreateDirectory(Path.Combine("E:\", "Respaldo"))
            File.WriteAllText(Path.Combine("E:\", "Respaldo", "datos.xml"), "")
            File.WriteAllText(Path.Combine("E:\", "notas.xls"), "")
            Hacer(Sub() Principal.MenuItem5.PerformClick())
        End Using
        Assert.StartsWith("Recuerda que debes insertar una unidad extraible", Mensajes(0))
        ' Skip(1) drops the reminder, leaving only the message that the copy succeeded.
        Assert.Equal({"Copia Finalizada... El proceso se dio con exito. Revise su unidad extraible en la cual deben aparecer 5 archivos de extension .xml, .xls y .mbd"}, Mensajes.Skip(1))
        For Each Archivo As String In {"290001.xml", "290003.xml", "290001.xls", "290003.xls", "Prec_Unico.mdb"}
            ' Each of the five files must match the original byte for byte at the root of E:.
            Assert.Equal(File.ReadAllBytes(Archivo), File.ReadAllBytes("E:\" & Archivo))
        Next
        ' Files already on the drive stay in place after the copy.
        Assert.True(File.Exists(Path.Combine("E:\", "Respaldo", "datos.xml")))
        Assert.True(File.Exists(Path.Combine("E:\", "notas.xls")))
    End Sub

End Class
