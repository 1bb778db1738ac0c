Namespace LibreDte.Rest

    ''' <summary>
    ''' Client of the electronic documents (DTE) web service: a document's data and its PDF, for
    ''' the bulk PDF and XML downloads (FrmMenuPrincipal.DescargaMasiva.vb, AcuseDte.vb). Requests carry the session token as a
    ''' bearer token.
    ''' </summary>
    Public Class ServiceDTE

        Private ReadOnly urlBase As String

        Public Sub New(ByVal urlBase As String)
            Me.urlBase = urlBase.TrimEnd("/"c)
        End Sub

        ''' <summary>GET dte/{tipo}/{id}: the documents found under that id.</summary>
        Public Function ObtenerDte(ByVal id As String, ByVal tipo As String, Optional ByVal infoToken As String = "") As RespuestaDTE
            Using cliente = NuevoCliente(infoToken)
                Dim json As String = cliente.GetStringAsync($"{urlBase}/dte/{tipo}/{Uri.EscapeDataString(id)}").Result
                Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of RespuestaDTE)(json)
            End Using
        End Function

        ''' <summary>GET dte/{tipo}/{id}/pdf: the document's PDF.</summary>
        Public Async Function GenerarPdfDteAsync(ByVal id As Integer, ByVal tipo As String, Optional ByVal infoToken As String = "") As Task(Of Byte())
            Using cliente = NuevoCliente(infoToken)
                Return Await cliente.GetByteArrayAsync($"{urlBase}/dte/{tipo}/{id}/pdf")
            End Using
        End Function

        ''' <summary>GET dte/{tipo}/{id}/xml: the document's signed XML.</summary>
        Public Async Function ObtenerXmlDteAsync(ByVal id As Integer, ByVal tipo As String, Optional ByVal infoToken As String = "") As Task(Of Byte())
            Using cliente = NuevoCliente(infoToken)
                Return Await cliente.GetByteArrayAsync($"{urlBase}/dte/{tipo}/{id}/xml")
            End Using
        End Function

        Private Shared Function NuevoCliente(ByVal infoToken As String) As Net.Http.HttpClient
            Dim cliente As New Net.Http.HttpClient()
            If Not String.IsNullOrEmpty(infoToken) Then
                cliente.DefaultRequestHeaders.Authorization = New Net.Http.Headers.AuthenticationHeaderValue("Bearer", infoToken)
            End If
            Return cliente
        End Function

    End Class

    ''' <summary>The service's answer to a search: the documents, as JSON objects.</summary>
    Public Class RespuestaDTE
        Public Property Items As New List(Of Newtonsoft.Json.Linq.JObject)
    End Class

    ''' <summary>Turns one of the service's JSON objects into a model class.</summary>
    Public Class DataServiceDTE
        Public Shared Function Deserialize(Of T)(ByVal item As Object) As T
            Return Newtonsoft.Json.JsonConvert.DeserializeObject(Of T)(item.ToString())
        End Function
    End Class

End Namespace

Namespace LibreDte.Rest.Model

    ''' <summary>A document of the DTE service (its id).</summary>
    Public Class Dte
        Public Property Id As Integer
    End Class

End Namespace
