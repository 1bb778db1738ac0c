' Publishes files of a DTE to S3. ProcesarPdf417 renders the PDF417 stamp as PNG, writes it to a
' per-call temp folder, uploads it, gets a link valid for ten years and stores that link in the
' database through a stored procedure. SubirXmlDte uploads the XML and returns its link. In
' ProcesarPdf417, the upload, link and database stages each get up to three attempts with growing
' pauses; a stage that still fails throws with the last error as inner exception, and later stages
' never run. Temp files and their folders are removed on every exit path.
Imports System.Data.SqlClient
Imports System.Drawing

Public NotInheritable Class clsAwsDte

    Private sub New()
    End Sub

    Private Const MAX_REINTENTOS As Integer = 3
    Private Const ESPERA_ENTRE_REINTENTOS_MS As Integer = 1000

    ''' <summary>
    ''' Requires a DTE that carries a TED. Its TipoDTE and FolioDTE become codsii and numinv, which
    ''' name the file and, together with coddoc and grudoc, identify the row whose PDF417 link is
    ''' updated.
    ''' </summary>
    Public Shared Sub ProcesarPdf417(
        dte As ChileSystems.DTE.Engine.Documento.DTE,
        idContrato As Integer,
        numlegal As Integer,
        coddoc As Integer,
        grudoc As Integer,
        connectionString As String,
        Optional bucketRegion As String = "sa-east-1",
        Optional bucket As String = "bucket-ejemplo")

        If dte Is Nothing Then
            Throw New ArgumentNullException("dte", "El objeto DTE no puede ser Nothing")
        End If

        Dim ted = ObtenerTed(dte)

        If ted Is Nothing OrElse ted.DatosBasicos Is Nothing Then
            Throw New ArgumentException("El DTE no tiene TED (timbre electrónico)", "dte")
        End If

        Dim codsii As Integer = ted.DatosBasicos.TipoDTE
        Dim numinv As Long = ted.DatosBasicos.FolioDTE

        ' localFilePath stays Nothing until the file is saved, which lets the Finally block skip
        ' cleanup when an earlier step failed. lastEx holds the latest failure across all stages
        ' and becomes the inner exception of the final error.
        Dim localFilePath As String = Nothing
        Dim lastEx As Exception = Nothing

        Try
            ' 1) Generar imagen PNG del timbre PDF417
            Dim imageBytes = GenerarImagenTimbre(dte, codsii, numinv)

            ' 2) Guardar archivo temporal con el nombre EXACTO
            Dim baseName = $"{codsii}_{numinv}"
            localFilePath = SaveTempFile(imageBytes, baseName, ".png")

            If String.IsNullOrWhiteSpace(localFilePath) OrElse Not IO.File.Exists(localFilePath) Then
                Throw New IO.IOException($"No se pudo guardar archivo temporal del PDF417: {localFilePath}")
            End If

            ' 3) Construir ruta S3
            Dim folder As String = $"{idContrato}/{numlegal}/"
            Dim objectKey As String = $"{folder}{baseName}.png"

            ' 4) Subir archivo con reintentos
            Dim ok As Boolean = False
            For intento As Integer = 1 To MAX_REINTENTOS
                Try
                    ok = Prixus.Aws.AgregarArchivo.Agregar(bucketRegion, bucket, folder, localFilePath)
                    If ok Then Exit For
                    lastEx = New Exception($"AgregarArchivo.Agregar retornó False en intento {intento}")
                Catch ex As Exception
                    lastEx = ex
                End Try
                ' Pauses grow with the attempt number: 1000 ms after the first miss, 2000 ms after
                ' the second and none after the last, so a failing stage adds about 3 s.
                If intento < MAX_REINTENTOS Then
                    Threading.Thread.Sleep(ESPERA_ENTRE_REINTENTOS_MS * intento)
                End If
            Next

            ' A False return and an exception count the same; after three misses this stage throws
            ' and nothing later runs.
            If Not ok Then
                Throw New Exception($"Falló subida a S3 después de {MAX_REINTENTOS} intentos. Bucket={bucket}, Key={objectKey}", lastEx)
            End If

            ' 5) Generar URL con reintentos
            Dim url As String = Nothing
            For intento As Integer = 1 To MAX_REINTENTOS
                Try
                    url = Prixus.Aws.GenerarLink.Generar(bucketRegion, bucket, objectKey, DateTime.Now.AddYears(10))
                    ' An empty or null link counts as a failed attempt, just like an exception.
                    If Not String.IsNullOrEmpty(url) Then Exit For
                    lastEx = New Exception($"GenerarLink.Generar retornó vacío en intento {intento}")
                Catch ex As Exception
                    lastEx = ex
                End Try
                If intento < MAX_REINTENTOS Then
                    Threading.Thread.Sleep(ESPERA_ENTRE_REINTENTOS_MS * intento)
                End If
            Next

            If String.IsNullOrEmpty(url) Then
                Throw New Exception($"Falló generar URL después de {MAX_REINTENTOS} intentos. ObjectKey={objectKey}", lastEx)
            End If

            ' 6) Guardar URL en BD con reintentos
            Dim updated As Boolean = False
            For intento As Integer = 1 To MAX_REINTENTOS
                Try
                    ' UpdateUrlPdf417Aws returns False when the procedure reports no affected row,
                    ' so a missing row is retried too before the stage fails.
                    updated = UpdateUrlPdf417Aws(connectionString, url, coddoc, codsii, grudoc, numinv)
                    If updated Then Exit For
                    lastEx = New Exception($"UpdateUrlPdf417Aws retornó False en intento {intento}")
                Catch ex As Exception
                    lastEx = ex
                End Try
                If intento < MAX_REINTENTOS Then
                    Threading.Thread.Sleep(ESPERA_ENTRE_REINTENTOS_MS * intento)
                End If
            Next

            If Not updated Then
                Throw New Exception($"Falló actualizar URL en BD después de {MAX_REINTENTOS} intentos. coddoc={coddoc}, codsii={codsii}, grudoc={grudoc}, numinv={numinv}", lastEx)
            End If

        Finally
            ' Deletes the PNG and then its GUID folder recursively, leaving the shared dte_pdf417
            ' parent in place. Cleanup errors are swallowed so they neither hide the original
            ' exception nor turn a success into a failure.
            If Not String.IsNullOrWhiteSpace(localFilePath) Then
                Try
                    If IO.File.Exists(localFilePath) Then
                        IO.File.Delete(localFilePath)
                    End If
                    Dim tempDir As String = IO.Path.GetDirectoryName(localFilePath)
                    If IO.Directory.Exists(tempDir) Then IO.Directory.Delete(tempDir, True)
                Catch
                End Try
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Renders the stamp through TimbrePDF417 and returns its PNG bytes. A missing bitmap throws
    ''' with whatever text the call left in timbreMssg, and an empty encoding also throws, so
    ''' callers only ever receive non-empty bytes.
    ''' </summary>
    Friend Shared Function GenerarImagenTimbre(dte As ChileSystems.DTE.Engine.Documento.DTE, codsii As Integer, numinv As Long) As Byte()
        Dim imageBytes As Byte()

        Dim timbreMssg As String = String.Empty
        Using bitmapPdf417 As Bitmap = dte.TimbrePDF417(timbreMssg)
            If bitmapPdf417 Is Nothing Then
                Throw New Exception($"No se pudo generar imagen del timbre PDF417. codsii={codsii}, numinv={numinv}. Log: {timbreMssg}")
            End If

            Using ms As New IO.MemoryStream()
                bitmapPdf417.Save(ms, Imaging.ImageFormat.Png)
                imageBytes = ms.ToArray()
                If imageBytes Is Nothing OrElse imageBytes.Length = 0 Then
                    Throw New Exception($"La imagen del timbre PDF417 está vacía. codsii={codsii}, numinv={numinv}")
                End If
            End Using
        End Using

        Return imageBytes
    End Function

    ''' <summary>
    ''' Prefers the TED of Documento when Documento exists and has a non-empty Id, and otherwise
    ''' falls back to Exportaciones. It returns Nothing when neither applies, which ProcesarPdf417
    ''' turns into ArgumentException.
    ''' </summary>
    Private Shared Function ObtenerTed(dte As ChileSystems.DTE.Engine.Documento.DTE) As ChileSystems.DTE.Engine.Documento.TimbreElectronico
        If dte.Documento IsNot Nothing AndAlso Not String.IsNullOrEmpty(dte.Documento.Id) Then
            Return dte.Documento.TED
        ElseIf dte.Exportaciones IsNot Nothing Then
            Return dte.Exportaciones.TED
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Each call gets its own GUID folder under the temp path, so concurrent calls for the same
    ''' codsii and folio keep the exact file name without overwriting each other.
    ''' </summary>
    Private Shared Function SaveTempFile(bytesData As Byte(), baseName As String, ext As String) As String
        Dim tempDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "dte_pdf417", Guid.NewGuid().ToString())
        IO.Directory.CreateDirectory(tempDir)

        Dim filePath As String = IO.Path.Combine(tempDir, baseName & ext)
        IO.File.WriteAllBytes(filePath, bytesData)
        Return filePath
    End Function

    ''' <summary>
    ''' Single-attempt counterpart for the XML. It uploads to
    ''' "{idContrato}/{numlegal}/xmlventas/{codsii}_{numinv}.xml" in a fixed region and bucket and
    ''' returns the ten-year link. It throws if the upload returns False or the link is empty;
    ''' numlegal is text here, and nothing is written to the database.
    ''' </summary>
    Public Shared Function SubirXmlDte(
        xmlBytes As Byte(),
        idContrato As Integer,
        numlegal As String,
        codsii As Integer,
        numinv As Long) As String

        Dim bucketRegion = "sa-east-1"
        Dim bucket = "bucket-ejemplo"

        Dim folder As String = String.Format("{0}/{1}/xmlventas/", idContrato, numlegal)
        Dim fileName As String = String.Format("{0}_{1}.xml", codsii, numinv)
        Dim objectKey As String = folder & fileName

        ' This temp folder sits directly under the temp path and is deleted whole in the Finally
        ' block, even when the write or the upload fails.
        Dim tempDir As String = IO.Path.Combine(IO.Path.GetTempPath(), "dte_xml_" & Guid.NewGuid().ToString())
        IO.Directory.CreateDirectory(tempDir)
        Dim filePath As String = IO.Path.Combine(tempDir, fileName)

        Try
            IO.File.WriteAllBytes(filePath, xmlBytes)

            Dim ok = Prixus.Aws.AgregarArchivo.Agregar(bucketRegion, bucket, folder, filePath)
            If Not ok Then Throw New Exception("AgregarArchivo devolvió false")

            Dim links = Prixus.Aws.GenerarLink.Generar(bucketRegion, bucket, objectKey, DateTime.Now.AddYears(10))

            If String.IsNullOrEmpty(links) Then Throw New Exception("GenerarLink devolvió vacío")

            Return links

        Finally
            Try
                If IO.File.Exists(filePath) Then IO.File.Delete(filePath)
                If IO.Directory.Exists(tempDir) Then IO.Directory.Delete(tempDir, True)
            Catch
            End Try
        End Try
    End Function

    Private Shared Function UpdateUrlPdf417Aws(connectionString As String, valor As String, coddoc As Integer, codsii As Integer, grudoc As Integer, numinv As Long) As Boolean
        Using connection As New SqlConnection(connectionString)
            Using command As New SqlCommand("dbo.sp_Api10_VenEncabezadoUpdateUrlPdf417Aws", connection)
                command.CommandType = CommandType.StoredProcedure

                Dim pValor = New SqlParameter("@valor", SqlDbType.NVarChar, -1)
                ' A Nothing link is sent as DBNull rather than as an empty string.
                pValor.Value = If(valor Is Nothing, CType(DBNull.Value, Object), CType(valor, Object))
                command.Parameters.Add(pValor)

                command.Parameters.Add(New SqlParameter("@coddoc", SqlDbType.Int) With {.Value = coddoc})
                command.Parameters.Add(New SqlParameter("@codsii", SqlDbType.Int) With {.Value = codsii})
                command.Parameters.Add(New SqlParameter("@grudoc", SqlDbType.Int) With {.Value = grudoc})
                command.Parameters.Add(New SqlParameter("@numinv", SqlDbType.VarChar, 50) With {.Value = numinv.ToString()})

                Dim outputParam As New SqlParameter("@rows_affected", SqlDbType.Int)
                outputParam.Direction = ParameterDirection.Output
                command.Parameters.Add(outputParam)

                connection.Open()
                command.ExecuteNonQuery()

                Dim rowsAffected As Integer = 0
                If TypeOf outputParam.Value Is Integer Then
                    rowsAffected = CInt(outputParam.Value)
                End If

                Return rowsAffected > 0
            End Using
        End Using
    End Function

End Class
