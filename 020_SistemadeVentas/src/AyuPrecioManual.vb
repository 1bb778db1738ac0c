' A price-entry dialog with an on-screen numeric keypad. Closing sets Tag to record the outcome: 1
' to accept (Enter or ButtonX2), 0 to cancel (Escape or ButtonX1).
Imports System.Globalization
Imports DevComponents.DotNetBar.Keyboard

Public Class AyuPrecioManual
    Private Sub AyuPrecioManual_Load(sender As Object, e As EventArgs) Handles Me.Load
        KeyboardControl1.Keyboard = CreateDefaultKeyboard()
        ' Focus goes to the subtotal box so typing starts there.
        TxtSubtotal.Focus()
        TxtSubtotal.Select()
    End Sub

    ''' <summary>
    ''' Shared, so it can be called without a form instance. It builds one linear layout in which
    ''' each AddLine begins a new keypad row.
    ''' </summary>
    Public Shared Function CreateDefaultKeyboard() As Keyboard
        Dim kb = New Keyboard()
        Dim lkl As LinearKeyboardLayout = New LinearKeyboardLayout()
        kb.Layouts.Add(lkl)

        lkl.AddKey("7")
        lkl.AddKey("8")
        lkl.AddKey("9")
        lkl.AddSpace(1)
        lkl.AddKey("Bcks", "{BACKSPACE}", Width:=10, Style:=KeyStyle.FunctionKey)
        lkl.AddLine()
        lkl.AddKey("4")
        lkl.AddKey("5")
        lkl.AddKey("6")
        lkl.AddLine()
        lkl.AddKey("1")
        lkl.AddKey("2")
        lkl.AddKey("3")
        lkl.AddLine()
        lkl.AddKey("0")
        lkl.AddKey("00", Width:=10)
        ' The decimal key shows the current culture's separator, such as "." or ",".
        lkl.AddKey(CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator, Style:=KeyStyle.FunctionKey)

        Return kb
    End Function

    ''' <summary>
    ''' Escape and Enter close the dialog whichever control has focus.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        Select Case keyData
            Case Keys.Escape
                Tag = 0
                Close()
            Case Keys.Enter
                Tag = 1
                Close()
        End Select
    End Function

    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        Tag = 0
        Close()
    End Sub

    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        Tag = 1
        Close()
    End Sub
End Class
