' Gets the next folio for a branch, cash register and document type from a SQL Server database,
' running one stored procedure per step. ObtenerFolioOProximoRango chains the steps: it reads the
' next folio, checks that the folio falls in the register's range, and if it does not, asks for a
' value from the next range. Each helper opens and disposes its own connection and maps a NULL
' output to 0 or False, so 0 is the common "nothing found" signal. The steps run on separate
' connections with no transaction around them. Failures are shown to the user in Windows Forms
' message boxes.
Imports System.Data.SqlClient

Public Class ClsFoliosOffline

    ''' <summary>
    ''' Shows a dialog and returns Nothing when no folio can be had; otherwise it returns a number.
    ''' Example: if folio 150 fails the range check and the range procedure returns 201, the method
    ''' returns 201; if that procedure returns 0, the warning is shown instead.
    ''' </summary>
    Public Function ObtenerFolioOProximoRango(stringConnectionMaster As String, suc As Integer, caja As Integer, tipoDoc As Integer) As Long?

        Dim folio As Long = ObtenerProximoFolio(stringConnectionMaster, suc, caja, tipoDoc)
        ' 0 stands both for a NULL output and for a stored 0, so either one ends the method here.
        If folio = 0 Then
            MessageBox.Show("Error: no se pudo obtener folio, intente nuevamente por favor.", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return Nothing
        End If
        Dim existeProximoFolio As Boolean = VerificarFolioEnRango(stringConnectionMaster, folio, suc, caja, tipoDoc)

        If existeProximoFolio Then
            Return folio
        End If

        'si no existe el proximo rango, mandamos alerta
        Dim proximo As Long = ObtenerProximoRango(stringConnectionMaster, folio, suc, caja, tipoDoc)

        If proximo <= 0 Then
            MessageBox.Show("Alerta: no hay folios disponibles, contacte al administrador.", "Alerta", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return Nothing

        End If
        Return proximo

    End Function
    Public Function ObtenerProximoFolio(connectionString As String, sucursal As Integer, caja As Integer, codsii As Integer) As Long
        Dim proximoFolio As Long = 0

        Using connection As New SqlConnection(connectionString)
            connection.Open()

            Using command As New SqlCommand("sp_VenEncabezadoFolioOfflineRead", connection)
                command.CommandType = CommandType.StoredProcedure
                ' Each command gets 180 seconds before it times out, longer than SqlCommand's
                ' 30-second default.
                command.CommandTimeout = 180
                command.Parameters.AddWithValue("@sucursal", sucursal)
                command.Parameters.AddWithValue("@caja", caja)
                command.Parameters.AddWithValue("@codsii", codsii)

                ' The result comes back only through this BigInt output parameter; the row count
                ' from ExecuteNonQuery is ignored.
                Dim outputParameter As New SqlParameter("@folio", SqlDbType.BigInt)
                outputParameter.Direction = ParameterDirection.Output
                command.Parameters.Add(outputParameter)

                command.ExecuteNonQuery()

                proximoFolio = If(outputParameter.Value IsNot DBNull.Value, CLng(outputParameter.Value), 0)
            End Using
        End Using

        Return proximoFolio
    End Function

    Public Function VerificarFolioEnRango(connectionString As String, folio As Long, sucursal As Integer, caja As Integer, tipoDoc As Integer) As Boolean
        Dim isValid As Boolean = False

        Using connection As New SqlConnection(connectionString)
            connection.Open()

            Using command As New SqlCommand("sp_VenFoliosCajaCheckFolioOffline", connection)
                command.CommandType = CommandType.StoredProcedure
                command.CommandTimeout = 180
                command.Parameters.AddWithValue("@folio", folio)
                command.Parameters.AddWithValue("@sucursal", sucursal)
                command.Parameters.AddWithValue("@caja", caja)
                command.Parameters.AddWithValue("@tipoDoc", tipoDoc)

                Dim outputParameter As New SqlParameter("@isValid", SqlDbType.Bit)
                outputParameter.Direction = ParameterDirection.Output
                command.Parameters.Add(outputParameter)

                command.ExecuteNonQuery()

                ' A NULL output counts as not in range.
                isValid = If(outputParameter.Value IsNot DBNull.Value AndAlso CBool(outputParameter.Value), True, False)
            End Using
        End Using

        Return isValid
    End Function

    Public Function ObtenerProximoRango(connectionString As String, folio As Long, sucursal As Integer, caja As Integer, tipoDoc As Integer) As Long
        Dim proximoRango As Long = 0

        Using connection As New SqlConnection(connectionString)
            connection.Open()

            Using command As New SqlCommand("sp_VenFoliosCajaProximoRangoOfflineRead", connection)
                command.CommandType = CommandType.StoredProcedure
                command.CommandTimeout = 180
                command.Parameters.AddWithValue("@folio", folio)
                command.Parameters.AddWithValue("@sucursal", sucursal)
                command.Parameters.AddWithValue("@caja", caja)
                command.Parameters.AddWithValue("@tipoDoc", tipoDoc)

                Dim outputParameter As New SqlParameter("@proximoRango", SqlDbType.BigInt)
                outputParameter.Direction = ParameterDirection.Output
                command.Parameters.Add(outputParameter)

                command.ExecuteNonQuery()

                proximoRango = If(outputParameter.Value IsNot DBNull.Value, CLng(outputParameter.Value), 0)

            End Using
        End Using

        Return proximoRango
    End Function
    Public Function ObtenerProximoFolioDesdeCaja(connectionString As String, folio As Long, sucursal As Integer, caja As Integer, tipoDoc As Integer) As Long
        Dim proximoFolio As Long = 0

        Using connection As New SqlConnection(connectionString)
            connection.Open()

            Using command As New SqlCommand("sp_VenFoliosCajaProximoFolioOfflineRead", connection)
                command.CommandType = CommandType.StoredProcedure
                command.CommandTimeout = 180
                command.Parameters.AddWithValue("@folio", folio)
                command.Parameters.AddWithValue("@sucursal", sucursal)
                command.Parameters.AddWithValue("@caja", caja)
                command.Parameters.AddWithValue("@tipoDoc", tipoDoc)

                Dim outputParameter As New SqlParameter("@proximoFolio", SqlDbType.BigInt)
                outputParameter.Direction = ParameterDirection.Output
                command.Parameters.Add(outputParameter)

                command.ExecuteNonQuery()

                proximoFolio = If(outputParameter.Value IsNot DBNull.Value, CLng(outputParameter.Value), 0)

            End Using
        End Using

        Return proximoFolio
    End Function

End Class
