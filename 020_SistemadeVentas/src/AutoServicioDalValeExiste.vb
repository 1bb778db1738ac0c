' Asks a stored procedure whether a document, identified by code and number, already exists, and
' returns the answer with any error messages instead of throwing. The blocking database call runs
' on a thread-pool task while the caller awaits it.
Imports System.Data.SqlClient
Public Class AutoServicioDalValeExiste

    Private ReadOnly cadenaConexion As String

    Public Sub New(cadenaConexion As String)
        Me.cadenaConexion = cadenaConexion
    End Sub

    Public Async Function ValeExiste(coddoc As Integer, numdoc As Integer) As Task(Of (Boolean, List(Of String)))

        ' Existe stays False unless the query succeeds with 1, so an empty errores list is how the
        ' caller tells a real "does not exist" from a failure.
        Dim resultado As (Existe As Boolean, errores As List(Of String)) = (False, New List(Of String))

        Await Task.Run(Sub()

                           Try

                               Using cnn As New SqlConnection(Me.cadenaConexion)

                                   cnn.Open()

                                   Using ctl As New SqlCommand("sp_cotNotaPedidoExiste", cnn)
                                       ctl.CommandType = CommandType.StoredProcedure

                                       ctl.Parameters.AddWithValue("@coddoc", coddoc)
                                       ctl.Parameters.AddWithValue("@numdoc", numdoc)

                                       Dim obj As Object = ctl.ExecuteScalar()
                                       If IsNothing(obj) Then
                                           Throw New Exception("Resultado vacio.")
                                       End If
                                       ' A DBNull result passes the IsNothing check but fails
                                       ' IsNumeric, so it is reported here as an unexpected
                                       ' result.
                                       If Not IsNumeric(obj) Then
                                           Throw New Exception("Resultado no esperado.")
                                       End If
                                       ' Only 0 and 1 are accepted; a scalar of 2, for example,
                                       ' becomes an error message rather than being read as True.
                                       If CType(obj, Integer) <> 0 And CType(obj, Integer) <> 1 Then
                                           Throw New Exception("Resultado no esperado.")
                                       End If

                                       resultado.Existe = CType(obj, Integer) = 1

                                   End Using
                               End Using
                           Catch ex As Exception
                               resultado.errores.Add("Error al consultar existencia vale. " & ex.Message)
                           End Try
                       End Sub)

        Return resultado
    End Function

End Class
