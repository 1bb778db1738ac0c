' Inserts a sales header through a stored procedure and returns the number it reports, together
' with any error messages, on a thread-pool task. Every public property of the header becomes a
' procedure parameter with the same name.
Imports System.Data.SqlClient
Public Class AutoServicioDalVenEncabezadoRInsertar

    Private ReadOnly cadenaConexion As String

    Public Sub New(cadenaConexion As String)
        Me.cadenaConexion = cadenaConexion
    End Sub

    Public Async Function Insertar(encabezado As AutoServicioVenEncabezadoR) As Task(Of (Integer, List(Of String)))
        Dim result As (Integer, List(Of String)) = (0, New List(Of String))

        Await Task.Run(Sub()
                           Try
                               ' A header with enc_autoFolio False is rejected before any
                               ' connection is opened, which returns 0 and one message.
                               If Not encabezado.enc_autoFolio Then
                                   Throw New Exception("Error al insertar encabezado. Es requerido que enc_autoFolio = true.")
                               End If

                               Using cnn As New SqlConnection(Me.cadenaConexion)

                                   cnn.Open()

                                   Using ctl As New SqlCommand("sp_venGrabar_Encabezado_R", cnn)

                                       ctl.CommandType = CommandType.StoredProcedure

                                       ' Parameter names come from property names, so adding or
                                       ' renaming a property of AutoServicioVenEncabezadoR changes
                                       ' the call, and the new name must match a parameter of the
                                       ' procedure.
                                       For Each propiedad As Reflection.PropertyInfo In GetType(AutoServicioVenEncabezadoR).GetProperties()
                                        ctl.Parameters.AddWithValue(String.Format("@{0}", propiedad.Name), propiedad.GetValue(encabezado))
                                       Next

                                       Dim numfolMaximo As Object = ctl.ExecuteScalar()
                                       ' A DBNull result passes this check but fails IsNumeric
                                       ' below; in both cases Item1 stays 0.
                                       If IsNothing(numfolMaximo) Then
                                           Throw New Exception("Resultado vacio.")
                                       End If
                                       If Not IsNumeric(numfolMaximo) Then
                                           Throw New Exception("Resultado no esperado.")
                                       End If

                                       result.Item1 = CType(numfolMaximo, Integer)

                                   End Using
                               End Using
                           Catch ex As Exception
                               result.Item2.Add("Error al insertar encabezado. " & ex.Message)
                           End Try
                       End Sub)

        Return result

    End Function

End Class
