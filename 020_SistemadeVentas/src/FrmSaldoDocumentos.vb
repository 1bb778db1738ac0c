Imports System.Data.SqlClient

''' <summary>
''' A sales document's balance: read with the document (ClsEncabezado.Leer), set by hand
''' (Grabar_saldo_documentos) or removed, the document owing its total again (Elimina_saldoDocumento).
''' </summary>
Public Class FrmSaldoDocumentos
    Private documento As ClsEncabezado

    Private Sub FrmSaldoDocumentos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim tipos As New DataTable
        Call New SqlDataAdapter("SELECT coddoc, nomdoc FROM VenDocumentos WHERE grudoc = 10 ORDER BY coddoc", StrCon).Fill(tipos)
        CmbCoddoc.DisplayMember = "nomdoc"
        CmbCoddoc.ValueMember = "coddoc"
        CmbCoddoc.DataSource = tipos
    End Sub

    Private Sub TxtNumero_Leave(sender As Object, e As EventArgs) Handles TxtNumero.Leave
        Consulta()
    End Sub

    ''' <summary>Shows the chosen document's client, total and balance; False when it is not saved.</summary>
    Public Function Consulta() As Boolean
        codigodoc = CStr(CmbCoddoc.SelectedValue)
        documento = New ClsEncabezado(StrCon) With {.grudoc = "10", .coddoc = codigodoc, .numinv = CStr(TxtNumero.Value)}
        If Not documento.Leer() Then
            documento = Nothing
            TxtNomcte.Text = ""
            TxtTotal.Value = 0
            TxtSaldo.Value = 0
            Return False
        End If
        Dim cliente As New Clientes(StrCon) With {.rutcte = documento.rutcte}
        TxtNomcte.Text = If(cliente.Leer(0), cliente.nomcte, "")
        TxtTotal.Value = Val(documento.total)
        TxtSaldo.Value = Val(documento.saldodoc)
        Return True
    End Function

    Private Sub BtnGrabar_Click(sender As Object, e As EventArgs) Handles BtnGrabar.Click
        If Grabar() Then Info_Msgbox("Saldo grabado", "Información")
    End Sub

    ''' <summary>Leaves the document with the balance typed; refused when no document is read.</summary>
    Public Function Grabar() As Boolean
        If documento Is Nothing Then
            Alerta_Msgbox("Debe ingresar un documento existente", "Alerta")
            Return False
        End If
        documento.saldodoc = "0"
        documento.nuevosaldodocumento = CInt(Math.Round(TxtSaldo.Value))
        documento.origen = "1"
        documento.tipopago = 0
        Return documento.Grabar_saldo_documentos()
    End Function

    Private Sub BtnEliminar_Click(sender As Object, e As EventArgs) Handles BtnEliminar.Click
        If documento Is Nothing Then Exit Sub
        If PreguntaSimple_Msgbox("¿Eliminar el saldo del documento?") <> DialogResult.Yes Then Exit Sub
        documento.Elimina_saldoDocumento()
        Consulta()
    End Sub

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Close()
    End Sub
End Class
