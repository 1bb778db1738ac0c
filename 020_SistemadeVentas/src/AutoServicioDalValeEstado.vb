' Runs a stored procedure for one document number on a worker thread and returns its single scalar
' result as an integer, paired with a list of error messages. Failures never escape as exceptions:
' a missing, non-numeric or failed result yields 0 with one message. Each call opens and disposes
' its own connection from the string kept since construction.
Imports System.Data.SqlClient
Public Class AutoServicioDalValeEstado
    Private ReadOnly cadenaConexion As String
    Sub New(cadenaConexion As String)
        Me.cadenaConexion = cadenaConexion
    End Sub
    Public Async Function ObtenerEstado(numdoc As Integer) As Task(Of (Integer, List(Of String)))
        'retorna 0 por nulo o vacío
        Return Await Task.Run(Function() As (Integer, List(Of String))
                                  Dim lista As New List(Of String)
                                  Dim obtenido As Integer = 0
                                  Try
                                      Using con As New SqlConnection(cadenaConexion)
                                          con.Open()
                                          Using cmd As New SqlCommand("sp_cotActualiza_EstadoNP", con)
                                              cmd.CommandType = CommandType.StoredProcedure
                                              cmd.Parameters.AddWithValue("@numdoc", numdoc)
                                              Dim resultado = cmd.ExecuteScalar()
                                              ' ExecuteScalar gives Nothing when the procedure
                                              ' returns no rows, while a database NULL arrives as
                                              ' DBNull and is caught by the numeric check on the
                                              ' next line instead.
                                              If IsNothing(resultado) Then Throw New Exception("Resultado vacio.")
                                              If Not IsNumeric(resultado) Then Throw New Exception("Resultado no esperado.")
                                              obtenido = CInt(resultado)
                                          End Using
                                      End Using
                                  Catch ex As Exception
                                      ' Both exceptions thrown above end here with obtenido still
                                      ' 0, so callers must check the list to tell a failure from a
                                      ' genuine 0 result.
                                      lista.Add("Error al consultar estado vale. " + ex.Message)
                                  End Try
                                  Return (obtenido, lista)
                              End Function)
    End Function
End Class
