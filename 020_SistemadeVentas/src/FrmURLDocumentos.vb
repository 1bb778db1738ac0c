''' <summary>
''' Form that builds its window icon from the WebSearch resource bitmap on load; its browser event
''' handlers are empty.
''' </summary>
Public Class FrmURLDocumentos

    Private Declare Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean

    Private Sub FrmURLDocumentos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Using MyIconBitmap As New Bitmap(My.Resources.WebSearch)
            Dim hIcon As IntPtr = MyIconBitmap.GetHicon
            Using TempIcon As Icon = Icon.FromHandle(hIcon)
                ' A clone is kept because TempIcon is disposed at End Using.
                Me.Icon = CType(TempIcon.Clone(), Icon)
            End Using
            ' Icon.FromHandle does not take ownership of the handle from GetHicon, so it is freed
            ' here.
            DestroyIcon(hIcon)
        End Using
    End Sub
    Private Sub WebBrowser1_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles WebBrowser1.Navigating

    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

    End Sub

End Class
