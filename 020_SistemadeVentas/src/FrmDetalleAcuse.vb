' Placeholder for a form the first commit lacks (issue 12): only the members its callers use.
' Its working screen comes in a later issue.
Public Class FrmDetalleAcuse
    ''' <summary>Shows the SII reason of a received document's acknowledgement.</summary>
    Public Sub New(ByVal motivo As String)
        InitializeComponent()
        TxtMotivo.Text = motivo
    End Sub
End Class
