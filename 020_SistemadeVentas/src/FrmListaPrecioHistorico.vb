Imports System.Data.SqlClient
''' <summary>
''' Prices of a list over time: every price the list's lines were given (venListaPrecioHistorico, written by
''' the price-list procedures), newest first, for one article or all.
''' </summary>
Public Class FrmListaPrecioHistorico

    Private Sub FrmListaPrecioHistorico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FrmListaPrecioRangos.CargaListas(CmbLista)
    End Sub

    Public Sub Consulta()
        If CmbLista.SelectedValue Is Nothing Then Exit Sub
        Using cn As New SqlConnection(StrCon)
            Dim da As New SqlDataAdapter("SELECT h.fecha, h.codbus, a.nomart, h.valor1 AS neto, h.valorBruto1 AS bruto, h.login FROM venListaPrecioHistorico AS h LEFT JOIN InvArticulos AS a ON a.codbus = h.codbus WHERE h.codlis = @codlis AND (@codbus = '' OR h.codbus = @codbus) ORDER BY h.fecha DESC, h.id DESC", cn)
            da.SelectCommand.Parameters.AddWithValue("@codlis", CInt(CmbLista.SelectedValue))
            da.SelectCommand.Parameters.AddWithValue("@codbus", TxtCodBus.Text.Trim)
            Dim dt As New DataTable
            da.Fill(dt)
            DgvHistorico.DataSource = dt
        End Using
    End Sub

    Private Sub BtnConsultar_Click(sender As Object, e As EventArgs) Handles BtnConsultar.Click
        Consulta()
    End Sub

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Me.Close()
    End Sub
End Class
