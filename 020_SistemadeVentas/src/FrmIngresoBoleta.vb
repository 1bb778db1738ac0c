' Placeholder for a form the first commit lacks (issue 12): only the members its callers use.
' Its working screen comes in a later issue.
Public Class FrmIngresoBoleta
    ''' <summary>True when the window enters a voucher (vale) instead of a receipt.</summary>
    Public NotaVenta As Boolean
    Public idventa As Long

    Public Sub frmVale_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Public Sub ConsultaCliente()
    End Sub

    ''' <summary>Adds a line for the article; False when it was not added.</summary>
    Public Function AgregaLinea2(ByVal codbus As String, ByVal cantidad As Decimal, ByVal precio As Decimal, ByVal codestacionamiento As String) As Boolean
        Return False
    End Function

    Public Sub Mensajes(ByVal mensaje As String, ByVal tipo As Integer)
    End Sub

    Public Sub FocoUltimaLinea()
    End Sub

    Public Sub EmitirBoleta(ByRef folio As String, ByVal respuestaTbk As String)
    End Sub

    Public Sub AgregarTbk(ByVal codigo As String, ByVal monto As Long)
    End Sub

    Public Shared Sub Eliminar_Bloqueos()
    End Sub

    ''' <summary>Opens the cash drawer on the receipt printer ([DEFAULT] IMPRESORA_BOL_ELECT).</summary>
    Public Shared Sub AbrirCajonDirecto()
        Dim util As New ClsUtilpvt
        util.OpenCashdrawer(imp_bol_elec)
    End Sub

    ''' <summary>The numeric keypad of the point of sale, as AyuAnulaPrecioManual builds it.</summary>
    Public Shared Function CreateDefaultKeyboard() As DevComponents.DotNetBar.Keyboard.Keyboard
        Return AyuAnulaPrecioManual.CreateDefaultKeyboard()
    End Function
End Class
