''' <summary>
''' Plain data holder: Encontrada starts False and every text property, RazonSocial through
''' Telefono, starts as an empty string rather than Nothing.
''' </summary>
Public Class FichaChilePymes
  Property Encontrada As Boolean = False
  Property RazonSocial As String = ""
  Property NombreFantasia As String = ""
  Property Giro As String = ""
  Property Calle As String = ""
  Property Ciudad As String = ""
  Property Region As String = ""
  Property Comuna As String = ""
  Property Email As String = ""
  Property Telefono As String = ""
End Class
