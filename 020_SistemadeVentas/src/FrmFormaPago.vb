''' <summary>
''' The payment forms of the point of sale (cobFormasPago, through ClsFormaPago): code (a new one is the
''' highest plus one; AyuFormaPago looks them up), name, type (tippag: E cash, T card ...), ledger account,
''' active and credit-note flags.
''' </summary>
Public Class FrmFormaPago
    Private forma As New ClsFormaPago(StrCon)

    Private Sub FrmFormaPago_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Nuevo()
    End Sub

    Private Sub BtnNuevo_Click(sender As Object, e As EventArgs) Handles BtnNuevo.Click
        Nuevo()
    End Sub

    ''' <summary>An empty form with the next free code.</summary>
    Public Sub Nuevo()
        Dim ultimo As New ClsFormaPago(StrCon)
        ultimo.Leecodigo()
        forma = New ClsFormaPago(StrCon)
        TxtCodigo.Text = CStr(Val(ultimo.codpag) + 1)
        TxtNombre.Clear()
        TxtCuenta.Clear()
        CmbTipo.SelectedIndex = 0
        ChkActivo.Checked = True
        ChkNotaCredito.Checked = False
    End Sub

    Private Sub BtnBuscar_Click(sender As Object, e As EventArgs) Handles BtnBuscar.Click
        codigopag = ""
        Using ayuda As New AyuFormaPago
            ayuda.ShowDialog(Me)
        End Using
        If codigopag <> "" Then
            TxtCodigo.Text = codigopag
            Leer()
        End If
    End Sub

    Private Sub TxtCodigo_Validated(sender As Object, e As EventArgs) Handles TxtCodigo.Validated
        Leer()
    End Sub

    ''' <summary>The form of TxtCodigo into the fields; False when it is not saved.</summary>
    Public Function Leer() As Boolean
        forma = New ClsFormaPago(StrCon) With {.codpag = TxtCodigo.Text.Trim}
        If Not forma.Leer() Then Return False
        TxtNombre.Text = forma.nompag
        TxtCuenta.Text = forma.cuentacontable
        CmbTipo.SelectedIndex = Math.Max(0, CmbTipo.Items.Cast(Of String)().ToList().FindIndex(Function(t) t.StartsWith(forma.tippag.Trim & " ")))
        ChkActivo.Checked = forma.activo = 1
        ChkNotaCredito.Checked = forma.notaCredito = 1
        Return True
    End Function

    Private Sub BtnGrabar_Click(sender As Object, e As EventArgs) Handles BtnGrabar.Click
        If Grabar() Then Info_Msgbox("Forma de pago " & TxtCodigo.Text & " grabada", "Información")
    End Sub

    ''' <summary>Saves the form; refused without a code or a name.</summary>
    Public Function Grabar() As Boolean
        If Val(TxtCodigo.Text) <= 0 OrElse TxtNombre.Text.Trim = "" Then
            Alerta_Msgbox("Debe ingresar el código y el nombre", "Alerta")
            Return False
        End If
        Dim ahora = Date.Now.ToString("yyyy-MM-dd HH:mm:ss")
        With forma
            .codpag = TxtCodigo.Text.Trim : .nompag = TxtNombre.Text.Trim.ToUpper : .tippag = CmbTipo.Text.Substring(0, 1)
            .cuentacontable = TxtCuenta.Text.Trim : .activo = If(ChkActivo.Checked, 1, 0) : .notaCredito = If(ChkNotaCredito.Checked, 1, 0)
            If String.IsNullOrEmpty(.loging) Then .loging = login_id : .fecing = ahora
            .logmod = login_id : .fecmod = ahora
        End With
        Return forma.Grabar()
    End Function

    Private Sub BtnEliminar_Click(sender As Object, e As EventArgs) Handles BtnEliminar.Click
        If PreguntaSimple_Msgbox("¿Eliminar la forma de pago " & TxtCodigo.Text & "?") <> DialogResult.Yes Then Exit Sub
        If forma.Borrar() Then Nuevo()
    End Sub
End Class
