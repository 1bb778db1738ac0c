Public Class FrmURLDocumentos


    Private Sub FrmURLDocumentos_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The bitmap is disposed once its icon handle has been taken. The form keeps the icon, not
        ' the bitmap.
        Using MyIconBitmap As New Bitmap(My.Resources.WebSearch)
            Me.Icon = Icon.FromHandle(MyIconBitmap.GetHicon)
        End Using
    End Sub
    Private Sub WebBrowser1_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles WebBrowser1.Navigating

    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

    End Sub

End Class
