''' <summary>
''' The self-service sale mode (FrmMenuPrincipal.FacturasPagadas BtnModoAutoServicio): the kiosk FrmAutoservicioPrincipal inside this window, on the
''' program's database and on the Transbank terminal of config.ini ([PUNTO VENTA] PUERTOTBK, TBK_TIMEOUT). The customer
''' reads a voucher's bar code, sees its lines, pays them by card and the sale is issued as a receipt.
''' </summary>
Public Class FrmIngresoAutoServicio

    Private Sub FrmIngresoAutoServicio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim ini As New CIniClass With {.Archivo = dirini}
        Dim configuracion As New AutoServicioConfiguracion With {
            .CadenaConexioMaestra = StrCon,
            .Apariencia = New AutoServicioVistaApariencia With {.ButtonBackColor = Color.SteelBlue, .ButtonTextColor = Color.White, .TextColor = Color.MidnightBlue},
            .tbkPortName = ini.LeeIni("PUNTO VENTA", "PUERTOTBK", "COM1"),
            .tbkIdLocal = "777",
            .tbkTipo = PosTbkCs.Defaults.Enums.TipoEquipoTbk.AutoServicio,
            .tbkTimeout = CInt(ini.LeeIni("PUNTO VENTA", "TBK_TIMEOUT", "150000"))}
        Dim kiosko As New FrmAutoservicioPrincipal(configuracion, New AutoServicioUtiles) With {.TopLevel = False}
        kiosko.FormBorderStyle = FormBorderStyle.None
        kiosko.WindowState = FormWindowState.Normal
        kiosko.Dock = DockStyle.Fill
        Controls.Add(kiosko)
        kiosko.Show()
    End Sub

End Class
