''' <summary>
''' A dialog that applies a discount to a subtotal, entered either as a percentage or as a fixed
''' amount, and shows the final amount as subtotal minus discount amount. Values already in the
''' fields when the form loads decide which discount field starts editable; afterwards, leaving
''' either field locks the other while it holds a nonzero value. The caller reads Tag after the form
''' closes: 1 means the user continued to payment, and 0 means the user cancelled.
''' </summary>
Public Class FrmDescuentoUsuario

    Private Sub FrmDescuentoUsuario_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label14.Visible = True
        TxtSubtotal.IsInputReadOnly = True
        KeyboardControl1.Keyboard = FrmMovimientosCaja.CreateDefaultKeyboard()
        ' Tag defaults to 0, so any close other than through BtnPagos reads as cancelled.
        Me.Tag = 0
        If TxtPorDescuento.Value = 0 Then
            TxtMontoDesc.Enabled = True
        Else
            TxtPorDescuento.Enabled = False
        End If

        If TxtPorDescuento.Value > 0 Then
            CalculaDescuento()
        End If
        TxtMontoFinal.Value = CDbl(TxtSubtotal.Text) - TxtMontoDesc.Value

        If TxtPorDescuento.Enabled = True Then
            TxtPorDescuento.Select()
            TxtPorDescuento.Focus()
        Else
            TxtMontoDesc.Select()
            TxtMontoDesc.Focus()

        End If

        ' A preloaded nonzero percentage wins and locks the amount field. A nonzero amount locks
        ' the percentage field instead. When both are zero, the amount field stays enabled from
        ' the earlier step.
        If TxtPorDescuento.Value > 0 Then
            TxtPorDescuento.Enabled = True
            TxtMontoDesc.Enabled = False
        Else

            If TxtMontoDesc.Value > 0 Then
                TxtPorDescuento.Enabled = False
                TxtMontoDesc.Enabled = True

            End If

        End If


    End Sub

    ''' <summary>
    ''' CalculaDescuento runs even when the field is disabled, so the amount always follows the
    ''' percentage.
    ''' </summary>
    Private Sub TxtPorDescuento_Leave(sender As Object, e As EventArgs) Handles TxtPorDescuento.Leave
        Try
            If (TxtPorDescuento.Enabled) Then
                If TxtPorDescuento.Value = 0 Then
                    TxtMontoDesc.Value = 0
                    TxtMontoDesc.Enabled = True

                Else
                    TxtMontoDesc.Enabled = False
                End If
            End If
        Catch ex As Exception
            TxtMontoFinal.Value = 0
            TxtSubtotal.Value = 0
            TxtMontoFinal.Enabled = True
            TxtSubtotal.Enabled = True
        End Try

        CalculaDescuento()


    End Sub
    ''' <summary>
    ''' Only the final amount is recomputed here; the percentage is not derived back from the
    ''' amount.
    ''' </summary>
    Private Sub TxtMOntoDescuento_Leave(sender As Object, e As EventArgs) Handles TxtMontoDesc.Leave
        Try
            If TxtMontoDesc.Enabled Then
                If TxtMontoDesc.Value = 0 Then
                    TxtPorDescuento.Value = 0
                    TxtPorDescuento.Enabled = True

                Else
                    TxtPorDescuento.Enabled = False

                End If
            End If
        Catch ex As Exception
            TxtMontoFinal.Value = 0
            TxtSubtotal.Value = 0
            TxtMontoFinal.Enabled = True
            TxtSubtotal.Enabled = True
        End Try
        TxtMontoFinal.Value = CDbl(TxtSubtotal.Text) - TxtMontoDesc.Value
    End Sub

    Private Sub CalculaDescuento()
        Dim calculo As Decimal

        ' The discount amount is rounded to a whole number with Decimal banker's rounding, for
        ' example 12.5% of 100 gives 12.5, which rounds to 12, so the final amount is 88.
        calculo = (TxtPorDescuento.Value / 100) * CDbl(TxtSubtotal.Text)

        calculo = Math.Round(calculo)
        TxtMontoDesc.Value = Convert.ToInt32(calculo)



        TxtMontoFinal.Value = CDbl(TxtSubtotal.Text) - TxtMontoDesc.Value

        If TxtPorDescuento.Value = 0 Then
            TxtMontoDesc.Enabled = True
        Else
            TxtMontoDesc.Enabled = False
        End If

    End Sub

    Private Sub BtnPagos_Click(sender As Object, e As EventArgs) Handles BtnPagos.Click
        Me.Tag = 1
        Me.Close()
    End Sub

    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        Me.Tag = 0
        Me.Close()
    End Sub

    Private Sub TxtPorDescuento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtPorDescuento.KeyPress
        ' Enter is swallowed and moves focus to the payment button instead of confirming directly.
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            BtnPagos.Focus()
        End If
    End Sub

    Private Sub TxtMontoDesc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtMontoDesc.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            BtnPagos.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Both discount fields return to zero and are unlocked so either mode can be chosen again.
    ''' </summary>
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonXLimpiar.Click
        TxtPorDescuento.Value = 0
        TxtMontoDesc.Value = 0
        TxtMontoFinal.Text = 0

        TxtPorDescuento.Enabled = True
        TxtMontoDesc.Enabled = True
        TxtPorDescuento.Focus()

    End Sub

    Private Sub ButtonXLimpiar_Click(sender As Object, e As EventArgs) Handles ButtonXLimpiar.Click

    End Sub
End Class
