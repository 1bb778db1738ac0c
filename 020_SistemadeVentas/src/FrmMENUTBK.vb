' Each button on this menu sends one terminal command through a modal FrmPtbk dialog. Every click
' handler passes an FrmPtbk.EnvioReq value to Enviar. Enviar gives the dialog that command, an
' ORIGEN of 2 and the shared parametros dictionary, then shows it modally. Voiding first asks for
' an id through FrmIngresoTouch.
Imports DevComponents.DotNetBar
Imports System.Web.Script
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json
Public Class FrmMENUTBK
    ''' <summary>
    ''' One instance is handed to every command, so an IdCorrelativo set for a void stays present
    ''' for later commands.
    ''' </summary>
    Dim parametros As New Dictionary(Of String, String)

    ''' <summary>
    ''' Returns True only when respdatos holds at least one element after the dialog closes; callers
    ''' here ignore the result.
    ''' </summary>
    Private Function Enviar(ByVal comando As Integer)
        Dim frmdata = New FrmPtbk()
        frmdata.Owner = Me
        Try
            frmdata.ORIGEN = 2
            frmdata.comando = comando
            frmdata.parametros = parametros

            frmdata.EnableGlass = False
            frmdata.ShowDialog()
            If frmdata.respdatos.ToArray().Length > 0 Then
                Return True
            End If

        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        Finally
            ' Runs even after an exception, so the dialog is always released.
            frmdata.Dispose()
        End Try

    End Function

    Private Sub BtnTBKUltimaVenta_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnTBKUltimaVenta.Click
        Enviar(FrmPtbk.EnvioReq.UltimaVenta)
    End Sub

    Private Sub BtnTBKTotales_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnTBKTotales.Click
        Enviar(FrmPtbk.EnvioReq.Totales)
    End Sub

    Private Sub BtnTBKAnularVenta_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnTBKAnularVenta.Click
        FrmIngresoTouch.ShowDialog()
        ' An empty entry cancels the void before anything is sent.
        If FrmIngresoTouch.Ingreso.Text.Length = 0 Then Exit Sub
        parametros("IdCorrelativo") = FrmIngresoTouch.Ingreso.Text
        Enviar(FrmPtbk.EnvioReq.Anulacion)
    End Sub

    Private Sub BtnTBKDetalle_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnTBKDetalle.Click
        Enviar(FrmPtbk.EnvioReq.VDetalle)
    End Sub

    Private Sub BtnTBKCerrarPos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnTBKCerrarPos.Click
        Enviar(FrmPtbk.EnvioReq.Cierre)
    End Sub

    Private Sub BtnTBKNormal_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnTBKNormal.Click
        Enviar(FrmPtbk.EnvioReq.CambioModo)
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX1.Click
        Enviar(FrmPtbk.EnvioReq.CargaLLaves)
    End Sub

    Private Sub FrmMENUTBK_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Shows the registered nombrefantasia upper-cased and wrapped in bold tags.
        lblnombrefantasia.Text = "<b>" & FrmMenuPrincipal.unRegistro.nombrefantasia.ToUpper & "</b>"
    End Sub
End Class
