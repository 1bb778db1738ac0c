''' <summary>
''' Changes the follow-up state of opportunity id (ClsOportunidad.ActualizaEstadoSeguimiento); the
''' state is picked in AyuMaestrosCRM (crmEstado).
''' </summary>
Public Class FrmCambioEstado
    ''' <summary>Id of the opportunity whose state is changed.</summary>
    Public id As Integer
    Private oportunidad As ClsOportunidad

    Private Sub FrmCambioEstado_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        oportunidad = New ClsOportunidad(StrCon)
        oportunidad.id = id
        If oportunidad.LeerEstadoSeguimiento() Then FrmMaestroCRM.Mostrar(0, oportunidad.estadoSeguimiento, TxtEstado, LblEstado)
    End Sub

    Private Sub BtnEstado_Click(sender As Object, e As EventArgs) Handles BtnEstado.Click
        FrmMaestroCRM.Elegir(0, TxtEstado, LblEstado)
    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        If Val(TxtEstado.Text) = 0 Then Return
        oportunidad.estadoSeguimiento = CInt(TxtEstado.Text)
        If oportunidad.ActualizaEstadoSeguimiento() Then Close()
    End Sub

    Private Sub BtnCancelar_Click(sender As Object, e As EventArgs) Handles BtnCancelar.Click
        Close()
    End Sub
End Class
