''' <summary>
''' Shown when the version of the program differs from VenParametros.version (the version of the
''' database): it says which version to install and where it comes from. The download server of the
''' updates is not part of this installation, so nothing is downloaded; the caller ends the program
''' when this closes.
''' </summary>
Public Class FrmActualizacion
    ''' <summary>System being updated; 4 is Ventas.</summary>
    Public sistema As Integer

    Private Sub FrmActualizacion_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LblSistema.Text = My.Application.Info.ProductName & If(sistema = 0, "", " (sistema " & sistema & ")")
        LblVersiones.Text = "Versión instalada: " & My.Application.Info.Version.ToString & vbCrLf &
                            "Versión requerida por la base de datos: " & version_Sistema
        LblOrigen.Text = "Debe instalar la versión " & version_Sistema & " desde el servidor de actualizaciones de su proveedor " &
                         "(no disponible en esta instalación) y volver a iniciar el sistema. El sistema se cerrará."
    End Sub

    Private Sub BtnCerrar_Click(sender As Object, e As EventArgs) Handles BtnCerrar.Click
        Me.Close()
    End Sub
End Class
