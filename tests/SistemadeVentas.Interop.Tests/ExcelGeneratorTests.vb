''' <summary>
''' Runs CreateExcelFromStoredProcedure end to end. It starts the SqlServer process on a free port
''' with the 01_Peldarex.sql script, and a timer accepts the save dialog. The written workbook is
''' then opened with ClosedXML to check its header and single data row. The server is killed and its
''' data folder removed whatever the outcome.
''' </summary>
Public Class ExcelGeneratorTests

    ''' <summary>
    ''' 020's export of a stored procedure, on the demo central database (020_SistemadeVentas/Database)
    ''' served by the SQL Server stand-in; the save dialog is answered as a user would. Its Finally
    ''' releases the Excel object, which must not fail on the stand-in's objects.
    ''' </summary>
    <Fact>
    Public Sub CreateExcelFromStoredProcedure_SavesTheRowsAndReleasesExcel()
        Dim raiz = Path.GetDirectoryName(New Uri(GetType(ExcelGeneratorTests).Assembly.CodeBase).LocalPath)
        ' Walks up from the test assembly's folder until the one holding stubs/SqlServer, the root
        ' that the other paths are built from.
        While Not Directory.Exists(Path.Combine(raiz, "stubs", "SqlServer"))
            raiz = Path.GetDirectoryName(raiz)
        End While
        Dim carpeta = Path.Combine(Path.GetTempPath(), "excel-tests-" & Guid.NewGuid().ToString("N"))
        ' Port 0 makes the system pick a free port. It is released at once so the server process
        ' can listen on it.
        Dim sonda As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        sonda.Start()
        Dim puerto = CType(sonda.LocalEndpoint, Net.IPEndPoint).Port
        sonda.Stop()
        Dim inicio As New Diagnostics.ProcessStartInfo("dotnet", """" & Path.Combine(raiz, "stubs", "SqlServer", "bin", "Debug", "SqlServer.dll") &
            """ --port " & puerto & " --data """ & carpeta & """ """ & Path.Combine(raiz, "020_SistemadeVentas", "Database", "01_Peldarex.sql") & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        Dim servidor = Diagnostics.Process.Start(inicio)
        Try
            ' The first line the server writes must announce that it is listening, so no
            ' connection is tried before it is ready.
            Assert.StartsWith("listening on", servidor.StandardOutput.ReadLine())
            Dim archivo = Path.Combine(carpeta, "sesiones.xlsx")
            Dim guardar As New Timer With {.Interval = 200}
            AddHandler guardar.Tick, Sub()
                                         For Each dialogo As Form In Application.OpenForms
                                             ' The first open form with an AcceptButton is taken
                                             ' as the save dialog. The timer stops before the
                                             ' click, so the dialog is accepted only once.
                                             If dialogo.AcceptButton IsNot Nothing Then
                                                 guardar.Stop()
                                                 dialogo.AcceptButton.PerformClick()
                                                 Exit For
                                             End If
                                         Next
                                     End Sub
            guardar.Start()

            ' The call blocks while its save dialog is modal. The dialog's message loop is what
            ' lets the timer's Tick run.
            Assert.True(ExcelGenerator.CreateExcelFromStoredProcedure(
                "Data Source=127.0.0.1," & puerto & ";Initial Catalog=PELDAREX;User ID=sa;Password=x", "sp_AutSistemasLeer",
                New List(Of SqlParameter) From {New SqlParameter("@tabla", "demo")}, archivo))

            Using libro As New ClosedXML.Excel.XLWorkbook(archivo)
                Dim hoja = libro.Worksheet(1)
                ' Row 1 holds the column names, row 2 the single demo row, and an empty row 3
                ' shows there is nothing after it.
                Assert.Equal({"rutempresa", "login", "76123456", "DEMO", ""},
                             {hoja.Cell(1, 1).GetString(), hoja.Cell(1, 2).GetString(), hoja.Cell(2, 1).GetString(), hoja.Cell(2, 2).GetString(), hoja.Cell(3, 1).GetString()})
            End Using
        Finally
            ' The server is waited for after Kill so that its files are released before the folder
            ' is deleted.
            servidor.Kill()
            servidor.WaitForExit()
            Directory.Delete(carpeta, True)
        End Try
    End Sub

End Class
