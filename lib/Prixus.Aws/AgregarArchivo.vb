''' <summary>Sube un archivo local a un bucket.</summary>
Public Module AgregarArchivo

    ''' <summary>
    ''' Sube archivoLocal con la llave carpeta + nombre del archivo (carpeta termina en "/").
    ''' Devuelve True si S3 lo aceptó, False si S3 lo rechazó. El cuerpo va firmado entero, sin
    ''' codificación por trozos, que no todos los servicios compatibles con S3 entienden.
    ''' </summary>
    Public Function Agregar(region As String, bucket As String, carpeta As String, archivoLocal As String) As Boolean
        Using cliente = ClienteS3.Crear(region)
            Dim solicitud As New PutObjectRequest With {
                .BucketName = bucket,
                .Key = carpeta & Path.GetFileName(archivoLocal),
                .FilePath = archivoLocal,
                .UseChunkEncoding = False
            }
            Try
                Dim respuesta = cliente.PutObject(solicitud)
                Return respuesta.HttpStatusCode = Net.HttpStatusCode.OK
            Catch ex As AmazonS3Exception
                Return False
            End Try
        End Using
    End Function

End Module
