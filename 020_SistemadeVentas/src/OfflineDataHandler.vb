' Reads an OfflineDto from a local JSON file and writes any object to disk as indented JSON, both
' through Newtonsoft.Json.
Imports Newtonsoft.Json

Public Module OfflineDataHandler

    Public Function GetOfflineDataDto(datosPrixusPath As Uri, ByRef [error] As String) As OfflineDto
        Dim salida As OfflineDto = Nothing
        ' Cleared first so an empty string means the read succeeded; on any exception the message
        ' lands here and Nothing is returned.
        [error] = ""

        Try

            Dim json = System.IO.File.ReadAllText(datosPrixusPath.LocalPath)

            salida = JsonConvert.DeserializeObject(Of OfflineDto)(json)
        Catch ex As Exception
            [error] = ex.Message
        End Try
        Return salida
    End Function

    ''' <summary>
    ''' Unlike the reader, write errors are not caught here and reach the caller.
    ''' </summary>
    Public Function WriteClassLikeJsonToDisc(Of T)(targetPath As Uri, objeto As T) As Boolean
        Dim json = JsonConvert.SerializeObject(objeto, Formatting.Indented)

        System.IO.File.WriteAllText(targetPath.LocalPath, json)

        Return IO.File.Exists(targetPath.LocalPath) And json.Length > 1
    End Function

End Module
