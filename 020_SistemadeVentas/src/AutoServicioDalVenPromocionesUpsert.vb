' Sends each promotion in the array to a stored procedure on a thread-pool task, mapping every
' public property to a parameter with the same name, and gathers error messages instead of
' throwing.
Imports System.Data.SqlClient
Public Class AutoServicioDalVenPromocionesUpsert

    Private ReadOnly cadenaConexion As String

    Public Sub New(cadenaConexion As String)
        Me.cadenaConexion = cadenaConexion
    End Sub

    Public Async Function Upsert(promociones As AutoServicioPvtPromocion()) As Task(Of List(Of String))

        ' Inserta detalle
        Dim errores As New List(Of String)

        Await Task.Run(Sub()

                           For Each promocion As AutoServicioPvtPromocion In promociones
                               ' A fresh connection per promotion keeps failures independent: one
                               ' bad row adds a message while the rest are still attempted.
                               Using cnn As New SqlConnection(Me.cadenaConexion)
                                   Try

                                       cnn.Open()

                                       Using ctl As New SqlCommand("sp_pvtPromocionUpsert", cnn)

                                           ctl.CommandType = CommandType.StoredProcedure

                                           ' The property names of AutoServicioPvtPromocion must
                                           ' match the procedure's parameter names, since they are
                                           ' used verbatim with an @ prefix.
                                           For Each propiedad As Reflection.PropertyInfo In GetType(AutoServicioPvtPromocion).GetProperties()
                                            ctl.Parameters.AddWithValue(String.Format("@{0}", propiedad.Name), propiedad.GetValue(promocion))
                                           Next

                                           Dim promociones_id As Object = ctl.ExecuteNonQuery()

                                       End Using
                                   Catch ex As Exception
                                       errores.Add("Error al insertar detalle. " & ex.Message)
                                   End Try
                               End Using
                           Next

                       End Sub)

        ' An empty list means the procedure accepted every promotion.
        Return errores

    End Function

End Class
