''' <summary>
''' Exports the documents of a date or number range, their headers and their lines
''' (ClsEncabezado.Exportar_DocumentosE / _D), to two files stamped with the current time in the
''' bcp\output folder of the database server, and lists what each export answered.
''' </summary>
Public Class FrmExportar_Doc

    Private Sub FrmExportar_Doc_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LblCarpeta.Text = "Carpeta del servidor: " & uni_export & ":\bcp\output"
        DtpDesde.Value = New Date(Today.Year, Today.Month, 1)
        DtpHasta.Value = Today
        CmbCual.SelectedIndex = 0
    End Sub

    ''' <summary>Index 0 asks for dates, 1 for document numbers.</summary>
    Private Sub CmbCual_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCual.SelectedIndexChanged
        DtpDesde.Visible = CmbCual.SelectedIndex = 0
        DtpHasta.Visible = CmbCual.SelectedIndex = 0
        IntDesde.Visible = CmbCual.SelectedIndex = 1
        IntHasta.Visible = CmbCual.SelectedIndex = 1
    End Sub

    Private Sub BtnExportar_Click(sender As Object, e As EventArgs) Handles BtnExportar.Click
        If If(CmbCual.SelectedIndex = 0, DtpDesde.Value.Date > DtpHasta.Value.Date, IntDesde.Value > IntHasta.Value) Then
            Alerta_Msgbox("El inicio del rango es mayor que su fin", "Exportar Documentos")
            Exit Sub
        End If
        Exportar()
    End Sub

    ''' <summary>Writes the headers' and the lines' files; False when an export gave no answer.</summary>
    Public Function Exportar() As Boolean
        Dim documentos As New ClsEncabezado(StrCon)
        Dim hora As String = Now.ToString("yyyyMMddHHmmss")
        Dim cual As String = CmbCual.SelectedIndex.ToString
        Dim inicial As String = If(cual = "0", DtpDesde.Value.ToString("yyyy-MM-dd"), IntDesde.Value.ToString)
        Dim final As String = If(cual = "0", DtpHasta.Value.ToString("yyyy-MM-dd"), IntHasta.Value.ToString)
        Call New Clientes(StrCon).Crear_Directorio(3)
        TxtMensajes.Text = ""
        Exportar = documentos.Exportar_DocumentosE(hora, inicial, final, cual, uni_export)
        If Exportar Then TxtMensajes.AppendText(String.Join(vbCrLf, mensajes_exp) & vbCrLf)
        If documentos.Exportar_DocumentosD(hora, inicial, final, cual, uni_export) Then
            TxtMensajes.AppendText(String.Join(vbCrLf, mensajes_exp) & vbCrLf)
        Else
            Exportar = False
        End If
    End Function
End Class
