Imports System.Data.SqlClient

''' <summary>
''' Cash put in or taken out of the open session of this machine's cash desk (pvtMovCajaEnc tipo 2 entrada,
''' 3 salida, the concept of pvtMovimientosCajas picked in ayuConceptosCaja in tipomovimiento, the session in
''' correlativocierre); the grid lists the session's movements.
''' </summary>
Public Class FrmMovimientosCaja
    Private caja, sucursal, cajero As Integer

    Private Sub FrmMovimientosCaja_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "Movimientos de Caja: " & FrmIngresoBoleta.LeerCaja(caja, sucursal, cajero)
        CmbTipo.SelectedIndex = 1
        Listar()
    End Sub

    ''' <summary>2 entrada, 3 salida (pvtMovimientosCajas.tipo).</summary>
    Private ReadOnly Property Tipo As Integer
        Get
            Return CmbTipo.SelectedIndex + 2
        End Get
    End Property

    Private Sub BtnConcepto_Click(sender As Object, e As EventArgs) Handles BtnConcepto.Click
        retornoInteger = 0
        Using ayuda As New ayuConceptosCaja With {.Tag = 2, .tipoconcepto = CStr(Tipo)}
            ' The look-up lists the concepts of the movement's type only (its filter: 1 entradas, 2 salidas).
            AddHandler ayuda.Load, Sub() ayuda.CmbTipoConcepto.SelectedIndex = Tipo - 1
            ayuda.ShowDialog(Me)
        End Using
        If retornoInteger > 0 Then TxtConcepto.Text = CStr(retornoInteger)
        LeerConcepto()
    End Sub

    Private Sub TxtConcepto_Validated(sender As Object, e As EventArgs) Handles TxtConcepto.Validated, CmbTipo.SelectedIndexChanged
        LeerConcepto()
    End Sub

    ''' <summary>The concept of TxtConcepto for the movement's type, its name beside it; False when there is none.</summary>
    Private Function LeerConcepto() As Boolean
        Dim concepto As New ClsConceptos With {.tipoConcepto = CStr(Tipo), .idClasificacion = CInt(Val(TxtConcepto.Text))}
        Dim existe = concepto.LeerClasificacion()
        LblConcepto.Text = If(existe, concepto.Descripcion, "")
        Return existe
    End Function

    Private Sub BtnGrabar_Click(sender As Object, e As EventArgs) Handles BtnGrabar.Click
        Grabar()
    End Sub

    ''' <summary>Saves the movement in the open session (one is opened when there is none); refused without a concept or an amount.</summary>
    Public Function Grabar() As Boolean
        If Not LeerConcepto() Then
            Alerta_Msgbox("Debe ingresar un concepto", "Alerta")
            Return False
        End If
        If Val(TxtMonto.Text) <= 0 Then
            Alerta_Msgbox("Debe ingresar el monto", "Alerta")
            Return False
        End If
        FrmIngresoBoleta.Ejecutar("INSERT INTO pvtMovCajaEnc (tipo, tipomovimiento, caja, sucursal, cajero, fechainicio, monto, correlativocierre, comentario, estado, login_id) " &
                                  "VALUES (@tipo, @concepto, @caja, @sucursal, @cajero, GETDATE(), @monto, @sesion, @comentario, 0, @login)",
                                  New SqlParameter("@tipo", Tipo), New SqlParameter("@concepto", CInt(Val(TxtConcepto.Text))), New SqlParameter("@caja", caja),
                                  New SqlParameter("@sucursal", sucursal), New SqlParameter("@cajero", cajero), New SqlParameter("@monto", CDec(Val(TxtMonto.Text))),
                                  New SqlParameter("@sesion", FrmIngresoBoleta.SesionCaja(caja, sucursal, cajero)), New SqlParameter("@comentario", TxtComentario.Text.Trim),
                                  New SqlParameter("@login", login_id))
        TxtMonto.Clear()
        TxtComentario.Clear()
        Listar()
        Return True
    End Function

    Private Sub Listar()
        DgvMovimientos.DataSource = FrmDocumentos.Tabla("SELECT m.correlativo, CASE m.tipo WHEN 2 THEN 'ENTRADA' ELSE 'SALIDA' END AS tipo, c.descripcion AS concepto, " &
            "m.monto, m.comentario, m.fechainicio AS fecha FROM pvtMovCajaEnc AS m LEFT JOIN pvtMovimientosCajas AS c ON c.tipo = m.tipo AND c.codigo = m.tipomovimiento " &
            "WHERE m.tipo IN (2, 3) AND m.correlativocierre = @sesion ORDER BY m.correlativo", New SqlParameter("@sesion", FrmIngresoBoleta.SesionCaja(caja, sucursal, cajero, False)))
    End Sub

    ''' <summary>The numeric keypad of the point of sale, as AyuAnulaPrecioManual builds it.</summary>
    Public Shared Function CreateDefaultKeyboard() As DevComponents.DotNetBar.Keyboard.Keyboard
        Return AyuAnulaPrecioManual.CreateDefaultKeyboard()
    End Function

    ''' <summary>The keypad of the manual price entry, as AyuPrecioManual builds it.</summary>
    Public Shared Function CreateDefaultKeyboard2() As DevComponents.DotNetBar.Keyboard.Keyboard
        Return AyuPrecioManual.CreateDefaultKeyboard()
    End Function
End Class
