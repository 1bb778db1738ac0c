Partial Public Class FrmIngresoSupervisor

    ''' <summary>
    ''' Reads the seller typed in CodVendedor and shows its name in Label1. True when the code names
    ''' no seller, so Enter goes on to Accept only for an existing one.
    ''' </summary>
    Private Function ConsultaVendedor() As Boolean
        Label1.Text = ""
        If Not IsNumeric(CodVendedor.Text) Then Return True
        vendedor.codigo = CodVendedor.Text
        If Not vendedor.Leer() Then Return True
        Label1.Text = vendedor.nombre
        Return False
    End Function

End Class
