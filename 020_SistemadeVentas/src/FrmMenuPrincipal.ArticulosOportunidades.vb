Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports DevComponents.DotNetBar
Imports Impresion.Core
Imports PrixusControles
Imports PrixusUtiles

Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    'CRM
    Dim myBD As BD



    ''' <summary>
    ''' Lays out DgvListadoArt after it has been bound. Every column is hidden first, then each
    ''' named column gets a header, width, alignment and a fixed DisplayIndex. The bound source must
    ''' contain every column name used below. A missing name makes .Columns(name) return Nothing,
    ''' and the With block then throws.
    ''' </summary>
    Private Sub formatGridArticulos()
        With DgvListadoArt
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            .ColumnHeadersVisible = True
            .AllowUserToOrderColumns = True
            .AllowUserToResizeRows = False
            .AllowUserToResizeColumns = True
            .ScrollBars = ScrollBars.Both
            .BorderStyle = BorderStyle.FixedSingle
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            .DisplayedRowCount(True)
            .Font = New Font("Tahoma", 8)
            .MultiSelect = False
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .BackgroundColor = Color.White
            .AllowUserToAddRows = False
            ' Hiding everything first keeps any extra column from the data source invisible unless
            ' it is listed below.
            For Each column As DataGridViewColumn In .Columns

                column.Visible = False
            Next
            .AutoResizeColumnHeadersHeight()

            ' Numeric format for the stock, cost and price columns. N0 shows 1234.5 as 1,235, and
            ' N2 shows it as 1,234.50, with separators following the current culture. valor and
            ' margenVenta always use N2, whatever the setting.
            Dim stringValue As String = "N0"

            If Me.ParametrosVen.PermitirDecimales = True Then
                stringValue = "N2"
            End If

            With .Columns("nomfam")
                .Width = 75
                .HeaderText = "Familia"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Visible = True
                .DisplayIndex = 0
            End With
            With .Columns("nomsub")
                .Width = 75
                .HeaderText = "SubFamilia"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Visible = True
                .DisplayIndex = 1
            End With
            With .Columns("codbus")
                .Width = 85
                .HeaderText = "Cod. Bus."
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Visible = True
                .DisplayIndex = 2
            End With

            With .Columns("codalt")
                .Width = 85
                .HeaderText = "Cod. Alt."
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Visible = True
                .DisplayIndex = 3
            End With
            With .Columns("codbar")
                .Width = 80
                .HeaderText = "Cod. Barra"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Visible = True
                .DisplayIndex = 4
            End With
            With .Columns("nomart")
                ' Only nomart uses Fill, so it takes whatever width the fixed-width columns leave,
                ' but never less than 100 pixels.
                .MinimumWidth = 100
                .HeaderText = "Articulo"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .Visible = True
                .DisplayIndex = 5
            End With
            With .Columns("estado")
                .Width = 80
                .HeaderText = "Estado"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Visible = True
                .DisplayIndex = 6
            End With
            With .Columns("marca")
                .Width = 80
                .HeaderText = "Marca"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Visible = True
                .DisplayIndex = 7
            End With
            With .Columns("nomuni")
                .Width = 70
                .HeaderText = "U. Medida"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Visible = True
                .DisplayIndex = 8
            End With
            With .Columns("imp_adi")
                .Width = 60
                .HeaderText = "Tip. Imp"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Visible = True
                .DisplayIndex = 9
            End With
            With .Columns("valor")
                .Width = 60
                .HeaderText = "Valor Imp."
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .DefaultCellStyle.Format = "N2"
                .Visible = True
                .DisplayIndex = 10
            End With
            With .Columns("stomin")
                .Width = 60
                .HeaderText = "Stock Min."
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Visible = True
                .DefaultCellStyle.Format = stringValue
                .DisplayIndex = 11
            End With
            With .Columns("stomax")
                .Width = 60
                .HeaderText = "Stock Max."
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Visible = True
                .DefaultCellStyle.Format = stringValue
                .DisplayIndex = 12
            End With
            With .Columns("stogen")
                .Width = 60
                .HeaderText = "Stock Gral."
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Visible = True
                .DefaultCellStyle.Format = stringValue
                .DisplayIndex = 13
            End With

            With .Columns("nomCaracteristica")
                .Width = 90
                .HeaderText = "Caracteristica"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Visible = True
                .DisplayIndex = 14
            End With
            With .Columns("costo")
                .Width = 70
                .HeaderText = "Costo"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Visible = True
                .DefaultCellStyle.Format = stringValue
                .DisplayIndex = 15
            End With
            With .Columns("UltimoPrecio")
                .Width = 70
                .HeaderText = "Ultimo Precio"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Visible = True
                .DefaultCellStyle.Format = stringValue
                .DisplayIndex = 16
            End With
            With .Columns("precioVenta")
                .Width = 70
                .HeaderText = "Precio Venta"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Visible = True
                .DefaultCellStyle.Format = stringValue
                .DisplayIndex = 17

            End With
            ' precioVenta is configured a second time. The later block runs last, so the column
            ' ends at DisplayIndex 18.
            With .Columns("precioVenta")
                .Width = 70
                .HeaderText = "Precio Venta"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Visible = True
                .DefaultCellStyle.Format = stringValue
                .DisplayIndex = 18
            End With

            With .Columns("margenVenta")
                .Width = 70
                .HeaderText = "Margen Venta"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Format = "N2"
                .Visible = True
                .DisplayIndex = 19

            End With

            With .Columns("idJumpSeller")
                .Width = 65
                .HeaderText = "idJump"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' cmbComercio drives the two store id columns. Index 0 shows both idJump and
                ' idWoo, index 1 shows only idJump, index 2 shows only idWoo, and any other index
                ' hides both.
                If cmbComercio.SelectedIndex = 0 Or cmbComercio.SelectedIndex = 1 Then
                    .Visible = True
                Else
                    .Visible = False
                End If
                .DisplayIndex = 20

            End With

            With .Columns("idWooCommerce")
                .Width = 65
                .HeaderText = "idWoo"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                If cmbComercio.SelectedIndex = 0 Or cmbComercio.SelectedIndex = 2 Then
                    .Visible = True
                Else
                    .Visible = False
                End If
                .DisplayIndex = 21

            End With

            ' codfam, codsub and caracteristica stay hidden but get display positions after the
            ' visible columns. Their values can still be read from the rows.
            With .Columns("codfam")
                .Width = 120
                .HeaderText = "codFam"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Visible = False
                .DisplayIndex = 22

            End With

            With .Columns("codsub")
                .Width = 120
                .HeaderText = "codsub"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Visible = False
                .DisplayIndex = 23

            End With

            With .Columns("caracteristica")
                .Width = 120
                .HeaderText = "caracteristica"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Visible = False
                .DisplayIndex = 24

            End With


        End With
    End Sub
    Private Sub btnFiltrarArt_Click(sender As Object, e As EventArgs) Handles btnFiltrarArt.Click
        filtrarArticulos()
    End Sub
    Private Sub btnExportarArt_Click(sender As Object, e As EventArgs) Handles btnExportarArt.Click
        ' Hands the article grid and the clicked button to the shared export routine.
        ExportarGrilla(DgvListadoArt, sender, False, "")
    End Sub
    Private Sub ButtonX24_Click(sender As Object, e As EventArgs) Handles ButtonX24.Click
        ' Closing the articles tab only hides it, so the grid and its data stay in memory until
        ' the next filter.
        SuperTabItemArticulos.Visible = False
    End Sub
    Private Sub btnCanales_Click(sender As Object, e As EventArgs) Handles btnCanales.Click
        ' Uses the default form instance. Activate brings it to the front when it is already open.
        FrmCanales.Show()
        FrmCanales.Activate()
    End Sub
    Private Sub btnTipoActividad_Click(sender As Object, e As EventArgs) Handles btnTipoActividad.Click
        FrmTipoActividad.Show()
        FrmTipoActividad.Activate()
    End Sub
    Private Sub btnOportunidades_Click(sender As Object, e As EventArgs) Handles btnOportunidades.Click
        Grilla_Oportunidades()
    End Sub
    ''' <summary>
    ''' If the opportunities tab is already visible, it is only selected and its filters and results
    ''' are kept. Otherwise the filters are reset to today, the combos are refilled and the query
    ''' runs. The grid Tag is Nothing during this rebuild and True once it finishes.
    ''' </summary>
    Private Sub Grilla_Oportunidades()
        If SuperTabItemOportunidades.Visible Then
            SuperTabControl1.SelectedTab = SuperTabItemOportunidades
        Else
            dgvListaOportunidades.Tag = Nothing
            If SuperTabItemOportunidades.Visible = False Then
                chbHoyOpor.Checked = True
                chbAyerOpor.Checked = False
                chbMesActualOpor.Checked = False
                chbMesAntOpor.Checked = False
                LlenaEstado()
                LlenaCanales()
                LlenaVendedores(0)
                If cmbEstado.Items.Count > 0 Then
                    cmbEstado.SelectedValue = 0
                End If
                If cmbCanal.Items.Count > 0 Then
                    cmbCanal.SelectedValue = 0
                End If
                ' The activity filter is sent by index, not by value, so index 0 goes to the
                ' procedure as 0.
                CmbActividadOpor.SelectedIndex = 0
            End If
            Filtrar_Oportunidades()
            dgvListaOportunidades.Tag = True

        End If
    End Sub
    Private Sub LlenaEstado()
        Try
            Dim sql As String
            sql = " SELECT 0 as id, 'TODOS' as descripcion"
            sql += " UNION ALL "
            sql += " SELECT id, descripcion FROM crmEstado "
            Me.myBD.SetSentencia(sql)
            Dim Ds As DataSet
            Ds = myBD.ObtenerDataset()
            With cmbEstado
                .DataSource = Ds.Tables(0)
                .ValueMember = "id"
                .DisplayMember = "descripcion"
            End With
            cmbEstado.SelectedIndex = 0
            Me.myBD.CerrarBD()
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub
    Private Sub LlenaCanales()
        Try
            Dim sql As String
            sql = " SELECT 0 as id, 'TODOS' as descripcion"
            sql += " UNION ALL "
            ' SELECT * in a UNION ALL needs crmCanales to have exactly two columns that match id
            ' and descripcion in type. Otherwise the query fails and the alert shows the error.
            sql += " SELECT * FROM crmCanales "
            Me.myBD.SetSentencia(sql)
            Dim Ds As DataSet
            Ds = myBD.ObtenerDataset()
            With cmbCanal
                .DataSource = Ds.Tables(0)
                .ValueMember = "id"
                .DisplayMember = "descripcion"
            End With
            cmbCanal.SelectedIndex = 0
            Me.myBD.CerrarBD()
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub
    ''' <summary>
    ''' Fills the probability combo with one row per distinct id and probability pair from
    ''' crmOportunidad, after a leading 0/0 row. probabilidad is converted to DECIMAL(18,2), and the
    ''' ORDER BY applies to the whole union.
    ''' </summary>
    Private Sub LlenaProbabilidad()
        Try
            Dim sql As String
            sql = " SELECT 0 as id, 0 as probabilidad "
            sql += " UNION ALL "
            sql += " SELECT id, CONVERT(DECIMAL(18,2) ,probabilidad) FROM crmOportunidad GROUP BY id, probabilidad ORDER BY id ASC "
            Me.myBD.SetSentencia(sql)
            Dim Ds As DataSet
            Ds = myBD.ObtenerDataset()
            With cmbProbabilidad
                .DataSource = Ds.Tables(0)
                .ValueMember = "id"
                .DisplayMember = "probabilidad".Replace(",", ".")
            End With
            Me.myBD.CerrarBD()
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the opportunities result from the current filter controls. Clearing the columns
    ''' first also removes the selection checkbox column inserted below, so each refresh ends with
    ''' exactly one such column.
    ''' </summary>
    Private Sub Filtrar_Oportunidades()
        Try


            dgvListaOportunidades.Columns.Clear()
            SuperTabItemOportunidades.Visible = True
            SuperTabItemOportunidades.Text = "OPORTUNIDADES"
            Dim filtro As New Dictionary(Of String, String)
            ' The explicit date range takes precedence over all the quick period checkboxes.
            If chbRangoOpor.Checked = True Then
                ' A Date is stored in a String dictionary here, so it is converted implicitly and
                ' formatted with the current culture.
                filtro("fechaIni") = dtpDesdeOpor.Value
                filtro("fechaFin") = dtpHastaOpor.Value
                filtro("periodo") = 0
                filtro("mes") = 0
            Else
                ' Select Case True takes the first checked box in this order. If none is checked,
                ' no fechaIni key exists, and ListadoOportunidad's lookup throws inside its own
                ' Try. The alert is shown, Nothing is returned, and the buttons are disabled.
                Select Case True
                    Case chbHoyOpor.Checked
                        filtro("fechaIni") = Date.Now.ToString("dd/MM/yyyy")
                        filtro("fechaFin") = Date.Now.ToString("dd/MM/yyyy")
                        filtro("periodo") = 0
                        filtro("mes") = 0
                    Case chbAyerOpor.Checked
                        filtro("fechaIni") = DateAdd(DateInterval.Day, -1, Date.Now).ToString()
                        filtro("fechaFin") = DateAdd(DateInterval.Day, -1, Date.Now).ToString()
                        filtro("periodo") = 0
                        filtro("mes") = 0
                    Case chbMesActualOpor.Checked
                        ' For the month filters, the date range is a wide fixed span and only mes
                        ' carries the month number. In March, for example, mes is 3 for the
                        ' current month and 2 for the previous month.
                        filtro("fechaIni") = "01-01-1900"
                        filtro("fechaFin") = "31-12-2040"
                        filtro("periodo") = 0
                        filtro("mes") = Month(Date.Now).ToString
                    Case chbMesAntOpor.Checked
                        filtro("fechaIni") = "01-01-1900"
                        filtro("fechaFin") = "31-12-2040"
                        filtro("periodo") = 0
                        ' January has no month 0, so the previous month wraps to 12.
                        If Now.Month = 1 Then
                            filtro("mes") = 12
                        Else
                            filtro("mes") = (Now.Month - 1).ToString
                        End If
                    Case chbAñoAntOpor.Checked
                        ' The previous year runs from January 1 to December 31 of the current year
                        ' minus one.
                        filtro("fechaIni") = DateSerial(Year(Date.Now) - 1, 1, 1).ToString()
                        filtro("fechaFin") = DateSerial(Year(Date.Now) - 1, 12, 31).ToString()
                        filtro("periodo") = 0
                        filtro("mes") = 0
                    Case chbAñoActualOpor.Checked
                        filtro("fechaIni") = DateSerial(Year(Date.Now), 1, 1)
                        filtro("fechaFin") = DateSerial(Year(Date.Now), 12, 31)
                        filtro("periodo") = 0
                        filtro("mes") = 0
                End Select
            End If
            ' SelectedValue.ToString throws when a combo has no selection. The outer Catch then
            ' shows the message, and the grid stays empty.
            filtro("estado") = cmbEstado.SelectedValue.ToString
            filtro("canal") = cmbCanal.SelectedValue.ToString
            filtro("actividad") = CmbActividadOpor.SelectedIndex.ToString
            filtro("codven") = CmbVendedorOportunidad.SelectedValue.ToString

            dgvListaOportunidades.BackgroundColor = Color.White
            dgvListaOportunidades.DataSource = Nothing
            ' Lets the cleared grid repaint before the query blocks the UI thread.
            Application.DoEvents()

            Dim dsListadoOportunidades As DataSet = ListadoOportunidad(filtro)
            ' Nothing means the query failed or returned no tables. The buttons are disabled and
            ' no checkbox column is added.
            If dsListadoOportunidades Is Nothing Then
                BtnEliminaOportunidad.Enabled = False
                btnEstadoOpor.Enabled = False
                btnActividadOpor.Enabled = False
                btnCotizaOpor.Enabled = False
                Exit Sub
            End If
            If dsListadoOportunidades.Tables.Count > 0 Then

                dgvListaOportunidades.DataSource = dsListadoOportunidades.Tables(0)
                SuperTabControl1.SelectedTab = SuperTabItemOportunidades
            End If

            ' Crear una nueva DataGridViewCheckBoxColumn
            Dim newColumn As New DataGridViewCheckBoxColumn()
            ' Unbound selection column that stores the strings 0 and 1. It is inserted at position
            ' 0 after binding so it appears first. Its ticks exist only in the grid cells and are
            ' lost on the next refresh, when the columns are cleared.
            newColumn.Name = "check"
            newColumn.HeaderText = "Selección"
            newColumn.FalseValue = "0"
            newColumn.TrueValue = "1"
            newColumn.Width = 40 ' Ajustar el ancho de la columna a 40 píxeles


            ' Insertar la nueva columna en la primera posición del DataGridView
            dgvListaOportunidades.Columns.Insert(0, newColumn)

            ' The action buttons are disabled after every refresh, so a selection from the
            ' previous result cannot drive them.
            FormatGridOportunidad()
            BtnEliminaOportunidad.Enabled = False
            btnEstadoOpor.Enabled = False
            btnActividadOpor.Enabled = False
            btnCotizaOpor.Enabled = False

        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

    ''' <summary>
    ''' Builds and runs the stored procedure call. Arguments go in this order: fechaIni, fechaFin,
    ''' periodo, mes, estado, canal, actividad, codven, then the login. unusuario is loaded through
    ''' Leer and Leer_CRM on every call so that nodo170 reflects the current login.
    ''' </summary>
    Private Function ListadoOportunidad(ByVal filtro As Dictionary(Of String, String)) As DataSet

        Try
            unusuario.login = login_id
            unusuario.Leer()
            unusuario.perfil = unusuario.perfil
            unusuario.Leer_CRM()
            ' fechaini, fechafin, anio, mes
            Dim sql As String = " EXEC sp_crmListarOportunidades '" + Replace(filtro("fechaIni"), "'", "''") + "'"
            sql = sql & ", '" + Replace(filtro("fechaFin"), "'", "''") + "'"
            ' Numeric filters go through CInt, so non-numeric text throws and lands in the Catch.
            ' For example, estado "3" appends ", 3" to the statement.
            sql = sql & ", " + CInt(filtro("periodo")).ToString
            sql = sql & ", " + CInt(filtro("mes")).ToString
            sql = sql & ", " + CInt(filtro("estado")).ToString
            sql = sql & ", " + CInt(filtro("canal")).ToString
            sql = sql & ", " + CInt(filtro("actividad")).ToString
            sql = sql & ", " + CInt(filtro("codven")).ToString
            ' When nodo170 is set, an empty login string is passed. Otherwise the caller's login
            ' id is sent, with single quotes doubled, like the date strings above.
            If unusuario.nodo170 Then
                sql += ", ''"
            Else
                sql = sql & ", '" + Replace(login_id, "'", "''") + "'"
            End If


            Me.myBD.SetSentencia(sql)
            If Me.myBD.ObtenerDataset().Tables.Count > 0 Then

                Return Me.myBD.ObtenerDataset()
            Else
                Return Nothing
            End If
        Catch ex As Exception
            ' Any failure is reported here and turned into Nothing, which Filtrar_Oportunidades
            ' handles by disabling the buttons and leaving early.
            Alerta_Msgbox(ex.Message, "Alerta")
            Return Nothing
        End Try


    End Function


End Class
