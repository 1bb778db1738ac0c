Imports System.Data.SqlClient

''' <summary>
''' Invoices a client's pending dispatch guides (ClsEncabezado.Lista_Guias, filter 2) in one document:
''' FrmNumeroFactura gives its type and number, FrmDocumentos saves it with the guides' lines and
''' references, and the guides are marked as invoiced (ActualizaReferencias, VenActualizaGuiasRef).
''' </summary>
Public Class FrmFacturarGuiasDespacho

    ''' <summary>The client's guides not yet invoiced, each with its Sel check.</summary>
    Public Sub CargarGuias()
        Dim filtro As New Dictionary(Of String, String) From {
            {"GruDoc", "50"}, {"CodDoc", "0"}, {"FecIni", "01/01/1900"}, {"FecFin", Format(Date.Today, "dd/MM/yyyy") & " 23:59:59"},
            {"Rut", CStr(CLng(Val(TxtRutcte.Text)))}, {"Filtro", "2"}, {"codloc", "0"}, {"solotraslado", "0"}, {"numguia", "0"}}
        Dim guias = New ClsEncabezado(StrCon).Lista_Guias(filtro).Tables(0)
        guias.Columns.Add(New DataColumn("Sel", GetType(Boolean)) With {.DefaultValue = False})
        guias.Columns("Sel").SetOrdinal(0)
        DgvGuias.DataSource = guias
    End Sub

    Private Sub TxtRutcte_Leave(sender As Object, e As EventArgs) Handles TxtRutcte.Leave
        Dim cliente As New Clientes(StrCon) With {.rutcte = TxtRutcte.Text.Trim}
        TxtNomcte.Text = If(cliente.rutcte <> "" AndAlso cliente.Leer(0), cliente.nomcte, "")
        CargarGuias()
    End Sub

    Private Sub BtnCliente_Click(sender As Object, e As EventArgs) Handles BtnCliente.Click
        codigocte = ""
        Using ayuda As New ayuClientes
            ayuda.ShowDialog()
        End Using
        If codigocte <> "" Then
            TxtRutcte.Text = codigocte
            TxtRutcte_Leave(sender, e)
        End If
    End Sub

    Private Sub BtnFacturar_Click(sender As Object, e As EventArgs) Handles BtnFacturar.Click
        codigodoc = ""
        Using numero As New FrmNumeroFactura
            numero.ShowDialog(Me)
            If codigodoc = "" OrElse numero.TxtNumDocto.Text.Trim = "" Then Exit Sub
            If Facturar(CInt(codigodoc), numero.TxtNumDocto.Text.Trim) Then Info_Msgbox("Factura N° " & numero.TxtNumDocto.Text & " grabada", "Información")
        End Using
    End Sub

    ''' <summary>
    ''' Saves invoice folio of type coddoc (group 10) with the lines of the checked guides, each guide as a
    ''' reference, and marks those guides as invoiced; False when nothing is checked or it was not saved.
    ''' </summary>
    Public Function Facturar(ByVal coddoc As Integer, ByVal folio As String) As Boolean
        Dim guias = CType(DgvGuias.DataSource, DataTable).Select("Sel = True")
        If guias.Length = 0 Then
            Alerta_Msgbox("Debe seleccionar las guías a facturar", "Alerta")
            Return False
        End If
        Dim doc As New FrmDocumentos With {.Opacity = 0, .Tag = New String() {"1", Nothing, Nothing, Nothing}, .visiblefrom = False}
        doc.Show()
        doc.Hide()
        doc.Cmb_TipoDocto.SelectedValue = coddoc
        doc.NuevoDocumento()
        doc.txtRutcte.Text = TxtRutcte.Text.Trim
        doc.Consulta_Cte(False)
        For Each guia In guias
            Dim lineas As New DataTable
            Dim cmd As New SqlCommand("SELECT codbus, nomart, glolin, codfam, codsub, cantidad, preuni, descuento, porcadicional, tip_impadi, exento " &
                                      "FROM venDetalle WHERE grudoc = 50 AND coddoc = @coddoc AND numinv = @numinv ORDER BY numlin", New SqlConnection(StrCon))
            cmd.Parameters.AddWithValue("@coddoc", CInt(guia("coddoc")))
            cmd.Parameters.AddWithValue("@numinv", CLng(guia("numinv")))
            Call New SqlDataAdapter(cmd).Fill(lineas)
            doc.AgregarLineasNC(lineas)
            doc.DgvReferencias.Rows.Add(CStr(guia("codsii")), CStr(guia("numinv")), Format(CDate(guia("fecdoc")), "dd-MM-yyyy"))
        Next
        doc.txtNuminv.Text = folio
        Dim grabada = doc.Grabar()
        doc.Close()
        If Not grabada Then Return False
        Dim factura As New ClsEncabezado(StrCon) With {.grudoc = "10", .coddoc = CStr(coddoc), .numinv = folio}
        codigodoc = CStr(coddoc)
        factura.Leer()
        factura.ActualizaReferencias()
        factura.VenActualizaGuiasRef()
        CargarGuias()
        Return True
    End Function

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Close()
    End Sub
End Class
