Imports System.Data.SqlClient

''' <summary>
''' The cash counted before the close (FrmMenuPrincipal.ContratosSinFacturar, Tag 0): how many of each bill and coin the open session of
''' this machine's cash desk holds, saved in pvtDetalleEfectivo (tipo 2 bills, 1 coins, as report 013 reads them) with the total in
''' pvtMovCajaEnc.efectivo; the close (FrmCerrarCaja) then opens on that session.
''' </summary>
Public Class FrmIgresoefectivo
    Private caja, sucursal, cajero As Integer
    Private ReadOnly Efectivo As New DataTable

    Private Sub FrmIgresoefectivo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "Ingreso de Efectivo: " & FrmIngresoBoleta.LeerCaja(caja, sucursal, cajero)
        Efectivo.Columns.Add("tipo", GetType(Integer))
        Efectivo.Columns.Add("valor", GetType(Integer))
        Efectivo.Columns.Add("cantidad", GetType(Integer))
        Efectivo.Columns.Add("total", GetType(Decimal))
        For Each valor In {20000, 10000, 5000, 2000, 1000}
            Efectivo.Rows.Add(2, valor, 0, 0D)
        Next
        For Each valor In {500, 100, 50, 10}
            Efectivo.Rows.Add(1, valor, 0, 0D)
        Next
        DgvEfectivo.DataSource = Efectivo
        DgvEfectivo.Columns("tipo").Visible = False
        DgvEfectivo.Columns("valor").ReadOnly = True
        DgvEfectivo.Columns("total").ReadOnly = True
    End Sub

    Private Sub DgvEfectivo_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DgvEfectivo.CellEndEdit
        Totalizar()
    End Sub

    Private Function Totalizar() As Decimal
        For Each fila As DataRow In Efectivo.Rows
            fila("total") = CDec(fila("valor")) * CInt(fila("cantidad"))
        Next
        Dim total = Efectivo.Rows.Cast(Of DataRow)().Sum(Function(f) CDec(f("total")))
        TxtTotal.Text = total.ToString("0")
        Return total
    End Function

    ''' <summary>Saves the count in the open session; 0 when the cash desk has none.</summary>
    Public Function Grabar() As Long
        Dim total = Totalizar()
        Dim sesion = FrmIngresoBoleta.SesionCaja(caja, sucursal, cajero, False)
        If sesion = 0 Then
            Alerta_Msgbox("La caja no tiene una apertura sin cerrar", "Alerta")
            Return 0
        End If
        FrmIngresoBoleta.Ejecutar("DELETE FROM pvtDetalleEfectivo WHERE correlativo = @sesion", New SqlParameter("@sesion", sesion))
        For Each fila As DataRow In Efectivo.Select("cantidad > 0")
            FrmIngresoBoleta.Ejecutar("INSERT INTO pvtDetalleEfectivo (correlativo, tipo, valor, cantidad, total) VALUES (@sesion, @tipo, @valor, @cantidad, @total)",
                                      New SqlParameter("@sesion", sesion), New SqlParameter("@tipo", fila("tipo")), New SqlParameter("@valor", fila("valor")),
                                      New SqlParameter("@cantidad", fila("cantidad")), New SqlParameter("@total", fila("total")))
        Next
        FrmIngresoBoleta.Ejecutar("UPDATE pvtMovCajaEnc SET efectivo = @total WHERE correlativo = @sesion", New SqlParameter("@total", total), New SqlParameter("@sesion", sesion))
        Return sesion
    End Function

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        If Grabar() = 0 Then Exit Sub
        Dim cierre As New FrmCerrarCaja With {.Tag = 0}
        cierre.Show()
        Close()
    End Sub
End Class
