' Adds null-aware lookups by column name on data records, and keeps a cached copy of the folio
' statistics fetched for the company.
Imports PeldarexUtiles.DBHandler
Imports Hefesto.DTE
Imports Ayudantes

Module DataRecordExtensions

    <System.Runtime.CompilerServices.Extension()>
    Public Function HasColumn(ByVal dr As IDataRecord, columnName As String) As Boolean
        For i As Integer = 0 To dr.FieldCount - 1
            If dr.GetName(i).Equals(columnName, StringComparison.InvariantCultureIgnoreCase) Then
                If Not IsDBNull(dr(i)) Then
                    Return True
                Else
                    MsgBox(String.Format("El campo {0} tiene valor nulo en base de datos. Esto puede causar que el sistema no funcione bien. Por favor, contacte al administrador.", dr.GetName(i)))
                End If
            End If
        Next
        Return False
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function TryGetValueToString(ByVal dr As IDataRecord, columnName As String) As String
        For i As Integer = 0 To dr.FieldCount - 1
            If dr.GetName(i).Equals(columnName, StringComparison.InvariantCultureIgnoreCase) Then
                If Not IsDBNull(dr(i)) Then
                    Return dr(i).ToString
                End If
            End If
        Next
        Return ""
    End Function

    <System.Runtime.CompilerServices.Extension()>
    Public Function TryGetValueToString(ByVal dr As IDataRecord, columnName As String, defaultValue As String) As String
        For i As Integer = 0 To dr.FieldCount - 1
            If dr.GetName(i).Equals(columnName, StringComparison.InvariantCultureIgnoreCase) Then
                If Not IsDBNull(dr(i)) Then
                    Return dr(i).ToString
                End If
            End If
        Next
        Return defaultValue
    End Function

End Module

Module AutoFolioEstadisticas
    ''' <summary>
    ''' Cache shared by every caller in the process. It is filled on first use, or again when the
    ''' caller asks for a refresh.
    ''' </summary>
    Dim respuesta As Hefesto.sii.get.cafs.HefRespuesta = Nothing

    Public Function ObtenerEstadisticas(Optional actualizar As Boolean = False) As Hefesto.sii.get.cafs.HefRespuesta
        Try
            ' Any failure here, including the invalid-certificate exception, is swallowed, so the
            ' previously cached response is returned, or Nothing on first use.
            If (IsNothing(respuesta) OrElse actualizar) Then
                Dim certificado = ObtenerCertificado()

                If Not certificado.EsValidoAhora Then
                    Throw New Exception("Error de validación certificado.")
                End If

                respuesta = SIMPLE_API.AutoFolios.AutoFolio.ObtenerEstadisticas(
                                                    My.DTE.Estructuras.Empresa.mdlEmpresa.Rut,
                                                    My.DTE.Estructuras.Empresa.mdlEmpresa.DV,
                                                    certificado.Certificado,
                                                    True)
            End If
        Catch ex As Exception
        End Try

        Return respuesta

    End Function

End Module
