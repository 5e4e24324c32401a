''' <summary>
''' Drives the company data form through the main menu against a fresh database: a cycle of save,
''' reload, update and delete, a validation that blocks the save, and the message shown when no
''' database file exists. LlenarEmpresa fills every field with valid values, so each test changes
''' only the field it is about. Filas reads the table directly to confirm what reached the database.
''' </summary>
Public Class DatosTests

    ''' <summary>
    ''' Shared so the export tests can reuse it. The telephones have seven digits, within the
    ''' 8-digit length that a nine-digit number breaks below.
    ''' </summary>
    Friend Shared Sub LlenarEmpresa(ByVal Datos As AccesoaDatos, ByVal nombre As String)
        Datos.txtNomEmp.Text = nombre
        Datos.txtRuc.Text = "8-123-456"
        Datos.txtDigVer.Text = "12"
        Datos.txtPatrono.Text = "87-654-3"
        Datos.txtRepLeg.Text = "Ana Pérez"
        Datos.txtDir.Text = "Calle 50, Ciudad de Panamá"
        Datos.txtTel1.Text = "2123456"
        Datos.txtTel2.Text = "6123456"
        Datos.TxtFax.Text = "2123457"
    End Sub

    <Fact>
    Public Sub CompanyDataIsSavedShownAgainUpdatedAndDeleted()
        ' The fresh database has no company row, so the form opens with Agregar enabled and
        ' Modificar disabled.
        NuevaCarpeta()
        Using Principal As New Formulario1
            Hacer(Sub() Principal.MenuItem3.PerformClick(),
                  Sub(f)
                      Dim Datos As AccesoaDatos = f
                      Assert.True(Datos.btnAgregar.Enabled)
                      Assert.False(Datos.cmdModificar.Enabled)
                      LlenarEmpresa(Datos, "Empresa Uno")
                      Datos.btnAgregar.PerformClick()
                      Assert.False(Datos.btnAgregar.Enabled)
                      Datos.btnCerrar.PerformClick()
                  End Sub)
            ' The first message comes from opening the empty form and the second from the save.
            Assert.Equal({"Puede inicar la captura de datos", "Registro Guardado Satisfactoriamente"}, Mensajes)
            Assert.Equal("Empresa Uno", Filas("SELECT * FROM db_01_Empresas").Single()("Nom_empresa"))

            ' Reopening the form loads the saved row back into every field, which Modificar and
            ' Eliminar then act on.
            Hacer(Sub() Principal.MenuItem3.PerformClick(),
                  Sub(f)
                      Dim Datos As AccesoaDatos = f
                      Assert.Equal("Empresa Uno", Datos.txtNomEmp.Text)
                      Assert.Equal("Calle 50, Ciudad de Panamá", Datos.txtDir.Text)
                      Assert.Equal("2123457", Datos.TxtFax.Text)
                      Datos.txtNomEmp.Text = "Empresa Dos"
                      Datos.cmdModificar.PerformClick()
                      Assert.Equal("Empresa Dos", Datos.txtNomEmp.Text)
                      Assert.Equal("Empresa Dos", Filas("SELECT * FROM db_01_Empresas").Single()("Nom_empresa"))
                      Datos.cmdEliminar.PerformClick()
                      ' After the delete, the fields are blank and Agregar is enabled again, as on
                      ' a first opening.
                      Assert.Equal("", Datos.txtNomEmp.Text)
                      Assert.True(Datos.btnAgregar.Enabled)
                      Datos.btnCerrar.PerformClick()
                  End Sub)
            Assert.Empty(Filas("SELECT * FROM db_01_Empresas"))
        End Using
    End Sub

    <Fact>
    Public Sub CompanyFieldEmptyOrTooLongIsMarkedAndNothingSaved()
        NuevaCarpeta()
        Using Principal As New Formulario1
            Hacer(Sub() Principal.MenuItem3.PerformClick(),
                  Sub(f)
                      Dim Datos As AccesoaDatos = f
                      ' A name of three spaces is marked with the length message, so blank text
                      ' counts as empty.
                      LlenarEmpresa(Datos, "   ")
                      Datos.btnAgregar.PerformClick()
                      Assert.Equal("El largo del Nombre de la empresa es de 50 dígitos", Datos.ErrorProvider1.GetError(Datos.txtNomEmp))
                      LlenarEmpresa(Datos, "Empresa Uno")
                      ' Nine digits is one over the 8-digit length, so this time only the
                      ' telephone is marked and the name's mark is cleared.
                      Datos.txtTel1.Text = "123456789"
                      Datos.btnAgregar.PerformClick()
                      Assert.Equal("", Datos.ErrorProvider1.GetError(Datos.txtNomEmp))
                      Assert.Equal("El largo del Teléfono1 es de 8 dígitos", Datos.ErrorProvider1.GetError(Datos.txtTel1))
                      Datos.btnCerrar.PerformClick()
                  End Sub)
        End Using
        Assert.Empty(Filas("SELECT * FROM db_01_Empresas"))
    End Sub

    <Fact>
    Public Sub WithoutDatabaseTheCompanyItemSaysSo()
        NuevaCarpeta(False)
        Using Principal As New Formulario1
            Hacer(Sub() Principal.MenuItem3.PerformClick(), Sub(f) f.Close())
        End Using
        ' The message comes from Conectar's exception, and the failed open does not create the
        ' file.
        Assert.Equal({"No existe una Base de Datos en la raiz Llamada Prec_Unico.mdb, debe instalar el programa nuevamente."}, Mensajes)
        Assert.False(File.Exists("Prec_Unico.mdb"))
    End Sub

End Class
