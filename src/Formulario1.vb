' Main menu form that exports two tables of the Access database Prec_Unico.mdb to XML files,
' copies those files and the database to drives B: and D: through N:, and opens helper programs,
' documents and dialogs. The export handler calls CargarDataGrid_empresas, writes the shared ds
' field, then calls CargarDataGrid_precios and writes ds again. Each load replaces ds, so every
' set of writes must come right after the load whose table it should contain. Each load opens its
' own connection through Conectar and closes it through Desconectar. The copy handler reads the
' exported files and the database by relative name, so it relies on an earlier export run from the
' same current directory.
Imports System.Data.OleDb
Imports System.IO
Imports System.Drawing.Graphics
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Data

Public Class Formulario1

    ''' <summary>
    ''' Besides building the designer controls, the constructor routes every exception that a UI
    ''' handler lets escape to MostrarExcepcion.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        ' Mono only prints an exception that a form's Load or a menu's handler lets through, where
        ' Windows shows its message, such as that of a missing database; this shows it here too.
        RemoveHandler Application.ThreadException, AddressOf MostrarExcepcion
        ' MostrarExcepcion is Shared, so both AddressOf expressions make equal delegates and the
        ' RemoveHandler takes off any earlier registration. Building a second Formulario1
        ' therefore still yields one message box per escaped exception instead of two.
        AddHandler Application.ThreadException, AddressOf MostrarExcepcion

    End Sub

    ''' <summary>
    ''' Shows only the exception's Message text under the same caption the menu handlers use, so
    ''' escaped and caught errors look alike to the user.
    ''' </summary>
    Private Shared Sub MostrarExcepcion(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        MsgBox(e.Exception.Message, MsgBoxStyle.Exclamation, "Mensaje del Sistema:")
    End Sub

    ''' <summary>
    ''' Replaced by a new connection on every Conectar call and closed by Desconectar, so no
    ''' connection stays open between loads.
    ''' </summary>
    Dim Cnn As OleDbConnection
    ''' <summary>
    ''' Holds only the result of the latest load; MenuItem8_Click reads it right after each load,
    ''' before the next one replaces it.
    ''' </summary>
    Dim ds As DataSet
    ''' <summary>
    ''' Overwritten by each load with that load's query.
    ''' </summary>
    Dim Ssql As String
    Dim da As OleDbDataAdapter
    ''' <summary>
    ''' Holds only the file name, not a full connection string; Conectar adds the provider prefix.
    ''' </summary>
    Dim ConectionString As String
    Private WithEvents pdoc As New PrintPreviewControl

    ''' <summary>
    ''' Application.Exit closes every open form of the application, not only this one.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' The form is built before the Try, so an exception from its constructor is not caught here
    ''' and goes to MostrarExcepcion instead.
    ''' </summary>
    Private Sub MenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem3.Click
        Dim Frm As New AccesoaDatos
        Try
            Frm.StartPosition = FormStartPosition.CenterScreen
            Frm.ShowDialog()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Mensaje del Sistema:")
        End Try


    End Sub

    ''' <summary>
    ''' Like MenuItem3_Click but with no start position set, so the dialog opens where its own
    ''' settings place it.
    ''' </summary>
    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Dim Frm As New Empleados

        Try
            Frm.ShowDialog()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Mensaje del Sistema:")
        End Try

    End Sub
    Private Sub MenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click

        ' Reading the clock once gives all six parts the same instant; separate reads could
        ' straddle a second or midnight boundary and mix values. At 14:05:09 the time parts are
        ' "14", "05" and "09".
        Dim ahora As DateTime = DateTime.Now
        Dim dia As String = Format(ahora, "dd")
        Dim mes As String = Format(ahora, "MM")
        Dim anio As String = Format(ahora, "yyyy")
        Dim hora As String = Format(ahora, "HH")
        Dim minuto As String = Format(ahora, "mm")
        Dim segundo As String = Format(ahora, "ss")
        ' marca is 14 digits: dd(2) + MM(2) + yyyy(4) + HH(2) + mm(2) + ss(2). "HH" is the 24-hour
        ' clock, so afternoon hours appear as 12 to 23. The stamped file name is "290001" plus
        ' these 14 digits plus ".PMACSS".
        Dim marca As String = dia & mes & anio & hora & minuto & segundo

        ' This clears stamped exports only under the fixed c:\SistemaPrecioUnico tree, when it exists.
        ' The writes below use relative paths that resolve against the current directory, so old
        ' files are removed only when the two locations coincide.
        If My.Computer.FileSystem.DirectoryExists("c:\SistemaPrecioUnico") Then
            ' The search is recursive and matches only the .PMACSS extension, so the .xml and .xls
            ' copies are kept and overwritten later. This loop runs before the Try, so a delete
            ' that fails goes to MostrarExcepcion and nothing is exported.
            For Each t As String In My.Computer.FileSystem.GetFiles("c:\SistemaPrecioUnico", FileIO.SearchOption.SearchAllSubDirectories, "*.PMACSS")
                My.Computer.FileSystem.DeleteFile(t)
            Next
        End If



        ' All six writes use relative names, so the files land in the current directory, where
        ' MenuItem5_Click and MenuItem22_Click later look for them.
        Try
            'Carga_empresas
            CargarDataGrid_empresas()
            ' If Fill failed, ds is an empty new DataSet and an empty dataset document is still
            ' written. If Conectar threw, the Catch below shows its message and no files are written.
            ds.WriteXml("290001" & marca & ".PMACSS")
            ' The .xls file gets the same XML text as the .xml file, because WriteXml writes XML
            ' whatever the extension. Each write replaces an existing file of that name.
            ds.WriteXml("290001.xml")
            ds.WriteXml("290001.xls")

            'Carga_precios
            CargarDataGrid_precios()


            ds.WriteXml("290003" & marca & ".PMACSS")
            ds.WriteXml("290003.xml")
            ds.WriteXml("290003.xls")

            ' Reached only when both loads and all six writes finished without an exception; a
            ' Fill failure shows its own message earlier but still reaches this one.
            MsgBox("Carga Finalizada... Proceda a ingresar la unidad extraible para pasar la carga.")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Mensaje del Sistema:")
        End Try


    End Sub

    ''' <summary>
    ''' Tries twelve drives, B: and D: through N:, each in its own Try. A drive that is absent or
    ''' not ready makes GetFiles throw, that drive counts as a failure, and the next drive is still
    ''' tried. Every drive that succeeds shows its own success message, so two writable drives give
    ''' two messages.
    ''' </summary>
    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click

        ' Each drive block adds one to exactly one of these counters, so after all twelve blocks
        ' they always add up to twelve.
        Dim Vrifica_exito As Integer = 0
        Dim Vrifica_noexito As Integer = 0
        MsgBox("Recuerda que debes insertar una unidad extraible en su computadora para poder completar el proceso de generación de información. Presiona 'Aceptar' para continuar...")

        'PROCESO PARA LA UNIDAD B
        Try

            ' This deletes, at the drive's root only, the .xml copies that an earlier run left there.
            ' The .xls and .mdb loops below do the same for their copies.
            For Each t As String In My.Computer.FileSystem.GetFiles("B:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xml", "290003.xml")
                My.Computer.FileSystem.DeleteFile(t)
            Next
            For Each v As String In My.Computer.FileSystem.GetFiles("B:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xls", "290003.xls")
                My.Computer.FileSystem.DeleteFile(v)
            Next
            ' The database is copied from the current directory, the same relative location that
            ' Conectar opens.
            For Each X8 As String In My.Computer.FileSystem.GetFiles("B:\", FileIO.SearchOption.SearchTopLevelOnly, "Prec_Unico.mdb")
                My.Computer.FileSystem.DeleteFile(X8)
            Next

            ' CopyFile without the overwrite argument throws when the target exists, which is why
            ' the deletes above must come first for a repeated run. A missing source, for example
            ' when no export has been run, throws here after the old copies were already deleted,
            ' and the drive counts as a failure.
            My.Computer.FileSystem.CopyFile("290001.xml", "B:\290001.xml")
            My.Computer.FileSystem.CopyFile("290003.xml", "B:\290003.xml")
            My.Computer.FileSystem.CopyFile("290001.xls", "B:\290001.xls")
            My.Computer.FileSystem.CopyFile("290003.xls", "B:\290003.xls")
            My.Computer.FileSystem.CopyFile("Prec_Unico.mdb", "B:\Prec_Unico.mdb")
            ' Shown once per drive that got all five files. The timestamped .PMACSS files are not
            ' among those copied.
            MsgBox("Copia Finalizada... El proceso se dio con exito. Revise su unidad extraible en la cual deben aparecer 5 archivos de extension .xml, .xls y .mbd")

            Vrifica_exito = Vrifica_exito + 1

        Catch
            ' The bare Catch swallows every exception, whether the drive is missing, full or a
            ' file is locked, so the cause is never shown.
            Vrifica_noexito = Vrifica_noexito + 1
        End Try

        'PROCESO PARA LA UNIDAD D

        Try

            ' D: repeats the B: steps exactly. C: is not among the twelve targets.
            For Each t1 As String In My.Computer.FileSystem.GetFiles("D:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xml", "290003.xml")
                My.Computer.FileSystem.DeleteFile(t1)
            Next
            For Each v1 As String In My.Computer.FileSystem.GetFiles("D:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xls", "290003.xls")
                My.Computer.FileSystem.DeleteFile(v1)
            Next
            For Each X9 As String In My.Computer.FileSystem.GetFiles("D:\", FileIO.SearchOption.SearchTopLevelOnly, "Prec_Unico.mdb")
                My.Computer.FileSystem.DeleteFile(X9)
            Next

            My.Computer.FileSystem.CopyFile("290001.xml", "D:\290001.xml")
            My.Computer.FileSystem.CopyFile("290003.xml", "D:\290003.xml")
            My.Computer.FileSystem.CopyFile("290001.xls", "D:\290001.xls")
            My.Computer.FileSystem.CopyFile("290003.xls", "D:\290003.xls")
            My.Computer.FileSystem.CopyFile("Prec_Unico.mdb", "D:\Prec_Unico.mdb")
            MsgBox("Copia Finalizada... El proceso se dio con exito. Revise su unidad extraible en la cual deben aparecer 5 archivos de extension .xml, .xls y .mbd")

            Vrifica_exito = Vrifica_exito + 1

        Catch
            Vrifica_noexito = Vrifica_noexito + 1
        End Try

        'PROCESO PARA LA UNIDAD E
        Try

            ' E: through N: repeat the same delete-then-copy steps, with only the drive letter
            ' changed.
            For Each t2 As String In My.Computer.FileSystem.GetFiles("E:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xml", "290003.xml")
                My.Computer.FileSystem.DeleteFile(t2)
            Next
            For Each v2 As String In My.Computer.FileSystem.GetFiles("E:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xls", "290003.xls")
                My.Computer.FileSystem.DeleteFile(v2)
            Next
            For Each X2 As String In My.Computer.FileSystem.GetFiles("E:\", FileIO.SearchOption.SearchTopLevelOnly, "Prec_Unico.mdb")
                My.Computer.FileSystem.DeleteFile(X2)
            Next

            My.Computer.FileSystem.CopyFile("290001.xml", "E:\290001.xml")
            My.Computer.FileSystem.CopyFile("290003.xml", "E:\290003.xml")
            My.Computer.FileSystem.CopyFile("290001.xls", "E:\290001.xls")
            My.Computer.FileSystem.CopyFile("290003.xls", "E:\290003.xls")
            My.Computer.FileSystem.CopyFile("Prec_Unico.mdb", "E:\Prec_Unico.mdb")
            MsgBox("Copia Finalizada... El proceso se dio con exito. Revise su unidad extraible en la cual deben aparecer 5 archivos de extension .xml, .xls y .mbd")

            Vrifica_exito = Vrifica_exito + 1

        Catch
            Vrifica_noexito = Vrifica_noexito + 1
        End Try

        'PROCESO PARA LA UNIDAD F
        Try

            For Each t3 As String In My.Computer.FileSystem.GetFiles("F:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xml", "290003.xml")
                My.Computer.FileSystem.DeleteFile(t3)
            Next
            For Each v3 As String In My.Computer.FileSystem.GetFiles("F:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xls", "290003.xls")
                My.Computer.FileSystem.DeleteFile(v3)
            Next
            For Each X3 As String In My.Computer.FileSystem.GetFiles("F:\", FileIO.SearchOption.SearchTopLevelOnly, "Prec_Unico.mdb")
                My.Computer.FileSystem.DeleteFile(X3)
            Next

            My.Computer.FileSystem.CopyFile("290001.xml", "F:\290001.xml")
            My.Computer.FileSystem.CopyFile("290003.xml", "F:\290003.xml")
            My.Computer.FileSystem.CopyFile("290001.xls", "F:\290001.xls")
            My.Computer.FileSystem.CopyFile("290003.xls", "F:\290003.xls")
            My.Computer.FileSystem.CopyFile("Prec_Unico.mdb", "F:\Prec_Unico.mdb")
            MsgBox("Copia Finalizada... El proceso se dio con exito. Revise su unidad extraible en la cual deben aparecer 5 archivos de extension .xml, .xls y .mbd")

            Vrifica_exito = Vrifica_exito + 1

        Catch
            Vrifica_noexito = Vrifica_noexito + 1
        End Try

        'PROCESO PARA LA UNIDAD G
        Try

            ' G: follows the same order: deletes first, then the five copies, then the success
            ' count.
            For Each t4 As String In My.Computer.FileSystem.GetFiles("G:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xml", "290003.xml")
                My.Computer.FileSystem.DeleteFile(t4)
            Next
            For Each v4 As String In My.Computer.FileSystem.GetFiles("G:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xls", "290003.xls")
                My.Computer.FileSystem.DeleteFile(v4)
            Next
            For Each X4 As String In My.Computer.FileSystem.GetFiles("G:\", FileIO.SearchOption.SearchTopLevelOnly, "Prec_Unico.mdb")
                My.Computer.FileSystem.DeleteFile(X4)
            Next

            My.Computer.FileSystem.CopyFile("290001.xml", "G:\290001.xml")
            My.Computer.FileSystem.CopyFile("290003.xml", "G:\290003.xml")
            My.Computer.FileSystem.CopyFile("290001.xls", "G:\290001.xls")
            My.Computer.FileSystem.CopyFile("290003.xls", "G:\290003.xls")
            My.Computer.FileSystem.CopyFile("Prec_Unico.mdb", "G:\Prec_Unico.mdb")
            MsgBox("Copia Finalizada... El proceso se dio con exito. Revise su unidad extraible en la cual deben aparecer 5 archivos de extension .xml, .xls y .mbd")

            Vrifica_exito = Vrifica_exito + 1

        Catch
            Vrifica_noexito = Vrifica_noexito + 1
        End Try

        'PROCESO PARA LA UNIDAD H
        Try

            For Each t5 As String In My.Computer.FileSystem.GetFiles("H:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xml", "290003.xml")
                My.Computer.FileSystem.DeleteFile(t5)
            Next
            For Each v5 As String In My.Computer.FileSystem.GetFiles("H:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xls", "290003.xls")
                My.Computer.FileSystem.DeleteFile(v5)
            Next
            For Each X5 As String In My.Computer.FileSystem.GetFiles("H:\", FileIO.SearchOption.SearchTopLevelOnly, "Prec_Unico.mdb")
                My.Computer.FileSystem.DeleteFile(X5)
            Next

            My.Computer.FileSystem.CopyFile("290001.xml", "H:\290001.xml")
            My.Computer.FileSystem.CopyFile("290003.xml", "H:\290003.xml")
            My.Computer.FileSystem.CopyFile("290001.xls", "H:\290001.xls")
            My.Computer.FileSystem.CopyFile("290003.xls", "H:\290003.xls")
            My.Computer.FileSystem.CopyFile("Prec_Unico.mdb", "H:\Prec_Unico.mdb")
            MsgBox("Copia Finalizada... El proceso se dio con exito. Revise su unidad extraible en la cual deben aparecer 5 archivos de extension .xml, .xls y .mbd")

            Vrifica_exito = Vrifica_exito + 1

        Catch
            Vrifica_noexito = Vrifica_noexito + 1
        End Try

        'PROCESO PARA LA UNIDAD I
        Try

            ' I: follows the same steps; a failure partway leaves the files copied before it on
            ' the drive.
            For Each t6 As String In My.Computer.FileSystem.GetFiles("I:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xml", "290003.xml")
                My.Computer.FileSystem.DeleteFile(t6)
            Next
            For Each v6 As String In My.Computer.FileSystem.GetFiles("I:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xls", "290003.xls")
                My.Computer.FileSystem.DeleteFile(v6)
            Next
            For Each X6 As String In My.Computer.FileSystem.GetFiles("I:\", FileIO.SearchOption.SearchTopLevelOnly, "Prec_Unico.mdb")
                My.Computer.FileSystem.DeleteFile(X6)
            Next

            My.Computer.FileSystem.CopyFile("290001.xml", "I:\290001.xml")
            My.Computer.FileSystem.CopyFile("290003.xml", "I:\290003.xml")
            My.Computer.FileSystem.CopyFile("290001.xls", "I:\290001.xls")
            My.Computer.FileSystem.CopyFile("290003.xls", "I:\290003.xls")
            My.Computer.FileSystem.CopyFile("Prec_Unico.mdb", "I:\Prec_Unico.mdb")
            MsgBox("Copia Finalizada... El proceso se dio con exito. Revise su unidad extraible en la cual deben aparecer 5 archivos de extension .xml, .xls y .mbd")

            Vrifica_exito = Vrifica_exito + 1

        Catch
            Vrifica_noexito = Vrifica_noexito + 1
        End Try

        'PROCESO PARA LA UNIDAD J
        Try

            For Each t7 As String In My.Computer.FileSystem.GetFiles("J:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xml", "290003.xml")
                My.Computer.FileSystem.DeleteFile(t7)
            Next
            For Each v7 As String In My.Computer.FileSystem.GetFiles("J:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xls", "290003.xls")
                My.Computer.FileSystem.DeleteFile(v7)
            Next
            For Each X7 As String In My.Computer.FileSystem.GetFiles("J:\", FileIO.SearchOption.SearchTopLevelOnly, "Prec_Unico.mdb")
                My.Computer.FileSystem.DeleteFile(X7)
            Next

            My.Computer.FileSystem.CopyFile("290001.xml", "J:\290001.xml")
            My.Computer.FileSystem.CopyFile("290003.xml", "J:\290003.xml")
            My.Computer.FileSystem.CopyFile("290001.xls", "J:\290001.xls")
            My.Computer.FileSystem.CopyFile("290003.xls", "J:\290003.xls")
            My.Computer.FileSystem.CopyFile("Prec_Unico.mdb", "J:\Prec_Unico.mdb")
            MsgBox("Copia Finalizada... El proceso se dio con exito. Revise su unidad extraible en la cual deben aparecer 5 archivos de extension .xml, .xls y .mbd")

            Vrifica_exito = Vrifica_exito + 1

        Catch
            Vrifica_noexito = Vrifica_noexito + 1
        End Try

        'PROCESO PARA LA UNIDAD K
        Try

            ' K: follows the same steps as B:.
            For Each t8 As String In My.Computer.FileSystem.GetFiles("K:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xml", "290003.xml")
                My.Computer.FileSystem.DeleteFile(t8)
            Next
            For Each v8 As String In My.Computer.FileSystem.GetFiles("K:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xls", "290003.xls")
                My.Computer.FileSystem.DeleteFile(v8)
            Next
            For Each X8 As String In My.Computer.FileSystem.GetFiles("K:\", FileIO.SearchOption.SearchTopLevelOnly, "Prec_Unico.mdb")
                My.Computer.FileSystem.DeleteFile(X8)
            Next

            My.Computer.FileSystem.CopyFile("290001.xml", "K:\290001.xml")
            My.Computer.FileSystem.CopyFile("290003.xml", "K:\290003.xml")
            My.Computer.FileSystem.CopyFile("290001.xls", "K:\290001.xls")
            My.Computer.FileSystem.CopyFile("290003.xls", "K:\290003.xls")
            My.Computer.FileSystem.CopyFile("Prec_Unico.mdb", "K:\Prec_Unico.mdb")
            MsgBox("Copia Finalizada... El proceso se dio con exito. Revise su unidad extraible en la cual deben aparecer 5 archivos de extension .xml, .xls y .mbd")

            Vrifica_exito = Vrifica_exito + 1

        Catch
            Vrifica_noexito = Vrifica_noexito + 1
        End Try
        'PROCESO PARA LA UNIDAD L
        Try

            For Each t9 As String In My.Computer.FileSystem.GetFiles("L:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xml", "290003.xml")
                My.Computer.FileSystem.DeleteFile(t9)
            Next
            For Each v9 As String In My.Computer.FileSystem.GetFiles("L:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xls", "290003.xls")
                My.Computer.FileSystem.DeleteFile(v9)
            Next
            For Each X9 As String In My.Computer.FileSystem.GetFiles("L:\", FileIO.SearchOption.SearchTopLevelOnly, "Prec_Unico.mdb")
                My.Computer.FileSystem.DeleteFile(X9)
            Next

            My.Computer.FileSystem.CopyFile("290001.xml", "L:\290001.xml")
            My.Computer.FileSystem.CopyFile("290003.xml", "L:\290003.xml")
            My.Computer.FileSystem.CopyFile("290001.xls", "L:\290001.xls")
            My.Computer.FileSystem.CopyFile("290003.xls", "L:\290003.xls")
            My.Computer.FileSystem.CopyFile("Prec_Unico.mdb", "L:\Prec_Unico.mdb")
            MsgBox("Copia Finalizada... El proceso se dio con exito. Revise su unidad extraible en la cual deben aparecer 5 archivos de extension .xml, .xls y .mbd")

            Vrifica_exito = Vrifica_exito + 1

        Catch
            Vrifica_noexito = Vrifica_noexito + 1
        End Try

        'PROCESO PARA LA UNIDAD M
        Try

            ' M: follows the same steps as B:.
            For Each t12 As String In My.Computer.FileSystem.GetFiles("M:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xml", "290003.xml")
                My.Computer.FileSystem.DeleteFile(t12)
            Next
            For Each v12 As String In My.Computer.FileSystem.GetFiles("M:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xls", "290003.xls")
                My.Computer.FileSystem.DeleteFile(v12)
            Next
            For Each X12 As String In My.Computer.FileSystem.GetFiles("M:\", FileIO.SearchOption.SearchTopLevelOnly, "Prec_Unico.mdb")
                My.Computer.FileSystem.DeleteFile(X12)
            Next

            My.Computer.FileSystem.CopyFile("290001.xml", "M:\290001.xml")
            My.Computer.FileSystem.CopyFile("290003.xml", "M:\290003.xml")
            My.Computer.FileSystem.CopyFile("290001.xls", "M:\290001.xls")
            My.Computer.FileSystem.CopyFile("290003.xls", "M:\290003.xls")
            My.Computer.FileSystem.CopyFile("Prec_Unico.mdb", "M:\Prec_Unico.mdb")
            MsgBox("Copia Finalizada... El proceso se dio con exito. Revise su unidad extraible en la cual deben aparecer 5 archivos de extension .xml, .xls y .mbd")

            Vrifica_exito = Vrifica_exito + 1

        Catch
            Vrifica_noexito = Vrifica_noexito + 1
        End Try

        'PROCESO PARA LA UNIDAD N
        Try

            ' N: is the last drive tried before the summary check.
            For Each t10 As String In My.Computer.FileSystem.GetFiles("N:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xml", "290003.xml")
                My.Computer.FileSystem.DeleteFile(t10)
            Next
            For Each v10 As String In My.Computer.FileSystem.GetFiles("N:\", FileIO.SearchOption.SearchTopLevelOnly, "290001.xls", "290003.xls")
                My.Computer.FileSystem.DeleteFile(v10)
            Next
            For Each X10 As String In My.Computer.FileSystem.GetFiles("N:\", FileIO.SearchOption.SearchTopLevelOnly, "Prec_Unico.mdb")
                My.Computer.FileSystem.DeleteFile(X10)
            Next

            My.Computer.FileSystem.CopyFile("290001.xml", "N:\290001.xml")
            My.Computer.FileSystem.CopyFile("290003.xml", "N:\290003.xml")
            My.Computer.FileSystem.CopyFile("290001.xls", "N:\290001.xls")
            My.Computer.FileSystem.CopyFile("290003.xls", "N:\290003.xls")
            My.Computer.FileSystem.CopyFile("Prec_Unico.mdb", "N:\Prec_Unico.mdb")
            MsgBox("Copia Finalizada... El proceso se dio con exito. Revise su unidad extraible en la cual deben aparecer 5 archivos de extension .xml, .xls y .mbd")

            Vrifica_exito = Vrifica_exito + 1

        Catch
            Vrifica_noexito = Vrifica_noexito + 1
        End Try




        ' True only when every one of the twelve blocks failed; since the counters always add up
        ' to twelve, the second test alone decides it. One success anywhere suppresses this
        ' message.
        If Vrifica_exito = 0 And Vrifica_noexito = 12 Then
            MsgBox("No se ha detectado unidad extraible en su equipo o talvez se produjo algun error al cargar la informaciòn. Deberà realizar el movimiento de archivos de forma manual, los mismos se encuentran ubicados en el directorio c:\SistemaPrecioUnico, debe seleccionar los archivos con extensión XML, XLS y MDB.  En total son 5 archivos. Para mayor detalle pongase en contacto con Informática de la Direcciòn de Compras de la CyreTia...")
        End If


    End Sub
    ''' <summary>
    ''' Conectar runs before the Try, so its exception for a missing database reaches the caller's
    ''' Catch before ds is replaced. A Fill failure shows a message and leaves ds as a new, empty
    ''' DataSet, and the Finally closes the connection in both cases.
    ''' </summary>
    Sub CargarDataGrid_empresas()

        Conectar()
        ds = New DataSet()
        ' SELECT * makes the exported XML carry every column the table has, in table order.
        Ssql = "SELECT * FROM db_01_Empresas"
        da = New OleDbDataAdapter(Ssql, Cnn)

        Try
            ' The name passed to Fill becomes the DataTable's name, which WriteXml uses as the
            ' element name of each row.
            da.Fill(ds, "db_01_Empresas")

        Catch ex As Exception
            MsgBox("El archivo de riesgos no tiene registro, presione ENTER para continuar", MsgBoxStyle.Critical, "Estado de la base de datos")
        Finally
            Desconectar()

        End Try

    End Sub
    ''' <summary>
    ''' Same steps as CargarDataGrid_empresas, for the prices table.
    ''' </summary>
    Sub CargarDataGrid_precios()

        Conectar()
        ds = New DataSet()
        ' ORDER BY Renglon fixes the row order in the exported XML; without it the order is
        ' whatever the Jet engine returns.
        Ssql = "SELECT * FROM db_04_Datos_precios ORDER BY Renglon"
        da = New OleDbDataAdapter(Ssql, Cnn)

        Try
            da.Fill(ds, "db_04_Datos_precios")

        Catch ex As Exception
            MsgBox("El archivo de riesgos no tiene registro, presione ENTER para continuar", MsgBoxStyle.Critical, "Estado de la base de datos")
        Finally
            Desconectar()

        End Try

    End Sub
    ''' <summary>
    ''' Builds a new connection on every call with the Jet 4.0 OLE DB provider. The relative Data
    ''' Source resolves against the current directory when the connection opens.
    ''' </summary>
    Sub Conectar()

        ConectionString = "Prec_Unico.mdb"
        Cnn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & ConectionString)
        Try
            Cnn.Open()
        Catch ex As Exception
            ' Any failure to open, not only a missing file, is replaced by this one message; the
            ' original exception's text is not kept.
            Throw New Exception("No existe una Base de Datos en la raiz Llamada Prec_Unico.mdb, debe instalar el programa nuevamente.")
        End Try

    End Sub
    ''' <summary>
    ''' Expects Cnn to hold a connection. Both loads call it only from a Finally that is reached
    ''' after Conectar has already succeeded.
    ''' </summary>
    Sub Desconectar()
        Cnn.Close()
    End Sub
    ''' <summary>
    ''' Tries four calculator locations in order. Shell throws when the file does not exist, so each
    ''' empty Catch lets the next location be tried.
    ''' </summary>
    Private Sub MenuItem20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem20.Click
        ' RES becomes 1 once a location has started the calculator.
        Dim RES As Integer = 0

        Try
            Shell("C:\Windows\system32\calc.exe", AppWinStyle.NormalFocus)
            RES = 1
        Catch ex As Exception

        End Try

        If RES = 0 Then
            Try
                Shell("C:\WINNT\system32\calc.exe", AppWinStyle.NormalFocus)
                RES = 1
            Catch ex As Exception

            End Try
        End If

        If RES = 0 Then
            Try
                Shell("C:\Windows\calculator.exe", AppWinStyle.NormalFocus)
                RES = 1

            Catch ex As Exception

            End Try
        End If

        ' The last attempt does not set RES, since nothing reads it afterwards; only its failure
        ' shows the message.
        If RES = 0 Then
            Try
                Shell("C:\Windows\calc.exe", AppWinStyle.NormalFocus)

            Catch ex As Exception
                MsgBox("Lo sentimos, no existe la aplicación en su computadora.", MsgBoxStyle.Information)

            End Try
        End If



    End Sub

    ''' <summary>
    ''' Same fallback chain as MenuItem20_Click, for the text editor.
    ''' </summary>
    Private Sub MenuItem21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem21.Click
        Dim RES1 As Integer = 0
        Try
            Shell("C:\Windows\system32\notepad.exe", AppWinStyle.NormalFocus)
            RES1 = 1
        Catch ex As Exception
        End Try

        If RES1 = 0 Then
            Try
                Shell("C:\WINNT\system32\notepad.exe", AppWinStyle.NormalFocus)
                RES1 = 1
            Catch ex As Exception

            End Try
        End If

        If RES1 = 0 Then
            Try
                Shell("C:\Windows\notepad.exe", AppWinStyle.NormalFocus)
                RES1 = 1

            Catch ex As Exception

            End Try
        End If

        ' Only a failure of this final attempt shows the message; earlier failures are silent.
        If RES1 = 0 Then
            Try
                Shell("C:\Windows\notepad.exe", AppWinStyle.NormalFocus)

            Catch ex As Exception
                MsgBox("Lo sentimos, no existe la aplicación en su computadora.", MsgBoxStyle.Information)

            End Try
        End If


    End Sub

    ''' <summary>
    ''' Process.Start with a document name opens it with the program associated with its extension,
    ''' from the current directory. If the first file fails, the second is not tried and the message
    ''' covers both.
    ''' </summary>
    Private Sub MenuItem22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem22.Click
        Try
            System.Diagnostics.Process.Start("290001.xml")
            System.Diagnostics.Process.Start("290003.xml")


        Catch ex As Exception
            MsgBox("No existen archivos para verificar o no estan completos, debe realizar la exportación de los datos nuevamente.", MsgBoxStyle.Information)
        End Try
    End Sub

    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        ' SplashScreen1 is the project's default form instance, shown modally so the menu waits
        ' until it closes.
        SplashScreen1.ShowDialog()


    End Sub

    Private Sub Formulario1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        ' The form moves back to the center of the screen every time it loses focus, including
        ' when one of its own dialogs takes focus.
        Me.CenterToScreen()
    End Sub

    Private Sub MenuItem27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem27.Click
        ' Show on the default instance is modeless, and while that instance stays open a second
        ' click reuses it instead of opening a second window.
        AboutBox1.Show()
    End Sub

    Private Sub MenuItem28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem28.Click
        ' Same default-instance, modeless pattern as MenuItem27_Click.
        RepPrecioUnico.Show()
    End Sub

    Private Sub MenuItem17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem17.Click
        ' Modal, like the splash screen.
        Dialog1.ShowDialog()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        Dim Arch_ayuda As String

        ' An absolute path, unlike the relative paths of the exported files, so it works from any
        ' current directory.
        Arch_ayuda = "C:\SistemaPrecioUnico\RENGLONES.pdf"

        Try
            ' Opens the PDF with the program associated with .pdf; a missing file or a missing
            ' viewer both end in the message below.
            System.Diagnostics.Process.Start(Arch_ayuda)
        Catch
            MsgBox("Lo Sentimos, no se ha podido cargar el listado de los Renglones... Contacte a Informática de Compras. ")

        End Try

    End Sub

    Private Sub Formulario1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
