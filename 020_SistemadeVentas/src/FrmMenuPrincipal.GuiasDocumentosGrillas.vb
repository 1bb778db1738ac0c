' Prepares and lays out the document lists on the main menu form. Carga_Documentos switches the
' shared documents tab between two modes, "1" for issued documents and "2" for documents still to
' be issued. On the tab's first showing it loads the filter combos, then resets the filters,
' applies the business unit restriction and runs Filtrar_Documentos. FormatGridGuia and
' FormatGridDoc hide every column of their grid and then reveal a fixed set, with headers, widths,
' order and number formats. FormatGridDoc reads the mode that Carga_Documentos stores in
' SuperTabItemDocs.Tag to decide whether the selection column appears.
Imports PeldarexUtiles
Imports PosTbkCs
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar
Imports System.Net.Mail
Imports System.ComponentModel.DataAnnotations
Imports PeldarexOfflineDte
Imports Stimulsoft.Base.Drawing

Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

#Region "Declaracion de Objetos"

    ''' <summary>
    ''' Business unit that Carga_Documentos puts into cmbNegocioDocumentos; while it is Nothing the
    ''' combo is enabled for free choice instead.
    ''' </summary>
    Public unidadNegocio As String
    ''' <summary>
    ''' Compared with 1 in Carga_Documentos; only that value explicitly enables the business unit
    ''' combo while a unit is also preselected.
    ''' </summary>
    Public administrador As String

#End Region

#Region "Rutinas"

#Region "Carga Documentos Emitidos v2"

    ''' <summary>
    ''' Opens the documents tab in the mode given by tipo, resets its filters and fills the grid;
    ''' the value is compared both as text (against the tab tag) and as a number (in the Select
    ''' Case).
    ''' </summary>
    Private Sub Carga_Documentos(ByVal tipo As String)

        ' Asking again for the mode already on screen only brings the tab to the front, so the
        ' user's current filters and rows are kept.
        If (SuperTabItemDocs.Visible = True And SuperTabItemDocs.Tag.ToString = tipo) Then
            SuperTabControl1.SelectedTab = SuperTabItemDocs
            Exit Sub
        End If


        ' The filter combos are filled only while the tab is still hidden, which is the first time
        ' it is opened; switching modes on a visible tab reuses the loaded lists.
        If SuperTabItemDocs.Visible = False Then
            CargaUsuarios(1)
            CargaLocales(1)
            cargarDocumentos(10)
            CargaNegocios(1)
            CargaFPagoFacturación()
        End If

        ' Filters go back to their defaults before the query: today's date range, no customer RUT,
        ' date filter off and the first entry in the status and origin combos.
        DgvListaDoc.Tag = Nothing
        ChecKHoyDoc.Checked = True
        dtpFecIniDoc.Value = Now
        dtpFecFinDoc.Value = Now
        TxtrutCteDoc.Text = Nothing
        TxtdigcteDoc.Text = Nothing
        CheckFechaDoc.Checked = False
        cmbEstadoSii.SelectedIndex = 0
        cmbEstadoComDocEmitidos.SelectedIndex = 0
        cmbOrigenDoc.SelectedIndex = 0

        ' tipo is text here but the cases are numbers, so VB converts it for the comparison; any
        ' value other than 1 or 2 leaves the previous caption on the tab.
        Select Case tipo
            Case 1
                SuperTabItemDocs.Text = "Documentos Emitidos"
            Case 2
                SuperTabItemDocs.Text = "Documentos Por Emitir"
        End Select

        GroupPanel7.Refresh()
        ' The mode is stored after the caption so the early exit above and FormatGridDoc both see
        ' the current mode.
        SuperTabItemDocs.Tag = tipo
        ' A non-Nothing unit is preselected in the combo; with administrador equal to 1 the combo
        ' is also explicitly enabled so the unit can be changed.
        If Not IsNothing(unidadNegocio) Or unidadNegocio <> "" Then
            If administrador = 1 Then
                cmbNegocioDocumentos.Enabled = True
                cmbNegocioDocumentos.SelectedValue = unidadNegocio
            Else
                cmbNegocioDocumentos.SelectedValue = unidadNegocio
            End If
        Else
            ' With no unit assigned the combo is enabled so any business unit can be picked.
            cmbNegocioDocumentos.Enabled = True
        End If
        ' Runs last, after every filter and the business unit have been set, so the first query
        ' uses the reset values.
        Filtrar_Documentos()
        ' The emit button is offered only outside mode 1; e.g. tipo "2" makes it visible, tipo "1"
        ' hides it.
        BtnEmitirDte.Visible = Not (tipo = 1)
    End Sub

    ''' <summary>
    ''' Bound to BtnDocumentosEmitidos by its Handles clause; opens the tab in issued-documents
    ''' mode.
    ''' </summary>
    Private Sub BtnResumensEmitidos_Click(sender As Object, e As EventArgs) Handles BtnDocumentosEmitidos.Click
        Carga_Documentos(1)
    End Sub
#End Region

#Region "Formatea Grilla G uias"

    ''' <summary>
    ''' Expects DgvListaGuias to already hold every column named below, including "estado"; a
    ''' missing name makes Columns(...) return Nothing and the With block fails.
    ''' </summary>
    Private Sub FormatGridGuia()

        With DgvListaGuias
            .ColumnHeadersVisible = True
            .AllowUserToOrderColumns = True
            .AllowUserToResizeRows = False
            .ScrollBars = ScrollBars.Both
            .BorderStyle = BorderStyle.None
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            .DisplayedRowCount(True)
            .Font = New Font("Tahoma", 8)
            .MultiSelect = False
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .BackgroundColor = Color.White
            .AllowUserToAddRows = False
        End With

        ''''''''''''''''''''''''''
        ' Caracteristicas Columnas
        ''''''''''''''''''''''''''

        'Oculta todas las columnas
        For Each column As DataGridViewColumn In DgvListaGuias.Columns
            ' Starting from all hidden means only the columns configured below appear; any extra
            ' column in the data source stays invisible.
            column.Visible = False

        Next

        'Mostrar codigo Boleta nomdoc
        With DgvListaGuias.Columns("nomdoc")
            .Width = 120
            .HeaderText = "Documentos"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' The document-name column appears only while CmbCodGuia has the value 0 selected; for
            ' any other selected value it stays hidden.
            .Visible = (CmbCodGuia.SelectedValue = 0)
            ' Display indexes here run from 5 to 20 and skip 8; only their relative order matters
            ' for how the visible columns line up.
            .DisplayIndex = 5
        End With

        With DgvListaGuias.Columns("numinv")
            .HeaderText = "N° "
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Visible = True
            .DisplayIndex = 6
        End With

        With DgvListaGuias.Columns("docref")
            .HeaderText = "Factura"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .DisplayIndex = 7
        End With

        With DgvListaGuias.Columns("fecdoc")
            .Width = 70
            .HeaderText = "Fecha Ingreso"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Visible = True
            .DisplayIndex = 9
            ' The slashes are quoted so they print as literal slashes instead of the culture's
            ' date separator.
            .DefaultCellStyle.Format = "dd'/'MM'/'yyyy"
        End With

        With DgvListaGuias.Columns("fecven")
            .Width = 70
            .HeaderText = "Fecha Validez"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Visible = True
            .DisplayIndex = 10
            .DefaultCellStyle.Format = "dd'/'MM'/'yyyy"
        End With

        With DgvListaGuias.Columns("RutCliente")
            .Width = 70
            .HeaderText = "Rut Cliente"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 11
        End With

        With DgvListaGuias.Columns("nomcte")
            .HeaderText = "Nombre Cliente"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 12
            ' Fill lets the customer name take whatever width the other columns leave.
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With

        With DgvListaGuias.Columns("Total_Lineas")
            .Width = 30
            .HeaderText = "N° Items"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 13
        End With



        With DgvListaGuias.Columns("subtotal")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Sub-Total"
            .Width = 80
            .DisplayIndex = 14
            ' N0 shows group separators and no decimals; under an en-US culture 1234567.4 appears
            ' as 1,234,567.
            .DefaultCellStyle.Format = "N0"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        End With

        With DgvListaGuias.Columns("descuentos")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Desc."
            .DisplayIndex = 15
            .DefaultCellStyle.Format = "N0"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells

        End With

        With DgvListaGuias.Columns("exento")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Exento"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .DisplayIndex = 16
            .DefaultCellStyle.Format = "N0"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        End With

        With DgvListaGuias.Columns("neto")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Neto"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .DisplayIndex = 17
            .DefaultCellStyle.Format = "N0"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        End With


        With DgvListaGuias.Columns("iva")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Iva"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .DisplayIndex = 18
            .DefaultCellStyle.Format = "N0"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        End With

        With DgvListaGuias.Columns("totimpadi")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Adic."
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .DisplayIndex = 19
            .DefaultCellStyle.Format = "N0"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        End With


        With DgvListaGuias.Columns("Total")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Total"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .DisplayIndex = 20
            .DefaultCellStyle.Format = "N0"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        End With

        ' Rows whose estado is 9 are painted red; DBNull is checked first because comparing it
        ' with 9 would raise an error. The colour is set on the rows present now, so rows added
        ' later are not recoloured by this loop.
        For Each dr As DataGridViewRow In DgvListaGuias.Rows
            If Not IsDBNull(dr.Cells("estado").Value) Then
                If dr.Cells("estado").Value = 9 Then
                    dr.DefaultCellStyle.ForeColor = Color.Red
                End If
            End If
        Next

    End Sub

#End Region

#Region "Formatea Grilla Documentos"

    ''' <summary>
    ''' Lays out DgvListaDoc the same way, but number formats follow ParametrosVen.PermitirDecimales
    ''' and the selection column depends on the tab mode.
    ''' </summary>
    Private Sub FormatGridDoc()

        With DgvListaDoc
            .AllowUserToAddRows = False
            .ColumnHeadersVisible = True
            .AllowUserToOrderColumns = True
            .AllowUserToResizeRows = False
            .ScrollBars = ScrollBars.Both
            .BorderStyle = BorderStyle.None
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            .DisplayedRowCount(True)

            ' A slightly smaller font than the guide grid, so the wider set of columns fits.
            .Font = New Font("Tahoma", 7.7)
            .MultiSelect = False
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .BackgroundColor = Color.White
        End With

        ''''''''''''''''''''''''''
        ' Caracteristicas Columnas
        ''''''''''''''''''''''''''

        'Oculta todas las columnas
        For Each column As DataGridViewColumn In DgvListaDoc.Columns
            column.Visible = False

        Next



        ' In mode 1 (issued documents) the "Sel" column stays hidden from the loop above; in any
        ' other mode it is shown.
        If SuperTabItemDocs.Tag = 1 Then
        Else
            DgvListaDoc.Columns("Sel").Visible = True
        End If
        ' Index 0 keeps the selection column leftmost whether or not it is visible.
        DgvListaDoc.Columns("Sel").DisplayIndex = 0
        With DgvListaDoc.Columns("alias_doc")
            .Width = 30
            .HeaderText = "T. Doc"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' The document type alias appears only while CmbCodDoc has the value 0 selected.
            .Visible = (CmbCodDoc.SelectedValue = 0)
            .DisplayIndex = 4
        End With

        With DgvListaDoc.Columns("numinv")
            .HeaderText = "N° "
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 5
            ' Programmatic sort mode means clicking the header does not sort by itself; any
            ' sorting of this column has to be done in code.
            .SortMode = DataGridViewColumnSortMode.Programmatic
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        End With

        With DgvListaDoc.Columns("fecdoc")
            .Width = 66
            .HeaderText = "Fecha Ingreso"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 6
            .DefaultCellStyle.Format = "dd'/'MM'/'yyyy"
        End With

        With DgvListaDoc.Columns("fecven")
            .Width = 66
            .HeaderText = " Fecha Venc."
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 7
            .DefaultCellStyle.Format = "dd'/'MM'/'yyyy"
        End With

        With DgvListaDoc.Columns("RutCliente")
            .Width = 70
            .HeaderText = "Rut Cliente"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 8
        End With

        With DgvListaDoc.Columns("nomcte")
            .Width = 70
            .HeaderText = "Nombre Cliente"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 9
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With

        With DgvListaDoc.Columns("comprobante")
            .HeaderText = "Comp. Tipo/N°"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 10
            .SortMode = DataGridViewColumnSortMode.Programmatic
            ' AutoSizeMode None is needed for the fixed width of 50 to stick.
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            .Width = 50
        End With
        ' Business unit column, narrow at 35 pixels.
        With DgvListaDoc.Columns("unineg")
            .Width = 35
            .HeaderText = "U. Neg."
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 11
        End With

        With DgvListaDoc.Columns("Total_Lineas")
            .Width = 30
            .HeaderText = "N° Items"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 12
        End With

        With DgvListaDoc.Columns("subtotal")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Sub-Total"
            .Width = 80
            .DisplayIndex = 13
            ' The same decimals switch is repeated on every amount column: with decimals allowed
            ' 1500.75 shows as 1,500.75 (N2), otherwise as 1,501 (N0) under an en-US culture.
            If ParametrosVen.PermitirDecimales Then
                .DefaultCellStyle.Format = "N2"
            Else
                .DefaultCellStyle.Format = "N0"
            End If
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        End With

        With DgvListaDoc.Columns("descuentos")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Dscto."
            .Width = 50
            .DisplayIndex = 14
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            If ParametrosVen.PermitirDecimales Then
                .DefaultCellStyle.Format = "N2"
            Else
                .DefaultCellStyle.Format = "N0"
            End If
        End With

        With DgvListaDoc.Columns("exento")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Exento"
            .Width = 80
            .DisplayIndex = 15
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            If ParametrosVen.PermitirDecimales Then
                .DefaultCellStyle.Format = "N2"
            Else
                .DefaultCellStyle.Format = "N0"
            End If
        End With

        With DgvListaDoc.Columns("neto")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Neto"
            .Width = 80
            .DisplayIndex = 16
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            If ParametrosVen.PermitirDecimales Then
                .DefaultCellStyle.Format = "N2"
            Else
                .DefaultCellStyle.Format = "N0"
            End If
        End With

        With DgvListaDoc.Columns("iva")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Iva"
            .Width = 80
            .DisplayIndex = 17
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            If ParametrosVen.PermitirDecimales Then
                .DefaultCellStyle.Format = "N2"
            Else
                .DefaultCellStyle.Format = "N0"
            End If
        End With

        With DgvListaDoc.Columns("totimpadi")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Adicional"
            .Width = 80
            .DisplayIndex = 18
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            If ParametrosVen.PermitirDecimales Then
                .DefaultCellStyle.Format = "N2"
            Else
                .DefaultCellStyle.Format = "N0"
            End If
        End With

        ' Total is the last visible column at index 19, after the additional taxes column.
        With DgvListaDoc.Columns("Total")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Total"
            .Width = 80
            .DisplayIndex = 19
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            If ParametrosVen.PermitirDecimales Then
                .DefaultCellStyle.Format = "N2"
            Else
                .DefaultCellStyle.Format = "N0"
            End If
        End With
    End Sub


#End Region


#End Region

End Class
