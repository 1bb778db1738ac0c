' Placeholder for a form the first commit lacks (issue 12): only the members its callers use.
' Its working screen comes in a later issue.
Public Class FrmPedidosporArticulo
    ''' <summary>1 when opened from quotes, 2 from orders.</summary>
    Public tipo As Integer
End Class
