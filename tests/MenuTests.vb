Public Class MenuTests

    <Fact>
    Public Sub MainWindowHasBothMenusWithTheirItems()
        Using Principal As New Formulario1
            Dim Menus = Principal.Menu.MenuItems.Cast(Of MenuItem)().Select(Function(m) m.Text).ToArray()
            Assert.Equal({"&Sistema", "A&yuda"}, Menus)
            Assert.Equal("Datos Generales de la &Empresa", Principal.MenuItem3.Text)
            Assert.Equal(10, Principal.MenuItem1.MenuItems.Count)
            Assert.Equal("-", Principal.MenuItem26.Text)
            Assert.Equal("S&alir", Principal.MenuItem4.Text)
            Assert.Equal({"Ca&lculadora", "&Bloc de notas"}, Principal.MenuItem19.MenuItems.Cast(Of MenuItem)().Select(Function(m) m.Text).ToArray())
            Assert.All(Principal.MenuItem1.MenuItems.Cast(Of MenuItem)().Concat(Principal.MenuItem16.MenuItems.Cast(Of MenuItem)()), Sub(m) Assert.NotEqual("", m.Text))
            Assert.Equal("Sistema de Precio Único", Principal.Text)
        End Using
    End Sub

    <Fact>
    Public Sub HelpDialogAnswersOkAndCancel()
        NuevaCarpeta(False)
        Using Principal As New Formulario1
            Dim Ayuda As Dialog1 = Nothing
            Hacer(Sub() Principal.MenuItem17.PerformClick(), Sub(f)
                                                                   Ayuda = f
                                                                   Assert.Contains("Exportar", Ayuda.RichTextBox1.Text)
                                                                   Ayuda.OK_Button.PerformClick()
                                                               End Sub)
            Assert.Equal(DialogResult.OK, Ayuda.DialogResult)
            Hacer(Sub() Principal.MenuItem17.PerformClick(), Sub(f) DirectCast(f, Dialog1).Cancel_Button.PerformClick())
            Assert.Equal(DialogResult.Cancel, Ayuda.DialogResult)
        End Using
    End Sub

End Class
