''' <summary>
''' Dialog that collects a price-list adjustment: a mode taken from CheckBoxX1 and an amount from
''' TxtValor. Both are returned in Tag as a string array, and cancelling leaves Tag as Nothing.
''' </summary>
Public Class FrmReajusteLista
    Private row As String
    Private porcdescuento As String
    Private descuento As String
    Private canalt As String
    Private pretot As String
    Dim oConexión As New ClsConexión
    Dim unCentro As UniNeg
    Dim unImpAdi As ClsImpuestos
    Dim unanalisis As AnalisisVenta
    Dim maximo_descuento As Double

    Public dr As DataRow

    Private Sub ButtonX2_Click(ByVal sender As System.Object,
                               ByVal e As System.EventArgs) Handles ButtonX2.Click
        Me.Tag = Nothing
        Me.Close()
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object,
                               ByVal e As System.EventArgs) _
               Handles ButtonX1.Click
        ' The array has three slots, but only two are filled: "1" when the box is checked or "2"
        ' otherwise, then the amount as text.
        Dim element(2) As String
        element(0) = IIf(CheckBoxX1.Checked, "1", "2")
        element(1) = TxtValor.Value.ToString()
        Me.Tag = element
        Me.Close()
    End Sub

    Private Sub FrmReajusteLista_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TxtValor.Value = 0
        TxtValor.Focus()
    End Sub

    Private Sub TxtValor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtValor.KeyPress
        ' Enter is swallowed and sent on as Tab, so focus moves to the next control.
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub
End Class
