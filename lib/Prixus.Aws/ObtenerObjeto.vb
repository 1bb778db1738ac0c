''' <summary>Descarga objetos de un bucket.</summary>
Public Module ObtenerObjeto

    ''' <summary>Descarga el objeto llave como imagen; Nothing si S3 no lo entrega.</summary>
    Public Function ObtenerImagen(region As String, bucket As String, llave As String) As Image
        Using cliente = ClienteS3.Crear(region)
            Try
                Using respuesta = cliente.GetObject(bucket, llave)
                    Dim copia As New MemoryStream()
                    respuesta.ResponseStream.CopyTo(copia)
                    copia.Position = 0
                    Return Image.FromStream(copia)
                End Using
            Catch ex As AmazonS3Exception
                Return Nothing
            End Try
        End Using
    End Function

End Module
