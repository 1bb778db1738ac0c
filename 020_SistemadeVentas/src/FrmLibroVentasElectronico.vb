''' <summary>
''' The electronic sales ledger file of a month of the parameters' year (VenParametros.directorio3), in
''' the layout the company's DTE provider takes (doctoelectronico: "D" DBNet, "S" Signature, else
''' Acepta), written by ClsLibroVenta with FrmConteo showing its progress.
''' </summary>
Public Class FrmLibroVentasElectronico
    Private Sub FrmLibroVentasElectronico_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CmbMes.DataSource = Globalization.CultureInfo.GetCultureInfo("es-CL").DateTimeFormat.MonthNames.Take(12).ToList()
        CmbMes.SelectedIndex = Date.Today.Month - 1
    End Sub

    Private Sub BtnGenerar_Click(sender As Object, e As EventArgs) Handles BtnGenerar.Click
        Generar()
    End Sub

    ''' <summary>Writes the file of the chosen month.</summary>
    Public Sub Generar()
        Dim mes = CmbMes.SelectedIndex + 1
        Dim param As New ParametrosVen(StrCon)
        param.Leer()
        FrmConteo.Show()
        Try
            Select Case param.doctoelectronico
                Case "D"
                    Call New ClsLibroVenta().Archivo_DBNet(mes)
                Case "S"
                    Call New ClsLibroVenta().Archivo_Signature(mes)
                Case Else
                    Call New ClsLibroVenta().Archivo_Acepta(mes)
            End Select
        Finally
            FrmConteo.Close()
        End Try
    End Sub

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Close()
    End Sub
End Class
