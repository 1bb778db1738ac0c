Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' The import and export of clients and documents on the demo database (BaseDemo): the files are written
''' and read by the SQL Server stand-in in the folders bcp\output and bcp\input of drive c:, /bcp here.
''' </summary>
Public Class ImportarExportarTests

    Private Shared Function Formulario(ByVal bd As BaseDemo, ByVal nombre As String) As Form
        ' Both drive letters are set before Show, so the forms build their paths on drive c. The
        ' import message checked further down names c:\bcp\input\.
        Dim form = CType(bd.Formulario(nombre), Form)
        bd.Variable("uni_export") = "c"
        bd.Variable("uni_import") = "c"
        form.Show()
        Return form
    End Function

    Private Shared Function Llamar(ByVal form As Form, ByVal metodo As String, ByVal ParamArray args() As Object) As Object
        ' With no extra arguments it passes Nothing, as Invoke expects for a method without
        ' parameters.
        Return form.GetType().GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(form, If(args.Length = 0, Nothing, args))
    End Function

    Private Shared Function Valor(ByVal bd As BaseDemo, ByVal sql As String) As Long
        Using cn As New SqlClient.SqlConnection(bd.StrCon)
            cn.Open()
            ' Convert.ToInt64 throws on a DBNull result, such as a SUM over no rows.
            Return Convert.ToInt64(New SqlClient.SqlCommand(sql, cn).ExecuteScalar())
        End Using
    End Function

    ''' <summary>Copies the newest exported file of the prefix to the import folder under a name of its own.</summary>
    Private Shared Function AlaEntrada(ByVal prefijo As String) As String
        ' Last throws when no exported file has this prefix. The copy gets a GUID name, so it
        ' never collides with a file from an earlier run. The bare name is returned because the
        ' import form adds its own folder.
        Dim origen = New DirectoryInfo("/bcp/output").GetFiles(prefijo & "*.txt").OrderBy(Function(f) f.LastWriteTimeUtc).Last()
        Dim nombre = prefijo & Guid.NewGuid().ToString("N") & ".txt"
        Directory.CreateDirectory("/bcp/input")
        origen.CopyTo("/bcp/input/" & nombre)
        Return nombre
    End Function

    <Fact>
    Public Sub Clientes_ExportadosSeImportanEnUnaBaseVacia()
        Using bd As New BaseDemo()
            Dim exportar = Formulario(bd, "FrmExportar_Cli")
            Assert.True(CBool(Llamar(exportar, "Exportar")))
            ' Split gives one more piece than there are matches. Four copies give five pieces, so
            ' four tables were exported.
            Assert.Equal(4, Split(exportar.Controls("TxtMensajes").Text, "rows copied.").Length - 1)
            Dim sucursales = New DirectoryInfo("/bcp/output").GetFiles("Clientes_SUC_*.txt").OrderBy(Function(f) f.LastWriteTimeUtc).Last()
            Assert.Contains("77111222;2;SUCURSAL CENTRO", File.ReadAllText(sucursales.FullName))
            Dim archivo = AlaEntrada("Clientes_CC_")

            ' Both counts are taken before the delete. The import reports every client in the file
            ' but inserts only those with pais = 1.
            Dim todos = Valor(bd, "SELECT COUNT(*) FROM conCtacte"), nacionales = Valor(bd, "SELECT COUNT(*) FROM conCtacte WHERE pais = 1")
            bd.Ejecutar("DELETE FROM conCtacte")
            Dim importar = Formulario(bd, "FrmImportar_Cli")
            importar.Controls("TxtArchivo").Text = archivo
            Assert.True(CBool(Llamar(importar, "Importar")))
            Assert.Contains(todos & " clientes en el archivo, " & nacionales & " importados", importar.Controls("TxtMensajes").Text)
            Assert.Equal(1L, Valor(bd, "SELECT COUNT(*) FROM conCtacte WHERE rutcte = 77111222 AND nomcte = 'FERRETERIA LOS ANDES LTDA' AND digcte = '6' AND comcte = 13101 AND loging = 'IMPORTACION'"))
            Assert.Equal(nacionales, Valor(bd, "SELECT COUNT(*) FROM conCtacte"))
            ' A successful import moves the file from the input folder to the backup folder.
            Assert.True(File.Exists("/bcp/backup/" & archivo))
            Assert.False(File.Exists("/bcp/input/" & archivo))
        End Using
    End Sub

    <Fact>
    Public Sub Clientes_ImportaSoloElTipoElegidoSinPisarNiArchivoFaltante()
        Using bd As New BaseDemo()
            Assert.True(CBool(Llamar(Formulario(bd, "FrmExportar_Cli"), "Exportar")))
            Dim archivo = AlaEntrada("Clientes_CC_")
            bd.Ejecutar("UPDATE conCtacte SET nomcte = 'CAMBIADO' WHERE rutcte = 77111222")
            bd.Ejecutar("DELETE FROM conCtacte WHERE rutcte = 96555444")
            Dim importar = Formulario(bd, "FrmImportar_Cli")
            importar.Controls("TxtArchivo").Text = archivo

            ' the file holds national clients only: none comes in as export clients; as national ones only
            ' the missing 96555444, and 77111222 keeps its name
            CType(importar.Controls("CmbTipo"), ComboBox).SelectedIndex = 1
            Llamar(importar, "Importar")
            Assert.Contains("clientes en el archivo, 0 importados", importar.Controls("TxtMensajes").Text)
            ' The file is moved back so it can be imported a second time. At index 0 only the
            ' deleted client comes back, and the existing row keeps its changed name.
            File.Move("/bcp/backup/" & archivo, "/bcp/input/" & archivo)
            CType(importar.Controls("CmbTipo"), ComboBox).SelectedIndex = 0
            Llamar(importar, "Importar")
            Assert.Contains("clientes en el archivo, 1 importados", importar.Controls("TxtMensajes").Text)
            Assert.Equal(1L, Valor(bd, "SELECT COUNT(*) FROM conCtacte WHERE rutcte = 96555444"))
            Assert.Equal(1L, Valor(bd, "SELECT COUNT(*) FROM conCtacte WHERE rutcte = 77111222 AND nomcte = 'CAMBIADO'"))

            ' a file that is not there: the procedure says so and nothing is moved
            Llamar(importar, "Importar")
            Assert.Contains("No se pudo leer el archivo c:\bcp\input\" & archivo, importar.Controls("TxtMensajes").Text)
            Assert.DoesNotContain("movido", importar.Controls("TxtMensajes").Text)
            ' A blank name is stopped at the button. Contestando returns the text of the message
            ' it answered.
            importar.Controls("TxtArchivo").Text = " "
            Assert.Contains("Ingrese el nombre del archivo", EstacionamientoTests.Contestando(Sub() CType(importar.Controls("BtnImportar"), Button).PerformClick()))
        End Using
    End Sub

    <Fact>
    Public Sub Documentos_ExportadoPorNumeroSeImportaDeNuevo()
        Using bd As New BaseDemo()
            Dim exportar = Formulario(bd, "FrmExportar_Doc")
            ' Index 1 exports by number range. Both ends are set to 1001 through late-bound Value
            ' setters.
            CType(exportar.Controls("CmbCual"), ComboBox).SelectedIndex = 1
            CallByName(exportar.Controls("IntDesde"), "Value", CallType.Set, 1001)
            CallByName(exportar.Controls("IntHasta"), "Value", CallType.Set, 1001)
            Assert.True(CBool(Llamar(exportar, "Exportar")))
            ' One header row and two detail rows are copied, in that order.
            Assert.Equal("Starting copy..." & vbCrLf & "1 rows copied." & vbCrLf & "Starting copy..." & vbCrLf & "2 rows copied." & vbCrLf, exportar.Controls("TxtMensajes").Text)
            Dim encabezados = AlaEntrada("Documentos_E_"), lineas = AlaEntrada("Documentos_D_")

            bd.Ejecutar("DELETE FROM venDetalle WHERE numinv = 1001")
            bd.Ejecutar("DELETE FROM venEncabezado WHERE numinv = 1001")
            Dim importar = Formulario(bd, "FrmImportar_Doc")
            importar.Controls("TxtArchivo").Text = encabezados
            Assert.True(CBool(Llamar(importar, "Importar")))
            ' Index 1 imports detail lines instead of headers.
            CType(importar.Controls("CmbTipo"), ComboBox).SelectedIndex = 1
            importar.Controls("TxtArchivo").Text = lineas
            Llamar(importar, "Importar")
            Assert.Contains("2 rows copied.", importar.Controls("TxtMensajes").Text)
            ' The header total and the sum of the line totals show the values came back unchanged.
            Assert.Equal(1L, Valor(bd, "SELECT COUNT(*) FROM venEncabezado WHERE numinv = 1001 AND rutcte = 77111222 AND total = 119000"))
            Assert.Equal(100000L, Valor(bd, "SELECT SUM(pretot) FROM venDetalle WHERE numinv = 1001"))

            ' the same lines again: each is reported and left as it is
            Llamar(importar, "Importar")
            ' Loading the same lines again copies 0 rows and reports error 2627, and the document
            ' still has exactly two lines.
            Assert.Contains("NativeError = 2627", importar.Controls("TxtMensajes").Text)
            Assert.Contains("0 rows copied.", importar.Controls("TxtMensajes").Text)
            Assert.Equal(2L, Valor(bd, "SELECT COUNT(*) FROM venDetalle WHERE numinv = 1001"))
        End Using
    End Sub

    <Fact>
    Public Sub Documentos_ExportaPorFechaSoloElRangoYRechazaUnRangoInvertido()
        Using bd As New BaseDemo()
            Dim exportar = Formulario(bd, "FrmExportar_Doc")
            Dim desde = CType(exportar.Controls("DtpDesde"), DateTimePicker), hasta = CType(exportar.Controls("DtpHasta"), DateTimePicker)
            desde.Value = Today.AddYears(-5)
            hasta.Value = Today.AddYears(-4)
            ' A range five to four years back exports no rows.
            Llamar(exportar, "Exportar")
            Assert.Contains("0 rows copied.", exportar.Controls("TxtMensajes").Text)
            hasta.Value = Today
            Llamar(exportar, "Exportar")
            ' The expected count uses the same range, stretched to the last second of today.
            Dim total = Valor(bd, "SELECT COUNT(*) FROM venEncabezado WHERE fecdoc BETWEEN '" & desde.Value.ToString("yyyy-MM-dd") & "' AND '" & Today.ToString("yyyy-MM-dd") & " 23:59:59'")
            Assert.StartsWith("Starting copy..." & vbCrLf & total & " rows copied.", exportar.Controls("TxtMensajes").Text)
            desde.Value = Today.AddDays(1)
            exportar.Controls("TxtMensajes").Text = ""
            ' A start later than the end is refused with a message. The cleared message box stays
            ' empty, so no export ran.
            Assert.Contains("mayor que su fin", EstacionamientoTests.Contestando(Sub() CType(exportar.Controls("BtnExportar"), Button).PerformClick()))
            Assert.Equal("", exportar.Controls("TxtMensajes").Text)
        End Using
    End Sub

    <Fact>
    Public Sub Clientes_GenerarArchivoEnviaElListadoAExcel()
        Using bd As New BaseDemo()
            Dim clientes = CType(bd.Formulario("FrmClientes"), Form)
            clientes.Show()
            ' The one-second margin lets the workbook written by the click pass the LastWriteTime
            ' filter. The empty answer means no message box was shown.
            Dim antes = Date.Now.AddSeconds(-1)
            Assert.Equal("", EstacionamientoTests.Contestando(Sub() Llamar(clientes, "ButtonItem2_Click_1", Nothing, EventArgs.Empty)))
            Dim libro = New DirectoryInfo(Path.GetTempPath()).GetFiles("Libro*.xlsx").Where(Function(f) f.LastWriteTime >= antes).OrderBy(Function(f) f.LastWriteTime).Last()
            Dim xml = PedidosTests.TextoLibro(libro.FullName)
            Assert.Contains("name=""Clientes""", xml)
            Assert.Contains("FERRETERIA LOS ANDES LTDA", xml)
        End Using
    End Sub
End Class
