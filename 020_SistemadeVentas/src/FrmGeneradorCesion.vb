' Placeholder for a form the first commit lacks (issue 12): only the members its callers use.
' Its working screen comes in a later issue.
Public Class FrmGeneradorCesion
    ''' <summary>A DTE picked for assignment.</summary>
    Public Class IdentificacionDte
        Public Property Codsii As String
        Public Property Numdoc As String
    End Class

    Private ReadOnly documentos As List(Of IdentificacionDte)

    Public Sub New(ByVal documentos As List(Of IdentificacionDte))
        InitializeComponent()
        Me.documentos = documentos
    End Sub
End Class
