''' <summary>CRM activity types (crmTipoActividad): FrmMaestroCRM on maestro 2.</summary>
Public Class FrmTipoActividad
    Public Sub New()
        MyBase.New(2)
        InitializeComponent()
    End Sub
End Class
