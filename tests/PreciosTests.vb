''' <summary>
''' Drives the prices form, class Empleados, through the main menu. It covers adding, browsing,
''' updating and deleting renglones, the refusal of a repeated renglon, the marks for a bad price or
''' a renglon of more than three digits, and the Consulta window that lists them. AgregarTres enters
''' renglones 2, 1 and 3 out of order, so the tests can show that the form and the queries put them
''' in order. After those saves, the form is left on renglon 1.
''' </summary>
Public Class PreciosTests

    ''' <summary>
    ''' Every field but the renglon and the price is derived from the renglon, so a saved row can be
    ''' told apart by its Nombre_Comercial, such as Producto 2.
    ''' </summary>
    Private Shared Sub LlenarRenglon(ByVal Precios As Empleados, ByVal renglon As String, ByVal precio As String)
        Precios.txtRenglon.Text = renglon
        Precios.ValPrecio.Text = precio
        Precios.txtCodigo.Text = "C-" & renglon
        Precios.txtLab.Text = "Laboratorio " & renglon & ", Panamá"
        Precios.txtClasePrecio.Text = "Unitario"
        Precios.txtPresentacion.Text = "Caja de 10 tabletas"
        Precios.txtNomComercial.Text = "Producto " & renglon
    End Sub

    ''' <summary>Saves renglones 2, 1 and 3 through Agregar and Guardar, as a user enters them.</summary>
    Friend Shared Sub AgregarTres(ByVal Precios As Empleados)
        LlenarRenglon(Precios, "2", "3.5")
        Precios.btnAgregar.PerformClick()
        For Each Renglon As String In {"1", "3"}
            ' Nuevo clears the form before each further entry and shows "Agregar nuevos datos";
            ' the first entry does not need it.
            Precios.btnNuevo.PerformClick()
            ' The price is the renglon followed by "0.25", so renglon 1 gets 10.25 and renglon 3
            ' gets 30.25, shown later as 30.25000000.
            LlenarRenglon(Precios, Renglon, Renglon & "0.25")
            Precios.btnAgregar.PerformClick()
        Next
    End Sub

    <Fact>
    Public Sub PricesAreAddedBrowsedUpdatedAndDeleted()
        NuevaCarpeta()
        Using Principal As New Formulario1
            Hacer(Sub() Principal.MenuItem2.PerformClick(),
                  Sub(f)
                      Dim Precios As Empleados = f
                      AgregarTres(Precios)
                      Assert.Equal("1", Precios.txtRenglon.Text)
                      ' From renglon 1, two presses reach the last row, 3, and the third press
                      ' leaves it there, so moving past the end stops at the last row.
                      Precios.btnUltRegistro.PerformClick()
                      Precios.btnUltRegistro.PerformClick()
                      Precios.btnUltRegistro.PerformClick()
                      Assert.Equal("3", Precios.txtRenglon.Text)
                      Assert.Equal("30.25000000", Precios.ValPrecio.Text)
                      ' Likewise, from 3, two presses reach renglon 1 and the third stays on it.
                      Precios.btnPrimRegistro.PerformClick()
                      Precios.btnPrimRegistro.PerformClick()
                      Precios.btnPrimRegistro.PerformClick()
                      Assert.Equal("1", Precios.txtRenglon.Text)
                      ' One press from renglon 1 moves to renglon 2, whose price is changed to 4
                      ' and stored as 4.00000000.
                      Precios.btnUltRegistro.PerformClick()
                      Precios.ValPrecio.Text = "4"
                      Precios.cmdModificar.PerformClick()
                      Assert.Equal("4.00000000", Filas("SELECT * FROM db_04_Datos_precios WHERE Renglon = 2").Single()("Precio_ofertado"))
                      ' From renglon 2, the second press again stops at 3, which is the row
                      ' deleted.
                      Precios.btnUltRegistro.PerformClick()
                      Precios.btnUltRegistro.PerformClick()
                      Assert.Equal("3", Precios.txtRenglon.Text)
                      Precios.cmdEliminar.PerformClick()
                      Precios.btnCerrar.PerformClick()
                  End Sub)
        End Using
        ' One message for opening, one for each save, one for each Nuevo, and one each for the
        ' update and the delete; browsing shows none.
        Assert.Equal({"Puede inicar la captura de datos", "Registro Guardado Satisfactoriamente",
                      "Agregar nuevos datos", "Registro Guardado Satisfactoriamente",
                      "Agregar nuevos datos", "Registro Guardado Satisfactoriamente",
                      "Registro Actualizado Satisfactoriamente", "Registro Eliminado Satisfactoriamente"}, Mensajes)
        Dim Guardados = Filas("SELECT * FROM db_04_Datos_precios ORDER BY Renglon")
        ' Renglon 3 is gone, and renglon 2 keeps its original name with the updated price.
        Assert.Equal({1L, 2L}, Guardados.Select(Function(r) r("Renglon")))
        Assert.Equal("4.00000000", Guardados(1)("Precio_ofertado"))
        Assert.Equal("Producto 2", Guardados(1)("Nombre_Comercial"))
    End Sub

    <Fact>
    Public Sub DeletingTheFirstOfSeveralRowsShowsTheNextOne()
        NuevaCarpeta()
        Using Principal As New Formulario1
            Hacer(Sub() Principal.MenuItem2.PerformClick(),
                  Sub(f)
                      Dim Precios As Empleados = f
                      AgregarTres(Precios)
                      ' The form is on renglon 1 after AgregarTres, so the delete removes renglon
                      ' 1 and the form then shows renglon 2.
                      Precios.cmdEliminar.PerformClick()
                      Assert.Equal("2", Precios.txtRenglon.Text)
                      Precios.btnCerrar.PerformClick()
                  End Sub)
        End Using
        Assert.Equal({2L, 3L}, Filas("SELECT Renglon FROM db_04_Datos_precios ORDER BY Renglon").Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub RepeatedRenglonIsRefusedAndBadPriceOrLongRenglonIsMarked()
        NuevaCarpeta()
        Using Principal As New Formulario1
            Hacer(Sub() Principal.MenuItem2.PerformClick(),
                  Sub(f)
                      Dim Precios As Empleados = f
                      LlenarRenglon(Precios, "5", "1.5")
                      Precios.btnAgregar.PerformClick()
                      Precios.btnNuevo.PerformClick()
                      ' Renglon 5 is already saved, so this Agregar is refused with the message
                      ' checked as Mensajes(3), after the opening, the save and Nuevo.
                      LlenarRenglon(Precios, "5", "9")
                      Precios.btnAgregar.PerformClick()
                      ' A price that is not a number is marked on the field without a message box.
                      LlenarRenglon(Precios, "6", "doce")
                      Precios.btnAgregar.PerformClick()
                      Assert.Equal("Debe asignar un valor Precio", Precios.ErrorProvider1.GetError(Precios.ValPrecio))
                      ' Four digits is one over the three allowed for a renglon.
                      LlenarRenglon(Precios, "1234", "2")
                      Precios.btnAgregar.PerformClick()
                      Assert.Equal("Debe asignar un Número de renglón de hasta 3 dígitos", Precios.ErrorProvider1.GetError(Precios.txtRenglon))
                      Precios.btnCerrar.PerformClick()
                  End Sub)
        End Using
        Assert.Equal("Error al agregar registro, debe verificar el número del renglon registrado", Mensajes(3))
        ' Four messages in all: the two marked fields add no message box.
        Assert.Equal(4, Mensajes.Count)
        ' Only the first renglon 5, with price 1.5, reached the table.
        Assert.Equal("1.50000000", Filas("SELECT * FROM db_04_Datos_precios").Single()("Precio_ofertado"))
    End Sub

    <Fact>
    Public Sub ConsultaListsTheRenglonesInOrder()
        NuevaCarpeta()
        Using Principal As New Formulario1
            Hacer(Sub() Principal.MenuItem2.PerformClick(),
                  Sub(f)
                      Dim Precios As Empleados = f
                      AgregarTres(Precios)
                      ' Consulta opens modally, so Hacer hands it to the next step; this click
                      ' returns only after that step closes it, and Cerrar then closes the prices
                      ' form.
                      Precios.btnConsulta.PerformClick()
                      Precios.btnCerrar.PerformClick()
                  End Sub,
                  Sub(c)
                      ' The Consulta grid is bound to a DataTable whose renglones come back as
                      ' Long, in order.
                      Dim Tabla As DataTable = DirectCast(c, Consulta).dgDatos1.DataSource
                      Assert.Equal({1L, 2L, 3L}, Tabla.Select().Select(Function(r) r("Renglon")))
                      Assert.Equal("Producto 3", Tabla.Rows(2)("Nombre_Comercial"))
                      c.Close()
                  End Sub)
        End Using
    End Sub

End Class
