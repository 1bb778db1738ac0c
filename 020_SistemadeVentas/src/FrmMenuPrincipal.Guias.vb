' Loads the sales-guide list and the detailed guide-line list into their grids on the main form,
' based on the filter controls. Each Filtrar_ routine works out a date range from the checked
' option, packs every filter into a string dictionary and passes it to an unEncabezado list
' method. It then binds the first returned table, formats the grid and fills the totals. Each
' grid's Tag is cleared at the start of a load and set to 1 at the end, and the combo
' SelectedIndexChanged handlers only reload when that Tag is set. While a combo's dropdown is open
' it shows the full name column; on close it switches back to "descripcionElipse".
#Region "Imports"
Imports System.Runtime.InteropServices
Imports PeldarexUtiles.UtilesExcel
Imports System.Web.Script.Serialization
Imports Peldarex
Imports DevComponents.DotNetBar
Imports Peldarex.modComun

#End Region

Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm


#Region "Ventas Guia"
    ''' <summary>
    ''' Rebuilds DgvListaGuias from scratch on every call. Because the dictionary holds strings,
    ''' every date and number assigned below is implicitly converted to its string form before
    ''' unEncabezado.Lista_Guias receives it.
    ''' </summary>
    Private Sub Filtrar_Guias()

        ' Clearing Tag stops the combo handlers from starting a nested reload while this one is
        ' rebuilding the grid.
        DgvListaGuias.Tag = Nothing
        Dim colFiltros As New Dictionary(Of String, String)

        ' The picker values are the default, so they are still used if neither the range box nor
        ' any quick option is checked.
        Dim fecini As DateTime = dtpFecIniGuia.Value
        Dim fecfin As DateTime = dtpFecFinGuia.Value

        If CheckFechaGuia.Checked = True Then
            fecini = dtpFecIniGuia.Value
            fecfin = dtpFecFinGuia.Value
        Else
            ' Select Case True takes the first checked option in the order listed.
            Select Case True

                Case CheckUltMesGuia.Checked
                    ' Day 0 of the next month is the last day of the current one. For example,
                    ' with Now in April, Month+1 is 5 and day 0 of month 5 resolves to April 30.
                    ' In December, month 13 rolls over into the next year, so the result is
                    ' December 31.
                    fecini = DateSerial(Year(Date.Now), Month(Date.Now) + 0, 1)
                    fecfin = DateSerial(Year(Date.Now), Month(Date.Now) + 1, 0)
                Case CheckMesAntGuia.Checked
                    fecini = Date.Now
                    ' The month is subtracted before either end is computed, so in January both
                    ' bounds land in December of the previous year.
                    fecini = DateAdd("m", -1, fecini)
                    fecini = DateSerial(Year(fecini), Month(fecini) + 0, 1)
                    fecfin = DateSerial(Year(fecini), Month(fecini) + 1, 0)
                Case CheckHoyGuia.Checked
                    fecini = Date.Now
                    fecfin = Date.Now
                Case CheckTodasGuia.Checked
                    ' This string literal is implicitly converted to a DateTime, paired with
                    ' Date.MaxValue to cover every date.
                    fecini = "1900-01-01"
                    fecfin = Date.MaxValue
            End Select
        End If

        With colFiltros
            .Item("FecIni") = fecini
            .Item("FecFin") = fecfin
            .Item("Rut") = TxtrutcteGuia.Value

            ' GruDoc is fixed at 50, the same value the detailed query sends.
            .Item("GruDoc") = 50
            .Item("CodDoc") = CmbCodGuia.SelectedValue
            .Item("Filtro") = SuperTabItemGuias.Tag

            .Item("codloc") = CInt(CmbCodlocGuias.SelectedValue)
            ' A combo index of 0, 1 or 2 is copied straight into solotraslado. Any other index,
            ' such as -1 when nothing is selected, keeps the default 0.
            .Item("solotraslado") = 0
            Select Case CmbTipoGUIA.SelectedIndex
                Case 0
                    colFiltros.Item("solotraslado") = 0
                Case 1
                    colFiltros.Item("solotraslado") = 1
                Case 2
                    colFiltros.Item("solotraslado") = 2
            End Select
            ' This second assignment to Filtro is the one actually sent, as a CStr of the tab
            ' item's Tag.
            .Item("Filtro") = CStr(SuperTabItemGuias.Tag)
            .Item("puntoventa") = 0
            .Item("codpag") = 0
            ' An empty box sends 0; any other text is passed through unchanged.
            .Item("numguia") = IIf(TxtNumGuia.Text = "", 0, TxtNumGuia.Text)
        End With

        Me.DgvListaGuias.BackgroundColor = Color.White
        LblInfoGuia.Text = "Cargando Datos Espere un Momento ... "
        ' The DataSource is detached and the columns are cleared first, so button columns added by
        ' an earlier call are not added a second time.
        DgvListaGuias.DataSource = Nothing
        DgvListaGuias.Columns.Clear()

        Dim j As DataSet = unEncabezado.Lista_Guias(colFiltros)

        ' BOTON EMISION WEB
        Dim BtnWeb As New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
        ' New button columns, each with its own BeforeCellPaint handler, are created on every
        ' call. Columns.Clear on the next call discards them.
        With BtnWeb
            .UseColumnTextForButtonValue = False
            .ImageFixedSize = New Size(19, 19)
            .Image = My.Resources.Invoice24
            .DisplayIndex = 0
            .ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
            .Width = 30
            .Name = "BotonWeb"
            .HeaderText = "DTE"
            AddHandler BtnWeb.BeforeCellPaint, AddressOf BtnBeforeCellPaint
        End With

        ' BOTON EMISION XML
        Dim BtnXML As New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
        With BtnXML
            .UseColumnTextForButtonValue = False
            .Image = My.Resources.DocumentCodeXml24
            .ImageFixedSize = New Size(19, 19)
            .DisplayIndex = 1
            .ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
            .Width = 30
            .Name = "DescargaXML"
            .HeaderText = "XML"
            AddHandler BtnXML.BeforeCellPaint, AddressOf BtnXml_BeforeCellPaint
        End With

        ' This column has no image. What it shows per cell comes entirely from
        ' BtnEstadoSii_BeforeCellPaint.
        Dim btnestado As New DevComponents.DotNetBar.Controls.DataGridViewButtonXColumn
        With btnestado
            .UseColumnTextForButtonValue = False
            .DisplayIndex = 2
            .ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
            .Width = 30
            .Name = "EstadoSii"
            .HeaderText = "SII"
            AddHandler btnestado.BeforeCellPaint, AddressOf BtnEstadoSii_BeforeCellPaint
        End With

        SuperTabItemGuias.Visible = True


        ' The button columns are added only after binding and FormatGridGuia. Their DisplayIndex
        ' values 0 to 2 then place them at the left edge of the grid.
        If j.Tables.Count > 0 Then
            DgvListaGuias.DataSource = j.Tables(0)
            SuperTabControl1.SelectedTab = SuperTabItemGuias
            FormatGridGuia()
            DgvListaGuias.Columns.Add(BtnWeb)
            DgvListaGuias.Columns.Add(BtnXML)
            DgvListaGuias.Columns.Add(btnestado)
            CalculaTotales(4)
            ' The "N0" format gives a whole number with digit grouping, for example 1234 rows
            ' shows as "1,234 Resultados" under comma grouping.
            LblInfoGuia.Text = Format(DgvListaGuias.RowCount, "N0") + " Resultados"
        Else
            LblInfoGuia.Text = ""
        End If

        Dim cadena As String = ""
        For Each col As DataGridViewColumn In DgvListaGuias.Columns
            cadena += col.Index.ToString + "-" + col.Name + " | "
        Next

        ' The docref column is shown only when the guide tab's Tag is "3". The Contains check
        ' covers result tables that have no such column.
        If SuperTabItemGuias.Tag.ToString = "3" Then
            If DgvListaGuias.Columns.Contains("docref") Then DgvListaGuias.Columns("docref").Visible = True
        Else
            If DgvListaGuias.Columns.Contains("docref") Then DgvListaGuias.Columns("docref").Visible = False

        End If


        ' Setting Tag to 1 marks the grid as loaded, which lets the combo handlers trigger later
        ' reloads.
        DgvListaGuias.Tag = 1

    End Sub
    ''' <summary>
    ''' Shows the selected row's full nomdoc as a tooltip; Active is toggled off and on around the
    ''' update. A reload runs only once ValueMember is set and the grid has completed at least one
    ''' load.
    ''' </summary>
    Private Sub CmbCodGuia_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCodGuia.SelectedIndexChanged
        Dim combo = CType(sender, ComboBox)
        toolTip2.Active = False
        toolTip2.SetToolTip(combo, DirectCast(combo.DataSource, DataTable).Rows(combo.SelectedIndex)("nomdoc").ToString())
        toolTip2.Active = True
        If Not CmbCodGuia.ValueMember = "" Then
            If Not IsNothing(DgvListaGuias.Tag) Then Filtrar_Guias()
        End If
    End Sub

    ''' <summary>
    ''' Runs on DropDown and switches the combo to the full nomdoc text. DropDownWidth only ever
    ''' grows, to the widest item plus 20 px. For example, a 180 px item makes the list 200 px wide.
    ''' </summary>
    Private Sub CmbCodGuia_Enter(sender As Object, e As EventArgs) Handles CmbCodGuia.DropDown
        Dim combo = CType(sender, ComboBox)
        combo.DisplayMember = "nomdoc"
        For Each row As DataRow In CType(CmbCodGuia.DataSource, DataTable).Rows
            Dim density As Size = TextRenderer.MeasureText(row.Item(CmbCodGuia.DisplayMember).ToString(), CmbCodGuia.Font)
            If density.Width + 20 > CmbCodGuia.DropDownWidth Then CmbCodGuia.DropDownWidth = density.Width + 20
        Next
    End Sub

    ''' <summary>
    ''' On close the combo goes back to the short display column. The saved index is reapplied so
    ''' the same row stays selected after the DisplayMember switch.
    ''' </summary>
    Private Sub cmbDetComCtaCon_Closing(sender As Object, e As EventArgs) Handles CmbCodGuia.DropDownClosed
        Dim combo = CType(sender, ComboBox)
        Dim indice As Integer = combo.SelectedIndex
        combo.DisplayMember = "descripcionElipse"
        combo.SelectedIndex = indice
    End Sub

    ''' <summary>
    ''' Same tooltip and reload rule as the document combo, using the branch name column nomsuc.
    ''' </summary>
    Private Sub CmbCodlocGuias_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbCodlocGuias.SelectedIndexChanged
        Dim combo = CType(sender, ComboBox)
        toolTip2.Active = False
        toolTip2.SetToolTip(combo, DirectCast(combo.DataSource, DataTable).Rows(combo.SelectedIndex)("nomsuc").ToString())
        toolTip2.Active = True
        If Not CmbCodlocGuias.ValueMember = "" Then
            If Not IsNothing(DgvListaGuias.Tag) Then Filtrar_Guias()
        End If
    End Sub

    ''' <summary>
    ''' Widens the branch dropdown to its widest nomsuc text plus 20 px, never narrowing it.
    ''' </summary>
    Private Sub CmbCodlocGuias_Enter(sender As Object, e As EventArgs) Handles CmbCodlocGuias.DropDown
        Dim combo = CType(sender, ComboBox)
        combo.DisplayMember = "nomsuc"
        For Each row As DataRow In CType(CmbCodlocGuias.DataSource, DataTable).Rows
            Dim density As Size = TextRenderer.MeasureText(row.Item(CmbCodlocGuias.DisplayMember).ToString(), CmbCodlocGuias.Font)
            If density.Width + 20 > CmbCodlocGuias.DropDownWidth Then CmbCodlocGuias.DropDownWidth = density.Width + 20
        Next
    End Sub

    ''' <summary>
    ''' Restores the short display column and keeps the branch selection on the same row.
    ''' </summary>
    Private Sub CmbCodlocGuias_Closing(sender As Object, e As EventArgs) Handles CmbCodlocGuias.DropDownClosed
        Dim combo = CType(sender, ComboBox)
        Dim indice As Integer = combo.SelectedIndex
        combo.DisplayMember = "descripcionElipse"
        combo.SelectedIndex = indice
    End Sub

#End Region

#Region "Ventas Guia Detalladas"
    ''' <summary>
    ''' Follows the same load pattern as Filtrar_Guias, with year options added and a fallback to
    ''' today. CodDoc and Filtro are fixed, and business-unit and item filters are added.
    ''' </summary>
    Private Sub Filtrar_Guias_Detalladas()
        DgvGuiaDetallada.Tag = Nothing
        Dim colFiltros As New Dictionary(Of String, String)

        Dim FechaIniGD As DateTime
        Dim FechaTerGD As DateTime

        ' With no option checked at all, Case Else below falls back to today for both bounds.
        If ChkPorRangoGD.Checked Then
            FechaIniGD = DtpFechaInicioGD.Value
            FechaTerGD = DtpFechaTerminoGD.Value
        Else
            Select Case True
                Case ChkGDMesActual.Checked
                    FechaIniGD = DateSerial(Year(Date.Now), Month(Date.Now), 1)
                    FechaTerGD = DateSerial(Year(Date.Now), Month(Date.Now) + 1, 0)
                Case ChkGDMesAnterior.Checked
                    ' Going back one month from Now before taking the first and last day means
                    ' January resolves to December of the previous year.
                    Dim FechaAux As Date = DateAdd("m", -1, Date.Now)
                    FechaIniGD = DateSerial(Year(FechaAux), Month(FechaAux), 1)
                    FechaTerGD = DateSerial(Year(FechaAux), Month(FechaAux) + 1, 0)
                Case ChkGDHoy.Checked
                    FechaIniGD = Date.Now
                    FechaTerGD = Date.Now
                Case ChkGDAnioActual.Checked
                    ' Both bounds cover the whole calendar year, from January 1 to December 31.
                    FechaIniGD = DateSerial(Year(Date.Now), 1, 1)
                    FechaTerGD = DateSerial(Year(Date.Now), 12, 31)
                Case ChkGDAnioAnterior.Checked
                    FechaIniGD = DateSerial(Year(Date.Now) - 1, 1, 1)
                    FechaTerGD = DateSerial(Year(Date.Now) - 1, 12, 31)
                Case Else
                    FechaIniGD = Date.Now
                    FechaTerGD = Date.Now
            End Select
        End If

        With colFiltros
            .Item("FecIni") = FechaIniGD
            .Item("FecFin") = FechaTerGD
            .Item("Rut") = TxbRutCteGD.Value
            .Item("GruDoc") = 50
            ' No document-type filter is applied here; CodDoc is always 0 and Filtro is always
            ' "1".
            .Item("CodDoc") = 0
            .Item("Filtro") = "1"
            ' When nothing is selected, the branch, business-unit and item filters below send 0.
            .Item("codloc") = IIf(IsNothing(CmbGDSucursal.SelectedValue), 0, CmbGDSucursal.SelectedValue)
            .Item("solotraslado") = 0

            ' Index 1 or 2 maps to the same value in solotraslado. Any other index, including -1,
            ' sends 0.
            Select Case CmbTipoGuiaGD.SelectedIndex
                Case 1
                    .Item("solotraslado") = 1
                Case 2
                    .Item("solotraslado") = 2
                Case Else
                    .Item("solotraslado") = 0
            End Select

            .Item("numguia") = IIf(TxbNumGuiaGD.Text = "", 0, TxbNumGuiaGD.Text)
            .Item("unineg") = IIf(IsNothing(CmbUninegGD.SelectedValue), 0, CmbUninegGD.SelectedValue)
            .Item("item") = IIf(IsNothing(CmbItemGD.SelectedValue), 0, CmbItemGD.SelectedValue)
        End With

        LblInfoGD.Text = "Cargando Datos Espere un Momento..."
        DgvGuiaDetallada.DataSource = Nothing
        DgvGuiaDetallada.Columns.Clear()

        ' The tab is made visible even when no table comes back, in which case the grid stays
        ' empty.
        Dim j As DataSet = unEncabezado.Lista_Guias_Detallada(colFiltros)
        SPIGuiasDetalladas.Visible = True

        If j.Tables.Count > 0 Then
            DgvGuiaDetallada.DataSource = j.Tables(0)
            SuperTabControl1.SelectedTab = SPIGuiasDetalladas
            FormatGridGuiaDetallada()
            CalculaTotalesGD()

            LblInfoGD.Text = Format(DgvGuiaDetallada.RowCount, "N0") + " Resultados"
        Else
            LblInfoGD.Text = ""
        End If

        ' Marks the detailed grid as loaded, mirroring DgvListaGuias.Tag.
        DgvGuiaDetallada.Tag = 1
    End Sub
    ''' <summary>
    ''' Every column listed below must exist in the result table, because each one is looked up by
    ''' name and then configured. The visible columns get a fixed order through DisplayIndex 0 to
    ''' 12.
    ''' </summary>
    Private Sub FormatGridGuiaDetallada()
        With DgvGuiaDetallada
            .ColumnHeadersVisible = True
            .AllowUserToOrderColumns = True
            .AllowUserToResizeRows = False
            .ScrollBars = ScrollBars.Both
            .BorderStyle = BorderStyle.None
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            .Font = New Font("Tahoma", 8)
            .MultiSelect = False
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .BackgroundColor = Color.White
            .AllowUserToAddRows = False
        End With
        'Limpiar Visibles
        For Each c As DataGridViewColumn In DgvGuiaDetallada.Columns
            ' Hiding everything first means any extra columns the query returns stay out of view.
            c.Visible = False
        Next

        'Documento
        With DgvGuiaDetallada.Columns("nomdoc")
            .HeaderText = "Documento"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Width = 120
            .Visible = True
            .DisplayIndex = 0
        End With

        'N° docto
        With DgvGuiaDetallada.Columns("numinv")
            .HeaderText = "N° Guia"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Visible = True
            .DisplayIndex = 1
        End With

        'Fecha
        With DgvGuiaDetallada.Columns("fecdoc")
            .HeaderText = "Fecha"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' The quoted slashes are always printed as "/", whatever date separator the current
            ' culture uses.
            .DefaultCellStyle.Format = "dd'/'MM'/'yyyy"
            .Width = 75
            .Visible = True
            .DisplayIndex = 2
        End With

        'Rut Cliente
        With DgvGuiaDetallada.Columns("rutcliente")
            .HeaderText = "Rut Cliente"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Width = 80
            .Visible = True
            .DisplayIndex = 3
        End With

        'Cliente
        With DgvGuiaDetallada.Columns("nomcte")
            .HeaderText = "Nombre Cliente"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Visible = True
            .DisplayIndex = 4
        End With

        'Unidad de negocio
        With DgvGuiaDetallada.Columns("uniDesc")
            .HeaderText = "U. Negocios"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .Width = 150
            .DisplayIndex = 5
        End With

        'Ítem
        With DgvGuiaDetallada.Columns("itemDesc")
            .HeaderText = "Item"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .Width = 100
            .DisplayIndex = 6
        End With

        ' Código
        With DgvGuiaDetallada.Columns("codbus")
            .HeaderText = "Cod. Busqueda"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .Width = 100
            .DisplayIndex = 7
        End With

        With DgvGuiaDetallada.Columns("codalt")
            .HeaderText = "Cod. Alternativo"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .Width = 100
            .DisplayIndex = 8
        End With

        'Detalle
        With DgvGuiaDetallada.Columns("nomart")
            .HeaderText = "Descripción"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .Width = 250
            .DisplayIndex = 9
        End With

        'Cantidad
        With DgvGuiaDetallada.Columns("cantidad")
            .HeaderText = "Cantidad"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Quantities show two decimals, while unit price and total below are rounded to whole
            ' numbers.
            .DefaultCellStyle.Format = "N2"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Visible = True
            .DisplayIndex = 10
        End With

        'Precio 
        With DgvGuiaDetallada.Columns("preuni")
            .HeaderText = "Precio Unit."
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "N0"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Visible = True
            .DisplayIndex = 11
        End With

        'Total 
        With DgvGuiaDetallada.Columns("pretot")
            .HeaderText = "Total"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "N0"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Visible = True
            .DisplayIndex = 12
        End With

        ' Rows whose estado is 9 are painted red. Rows where estado is DBNull are skipped before
        ' the comparison.
        For Each fila As DataGridViewRow In DgvGuiaDetallada.Rows
            If Not IsDBNull(fila.Cells("estado").Value) Then
                If fila.Cells("estado").Value = 9 Then fila.DefaultCellStyle.ForeColor = Color.Red
            End If
        Next
    End Sub
    ''' <summary>
    ''' Sums pretot across the grid and shows the result with 2 decimals when
    ''' ParametrosVen.PermitirDecimales is on, otherwise 0. For example, rows of 1000 and 2500.4
    ''' give 3500.4, shown as "3,500" or "3,500.40" under comma grouping.
    ''' </summary>
    Private Sub CalculaTotalesGD()

        Dim deci As Integer = 0
        If ParametrosVen.PermitirDecimales Then deci = 2

        Dim Total As Double = 0

        For Each fila As DataGridViewRow In DgvGuiaDetallada.Rows
            ' Only rows with a numinv value count, and a DBNull pretot adds nothing to the total.
            If Not IsDBNull(fila.Cells("numinv").Value) AndAlso Not IsNothing(fila.Cells("numinv").Value) Then
                If Not IsDBNull(fila.Cells("pretot").Value) Then Total += Convert.ToDouble(fila.Cells("pretot").Value)
            End If
        Next

        TxbTotalGD.Text = FormatNumber(Total, deci)
    End Sub

#End Region


End Class
