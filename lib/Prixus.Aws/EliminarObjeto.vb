''' <summary>Borra objetos de un bucket.</summary>
Public Module EliminarObjeto

    ''' <summary>Borra el objeto llave. Devuelve True si S3 lo borró, False si lo rechazó.</summary>
    Public Function Eliminar(region As String, bucket As String, llave As String) As Boolean
        Using cliente = ClienteS3.Crear(region)
            Try
                Dim respuesta = cliente.DeleteObject(bucket, llave)
                Return respuesta.HttpStatusCode = Net.HttpStatusCode.NoContent OrElse respuesta.HttpStatusCode = Net.HttpStatusCode.OK
            Catch ex As AmazonS3Exception
                Return False
            End Try
        End Using
    End Function

End Module
