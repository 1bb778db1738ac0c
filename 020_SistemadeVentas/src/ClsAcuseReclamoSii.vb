Imports System.Net.Http
Imports System.Text
Imports Newtonsoft.Json

Public Class ClsAcuseReclamoSii
    ''' <summary>
    ''' Posts one buyer acceptance or claim for a received document and returns the raw response
    ''' body. Every failure, including a non-success status, reaches the caller as a plain Exception
    ''' with a message.
    ''' </summary>
    Public Shared Async Function RegistrarAcuseAsync(jwtToken As String, idContrato As Integer, idEmpresa As Integer, rutEmisor As String, digEmisor As String,
                                                     tipoDTE As Integer, folio As Integer, codReclamo As String) As Task(Of String)
        ' Definir la URL del endpoint
        Dim url As String = urlApiGestion & "/dte/aceptacionreclamo"

        ' Crear el cuerpo de la solicitud (body)
        Dim body = New With {
            .IdContrato = idContrato,
            .IdEmpresa = idEmpresa,
            .RutEmisor = rutEmisor,
            .DigEmisor = digEmisor,
            .TipoDTE = tipoDTE,
            .Folio = folio,
            .CodReclamo = codReclamo
        }

        ' Serializar el objeto body a JSON
        Dim jsonBody As String = JsonConvert.SerializeObject(body)


        ' Configurar el cliente HTTP
        Using client As New HttpClient()
            ' Agregar el token de autorización
            client.DefaultRequestHeaders.Authorization = New Net.Http.Headers.AuthenticationHeaderValue("Bearer", jwtToken)

            ' Crear un contenido JSON para la solicitud POST
            Dim content As New StringContent(jsonBody, Encoding.UTF8, "application/json")

            ' The Catch below also catches the Exception thrown for a non-success status. Callers
            ' get only the message text, prefixed again, and never the original exception type.
            Try
                ' Llamar al endpoint con el cuerpo de la solicitud
                Dim response As HttpResponseMessage = Await client.PostAsync(url, content)

                ' Verificar el estado de la respuesta
                If response.IsSuccessStatusCode Then
                    ' Leer el contenido de la respuesta
                    Return Await response.Content.ReadAsStringAsync()
                Else
                    ' Leer el contenido del error
                    Dim errorContent As String = Await response.Content.ReadAsStringAsync()
                    ' The status code and the service's error body are both kept in the message,
                    ' because they are the only detail that survives the rewrap.
                    Throw New Exception($"Error en la solicitud: {response.StatusCode} - {errorContent}")
                End If

            Catch ex As Exception
                ' Manejar cualquier error
                Throw New Exception("Error al consumir el endpoint: " & ex.Message)
            End Try
        End Using

    End Function

End Class
