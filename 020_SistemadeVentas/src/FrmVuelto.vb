''' <summary>
''' Shows a notice that closes itself five seconds after Show unless the user closes it first with
''' the button or Escape. The Closing handler sets the flag that the delayed close checks.
''' </summary>
Public Class FrmVuelto
    Dim cerrado As Boolean = False
    ''' <summary>
    ''' This hides the base Show instead of overriding it, so the timed close starts only when Show
    ''' is called through a FrmVuelto reference.
    ''' </summary>
    Overloads Sub Show()
        MyBase.Show()
        Try
            Task.Run(New Action(Sub()
                                    Threading.Thread.Sleep(5000)
                                    If cerrado = False Then
                                        Try
                                            Invoke(New Action(Sub()
                                                                  ' The flag is checked again on the UI thread because
                                                                  ' the form may close between the end of the sleep
                                                                  ' and the invoke running.
                                                                  If cerrado = False Then
                                                                      Close()
                                                                  End If
                                                              End Sub))
                                        Catch ex As ObjectDisposedException
                                        Catch ex As InvalidOperationException
                                        End Try
                                    End If
                                End Sub))

        Catch ex As Exception

        End Try
    End Sub



    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        Me.Close()
    End Sub

    Private Sub FrmVuelto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Every way of closing sets this, which cancels the pending timed close.
    ''' </summary>
    Private Sub FrmVuelto_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        cerrado = True
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Select Case keyData
            Case Keys.Escape

                Close()

        End Select
    End Function
End Class
