''' <summary>
''' Cliente de S3 (AWSSDK.S3) para una región. Si la variable de entorno AWS_ENDPOINT_URL_S3 tiene
''' una URL, se usa ese servicio compatible con S3 (por ejemplo uno local) en estilo de ruta en vez
''' del de la región. Las credenciales se leen de AWS_ACCESS_KEY_ID y AWS_SECRET_ACCESS_KEY.
''' </summary>
Friend Module ClienteS3

    Friend Function Crear(region As String) As AmazonS3Client
        Dim config As New AmazonS3Config()
        Dim servicio As String = Environment.GetEnvironmentVariable("AWS_ENDPOINT_URL_S3")
        If String.IsNullOrEmpty(servicio) Then
            config.RegionEndpoint = RegionEndpoint.GetBySystemName(region)
        Else
            config.ServiceURL = servicio
            config.ForcePathStyle = True
            config.AuthenticationRegion = region
        End If
        Return New AmazonS3Client(New Runtime.EnvironmentVariablesAWSCredentials(), config)
    End Function

End Module
