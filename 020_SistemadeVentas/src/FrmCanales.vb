''' <summary>CRM channels (crmCanales): FrmMaestroCRM on maestro 1.</summary>
Public Class FrmCanales
    Public Sub New()
        MyBase.New(1)
        InitializeComponent()
    End Sub
End Class
