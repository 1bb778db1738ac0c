' Builds the result tabs that the main menu form opens for emitted quotations, payment-method
' movements and the article listing. Each list button either re-selects its tab when it is already
' open or refills its filter controls and grid. The article listing first loads its combo boxes
' from the database, each with a '(TODAS)' row added by a UNION. It then stores the control values
' in the shared filtro dictionary and passes that to unArticulo.grilla_Articulos, binding the
' first returned table. The subfamily combo depends on the selected family and is reloaded when
' the family combo loses focus.
Imports System.Data.SqlClient
Imports PrixusControles
Imports PrixusUtiles
Imports DevComponents.DotNetBar.Controls
Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Holds the object whose grilla_Articulos supplies the article grid rows in filtrarArticulos.
    ''' </summary>
    Private unArticulo As Articulos


#Region "Ventas"

#Region "Grilla Cotizaciones Emitidas"


    ''' <summary>
    ''' A visible tab whose Tag reads "1" already holds emitted quotations, so it is only brought
    ''' forward. Otherwise the filters are reset to the current month and the grid is reloaded. Tag
    ''' is stored as the integer 1, and ToString turns it into "1" for the comparison.
    ''' </summary>
    Private Sub BtnCotEmitidas_Click(sender As Object, e As EventArgs) Handles BtnCotEmitidas.Click
        If SuperTabItemCotizaciones.Visible = True And SuperTabItemCotizaciones.Tag.ToString = "1" Then
            SuperTabControl1.SelectedTab = SuperTabItemCotizaciones
        Else
            CheckUltMesCot.Checked = True
            ' Day 1 of the current month is the start of the range.
            Dim DesdeActual As Date = DateSerial(Year(Date.Now), Month(Date.Now) + 0, 1)
            ' Day 0 of the next month rolls back to the last day of the current month. For month 2
            ' of a leap year, Month+1 = 3 and day 0 gives the 29th. For month 12, month 13 rolls
            ' into January of the next year and day 0 gives the 31st of December.
            Dim HastaActual As Date = DateSerial(Year(Date.Now), Month(Date.Now) + 1, 0)

            ' Passes the same code 1 that is written to the tab's Tag and to Filtrar_Cot below.
            Limpiar_filtro_Grillas(1)
            SuperTabItemCotizaciones.Text = "Cotizaciones Emitidas"
            SuperTabItemCotizaciones.Tag = 1
            Dim filtro As New Dictionary(Of String, String)
            filtro("FecIni") = DesdeActual
            filtro("FecFin") = HastaActual
            filtro("Rut") = 0
            filtro("CodDoc") = 1
            filtro("Estado") = 1
            ' The state combo and its label belong to this quotation view, so they are reset to
            ' the first entry and shown.
            CmbEstadoCotEmitidas.SelectedIndex = 0
            CmbEstadoCotEmitidas.Visible = True
            LblEstadoCot.Visible = True

            ' Filtrar_Cot performs the actual query and binding for code 1.
            Filtrar_Cot(1)
        End If
    End Sub


    Private Sub ButtonItem85_Click(sender As Object, e As EventArgs) Handles btnInformeDGI.Click
        ' Show on the default form instance opens it, or leaves it open, and Activate brings it to
        ' the front if it was already open.
        frmInformeDGI.Show()
        frmInformeDGI.Activate()
    End Sub


    ''' <summary>
    ''' Is not wired with Handles here. Because it sets the column's single Image just before each
    ''' cell paints, every row shows the picture for its own state value. That value is read from
    ''' the cell in the column named by dgvCesionDetallesEstadoCesion. States 1 and 2 share the
    ''' waiting image, and any value outside 1 to 5 shows NoAplica.
    ''' </summary>
    Private Sub BtnEstadoCsn_BeforeCellPaint(sender As Object, e As BeforeCellPaintEventArgs)
        Dim s As DataGridViewButtonXColumn = TryCast(sender, DataGridViewButtonXColumn)
        Select Case CInt(s.DataGridView.Rows(e.RowIndex).Cells(dgvCesionDetallesEstadoCesion.Name).Value)
            Case 1
                s.Image = My.Resources.EnEspera
            Case 2
                s.Image = My.Resources.EnEspera
            Case 3
                s.Image = My.Resources.Aceptado
            Case 4
                s.Image = My.Resources.AceptadoReparo
            Case 5
                s.Image = My.Resources.Rechazado
            Case Else
                s.Image = My.Resources.NoAplica
        End Select
    End Sub

    Private Sub BtnOportunidad_Click(sender As Object, e As EventArgs) Handles BtnOportunidad.Click
        FrmOportunidad.Show()
        FrmOportunidad.Activate()
    End Sub

#End Region


#Region "Formas Pago"
    Private Sub btnMovimientoFormasDePago_Click(sender As Object, e As EventArgs) Handles btnMovimientoFormasDePago.Click
        GeneraGridMovimientosFormasDePago()
    End Sub
    ''' <summary>
    ''' A visible tab is reused as it is. Only a hidden tab is reloaded from the database and
    ''' reformatted, and it must be loaded before formatting because the formatter looks up columns
    ''' by name.
    ''' </summary>
    Private Sub GeneraGridMovimientosFormasDePago()
        If SuperTabItemMovimientoFormasPago.Visible = True Then
            SuperTabControl1.SelectedTab = SuperTabItemMovimientoFormasPago
        Else
            cargaGridFormasPago()
            FormatodgvmovimientoFormasDePago()
        End If
    End Sub

    ''' <summary>
    ''' Clearing DataSource and then Columns lets the new table regenerate its columns from scratch.
    ''' DoEvents lets the emptied grid repaint before the query runs. The tab becomes visible only
    ''' when at least one table comes back, but it is selected either way.
    ''' </summary>
    Private Sub cargaGridFormasPago()
        With Me.DgvMovimientoFormasDePago
            .BackgroundColor = Color.White
            .DataSource = Nothing
            .Columns.Clear()
            Application.DoEvents()
            Dim ldst As DataSet = unEncabezado.ListaTiposDePago()
            If ldst.Tables.Count > 0 Then
                .DataSource = ldst.Tables(0)
                SuperTabItemMovimientoFormasPago.Visible = True
                Me.SuperTabControl1.SelectedTab = SuperTabItemMovimientoFormasPago
            End If
            Me.SuperTabControl1.SelectedTab = SuperTabItemMovimientoFormasPago

        End With


    End Sub

    ''' <summary>
    ''' Hides every generated column and then re-shows the known ones by name. Each With block needs
    ''' its column to exist in the table from ListaTiposDePago, since Columns(name) returns Nothing
    ''' for an unknown name and the property sets would then fail.
    ''' </summary>
    Private Sub FormatodgvmovimientoFormasDePago()
        With Me.DgvMovimientoFormasDePago
            .AllowUserToAddRows = False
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
        End With
        For Each columna As DataGridViewColumn In Me.DgvMovimientoFormasDePago.Columns
            columna.Visible = False
        Next

        With Me.DgvMovimientoFormasDePago.Columns("idcierre")
            .Width = 50
            .HeaderText = "N° Cierre"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 0
        End With
        With Me.DgvMovimientoFormasDePago.Columns("linea")
            .Width = 60
            .HeaderText = "Linea"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Visible = True
            .DisplayIndex = 1
        End With
        With Me.DgvMovimientoFormasDePago.Columns("sucursal")
            .Width = 100
            .HeaderText = "Sucursal "
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 2
        End With
        With Me.DgvMovimientoFormasDePago.Columns("caja")
            .Width = 100
            .HeaderText = "Caja"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 3
        End With
        With Me.DgvMovimientoFormasDePago.Columns("tipopago")
            .Width = 100
            .HeaderText = "Cod.Pago"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 5
        End With
        With Me.DgvMovimientoFormasDePago.Columns("nompag")
            .Width = 70
            .HeaderText = "Pago"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 6
        End With
        ' Rut is formatted but left hidden. Fill mode on rut and tipdoc lets them absorb the
        ' grid's leftover width.
        With Me.DgvMovimientoFormasDePago.Columns("rut")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Width = 70
            .HeaderText = "Rut"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = False
            .DisplayIndex = 7
        End With
        With Me.DgvMovimientoFormasDePago.Columns("tipdoc")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Width = 110
            .HeaderText = "Tipo Documento"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 7
        End With
        With Me.DgvMovimientoFormasDePago.Columns("numdoc")
            .Width = 70
            .HeaderText = "Numero de Documento"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 8
            ' N0 shows the number with group separators and no decimals. For example, 1500000
            ' displays as 1,500,000 in a culture that uses commas.
            .DefaultCellStyle.Format = "N0"
        End With
        With Me.DgvMovimientoFormasDePago.Columns("montopago")
            .Width = 70
            .HeaderText = "Monto del Pago"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 9
            .DefaultCellStyle.Format = "N0"
        End With
    End Sub

    Private Sub ButtonX23_Click(sender As Object, e As EventArgs) Handles ButtonX23.Click

        ' Hiding the tab makes the next button click take the reload path in
        ' GeneraGridMovimientosFormasDePago.
        SuperTabItemMovimientoFormasPago.Visible = False

    End Sub

#End Region

#End Region





    ''' <summary>
    ''' Adds a '(TODAS)' warehouse with code 0 through UNION. ORDER BY then sorts it by name
    ''' together with the real warehouses. Errors are shown in a message box, and the connection is
    ''' closed in Finally.
    ''' </summary>
    Private Sub CargaComboBodegasArt()
        Dim cn As New SqlClient.SqlConnection(StrCon)
        cn.Open()
        Dim consulta As String
        consulta = "SELECT nombod,codbod FROM InvBodega "
        consulta += "UNION SELECT '(TODAS)',0 "
        consulta += " ORDER BY nombod"
        Try
            Dim da As New SqlClient.SqlDataAdapter(consulta, cn)
            Dim dt As New DataTable("Bodega")
            da.Fill(dt)
            With cmbBodArt
                .DataSource = dt
                .DisplayMember = "nombod"
                .ValueMember = "codbod"
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub CargaComboFamiliasArt()
        Dim cn As New SqlClient.SqlConnection(StrCon)
        cn.Open()
        Dim consulta As String

        ' Here the '(TODAS)' row uses the text '(TODAS)' as its code as well. That is why
        ' BtnListarArticulos selects it by that string value.
        consulta = "SELECT codfam, nomfam FROM invFamilia"
        consulta += " UNION SELECT     '(TODAS)', '(TODAS)'"
        consulta += " ORDER BY nomfam "
        Try
            Dim da2 As New SqlClient.SqlDataAdapter(consulta, cn)
            Dim dt2 As New DataTable("Familias")
            da2.Fill(dt2)
            With cmbFamArt
                .DataSource = dt2
                .DisplayMember = "nomfam"
                .ValueMember = "codfam"
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cn.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Lists the subfamilies of the family currently selected in cmbFamArt, passed as a parameter,
    ''' plus a '(TODAS)' row. With no family selected the parameter is an empty string, so normally
    ''' only '(TODAS)' comes back. DisplayMember and ValueMember are set before DataSource so the
    ''' binding uses them immediately.
    ''' </summary>
    Private Function CargaComboSubFamiliaArt() As Boolean
        Dim cn As New SqlClient.SqlConnection(StrCon)
        cn.Open()
        'Creamos las variables para mostrar las subfamilias en el combo
        Dim consulta As String
        consulta = "SELECT     invSubFamilia.codsub, invSubFamilia.nomsub"
        consulta += " FROM         invSubFamilia "
        consulta += " WHERE codfam = @codfam"
        consulta += " UNION"
        consulta += " SELECT     '(TODAS)' , '(TODAS)' "
        consulta += " ORDER BY nomsub"
        Try
            Dim da As New SqlClient.SqlDataAdapter(consulta, cn)
            Dim codfam As String = If(cmbFamArt.SelectedValue Is Nothing, "", cmbFamArt.SelectedValue.ToString())
            da.SelectCommand.Parameters.AddWithValue("@codfam", codfam)
            Dim dt As New DataTable("subfamilias")
            da.Fill(dt)
            With cmbSubFamArt
                .DisplayMember = "nomsub"
                .ValueMember = "codsub"
                .DataSource = dt
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        'Cerramos la conexión
        cn.Close()
    End Function

    Private Sub CargaComboListaPrecioArt()
        Dim cn As New SqlClient.SqlConnection(StrCon)
        cn.Open()
        Dim consulta As String

        ' Displays each price list as its code joined to its name, for example "3 - name". The
        ' rows are ordered by code, so index 0 is the lowest code.
        consulta = "select codlis, (cast(codlis as varchar(6)) + ' - ' + nomlis) as nomlis  FROM venListaencabezadoRango"
        consulta += " ORDER BY codlis"
        Try
            Dim da2 As New SqlClient.SqlDataAdapter(consulta, cn)
            Dim dt2 As New DataTable("listaprecio")
            da2.Fill(dt2)
            With cmbListaPrecioArt
                .DataSource = dt2
                .DisplayMember = "nomlis"
                .ValueMember = "codlis"
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cn.Close()
        End Try
    End Sub
    Private Sub CargaComboCaracteristica()
        Dim cn As New SqlClient.SqlConnection(StrCon)
        cn.Open()
        Dim consulta As String
        consulta = "SELECT codigo,descripcion FROM invCaracteristicas "
        ' Code 0 stands for all characteristics and is what BtnListarArticulos selects by default.
        consulta += "UNION SELECT 0, '(TODAS)' "
        consulta += " ORDER BY descripcion"
        Try
            Dim da As New SqlClient.SqlDataAdapter(consulta, cn)
            Dim dt As New DataTable("caracteristica")
            da.Fill(dt)
            With cmbCaracteristicaArt
                .DataSource = dt
                .DisplayMember = "descripcion"
                .ValueMember = "codigo"
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            cn.Close()
        End Try
    End Sub

    Private Sub cmbFamArt_Leave(sender As Object, e As EventArgs) Handles cmbFamArt.Leave
        ' The subfamily list follows the family only after focus leaves the family combo, not on
        ' every selection change.
        CargaComboSubFamiliaArt()
    End Sub

    Private Sub ButtonX10_Click(sender As Object, e As EventArgs) Handles ButtonX10.Click

        SuperTabItemArticulos.Visible = False

    End Sub


    Private Sub BtnListarArticulos_Click(sender As Object, e As EventArgs) Handles BtnListarArticulos.Click

        ' The same reuse rule as the quotation tab applies: a visible tab tagged "1" is only
        ' re-selected.
        If SuperTabItemArticulos.Visible = True And SuperTabItemArticulos.Tag.ToString = "1" Then

            SuperTabControl1.SelectedTab = SuperTabItemArticulos

        Else

            ' The combos are loaded before any SelectedValue is assigned. Family is loaded before
            ' subfamily because the subfamily query reads cmbFamArt.SelectedValue.
            CargaComboBodegasArt()
            CargaComboListaPrecioArt()
            CargaComboCaracteristica()
            CargaComboFamiliasArt()
            CargaComboSubFamiliaArt()

            cmbComercio.SelectedIndex = 0

            ' Loads the logged-in user's parameters so that the warehouse combo starts on that
            ' user's warehouse.
            unusuario.leer_parametrosUsuario(login_id)
            cmbBodArt.SelectedValue = unusuario.bodega

            cmbListaPrecioArt.SelectedIndex = 0
            cmbCaracteristicaArt.SelectedValue = 0
            ' Resetting the family to '(TODAS)' does not reload the subfamily list, but every
            ' subfamily load contains a '(TODAS)' row, so the next line always finds a match.
            cmbFamArt.SelectedValue = "(TODAS)"
            cmbSubFamArt.SelectedValue = "(TODAS)"
            ' The option is added only once, so reopening the tab does not duplicate it.
            ' filtrarArticulos treats index 5 as the alternative-code search.
            If Not CmbbusquedaArt.Items.Contains("CODIGO ALTERNATIVO") Then
                CmbbusquedaArt.Items.Add("CODIGO ALTERNATIVO")
            End If
            CmbbusquedaArt.SelectedIndex = 0
            CmbEstadoArticulos.SelectedIndex = 0
            SuperTabItemArticulos.Tag = 1
            SuperTabItemArticulos.Text = "Listado Articulos"
            SuperTabItemArticulos.Visible = True

            ' These placeholder values only make filtro non-empty. filtrarArticulos overwrites all
            ' of its twelve keys from the controls before querying.
            filtro.Clear()
            filtro("bodega") = 0
            filtro("listaprecio") = 1
            filtro("caracteristica") = 0
            filtro("familia") = 0
            filtro("subfamilia") = 0
            filtro("subfamilia") = 0
            filtro("codbus") = 0
            filtro("codbar") = 0
            filtro("nomart") = 0
            filtro("tipo") = 0
            filtro("comercio") = 0
            filtro("estado") = -1
            filtro("codalt") = ""
            filtrarArticulos()

        End If
    End Sub

    Public Sub filtrarArticulos()
        ' When filtro is empty, nothing is queried and the grid and result label are left
        ' unchanged.
        If filtro.Count > 0 Then
            Dim codigo As String = ""
            Dim cod_ean As String = ""
            Dim nombre As String = ""
            Dim codigo_alternativo As String = ""
            Dim tipoBus As Integer = 0

            ' Indexes 0 and 1 set tipo to 1 and send no search text. Indexes 2 to 5 put the
            ' trimmed text into exactly one of the code, barcode, name or alternative-code fields.
            ' In those cases tipo stays 0 and the other text fields stay empty.
            Select Case (Me.CmbbusquedaArt.SelectedIndex)
                Case 0
                    tipoBus = 1
                Case 1
                    tipoBus = 1
                Case 2
                    codigo = TxtBusqueda.Text.Trim
                Case 3
                    cod_ean = TxtBusqueda.Text.Trim
                Case 4
                    nombre = TxtBusqueda.Text.Trim
                Case 5
                    codigo_alternativo = TxtBusqueda.Text.Trim
            End Select

            filtro("bodega") = cmbBodArt.SelectedValue
            filtro("listaprecio") = cmbListaPrecioArt.SelectedValue
            filtro("caracteristica") = cmbCaracteristicaArt.SelectedValue
            filtro("familia") = cmbFamArt.SelectedValue
            filtro("subfamilia") = cmbSubFamArt.SelectedValue
            filtro("codbus") = codigo
            filtro("codbar") = cod_ean
            filtro("nomart") = nombre
            filtro("tipo") = tipoBus
            ' Stores the position of the commerce combo, not a bound value.
            filtro("comercio") = cmbComercio.SelectedIndex
            ' Subtracting one maps the first state entry to -1, which matches the initial value
            ' set in BtnListarArticulos, and the second entry to 0.
            filtro("estado") = (CmbEstadoArticulos.SelectedIndex - 1)
            filtro("codalt") = codigo_alternativo

            ' Unbinding and repainting first keeps the grid from showing old rows while the query
            ' runs.
            DgvListadoArt.DataSource = Nothing
            Application.DoEvents()
            Dim d As DataSet = unArticulo.grilla_Articulos(filtro)
            ' The grid is bound, selected and formatted only when a table comes back. Otherwise it
            ' stays empty.
            If d.Tables.Count > 0 Then
                DgvListadoArt.DataSource = d.Tables(0)
                SuperTabControl1.SelectedTab = SuperTabItemArticulos
                formatGridArticulos()
            End If
            ' The final 0 in the format pattern makes an empty grid read "0 Resultados". A count
            ' of 1234 shows as "1,234 Resultados", with the separator depending on the culture.
            lblInfoArt.Text = Format((Me.DgvListadoArt.RowCount), "###,###,###,##0") & " Resultados"
        End If
    End Sub

End Class
