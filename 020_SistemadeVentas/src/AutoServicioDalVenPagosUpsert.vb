' Writes each payment in the array through a stored procedure on a thread-pool task, using
' reflection to turn every public property into a parameter with the same name. It returns the
' collected error messages.
Imports System.Data.SqlClient
Public Class AutoServicioDalVenPagosUpsert

    Private ReadOnly cadenaConexion As String

    Public Sub New(cadenaConexion As String)
        Me.cadenaConexion = cadenaConexion
    End Sub

    Public Async Function Upsert(pagos As AutoServicioPvtPago()) As Task(Of List(Of String))

        ' Inserta detalle
        Dim errores As New List(Of String)

        Await Task.Run(Sub()

                           For Each pago As AutoServicioPvtPago In pagos
                               ' Each payment has its own connection and there is no shared
                               ' transaction, so a failure is recorded, the loop moves on, and
                               ' earlier payments stay written.
                               Using cnn As New SqlConnection(Me.cadenaConexion)
                                   Try

                                       cnn.Open()

                                       Using ctl As New SqlCommand("sp_pvtPagosUpsert", cnn)

                                           ctl.CommandType = CommandType.StoredProcedure

                                           For Each propiedad As Reflection.PropertyInfo In GetType(AutoServicioPvtPago).GetProperties()
                                            ctl.Parameters.AddWithValue(String.Format("@{0}", propiedad.Name), propiedad.GetValue(pago))
                                           Next

                                           ' The affected-row count is not used; success is judged
                                           ' only by the absence of an exception.
                                           Dim promociones_id As Object = ctl.ExecuteNonQuery()

                                       End Using
                                   Catch ex As Exception
                                       errores.Add("Error al insertar detalle. " & ex.Message)
                                   End Try
                               End Using
                           Next

                       End Sub)

        ' An empty list means every payment was written.
        Return errores

    End Function

End Class
