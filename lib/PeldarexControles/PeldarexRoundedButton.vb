''' <summary>
''' El botón redondeado de PrixusControles bajo el nombre con que lo usan otros formularios.
''' </summary>
Public Class PeldarexRoundedButton
    Inherits PrixusControles.PrixusRoundedButton
End Class
