' Loads the detail rows of one voucher into a DataTable through a stored procedure on a worker
' thread, returning the table with a list of error messages instead of throwing. An empty result
' counts as an error, so a non-empty list means either no rows or a failure. Each call builds and
' disposes its own connection from the constructor's string.
Imports System.Data.SqlClient
Public Class AutoServicioDalValeLeerDetalles
    Private ReadOnly cadenaConexion As String
    Sub New(cadenaConexion As String)
        Me.cadenaConexion = cadenaConexion
    End Sub
    Public Async Function IntentarObtenerDetalleVale(codsii As Integer, numinv As Integer) As Task(Of (DataTable, List(Of String)))
        Return Await Task.Run(Function() As (DataTable, List(Of String))
                                  Dim dt As New DataTable, errores As New List(Of String)
                                  Try
                                      Using con As New SqlConnection(cadenaConexion)
                                      con.Open()
                                      Dim ssql As String = "sp_venDetallePuntoVenta"
                                      Using da As New SqlDataAdapter(ssql, con)
                                      da.SelectCommand.CommandType = CommandType.StoredProcedure
                                      ' @tipo is always 2 and @grudoc always 0, and each input
                                      ' fills two parameters: codsii 33 with numinv 100 sends
                                      ' @coddoc 33, @origendoc 33, @numinv 100 and @referencia
                                      ' 100.
                                      da.SelectCommand.Parameters.AddWithValue("@tipo", 2)
                                      da.SelectCommand.Parameters.AddWithValue("@coddoc", codsii)
                                      da.SelectCommand.Parameters.AddWithValue("@numinv", numinv)
                                      da.SelectCommand.Parameters.AddWithValue("@origendoc", codsii)
                                      da.SelectCommand.Parameters.AddWithValue("@grudoc", 0)
                                      da.SelectCommand.Parameters.AddWithValue("@referencia", numinv)
                                      ' Fill reuses the connection already opened above and leaves
                                      ' it open, and the outer Using closes it.
                                      da.Fill(dt)
                                      If dt.Rows.Count < 1 Then errores.Add("Error, no se obtuvo ningún detalle.")
                                      End Using
                                      End Using
                                  Catch ex As Exception
                                      errores.Add("Error al obtener detalles de vale." & ex.Message)
                                  End Try
                                  Return (dt, errores)
                              End Function)
    End Function
End Class
