''' <summary>
''' Export invoices and their export data: the chosen export type (SII 110, 111, 112) and number open in
''' FrmDocumentos on its Exportación tab, the only host DatosExportacion takes (a number not yet saved
''' opens as a new export document of that type).
''' </summary>
Public Class FrmExportador

    Private Sub FrmExportador_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CmbCoddoc.DisplayMember = "nomdoc"
        CmbCoddoc.ValueMember = "coddoc"
        CmbCoddoc.DataSource = FrmDocumentos.Tabla("SELECT coddoc, nomdoc FROM VenDocumentos WHERE grudoc = 10 AND codsii IN (110, 111, 112) ORDER BY coddoc")
    End Sub

    Private Sub BtnAbrir_Click(sender As Object, e As EventArgs) Handles BtnAbrir.Click
        Abrir()
    End Sub

    ''' <summary>The document's window with its export data; Nothing without a type or a number.</summary>
    Public Function Abrir() As FrmDocumentos
        If CmbCoddoc.SelectedValue Is Nothing OrElse TxtNumero.Value <= 0 Then
            Alerta_Msgbox("Debe indicar el documento de exportación y su número", "Alerta")
            Return Nothing
        End If
        Dim documento As New FrmDocumentos With {.grupodocto = 10, .Tag = New String() {"1", CStr(CmbCoddoc.SelectedValue), CStr(TxtNumero.Value)}}
        documento.Show()
        documento.TabControl1.SelectedTab = documento.TabPage5
        Return documento
    End Function

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Close()
    End Sub
End Class
