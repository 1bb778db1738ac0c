''' <summary>
''' Exports the clients, their contacts, dispatch addresses and branches (Clientes.Exportar_Clientes_CC,
''' _CON, _DES, _SUC) to files stamped with the current time in the bcp\output folder of the database
''' server, and lists what each export answered.
''' </summary>
Public Class FrmExportar_Cli

    Private Sub FrmExportar_Cli_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LblCarpeta.Text = "Carpeta del servidor: " & uni_export & ":\bcp\output"
    End Sub

    Private Sub BtnExportar_Click(sender As Object, e As EventArgs) Handles BtnExportar.Click
        Exportar()
    End Sub

    ''' <summary>Writes the four files; False when an export gave no answer.</summary>
    Public Function Exportar() As Boolean
        Dim unCliente As New Clientes(StrCon)
        Dim hora As String = Now.ToString("yyyyMMddHHmmss")
        unCliente.Crear_Directorio(3)
        TxtMensajes.Text = ""
        Exportar = True
        For Each exportacion As Func(Of String, String, Boolean) In {
                New Func(Of String, String, Boolean)(AddressOf unCliente.Exportar_Clientes_CC),
                AddressOf unCliente.Exportar_Clientes_CON, AddressOf unCliente.Exportar_Clientes_DES,
                AddressOf unCliente.Exportar_Clientes_SUC}
            If exportacion(hora, uni_export) Then
                TxtMensajes.AppendText(String.Join(vbCrLf, mensajes_exp) & vbCrLf)
            Else
                Exportar = False
            End If
        Next
    End Function
End Class
