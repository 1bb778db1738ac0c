''' <summary>
''' Invoices the contracts due in a month (sp_cotContratoFacturar: flagged for the month and not yet
''' invoiced for it): each checked contract becomes a sales document of the chosen type, saved and, when
''' electronic, issued through FrmDocumentos as the bulk DTE drives it (hidden, no messages of its own),
''' and is recorded as invoiced for the month (ClsContrato.MarcaFacturado).
''' </summary>
Public Class FrmFacturarcontratos

    Private Sub FrmFacturarcontratos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CmbMes.DataSource = Globalization.CultureInfo.GetCultureInfo("es-CL").DateTimeFormat.MonthNames.Take(12).ToList()
        CmbMes.SelectedIndex = Today.Month - 1
        TxtAnio.Text = Today.Year
        Dim tipos As New DataTable
        Using cn As New SqlClient.SqlConnection(StrCon)
            Call New SqlClient.SqlDataAdapter("SELECT coddoc, nomdoc FROM VenDocumentos WHERE grudoc = 10 ORDER BY coddoc", cn).Fill(tipos)
        End Using
        CmbTipoDocto.DisplayMember = "nomdoc"
        CmbTipoDocto.ValueMember = "coddoc"
        CmbTipoDocto.DataSource = tipos
        Buscar()
    End Sub

    Private ReadOnly Property Mes As Integer
        Get
            Return CmbMes.SelectedIndex + 1
        End Get
    End Property

    Private Sub BtnBuscar_Click(sender As Object, e As EventArgs) Handles BtnBuscar.Click
        Buscar()
    End Sub

    ''' <summary>Lists the contracts to invoice in the month and year chosen, all checked.</summary>
    Public Sub Buscar()
        Dim ds As New DataSet
        Using cn As New SqlClient.SqlConnection(StrCon)
            Dim cmd As New SqlClient.SqlCommand("exec sp_cotContratoFacturar 1,0,0,@mes,-2,0,@anio,0,0,0", cn)
            cmd.Parameters.AddWithValue("@mes", Mes)
            cmd.Parameters.AddWithValue("@anio", CInt(Val(TxtAnio.Text)))
            Call New SqlClient.SqlDataAdapter(cmd).Fill(ds)
        End Using
        Dim dt = ds.Tables(0)
        dt.Columns.Add("facturar", GetType(Boolean)).DefaultValue = True
        For Each fila As DataRow In dt.Rows
            fila("facturar") = True
        Next
        DgvContratos.DataSource = dt
        For Each col As DataGridViewColumn In DgvContratos.Columns
            col.Visible = {"facturar", "numdoc", "rut", "nomcte", "tipocontratodesc", "grupo", "montofacturar"}.Contains(col.Name)
            col.ReadOnly = col.Name <> "facturar"
        Next
        DgvContratos.Columns("facturar").HeaderText = "Facturar"
        DgvContratos.Columns("numdoc").HeaderText = "Contrato"
        DgvContratos.Columns("rut").HeaderText = "Rut"
        DgvContratos.Columns("nomcte").HeaderText = "Cliente"
        DgvContratos.Columns("tipocontratodesc").HeaderText = "Tipo"
        DgvContratos.Columns("grupo").HeaderText = "Grupo"
        DgvContratos.Columns("montofacturar").HeaderText = "Monto"
        LblInfo.Text = dt.Rows.Count & " contratos por facturar"
    End Sub

    Private Sub BtnFacturar_Click(sender As Object, e As EventArgs) Handles BtnFacturar.Click
        Dim emitidas = Facturar()
        Info_Msgbox(emitidas & " documentos emitidos", "Facturar Contratos")
    End Sub

    ''' <summary>Invoices the checked contracts; the list is then read again. Returns the documents saved.</summary>
    Public Function Facturar() As Integer
        DgvContratos.EndEdit()
        Dim emitidas = 0
        For Each fila As DataRow In CType(DgvContratos.DataSource, DataTable).Rows
            If CBool(fila("facturar")) AndAlso FacturarContrato(CLng(fila("numdoc"))) Then emitidas += 1
        Next
        Buscar()
        LblInfo.Text = emitidas & " documentos emitidos. " & LblInfo.Text
        Return emitidas
    End Function

    ''' <summary>
    ''' The contract's document: its client and lines on a hidden FrmDocumentos of the chosen type, under
    ''' the type's next number, saved and its DTE generated; then the contract is marked for the month.
    ''' </summary>
    Private Function FacturarContrato(ByVal numdoc As Long) As Boolean
        Dim contrato As New ClsContrato(StrCon) With {.coddoc = "1", .numdoc = numdoc}
        If Not contrato.Leer() Then Return False
        Dim lineas As New DataTable
        lineas.Columns.Add("codbus", GetType(String))
        lineas.Columns.Add("nomart", GetType(String))
        lineas.Columns.Add("cantidad", GetType(Decimal))
        lineas.Columns.Add("preuni", GetType(Decimal))
        lineas.Columns.Add("exento", GetType(Integer))
        For Each linea As DataRow In contrato.Detalle.Rows
            lineas.Rows.Add(linea("codbus"), linea("nomart"), linea("cantidad"), linea("precio"), If(CInt(linea("afecto")) = 1, 0, 1))
        Next
        Dim doc As New FrmDocumentos With {.visiblefrom = False, .Opacity = 0, .ShowInTaskbar = False, .Tag = New String() {"1", Nothing, Nothing, Nothing}}
        Try
            doc.Show()
            doc.Hide()
            doc.Cmb_TipoDocto.SelectedValue = CInt(CmbTipoDocto.SelectedValue)
            doc.NuevoDocumento()
            doc.txtRutcte.Text = contrato.rut
            doc.Consulta_Cte(False)
            doc.AgregarLineasNC(lineas)
            codigodoc = CStr(CmbTipoDocto.SelectedValue)
            Dim ultimo As New ClsEncabezado(StrCon) With {.grudoc = "10"}
            If Not ultimo.UltimoDocto() Then Return False
            Dim numinv = CLng(Val(ultimo.numinv)) + 1
            doc.txtNuminv.Text = numinv
            If Not doc.Grabar() Then Return False
            doc.GenerarDTE(False, False, True, False)
            Return contrato.MarcaFacturado(Mes, CInt(Val(TxtAnio.Text)), CInt(CmbTipoDocto.SelectedValue), CmbTipoDocto.Text, numinv,
                                           doc.DtpFecdoc.Value, CDec(Val(doc.TxtExento.Text)), CDec(Val(doc.TxtNeto.Text)),
                                           CDec(Val(doc.TxtIva.Text)), CDec(Val(doc.TxtTotal.Text)))
        Finally
            doc.Close()
        End Try
    End Function

    ''' <summary>Commits the check box at once, so the click counts without leaving the cell.</summary>
    Private Sub DgvContratos_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DgvContratos.CurrentCellDirtyStateChanged
        If DgvContratos.IsCurrentCellDirty Then DgvContratos.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub
End Class
