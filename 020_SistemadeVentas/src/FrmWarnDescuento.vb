''' <summary>
''' Warning dialog kept above other windows; the accept button copies the omit-message checkbox into
''' checkOmitir before closing, so closing any other way leaves checkOmitir unchanged.
''' </summary>
Public Class FrmWarnDescuento
    Public checkOmitir As Boolean
    Public descuento As Decimal
    Private Sub FrmNumeroDocto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TopMost = True
    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        If ChkOmitirMsg.Checked Then
            checkOmitir = True
        Else
            checkOmitir = False
        End If
        Close()
    End Sub
End Class
