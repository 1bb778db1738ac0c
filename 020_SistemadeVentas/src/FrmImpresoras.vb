Public Class FrmImpresoras
    ' The caller prints on the printer named in Tag; Tag stays Nothing when none is chosen.
    Private Sub FrmImpresoras_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For Each impresora As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            CmbImpresoras.Items.Add(impresora)
        Next
    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        If CmbImpresoras.SelectedIndex >= 0 Then Tag = CmbImpresoras.Text
        Close()
    End Sub
End Class
