Imports System.Data.SqlClient

''' <summary>
''' One promotion of the point of sale (pvtPromociones, its article in pvtPromocionesFiltro with tipofiltro 3):
''' type, code (TxtCodBusRango), description, the dates it runs, minimum quantity, discount percentage or
''' amount, and whether it is active. ayuPromociones opens it new (nuevo) or on a row (CargaExterna, then the
''' code); the start-up warning of promotions about to end reads fecfin.
''' </summary>
Public Class FrmPromociones
    Public nuevo As Boolean = True
    Private Shared ReadOnly Tipos As String() = {"1|CUPON", "2|DESCUENTO", "6|PACK", "7|PACK VARIEDAD"}

    Private Sub FrmPromociones_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If Cmbtipo.DataSource Is Nothing Then CargaComboTipos(1)
        Dim datos = TryCast(Tag, Dictionary(Of String, String))
        If datos IsNot Nothing AndAlso datos.ContainsKey("Tipo") AndAlso Val(datos("Tipo")) > 0 AndAlso nuevo Then Cmbtipo.SelectedValue = CInt(Val(datos("Tipo")))
        ChkActivo.Checked = True
        If Not nuevo Then Leer()
    End Sub

    ''' <summary>The promotion types into this form's combo (tipo 1), or with "(TODOS)" first into ayuPromociones' filter (tipo 2).</summary>
    Public Sub CargaComboTipos(ByVal tipo As Integer)
        Dim tabla As New DataTable
        tabla.Columns.Add("tipo", GetType(Integer))
        tabla.Columns.Add("nombre", GetType(String))
        If tipo = 2 Then tabla.Rows.Add(0, "(TODOS)")
        For Each t In Tipos
            tabla.Rows.Add(CInt(t.Split("|"c)(0)), t.Split("|"c)(1))
        Next
        Dim combo = If(tipo = 2, ayuPromociones.ComboBox1, Cmbtipo)
        combo.DisplayMember = "nombre"
        combo.ValueMember = "tipo"
        combo.DataSource = tabla
    End Sub

    ''' <summary>Opened on a saved promotion of the type: the types are loaded and that one chosen.</summary>
    Public Sub CargaExterna(ByVal tipo As Integer)
        CargaComboTipos(1)
        Cmbtipo.SelectedValue = tipo
        Cmbtipo.Enabled = False
    End Sub

    ''' <summary>The promotion of the type and code into the form; False when it is not saved.</summary>
    Public Function Leer() As Boolean
        Dim clave = {New SqlParameter("@tipo", CInt(Cmbtipo.SelectedValue)), New SqlParameter("@id", TxtCodBusRango.Text.Trim)}
        Dim promocion = FrmDocumentos.Tabla("SELECT p.descripcion, p.fecini, p.fecfin, p.activo, p.cantidad, p.porcentaje, p.monto, f.codbus FROM pvtPromociones AS p " &
                                               "LEFT JOIN pvtPromocionesFiltro AS f ON f.tipo = p.tipo AND f.idpromocion = p.idpromocion AND f.tipofiltro = 3 " &
                                               "WHERE p.tipo = @tipo AND p.idpromocion = @id", clave)
        If promocion.Rows.Count = 0 Then Return False
        Dim p = promocion.Rows(0)
        TxtDescripcion.Text = p("descripcion").ToString
        DtpFecini.Value = CDate(p("fecini"))
        DtpFecfin.Value = CDate(p("fecfin"))
        ChkActivo.Checked = CInt(p("activo")) = 1
        TxtCantidad.Text = CDec(p("cantidad")).ToString("0.##")
        TxtPorcentaje.Text = CDec(p("porcentaje")).ToString("0.##")
        TxtMonto.Text = CDec(p("monto")).ToString("0")
        TxtCodbus.Text = p("codbus").ToString
        TxtCodBusRango.ReadOnly = True
        Return True
    End Function

    Private Sub BtnGrabar_Click(sender As Object, e As EventArgs) Handles BtnGrabar.Click
        If Grabar() Then
            Dim datos = TryCast(Tag, Dictionary(Of String, String))
            If datos IsNot Nothing Then datos("EdicionOK") = True
            Close()
        End If
    End Sub

    ''' <summary>Saves the promotion with its article; refused without code, description or a valid date range.</summary>
    Public Function Grabar() As Boolean
        If TxtCodBusRango.Text.Trim = "" OrElse TxtDescripcion.Text.Trim = "" OrElse DtpFecfin.Value.Date < DtpFecini.Value.Date Then
            Alerta_Msgbox("Debe ingresar el código, la descripción y un rango de fechas válido", "Alerta")
            Return False
        End If
        Dim tipo = CInt(Cmbtipo.SelectedValue)
        Dim id = TxtCodBusRango.Text.Trim
        FrmIngresoBoleta.Ejecutar("DELETE FROM pvtPromocionesFiltro WHERE tipo = @tipo AND idpromocion = @id; DELETE FROM pvtPromociones WHERE tipo = @tipo AND idpromocion = @id",
                                  New SqlParameter("@tipo", tipo), New SqlParameter("@id", id))
        FrmIngresoBoleta.Ejecutar("INSERT INTO pvtPromociones (tipo, idpromocion, descripcion, fecini, fecfin, activo, cantidad, porcentaje, monto, loging, fecing) " &
                                  "VALUES (@tipo, @id, @descripcion, @fecini, @fecfin, @activo, @cantidad, @porcentaje, @monto, @login, GETDATE())",
                                  New SqlParameter("@tipo", tipo), New SqlParameter("@id", id), New SqlParameter("@descripcion", TxtDescripcion.Text.Trim.ToUpper),
                                  New SqlParameter("@fecini", DtpFecini.Value.Date), New SqlParameter("@fecfin", DtpFecfin.Value.Date),
                                  New SqlParameter("@activo", If(ChkActivo.Checked, 1, 0)), New SqlParameter("@cantidad", CDec(Val(TxtCantidad.Text))),
                                  New SqlParameter("@porcentaje", CDec(Val(TxtPorcentaje.Text))), New SqlParameter("@monto", CDec(Val(TxtMonto.Text))), New SqlParameter("@login", login_id))
        If TxtCodbus.Text.Trim <> "" Then
            FrmIngresoBoleta.Ejecutar("INSERT INTO pvtPromocionesFiltro (tipo, idpromocion, tipofiltro, codbus, cantidad) VALUES (@tipo, @id, 3, @codbus, @cantidad)",
                                      New SqlParameter("@tipo", tipo), New SqlParameter("@id", id), New SqlParameter("@codbus", TxtCodbus.Text.Trim),
                                      New SqlParameter("@cantidad", CDec(Val(TxtCantidad.Text))))
        End If
        nuevo = False
        Return True
    End Function
End Class
