' Loads and shows the contracts still to be invoiced for a chosen month and year. The filter
' controls feed a stored procedure whose first result table is bound to the grid and laid out by
' FormatearSFGrilla. The loop that follows then converts each row's amounts with a rate taken from
' the third result table and works out IVA and the total. A client can be chosen by typing the RUT
' or through a help dialog, and BuscarClienteSF fills in the check digit. The file also holds the
' handlers for the contracts list tab, a grid DataError handler, the check-all context menu of
' DgvListaDoc and two POS cash menu items.
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar

Imports System.Net.Mail
Imports Newtonsoft.Json
Imports DevComponents.DotNetBar.SuperGrid
Imports PosTbkCs
Imports Soltarix.POSIntegrado

Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    Private Sub FiltrarContratosSinFacturar()
        Try
            ' When the all-clients box is checked, 0 is sent in place of the RUT, and the RUT box
            ' is kept at 0 anyway by ChkSFTodosClientes_CheckedChanged.
            Dim codcte As Integer = If(ChkSFTodosClientes.Checked = True, 0, IntSFRut.Value)
            ' Maps combo index 0..11 to months 1..12; with nothing selected the index is -1, so
            ' mes becomes 0, and DaysInMonth in the row loop then throws, which the Catch below
            ' logs.
            Dim mes As Integer = CmbSFMes.SelectedIndex + 1
            ' Kept as a String; VB converts it back to Integer implicitly in DaysInMonth and New
            ' Date, and explicitly with CInt for the query parameter.
            Dim anio As String = IntSFAnio.Value
            ' -2 is sent as the day when no day is selected in the combo.
            Dim dia As Integer = If(CmbSFDia.SelectedValue Is Nothing, -2, CmbSFDia.SelectedValue)
            Dim unineg As Integer = If(CmbSFUniNeg.SelectedValue Is Nothing, 0, CmbSFUniNeg.SelectedValue)
            Dim EstadoDeuda As Integer = CmbSFEstadoDeuda.SelectedIndex
            Dim tipoContrato As Integer = CmbTipoContratoSF.SelectedValue
            Dim strconsulta As String
            ' The positional literals 1, 0 and 0 are fixed, and only the named placeholders are
            ' bound from the filter controls below.
            strconsulta = "exec sp_cotContratoFacturar 1,0,@codcte,@mes,@dia,0,@anio,@unineg,@estadodeuda,@tipocontrato"

            ' Unbinding and dropping the old columns first lets the grid build its columns again
            ' from the new result table.
            DgvContratosSinFacturar.Columns.Clear()
            DgvContratosSinFacturar.DataSource = Nothing
            Dim Dst As New DataSet()
            ' The connection is closed when the Using block ends; the filled DataSet stays usable
            ' afterwards because it is disconnected.
            Using sqlcon As New SqlConnection(StrCon)
                sqlcon.Open()
                Dim Dap As New SqlDataAdapter(strconsulta, sqlcon)
                Dap.SelectCommand.Parameters.AddWithValue("@codcte", codcte)
                Dap.SelectCommand.Parameters.AddWithValue("@mes", mes)
                Dap.SelectCommand.Parameters.AddWithValue("@dia", dia)
                Dap.SelectCommand.Parameters.AddWithValue("@anio", CInt(anio))
                Dap.SelectCommand.Parameters.AddWithValue("@unineg", unineg)
                Dap.SelectCommand.Parameters.AddWithValue("@estadodeuda", EstadoDeuda)
                Dap.SelectCommand.Parameters.AddWithValue("@tipocontrato", tipoContrato)
                ' Fill loads every result set the procedure returns into Dst in order. This method
                ' reads Tables(0) for the grid rows and Tables(2) for the daily currency rates.
                Dap.Fill(Dst)
            End Using
            ' Must come before FormatearSFGrilla, which looks up columns by name; a missing column
            ' name yields Nothing there and the resulting exception reaches the Catch below.
            DgvContratosSinFacturar.DataSource = Dst.Tables(0)
            DgvContratosSinFacturar.AllowUserToAddRows = False
            FormatearSFGrilla()

            ' Cell edits in this loop go into the rows of the bound table, so the amounts shown
            ' are the converted ones.
            For Each grillarow As DataGridViewRow In DgvContratosSinFacturar.Rows

                ' Starts at 1 so that rows in currency 1 keep their amounts unchanged through the
                ' multiplications below.
                Dim tasaface As Decimal = 1

                grillarow.Cells("tasa2").Value = 0
                If grillarow.Cells("moneda").Value = 1 Then
                    grillarow.Cells("tasa2").Value = 1
                    tasaface = 1
                End If
                ' A contract day of 0, or one past the end of the month, falls back to the last
                ' day of the month. For example, day 31 with February 2024 gives 29 Feb 2024,
                ' while day 10 gives 10 Feb 2024.
                Dim dianumero As Integer = grillarow.Cells("dia").Value
                Dim fechaemision As Date
                Dim ivam As Decimal
                If dianumero = 0 OrElse dianumero > DateTime.DaysInMonth(anio, mes) Then
                    Dim ultimodiames = DateTime.DaysInMonth(anio, mes)
                    fechaemision = New Date(anio, mes, ultimodiames)
                Else
                    fechaemision = New Date(anio, mes, dianumero)
                End If

                ' Stores the worked-out date in the grid's fechaemision column, which
                ' FormatearSFGrilla shows as F.Emision.
                grillarow.Cells("fechaemision").Value = fechaemision

                ' Any currency code above 1 needs the rate for the emission day, looked up in the
                ' rates table returned by the procedure.
                If grillarow.Cells("moneda").Value > 1 Then

                    ' Builds a DataTable.Select filter, for example "dia=10 and codmon=2 and
                    ' año=2024". It matches on day, currency and year, and the first matching
                    ' row's valor is used.
                    Dim condval As String = "dia=" & fechaemision.Day.ToString &
                    " and codmon=" & grillarow.Cells("moneda").Value.ToString &
                    " and año=" & anio.ToString

                    Dim dr As DataRow()
                    dr = Dst.Tables(2).Select(condval)
                    ' With no rate found, tasaface is 0, so every amount of the row becomes 0 and
                    ' the row shows zero totals.
                    If dr.Length = 0 Then
                        tasaface = 0
                    Else
                        tasaface = dr(0)("valor")
                    End If
                End If


                ' tasa2 always ends with the rate actually applied, whatever value it was given
                ' above.
                grillarow.Cells("tasa2").Value = tasaface

                ' montofacturar is given its final value at the end of the loop, from neto, IVA
                ' and exento.
                grillarow.Cells("montofacturar").Value *= tasaface
                grillarow.Cells("montoafecto").Value *= tasaface
                ' Net equals the converted taxable amount; the exempt part is kept apart and is
                ' not taxed.
                grillarow.Cells("montoneto").Value = grillarow.Cells("montoafecto").Value
                grillarow.Cells("montoexento").Value *= tasaface
                ' IVA is the taxable amount times moniva percent. For example, 100 at a rate of
                ' 37,000 gives a taxable amount of 3,700,000, and with moniva 19 the IVA is
                ' 703,000.
                ivam = CDec(grillarow.Cells("montoafecto").Value * (ParametrosVentas.moniva / 100))
                grillarow.Cells("montoiva").Value = ivam
                ' Total is net plus IVA plus exempt, so the example with exento 0 gives 4,403,000.
                grillarow.Cells("montofacturar").Value = grillarow.Cells("montoneto").Value + grillarow.Cells("montoiva").Value + grillarow.Cells("montoexento").Value

            Next

            ' RowCount has no extra row in it, because AllowUserToAddRows was turned off after
            ' binding.
            LblSFInfo.Text = DgvContratosSinFacturar.RowCount & " registros"
        Catch ex As Exception
            ' Any failure in the query, a date conversion or the grid layout ends here and is
            ' logged; rows already converted keep their new values.
            Log(dirdellog, String.Format("ERROR – '{0}'", ex.Message), ex.StackTrace, False, MessageBoxIcon.Exclamation, "Error", False)
        End Try
    End Sub

    ''' <summary>
    ''' Hides every column the procedure returned and then shows a fixed set by name, each with its
    ''' width, header, format and a DisplayIndex from 1 to 18. The bound table must therefore hold
    ''' every column named here.
    ''' </summary>
    Private Sub FormatearSFGrilla()
        DgvContratosSinFacturar.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

        With DgvContratosSinFacturar
            'formato general de la grilla 
            .AllowUserToResizeColumns = False
            .AllowUserToResizeRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = Color.Beige
            .AllowUserToOrderColumns = False
            .ScrollBars = System.Windows.Forms.ScrollBars.Both
            .BackColor = Color.White
            .BackgroundColor = Color.FromArgb(194, 217, 247)
            .BorderStyle = BorderStyle.FixedSingle
            .DisplayedRowCount(True)
            .Font = New Drawing.Font("Tahoma", 7.5)
            .MultiSelect = False
            .RowHeadersVisible = False
            .RowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .HighlightSelectedColumnHeaders = False
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            .ColumnHeadersDefaultCellStyle.WrapMode = DataGridViewTriState.True
        End With

        ' Hiding everything first keeps any procedure column not set up below out of view.
        For Each columna As DataGridViewColumn In DgvContratosSinFacturar.Columns
            columna.Visible = False
        Next

        ' The first column stays hidden but is pinned to display position 0 ahead of the visible
        ' ones.
        With DgvContratosSinFacturar.Columns(0)
            .Visible = False
            .DisplayIndex = 0
        End With

        With DgvContratosSinFacturar.Columns("numdoc")
            .AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
            .Width = 65
            .HeaderText = "N° Contrato"
            .ReadOnly = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 1
        End With

        With DgvContratosSinFacturar.Columns("tipocontratodesc")
            .AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
            .Width = 80
            .HeaderText = "Tipo Contrato"
            .ReadOnly = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 2
        End With

        With DgvContratosSinFacturar.Columns("rut")
            .AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
            .Width = 80
            .HeaderText = "Rut Cliente"
            .ReadOnly = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 3
        End With

        With DgvContratosSinFacturar.Columns("nomcte")
            ' Fill mode gives the company name whatever width the fixed columns leave.
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            .Width = 10
            .HeaderText = "Razón Social"
            .ReadOnly = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 4
        End With

        ' Shows the parity stored on the contract, next to tasa2, which is the rate the loop
        ' actually applied.
        With DgvContratosSinFacturar.Columns("tasa")
            .AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
            .DefaultCellStyle.Format = "N2"
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Width = 85
            .HeaderText = "Paridad Contrato"
            .ReadOnly = False
            .Visible = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DisplayIndex = 5
        End With

        With DgvContratosSinFacturar.Columns("fecha_ingreso")
            .AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
            .Width = 65
            .HeaderText = "F.Inicio"
            .ReadOnly = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 6
            .DefaultCellStyle.Format = "d"
        End With

        ' This column is filled by FiltrarContratosSinFacturar after binding, and the "d" format
        ' shows it as a short date.
        With DgvContratosSinFacturar.Columns("fechaemision")
            .AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
            .Width = 65
            .HeaderText = "F.Emision"
            .ReadOnly = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 7
            .DefaultCellStyle.Format = "d"
        End With

        With DgvContratosSinFacturar.Columns("fechatermino")
            .AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
            .Width = 65
            .HeaderText = "F.Termino"
            .ReadOnly = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 8
            .DefaultCellStyle.Format = "d"
        End With

        With DgvContratosSinFacturar.Columns("descUnineg")
            .AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
            .Width = 150
            .HeaderText = "U. Neg."
            .ReadOnly = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 9
        End With

        With DgvContratosSinFacturar.Columns("dia")
            .AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Width = 45
            .HeaderText = "dia"
            .ReadOnly = False
            .Visible = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DisplayIndex = 10
        End With

        With DgvContratosSinFacturar.Columns("Lineas")
            .AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Width = 50
            .HeaderText = "Items"
            .ReadOnly = False
            .Visible = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DisplayIndex = 11
        End With

        With DgvContratosSinFacturar.Columns("grupo")
            .AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Width = 45
            .HeaderText = "Grupo"
            .ReadOnly = False
            .Visible = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DisplayIndex = 12
        End With

        With DgvContratosSinFacturar.Columns("nommon")
            .AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Width = 50
            .HeaderText = "Moneda"
            .ReadOnly = False
            .Visible = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DisplayIndex = 13
        End With

        ' Shows tasaface with two decimals; a 0 here marks a row for which no rate was found.
        With DgvContratosSinFacturar.Columns("tasa2")
            .AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Width = 60
            .HeaderText = "Paridad"
            .ReadOnly = False
            .Visible = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DisplayIndex = 14
            .DefaultCellStyle.Format = "N2"
        End With

        With DgvContratosSinFacturar.Columns("montoexento")
            .AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
            .Width = 70
            .HeaderText = "Exento"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
            ' N0 only rounds what is displayed; the cell keeps the full decimal value worked out
            ' in the loop.
            .DefaultCellStyle.Format = "N0"
            .Visible = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DisplayIndex = 15
        End With

        With DgvContratosSinFacturar.Columns("montoneto")
            .AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
            .Width = 70
            .HeaderText = "Neto"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "N0"
            .Visible = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DisplayIndex = 16
        End With

        With DgvContratosSinFacturar.Columns("montoiva")
            .AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
            .Width = 60
            .HeaderText = "Iva"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "N0"
            .Visible = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DisplayIndex = 17
        End With

        With DgvContratosSinFacturar.Columns("montofacturar")
            .AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
            .Width = 70
            .HeaderText = "Total"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "N0"
            .Visible = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .DisplayIndex = 18
        End With


        ' Column resizing, turned off at the start of the layout, is turned back on once the
        ' widths are set.
        DgvContratosSinFacturar.AllowUserToResizeColumns = True
    End Sub

    Private Sub BtnSFFiltrar_Click(sender As Object, e As EventArgs) Handles BtnSFFiltrar.Click
        FiltrarContratosSinFacturar()
    End Sub

    ''' <summary>
    ''' Exports whatever the grid holds at the moment, including the converted amounts.
    ''' </summary>
    Private Sub BtnSFExportar_Click(sender As Object, e As EventArgs) Handles BtnSFExportar.Click
        ExportarGrilla(DgvContratosSinFacturar, sender, False, "")
    End Sub

    Private Sub BtnSFCerrar_Click(sender As Object, e As EventArgs) Handles BtnSFCerrar.Click
        ' Hides the tab without clearing the grid or the filter values.
        SuperTabItemSinFacturar.Visible = False
    End Sub

    ''' <summary>
    ''' Opens the client help dialog unless all clients are selected. The shared codigocte field is
    ''' set to 0 before and after use, so no old value is left behind for other screens.
    ''' </summary>
    Private Sub TxtSFDigVer_ButtonCustomClick(sender As Object, e As EventArgs) Handles TxtSFDigVer.ButtonCustomClick
        If ChkSFTodosClientes.Checked Then Exit Sub
        codigocte = 0
        Dim ayudaClientes = New PrixusAyudantes.AyuClientes(StrCon, "", Nothing, "0", Nothing)
        ' The value returned by the dialog is taken as the chosen client code; only a positive
        ' value is applied.
        codigocte = ayudaClientes.ShowDialog

        If codigocte > 0 Then
            IntSFRut.Value = codigocte
            BuscarClienteSF()
        End If
        codigocte = 0
    End Sub

    Private Sub IntSFRut_KeyPress(sender As Object, e As KeyPressEventArgs) Handles IntSFRut.KeyPress
        ' Enter is turned into Tab so that focus leaves the RUT box and IntSFRut_Leave runs the
        ' client lookup.
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    Private Sub IntSFRut_Leave(sender As Object, e As EventArgs) Handles IntSFRut.Leave
        ' No lookup is done for all clients or an empty RUT; the check digit is only cleared.
        If ChkSFTodosClientes.Checked OrElse IntSFRut.Value = 0 Then
            TxtSFDigVer.Text = ""
        Else
            BuscarClienteSF()
        End If
    End Sub

    ''' <summary>
    ''' Reads the client by RUT through Clientes.Leer and shows its trimmed check digit. When the
    ''' client is not found, the user is warned and both fields are reset, so a filter never runs
    ''' with an unknown RUT.
    ''' </summary>
    Private Sub BuscarClienteSF()
        Dim rutCte As Integer = IntSFRut.Value
        Dim ClaseCte = New Clientes(StrCon)
        ClaseCte.rutcte = rutCte.ToString
        If ClaseCte.Leer(0) = True Then
            TxtSFDigVer.Text = ClaseCte.digcte.Trim
        Else
            MsgBox("Cliente no encontrado", vbExclamation)
            TxtSFDigVer.Text = ""
            IntSFRut.Value = 0
        End If
    End Sub

    Private Sub ChkSFTodosClientes_CheckedChanged(sender As Object, e As EventArgs) Handles ChkSFTodosClientes.CheckedChanged
        ' The RUT and digit boxes are disabled while all clients is checked, and their values are
        ' reset so that 0 is what the filter sends.
        IntSFRut.Enabled = Not ChkSFTodosClientes.Checked
        TxtSFDigVer.Enabled = Not ChkSFTodosClientes.Checked
        If ChkSFTodosClientes.Checked Then
            IntSFRut.Value = 0
            TxtSFDigVer.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Prepares the contracts list tab. The tipofiltro value is stored in DgvListaContratos.Tag,
    ''' and the group box is enabled only when it is 1.
    ''' </summary>
    Private Sub CargaContratos(tipofiltro As Integer)
        If SuperTabItemContratos.Visible = True Then
            ' The users combo is reloaded only when the contracts tab is already shown.
            CargaUsuarios(5)
        End If

        GroupBox3.Enabled = tipofiltro = 1 'Si en vigencia

        DgvListaContratos.Tag = tipofiltro
        CargaComboUninegContrato()
        CmbTipoContrato.ValueMember = "Value"
        CmbTipoContrato.DisplayMember = "Key"

        ' Key is the text shown in the combo and Value is the contract type code, with 0 standing
        ' for all types.
        Dim datasource As New Dictionary(Of String, Integer)
        datasource.Add("TODOS", 0)
        datasource.Add("1 - MENSUAL", 1)
        datasource.Add("2 - TRIMESTRAL", 2)
        datasource.Add("3 - SEMESTRAL", 3)
        datasource.Add("4 - ANUAL", 4)

        CmbTipoContrato.DataSource = New BindingSource(datasource, Nothing)

        ' Needs cmbHabilitados to have at least one item already; otherwise setting index 0
        ' throws.
        cmbHabilitados.SelectedIndex = 0
    End Sub

    Private Sub ButtonX7_Click_1(sender As Object, e As EventArgs) Handles ButtonX7.Click
        Filtrar_Contratos()
    End Sub

    Private Sub ButtonX18_Click_1(sender As Object, e As EventArgs) Handles ButtonX18.Click
        SuperTabItemContratos.Visible = False
    End Sub

    Private Sub ButtonX16_Click_1(sender As Object, e As EventArgs) Handles ButtonX16.Click
        ExportarGrilla(DgvListaContratos, sender, False, "")
    End Sub

    ''' <summary>
    ''' ExportarGrilla needs a sender, so a new ButtonX is passed in place of the caller's sender.
    ''' This lets other forms export any grid.
    ''' </summary>
    Public Sub ExportarGrillaExterna(sender As Object, dgv As DataGridView)
        Dim B As New ButtonX()
        ExportarGrilla(dgv, B, False, "")

    End Sub


    Private Sub Dataerrocontrol(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DgvListaContratos.DataError
        ' Only real cells are handled; errors with a header index of -1 are left to the default
        ' behaviour.
        If e.RowIndex >= 0 And e.ColumnIndex >= 0 Then
            ' Display the text for this error 
            Dim thisError As Exception = e.Exception
            Dim T As DataGridView = CType(sender, DataGridView)
            ' Shows the error text on the cell itself and stops the grid from throwing, so bad
            ' data marks the cell instead of breaking the form.
            T.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = thisError.Message
            e.ThrowException = False
        End If
    End Sub


    'Menú contextual sobre DGV
    Private Sub ContextMenuGrillas_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuGrillas.Opening
        ' The mark and unmark items are hidden each time the menu opens and shown again only under
        ' the condition below, so they never stay visible by mistake.
        MarcarTodoToolStripMenuItem.Visible = False
        DesmarcarTodasToolStripMenuItem.Visible = False
        ToolStripMenuItem1.Checked = False


        If DgvListaDoc.Rows.Count < 0 Then Exit Sub
        ' IsNumeric is checked before CDbl so that a missing or non-numeric Tag is skipped instead
        ' of throwing.
        If IsNumeric(SuperTabItemDocs.Tag) Then
            If CDbl(SuperTabItemDocs.Tag.ToString) = 2 Then
                MarcarTodoToolStripMenuItem.Visible = True
                DesmarcarTodasToolStripMenuItem.Visible = True
                MarcarTodoToolStripMenuItem.Text = "Marcar Todas"
            End If
        End If




    End Sub

    Private Sub MarcarTodoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MarcarTodoToolStripMenuItem.Click
        MarcarChek(True)
    End Sub

    Private Sub DesmarcarTodasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DesmarcarTodasToolStripMenuItem.Click
        MarcarChek(False)
    End Sub

    ''' <summary>
    ''' Sets the chek column of every row in DgvListaDoc to the given value. The selection is
    ''' cleared first so that no row is left highlighted.
    ''' </summary>
    Private Sub MarcarChek(value As Object)
        DgvListaDoc.ClearSelection()
        For Each fila As DataGridViewRow In DgvListaDoc.Rows
            fila.Cells(chek.Name).Value = value
        Next
    End Sub

    ''' <summary>
    ''' If the receipt entry form is open, the user is asked to close it and the click ends there
    ''' either way. Otherwise a cash-closing form with Tag 0 is brought back to the front, and
    ''' failing that the cash entry form is opened with Tag 0.
    ''' </summary>
    Private Sub ButtonItem65_Click(sender As Object, e As EventArgs) Handles BtnItemPosCierre.Click
        For Each frmr As Form In Application.OpenForms
            If frmr.Name = FrmIngresoBoleta.Name Then
                If PreguntaSimple_Msgbox("¿Pantalla de Ingreso abierto, desea Cerrar?",
                               "Confirmación",
                               MessageBoxIcon.Exclamation) <> vbYes Then Exit Sub
                frmr.Close()
                Exit Sub
            End If
        Next

        For Each Frm As Form In Application.OpenForms
            If Frm.Name = FrmCerrarCaja.Name Then
                ' Only a cash-closing form whose Tag is 0 is reused; any other open cash-closing
                ' form lets the code go on to open the cash entry form.
                If Frm.Tag = 0 Then
                    Frm.Show()
                    Frm.Activate()
                    Exit Sub
                End If
            End If
        Next

        FrmIgresoefectivo.Tag = 0
        FrmIgresoefectivo.Show()
        FrmIgresoefectivo.Activate()
    End Sub

    Private Sub ButtonItem28_Click(sender As Object, e As EventArgs) Handles BtnItemPosMovCaja.Click
        ' Tag is set to 0 before the form is shown, the same way the cash entry form is opened
        ' above.
        FrmMovimientosCaja.Tag = 0
        FrmMovimientosCaja.Show()
        FrmMovimientosCaja.Activate()
    End Sub


End Class
