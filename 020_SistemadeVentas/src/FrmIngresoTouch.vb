''' <summary>
''' Collects an entry typed on an on-screen keyboard. Loading resets the entry to 0 and focuses it.
''' The cancel button and Escape clear the entry before closing, while BtnPagos closes and leaves it
''' intact.
''' </summary>
Public Class FrmIngresoTouch
    Dim vendedor As ClsVendedores
    Dim secstr As Security.SecureString
    Public selecvendodor As Integer = 0
    Private Sub FrmDescuentoUsuario_Load(sender As Object, e As EventArgs) Handles Me.Load
        KeyboardControl1.Keyboard = FrmMovimientosCaja.CreateDefaultKeyboard2()
        Tag = 0
        Ingreso.Text = 0
        Ingreso.Select()
        Ingreso.Focus()
    End Sub

    ''' <summary>
    ''' Copies the secure text into an unmanaged BSTR, builds a managed string from it, and frees
    ''' the BSTR in Finally even if conversion fails. A caught exception makes the function return
    ''' Nothing.
    ''' </summary>
    Private Function securetostring(value As Security.SecureString) As String
        Dim ptr As IntPtr = Runtime.InteropServices.Marshal.SecureStringToBSTR(value)
        Try
            Return Runtime.InteropServices.Marshal.PtrToStringBSTR(ptr)
        Catch ex As Exception
        Finally
            Runtime.InteropServices.Marshal.FreeBSTR(ptr)
        End Try
    End Function

    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        Tag = 0
        Ingreso.Text = Nothing
        Me.Close()

    End Sub

    Private Sub TxtPorDescuento_KeyPress(sender As Object, e As KeyPressEventArgs)
        ' Enter is consumed and only moves focus to BtnPagos; the form stays open.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            BtnPagos.Focus()
        End If
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Try
            ' Escape is intercepted at form level before any control receives it, and returning
            ' True ends further handling.
            If keyData = Keys.Escape Then
                Tag = 0
                Ingreso.Text = Nothing
                Me.Close()
                Return True
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Function

    Private Sub BtnPagos_Click(sender As Object, e As EventArgs) Handles BtnPagos.Click
        Me.Close()
    End Sub
End Class
