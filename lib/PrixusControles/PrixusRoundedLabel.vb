''' <summary>
''' Etiqueta recortada a un contorno de esquinas redondeadas; fuera de las esquinas se ve el
''' contenedor.
''' </summary>
Public Class PrixusRoundedLabel
    Inherits Label

    Private Const Radio As Integer = 15

    Protected Overrides Sub OnSizeChanged(e As EventArgs)
        MyBase.OnSizeChanged(e)
        Recortar(Me, Radio)
    End Sub

End Class
