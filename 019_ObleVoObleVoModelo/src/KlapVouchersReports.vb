' Lists a terminal's recent sales in a grid, then prints the vouchers or annuls a sale for the
' rows picked there. The constructor stores the session values and fills the shared KlapConfig
' singleton, including a BaseUrl read from appsettings.json. It then builds one KlapClient from
' that configuration, and the sales and print handlers both use it. Annulment does not use that
' client: it reads the authorization codes from the Transaction_Callback table and passes them to
' a modal Klap form. The grid's column order is fixed once in InitializeDataGridView and every
' handler relies on it, reading the checkbox as cell 0 and the other cells by column name.
Imports ZalvoFen.Cliente
Imports ZalvoFen.Configuracion
Imports ZalvoFen.Utilidades
Imports ZalvoFen.Modelos.Responses

Public Class KlapVouchersReports
    ''' <summary>
    ''' Created only once, in the constructor, after KlapConfig.Instance has been filled, so it is
    ''' built from the BaseUrl and credentials already loaded. The print and sales handlers share
    ''' this instance.
    ''' </summary>
    Private _klapClient As KlapClient
    ''' <summary>
    ''' The connection string given by the caller. It goes into KlapConfig and the annulment form,
    ''' but ObtenerConnectionStringDesdeAppsettings does its own search and does not read it.
    ''' </summary>
    Private _strCon As String
    Private _token As String
    Private _supplierKey As String
    Private _origen As Integer
    ''' <summary>
    ''' Defaults to an empty string. The print and annulment handlers read this field, not
    ''' txtReportTerminal, so a terminal typed into the box only affects the sales query.
    ''' </summary>
    Private _idTerminal As String

    ''' <summary>
    ''' The order of steps matters. The shared configuration, including BaseUrl, is set first; the
    ''' client is built from it next; and the grid and text boxes are prepared last, once the fields
    ''' they display have been assigned.
    ''' </summary>
    Public Sub New(strCon As String, token As String, supplierKey As String, origen As Integer, Optional idTerminal As String = "")
        InitializeComponent()
        _strCon = strCon
        _token = token
        _supplierKey = supplierKey
        _origen = origen
        _idTerminal = idTerminal

        ' Configuración desde parámetros del constructor
        With KlapConfig.Instance
            ' KlapConfig.Instance is a process-wide singleton, so building a second form
            ' overwrites the values set by the first one.
            .ConnectionString = _strCon
            .Token = token
            .SupplierKey = _supplierKey
            ' KLAP usa BaseUrlQA para pruebas con verticalqa.mcdesaqa.cl
            ' BaseUrlProduction para mcdesa.cl (producción)
            .DefaultOrigin = _origen

            ' Cargar BaseUrl desde appsettings usando métodos estándar .NET
            LoadBaseUrlFromAppSettings()
        End With

        ' Runs after LoadBaseUrlFromAppSettings, so the client is created from a configuration
        ' whose BaseUrl has already been set from the file or the fallback default.
        _klapClient = New KlapClient(KlapConfig.Instance)

        ' Configurar ComboBoxes
        InitializeComboBoxes()

        ' Inicializar campos de entrada con valores pre-configurados
        InitializeInputFields()
    End Sub

    ''' <summary>
    ''' Carga el BaseUrl desde appsettings.json usando métodos estándar .NET
    ''' Selección según Environment: 0 = BaseUrlQA, otro = BaseUrlProduction
    ''' </summary>
    Private Sub LoadBaseUrlFromAppSettings()
        ' No exception leaves this method: any read or parse failure ends in the catch block,
        ' which applies the same default QA BaseUrl used when no file is found.
        Try
            ' Buscar appsettings.json en las rutas más probables
            Dim possiblePaths As New List(Of String) From {
                IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "appsettings.json"),
                IO.Path.Combine(Application.StartupPath, "appsettings.json"),
                "appsettings.json"
            }

            ' The first path that exists wins, even if that file lacks a KLAP section. The
            ' remaining candidates are not tried.
            Dim configPath As String = Nothing
            For Each path In possiblePaths
                If IO.File.Exists(path) Then
                    configPath = path
                    KlapLogger.LogInfo($"appsettings.json encontrado en: {configPath}")
                    Exit For
                End If
            Next

            ' With no file, only BaseUrl is set. KlapConfig.Instance.Environment keeps whatever
            ' value it already had.
            If String.IsNullOrEmpty(configPath) Then
                KlapLogger.LogWarning("No se encontró appsettings.json en las ubicaciones esperadas")
                ' Usar BaseUrl por defecto de KLAP
                KlapConfig.Instance.BaseUrl = "https://verticalqa.mcdesaqa.cl/sal/pos/integrators"
                KlapLogger.LogInfo("Usando BaseUrl por defecto: https://verticalqa.mcdesaqa.cl/sal/pos/integrators")
                Return
            End If

            ' Leer y parsear JSON manualmente (método estándar compatible con .NET Framework 4.6.1)
            Dim jsonContent As String = IO.File.ReadAllText(configPath)
            ' Malformed JSON throws here and is handled by the outer catch, which falls back to
            ' the default BaseUrl.
            Dim config = Newtonsoft.Json.Linq.JObject.Parse(jsonContent)

            ' Obtener configuración KLAP
            Dim klapSection = config("KLAP")
            If klapSection IsNot Nothing Then
                Dim apiSection = klapSection("API")
                If apiSection IsNot Nothing Then
                    ' Obtener Environment (0 = QA, 1 = Production)
                    Dim environment = apiSection("Environment")

                    ' Any value that is missing or not an integer leaves envValue at 0 and so
                    ' selects QA. For example, "1" gives 1 and "abc" gives 0.
                    Dim envValue As Integer = 0
                    If environment IsNot Nothing Then
                        Dim parsedValue As Integer
                        If Integer.TryParse(environment.ToString(), parsedValue) Then
                            envValue = parsedValue
                        End If
                    End If

                    ' Configurar Environment 
                    KlapConfig.Instance.Environment = envValue

                    ' Obtener BaseUrl según Environment
                    Dim baseUrl As String = Nothing
                    ' Only zero selects BaseUrlQA. Every other integer, such as 1, 2 or -1,
                    ' selects BaseUrlProduction.
                    If envValue = 0 Then
                        Dim baseUrlQA = apiSection("BaseUrlQA")
                        If baseUrlQA IsNot Nothing Then
                            baseUrl = baseUrlQA.ToString()
                        End If
                    Else
                        Dim baseUrlProduction = apiSection("BaseUrlProduction")
                        If baseUrlProduction IsNot Nothing Then
                            baseUrl = baseUrlProduction.ToString()
                        End If
                    End If

                    ' Establecer BaseUrl
                    If Not String.IsNullOrWhiteSpace(baseUrl) Then
                        ' If the chosen key is missing or blank, BaseUrl is not assigned at all
                        ' and keeps its earlier value. Unlike the no-file case, the default URL is
                        ' not applied here.
                        KlapConfig.Instance.BaseUrl = baseUrl
                        KlapLogger.LogInfo($"BaseUrl cargado correctamente: {baseUrl}")
                    Else
                        KlapLogger.LogWarning("No se encontró BaseUrl en appsettings.json")
                    End If
                Else
                    KlapLogger.LogWarning("Sección API no encontrada en appsettings.json")
                End If
            Else
                KlapLogger.LogWarning("Sección KLAP no encontrada en appsettings.json")
            End If

        Catch ex As Exception
            KlapLogger.LogWarning($"Error cargando appsettings.json: {ex.GetType().Name} - {ex.Message}")
            ' Fallback a BaseUrl por defecto
            Try
                ' This is the same default as the no-file branch. The inner Try keeps a failure in
                ' this assignment from escaping the constructor.
                KlapConfig.Instance.BaseUrl = "https://verticalqa.mcdesaqa.cl/sal/pos/integrators"
                KlapLogger.LogInfo("Fallback a BaseUrl por defecto")
            Catch inner As Exception
                KlapLogger.LogError("Error en fallback", inner)
            End Try
        End Try
    End Sub

    Private Sub InitializeComboBoxes()
        ' Configurar DataGridView
        InitializeDataGridView()
    End Sub

    ''' <summary>
    ''' Column positions are a contract with the handlers. The checkbox must stay at index 0 because
    ''' the selection filters read Cells(0). The order of the data columns must match the argument
    ''' order of dgvSales.Rows.Add in BtnGetSales_Click.
    ''' </summary>
    Private Sub InitializeDataGridView()
        ' Configurar DataGridView para mostrar ventas con checkbox
        dgvSales.Columns.Clear()
        ' Without the new-row line: Mono's DataGridView fails adding columns beside it with AllCells sizing
        dgvSales.AllowUserToAddRows = False

        ' Agregar columna de checkbox para selección
        Dim chkColumn As New DataGridViewCheckBoxColumn()
        chkColumn.Name = "Seleccionar"
        chkColumn.HeaderText = "✓"
        chkColumn.Width = 50
        dgvSales.Columns.Add(chkColumn)

        ' Agregar columnas de datos
        dgvSales.Columns.Add("IdTransaccion", "ID Transacción")
        dgvSales.Columns.Add("Terminal", "Terminal")
        dgvSales.Columns.Add("MetodoPago", "Método Pago")
        dgvSales.Columns.Add("Monto", "Monto")
        dgvSales.Columns.Add("Cuotas", "Cuotas")
        dgvSales.Columns.Add("Fecha", "Fecha")

        ' Permitir selección de checkbox
        dgvSales.ReadOnly = False
    End Sub

    ''' <summary>
    ''' Origen and SupplierKey are always locked to the constructor values. Terminal is locked only
    ''' when one was supplied, and otherwise stays editable for the sales query.
    ''' </summary>
    Private Sub InitializeInputFields()
        ' Pre-cargar campos con valores del constructor y hacerlos read-only
        Try
            ' Origen
            txtReportOrigen.Text = _origen.ToString()
            txtReportOrigen.ReadOnly = True

            ' SupplierKey
            txtReportSupplierKey.Text = _supplierKey
            txtReportSupplierKey.ReadOnly = True

            ' Terminal (solo si se proporciona en los parámetros del constructor)
            If Not String.IsNullOrWhiteSpace(_idTerminal) Then
                ' When _idTerminal is blank the box stays empty and editable. BtnGetSales_Click
                ' then requires the user to type a terminal.
                txtReportTerminal.Text = _idTerminal
                txtReportTerminal.ReadOnly = True
            End If

        Catch ex As Exception
            ' A failure here is written only to the debug output. The form still opens, with
            ' whatever fields were filled before the error.
            Debug.WriteLine($"Error inicializando campos de entrada: {ex.Message}")
        End Try
    End Sub

    ''' <summary>
    ''' Obtiene los datos de anulación desde la BD Transaction_Callback
    ''' Consulta: SELECT codigo_multicaja (CodeMc), codigo_autorizacion FROM Transaction_Callback
    ''' WHERE id_transaccion = @id_transaction AND estado = 1 ORDER BY fecha_callback DESC
    ''' </summary>
    ''' <param name="idTransactionMedicalAdmin">IdTransaction a buscar</param>
    ''' <returns>DatosAnulacion con codigo_multicaja y codigo_autorizacion</returns>
    Private Function ObtenerDatosAnulacionDeBD(idTransactionMedicalAdmin As String) As DatosAnulacion
        ' Every path returns a DatosAnulacion object, never Nothing. When there is no connection
        ' string, no matching row or an exception, both codes are left unset, and the caller
        ' treats blank values as incomplete data.
        Try
            Dim datos As New DatosAnulacion()

            ' Obtener ConnectionString desde appsettings.json
            Dim connectionString As String = ObtenerConnectionStringDesdeAppsettings()

            ' The connection string comes from the environment or appsettings.json, not from
            ' _strCon, so this check can fail even when the constructor received one.
            If String.IsNullOrWhiteSpace(connectionString) Then
                KlapLogger.LogWarning($"Connection string no configurado. No se obtienen datos de anulación para: {idTransactionMedicalAdmin}")
                Return datos
            End If

            ' The XML literal's Value is the raw SQL text, line breaks included. TOP 1 with ORDER
            ' BY fecha_callback DESC keeps only the newest row with estado = 1 when a transaction
            ' has several callbacks.
            Dim query As String = <![CDATA[
SELECT TOP 1
    [codigo_multicaja],
    [codigo_autorizacion]
FROM [dbo].[Transaction_Callback]
WHERE [id_transaccion] = @id_transaction
AND [estado] = 1
ORDER BY [fecha_callback] DESC
                ]]>.Value

            Using connection As New SqlClient.SqlConnection(connectionString)
                connection.Open()

                Using command As New SqlClient.SqlCommand(query, connection)
                    ' The ID is sent as a parameter rather than being joined into the SQL text.
                    ' AddWithValue infers the parameter type from the String argument.
                    command.Parameters.AddWithValue("@id_transaction", idTransactionMedicalAdmin)

                    Using reader As SqlClient.SqlDataReader = command.ExecuteReader()
                        ' At most one row can arrive because of TOP 1. A DBNull column becomes an
                        ' empty string, which the annulment handler reports as [VACÍO].
                        If reader.Read() Then
                            ' Obtener codigo_multicaja
                            datos.CodeMc = If(reader("codigo_multicaja") Is DBNull.Value,
                                             "",
                                             reader("codigo_multicaja").ToString())

                            ' Obtener codigo_autorizacion
                            datos.CodeAuthorization = If(reader("codigo_autorizacion") Is DBNull.Value,
                                                        "",
                                                        reader("codigo_autorizacion").ToString())

                            KlapLogger.LogInfo($"Datos de anulación obtenidos de BD: IdTransaction={idTransactionMedicalAdmin}, CodeMc={datos.CodeMc}")
                        Else
                            KlapLogger.LogWarning($"No se encontraron datos en Transaction_Callback para: {idTransactionMedicalAdmin}")
                        End If
                    End Using
                End Using
            End Using

            ' When no row is found, the object is still returned, holding whatever DatosAnulacion
            ' starts with.
            Return datos

        Catch ex As Exception
            KlapLogger.LogError($"Error obteniendo datos de anulación de BD: {ex.Message}", ex)
            ' A fresh, unfilled instance is returned so the caller can treat a database error the
            ' same way as a missing row.
            Return New DatosAnulacion()
        End Try
    End Function

    ''' <summary>
    ''' Obtiene la connection string desde appsettings.json
    ''' Orden: variables de entorno > múltiples rutas
    ''' </summary>
    Private Function ObtenerConnectionStringDesdeAppsettings() As String
        ' Search order is KLAP_CONNECTION_STRING, then appsettings.json under
        ' KLAP_APPSETTINGS_PATH, PELDAREX_CONFIG_PATH, this assembly's folder,
        ' Application.StartupPath, BaseDirectory and the current directory. A file with bad JSON
        ' or no KLAP.Database.ConnectionString is skipped and the search goes on.
        Try
            ' Opción 1: Variable de entorno
            Dim connectionStringFromEnv As String = Environment.GetEnvironmentVariable("KLAP_CONNECTION_STRING")
            ' A non-blank environment variable short-circuits the whole file search, so no
            ' appsettings.json is read at all.
            If Not String.IsNullOrWhiteSpace(connectionStringFromEnv) Then
                KlapLogger.LogInfo("Connection string cargado desde variable de entorno KLAP_CONNECTION_STRING")
                Return connectionStringFromEnv
            End If

            ' Opción 2: Buscar en múltiples rutas appsettings.json
            Dim possiblePaths As New List(Of String)()

            ' Variable de entorno para ruta custom
            Dim appsettingsPathFromEnv As String = Environment.GetEnvironmentVariable("KLAP_APPSETTINGS_PATH")
            ' Each custom folder is only prepended to the list, in the order the two variables are
            ' checked. A folder without the file is simply skipped by File.Exists.
            If Not String.IsNullOrWhiteSpace(appsettingsPathFromEnv) Then
                possiblePaths.Add(IO.Path.Combine(appsettingsPathFromEnv, "appsettings.json"))
            End If

            ' Variable de entorno para prioridad
            Dim configPathFromEnv As String = Environment.GetEnvironmentVariable("PELDAREX_CONFIG_PATH")
            If Not String.IsNullOrWhiteSpace(configPathFromEnv) Then
                possiblePaths.Add(IO.Path.Combine(configPathFromEnv, "appsettings.json"))
            End If

            ' Rutas estándar
            Dim currentAssembly As String = System.Reflection.Assembly.GetExecutingAssembly().Location
            Dim exeDirectory As String = IO.Path.GetDirectoryName(currentAssembly)

            possiblePaths.Add(IO.Path.Combine(exeDirectory, "appsettings.json"))
            possiblePaths.Add(IO.Path.Combine(Application.StartupPath, "appsettings.json"))
            possiblePaths.Add(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "appsettings.json"))
            possiblePaths.Add(IO.Path.Combine(IO.Directory.GetCurrentDirectory(), "appsettings.json"))

            ' Buscar el primer archivo existente
            For Each path In possiblePaths
                ' Here a file that exists is not enough to stop the search, unlike
                ' LoadBaseUrlFromAppSettings. Only a non-blank connection string returns.
                If IO.File.Exists(path) Then
                    Try
                        Dim jsonContent As String = IO.File.ReadAllText(path)
                        Dim jsonData As Newtonsoft.Json.Linq.JObject = Newtonsoft.Json.Linq.JObject.Parse(jsonContent)

                        ' SelectToken returns Nothing for a missing path, and ?. carries that
                        ' Nothing through instead of throwing. The IsNullOrWhiteSpace check then
                        ' skips the file.
                        Dim connectionString As String = jsonData.SelectToken("KLAP.Database.ConnectionString")?.ToString()

                        If Not String.IsNullOrWhiteSpace(connectionString) Then
                            KlapLogger.LogInfo($"Connection string cargado de: {path}")
                            Return connectionString
                        End If
                    Catch ex As Exception
                        KlapLogger.LogWarning($"Error parseando JSON en {path}: {ex.Message}")
                        Continue For
                    End Try
                End If
            Next

            ' Si no se encontró en ninguna ubicación
            KlapLogger.LogWarning("No se encontró connection string en appsettings.json")
            ' Nothing makes ObtenerDatosAnulacionDeBD log a warning and return an empty
            ' DatosAnulacion.
            Return Nothing

        Catch ex As Exception
            KlapLogger.LogError($"Error obteniendo connection string: {ex.Message}")
            Return Nothing
        End Try
    End Function


#Region "EventHandlers"

#Region "Buttons"
    ''' <summary>
    ''' Flow: exactly one checked row, then a confirmation, a database lookup of the codes, an
    ''' optional second confirmation when codes are missing, and finally the modal Klap form. The
    ''' row is removed only when the form returns OK with Estado = 1.
    ''' </summary>
    Private Sub BtnAnnulment_Click(sender As Object, e As EventArgs) Handles btnAnnulment.Click
        Try
            ' Obtener filas seleccionadas (checkbox marcado)
            Dim selectedRows = dgvSales.Rows.Cast(Of DataGridViewRow)().Where(
                Function(r) CBool(r.Cells(0).Value)
            )

            ' selectedRows is a deferred LINQ query, so each Count and First walks the grid rows
            ' again. An unchecked or never-touched checkbox cell gives CBool(Nothing), which is
            ' False, so that row is excluded.
            If selectedRows.Count = 0 Then
                MessageBox.Show("Por favor selecciona al menos una transacción para anular", "Advertencia",
                              MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If selectedRows.Count > 1 Then
                MessageBox.Show("Solo puedes anular una transacción a la vez", "Advertencia",
                              MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Obtener la primera (única) fila seleccionada
            Dim selectedRow = selectedRows.First()
            ' A blank ID or Monto cell, or a Monto that cannot convert to Long, throws here. The
            ' outer catch then logs the error and shows the message.
            Dim idTransaccion = selectedRow.Cells("IdTransaccion").Value.ToString()
            Dim monto = CLng(selectedRow.Cells("Monto").Value)

            ' Confirmar anulación
            Dim result As DialogResult = MessageBox.Show(
                $"¿Deseas anular la transacción{vbCrLf}{vbCrLf}{idTransaccion}{vbCrLf}Monto: ${monto}?",
                "Confirmar Anulación",
                MessageBoxButtons.YesNo,
                MessageBoxIcon.Question
            )

            ' Choosing No ends the handler without touching the database.
            If result = DialogResult.Yes Then
                ' Extraer datos para separar con guión
                Dim idSucursal = idTransaccion.Split("-"c)(1)
                ' The ID must have at least three hyphen-separated parts. For example "A-12-3"
                ' gives sucursal "12" and caja "3"; with fewer parts the index throws and the
                ' outer catch handles it.
                Dim idCaja = idTransaccion.Split("-"c)(2)

                ' ===== OBTENER DATOS DE ANULACIÓN DESDE BD =====
                ' En lugar de usar las posiciones hardcodeadas del ID de transacción,
                ' se obtienen directamente de la tabla Transaction_Callback
                ' que tiene almacenados codigo_multicaja y codigo_autorizacion
                Dim datosBD As DatosAnulacion = ObtenerDatosAnulacionDeBD(idTransaccion)
                ' Blank codes are possible here, because the lookup returns an unfilled object on
                ' any failure.
                Dim codeMcFromBD As String = datosBD.CodeMc
                Dim codeAuthorizationFromBD As String = datosBD.CodeAuthorization

                ' Validar que tenemos datos necesarios para anular
                If String.IsNullOrWhiteSpace(codeMcFromBD) OrElse String.IsNullOrWhiteSpace(codeAuthorizationFromBD) Then
                    ' This is a soft check: answering Yes continues and passes the blank codes to
                    ' the Klap form.
                    Dim resultContinue As DialogResult = MessageBox.Show(
                        $"Advertencia: No se encontraron datos completos para la anulación.{vbCrLf}{vbCrLf}" &
                        $"CodeMc: {If(String.IsNullOrWhiteSpace(codeMcFromBD), "[VACÍO]", codeMcFromBD)}{vbCrLf}" &
                        $"CodeAuthorization: {If(String.IsNullOrWhiteSpace(codeAuthorizationFromBD), "[VACÍO]", codeAuthorizationFromBD)}{vbCrLf}{vbCrLf}" &
                        "¿Deseas continuar de todas formas?",
                        "Datos Incompletos",
                        MessageBoxButtons.YesNo,
                        MessageBoxIcon.Warning
                    )

                    If resultContinue = DialogResult.No Then
                        Exit Sub
                    End If
                End If

                ' Log para debugging
                KlapLogger.LogInfo($"Iniciando anulación con datos de BD: CodeMc={codeMcFromBD}, CodeAuthorization={codeAuthorizationFromBD}")

                ' Crear Klap form para anulación con datos obtenidos de la BD
                Dim klapForAnulment As New Global.ObleVo.Modelo.Klap(2, _origen, monto, _idTerminal, _supplierKey, idSucursal,
                               idCaja, _strCon, _token, 1, 1, 1, 1, 0,
                               1, codeMcFromBD, codeAuthorizationFromBD, 1, "", "", "")

                ' Mostrar ModalResponse y procesar respuesta
                Dim dr As DialogResult = klapForAnulment.ShowDialog()

                ' Only an OK result reads GetResponse. Cancel or any other result closes without a
                ' message and leaves the row in place.
                If dr = DialogResult.OK Then
                    Dim annulmentResponse = klapForAnulment.GetResponse()

                    ' Estado = 1 is the only value treated as success. Any other value shows
                    ' Mensaje and keeps the row so the user can retry.
                    If annulmentResponse.Estado = 1 Then
                        ' After this message the row is removed from the grid only. The grid is
                        ' not reloaded, so other rows keep their state.
                        MessageBox.Show(
                            $"Transacción anulada correctamente{vbCrLf}{vbCrLf}Código: {annulmentResponse.CodigoMulticaja}",
                            "Éxito",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Information
                        )

                        ' Remover la fila anulada del DataGridView
                        dgvSales.Rows.Remove(selectedRow)
                        KlapLogger.LogInfo($"Transacción anulada exitosamente: {idTransaccion}")
                    Else
                        MessageBox.Show(
                            $"Error al anular transacción:{vbCrLf}{vbCrLf}{annulmentResponse.Mensaje}",
                            "Error",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error
                        )
                    End If
                End If
            End If

        Catch ex As Exception
            KlapLogger.LogError("Error al anular pago", ex)
            MessageBox.Show($"Error inesperado:{vbCrLf}{vbCrLf}{ex.Message}", "Error",
                          MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike annulment, any number of checked rows is allowed. They are printed one after another,
    ''' each awaited before the next starts.
    ''' </summary>
    Private Async Sub BtnPrintVoucher_Click(sender As Object, e As EventArgs) Handles btnPrintVoucher.Click
        Try
            ' Obtener filas seleccionadas (checkbox marcado)
            Dim selectedRows = dgvSales.Rows.Cast(Of DataGridViewRow)().Where(
                Function(r) CBool(r.Cells(0).Value)
            )

            If selectedRows.Count = 0 Then
                MessageBox.Show("Por favor selecciona al menos una transacción", "Advertencia",
                              MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Each row gets its own success or error message box. An exception on one row jumps to
            ' the catch block and skips the rest of the rows.
            For Each row As DataGridViewRow In selectedRows
                ' Obtener valores de la fila
                Dim idTransaccion = row.Cells("IdTransaccion").Value.ToString()
                ' Only the transaction ID comes from the row. Origen, terminal and supplier key
                ' come from the constructor fields, not from the row or the text boxes.
                Dim origen = _origen
                Dim idTerminal = _idTerminal
                Dim supplierKey = _supplierKey

                ' Re-disabling on every pass does no harm. The button is re-enabled only once, in
                ' Finally, after the whole loop has finished or failed.
                btnPrintVoucher.Enabled = False
                btnPrintVoucher.Text = "Imprimiendo..."

                KlapLogger.LogInfo($"Imprimiendo voucher: Terminal={idTerminal}, IdTransaction={idTransaccion}")

                ' Llamar a la función de impresión
                Dim result = Await _klapClient.PrintVouchersAsync(origen, idTransaccion, idTerminal, supplierKey, 6, 1, Nothing)

                ' Procesar resultado
                If result.Success Then
                    ' A failed row does not stop the loop. The next row is still attempted.
                    KlapLogger.LogInfo("Voucher enviado a imprimir correctamente")
                    MessageBox.Show($"Voucher de {idTransaccion} enviado a imprimir correctamente", "Éxito",
                                  MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    KlapLogger.LogError($"Error al imprimir voucher: {result.ErrorMessage}")
                    MessageBox.Show($"Error al imprimir voucher:{vbCrLf}{vbCrLf}{result.ErrorMessage}", "Error",
                                  MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Next

        Catch ex As Exception
            KlapLogger.LogError("Error al imprimir voucher", ex)
            MessageBox.Show($"Error inesperado:{vbCrLf}{vbCrLf}{ex.Message}", "Error",
                          MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Finally restores the button after success, a handled error or an early Exit Sub.
            ' When nothing is checked, this simply resets a button that was never disabled.
            btnPrintVoucher.Enabled = True
            btnPrintVoucher.Text = "Imprimir Voucher"
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, this one takes its parameters from the text boxes, so a terminal
    ''' typed by the user is used here.
    ''' </summary>
    Private Async Sub BtnGetSales_Click(sender As Object, e As EventArgs) Handles btnGetSales.Click
        Try
            ' Validar que los campos obligatorios estén llenos (Origen y Terminal)
            ' SupplierKey es opcional, el API lo obtiene automáticamente si es null
            If String.IsNullOrWhiteSpace(txtReportOrigen.Text) Then
                ' Origen and Terminal are checked for blank input before the numeric parse. A
                ' blank Origen therefore gets the "required" message rather than the "number"
                ' message.
                MessageBox.Show("Origen es requerido", "Error de Validación",
                              MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            If String.IsNullOrWhiteSpace(txtReportTerminal.Text) Then
                MessageBox.Show("Terminal es requerida", "Error de Validación",
                              MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' Obtener y validar parámetros
            Dim origen As Integer
            ' TryParse rejects values such as "12a" or ones outside the Integer range, and shows a
            ' message instead of throwing.
            If Not Integer.TryParse(txtReportOrigen.Text, origen) Then
                MessageBox.Show("Origen debe ser un número válido", "Error de Validación",
                              MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' SupplierKey may be an empty string after Trim. It is passed as "" and not as
            ' Nothing.
            Dim idTerminal As String = txtReportTerminal.Text.Trim()
            Dim supplierKey As String = txtReportSupplierKey.Text.Trim()

            ' Mostrar indicador de carga
            btnGetSales.Enabled = False
            btnGetSales.Text = "Cargando..."
            ' The grid is cleared before the call, so a failed or empty query leaves it empty
            ' rather than showing stale rows.
            dgvSales.Rows.Clear()
            KlapLogger.LogInfo($"Consultando ventas: Origen={origen}, Terminal={idTerminal}, SupplierKey={supplierKey}")

            ' Llamar al cliente para obtener las últimas ventas
            Dim result As OperationResult(Of KlapSalesResponse) = Await _klapClient.GetLastSalesAsync(origen, idTerminal, supplierKey)

            ' Procesar resultado
            If result.Success AndAlso result.Response IsNot Nothing AndAlso result.Response.ListPayments IsNot Nothing Then
                ' A successful call with an empty list still takes this branch and reports that 0
                ' sales were loaded.
                Dim sales = result.Response.ListPayments
                For Each sale As KlapSaleItem In sales
                    ' The first value, False, fills the checkbox column at index 0. The rest
                    ' follow the column order set in InitializeDataGridView.
                    dgvSales.Rows.Add(False, sale.IdTransactionMedicalAdmin, sale.IdTerminal, sale.PaymentMethod, sale.Amount, sale.Cuotas, sale.CreatedAt)
                Next

                KlapLogger.LogInfo($"Se cargaron {result.Response.ListPayments.Count} ventas exitosamente")
                MessageBox.Show($"Se cargaron {result.Response.ListPayments.Count} ventas correctamente", "Éxito",
                              MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf Not result.Success Then
                ' A failed result is reported with its ErrorMessage, whether or not Response is
                ' set.
                KlapLogger.LogError($"Error obtener ventas: {result.ErrorMessage}")
                MessageBox.Show($"Error al obtener ventas:{vbCrLf}{vbCrLf}{result.ErrorMessage}", "Error",
                              MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                ' Reached only when the call succeeded but Response or ListPayments is Nothing.
                KlapLogger.LogWarning("No se encontraron ventas")
                MessageBox.Show("No se encontraron ventas para los parámetros especificados", "Información",
                              MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch exConversion As System.FormatException
            ' Integer parsing already uses TryParse, so this handler only sees FormatException
            ' thrown from inside the client call or while filling the grid.
            KlapLogger.LogError("Error de formato en parámetros", exConversion)
            MessageBox.Show("Verifica que los valores ingresados sean válidos", "Error de Formato",
                          MessageBoxButtons.OK, MessageBoxIcon.Error)
        Catch ex As Exception
            KlapLogger.LogError("Error obteniendo ventas", ex)
            MessageBox.Show($"Error inesperado:{vbCrLf}{vbCrLf}{ex.Message}", "Error",
                          MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on every exit path, including the early validation exits, so the button always
            ' returns to its idle text.
            btnGetSales.Enabled = True
            btnGetSales.Text = "Obtener Ventas"
        End Try
    End Sub
#End Region

#End Region
End Class
