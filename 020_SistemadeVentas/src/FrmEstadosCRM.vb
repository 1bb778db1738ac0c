''' <summary>CRM opportunity states (crmEstado): FrmMaestroCRM on maestro 0.</summary>
Public Class FrmEstadosCRM
    Public Sub New()
        MyBase.New(0)
        InitializeComponent()
    End Sub
End Class
