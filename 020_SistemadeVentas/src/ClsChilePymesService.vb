' Looks up a company record for an identifier through a remote JSON service and turns the first
' match into a FichaChilePymes. ConsultarAsync trims the identifier, checks a shared
' case-insensitive cache, sends an authenticated GET through one shared HttpClient, and hands the
' body to Interpretar. Interpretar reads nested objects through Texto, which turns absent or null
' values into empty strings. Every failure path returns a new, empty record instead of throwing.
Imports System.Collections.Concurrent
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Threading
Imports System.Threading.Tasks
Imports Newtonsoft.Json.Linq

Public Class ClsChilePymesService

    Private Const UrlBase As String = "https://api.servicios-erp.example/"
    ''' <summary>
    ''' The timeout covers the whole request. When it runs out, HttpClient raises a
    ''' TaskCanceledException, so the silent OperationCanceledException handler catches it rather
    ''' than the logging one.
    ''' </summary>
    Private Const SegundosTimeout As Integer = 6

    Private Shared ReadOnly cliente As HttpClient = CrearCliente()

    ''' <summary>
    ''' Keys compare case-insensitively, so identifiers differing only in letter case share an
    ''' entry. Nothing in this class removes entries.
    ''' </summary>
    Private Shared ReadOnly cache As New ConcurrentDictionary(Of String, FichaChilePymes)(StringComparer.OrdinalIgnoreCase)

    Private Shared Function CrearCliente() As HttpClient
        ' This assignment replaces the protocol set for the whole process, not just this client.
        ' It runs once, when the shared client is first built.
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        Dim nuevo As New HttpClient()
        nuevo.BaseAddress = New Uri(UrlBase)
        nuevo.Timeout = TimeSpan.FromSeconds(SegundosTimeout)
        nuevo.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))
        Return nuevo
    End Function

    ''' <summary>
    ''' Only the first element of "resultados" is read, and Encontrada becomes True only when it is
    ''' an object. JObject.Parse throws on malformed JSON, which ConsultarAsync logs, so nothing is
    ''' cached for that identifier.
    ''' </summary>
    Private Shared Function Interpretar(cuerpo As String) As FichaChilePymes
        Dim fich As New FichaChilePymes()
        If String.IsNullOrWhiteSpace(cuerpo) Then Return fich

        Dim raiz As JObject = JObject.Parse(cuerpo)
        Dim resultados As JArray = TryCast(raiz("resultados"), JArray)
        If resultados Is Nothing OrElse resultados.Count = 0 Then Return fich

        Dim prim As JObject = TryCast(resultados(0), JObject)
        If prim Is Nothing Then Return fich

        fich.Encontrada = True
        fich.RazonSocial = Texto(prim("razon_social"))
        fich.NombreFantasia = Texto(prim("nombre_fantasia"))

        Dim giro As JObject = TryCast(prim("giro"), JObject)
        If giro IsNot Nothing Then
            Dim acts As JArray = TryCast(giro("actividades"), JArray)
            If acts IsNot Nothing AndAlso acts.Count > 0 Then
                Dim primAc As JObject = TryCast(acts(0), JObject)
                If primAc IsNot Nothing Then fich.Giro = Texto(primAc("descripcion"))
            End If
            ' Falls back to "rubro" when there is no first activity with a description. In VB, a
            ' Nothing string also equals "".
            If fich.Giro = "" Then fich.Giro = Texto(giro("rubro"))
        End If

        Dim dir As JObject = TryCast(prim("direccion"), JObject)
        If dir IsNot Nothing Then
            fich.Calle = Texto(dir("calle"))
            fich.Ciudad = Texto(dir("ciudad"))
            fich.Region = Texto(dir("region"))
            fich.Comuna = Texto(dir("comuna"))
        End If

        Dim contacto As JObject = TryCast(prim("contacto"), JObject)
        If contacto IsNot Nothing Then
            fich.Email = Texto(contacto("email"))
            fich.Telefono = Texto(contacto("telefono"))
        End If

        Return fich
    End Function

    Private Shared Function Texto(valor As JToken) As String
        ' Missing properties and JSON nulls both give "", so filled fields never hold Nothing.
        If valor Is Nothing OrElse valor.Type = JTokenType.Null Then Return ""
        Return valor.ToString().Trim()
    End Function

    Public Shared Async Function ConsultarAsync(rutCompleto As String, token As String,
                                                ct As CancellationToken) As Task(Of FichaChilePymes)
        Dim rut As String = If(rutCompleto, "").Trim()
        If rut = "" Then Return New FichaChilePymes()

        Dim enCache As FichaChilePymes = Nothing
        ' The cache is checked before the token, so cached records are returned even when no token
        ' is given.
        If cache.TryGetValue(rut, enCache) Then Return enCache

        If String.IsNullOrEmpty(token) Then Return New FichaChilePymes()

        Dim resultado As New FichaChilePymes()
        Try
            ' Escaping keeps reserved characters in the identifier from changing the request path.
            Using peticion As New HttpRequestMessage(HttpMethod.Get,
                                                     "chilepymes/consultar/" & Uri.EscapeDataString(rut))
                peticion.Headers.Authorization = New AuthenticationHeaderValue("Bearer", token)

                Using respuesta As HttpResponseMessage = Await cliente.SendAsync(peticion,
                        HttpCompletionOption.ResponseContentRead, ct).ConfigureAwait(False)
                    ' A success status with an empty "resultados" still gets cached, so later
                    ' calls for that identifier return the not-found record without querying.
                    If respuesta.IsSuccessStatusCode Then
                        Dim cuerpo As String = Await respuesta.Content.ReadAsStringAsync().ConfigureAwait(False)
                        resultado = Interpretar(cuerpo)
                        ' Only a successful answer is cached. A non-success status, failures and
                        ' cancellations are not cached and are retried on the next call.
                        cache.TryAdd(rut, resultado)
                    End If
                End Using
            End Using
        Catch ex As OperationCanceledException
        Catch ex As Exception
            ' After logging, the caller gets the empty record created before the Try.
            Log(dirdellog, "Consulta ChilePymes: " & ex.Message, "ClsChilePymesService " & ex.StackTrace,
                False, MessageBoxIcon.Information, "Cuadro de Mensaje", False)
        End Try

        Return resultado
    End Function

End Class
