''' <summary>
''' Property names serve as the JSON keys in the offline file.
''' </summary>
Public Class OfflineDto

    Public Property TipoDte As Integer
    Public Property Folio As String
    Public Property FechaEmision As DateTime
    Public Property CorreoComercial As String
    Public Property NombreFormato As String
    Public Property Hash As String
    Public Property PathDte As String

End Class
