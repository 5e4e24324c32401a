''' <summary>
''' Checks the calculator entry of the main menu. With no program at the first path, the click shows
''' only one message. Once an executable script sits at that path in both slash forms, the click
''' shows no message and the script runs, which the test proves by waiting up to ten seconds for the
''' file the script touches.
''' </summary>
Public Class AccesoriosTests

    <Fact>
    Public Sub CalculatorRunsTheProgramAtTheFirstPathOrSaysThereIsNone()
        NuevaCarpeta(False)
        Using Principal As New Formulario1
            Hacer(Sub() Principal.MenuItem20.PerformClick())
            Assert.Equal({"Lo sentimos, no existe la aplicación en su computadora."}, Mensajes)

            ' A program at the first path, in the two forms in which Shell reads it here.
            Mensajes.Clear()
            Directory.CreateDirectory("C:/Windows/system32")
            For Each Ruta As String In {"C:\Windows\system32\calc.exe", "C:/Windows/system32/calc.exe"}
                File.WriteAllText(Ruta, "#!/bin/sh" & vbLf & "touch corrio" & vbLf)
                Process.Start("chmod", "+x """ & Ruta & """").WaitForExit()
            Next
            Hacer(Sub() Principal.MenuItem20.PerformClick())
        End Using
        Assert.Empty(Mensajes)
        Dim Espera As DateTime = DateTime.Now.AddSeconds(10)
        Do Until File.Exists("corrio") OrElse DateTime.Now > Espera
            Threading.Thread.Sleep(50)
        Loop
        Assert.True(File.Exists("corrio"))
    End Sub

End Class
