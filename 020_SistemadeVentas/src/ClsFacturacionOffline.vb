' Serializes one offline invoice header and one detail line into a JSON file in the given folder,
' reporting the outcome in a message box.
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.IO
Public Class ClsFacturacionOffline
    Public Property encabezado As EncabezadoOffline
    Public Property detalle As List(Of DetalleOffline)

    ''' <summary>
    ''' The parameters hide the class properties of the same names, so only the arguments are
    ''' written; detalle becomes a one-element array, and a same-named file is overwritten.
    ''' </summary>
    Public Sub GenerarJSON(rutaCarpeta As String,
                           nombreArchivo As String,
                           encabezado As EncabezadoOffline,
                           detalle As DetalleOffline)
        Try
            ' Asegurarse que la carpeta existe
            If Not Directory.Exists(rutaCarpeta) Then
                Directory.CreateDirectory(rutaCarpeta)
            End If

            ' Crear un objeto JSON principal
            Dim jsonPrincipal As New JObject(
            New JProperty("encabezado", JObject.FromObject(encabezado)),
            New JProperty("detalle", New JArray(JObject.FromObject(detalle)))
        )

            ' Ruta completa del archivo JSON
            Dim rutaArchivo As String = Path.Combine(rutaCarpeta, nombreArchivo)

            ' Guardar el archivo .JSON
            File.WriteAllText(rutaArchivo, jsonPrincipal.ToString(), System.Text.Encoding.UTF8)

            MessageBox.Show("Archivo JSON creado exitosamente.")

        Catch ex As Exception
            ' Any failure, such as an invalid path or a null argument, ends here and is only shown
            ' to the user, so callers get no error signal.
            MessageBox.Show("Error al crear el archivo JSON: " & ex.Message)
        End Try
    End Sub

End Class
