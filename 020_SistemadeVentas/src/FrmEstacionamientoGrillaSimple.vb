Imports System.Data.SqlClient

''' <summary>The vehicles still inside (the parking grid's pending stays), refreshed every few seconds.</summary>
Public Class FrmEstacionamientoGrillaSimple

    ''' <summary>
    ''' Setting the index raises SelectedIndexChanged, which loads the white list, so the grid is
    ''' filled when the form opens.
    ''' </summary>
    Private Sub FrmEstacionamientoGrillaSimple_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Refrescar()
        ' Refrescar runs once here so the grid is filled before the timer's first tick; each tick
        ' then reads the list again.
        TmrRefrescar.Start()
    End Sub

    Private Sub TmrRefrescar_Tick(sender As Object, e As EventArgs) Handles TmrRefrescar.Tick
        Refrescar()
    End Sub

    Private Sub Refrescar()
        Dim dt As New DataTable
        Try
            Using cn As New SqlConnection(StrCon), cmd As New SqlCommand("sp_venEstacionamientoListar", cn)
                cmd.CommandType = CommandType.StoredProcedure
                ' The dates run from 1900-01-01 to a day after now, so every stay entered up to
                ' this moment falls inside the range; the empty plate and vale strings are passed
                ' as those filters.
                cmd.Parameters.Add("@fecini", SqlDbType.DateTime).Value = DateSerial(1900, 1, 1)
                cmd.Parameters.Add("@fecfin", SqlDbType.DateTime).Value = Now.AddDays(1)
                cmd.Parameters.Add("@tipo", SqlDbType.Int).Value = 1
                cmd.Parameters.AddWithValue("@patente", "")
                cmd.Parameters.AddWithValue("@vale", "")
                cn.Open()
                Using dr = cmd.ExecuteReader()
                    dt.Load(dr)
                End Using
            End Using
        Catch ex As Exception
            ' On any error the method leaves before the grid is touched, so the grid and the count
            ' keep the last read that worked.
            Exit Sub
        End Try
        DgvSumario.DataSource = dt
        ' The count is the rows the procedure returned; for example, three rows show "Pendientes:
        ' 3".
        LblPendientes.Text = $"Pendientes: {dt.Rows.Count}"
    End Sub
End Class
