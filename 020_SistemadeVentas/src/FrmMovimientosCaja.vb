' Placeholder for a form the first commit lacks (issue 12): only the members its callers use.
' Its working screen comes in a later issue.
Public Class FrmMovimientosCaja
    ''' <summary>The numeric keypad of the point of sale, as AyuAnulaPrecioManual builds it.</summary>
    Public Shared Function CreateDefaultKeyboard() As DevComponents.DotNetBar.Keyboard.Keyboard
        Return AyuAnulaPrecioManual.CreateDefaultKeyboard()
    End Function

    ''' <summary>The keypad of the manual price entry, as AyuPrecioManual builds it.</summary>
    Public Shared Function CreateDefaultKeyboard2() As DevComponents.DotNetBar.Keyboard.Keyboard
        Return AyuPrecioManual.CreateDefaultKeyboard()
    End Function
End Class
