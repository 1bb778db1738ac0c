Imports DevComponents.DotNetBar.Keyboard
Public Class FrmIngresoSupervisor


    ''' <summary>
    ''' Data access for the seller whose code is typed in CodVendedor, created in Load from StrCon;
    ''' its Leer, Deshabilitado, supervisor and PermisoSuper drive the checks in BtnPagos_Click.
    ''' </summary>
    Private vendedor As ClsVendedores
    ''' <summary>
    ''' Holds the typed or scanned password so that TextBoxX1 only ever shows asterisks; it is
    ''' rebuilt empty after every validation attempt.
    ''' </summary>
    Private secstr As Security.SecureString
    ''' <summary>
    ''' When set to 1 before the form is shown, the accept button only checks that the seller exists
    ''' and closes with Tag = 1, skipping the supervisor and password checks.
    ''' </summary>
    Public selecvendodor As Integer = 0
    Const PREFIJO_VENDEDOR As String = "991"
    Const PREFIJO_SUPERVISOR As String = "992"

    Private Sub FrmDescuentoUsuario_Load(ByVal sender As System.Object, _
                 ByVal e As System.EventArgs) Handles Me.Load

        lblnombrefantasia.Text = "<b>" & FrmMenuPrincipal.unRegistro.nombrefantasia.ToUpper & "</b>"

        vendedor = New ClsVendedores(StrCon)

        KeyboardControl1.Keyboard = FrmMovimientosCaja.CreateDefaultKeyboard2

        ' Tag is the form's result for the caller: 0 means cancelled or not authorized, 1 means
        ' accepted.
        Tag = 0
        Label1.Text = ""

        CodVendedor.Select()
        CodVendedor.Focus()
    End Sub
    Private Function securetostring(ByVal value As Security.SecureString) As String
        ' Copies the secure contents into an unmanaged BSTR; the Finally frees that copy even
        ' after the Return has produced the managed string.
        Dim valuePtr As IntPtr = Runtime.InteropServices.Marshal.SecureStringToBSTR(value)
        Try
            Try
                Return Runtime.InteropServices.Marshal.PtrToStringBSTR(valuePtr)
            Catch ex As Exception

            End Try
        Finally
            Runtime.InteropServices.Marshal.FreeBSTR(valuePtr)
        End Try
    End Function
    Private Sub BtnPagos_Click(ByVal sender As System.Object, _
                          ByVal e As System.EventArgs) Handles BtnPagos.Click


        Try
            ' The checks run in a fixed order (numeric code, inactive seller, plain seller mode,
            ' supervisor flag, password length, password), and each failure clears the relevant
            ' box and stops.
            If IsNumeric(CodVendedor.Text) = False Then
                Alerta_Msgbox("seleccione vendedor", "Alerta")
                CodVendedor.Clear()
                CodVendedor.Focus()
                Exit Sub
            End If


            ' Leer reads with whatever codigo the object already holds; codigo is assigned from
            ' the text box only further down.
            If (vendedor.Leer()) Then
                If vendedor.Deshabilitado = 1 Then
                    Alerta_Msgbox("Vendedor Inactivo", "Alerta")
                    CodVendedor.Clear()
                    CodVendedor.Focus()
                    Exit Sub
                End If
            End If

            If selecvendodor = 1 Then
                vendedor.codigo = CodVendedor.Text
                If Not vendedor.Leer Then
                    Alerta_Msgbox("Vendedor No Existe", "Alerta")
                    CodVendedor.Clear()
                    CodVendedor.Focus()
                    Exit Sub
                End If
                ' In seller-only mode no password is asked; the Finally below still clears any
                ' typed key.
                Tag = 1
                Me.Close()
                Exit Sub
            End If


            vendedor.codigo = CodVendedor.Text


            ' The supervisor flag is the one loaded by the latest Leer call; assigning codigo on
            ' the line above does not reread it.
            If vendedor.supervisor = 1 Then

            Else
                Alerta_Msgbox("Vendedor no es Supervisor", "Alerta")
                CodVendedor.Clear()
                CodVendedor.Focus()
                Exit Sub
            End If


            ' TextBoxX1 holds one asterisk per stored character, so its length is the password
            ' length: "123" gives 3 asterisks and is rejected, "1234" passes.
            If TextBoxX1.TextLength <= 3 Then
                Alerta_Msgbox("ingrese clave 4 digitos", "Alerta")
                TextBoxX1.Select()
                TextBoxX1.Focus()
                Exit Sub
            End If


            ' The secure string is turned into plain text only for this call.
            If vendedor.PermisoSuper(securetostring(secstr)) Then
                secstr = New Security.SecureString

                Tag = 1
                Me.Close()
            Else
                TextBoxX1.Text = ""
                secstr = New Security.SecureString

                Alerta_Msgbox("Clave Supervisor Erronea", "Alerta")
                TextBoxX1.Select()
                TextBoxX1.Focus()
            End If
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        Finally
            ' Exit Sub inside the Try still runs this Finally, so every path, including the early
            ' rejections, wipes the displayed asterisks and the stored password.
            TextBoxX1.Text = ""
            secstr = New Security.SecureString
        End Try
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) Handles ButtonX2.Click
        Tag = 0
        Me.Close()
    End Sub

    Private Sub TxtPorDescuento_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If e.KeyChar = ControlChars.Cr Then

            ' Marking Enter as handled stops the key from reaching the box and moves focus to the
            ' accept button.
            e.Handled = True
            BtnPagos.Focus()
        End If
    End Sub

    Private Sub ComboBoxEx1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CodVendedor.KeyPress
        If e.KeyChar = ControlChars.Cr Then

            e.Handled = True

            ' Once the password box is visible, Enter in the code box just moves to it; otherwise
            ' the accept button is clicked when ConsultaVendedor returns False.
            If TextBoxX1.Visible = True Then
                TextBoxX1.Focus()
                Return
            End If


            If ConsultaVendedor() Then

            Else
                BtnPagos.PerformClick()
            End If
        End If
    End Sub

    Private Sub CargarClaveEscaneada(ByVal clave As String)
        secstr = New Security.SecureString
        'Transformando el barcode de string a SecureString
        For Each chr As Char In clave
            secstr.AppendChar(chr)
        Next
        'Crear la ilusión de asteriscos
        TextBoxX1.Text = New String(ChrW(42), clave.Length)

    End Sub

    Private Sub TextBoxX1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxX1.KeyPress
        'Iniciar variable
        If IsNothing(secstr) Then
            secstr = New Security.SecureString
        End If

        ' Letters and digits are stored and only an asterisk is shown; Backspace drops the last
        ' stored character and redraws the mask; every other key except Enter is swallowed.
        If Char.IsLetterOrDigit(e.KeyChar) Then
            secstr.AppendChar(e.KeyChar)
            TextBoxX1.AppendText("*")
            e.Handled = True
        ElseIf e.KeyChar = ControlChars.Back Then
            If secstr.Length > 0 Then secstr.RemoveAt(secstr.Length - 1)
            TextBoxX1.Text = New String(ChrW(42), secstr.Length)
            TextBoxX1.SelectionStart = TextBoxX1.TextLength
            e.Handled = True
        ElseIf e.KeyChar <> ControlChars.Cr Then
            e.Handled = True
        End If

        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True

            BtnPagos.PerformClick()
        End If
    End Sub

    Private Sub ComboBoxEx1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CodVendedor.Leave
        ConsultaVendedor()
    End Sub
    Private Sub ComboBoxEx1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CodVendedor.KeyDown
        ' codigoven is shared with the seller lookup dialog, which leaves it nonzero when a seller
        ' is picked; resetting it first keeps a stale code from being reused.
        codigoven = 0
        If e.KeyValue = Keys.F4 Then
            codigoven = 0
            ayuVenVendedores.ShowDialog()
            If codigoven <> 0 Then
                CodVendedor.Text = codigoven

                ConsultaVendedor()
            End If

        End If
    End Sub
    Private Sub lOOKvENDEDOR()
        codigoven = 0
        ayuVenVendedores.ShowDialog()
        If codigoven <> 0 Then
            CodVendedor.Text = codigoven

            ConsultaVendedor()
        End If
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Try
            ' Escape closes with Tag = 0 and F4 opens the seller lookup; returning True marks the
            ' key as handled, and any other key goes to the base handling. If an exception occurs,
            ' the alert is shown and the function returns False.
            If keyData = Keys.Escape Then
                Tag = 0
                Me.Close()
                Return True
            ElseIf keyData = Keys.F4 Then
                lOOKvENDEDOR()
                Return True
            End If
            Return MyBase.ProcessCmdKey(msg, keyData)
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Function


End Class
