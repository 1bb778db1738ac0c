''' <summary>
''' Displays a message dialog that beeps twice from a background worker when it loads, and closes on
''' its button, Escape, Space or Enter.
''' </summary>
Public Class MensajeForm

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Close()
    End Sub

    Private Sub MensajeForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ButtonX1.FocusOnLeftMouseButtonDown = False
            ButtonX1.FocusCuesEnabled = False


        Catch ex As Exception
            Log(dirdellog, $"Error – ‘{"Reingrese codigo"}’", ex.StackTrace, True, MessageBoxIcon.Exclamation, "Alerta", False)
            Close()
        End Try
        ' The beeps and the pause between them run on the worker thread, so the form can finish
        ' loading without waiting for them.
        BackgroundWorker1.RunWorkerAsync()
    End Sub

    Dim saltar As Boolean = False
    Dim countletras As Integer
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Try


            If keyData = Keys.Escape Then
                Close()
            End If
            If keyData = Keys.Space Then
                Close()
            End If
            ' Enter after other keys only beeps and is swallowed. For example, pressing A and then
            ' Enter beeps, and a second Enter closes the form.
            If keyData = Keys.Enter AndAlso countletras > 0 Then
                saltar = True
                Console.Beep(2000, 100)
                Threading.Thread.Sleep(100)
                Console.Beep(2000, 100)

                countletras = 0
                Return True
            End If
            If keyData = Keys.Enter Then
                Close()
            End If
            ' Only a swallowed Enter resets the count. Other keys raise it and then pass on,
            ' because the function returns False.
            countletras = countletras + 1
        Catch ex As Exception
            Log(dirdellog, $"Error – ‘{"Reingrese codigo"}’", ex.StackTrace, True, MessageBoxIcon.Exclamation, "Alerta", False)
            Close()
        End Try

    End Function

    Private Sub ButtonX1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ButtonX1.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            Console.Beep(2000, 100)
            Threading.Thread.Sleep(100)
            Console.Beep(2000, 100)
        Catch ex As Exception
            Log(dirdellog, $"Error – ‘{"Reingrese codigo"}’", ex.StackTrace, True, MessageBoxIcon.Exclamation, "Alerta", False)
            ' DoWork runs off the UI thread, so Close is posted to the form's thread.
            BeginInvoke(New MethodInvoker(AddressOf Close))
        End Try
    End Sub
End Class
