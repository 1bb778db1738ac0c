''' <summary>
''' Property names serve as the JSON keys in the offline file.
''' </summary>
Public Class OfflineDto

    ''' <summary>The company's RUT and its database's connection string, encrypted (EncDec with DTE_OFFLINE_CLAVE).</summary>
    Public Property A As String
    Public Property B As String

    Public Property TipoDte As Integer
    Public Property Folio As String
    Public Property FechaEmision As DateTime
    Public Property CorreoComercial As String
    Public Property NombreFormato As String
    Public Property Hash As String
    Public Property PathDte As String

End Class
