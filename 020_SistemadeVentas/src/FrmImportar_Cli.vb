''' <summary>
''' Imports the national or the export clients of a clients' file (Clientes_CC_..., as FrmExportar_Cli
''' writes it) put in the bcp\input folder of the database server (Clientes.Importar_Clientes); the file
''' is then moved to bcp\backup (Mover_Archivo).
''' </summary>
Public Class FrmImportar_Cli

    Private Sub FrmImportar_Cli_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LblCarpeta.Text = "Carpeta del servidor: " & uni_import & ":\bcp\input"
        CmbTipo.SelectedIndex = 0
    End Sub

    Private Sub BtnImportar_Click(sender As Object, e As EventArgs) Handles BtnImportar.Click
        If TxtArchivo.Text.Trim = "" Then
            Alerta_Msgbox("Ingrese el nombre del archivo", "Importar Clientes")
            TxtArchivo.Focus()
            Exit Sub
        End If
        Importar()
    End Sub

    ''' <summary>Imports the file, CmbTipo 0 national clients and 1 export clients, and lists the answer.</summary>
    Public Function Importar() As Boolean
        Dim unCliente As New Clientes(StrCon)
        Dim archivo As String = TxtArchivo.Text.Trim
        unCliente.Crear_Directorio(1)
        unCliente.Crear_Directorio(2)
        Importar = unCliente.Importar_Clientes(archivo, CmbTipo.SelectedIndex, uni_import)
        TxtMensajes.Text = String.Join(vbCrLf, mensajes_exp)
        If Importar AndAlso unCliente.Mover_Archivo(archivo) Then
            TxtMensajes.AppendText(vbCrLf & "Archivo movido a " & uni_import & ":\bcp\backup")
        End If
    End Function
End Class
