Imports System.Data.SqlClient
Imports System.Globalization
Imports System.Net
Imports System.Net.Http
Imports System.Text
Imports System.Threading

''' <summary>
''' Notificador liviano de maestros hacia el servidor central.
'''
''' Tras guardar un maestro propio del negocio, los formularios llaman
''' <see cref="Notificar"/> con la entidad y un JSON de envio; esta clase lo
''' postea al endpoint de maestros del central usando el token Bearer y la
''' URL base del resto del sistema (urlApiSync / token).
''' </summary>
Public Class ClsSyncMaestros
    ''' <summary>
    ''' Worst case per Notificar call is three sends of up to 15 s each plus waits of 500 and 1000
    ''' ms, about 46.5 s on the pool thread that sends it.
    ''' </summary>
    Private Const MAX_REINTENTOS As Integer = 3
    Private Const ESPERA_BASE_MS As Integer = 500
    Private Const TIMEOUT_SEG As Integer = 15

    Private Const SP_ENCOLAR As String = "dbo.sp_ApiPos_ColaLocal_Encolar"
    Private Const SP_LEER_SUBIDA As String = "dbo.sp_ApiPos_Config_LeerSubida"

    ''' <summary>
    ''' Creating this client also replaces the process-wide ServicePointManager.SecurityProtocol
    ''' with TLS 1.2 only, which affects every other connection in the process from the first use of
    ''' this class.
    ''' </summary>
    Private Shared ReadOnly _httpClient As HttpClient = CrearHttpClient()

    ''' <summary>HttpClient estatico para reusarlo: crear uno por llamada agota
    ''' puertos efimeros y un salto de Ventas/Precios puede enviar varios lotes.
    ''' Timeout corto: el envio es secundario y no debe retrasar la
    ''' operacion local del cajero.</summary>
    Private Shared Function CrearHttpClient() As HttpClient
        'La conexion con el central se hace con TLS 1.2.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim cliente As New HttpClient()
        cliente.Timeout = TimeSpan.FromSeconds(TIMEOUT_SEG)
        Return cliente
    End Function

    ' === Publicacion local -> central ===

    ''' <summary>True cuando ESTE POS es la central y por ende el que PUBLICA los
    ''' maestros propios del negocio.</summary>
    Public Shared Function EsMaestro() As Boolean
        Return ObtenerRol() = ROL_MAESTRO
    End Function

    ''' <summary>True cuando ESTE POS es una caja cuya base publica hacia la
    ''' central.</summary>
    Public Shared Function EsCajaQuePublica() As Boolean
        ' AndAlso means the upload flag is only read for tills; the central never queries it.
        Return ObtenerRol() = ROL_CAJA AndAlso SubidaHabilitada()
    End Function

    ''' <summary>Lee PriSyncConfig una sola vez por proceso y guarda el rol:
    ''' 1 = central, 2 = caja, 0 = sin configurar, 3 = la tabla no existe o no se pudo leer.</summary>
    Private Const ROL_SIN_CONFIGURAR As Integer = 0
    Private Const ROL_MAESTRO As Integer = 1
    Private Const ROL_CAJA As Integer = 2
    Private Const ROL_SIN_TABLA As Integer = 3

    ''' <summary>
    ''' -1 means not read yet; 0 to 3 is a cached role. Once set it is never refreshed, so changes
    ''' to PriSyncConfig or StrCon take effect only after a restart.
    ''' </summary>
    Private Shared _rolCache As Integer = -1
    Private Shared ReadOnly _candadoRol As New Object()

    Private Shared Function ObtenerRol() As Integer
        ' Lock-free fast path; the second check inside the lock stops two threads from both
        ' querying the database.
        If _rolCache >= 0 Then Return _rolCache
        SyncLock _candadoRol
            If _rolCache >= 0 Then Return _rolCache
            ' This default also applies when StrCon is empty, and that result is cached like any
            ' other.
            Dim rol As Integer = ROL_SIN_TABLA
            Try
                If Not String.IsNullOrEmpty(StrCon) Then
                    Using con As New SqlConnection(StrCon)
                        con.Open()
                        Using cmdTabla As New SqlCommand("SELECT OBJECT_ID('dbo.PriSyncConfig', 'U')", con)
                            cmdTabla.CommandTimeout = 10
                            Dim objTabla = cmdTabla.ExecuteScalar()
                            ' OBJECT_ID returns NULL when no user table of that name exists.
                            If objTabla Is Nothing OrElse Convert.IsDBNull(objTabla) Then
                                rol = ROL_SIN_TABLA
                            Else
                                ' Only the row with the lowest Id decides the role. An empty table
                                ' gives Nothing and so ROL_SIN_CONFIGURAR.
                                Using cmdConfig As New SqlCommand("SELECT TOP 1 EsMaestro FROM dbo.PriSyncConfig ORDER BY Id", con)
                                    cmdConfig.CommandTimeout = 10
                                    Dim objEsMaestro = cmdConfig.ExecuteScalar()
                                    If objEsMaestro Is Nothing OrElse Convert.IsDBNull(objEsMaestro) Then
                                        rol = ROL_SIN_CONFIGURAR
                                    ElseIf Convert.ToInt32(objEsMaestro) = 1 Then
                                        rol = ROL_MAESTRO
                                    Else
                                        rol = ROL_CAJA
                                    End If
                                End Using
                            End If
                        End Using
                    End Using
                End If
            Catch
                ' Connection or query failures fall to ROL_SIN_TABLA and are cached for the rest
                ' of the process.
                rol = ROL_SIN_TABLA
            End Try
            _rolCache = rol
        End SyncLock
        Return _rolCache
    End Function

    ''' <summary>Lee una sola vez por proceso si la subida desde esta base esta
    ''' habilitada.</summary>
    Private Shared _subidaCache As Integer = -1
    Private Shared ReadOnly _candadoSubida As New Object()

    Private Shared Function SubidaHabilitada() As Boolean
        ' Same caching scheme as the role: -1 unread, 1 enabled, 0 disabled or unconfirmed.
        If _subidaCache >= 0 Then Return _subidaCache = 1
        SyncLock _candadoSubida
            If _subidaCache >= 0 Then Return _subidaCache = 1
            ' Fail-closed: si no se pudo confirmar el permiso, no se sube.
            Dim habilitada As Integer = 0
            Try
                If Not String.IsNullOrEmpty(StrCon) Then
                    Using con As New SqlConnection(StrCon)
                        con.Open()
                        Using cmd As New SqlCommand(SP_LEER_SUBIDA, con)
                            cmd.CommandType = CommandType.StoredProcedure
                            cmd.CommandTimeout = 10
                            Dim obj = cmd.ExecuteScalar()
                            ' Only an exact 1 enables upload; NULL, no result or any other value
                            ' leaves it disabled.
                            If obj IsNot Nothing AndAlso Not Convert.IsDBNull(obj) AndAlso
                               Convert.ToInt32(obj) = 1 Then habilitada = 1
                        End Using
                    End Using
                End If
            Catch
                habilitada = 0
            End Try
            _subidaCache = habilitada
        End SyncLock
        Return _subidaCache = 1
    End Function

    ''' <summary>Encola el maestro en la cola local.</summary>
    Public Shared Function EncolarLocal(entidad As String, operacion As String, payloadJson As String) As Boolean
        ' No role or upload permission check is made here; the caller decides. An empty StrCon
        ' returns False without a log entry.
        Try
            If String.IsNullOrEmpty(StrCon) Then Return False
            Using con As New SqlConnection(StrCon)
                con.Open()
                Using cmd As New SqlCommand(SP_ENCOLAR, con)
                    cmd.CommandType = CommandType.StoredProcedure
                    cmd.CommandTimeout = 10
                    cmd.Parameters.AddWithValue("@entity_type", entidad)
                    cmd.Parameters.AddWithValue("@operation", operacion)
                    cmd.Parameters.AddWithValue("@payload_json", payloadJson)
                    cmd.ExecuteNonQuery()
                End Using
            End Using
            Log(dirdellog, "[SYNC] " & entidad & " encolado para subir al central", Nothing, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
            Return True
        Catch ex As Exception
            Log(dirdellog, "[SYNC] no se pudo encolar " & entidad & ": " & ex.Message, Nothing, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
            Return False
        End Try
    End Function

    ''' <summary>Publica el maestro al central en un hilo del pool. Devuelve False si no
    ''' se publica (rol, URL o token) y True si el envio quedo en curso: el llamador sigue
    ''' su flujo local sin esperarlo (best effort). Las fallas y los rechazos del envio se
    ''' registran en el log con su estado y detalle.</summary>
    Public Shared Function Notificar(entidad As String, cuerpoJson As String) As Boolean
        Try
            Dim rol As Integer = ObtenerRol()
            ' ROL_SIN_TABLA matches no Case below, so a missing or unreadable config returns False
            ' without a log line.
            If rol <> ROL_MAESTRO Then
                Select Case rol
                    Case ROL_SIN_CONFIGURAR
                        'Sin rol no se sabe que replicar: se omite.
                        Log(dirdellog, "[SYNC] Rol sin configurar en PriSyncConfig; no se publica " & entidad & ". Si esta es la base central, marca EsMaestro=1.", Nothing, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
                    Case ROL_CAJA
                        Log(dirdellog, "[SYNC] Esta base es caja (esclavo); se omite la notificacion de " & entidad, Nothing, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
                End Select
                Return False
            End If
            ' Checked here because EnviarPost calls StartsWith on token and would fail on Nothing.
            If String.IsNullOrEmpty(urlApiSync) OrElse String.IsNullOrEmpty(token) Then
                Log(dirdellog, "[SYNC] URL o token no configurados; se omite la notificacion de " & entidad, Nothing, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
                Return False
            End If

            ' entidad goes into the path without encoding; a trailing slash on urlApiSync is
            ' dropped so the path has a single slash.
            Dim url As String = urlApiSync.TrimEnd("/"c) & "/peldarex/sync/maestros/" & entidad
            ' One key per call, reused by every retry, so the central can recognise repeats of the
            ' same send. A new call with an identical body gets a new key.
            Dim idempotencyKey As String = Guid.NewGuid().ToString()

            ' The sends and waits run on a pool thread, so the caller's save does not wait for the
            ' central.
            Task.Run(Function()
                For intento As Integer = 1 To MAX_REINTENTOS
                    Try
                        ' A False (a rejection) returns at once; only exceptions, such as timeouts,
                        ' network errors or transient codes, reach the retry.
                        Return EnviarPost(url, cuerpoJson, idempotencyKey)
                    Catch ex As Exception
                        If intento < MAX_REINTENTOS Then
                            ' Linear backoff: 500 ms after the first failure, 1000 ms after the
                            ' second, no wait after the last.
                            Thread.Sleep(ESPERA_BASE_MS * intento)
                        Else
                            Log(dirdellog, "[SYNC] " & entidad & " no se pudo notificar tras " & MAX_REINTENTOS & " intentos: " & ex.Message, Nothing, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
                        End If
                    End Try
                Next
                Return False
            End Function)
            Return True
        Catch ex As Exception
            ' Logging is wrapped so a failing log cannot throw out of a best-effort call.
            Try
                Log(dirdellog, "[SYNC] Error notificando " & entidad & ": " & ex.Message, Nothing, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
            Catch
            End Try
            Return False
        End Try
    End Function

    ''' <summary>Envio concreto. Devuelve True en un 2xx. Un 4xx
    ''' (rechazo de validacion) se traza y se descarta: no tiene sentido reintentar
    ''' un payload que el central ya decidio no aceptar. Un 5xx, 408 o 429 se lanza
    ''' como transitorio para que el que llama lo reintente.</summary>
    Private Shared Function EnviarPost(url As String, cuerpoJson As String, idempotencyKey As String) As Boolean
        Using peticion As New HttpRequestMessage(HttpMethod.Post, url)
            Dim bearer As String = token
            ' The configured token may already carry the scheme; stripping it case-insensitively
            ' avoids sending "Bearer Bearer ...".
            If bearer.StartsWith("Bearer ", StringComparison.OrdinalIgnoreCase) Then
                bearer = bearer.Substring("Bearer ".Length)
            End If
            peticion.Headers.Add("Authorization", "Bearer " & bearer)
            peticion.Headers.Add("Idempotency-Key", idempotencyKey)
            peticion.Content = New StringContent(cuerpoJson, Encoding.UTF8, "application/json")

            ' Blocks its thread, Notificar's pool thread. The 15 s client timeout surfaces as an
            ' exception and is retried by Notificar.
            Dim respuesta As HttpResponseMessage = _httpClient.SendAsync(peticion).GetAwaiter().GetResult()
            If respuesta.IsSuccessStatusCode Then Return True

            Dim codigo As Integer = CInt(respuesta.StatusCode)
            ' Every other non-2xx code, including a 3xx that was not followed, falls through as a
            ' rejection and is not retried.
            If codigo >= 500 OrElse codigo = 408 OrElse codigo = 429 Then
                Throw New Exception("HTTP " & codigo & " transitorio")
            End If
            ' The body is read only for rejections so the log carries the central's reason.
            Dim detalle As String = respuesta.Content.ReadAsStringAsync().GetAwaiter().GetResult()
            Log(dirdellog, "[SYNC] Rechazo HTTP " & codigo & " en " & url & ": " & detalle, Nothing, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
            Return False
        End Using
    End Function

    ''' <summary>Escapa un string para meterlo dentro de comillas JSON.</summary>
    Public Shared Function EscaparJson(valor As String) As String
        ' Nothing becomes an empty string, so the caller's surrounding quotes yield "".
        If valor Is Nothing Then Return ""
        Dim sb As New StringBuilder(valor.Length + 8)
        For Each caracter As Char In valor
            Select Case caracter
                Case """"c : sb.Append("\""")
                Case "\"c : sb.Append("\\")
                Case ChrW(8) : sb.Append("\b")
                Case ChrW(9) : sb.Append("\t")
                Case ChrW(10) : sb.Append("\n")
                Case ChrW(12) : sb.Append("\f")
                Case ChrW(13) : sb.Append("\r")
                Case Else
                    If caracter < " "c Then
                        sb.Append("\u").Append(AscW(caracter).ToString("x4"))
                    Else
                        sb.Append(caracter)
                    End If
            End Select
        Next
        Return sb.ToString()
    End Function

    ''' <summary>Devuelve el numero tal cual si es valido; si no, "0".</summary>
    Public Shared Function NumeroJson(valor As String) As String
        If String.IsNullOrWhiteSpace(valor) Then Return "0"
        Dim numero As Double
        ' Input already in invariant form is returned trimmed, as written; text valid only in the
        ' current culture is reformatted with a dot and no group separators.
        If Double.TryParse(valor, NumberStyles.Float, CultureInfo.InvariantCulture, numero) Then Return valor.Trim()
        If Double.TryParse(valor, numero) Then Return numero.ToString("R", CultureInfo.InvariantCulture)
        Return "0"
    End Function

    ''' <summary>Publica los siete precios de un venListaDetalleRango (clave codlis+codbus)
    ''' tal cual los dejo el calculo del cajero. Best effort, nunca tira la venta.</summary>
    Public Shared Sub NotificarPrecio(codlis As Integer, codbus As String)
        Try
            ' Tills return here before touching the database; Notificar repeats the role check
            ' anyway.
            If Not EsMaestro() Then Return
            If String.IsNullOrEmpty(StrCon) Then Return

            Dim cuerpoJson As String = Nothing
            Using con As New SqlConnection(StrCon)
                con.Open()
                Using cmd As New SqlCommand(
                    "SELECT rf1, valor1, valorBruto1, rf2, valor2, valorBruto2, rf3, valor3, valorBruto3, " &
                    "      rf4, valor4, valorBruto4, rf5, valor5, valorBruto5, rf6, valor6, valorBruto6, " &
                    "      rf7, valor7, valorBruto7, margen " &
                    " FROM venListaDetalleRango WHERE codlis = @codlis AND codbus = @codbus", con)
                    cmd.CommandTimeout = 10
                    cmd.Parameters.AddWithValue("@codlis", codlis)
                    ' A Nothing codbus throws here and ends in the log below, with nothing sent.
                    cmd.Parameters.AddWithValue("@codbus", codbus.Trim())
                    Using dr As SqlDataReader = cmd.ExecuteReader()
                        ' No row means nothing is published; unlike promotions, a missing price
                        ' sends no delete.
                        If Not dr.Read() Then Return
                        Dim sb As New StringBuilder()
                        sb.Append("{""idContrato"":").Append(idContrato)
                        sb.Append(",""idEmpresa"":").Append(idEmpresa)
                        sb.Append(",""codLis"":").Append(codlis)
                        sb.Append(",""codBus"":""").Append(EscaparJson(codbus.Trim())).Append("""")
                        For j As Integer = 1 To 7
                            ' rf1 keeps its decimals; rf2 to rf7 go through Convert.ToInt32, which
                            ' rounds half to even (2.5 becomes 2, 3.5 becomes 4).
                            If j = 1 Then
                                sb.Append(",""rf1"":").Append(DecimalJson(dr("rf1")))
                            Else
                                sb.Append(",""rf").Append(j).Append(""":").Append(EnteroJson(dr("rf" & j)))
                            End If
                            sb.Append(",""valor").Append(j).Append(""":").Append(DecimalJson(dr("valor" & j)))
                            sb.Append(",""valorBruto").Append(j).Append(""":").Append(DecimalJson(dr("valorBruto" & j)))
                        Next
                        sb.Append(",""margen"":").Append(DecimalJson(dr("margen")))
                        sb.Append(",""operation"":""upsert""}")
                        cuerpoJson = sb.ToString()
                    End Using
                End Using
            End Using
            ' Sent after the connection is disposed, so retries and waits do not hold a database
            ' connection.
            Notificar("precio", cuerpoJson)
        Catch ex As Exception
            Try
                Log(dirdellog, "[SYNC] Error notificando precio " & codlis & "|" & codbus & ": " & ex.Message, Nothing, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>Publica una promocion completa de pvtPromociones con su
    ''' detalle de filtros. Si ya no existe, publica su baja.</summary>
    Public Shared Sub NotificarPromocion(tipo As Integer, idpromocion As String)
        Try
            If Not EsMaestro() Then Return
            If String.IsNullOrEmpty(StrCon) OrElse String.IsNullOrEmpty(idpromocion) Then Return
            Dim clave As String = idpromocion.Trim()
            Dim sb As New StringBuilder()
            Using con As New SqlConnection(StrCon)
                con.Open()
                Using cmdEncabezado As New SqlCommand(
                    "SELECT descripcion, tipodescuento, fecini, fecfin, activo, valida, cantidad, monto, " &
                    "      porcentaje, montocupon, cantidadcupones, todo, listaprecio, " &
                    "      rf1, rf2, rf3, rf4, rf5, rf6, rf7, " &
                    "      valorrf1, valorrf2, valorrf3, valorrf4, valorrf5, valorrf6, valorrf7, " &
                    "      valorrf1Fijo, valorrf2Fijo, valorrf3Fijo, valorrf4Fijo, valorrf5Fijo, valorrf6Fijo, valorrf7Fijo, " &
                    "      n, m, agrupar, sobrerango " &
                    " FROM pvtPromociones WHERE tipo = @tipo AND idpromocion = @idpromocion", con)
                    cmdEncabezado.CommandTimeout = 10
                    cmdEncabezado.Parameters.AddWithValue("@tipo", tipo)
                    cmdEncabezado.Parameters.AddWithValue("@idpromocion", clave)
                    Using dr As SqlDataReader = cmdEncabezado.ExecuteReader()
                        ' A missing header is published as a delete. This send runs while the
                        ' connection is still open.
                        If Not dr.Read() Then
                            NotificarPromocionBaja(tipo, clave)
                            Return
                        End If
                        sb.Append("{""idContrato"":").Append(idContrato)
                        sb.Append(",""idEmpresa"":").Append(idEmpresa)
                        sb.Append(",""tipo"":").Append(tipo)
                        sb.Append(",""idPromocion"":""").Append(EscaparJson(clave)).Append("""")
                        ' A blank or null description falls back to the promotion key.
                        sb.Append(",""descripcion"":""").Append(EscaparJson(TextoBase(dr("descripcion"), clave))).Append("""")
                        sb.Append(",""tipoDescuento"":").Append(EnteroJson(dr("tipodescuento")))
                        sb.Append(",""fecIni"":").Append(FechaJson(dr("fecini")))
                        sb.Append(",""fecFin"":").Append(FechaJson(dr("fecfin")))
                        sb.Append(",""activo"":").Append(EnteroJson(dr("activo")))
                        sb.Append(",""valida"":").Append(EnteroJson(dr("valida")))
                        sb.Append(",""cantidad"":").Append(DecimalJson(dr("cantidad")))
                        sb.Append(",""monto"":").Append(DecimalJson(dr("monto")))
                        sb.Append(",""porcentaje"":").Append(DecimalJson(dr("porcentaje")))
                        sb.Append(",""montoCupon"":").Append(DecimalJson(dr("montocupon")))
                        sb.Append(",""cantidadCupones"":").Append(DecimalJson(dr("cantidadcupones")))
                        sb.Append(",""todo"":").Append(EnteroJson(dr("todo")))
                        sb.Append(",""listaPrecio"":").Append(EnteroJson(dr("listaprecio")))
                        sb.Append(",""rf"":").Append(ListaEnterosJson(dr, "rf", ""))
                        sb.Append(",""valorRf"":").Append(ListaEnterosJson(dr, "valorrf", ""))
                        ' Reads columns valorrf1Fijo to valorrf7Fijo. Each of the three arrays
                        ' always has seven entries.
                        sb.Append(",""valorRfFijo"":").Append(ListaEnterosJson(dr, "valorrf", "Fijo"))
                        sb.Append(",""n"":").Append(EnteroJson(dr("n")))
                        sb.Append(",""m"":").Append(EnteroJson(dr("m")))
                        sb.Append(",""agrupar"":").Append(EnteroJson(dr("agrupar")))
                        sb.Append(",""sobreRango"":").Append(EnteroJson(dr("sobrerango")))
                    End Using
                End Using
                ' Filters are read only after the header reader is disposed, since one connection
                ' allows a single open reader unless MARS is enabled.
                sb.Append(",""filtros"":[")
                Using cmdFiltros As New SqlCommand(
                    "SELECT tipofiltro, codfam, codsub, codbus, cantidad " &
                    " FROM pvtPromocionesFiltro WHERE tipo = @tipo AND idpromocion = @idpromocion" &
                    " ORDER BY linea", con)
                    cmdFiltros.CommandTimeout = 10
                    cmdFiltros.Parameters.AddWithValue("@tipo", tipo)
                    cmdFiltros.Parameters.AddWithValue("@idpromocion", clave)
                    Using dr As SqlDataReader = cmdFiltros.ExecuteReader()
                        Dim primero As Boolean = True
                        ' Filters keep linea order; no filter rows yields "filtros":[].
                        While dr.Read()
                            If Not primero Then sb.Append(",")
                            primero = False
                            sb.Append("{""tipoFiltro"":").Append(EnteroJson(dr("tipofiltro")))
                            sb.Append(",""codFam"":""").Append(EscaparJson(TextoBase(dr("codfam"), ""))).Append("""")
                            sb.Append(",""codSub"":""").Append(EscaparJson(TextoBase(dr("codsub"), ""))).Append("""")
                            sb.Append(",""codBus"":""").Append(EscaparJson(TextoBase(dr("codbus"), ""))).Append("""")
                            sb.Append(",""cantidad"":").Append(DecimalJson(dr("cantidad"))).Append("}")
                        End While
                    End Using
                End Using
                sb.Append("]")
            End Using
            sb.Append(",""operation"":""upsert""}")
            ' Sent after the connection is disposed, for the same reason as prices.
            Notificar("promocion", sb.ToString())
        Catch ex As Exception
            Try
                Log(dirdellog, "[SYNC] Error notificando promocion " & tipo & "|" & idpromocion & ": " & ex.Message, Nothing, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Publica la baja de una promocion en el servidor central.
    '''
    ''' usada cuando la promocion ya existe en el API pero dejo de existir
    ''' en el punto de venta, para que tambien se elimine alli
    '''
    ''' no lanza excepciones al resto del sistema.
    ''' </summary>
    Public Shared Sub NotificarPromocionBaja(tipo As Integer, idpromocion As String)
        Try
            ' No role check here; Notificar drops the delete unless this base is the central.
            If String.IsNullOrEmpty(idpromocion) Then Return
            Dim clave As String = idpromocion.Trim()
            'Un encabezado borrado no permite reconstruir su descripcion ni vigencia.
            'Para esta operacion la clave de negocio viaja tambien en la descripcion.
            Dim cuerpoJson As String =
                "{""idContrato"":" & idContrato &
                ",""idEmpresa"":" & idEmpresa &
                ",""tipo"":" & tipo &
                ",""idPromocion"":""" & EscaparJson(clave) & """" &
                ",""descripcion"":""" & EscaparJson(clave) & """" &
                ",""operation"":""delete""}"
            Notificar("promocion", cuerpoJson)
        Catch ex As Exception
            Try
                Log(dirdellog, "[SYNC] Error notificando baja de promocion " & tipo & "|" & idpromocion & ": " & ex.Message, Nothing, False, MessageBoxIcon.Asterisk, "Cuadro de Mensaje", False)
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>Lee un grupo de siete columnas rf/valor de un renglon de promocion.</summary>
    Private Shared Function ListaEnterosJson(dr As SqlDataReader, prefijo As String, sufijo As String) As String
        Dim valores As New List(Of String)
        For j As Integer = 1 To 7
            valores.Add(EnteroJson(dr(prefijo & j & sufijo)))
        Next
        Return "[" & String.Join(",", valores) & "]"
    End Function

    ''' <summary>Convierte una fecha de SQL a texto ISO-8601 sin zona horaria;
    ''' un nulo se envia como null.</summary>
    Private Shared Function FechaJson(valor As Object) As String
        If valor Is Nothing OrElse Convert.IsDBNull(valor) Then Return "null"
        ' Formatted without offset or Kind, so the central receives the stored wall-clock time.
        Return """" & Convert.ToDateTime(valor).ToString("yyyy-MM-ddTHH:mm:ss", CultureInfo.InvariantCulture) & """"
    End Function

    ''' <summary>Devuelve el valor base cuando esta lleno y evita que la clave de negocio
    ''' quede vacia por datos antiguos o una columna nula.</summary>
    Private Shared Function TextoBase(valor As Object, porDefecto As String) As String
        If valor Is Nothing OrElse Convert.IsDBNull(valor) Then Return porDefecto
        Dim texto As String = Convert.ToString(valor).Trim()
        If texto.Length = 0 Then Return porDefecto
        Return texto
    End Function

    ''' <summary>Decimal en JSON: punto como separador, sin redondeo.
    ''' El CultureInfo fuerza el punto incluso en regiones coma.</summary>
    Private Shared Function DecimalJson(valor As Object) As String
        ' A null column is sent as 0, not null, unlike dates.
        If valor Is Nothing OrElse Convert.IsDBNull(valor) Then Return "0"
        ' Keeps the stored scale: 12.50 is sent as 12.50, not 12.5.
        Return Convert.ToDecimal(valor).ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Entero en JSON; un nulo se envia como 0.</summary>
    Private Shared Function EnteroJson(valor As Object) As String
        If valor Is Nothing OrElse Convert.IsDBNull(valor) Then Return "0"
        ' Values outside Int32 throw OverflowException; the caller's Try logs it and nothing is
        ' sent. Fractions are rounded half to even.
        Return Convert.ToInt32(valor).ToString(CultureInfo.InvariantCulture)
    End Function

End Class
