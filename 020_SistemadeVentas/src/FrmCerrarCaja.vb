Imports System.Data.SqlClient

''' <summary>
''' The close of a cash session (Tag 0: the open one of this machine's cash desk; Tag 1: the one picked in
''' the closes grid, to review): the opening amount, the sales by payment form, the cash put in and taken
''' out, the cash expected (opening + cash sales + in - out) against the cash counted (FrmIgresoefectivo)
''' and their difference. Closing saves them and prints report 013 (pvtcierrecaja300).
''' </summary>
Public Class FrmCerrarCaja
    ''' <summary>Correlative of the cash movement picked in the grid.</summary>
    Public correlativogrilla As Long
    Private caja, sucursal, cajero As Integer
    Private ventas, entradas, salidas, esperado, diferencia As Decimal

    Private Sub FrmCerrarCaja_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FrmIngresoBoleta.LeerCaja(caja, sucursal, cajero)
        If Val(Tag) <> 1 Then correlativogrilla = FrmIngresoBoleta.SesionCaja(caja, sucursal, cajero, False)
        ' Open windows are found again by IdCorrelativo.
        IdCorrelativo.Value = CInt(correlativogrilla)
        Calcular()
    End Sub

    ''' <summary>The session's totals into the form; the close is offered while the session is open.</summary>
    Public Sub Calcular()
        Dim id As New SqlParameter("@id", correlativogrilla)
        Dim sesion = FrmDocumentos.Tabla("SELECT m.monto, m.efectivo, m.estado, m.comentario, c.descripcion FROM pvtMovCajaEnc AS m " &
                                            "LEFT JOIN pvtCajas AS c ON c.sucursal = m.sucursal AND c.codigo = m.caja WHERE m.correlativo = @id AND m.tipo = 1", id)
        BtnCerrar.Enabled = sesion.Rows.Count > 0 AndAlso CInt(sesion.Rows(0)("estado")) = 0
        BtnImprimir.Enabled = sesion.Rows.Count > 0
        If sesion.Rows.Count = 0 Then
            LblCaja.Text = "La caja no tiene una apertura sin cerrar"
            Exit Sub
        End If
        Dim s = sesion.Rows(0)
        LblCaja.Text = s("descripcion").ToString & If(BtnCerrar.Enabled, "  (ABIERTA)", "  (CERRADA)")
        Dim pagos = FrmDocumentos.Tabla("SELECT f.nompag, f.tippag, SUM(p.monto) AS monto FROM pvtPagos AS p LEFT JOIN cobFormasPago AS f ON f.codpag = p.tipopago " &
                                           "WHERE p.idcierre = @id GROUP BY f.nompag, f.tippag", New SqlParameter("@id", correlativogrilla))
        DgvPagos.DataSource = pagos
        ventas = pagos.Rows.Cast(Of DataRow)().Sum(Function(f) CDec(f("monto")))
        Dim efectivoVentas = pagos.Select("tippag = 'E'").Sum(Function(f) CDec(f("monto")))
        Dim movimientos = FrmDocumentos.Tabla("SELECT tipo, SUM(monto) AS monto FROM pvtMovCajaEnc WHERE correlativocierre = @id AND tipo IN (2, 3) GROUP BY tipo",
                                                 New SqlParameter("@id", correlativogrilla))
        entradas = movimientos.Select("tipo = 2").Sum(Function(f) CDec(f("monto")))
        salidas = movimientos.Select("tipo = 3").Sum(Function(f) CDec(f("monto")))
        esperado = CDec(s("monto")) + efectivoVentas + entradas - salidas
        diferencia = CDec(s("efectivo")) - esperado
        TxtApertura.Text = CDec(s("monto")).ToString("0")
        TxtVentas.Text = ventas.ToString("0")
        TxtEntradas.Text = entradas.ToString("0")
        TxtSalidas.Text = salidas.ToString("0")
        TxtEfectivoCaja.Text = esperado.ToString("0")
        TxtEfectivo.Text = CDec(s("efectivo")).ToString("0")
        TxtDiferencia.Text = diferencia.ToString("0")
        If Not BtnCerrar.Enabled Then TxtComentario.Text = s("comentario").ToString
    End Sub

    Private Sub BtnCerrar_Click(sender As Object, e As EventArgs) Handles BtnCerrar.Click
        Cerrar()
    End Sub

    ''' <summary>Closes the open session with its totals and prints its report; False when it is not open.</summary>
    Public Function Cerrar() As Boolean
        Calcular()
        If Not BtnCerrar.Enabled Then Return False
        FrmIngresoBoleta.Ejecutar("UPDATE pvtMovCajaEnc SET fechacierre = GETDATE(), cajerocierre = @cajero, totalventas = @ventas, totalentradas = @entradas, " &
                                  "totalsalidas = @salidas, efectivocaja = @esperado, diferencia = @diferencia, comentario = @comentario, estado = 1 WHERE correlativo = @id",
                                  New SqlParameter("@cajero", cajero), New SqlParameter("@ventas", ventas), New SqlParameter("@entradas", entradas),
                                  New SqlParameter("@salidas", salidas), New SqlParameter("@esperado", esperado), New SqlParameter("@diferencia", diferencia),
                                  New SqlParameter("@comentario", TxtComentario.Text.Trim), New SqlParameter("@id", correlativogrilla))
        Calcular()
        Imprimir()
        Return True
    End Function

    Private Sub BtnImprimir_Click(sender As Object, e As EventArgs) Handles BtnImprimir.Click
        Imprimir()
    End Sub

    ''' <summary>Report 013 of the session in the report viewer.</summary>
    Public Sub Imprimir()
        Dim report = FrmMenuPrincipal.CargarInforme("pvtcierrecaja300")
        If report Is Nothing Then Exit Sub
        report("correlativo") = CStr(correlativogrilla)
        FrmMenuPrincipal.MostrarInforme(report, "Informe de Caja " & correlativogrilla)
    End Sub
End Class
