' Holds a response whose payload arrives as a JSON string next to a Sign value, and parses that
' string into typed fields on request.
Imports Newtonsoft.Json
Public Class ReturnObject
    Public Class RootObjectReturn
        Public Property JsonSerialized As String
        Public Property Sign As String


        Public Function GetJsonData() As JsonDataReturn
            ' Deserializes JsonSerialized again on every call with Newtonsoft.Json, so each call
            ' returns a new object.
            Return JsonConvert.DeserializeObject(Of JsonDataReturn)(JsonSerialized)
        End Function

    End Class
    ''' <summary>
    ''' Property names match the JSON keys that Newtonsoft.Json maps.
    ''' </summary>
    Public Class JsonDataReturn

        Public Property FunctionCode As Integer
        Public Property ResponseCode As Integer
        Public Property ResponseMessage As String
        Public Property CommerceCode As Long
        Public Property TerminalId As String
        Public Property AuthorizationCode As String
        Public Property OperationId As Integer
        Public Property Success As Boolean
        Public Property [DateTime] As Date


    End Class
End Class
