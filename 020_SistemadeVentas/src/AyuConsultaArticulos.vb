' Article lookup form: it runs the stored procedure sp_invArticulos_5 with the text of five filter
' boxes, shows the rows in dgvAyuda and hands the chosen article back through codigobus (and, for
' tipo 1, codigoart, codigofam and codigosub) before closing. The caller sets the public fields
' before Show/ShowDialog to shape the query, and FormClosed runs ResetEstado to put them back to
' defaults, so one instance can be reused. FILTRAR queries again only when FiltrosDiferentes sees
' changed filter text or a changed exact checkbox; with the checkbox on, FiltrarExactoLocal,
' ContieneLiteral and NormalizarTexto narrow the rows locally. In masivo mode the checked rows are
' copied into the caller's grid table with tax and price lookups, and the caller form's totals are
' recalculated. Shared fields cache the permission flag and the warehouse title for the life of
' the process.
Imports System.Reflection
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.Controls
Imports Impresion.Controlador
Imports Impresion.Entidades
Imports PosTbkCs.Modelo

Public Class AyuConsultaArticulos
    ''' <summary>
    ''' Mode switch read throughout the form: 0 shows the warehouse title and stock column, 1 keeps
    ''' the incoming codigofam/codigosub and also returns codart, codfam and codsub, and 3 turns
    ''' double-click into a stock query, hides the masivo button and makes Enter on the grid do
    ''' nothing.
    ''' </summary>
    Public tipo As Integer = 0
    Public lookup As Boolean = False
    Public bodega As Integer = 0
    Public compuestos As Integer = 0
    ''' <summary>
    ''' Has no initializer, so it starts at 0, the same value ResetEstado gives it.
    ''' </summary>
    Public facturables As Integer
    ''' <summary>
    ''' Declared as String but initialized with the number 0, which becomes "0"; FILTRAR sends it as
    ''' an integer only when it is numeric, otherwise 0.
    ''' </summary>
    Public origen As String = 0
    Public codfam As String
    Public codsub As String
    Public balanza As Integer = 0
    Public sistema As String = ""
    ''' <summary>
    ''' Only used in masivo mode: its Name ("FrmDocumentos", "FrmNotaPedido", "FrmCotizacion") picks
    ''' which columns are filled and whose CalculaTotales runs.
    ''' </summary>
    Public frmorigen As Form
    ''' <summary>
    ''' Caller grid that masivo mode appends to; its DataSource must be a DataTable because
    ''' BtnMasivoClick casts it and copies it.
    ''' </summary>
    Public Grillaorigen As DataGridView
    Public unarticulo As Articulos
    Public ListaPrecio As ClsListaPrecio
    Public desdeformulario As Integer
    ''' <summary>
    ''' 1 makes BtnMasivo visible and shows the editable Sel checkbox column after each load.
    ''' </summary>
    Public masivo As Integer = 0

    Private venParametro As ParametrosVen
    Private unImpAdi As ClsImpuestos

    ' Flag que se activa en FormClosing para que las llamadas diferidas
    ' (BeginInvoke) no toquen controles disposed.
    Private cerrando As Boolean = False
    ''' <summary>
    ''' Holds the text each filter box had at the last query. Load seeds every entry with "-1", so
    ''' the first FiltrosDiferentes call finds a difference against empty or preloaded boxes and the
    ''' first FILTRAR really queries.
    ''' </summary>
    Private dicFiltros As Dictionary(Of TextBoxX, String)
    Public listaPrecios As Integer = 0

    Public desdeMaestro As Boolean = False

    ''' <summary>
    ''' Shared cache of the btnArticulos permission: -1 means not read yet, then 1 or 0 for every
    ''' later instance.
    ''' </summary>
    Private Shared _puedeVerArticulos As Integer = -1
    ''' <summary>
    ''' Warehouse code whose name is cached in _bodegaTituloNom; -1 means nothing has been cached
    ''' yet.
    ''' </summary>
    Private Shared _bodegaTituloCod As Integer = -1
    Private Shared _bodegaTituloNom As String = ""
    ''' <summary>
    ''' Columns hidden at every FormatGrid call; the ones that exist in the result are kept for
    ''' reading (codart, codfam, codsub and abruni are read when returning or copying a row).
    ''' </summary>
    Private Shared ReadOnly COLUMNAS_OCULTAS As String() = {"codart", "codfam", "codsub", "abruni", "exento", "coduni", "medalt", "bruto"}

    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Oculta el formulario y activa el doble buffer antes de mostrarlo
    ''' </summary>
    Public Overloads Sub ShowDialog()
        ' The form stays invisible until Load sets Opacity back to 1, so the user does not see it
        ' being built. These overloads shadow the base methods only when called through this type,
        ' and this ShowDialog returns no DialogResult.
        Me.Opacity = 0
        Me.DoubleBuffered = True
        MyBase.ShowDialog()
    End Sub
    ''' <summary>
    ''' Oculta el formulario y activa el doble buffer antes de mostrarlo
    ''' </summary>
    Public Overloads Sub Show()
        ' Same invisible start as ShowDialog, for the modeless case.
        Me.Opacity = 0
        Me.DoubleBuffered = True
        MyBase.Show()
    End Sub
    Private Sub ayuArticulo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Ocultar el formulario temporalmente hasta que termine de cargarse
        Me.Opacity = 0
        ' llenar los filtros por defecto -1
        dicFiltros = New Dictionary(Of TextBoxX, String) From {
            {txtFiltro, "-1"},
            {txtFiltroFamilia, "-1"},
            {txtFiltroMarca, "-1"},
            {txtFiltroSubFamilia, "-1"},
            {txtFiltroDescripcion, "-1"}
        }
        ' Taking the current checkbox state here stops the first FiltrosDiferentes call from
        ' counting the checkbox as a change.
        exactaAnterior = CheckBox1.Checked
        cerrando = False
        Label1.Text = TXT_SIN_FILTRO

        ' Any value the caller put in bodega is replaced by codigobod on every load, so the
        ' warehouse always comes from codigobod.
        bodega = CInt(codigobod)

        ' Cacheo estático: permisos + título de bodega.
        ' La bd y el StrCon no cambian en runtime, así que el resultado puede
        ' persistir durante la vida de la aplicación.
        If _puedeVerArticulos = -1 Then
            Dim dtModulos As New ClsIngModulos(StrCon)
            dtModulos.LeerPermisos()
            _puedeVerArticulos = IIf(Convert.ToBoolean(dtModulos.nodo034), 1, 0)
        End If
        btnArticulos.Visible = (_puedeVerArticulos = 1)

        unarticulo = New Articulos(StrCon)
        unImpAdi = New ClsImpuestos(StrCon)
        ListaPrecio = New ClsListaPrecio(StrCon)
        ShowIcon = False
        venParametro = New ParametrosVen(StrCon)
        venParametro.Leer()

        ConfigurarGrilla()

        ' determinar si es inventario o ventas
        If ProductName.Contains("Ventas") Then
            sistema = "Ven"
        Else
            sistema = "Inv"
        End If

        ' For every tipo except 1 the incoming family and subfamily codes are cleared; tipo 1
        ' keeps them but turns Nothing into "" so later string work cannot fail.
        If tipo <> 1 Then
            codigofam = ""
            codigosub = ""
        End If
        If IsNothing(codigofam) Then codigofam = ""
        If IsNothing(codigosub) Then codigosub = ""
        If tipo = 0 Then
            ' Cacheo estático del título: sólo consulta la tabla Bodega
            ' la primera vez o cuando cambia el código.
            If _bodegaTituloCod <> bodega Then
                Dim dtBodega As New Bodega(StrCon)
                dtBodega.codbod = bodega
                dtBodega.Leer()
                _bodegaTituloCod = bodega
                _bodegaTituloNom = dtBodega.nombod
            End If
            Text = "Consulta Artículos - Bodega : " & _bodegaTituloNom
        End If

        ' BtnMasivo is visible only when masivo is 1, and tipo 3 hides it again just below.
        BtnMasivo.Visible = (masivo = 1)
        If tipo = 3 Then
            Text = "Consulta Artículos"
            BtnMasivo.Visible = False
        End If
        ' por si van pre cargados los filtros
        txtFiltroFamilia.Text = codfam
        txtFiltroSubFamilia.Text = codsub

        ' When the full search parameter is off, the alternate description and brand columns start
        ' hidden; the CheckedChanged handler applies this to any columns that already exist.
        If venParametro.AyuArticulosBusquedaCompleta = False Then
            chMostrarDescAlt.Checked = False
            chMostrarMarca.Checked = False
        End If

        ' Shows the form only after setup is complete, ending the invisible start from
        ' Show/ShowDialog.
        Me.Opacity = 1

    End Sub
    ''' <summary>
    ''' muestra el formulario una vez currentcell este perfectamente configurado y sin hacer parpadear la grilla
    ''' </summary>
    Private Sub AyuConsultaArticulos_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        txtFiltroDescripcion.Focus()
        ' Carga inicial filtrada por familia/subfamilia, diferida al ciclo de
        ' mensajes con BeginInvoke para que el form se pinte de inmediato.
        If txtFiltroFamilia.Text.Trim <> "" OrElse txtFiltroSubFamilia.Text.Trim <> "" Then
            ' BeginInvoke queues CargaInicial after Shown returns, so the form paints first and
            ' the query runs afterwards.
            Me.BeginInvoke(New MethodInvoker(AddressOf CargaInicial))
        End If
    End Sub

    ''' <summary>
    ''' Carga inicial cuando el formulario se abre con filtros de familia/subfamilia activos
    ''' </summary>
    Private Sub CargaInicial()
        ' Si el usuario cerró el form antes de que esta llamada se ejecutara, abortamos limpio.
        If IsDisposed OrElse cerrando Then Return
        ' The cursor is restored in Finally, so it returns to normal even if FILTRAR throws.
        Dim cursorAnterior As System.Windows.Forms.Cursor = Me.Cursor
        Me.Cursor = Cursors.WaitCursor
        Try
            FILTRAR()
            ' Puts the current cell on codbus of the first row so that Enter or arrow keys act on
            ' a row straight away.
            If dgvAyuda.RowCount >= 1 Then
                dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells("codbus")
                dgvAyuda.Rows(0).Selected = True
            End If
        Finally
            Me.Cursor = cursorAnterior
            ' The form can be disposed while FILTRAR runs, so the focus call is guarded.
            If Not IsDisposed Then txtFiltroDescripcion.Focus()
        End Try
    End Sub
    ''' <summary>
    ''' Hace un llamado al procedimiento almacenado del sistema para cargar la grilla
    ''' </summary>
    Public Sub FILTRAR()

        ' No tocar controles si el form está cerrando o ya fue disposed.
        If cerrando OrElse IsDisposed Then Return
        ' FiltrosDiferentes also stores the current texts, so calling FILTRAR again with unchanged
        ' boxes, for example on Leave right after Enter, does nothing and keeps the current rows.
        If FiltrosDiferentes() = False Then Return

        Dim Conn As New SqlConnection(StrCon)

        ' The grid is unbound before the query, so it stays empty if the query fails.
        dgvAyuda.DataSource = Nothing

        'se inicializa el sp
        Dim Query As String = ""

        Dim da As SqlDataAdapter
        Dim ds As DataSet
        ' bandera que activamos SOLO si SuspendLayout llegó a ejecutarse en el bloque try.
        Dim layoutSuspendido As Boolean = False
        Try
            Conn.Open()
            ' Every filter is sent to the procedure; only exact matching is done locally
            ' afterwards.
            Query = "sp_invArticulos_5"
            'se inicializa el dataset y el sp para llenarlo
            da = New SqlDataAdapter(Query, Conn)
            ds = New DataSet()
            da.SelectCommand.CommandType = CommandType.StoredProcedure 'settipo comando
            da.SelectCommand.CommandText = Query 'setnombre sp
            da.SelectCommand.Parameters.Clear()
            ' The same code text is sent as both @codbus and @codalt, and the family and subfamily
            ' text is sent both as names and as codes, so the procedure can match either.
            da.SelectCommand.Parameters.AddWithValue("@tipo", 1)
            Dim busqueda As String = txtFiltro.Text.Trim
            Dim busqueda2 As String = txtFiltro.Text.Trim
            Dim busquedadesc As String = txtFiltroDescripcion.Text.Trim
            Dim busquedaFamilia As String = txtFiltroFamilia.Text.Trim
            Dim busquedaSubFamilia As String = txtFiltroSubFamilia.Text.Trim

            Dim nombreFamilia As String = txtFiltroFamilia.Text.Trim
            Dim nombreSubFamilia As String = txtFiltroSubFamilia.Text.Trim

            da.SelectCommand.Parameters.AddWithValue("@codbus", busqueda)
            da.SelectCommand.Parameters.AddWithValue("@codalt", busqueda2)
            da.SelectCommand.Parameters.AddWithValue("@nomart", busquedadesc)
            da.SelectCommand.Parameters.AddWithValue("@nomfam", nombreFamilia)
            da.SelectCommand.Parameters.AddWithValue("@nomsub", nombreSubFamilia)
            da.SelectCommand.Parameters.AddWithValue("@codfam", busquedaFamilia)
            da.SelectCommand.Parameters.AddWithValue("@codsub", busquedaSubFamilia)

            da.SelectCommand.Parameters.AddWithValue("@codbod", codigobod)
            ' @exacta is always 0; the exact mode is applied by FiltrarExactoLocal on the returned
            ' rows.
            da.SelectCommand.Parameters.AddWithValue("@exacta", 0)
            da.SelectCommand.Parameters.AddWithValue("@compuestos", compuestos)
            da.SelectCommand.Parameters.AddWithValue("@facturables", facturables)
            da.SelectCommand.Parameters.AddWithValue("@balanza", balanza)
            ' For example, origen "2" is sent as 2, while "" or any non-numeric text is sent as 0.
            da.SelectCommand.Parameters.AddWithValue("@origen", If(IsNumeric(origen), CInt(origen), 0))
            da.SelectCommand.Parameters.AddWithValue("@sistema", If(IsNothing(sistema), "", sistema))
            ' These two flags add @activo only when set, so the procedure uses its own default
            ' when neither is set.
            If lookup Then da.SelectCommand.Parameters.AddWithValue("@activo", 1)
            If desdeMaestro Then da.SelectCommand.Parameters.AddWithValue("@activo", -1)
            da.SelectCommand.Parameters.AddWithValue("@nomart2", "")
            ' filtros de marca y lista de precios
            da.SelectCommand.Parameters.AddWithValue("@marca", txtFiltroMarca.Text.Trim)
            da.SelectCommand.Parameters.AddWithValue("@codlis", listaPrecios)

            ' Conn.Close runs only after a successful Fill; the Finally block disposes the
            ' connection in every case, including a failed Open.
            da.Fill(ds)
            Conn.Close()

            dgvAyuda.SuspendLayout()
            ' The flag lets Finally call ResumeLayout only when SuspendLayout really ran, keeping
            ' the two calls paired.
            layoutSuspendido = True
            Dim dt As DataTable
            ' Sel is an unbound hidden checkbox column added once per instance; it stays across
            ' reloads until ResetEstado removes it.
            If Not dgvAyuda.Columns.Contains("Sel") Then
                Dim ColSel As New DataGridViewCheckBoxColumn()
                ColSel.Visible = False
                ColSel.Name = "Sel"
                dgvAyuda.Columns.Add(ColSel)
            End If
            dt = ds.Tables(0)
            ' With exact mode on, the grid shows a filtered copy of the procedure's table instead
            ' of the table itself.
            If CheckBox1.Checked = True Then
                dt = FiltrarExactoLocal(ds.Tables(0), busqueda, busquedadesc, busquedaFamilia, busquedaSubFamilia, txtFiltroMarca.Text.Trim)
            End If
            dgvAyuda.DataSource = dt

            ' "bruto" is an unbound column added once when a price list is active; ResetEstado
            ' removes it.
            If listaPrecios > 0 Then
                If Not dgvAyuda.Columns.Contains("bruto") Then
                    Dim Colbruto As New DataGridViewTextBoxColumn()
                    Colbruto.Visible = True
                    Colbruto.Name = "bruto"
                    Colbruto.HeaderText = "V. Bruto"
                    Colbruto.DisplayIndex = 12
                    dgvAyuda.Columns.Add(Colbruto)
                End If
            End If
            ' FormatGrid sets nomart2, marca and nomfam visible, so their checkbox states are
            ' applied again right after it.
            FormatGrid()
            ' Outside masivo mode the button is hidden after each load; in masivo mode Sel is
            ' moved to the first position as a narrow editable column.
            If Not masivo = 1 Then
                BtnMasivo.Visible = False
            Else
                dgvAyuda.Columns("Sel").Visible = True
                dgvAyuda.Columns("Sel").DisplayIndex = 0
                dgvAyuda.Columns("Sel").ReadOnly = False
                dgvAyuda.Columns("Sel").AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                dgvAyuda.Columns("Sel").Width = 30
            End If

            If dgvAyuda.Columns.Contains("nomart2") Then dgvAyuda.Columns("nomart2").Visible = chMostrarDescAlt.Checked
            If dgvAyuda.Columns.Contains("marca") Then dgvAyuda.Columns("marca").Visible = chMostrarMarca.Checked
            If dgvAyuda.Columns.Contains("nomfam") Then dgvAyuda.Columns("nomfam").Visible = chMostrarFamilia.Checked
        Catch ex As Exception
            ' Errors are only reported; the grid stays unbound and the label below shows the row
            ' count left by the earlier clearing.
            MsgBox(ex.Message)
        Finally
            ' solo reanudamos el layout si pudimos suspenderlo
            If layoutSuspendido Then dgvAyuda.ResumeLayout()
            Try
                Conn.Dispose()
            Catch
            End Try
        End Try

        Try
            ' Places the current cell on column index 1 of the first row; any failure here is
            ' ignored so the label is still updated.
            If dgvAyuda.Rows.Count > 0 Then dgvAyuda.CurrentCell = dgvAyuda.Item(1, 0)
        Catch ex As Exception
        End Try
        ' Shows how many rows the grid now holds, after any exact filtering.
        Label1.Text = dgvAyuda.RowCount.ToString + " Artículos "
    End Sub
    ''' <summary>
    ''' The grid is read-only with single cell selection, which is why the Sel checkbox is toggled
    ''' in code in CellClick rather than edited.
    ''' </summary>
    Private Sub ConfigurarGrilla()
        With dgvAyuda
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = Color.Beige
            .BackColor = Color.White
            .BackgroundColor = Color.Lavender
            .BorderStyle = BorderStyle.None
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            .ColumnHeadersHeight = 34
            .Font = New Font("Tahoma", 8)
            .MultiSelect = False
            .ReadOnly = True
            .RowHeadersVisible = False
            .RowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .ShowEditingIcon = False
        End With

    End Sub
    ''' <summary>
    ''' Returns early when the result has no codbus column, for example after a failed query. Each
    ''' With block looks a column up by name, so the procedure's result must contain every column
    ''' named below.
    ''' </summary>
    Private Sub FormatGrid()
        'codbus,codalt,nomart,marca,codfam,nomfam,codsub,nomsub,exento,preuni/precio,stock bodega
        If Not dgvAyuda.Columns.Contains("codbus") Then Return

        ' -- Ocultar columnas que el usuario no necesita ver --
        For Each c As String In COLUMNAS_OCULTAS
            ' Hidden columns stay in the row so their values can still be read.
            If dgvAyuda.Columns.Contains(c) Then dgvAyuda.Columns(c).Visible = False
        Next

        ' -- Configuración de columnas visibles --
        With dgvAyuda.Columns("codbus")
            .HeaderText = "Cod. Búsqueda"
            .Visible = True
            .DisplayIndex = 0
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            .Width = 110
        End With

        With dgvAyuda.Columns("codalt")
            .HeaderText = "Cod. Alt."
            .Visible = True
            .DisplayIndex = 1
            .Width = 70
        End With

        With dgvAyuda.Columns("nomart")
            .HeaderText = "Desc. Artículo"
            .Visible = True
            .DisplayIndex = 2
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With

        With dgvAyuda.Columns("nomart2")
            .HeaderText = "Desc. Alt."
            .Visible = True
            .DisplayIndex = 3
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            .Width = 200
        End With

        With dgvAyuda.Columns("marca")
            .HeaderText = "Marca"
            .Visible = True
            .DisplayIndex = 4
            .Width = 100
        End With

        With dgvAyuda.Columns("nomfam")
            .HeaderText = "Familia"
            .Visible = True
            .DisplayIndex = 6
            .Width = 100
        End With

        With dgvAyuda.Columns("nomsub")
            .HeaderText = "Sub-Familia"
            .Visible = True
            .DisplayIndex = 7
            .Width = 100
        End With

        With dgvAyuda.Columns("sistema")
            .Width = 30
            .HeaderText = "S/L" '  sku  serie lote
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Visible = True
            .DisplayIndex = 8
        End With

        With dgvAyuda.Columns("kit")
            .Width = 30
            .HeaderText = "Kit"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Visible = True
            .DisplayIndex = 9
        End With

        With dgvAyuda.Columns("controlstock")
            .Width = 30
            .HeaderText = "C/S" ' control de stock
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Visible = True
            .DisplayIndex = 10
        End With

        With dgvAyuda.Columns("costo")
            .HeaderText = "Costo"
            ' Cost and price follow the MostrarCostoEnVentas parameter, and an active price list
            ' forces the price visible regardless.
            .Visible = venParametro.MostrarCostoEnVentas
            .DisplayIndex = 11
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            .Width = 85
            .DefaultCellStyle.Format = "N1"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
        End With

        With dgvAyuda.Columns("precio")
            .HeaderText = "Precio"
            .Visible = venParametro.MostrarCostoEnVentas
            .DisplayIndex = 12
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            .Width = 85
            .DefaultCellStyle.Format = "N1"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
            If listaPrecios > 0 Then .Visible = True
        End With

        With dgvAyuda.Columns("saltot")
            .HeaderText = "Stock Bod."
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Warehouse stock is shown only when a warehouse is set and tipo is 0; for example,
            ' bodega 0 or tipo 1 hides it.
            .Visible = ((bodega > 0) And (tipo = 0))
            .DisplayIndex = 13
            .DefaultCellStyle.Format = "N2"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            .Width = 85
        End With

        With dgvAyuda.Columns("stogen")
            .HeaderText = "Stock Gral."
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DisplayIndex = 14
            .DefaultCellStyle.Format = "N2"
            .Visible = True
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            .Width = 85
        End With
    End Sub
    Private Sub dgvAyuda_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvAyuda.KeyPress

        Try
            Dim columname As String
            If Not IsNothing(dgvAyuda.CurrentCell) Then
                columname = dgvAyuda.CurrentCell.OwningColumn.Name
            Else
                columname = 0
            End If
            Select Case AscW(e.KeyChar)
                Case Keys.Back

                Case 32 To 126
                    ' caracter normal

            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' A double-click on the Sel column does nothing, so ticking rows in masivo mode does not close
    ''' the form. A header double-click (RowIndex -1) clears the outputs but leaves the form open.
    ''' </summary>
    Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        If e.ColumnIndex = dgvAyuda.Columns("Sel").Index Then
            Return
        End If
        If tipo = 3 Then
            ButtonX1.PerformClick()
        Else
            codigobus = ""
            codigoart = ""
            codigofam = ""
            codigosub = ""
            Dim nfila As Integer = e.RowIndex
            If nfila >= 0 Then
                ' The values left in codigobus and the other code variables are what the caller
                ' reads after Close.
                codigobus = dgvAyuda.Rows(nfila).Cells("codbus").Value
                If tipo = 1 Then
                    codigoart = dgvAyuda.Rows(nfila).Cells("codart").Value.ToString
                    codigofam = dgvAyuda.Rows(nfila).Cells("codfam").Value.ToString
                    codigosub = dgvAyuda.Rows(nfila).Cells("codsub").Value.ToString
                End If
                Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter returns the current row the same way as a double-click, but trims the values and
    ''' ignores tipo 3.
    ''' </summary>
    Private Sub dgvAyuda_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAyuda.KeyDown
        If e.KeyCode = Keys.Enter Then
            If tipo <> 3 Then
                codigobus = ""
                codigoart = ""
                codigosub = ""
                codigofam = ""
                If dgvAyuda.Rows.Count > 0 Then
                    Dim valor As DataGridViewRow = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                    codigobus = valor.Cells("codbus").Value.ToString.Trim
                    If tipo = 1 Then
                        codigoart = valor.Cells("codart").Value.ToString.Trim
                        codigosub = valor.Cells("codsub").Value.ToString.Trim
                        codigofam = valor.Cells("codfam").Value.ToString.Trim
                    End If
                End If
                ' The code filter is emptied before closing, so the next opening does not start
                ' with the previous code.
                txtFiltro.Text = Nothing
                txtFiltro.Focus()
                Close()
            End If
        End If
        ' Escape clears every output so the caller sees that nothing was chosen.
        If e.KeyCode = Keys.Escape Then
            codigobus = ""
            codigoart = ""
            codigosub = ""
            codigofam = ""
            Close()
        End If
        Try
            Dim tecla As String = ""
            ' Letters and digits typed on the grid are added to the description filter. Keys.A
            ' through Keys.Z share the codes of 'A' through 'Z', so letters always arrive in upper
            ' case, and NumPad7 becomes "7" by subtracting Keys.NumPad0.
            If (e.KeyCode >= Keys.A AndAlso e.KeyCode <= Keys.Z) OrElse (e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9) Then
                tecla = Convert.ToChar(e.KeyCode).ToString
            ElseIf e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9 Then
                tecla = (CInt(e.KeyCode) - CInt(Keys.NumPad0)).ToString
            End If
            If tecla <> "" Then
                txtFiltroDescripcion.Text = txtFiltroDescripcion.Text & tecla
                ' SuppressKeyPress stops the grid from also handling the key, and DoEvents lets
                ' the text box repaint before the next key.
                e.SuppressKeyPress = True
                txtFiltroDescripcion.Select(txtFiltroDescripcion.Text.Length, 0)
                txtFiltroDescripcion.Focus()
                Application.DoEvents()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clears the code, brand, family and subfamily filters but keeps the description, then queries
    ''' again.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        txtFiltro.Text = Nothing
        txtFiltroMarca.Text = ""
        txtFiltroFamilia.Text = ""
        txtFiltroSubFamilia.Text = ""
        FILTRAR()
        dgvAyuda.Focus()
    End Sub

    Private Sub btnAyuda_Cliente_Click(sender As Object, e As EventArgs) Handles btnAyuda_Cliente.Click
        FILTRAR()
    End Sub

    Private Sub busCodbus_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtFiltroFamilia.KeyPress, txtFiltroSubFamilia.KeyPress, txtFiltroMarca.KeyPress,
            txtFiltroDescripcion.KeyPress, txtFiltro.KeyPress
        ' Enter in any filter box runs the query; Handled stops the key from reaching the text
        ' box.
        If e.KeyChar = ChrW(Keys.Return) Then
            FILTRAR()
            e.Handled = True
        End If
    End Sub
    Private Sub txtFiltro_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtFiltroDescripcion.KeyDown, txtFiltro.KeyDown
        ' Down arrow moves from the filter box to the description cell of the first row.
        If e.KeyCode = Keys.Down Then
            If dgvAyuda.Rows.Count > 0 Then
                dgvAyuda.CurrentCell = dgvAyuda.Item("nomart", 0)
            End If
            dgvAyuda.Select()
        End If
    End Sub
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        ' With no current row there is no code to look up, so the click is ignored.
        If IsNothing(dgvAyuda.CurrentRow) Then Return
        Dim Codbus As String = CStr(dgvAyuda.CurrentRow.Cells("codbus").Value)
        LlamaStock(Codbus, Me)
    End Sub
    ''' <summary>
    ''' Reuses an open AyuConsultaStock that already shows the same code; otherwise it reads the
    ''' article for its name and opens a new modeless stock window owned by padre. Nothing is
    ''' returned.
    ''' </summary>
    Public Function LlamaStock(Codbus As String, padre As Form, Optional touch As Boolean = False)
        For Each frm As Form In My.Application.OpenForms
            ' Windows are matched by the form's Name and then by CODBUS, so each code gets at most
            ' one stock window from this path.
            If frm.Name = AyuConsultaStock.Name Then
                If CType(frm, AyuConsultaStock).CODBUS = Codbus Then
                    frm.Show()
                    frm.Activate()
                    Exit Function
                End If
            End If
        Next
        Dim unart As New Articulos(StrCon)
        unart.codbus = Codbus
        unart.Leer(False)
        Dim unform = New AyuConsultaStock
        unform.Owner = padre
        unform.Text = "Saldos por Bodega Articulo " & Codbus & " " & unart.nomart
        unform.CODBUS = Codbus
        unform.Show()
    End Function
    ' tomado de la facturacion
    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        If IsNothing(dgvAyuda.CurrentRow) Then Return
        Dim codbus As String = CType(dgvAyuda.CurrentRow.Cells("codbus").Value, String)
        Dim nomart As String = CType(dgvAyuda.CurrentRow.Cells("nomart").Value, String)
        LLamaImagenes(codbus, nomart)
    End Sub

    ''' <summary>
    ''' Works on the default instance of FormImagenesArticulo, so every call reuses one window and
    ''' replaces its title and article code.
    ''' </summary>
    Public Sub LLamaImagenes(codbus As String, nomart As String)
        FormImagenesArticulo.Owner = Me
        FormImagenesArticulo.Text = "IMAGENES " & codbus & " " & nomart
        FormImagenesArticulo.codigoarticulo = codbus
        FormImagenesArticulo.CargaDocumentacion(True, False, False)
    End Sub
    ''' <summary>
    ''' The code is passed in Tag, and the default instance is shown modally, so this form waits
    ''' until the locations window closes.
    ''' </summary>
    Public Sub LLamaUbicaciones(codbus As String, nomart As String)
        AyuUbicaciones.Text = "UBICACIONES " & codbus & " " & nomart
        AyuUbicaciones.Tag = codbus
        AyuUbicaciones.ShowDialog()
    End Sub
    Private Sub ButtonX3_Click(sender As Object, e As EventArgs) Handles ButtonX3.Click
        If IsNothing(dgvAyuda.CurrentRow) Then Return
        Dim codbus As String = CType(dgvAyuda.CurrentRow.Cells("codbus").Value, String)
        Dim nomart As String = CType(dgvAyuda.CurrentRow.Cells("nomart").Value, String)

        LLamaUbicaciones(codbus, nomart)
    End Sub

    Private Sub TextBoxX1_KeyPress(sender As Object, e As KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Return) Then
            FILTRAR()
            e.Handled = True
        End If
    End Sub

    Private Sub TextBoxX1_Enter(sender As Object, e As EventArgs)
        If dgvAyuda.RowCount >= 1 Then
            dgvAyuda.CurrentCell = dgvAyuda.Rows(0).Cells("codalt")
            dgvAyuda.Rows(0).Selected = True
        End If
    End Sub


    ''' <summary>
    ''' Like LlamaStock, it brings forward an open documents window for the same code instead of
    ''' opening a second one.
    ''' </summary>
    Private Sub BtnDocumentacion_Click(sender As Object, e As EventArgs) Handles BtnDocumentacion.Click
        If IsNothing(dgvAyuda.CurrentRow) Then Exit Sub
        Dim codbus As String = CType(dgvAyuda.CurrentRow.Cells("codbus").Value, String)
        Dim nomart As String = CType(dgvAyuda.CurrentRow.Cells("nomart").Value, String)
        Dim frm As Form = New Form
        For Each excelform As Form In My.Application.OpenForms
            frm = excelform
            If excelform.Name = FormDocumentosArticulo.Name Then
                If CType(excelform, FormDocumentosArticulo).codigoarticulo = codbus Then
                    excelform.Show()
                    excelform.Activate()
                    Exit Sub
                End If
            End If
        Next
        Dim unform As New FormDocumentosArticulo
        unform.Text = "Documentación " & codbus & " " & nomart
        unform.codigoarticulo = codbus
        unform.Show()
        unform.Activate()

    End Sub

    ''' <summary>
    ''' Clicking a Sel cell flips its value in code because the grid is read-only. The series/lots
    ''' button is enabled only when the row's sistema value is neither DBNull nor "N/A".
    ''' </summary>
    Private Sub dgvAyuda_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellClick
        If IsNothing(dgvAyuda.CurrentCell) OrElse IsNothing(dgvAyuda.CurrentRow) Then
            Exit Sub
        End If
        If dgvAyuda.CurrentCell.OwningColumn.Name <> "Sel" Then
        Else
            dgvAyuda.CurrentCell.Value = Not dgvAyuda.CurrentCell.Value
        End If
        If dgvAyuda.CurrentRow.Index <> -1 Then
            If Not IsDBNull(dgvAyuda.CurrentRow.Cells("sistema").Value) Then
                If dgvAyuda.CurrentRow.Cells("sistema").Value = "N/A" Then
                    BtnSeriesLotes.Enabled = False
                Else
                    BtnSeriesLotes.Enabled = True
                End If
            Else
                BtnSeriesLotes.Enabled = False
            End If
        End If
    End Sub

    ' carga masiva
    Private Sub BtnMasivoClick(sender As Object, e As EventArgs) Handles BtnMasivo.Click
        ' Como consultamos con varias condiciones nesesitamos deshabilitar la creacion de filas
        ' y valdar algunas condiciones para lograr los datos requeridos

        Dim contravalor As Boolean = Grillaorigen.AllowUserToAddRows
        Try
            ' Utilizaremos este dt para trabajar y copiaremos las filas del origen, para luego poder validar todas las 
            ' filas y agregar lo nesesario y rellenar en caso de que no tenga los datos nesesarios
            Dim dtGrilla As DataTable = CType(Grillaorigen.DataSource, DataTable).Copy()
            dtGrilla.AcceptChanges()
            Dim nueva As DataRow
            For Each Row As DataGridViewRow In dgvAyuda.Rows
                ' Si la columna seleccion del articulo es falsa nos saltamos el ciclo
                If Row.Cells("Sel").Value = False Then Continue For
                ' Creamos la fila y le asignamos los valores
                nueva = dtGrilla.NewRow()
                nueva("codbus") = Row.Cells("codbus").Value
                nueva("nomart") = Row.Cells("nomart").Value
                nueva("abruni") = Row.Cells("abruni").Value
                nueva("cantidad") = 1
                nueva("abruni") = Row.Cells("abruni").Value

                ' se debe ejecutar en el caso docmuntos 
                ' En caso de que la columna pertenesca a docmuntos se deben validar algunos datos que no vienen
                ' directamente de los articulos
                unarticulo.codbus = nueva("codbus")
                unarticulo.Leer(False)
                nueva("Exento") = unarticulo.exento

                Select Case frmorigen.Name
                    Case "FrmDocumentos"
                        nueva("codfam") = unarticulo.codfam
                        nueva("codsub") = unarticulo.codsub
                        nueva("exento") = unarticulo.exento
                        nueva("preuni") = 0
                    Case "FrmNotaPedido"
                        nueva("Saldo") = 0
                        nueva("precio") = 0
                End Select

                ' obtenemos informacion del bodega
                Dim validastock As Boolean = CDbl(unarticulo.controlstock) = 1 AndAlso unarticulo.validastock = 1

                Select Case frmorigen.Name
                    Case "FrmNotaPedido"
                        ' The name is padded to 100 characters and then cut to the caller's
                        ' description length; for example, "TORNILLO" with length 40 becomes 8
                        ' letters and 32 spaces. The length must not exceed 100, or Substring
                        ' throws.
                        nueva("nomart") = unarticulo.nomart.PadRight(100).Substring(0, CType(frmorigen, FrmNotaPedido).Documentos.largo_descripcion)
                    Case "FrmDocumentos"
                        nueva("nomart") = unarticulo.nomart.PadRight(100).Substring(0, CType(frmorigen, FrmDocumentos).Documentos.largo_descripcion)
                        nueva("nueva") = 1
                End Select
                ' De la tabla impuestos debemos determinar si un articulo puede tener o no un impuesto adicional
                unImpAdi.codigo = CInt(unarticulo.imp_adi)

                ' Tax columns start at 0 and are filled only when the article has a tax code that
                ' Leer finds.
                nueva("imp_base") = 0
                nueva("imp_variable") = 0
                nueva("porcadicional") = 0
                nueva("tip_impadi") = 0
                If unImpAdi.codigo > 0 AndAlso unImpAdi.Leer Then
                    Select Case frmorigen.Name
                        Case "FrmNotaPedido"
                            ' Tax code 18 is applied only when the caller's client has retenedor
                            ' 0; any other code is always applied.
                            If (unImpAdi.codigo = 18 AndAlso CType(frmorigen, FrmNotaPedido).unCliente.retenedor = 0) Or unImpAdi.codigo <> 18 Then
                                nueva("porcadicional") = unImpAdi.valor
                                nueva("tip_impadi") = unImpAdi.codigo
                                ' Once the caller already has 3 or more tax rows, a code not among
                                ' them stops the whole batch with an alert. Exit Sub runs Finally
                                ' but skips both the DataSource assignment and Close, so none of
                                ' the batch reaches the caller and the form stays open. Rows.Find
                                ' needs a primary key on Imp_adicionales.
                                If CType(frmorigen, FrmNotaPedido).Imp_adicionales.Rows.Count >= 3 Then
                                    Dim Rowim As DataRow = CType(frmorigen, FrmNotaPedido).Imp_adicionales.Rows.Find(nueva("tip_impadi"))
                                    If IsNothing(Rowim) Then
                                        Alerta_Msgbox("Supero el Limite de Impuestos Adicionales", "Alerta")
                                        Exit Sub
                                    End If
                                End If
                                nueva("imp_base") = unarticulo.impbase
                                nueva("imp_variable") = unarticulo.impvariable
                            End If
                        Case "FrmDocumentos"
                            If (unImpAdi.codigo = 18 AndAlso CType(frmorigen, FrmDocumentos).unCliente.retenedor = 0) Or unImpAdi.codigo <> 18 Then
                                nueva("porcadicional") = unImpAdi.valor
                                nueva("tip_impadi") = unImpAdi.codigo
                                If CType(frmorigen, FrmDocumentos).Imp_adicionales.Rows.Count >= 3 Then
                                    Dim Rowim As DataRow = CType(frmorigen, FrmDocumentos).Imp_adicionales.Rows.Find(nueva("tip_impadi"))
                                    If IsNothing(Rowim) Then
                                        Alerta_Msgbox("Supero el Limite de Impuestos Adicionales", "Alerta")
                                        Exit Sub
                                    End If
                                End If
                                nueva("imp_base") = unarticulo.impbase
                                nueva("imp_variable") = unarticulo.impvariable
                            End If
                    End Select
                Else
                    nueva("porcadicional") = 0
                    nueva("tip_impadi") = 0
                End If
                ' The price comes from the list selected in the caller's CmbCodlis (0 when none)
                ' for quantity 1. The result of TraerPrecioRango is ignored and PreLis is used
                ' directly; for FrmDocumentos only a positive price replaces the 0 already set.
                Select Case frmorigen.Name
                    Case "FrmNotaPedido"
                        ListaPrecio.codigo = IIf(IsNothing(CType(frmorigen, FrmNotaPedido).CmbCodlis.SelectedValue), 0, CType(frmorigen, FrmNotaPedido).CmbCodlis.SelectedValue)
                        ListaPrecio.CodBus = unarticulo.codbus
                        ListaPrecio.cantidad = 1
                        If ListaPrecio.TraerPrecioRango(0, 0) Then

                        End If
                        nueva("precio") = ListaPrecio.PreLis
                    Case "FrmDocumentos"
                        ListaPrecio.codigo = IIf(IsNothing(CType(frmorigen, FrmDocumentos).CmbCodlis.SelectedValue), 0, CType(frmorigen, FrmDocumentos).CmbCodlis.SelectedValue)
                        ListaPrecio.CodBus = unarticulo.codbus
                        ListaPrecio.cantidad = 1
                        If ListaPrecio.TraerPrecioRango(0, 0) Then

                        End If
                        If ListaPrecio.PreLis > 0 Then
                            nueva("preuni") = ListaPrecio.PreLis
                        End If
                End Select

                ' Unticks the row so that a second press does not add it again.
                Row.Cells("Sel").Value = False
                codigobus = ""
                dtGrilla.Rows.Add(nueva)
                nueva.AcceptChanges()
                dtGrilla.AcceptChanges()
            Next
            ' The caller grid gets the whole new table at once, after all checked rows were added.
            Grillaorigen.DataSource = dtGrilla
            ' Totals are recalculated on the caller form, and FrmCotizacion is handled here even
            ' though it gets no origin-specific columns above.
            Select Case frmorigen.Name
                Case "FrmDocumentos"
                    CType(frmorigen, FrmDocumentos).CalculaTotales(False, False, False)
                Case "FrmNotaPedido"
                    CType(frmorigen, FrmNotaPedido).CalculaTotales(False, False, False)
                Case "FrmCotizacion"
                    CType(frmorigen, FrmCotizacion).CalculaTotales(False, False, False)
            End Select
        Catch ex As Exception
            ' After an error the alert is shown, Finally restores the caller grid and Close still
            ' runs.
            Alerta_Msgbox(ex.Message, "Alerta")
        Finally
            codigobus = ""
            Grillaorigen.Enabled = True
            Grillaorigen.AllowUserToAddRows = contravalor
        End Try
        Close()
    End Sub

    ''' <summary>
    ''' Escape is caught here before any control's key events, clearing only codigobus and closing
    ''' the form from any focused control.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        If keyData = Keys.Escape Then
            codigobus = ""
            Close()
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub SeleccionarTodosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SeleccionarTodosToolStripMenuItem.Click
        MarcaChek(True)
    End Sub

    Private Sub DesmarcarTodosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DesmarcarTodosToolStripMenuItem.Click
        MarcaChek(False)
    End Sub
    ''' <summary>
    ''' Procedimiento que marca o desmarca todos los articulos de la grilla
    ''' </summary>
    ''' <param name="valor"></param>
    ''' <remarks></remarks>
    Private Sub MarcaChek(valor As Boolean)
        For Each Row As DataGridViewRow In dgvAyuda.Rows
            Row.Cells("Sel").Value = valor
        Next
    End Sub

    ''' <summary>
    ''' Opens a new modeless article master each time; it is shown only to users whose permission
    ''' was cached in _puedeVerArticulos.
    ''' </summary>
    Private Sub btnArticulos_Click(sender As Object, e As EventArgs) Handles btnArticulos.Click
        Dim frm As New FrmMaestroArticulos
        frm.Show()
    End Sub

    ''' <summary>
    ''' One handler serves the three checkboxes and applies all three states at once; the Nothing
    ''' check covers events raised while the form is being built.
    ''' </summary>
    Private Sub chMostrarDescAlt_CheckedChanged(sender As Object, e As EventArgs) Handles chMostrarDescAlt.CheckedChanged, chMostrarFamilia.CheckedChanged, chMostrarMarca.CheckedChanged
        If dgvAyuda Is Nothing Then Exit Sub
        If dgvAyuda.Columns.Contains("nomart2") Then dgvAyuda.Columns("nomart2").Visible = chMostrarDescAlt.Checked
        If dgvAyuda.Columns.Contains("marca") Then dgvAyuda.Columns("marca").Visible = chMostrarMarca.Checked
        If dgvAyuda.Columns.Contains("nomfam") Then dgvAyuda.Columns("nomfam").Visible = chMostrarFamilia.Checked
    End Sub
    ''' <summary>
    ''' Returns the procedure's table unchanged when every filter is empty. Otherwise it keeps rows
    ''' where each non-empty filter is found as a literal substring in at least one of its columns:
    ''' filters are combined with AND, columns with OR.
    ''' </summary>
    Private Function FiltrarExactoLocal(dt As DataTable, txtCodigo As String, txtDescripcion As String, txtFamilia As String, txtSubFamilia As String, txtMarca As String) As DataTable
        If txtCodigo = "" AndAlso txtDescripcion = "" AndAlso txtFamilia = "" AndAlso txtSubFamilia = "" AndAlso txtMarca = "" Then
            Return dt
        End If
        Dim dtFiltrado As DataTable = dt.Clone()
        ' Normalizamos los filtros una sola vez para evitar trabajo redundante.
        txtCodigo = NormalizarTexto(txtCodigo)
        txtDescripcion = NormalizarTexto(txtDescripcion)
        txtFamilia = NormalizarTexto(txtFamilia)
        txtSubFamilia = NormalizarTexto(txtSubFamilia)
        txtMarca = NormalizarTexto(txtMarca)

        ' Example: description "tornillo  3/8" normalizes to "TORNILLO 3/8"; "Tornillo 3/8 zinc"
        ' is kept, while "Tornillo zinc 3/8" is dropped because the words are not in that order.
        For Each row As DataRow In dt.Rows
            ' Variable para saber si la fila debe ser incluida
            Dim coincide = True

            If coincide AndAlso txtCodigo <> "" Then
                coincide = ContieneLiteral(row, txtCodigo, "codbus", "codalt")
            End If

            If coincide AndAlso txtDescripcion <> "" Then
                coincide = ContieneLiteral(row, txtDescripcion, "nomart", "nomart2")
            End If

            If coincide AndAlso txtFamilia <> "" Then
                coincide = ContieneLiteral(row, txtFamilia, "codfam", "nomfam")
            End If

            If coincide AndAlso txtSubFamilia <> "" Then
                coincide = ContieneLiteral(row, txtSubFamilia, "codsub", "nomsub")
            End If

            If coincide AndAlso txtMarca <> "" Then
                coincide = ContieneLiteral(row, txtMarca, "marca")
            End If

            ' Si la fila coincide con todos los filtros, la agregamos al DataTable filtrado
            If coincide Then
                ' ImportRow copies the row with its values into the cloned table, leaving the
                ' source table unchanged.
                dtFiltrado.ImportRow(row)
            End If
        Next
        Return dtFiltrado
    End Function
    ''' <summary>
    ''' Determina si alguna de las <paramref name="columnas"/> del <paramref name="row"/>
    ''' contiene el literal <paramref name="buscado"/>. Se normaliza el contenido de
    ''' cada celda (upper-case, trim) antes de comparar usando IndexOf ordinal.
    ''' </summary>
    Private Function ContieneLiteral(row As DataRow, buscado As String, ParamArray columnas() As String) As Boolean
        For Each c In columnas
            If Not row.Table.Columns.Contains(c) Then Continue For
            Dim valor = NormalizarTexto(If(IsDBNull(row(c)), "", row(c).ToString()))
            If valor.IndexOf(buscado, StringComparison.Ordinal) >= 0 Then Return True
        Next
        Return False
    End Function
    ''' <summary>
    ''' Estándar único de normalización de texto para el filtro exacto local.
    ''' </summary>
    Private Function NormalizarTexto(texto As String) As String
        If String.IsNullOrEmpty(texto) Then Return ""
        Dim t As String = texto.ToUpper()
        t = t.Replace(ChrW(160), " "c) ' el texto venía con espacios NBSP desde SQL
        t = t.Replace(vbTab, " ")
        t = t.Trim()
        ' Each pass replaces double spaces with single ones until no runs of spaces are left.
        Do While t.Contains("  ")
            t = t.Replace("  ", " ")
        Loop
        Return t
    End Function
    ''' <summary>
    ''' Checkbox state at the last query, compared by FiltrosDiferentes.
    ''' </summary>
    Private exactaAnterior As Boolean = False
    Private Const TXT_SIN_FILTRO As String = "Escriba un filtro y presione Enter"
    ''' <summary>
    ''' Changing the exact checkbox queries again; the dicFiltros check skips events raised before
    ''' Load has run.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If dicFiltros Is Nothing Then Exit Sub
        FILTRAR()
    End Sub
    ''' <summary>
    ''' Leaving any filter box queries again, but FiltrosDiferentes makes this a no-op when nothing
    ''' changed.
    ''' </summary>
    Private Sub txtFiltro_Leave(sender As Object, e As EventArgs) Handles txtFiltroDescripcion.Leave, txtFiltroMarca.Leave, txtFiltro.Leave, txtFiltroFamilia.Leave, txtFiltroSubFamilia.Leave
        FILTRAR()
    End Sub
    ''' <summary>
    ''' Compares each box's text with the stored snapshot and then replaces the snapshot, so the
    ''' result is True at most once per change; for example, typing "AB" returns True, and calling
    ''' again without typing returns False.
    ''' </summary>
    Private Function FiltrosDiferentes() As Boolean
        Dim hayDiferencias As Boolean = False
        Dim dicTempo As New Dictionary(Of TextBoxX, String)
        If CheckBox1.Checked <> exactaAnterior Then
            hayDiferencias = True
        End If
        exactaAnterior = CheckBox1.Checked

        For Each kvp As KeyValuePair(Of TextBoxX, String) In dicFiltros
            If Not kvp.Key.Text.Equals(kvp.Value) Then
                hayDiferencias = True
            End If
            dicTempo.Add(kvp.Key, kvp.Key.Text)
        Next
        dicFiltros = dicTempo
        Return hayDiferencias
    End Function

    ''' <summary>
    ''' Set before the controls are disposed, so a queued CargaInicial or a late FILTRAR returns
    ''' without touching them.
    ''' </summary>
    Private Sub AyuConsultaArticulos_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        cerrando = True
    End Sub

    Private Sub AyuConsultaArticulos_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ResetEstado()
    End Sub
    ''' <summary>
    ''' Puts the public configuration back to its defaults and drops the caller references, so a
    ''' reused instance does not keep the previous caller's form or grid. desdeMaestro and the
    ''' shared caches are not reset. Errors from controls that are already disposed are ignored.
    ''' </summary>
    Public Sub ResetEstado()
        tipo = 0
        lookup = False
        bodega = 0
        compuestos = 0
        facturables = 0
        origen = 0
        codfam = ""
        codsub = ""
        balanza = 0
        sistema = ""
        frmorigen = Nothing
        Grillaorigen = Nothing
        unarticulo = Nothing
        ListaPrecio = Nothing
        desdeformulario = 0
        masivo = 0
        listaPrecios = 0
        Try
            dgvAyuda.DataSource = Nothing
            ' Removing the added columns means the next FILTRAR adds them again according to the
            ' new masivo and listaPrecios values.
            If dgvAyuda.Columns.Contains("bruto") Then dgvAyuda.Columns.Remove("bruto")
            If dgvAyuda.Columns.Contains("Sel") Then dgvAyuda.Columns.Remove("Sel")
            txtFiltro.Text = ""
            txtFiltroDescripcion.Text = ""
            txtFiltroMarca.Text = ""
            txtFiltroFamilia.Text = ""
            txtFiltroSubFamilia.Text = ""
        Catch
        End Try
    End Sub
    Private Sub BtnSeriesLotes_Click(sender As Object, e As EventArgs) Handles BtnSeriesLotes.Click
        If IsNothing(dgvAyuda.CurrentRow) Then Return
        If dgvAyuda.CurrentRow.Index <> -1 Then

            ' Opens a new series/lots window each time for the current row's code, with no check
            ' for an existing one.
            Dim frm As New AyuConsultaSeriesLotes With {.CODBUS = dgvAyuda.CurrentRow.Cells("codbus").Value}
            frm.Show()
            frm.Activate()
        End If
    End Sub
End Class
