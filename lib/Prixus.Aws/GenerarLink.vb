''' <summary>Enlace firmado para descargar un objeto.</summary>
Public Module GenerarLink

    ''' <summary>Devuelve la URL firmada (GET) del objeto llave, válida hasta expira.</summary>
    Public Function Generar(region As String, bucket As String, llave As String, expira As DateTime) As String
        ' Los enlaces se piden a años plazo; la firma V4 no admite más de 7 días, así que el
        ' enlace se firma con la versión 2, que acepta cualquier fecha.
        AWSConfigsS3.UseSignatureVersion4 = False
        Using cliente = ClienteS3.Crear(region)
            Dim solicitud As New GetPreSignedUrlRequest With {
                .BucketName = bucket,
                .Key = llave,
                .Verb = HttpVerb.GET,
                .Expires = expira,
                .Protocol = If(EsHttp(cliente.Config.ServiceURL), Protocol.HTTP, Protocol.HTTPS)
            }
            Return cliente.GetPreSignedURL(solicitud)
        End Using
    End Function

    ''' <summary>Un servicio local configurado con http:// da enlaces http.</summary>
    Private Function EsHttp(servicio As String) As Boolean
        Return servicio IsNot Nothing AndAlso servicio.StartsWith("http://", StringComparison.OrdinalIgnoreCase)
    End Function

End Module
