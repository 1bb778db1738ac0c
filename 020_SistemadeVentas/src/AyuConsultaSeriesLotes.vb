Imports System.Data.SqlClient
''' <summary>Series and lots of the article CODBUS with their balance (sp_invLotesSeries, as ClsLotes.LeerSaldoLotes reads it).</summary>
Public Class AyuConsultaSeriesLotes
    Public Property CODBUS As String

    Private Sub AyuConsultaSeriesLotes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "SERIES Y LOTES " & CODBUS
        Using cn As New SqlConnection(StrCon)
            Dim da As New SqlDataAdapter("EXEC sp_invLotesSeries @codBus", cn)
            da.SelectCommand.Parameters.AddWithValue("@codBus", If(CODBUS, ""))
            Dim dt As New DataTable
            da.Fill(dt)
            dgvAyuda.DataSource = dt
        End Using
    End Sub
End Class
