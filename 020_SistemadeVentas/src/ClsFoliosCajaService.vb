' Calls a REST endpoint that reads the available folios for one contract, company, branch, cash
' register and document type, with a bearer token and a JSON Accept header. The constructor sets
' the base address and these headers once, on a single HttpClient that every GetFolios call
' reuses. GetFolios blocks on each async call and turns every outcome into one string.
' ExtractMessageFromJson pulls a readable message out of error bodies.
Imports System
Imports System.Net
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json

Public Class ClsFoliosCajaService

    Private ReadOnly httpClient As HttpClient

    Public Sub New(token As String)
        httpClient = New HttpClient()
        httpClient.BaseAddress = New Uri("https://api5.prixuserp.example/")
        httpClient.DefaultRequestHeaders.Authorization = New AuthenticationHeaderValue("Bearer", token)
        httpClient.DefaultRequestHeaders.Accept.Add(New MediaTypeWithQualityHeaderValue("application/json"))

    End Sub


    ''' <summary>
    ''' Callers always get a string and must tell outcomes apart by its content: the raw JSON on
    ''' success, a fixed Spanish notice on 204, the server's message on an error status, or text
    ''' starting "Excepción:" when the request throws.
    ''' </summary>
    Public Function GetFolios(idContrato As Integer, idEmpresa As Integer, suc As Integer, caja As Integer, tipoDoc As Integer) As String
        Try
            Dim queryParameters As String = $"?idContrato={idContrato}&idEmpresa={idEmpresa}&suc={suc}&caja={caja}&tipoDoc={tipoDoc}"
            Dim response As HttpResponseMessage = httpClient.GetAsync($"peldarex/autoservicio/folios/read{queryParameters}").Result
            ' 204 must be tested first because it is a 2xx code: IsSuccessStatusCode would also
            ' accept it and return the empty body.
            If response.StatusCode = HttpStatusCode.NoContent Then
                Return "No se encontró ningún folio disponible para la caja especificada."
            ElseIf response.IsSuccessStatusCode Then
                Return response.Content.ReadAsStringAsync().Result
            Else
                Dim errorMessage As String = response.Content.ReadAsStringAsync().Result
                Dim message As String = ExtractMessageFromJson(errorMessage)
                ' Trimming double quotes also cleans an error body that was a bare JSON string,
                ' which comes back from ExtractMessageFromJson unchanged.
                Return message.Trim(""""c)
            End If
        Catch ex As Exception
            Return $"Excepción: {ex.Message}"
        End Try
    End Function

    Private Function ExtractMessageFromJson(jsonContent As String) As String
        ' Searching past the 10-character "message": key finds the opening quote of its value, even
        ' after spaces. For example, {"message":"Sin folios"} gives a start index of 12 and yields Sin folios.
        Dim keyIndex As Integer = jsonContent.IndexOf("""message"":")
        If keyIndex < 0 Then Return jsonContent
        Dim startIndex As Integer = jsonContent.IndexOf("""", keyIndex + 10) + 1
        Dim endIndex As Integer = If(startIndex > 0, jsonContent.IndexOf("""", startIndex), -1)
        If startIndex > 0 AndAlso endIndex > 0 Then
            Return jsonContent.Substring(startIndex, endIndex - startIndex)
        End If
        Return jsonContent
    End Function

End Class
