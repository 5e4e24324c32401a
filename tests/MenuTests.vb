''' <summary>
''' Checks the main window and the small windows its menus open. It covers the captions and counts
''' of the menus, the two answers of the help dialog, the about box and splash screen filled from
''' the assembly information, and Salir leaving no visible window. Modal windows are handled through
''' Hacer's steps, while the about box is looked up among the open forms after the click.
''' </summary>
Public Class MenuTests

    <Fact>
    Public Sub MainWindowHasBothMenusWithTheirItems()
        Using Principal As New Formulario1
            ' Menu.MenuItems holds only the top-level menus, so two captions are expected.
            Dim Menus = Principal.Menu.MenuItems.Cast(Of MenuItem)().Select(Function(m) m.Text).ToArray()
            Assert.Equal({"&Sistema", "A&yuda"}, Menus)
            Assert.Equal("Datos Generales de la &Empresa", Principal.MenuItem3.Text)
            ' The count of ten includes any separator; MenuItem26, whose text is "-", is one.
            Assert.Equal(10, Principal.MenuItem1.MenuItems.Count)
            Assert.Equal("-", Principal.MenuItem26.Text)
            Assert.Equal("S&alir", Principal.MenuItem4.Text)
            Assert.Equal({"Ca&lculadora", "&Bloc de notas"}, Principal.MenuItem19.MenuItems.Cast(Of MenuItem)().Select(Function(m) m.Text).ToArray())
            ' No entry of MenuItem1 or MenuItem16 may have an empty caption, and a separator's "-"
            ' passes this check.
            Assert.All(Principal.MenuItem1.MenuItems.Cast(Of MenuItem)().Concat(Principal.MenuItem16.MenuItems.Cast(Of MenuItem)()), Sub(m) Assert.NotEqual("", m.Text))
            Assert.Equal("Sistema de Precio Único", Principal.Text)
        End Using
    End Sub

    <Fact>
    Public Sub HelpDialogAnswersOkAndCancel()
        NuevaCarpeta(False)
        Using Principal As New Formulario1
            ' Kept outside the step so that its DialogResult can be read after the dialog closes.
            Dim Ayuda As Dialog1 = Nothing
            Hacer(Sub() Principal.MenuItem17.PerformClick(), Sub(f)
                                                                   Ayuda = f
                                                                   Assert.Contains("Exportar", Ayuda.RichTextBox1.Text)
                                                                   Ayuda.OK_Button.PerformClick()
                                                               End Sub)
            Assert.Equal(DialogResult.OK, Ayuda.DialogResult)
            Hacer(Sub() Principal.MenuItem17.PerformClick(), Sub(f) DirectCast(f, Dialog1).Cancel_Button.PerformClick())
            ' Ayuda was set during the first opening, so this check holds only if the second
            ' opening shows the same Dialog1 instance.
            Assert.Equal(DialogResult.Cancel, Ayuda.DialogResult)
        End Using
    End Sub

    <Fact>
    Public Sub AboutBoxShowsTheAssemblyInfo()
        Using Principal As New Formulario1
            ' Clicked without Hacer, so the about box must open non-modally or this call would
            ' block.
            Principal.MenuItem27.PerformClick()
            Dim Acerca As AboutBox1 = Application.OpenForms.OfType(Of AboutBox1)().Single()
            Dim Info As New ApplicationServices.AssemblyInfo(GetType(Formulario1).Assembly)
            Assert.Equal("Sistema de Precio Único", Info.Title)
            ' The about box uses the English words "About" and "Version", while the splash screen
            ' writes "Versión".
            Assert.Equal("About " & Info.Title, Acerca.Text)
            Assert.Equal(Info.ProductName, Acerca.LabelProductName.Text)
            Assert.Equal("Version " & Info.Version.ToString, Acerca.LabelVersion.Text)
            Assert.Equal(Info.Copyright, Acerca.LabelCopyright.Text)
            Assert.Equal(Info.CompanyName, Acerca.LabelCompanyName.Text)
            Assert.Equal(Info.Description, Acerca.TextBoxDescription.Text)
            Acerca.OKButton.PerformClick()
            Assert.Empty(Application.OpenForms.OfType(Of AboutBox1)())
        End Using
    End Sub

    <Fact>
    Public Sub SplashScreenShowsTitleVersionCopyrightAndClosesOnClick()
        Dim Info As New ApplicationServices.AssemblyInfo(GetType(Formulario1).Assembly)
        Using Principal As New Formulario1
            Hacer(Sub() Principal.MenuItem14.PerformClick(),
                  Sub(f)
                      Dim Presentacion As SplashScreen1 = f
                      Assert.Equal(Info.Title, Presentacion.ApplicationTitle.Text)
                      Assert.Equal("Versión " & Info.Version.ToString, Presentacion.Version.Text)
                      Assert.Equal(Info.Copyright, Presentacion.Copyright.Text)
                      ' Control.OnClick is protected, so it is called through reflection to raise
                      ' the Click event as a user's click would.
                      GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Presentacion, {EventArgs.Empty})
                      ' The Click handler closes the form, so it is no longer visible.
                      Assert.False(Presentacion.Visible)
                  End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub SalirClosesTheProgramsWindows()
        ' Shown non-modally and outside Using, so Salir is what has to close it, together with the
        ' about box opened next.
        Dim Principal As New Formulario1
        Principal.Show()
        Principal.MenuItem27.PerformClick()
        Principal.MenuItem4.PerformClick()
        ' DoEvents lets the pending close messages run before the visible forms are counted.
        Application.DoEvents()
        Assert.Empty(Application.OpenForms.OfType(Of Form)().Where(Function(f) f.Visible))
    End Sub

End Class
