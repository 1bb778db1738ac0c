' Sets up the main menu's list grids for quotations, order notes and vale line items after their
' data has been bound. Each routine applies the same grid-wide settings, hides every column, and
' then shows a fixed set of named columns. For each shown column it sets the header text, width or
' auto-size mode, alignment, display position and date or number format. Most amount columns show
' two decimals or whole numbers depending on ParametrosVen.PermitirDecimales. The order-note grid
' also reads form state (gridPedidosPendientes, grillavales and the tab caption) to decide which
' columns are frozen or visible. Every configured name must already exist as a column, because a
' missing name leaves the With target as Nothing and the first property set throws.
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports DevComponents.DotNetBar
Imports Sistema_de_Ventas.InputBulk
Imports Sistema_de_Ventas.FrmNuevaCotizacion
Imports Sistema_de_Ventas.ClassGlobal
Imports ClosedXML
Imports Impresion.Core

Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    Private codbus As String

    ''' <summary>
    ''' Configures DgvListaCotizaciones for quotation rows. filtro is read only once, to hide the
    ''' Estado column when it equals 2. The shown columns end up ordered by their DisplayIndex
    ''' values, 0 through 14.
    ''' </summary>
    Private Sub FormatGridCotizaciones(ByVal filtro As Integer)
        With DgvListaCotizaciones
            .ColumnHeadersVisible = True
            .AllowUserToOrderColumns = True
            .AllowUserToResizeRows = False
            .ScrollBars = ScrollBars.Both
            .AllowUserToAddRows = False
            .BorderStyle = BorderStyle.None
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            .DisplayedRowCount(True)
            ' A new Tahoma 8 font object is created on every call, so the grid is reformatted each
            ' time the routine runs rather than keeping its earlier font.
            .Font = New Font("Tahoma", 8)
            .MultiSelect = False
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With
        ' Hiding every column first means that any column the data source returns, but which is
        ' not configured below, stays out of view. Only the blocks that follow turn columns back
        ' on.
        For Each column As DataGridViewColumn In DgvListaCotizaciones.Columns
            column.Visible = False
        Next

        ' DisplayIndex values are assigned in ascending order from this block onward. Each
        ' assignment shifts the other columns, so assigning them in sequence leaves the final
        ' order as listed.
        With Me.DgvListaCotizaciones.Columns.Item("numdoc")
            .Width = 60
            .HeaderText = "N° Cotización "
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 0
        End With

        With Me.DgvListaCotizaciones.Columns.Item("EstadoCot")
            .Width = 60
            .HeaderText = "Estado"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' IIf yields an Object that is converted to Boolean on assignment. With filtro = 2 the
            ' condition is true, IIf returns False and the Estado column is hidden; any other
            ' filtro value shows it.
            .Visible = IIf(filtro = 2, False, True)
            .DisplayIndex = 1
        End With

        With Me.DgvListaCotizaciones.Columns.Item("numdocNP")
            .Width = 70
            .HeaderText = "N° Nota Pedido"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 2
        End With

        With Me.DgvListaCotizaciones.Columns.Item("fecha_ingreso")
            .Width = 70
            .HeaderText = "Fecha Ingreso"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 3
            ' The slashes are quoted so the separator is always a literal '/', even when the
            ' current culture uses '-' or '.' for dates; for example, 5 March 2024 shows as
            ' 05/03/2024.
            .DefaultCellStyle.Format = "dd'/'MM'/'yyyy"
        End With

        With Me.DgvListaCotizaciones.Columns.Item("fecha_Validez")
            .Width = 70
            .HeaderText = "Fecha Validez"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 4
            .DefaultCellStyle.Format = "dd'/'MM'/'yyyy"
        End With

        With Me.DgvListaCotizaciones.Columns.Item("RutCliente")
            .Width = 70
            .HeaderText = "Rut Cliente"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 5
        End With

        With Me.DgvListaCotizaciones.Columns.Item("nomcte")
            .Width = 200
            .HeaderText = "Nombre Cliente"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 6
            ' In Fill mode this column takes the width left over after the fixed-width columns are
            ' sized, so the Width of 200 above does not fix its final size.
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With

        With Me.DgvListaCotizaciones.Columns.Item("plazo_entrega")
            .Width = 80
            .HeaderText = "Plazo de Entrega"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 7
        End With

        With Me.DgvListaCotizaciones.Columns.Item("subtotal")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Sub-Total"
            .Width = 80
            .DisplayIndex = 8
            ' PermitirDecimales selects the number format. In an en-US culture, 1234.56 shows as
            ' "1,234.56" with N2 and as "1,235" with N0, because N0 rounds to a whole number and
            ' does not truncate. This same choice repeats for every amount column below.
            If Me.ParametrosVen.PermitirDecimales Then
                .DefaultCellStyle.Format = "N2"
            Else
                .DefaultCellStyle.Format = "N0"
            End If
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        With Me.DgvListaCotizaciones.Columns.Item("descuento")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Descuento"
            .Width = 80
            .DisplayIndex = 9
            If Me.ParametrosVen.PermitirDecimales Then
                .DefaultCellStyle.Format = "N2"
            Else
                .DefaultCellStyle.Format = "N0"
            End If
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        With Me.DgvListaCotizaciones.Columns.Item("mon_exento")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Exento"
            .Width = 80
            .DisplayIndex = 10
            If Me.ParametrosVen.PermitirDecimales Then
                .DefaultCellStyle.Format = "N2"
            Else
                .DefaultCellStyle.Format = "N0"
            End If
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        With Me.DgvListaCotizaciones.Columns.Item("Neto")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Neto"
            .Width = 80
            .DisplayIndex = 11
            If Me.ParametrosVen.PermitirDecimales Then
                .DefaultCellStyle.Format = "N2"
            Else
                .DefaultCellStyle.Format = "N0"
            End If
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        With Me.DgvListaCotizaciones.Columns.Item("mon_iva")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Iva"
            .Width = 80
            .DisplayIndex = 12
            If Me.ParametrosVen.PermitirDecimales Then
                .DefaultCellStyle.Format = "N2"
            Else
                .DefaultCellStyle.Format = "N0"
            End If
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        ' Unlike the other amount columns, the additional-tax total here always uses N0 and
        ' ignores PermitirDecimales. The order-note grid applies the setting to the same column.
        With Me.DgvListaCotizaciones.Columns.Item("totimpadi")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Adicional"
            .Width = 80
            .DisplayIndex = 13
            .DefaultCellStyle.Format = "N0"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        ' The precio column holds the value shown to the user as the document total.
        With Me.DgvListaCotizaciones.Columns.Item("precio")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Total"
            .Width = 80
            .DisplayIndex = 14
            If Me.ParametrosVen.PermitirDecimales Then
                .DefaultCellStyle.Format = "N2"
            Else
                .DefaultCellStyle.Format = "N0"
            End If
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
    End Sub

    ''' <summary>
    ''' Configures DgvListaPedidos, which is shared by the order-note and vale listings. Columns use
    ''' content-based auto-sizing with minimum widths instead of the fixed widths used in the
    ''' quotation grid. The numdoc, Vale, Cotizacion, orden_compra and plazo_entrega columns depend
    ''' on form state rather than on filtro.
    ''' </summary>
    Private Sub FormatGridPedidos(ByVal filtro As Integer)
        With DgvListaPedidos
            .ColumnHeadersVisible = True
            .AllowUserToOrderColumns = True
            .AllowUserToResizeRows = False
            .ScrollBars = ScrollBars.Both
            .AllowUserToAddRows = False
            .BorderStyle = BorderStyle.None
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            .DisplayedRowCount(True)
            .Font = New Font("Tahoma", 8)
            .MultiSelect = False
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        For Each column As DataGridViewColumn In DgvListaPedidos.Columns
            column.Visible = False
        Next

        With Me.DgvListaPedidos.Columns.Item("numdoc")
            ' DisplayedCellsExceptHeader sizes the column to the content of the rows currently on
            ' screen and ignores the header text. MinimumWidth stops the column from collapsing
            ' when the values are short or no rows are displayed.
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 45
            .HeaderText = "N° Nota Pedido"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 0

            ' The order number is frozen only when the grid is not in the pending-orders mode. A
            ' frozen column stays in place during horizontal scrolling, and because this one sits
            ' at display position 0, no other column is frozen along with it.
            If gridPedidosPendientes Then
            Else
                .Frozen = True
            End If
        End With
        With Me.DgvListaPedidos.Columns.Item("Vale")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 45
            .HeaderText = "N° Vale"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' grillavales switches between two layouts. When it is True, the vale number is shown
            ' and the quotation and purchase-order columns are hidden; when it is False, the
            ' reverse applies.
            .Visible = grillavales
            .DisplayIndex = 1
        End With

        With Me.DgvListaPedidos.Columns.Item("tipoVenta")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 70
            .HeaderText = "ESTADOS"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' tipoVenta is given display position 2 but stays hidden, so the visible order goes
            ' straight from the vale number to Referencias.
            .Visible = False
            .DisplayIndex = 2
        End With

        With Me.DgvListaPedidos.Columns.Item("referencias")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            ' referencias and nomcte are both Fill columns with FillWeight 50. They therefore
            ' split the leftover width equally between them, each taking half.
            .FillWeight = 50
            .HeaderText = "Referencias"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            .DisplayIndex = 3
            .Visible = True
        End With
        With Me.DgvListaPedidos.Columns.Item("Estadoped")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 60
            .HeaderText = "Estado"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' Both branches of this IIf yield True, so the Estado column is shown whatever value
            ' filtro holds.
            .Visible = IIf(filtro = 0, True, True)
            .DisplayIndex = 4
        End With
        With Me.DgvListaPedidos.Columns.Item("Cotizacion")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 70
            .HeaderText = "N° Cotización"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = Not grillavales
            .DisplayIndex = 5
        End With
        With Me.DgvListaPedidos.Columns.Item("orden_compra")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 70
            .HeaderText = "Orden Compra"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = Not grillavales
            .DisplayIndex = 6
        End With
        With Me.DgvListaPedidos.Columns.Item("fecha_ingreso")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 70
            .HeaderText = "Fecha Ingreso"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 7
            ' The entry date includes a 24-hour time, for example 05/03/2024 14:30. The delivery
            ' column below shows only the date.
            .DefaultCellStyle.Format = "dd'/'MM'/'yyyy HH:mm"
        End With
        With Me.DgvListaPedidos.Columns.Item("fecha_Validez")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 70
            ' This uses the same fecha_Validez source column as the quotation grid, but here it is
            ' labelled as the delivery date.
            .HeaderText = "Fecha Entrega"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 8
            .DefaultCellStyle.Format = "dd'/'MM'/'yyyy"
        End With
        With Me.DgvListaPedidos.Columns.Item("RutCliente")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 70
            .HeaderText = "Rut Cliente"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 9
        End With
        With Me.DgvListaPedidos.Columns.Item("nomcte")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .FillWeight = 50
            .MinimumWidth = 100
            .HeaderText = "Nombre Cliente"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 10
        End With
        With Me.DgvListaPedidos.Columns.Item("plazo_entrega")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 70
            .HeaderText = "Plazo de Entrega"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 11
        End With
        ' This check runs after the plazo_entrega block has set Visible to True, so it overrides
        ' that setting. It hides the delivery-term column for the three vale tab captions. The
        ' comparison is an exact, case-sensitive match on the caption text, and because Or does
        ' not short-circuit, all three comparisons are evaluated.
        If SuperTabItemPedidos.Text = "Vales Emitidos" Or SuperTabItemPedidos.Text = "Vales Pendientes" Or SuperTabItemPedidos.Text = "Vales Entregados" Then
            ' The column is looked up again by name here, because the earlier With block has
            ' already ended.
            Me.DgvListaPedidos.Columns.Item("plazo_entrega").Visible = False
        End If
        With Me.DgvListaPedidos.Columns.Item("subtotal")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Sub-Total"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 70
            .DisplayIndex = 12
            If Me.ParametrosVen.PermitirDecimales Then
                .DefaultCellStyle.Format = "N2"
            Else
                .DefaultCellStyle.Format = "N0"
            End If
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        With Me.DgvListaPedidos.Columns.Item("descuento")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Descuento"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 60
            .DisplayIndex = 13
            If Me.ParametrosVen.PermitirDecimales Then
                .DefaultCellStyle.Format = "N2"
            Else
                .DefaultCellStyle.Format = "N0"
            End If
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        With Me.DgvListaPedidos.Columns.Item("mon_exento")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Exento"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 60
            .DisplayIndex = 14
            If Me.ParametrosVen.PermitirDecimales Then
                .DefaultCellStyle.Format = "N2"
            Else
                .DefaultCellStyle.Format = "N0"
            End If
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        With Me.DgvListaPedidos.Columns.Item("Neto")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Neto"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 60
            .DisplayIndex = 15
            If Me.ParametrosVen.PermitirDecimales Then
                .DefaultCellStyle.Format = "N2"
            Else
                .DefaultCellStyle.Format = "N0"
            End If
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        With Me.DgvListaPedidos.Columns.Item("mon_iva")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Iva"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 60
            .DisplayIndex = 16
            If Me.ParametrosVen.PermitirDecimales Then
                .DefaultCellStyle.Format = "N2"
            Else
                .DefaultCellStyle.Format = "N0"
            End If
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        With Me.DgvListaPedidos.Columns.Item("totimpadi")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Adicional"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 60
            .DisplayIndex = 17
            ' In this grid the additional-tax column follows PermitirDecimales, so it can show two
            ' decimals. The quotation grid always uses whole numbers for the same column.
            If Me.ParametrosVen.PermitirDecimales Then
                .DefaultCellStyle.Format = "N2"
            Else
                .DefaultCellStyle.Format = "N0"
            End If
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        ' As in the quotation grid, precio is shown as the Total and takes the last display
        ' position, 18.
        With Me.DgvListaPedidos.Columns.Item("precio")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Total"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
            .MinimumWidth = 60
            .DisplayIndex = 18
            If Me.ParametrosVen.PermitirDecimales Then
                .DefaultCellStyle.Format = "N2"
            Else
                .DefaultCellStyle.Format = "N0"
            End If
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
    End Sub


    'VALES---------------------------START
    Private Sub FormatGridVales(ByVal filtro As Integer)
        ' Configures DgvListaBoletas to list vale line items: number, date, search code, article,
        ' seller, payment method, quantity, unit price and total. filtro is not read in this
        ' routine.
        With DgvListaBoletas
            .ColumnHeadersVisible = True
            .AllowUserToOrderColumns = True
            .AllowUserToResizeRows = False
            .ScrollBars = ScrollBars.Both
            .AllowUserToAddRows = False
            .BorderStyle = BorderStyle.None
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            .DisplayedRowCount(True)
            .Font = New Font("Tahoma", 8)
            .MultiSelect = False
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
        End With

        ' As with the other two grids, every column is hidden before the listed ones are shown
        ' again, so extra fields from the query stay out of view.
        For Each column As DataGridViewColumn In DgvListaBoletas.Columns
            column.Visible = False
        Next

        With Me.DgvListaBoletas.Columns.Item("numinv")
            .Width = 70
            .HeaderText = "N° Vale"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 0
            ' The vale number is frozen at display position 0, so it stays visible while the wider
            ' article and amount columns scroll horizontally.
            .Frozen = True
        End With
        With Me.DgvListaBoletas.Columns.Item("fecdoc")
            .Width = 70
            .HeaderText = "Fecha Ingreso"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 1
            .DefaultCellStyle.Format = "dd'/'MM'/'yyyy"
        End With
        ' This configures the codbus grid column; the form field with the same name is not touched
        ' here.
        With Me.DgvListaBoletas.Columns.Item("codbus")
            .Width = 100
            .HeaderText = "Código Búsqueda"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 2
        End With
        With Me.DgvListaBoletas.Columns.Item("nomart")
            .Width = 300
            .HeaderText = "Nombre Artículo"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' nomart, nomven and nompag are all set to Fill. They share the leftover width
            ' according to their FillWeight, so the Width values given to them act only as
            ' starting sizes.
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Visible = True
            .DisplayIndex = 3
        End With
        With Me.DgvListaBoletas.Columns.Item("nomven")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Vendedor"
            .Width = 80
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .DisplayIndex = 4
        End With
        With Me.DgvListaBoletas.Columns.Item("nompag")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Forma Pago"
            .Width = 80
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .DisplayIndex = 5
        End With
        With Me.DgvListaBoletas.Columns.Item("cantidad")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Cantidad"
            .Width = 80
            .DisplayIndex = 6
            ' Quantities use four decimals so that fractional amounts are visible; for example,
            ' 2.5 shows as 2.5000 in an en-US culture.
            .DefaultCellStyle.Format = "N4"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        With Me.DgvListaBoletas.Columns.Item("preuni")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Precio"
            .Width = 80
            .DisplayIndex = 7
            ' The unit price and line total always use N0, whatever PermitirDecimales holds, so a
            ' price of 1234.56 is displayed rounded, as 1,235.
            .DefaultCellStyle.Format = "N0"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        With Me.DgvListaBoletas.Columns.Item("pretot")
            .Visible = True
            .ReadOnly = True
            .HeaderText = "Total"
            .Width = 80
            .DisplayIndex = 8
            .DefaultCellStyle.Format = "N0"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
    End Sub
    'VALES---------------------------END
End Class
