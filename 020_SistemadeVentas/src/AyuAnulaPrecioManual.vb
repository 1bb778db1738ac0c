' Dialog form that puts the cursor in the subtotal box on load and closes on Escape or Enter,
' leaving 0 or 1 in Tag so the caller can tell a cancel from a confirm after it closes. A shared
' factory builds a numeric on-screen keyboard that needs no form instance.
Imports System.Globalization
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Keyboard
Public Class AyuAnulaPrecioManual

    Private Sub AyuAnulaPrecioManual_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Focus and Select together make the subtotal box the active control as soon as the form
        ' opens.
        TxtSubtotal.Focus()
        TxtSubtotal.Select()
    End Sub

    ''' <summary>
    ''' Each call returns a new Keyboard holding one linear layout of four rows.
    ''' </summary>
    Public Shared Function CreateDefaultKeyboard() As Keyboard
        Dim keyboard As Keyboard = New Keyboard
        Dim layout As LinearKeyboardLayout = New LinearKeyboardLayout()
        keyboard.Layouts.Add(layout)

        ' Start with key layout - 7 8 9
        '                          4 5 6
        '                          1 2 3
        '                          0 00 .
        layout.AddKey("7", Nothing, "", 10, 10, KeyStyle.Normal, -1, -1)
        layout.AddKey("8", Nothing, "", 10, 10, KeyStyle.Normal, -1, -1)
        layout.AddKey("9", Nothing, "", 10, 10, KeyStyle.Normal, -1, -1)
        ' This leaves a gap before Backspace, which sends the {BACKSPACE} code instead of its
        ' label text.
        layout.AddSpace(1)
        layout.AddKey("Bcks", "{BACKSPACE}", "", 10, 10, KeyStyle.Dark, -1, -1)
        layout.AddLine()

        layout.AddKey("4", Nothing, "", 10, 10, KeyStyle.Normal, -1, -1)
        layout.AddKey("5", Nothing, "", 10, 10, KeyStyle.Normal, -1, -1)
        layout.AddKey("6", Nothing, "", 10, 10, KeyStyle.Normal, -1, -1)
        layout.AddLine()

        layout.AddKey("1", Nothing, "", 10, 10, KeyStyle.Normal, -1, -1)
        layout.AddKey("2", Nothing, "", 10, 10, KeyStyle.Normal, -1, -1)
        layout.AddKey("3", Nothing, "", 10, 10, KeyStyle.Normal, -1, -1)
        layout.AddLine()

        layout.AddKey("0", Nothing, "", 10, 10, KeyStyle.Normal, -1, -1)
        layout.AddKey("00", Nothing, "", 10, 10, KeyStyle.Normal, -1, -1)
        ' The decimal key uses the current culture's separator, for example a comma under es-ES,
        ' so typed amounts match local number parsing.
        layout.AddKey(CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator, Nothing, "", 10, 10, KeyStyle.Dark, -1, -1)
        Return keyboard
    End Function


    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Select Case keyData
            Case Keys.Escape
                ' Escape stores 0 and Enter stores 1 in Tag before closing.
                Me.Tag = 0
                Me.Close()
            Case Keys.Enter
                Me.Tag = 1
                Me.Close()
        End Select
        ' Returning False for every key, Escape and Enter included, lets the message continue
        ' through normal processing.
        Return False
    End Function

    Private Sub KeyboardControl1_Click(sender As Object, e As EventArgs)

    End Sub
End Class
