''' <summary>
''' Control listing: the Crystal report CrpListadoControl of the documents between two dates of a
''' range of customers, shown in the screen's viewer.
''' </summary>
Public Class FrmListadoControl

    Private Sub FrmListadoControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DtpDesde.Value = New Date(Today.Year, Today.Month, 1)
        DtpHasta.Value = Today
    End Sub

    Private Sub BtnImprimir_Click(sender As Object, e As EventArgs) Handles BtnImprimir.Click
        Try
            Dim listado As New CrpListadoControl
            listado.SetParameterValue("fecini", DtpDesde.Value.Date)
            listado.SetParameterValue("fecfin", DtpHasta.Value.Date)
            listado.SetParameterValue("ruti", CLng(Val(TxtRutIni.Text)))
            listado.SetParameterValue("rutf", CLng(Val(TxtRutFin.Text)))
            ' 0 = every document, as the reports read a code.
            listado.SetParameterValue("seleccion", 0)
            listado.SetParameterValue("RutEmpresa", rutempresa)
            CrvListado.ReportSource = listado
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

End Class
