Public Class FrmDetalleAcuse
    ''' <summary>Shows the SII reason of a received document's acknowledgement.</summary>
    Public Sub New(ByVal motivo As String)
        InitializeComponent()
        TxtMotivo.Text = motivo
    End Sub
End Class
