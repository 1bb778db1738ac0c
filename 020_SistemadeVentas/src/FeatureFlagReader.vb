' Answers whether a named flag in PriFeatureFlags is on, meaning its Valor column reads SI after
' trimming and upper-casing. Only the last flag read is cached, for 60 seconds, in shared fields
' guarded by one lock. Alternating between two flag names therefore queries the database on every
' call.
Imports System.Data.SqlClient

Public Class FeatureFlagReader

    Private Const CacheSegundos As Integer = 60

    Private Shared ReadOnly _lock As New Object()
    Private Shared _ultimaLectura As DateTime = DateTime.MinValue
    Private Shared _valorCache As String = "NO"
    Private Shared _nombreCache As String = Nothing

    Public Shared Function EstaActivo(nombreFlag As String) As Boolean
        SyncLock _lock
            ' Within 60 seconds of the last successful read of the same flag, the cached answer is
            ' returned without touching the database.
            If String.Equals(_nombreCache, nombreFlag) AndAlso (DateTime.Now - _ultimaLectura).TotalSeconds < CacheSegundos Then
                ' Example: after a read at second 0, a call at second 59 gets the cached answer,
                ' while a call at second 60 fails the check and queries again.
                Return _valorCache = "SI"
            End If

            Try
                Using conn As New SqlConnection(MdlVariables.stringConnectionAdminMaster)
                    conn.Open()
                    Using cmd As New SqlCommand(
                        "SELECT Valor FROM PriFeatureFlags WHERE NombreFlag = @n", conn)
                        cmd.CommandTimeout = 5
                        cmd.Parameters.AddWithValue("@n", nombreFlag)
                        Dim resultado = TryCast(cmd.ExecuteScalar(), String)
                        ' A missing row or a non-text Valor becomes NO, and " si " becomes SI.
                        _valorCache = If(resultado, "NO").Trim().ToUpper()
                        _ultimaLectura = DateTime.Now
                        _nombreCache = nombreFlag
                    End Using
                End Using
            Catch
                _valorCache = "NO"
                _nombreCache = Nothing
            End Try

            Return _valorCache = "SI"
        End SyncLock
    End Function

End Class
