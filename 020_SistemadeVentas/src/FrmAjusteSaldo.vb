''' <summary>
''' Dialog that shows the balance passed in through saldoDocumento for editing, then closes and
''' hands the result back through retornoDecimal.
''' </summary>
Public Class FrmAjusteSaldo
    Dim oConexion As New ClsConexión
    Dim Comprobante As ClsComprobante
    Dim periodo As String
    Dim parametrosVen As ParametrosVen
    Dim parametrosCon As ClsParametrosCon

    Public saldoDocumento As Decimal = 0

    Private Sub FrmNumeroDocto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RibbonBar1.Text = Me.Text

        Comprobante = New ClsComprobante(StrCon)
        parametrosCon = New ClsParametrosCon(StrCon)
        parametrosVen = New ParametrosVen(StrCon)

        ' The editor is filled from saldoDocumento when the form loads, so the caller must set it
        ' before the form is shown; focus then starts on Button2 rather than on the editor.
        TxtNumSaldo.Value = saldoDocumento
        Button2.Select()
        Button2.Focus()
    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click
        retornoInteger = 0

        ' Only a changed value is written to retornoDecimal. If the balance is 100 and is left at
        ' 100, the form closes without assigning retornoDecimal, so it keeps whatever it held
        ' before.
        If TxtNumSaldo.Value <> saldoDocumento Then
            retornoDecimal = CDec(TxtNumSaldo.Value)
            Me.Close()
        Else
            Me.Close()
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Returns the original balance unchanged and leaves retornoInteger untouched.
        retornoDecimal = saldoDocumento
        Me.Close()
    End Sub

End Class
