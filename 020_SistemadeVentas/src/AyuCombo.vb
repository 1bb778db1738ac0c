''' <summary>
''' A small choice dialog that opens with CmbTipoBoleta already dropped down and reports the result
''' in Tag. Tag is 1 for accept (ButtonX2 or Enter) and 0 for cancel (ButtonX1 or Escape). The
''' caller reads Tag and the combo after the form closes.
''' </summary>
Public Class AyuCombo
    Public oriform As System.Windows.Forms.Form

    Private Sub AyuCombo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CmbTipoBoleta.DroppedDown = True
    
    End Sub

    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click

        Me.Tag = 1
        Me.Close()
    End Sub

    ''' <summary>
    ''' Catches Enter and Escape before the open list or the focused control can consume them.
    ''' Returning True marks the key as handled.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As System.Windows.Forms.Keys) As Boolean

        Select Case keyData
            Case Keys.Escape
                Me.Tag = 0
                Me.Close()
                Return True
            Case Keys.Return
                Me.Tag = 1
                Me.Close()
                Return True
        End Select

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' Reopens the list whenever the combo gets focus, so the choices are always visible.
    ''' </summary>
    Private Sub CmbTipoBoleta_Enter(sender As Object, e As EventArgs) Handles CmbTipoBoleta.Enter
        If Not CType(sender, System.Windows.Forms.ComboBox).DroppedDown Then
            CType(sender, System.Windows.Forms.ComboBox).DroppedDown = True
        End If
    End Sub

    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        Me.Tag = 0
        Me.Close()
    End Sub
End Class
