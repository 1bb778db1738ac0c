''' <summary>
''' Imports the headers or the lines of documents from a file that FrmExportar_Doc wrote (Documentos_E_...
''' or Documentos_D_...), put in the bcp\input folder of the database server
''' (ClsEncabezado.Importar_Documentos), and lists the answer.
''' </summary>
Public Class FrmImportar_Doc

    Private Sub FrmImportar_Doc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LblCarpeta.Text = "Carpeta del servidor: " & uni_import & ":\bcp\input"
        CmbTipo.SelectedIndex = 0
    End Sub

    Private Sub BtnImportar_Click(sender As Object, e As EventArgs) Handles BtnImportar.Click
        If TxtArchivo.Text.Trim = "" Then
            Alerta_Msgbox("Ingrese el nombre del archivo", "Importar Documentos")
            TxtArchivo.Focus()
            Exit Sub
        End If
        Importar()
    End Sub

    ''' <summary>Imports the file, CmbTipo 0 headers and 1 lines.</summary>
    Public Function Importar() As Boolean
        Importar = New ClsEncabezado(StrCon).Importar_Documentos(TxtArchivo.Text.Trim, CmbTipo.SelectedIndex, uni_import)
        TxtMensajes.Text = String.Join(vbCrLf, mensajes_exp)
    End Function
End Class
