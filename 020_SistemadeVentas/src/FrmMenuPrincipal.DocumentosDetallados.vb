' Runs the detailed guides and detailed documents reports on the main menu form.
' Carga_Guias_Detalladas resets the guide filters and fills their combos through CargarCombosGD
' before it filters. Filtrar_Documentos_Detallados turns the document filter controls into a
' string dictionary and passes it to unEncabezado.Lista_Documentos_Detallados. It then binds the
' first returned table to DgvDocDetallado and runs three steps in a fixed order: fill null
' margins, format the grid, then total it. While a reload runs, the grid's Tag is cleared, and it
' is set back to 1 at the end.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports SIMPLE_API
Imports Stimulsoft.Report
Imports Newtonsoft.Json
Imports PosTbkCs
Imports Sistema_de_Ventas.Comunes
Imports CrystalDecisions.CrystalReports.Engine
Imports Impresion.Comunes
Imports ClosedXML.Excel
Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

    ''' <summary>
    ''' Each of the three combos has its own Try block, so a failed query for one still lets the
    ''' others load. Errors are logged and not rethrown. Each query adds an extra row with value 0
    ''' ahead of the real rows, to stand for the whole set.
    ''' </summary>
    Private Sub CargarCombosGD()
        Try
            ' UNION, unlike UNION ALL, drops exact duplicate rows. The ORDER BY sorts the whole
            ' combined result by name, so the extra row is placed by that sort like any other row.
            Dim SQL As String = "SELECT 0 as codsuc, '(TODAS)' AS nomsuc"
            SQL += " UNION SELECT codsuc, nomsuc FROM PriSucursales ORDER BY nomsuc"
            Using oConSIP As New SqlConnection(StrCon)
                oConSIP.Open()
                Dim da = New SqlDataAdapter(SQL, oConSIP)
                Dim dt = New DataTable
                da.Fill(dt)
                ' DataSource is set before DisplayMember and ValueMember, so SelectedValue returns
                ' codsuc and the combo shows nomsuc.
                With CmbGDSucursal
                    .DataSource = dt
                    .DisplayMember = "nomsuc"
                    .ValueMember = "codsuc"
                End With
            End Using
        Catch ex As Exception
            Log(dirdellog, String.Format("ERROR – '{0}'", "al cargar CmbGDSucursal " + ex.Message), Name + " " + ex.StackTrace.ToString, True, MessageBoxIcon.Exclamation, "Alerta", False)
        End Try

        Try
            Dim SQL As String = " SELECT 0 as [idUniNeg], 'TODOS' AS [descripcion] "
            ' Only active business units are listed. Rows are ordered by id, so the entry with
            ' code 0 comes first.
            SQL += " UNION SELECT [idUniNeg], [descripcion] FROM [conUnidadNegocio] WHERE activo = 1 ORDER BY [idUniNeg]"
            Using oConSIP As New SqlConnection(StrCon)
                oConSIP.Open()
                Dim da As New SqlDataAdapter(SQL, oConSIP)
                Dim dt = New DataTable
                da.Fill(dt)
                With CmbUninegGD
                    .DataSource = dt
                    .DisplayMember = "descripcion"
                    .ValueMember = "idUniNeg"
                End With
            End Using
        Catch ex As Exception
            Log(dirdellog, String.Format("ERROR – '{0}'", "al cargar CmbUninegGD " + ex.Message), Name + " " + ex.StackTrace.ToString, True, MessageBoxIcon.Exclamation, "Alerta", False)
        End Try

        Try
            Dim SQL As String = " SELECT 0 as [codigo], '(TODOS)' AS [descripcion] "
            SQL += " UNION SELECT [codigo], [descripcion] FROM [conitem] ORDER BY [descripcion]"
            Using oConSIP As New SqlConnection(StrCon)
                oConSIP.Open()
                Dim da As New SqlDataAdapter(SQL, oConSIP)
                Dim dt = New DataTable
                da.Fill(dt)
                With CmbItemGD
                    .DataSource = dt
                    .DisplayMember = "descripcion"
                    .ValueMember = "codigo"
                End With
            End Using
        Catch ex As Exception
            Log(dirdellog, String.Format("ERROR – '{0}'", "al cargar CmbItemGD " + ex.Message), Name + " " + ex.StackTrace.ToString, True, MessageBoxIcon.Exclamation, "Alerta", False)
        End Try
    End Sub

    ''' <summary>
    ''' If the tab is already open, it is only brought to the front, and its current filters and
    ''' results are kept. Otherwise the filters are reset to their defaults and a fresh search runs.
    ''' </summary>
    Private Sub Carga_Guias_Detalladas()
        If SPIGuiasDetalladas.Visible = True Then
            SuperTabControl1.SelectedTab = SPIGuiasDetalladas
        Else
            'Seteamos en Nothing para que no entre al evento
            DgvGuiaDetallada.Tag = Nothing
            ' The combos must be filled before CmbItemGD.SelectedIndex is set below, because that
            ' index refers to the newly bound rows.
            CargarCombosGD()
            ChkGDMesActual.Checked = True
            DtpFechaInicioGD.Value = Now
            DtpFechaTerminoGD.Value = Now
            TxbRutCteGD.Value = 0
            ' If the item query failed, the combo has no items, and setting SelectedIndex to 0 on
            ' an empty combo would throw.
            If CmbItemGD.Items.Count > 0 Then
                CmbItemGD.SelectedIndex = 0
            End If
            ' Turning the range option off means the two date pickers set to Now above are only
            ' defaults. The current-month option checked earlier decides the period.
            ChkPorRangoGD.Checked = False
            SPIGuiasDetalladas.Text = "Guías Detalladas"
            Filtrar_Guias_Detalladas()
        End If
    End Sub

    Private Sub BtnGuiasDetallada_Click(sender As Object, e As EventArgs) Handles BtnGuiasDetallada.Click
        Carga_Guias_Detalladas()
    End Sub

    ''' <summary>
    ''' Runs the search again with whatever filters are on screen, without resetting them.
    ''' </summary>
    Private Sub BtnFiltrarGD_Click(sender As Object, e As EventArgs) Handles BtnFiltrarGD.Click
        Filtrar_Guias_Detalladas()
    End Sub

    ''' <summary>
    ''' Builds the filter set, fetches the rows and binds them. It then formats the grid and totals
    ''' it, in that order: formatting turns off the new-row placeholder that the row count relies
    ''' on, and the totals read the bound grid rows.
    ''' </summary>
    Private Sub Filtrar_Documentos_Detallados()
        'Seteamos en Nothing para que no entre al evento
        DgvDocDetallado.Tag = Nothing
        'Rescatar fechas segun opcion seleccionada
        Dim FecIni As Date
        Dim FecFin As Date
        Dim Documentos As New Dictionary(Of String, String)
        ' An explicit range takes priority over every period checkbox.
        If ChkPorRengoDocDet.Checked Then
            FecIni = DtpFecIniDocDet.Value
            FecFin = DtpFecFinDocDet.Value
        Else
            ' Select Case True takes the first checked box in this order, so if several are
            ' checked, the earliest listed wins. If none is checked, the search covers today.
            Select Case True
                Case ChkMesActDocDet.Checked
                    FecIni = DateSerial(Year(Now), Month(Now), 1)
                    ' In DateSerial, day 0 means the last day of the previous month, so month+1
                    ' with day 0 is the last day of the current month. In a leap-year February
                    ' this gives the 29th. In December, month 13 rolls over into January of the
                    ' next year and day 0 comes back to 31 December.
                    FecFin = DateSerial(Year(Now), Month(Now) + 1, 0)
                Case ChkMesAntDocDet.Checked
                    ' DateAdd moves back one calendar month and also crosses years, so January
                    ' gives December of the previous year. Only its year and month are used
                    ' afterwards, so day clamping has no effect.
                    Dim MesAnt = DateAdd("m", -1, Now)
                    FecIni = DateSerial(Year(MesAnt), Month(MesAnt), 1)
                    FecFin = DateSerial(Year(MesAnt), Month(MesAnt) + 1, 0)
                Case ChkHoyDocDet.Checked
                    ' Now carries a time of day, but only the date part is sent, because both
                    ' values are formatted as yyyy-MM-dd.
                    FecIni = Now
                    FecFin = Now
                Case ChkAnioActDocDet.Checked
                    FecIni = DateSerial(Year(Now), 1, 1)
                    FecFin = DateSerial(Year(Now), 12, 31)
                Case ChkAnioAntDocDet.Checked
                    FecIni = DateSerial(Year(Now) - 1, 1, 1)
                    FecFin = DateSerial(Year(Now) - 1, 12, 31)
                Case Else
                    FecIni = Now
                    FecFin = Now
            End Select
        End If
        ' The dictionary holds strings, so each value here is converted to text; for example, 10
        ' is stored as "10".
        Documentos("GruDoc") = 10
        ' When a combo has no selection, 0 is sent in place of a value.
        Documentos("codsii") = IIf(IsNothing(CmbTipoDocDet.SelectedValue), 0, CmbTipoDocDet.SelectedValue)
        Documentos("FecIni") = FecIni.ToString("yyyy-MM-dd")
        Documentos("FecFin") = FecFin.ToString("yyyy-MM-dd")
        Documentos("Rut") = TxbRutDocDeta.Value
        Documentos("codloc") = IIf(IsNothing(CmbSucDocDet.SelectedValue), 0, CmbSucDocDet.SelectedValue)
        ' An empty document number becomes 0. Any other text is passed on as typed, with no
        ' numeric check here.
        Documentos("numdoc") = IIf(TxbNumDocDet.Text = "", 0, TxbNumDocDet.Text)
        Documentos("unineg") = IIf(IsNothing(CmbUniNegDocDet.SelectedValue), 0, CmbUniNegDocDet.SelectedValue)
        Documentos("item") = IIf(IsNothing(CmbItemDocDet.SelectedValue), 0, CmbItemDocDet.SelectedValue)

        LabelX190.Text = "Cargando Datos Espere un Momento..."
        DgvDocDetallado.DataSource = Nothing
        ' Clearing the columns drops the previous result's columns and their formatting; binding
        ' the new table then generates columns again from its schema.
        DgvDocDetallado.Columns.Clear()

        ' The result is treated as a DataSet, and only its first table is used.
        Dim Lista = unEncabezado.Lista_Documentos_Detallados(Documentos)
        ' The results tab is made visible even when no table comes back, but it is only selected
        ' when there is data.
        STIDoctoDetallado.Visible = True
        If Lista.Tables.Count > 0 Then
            ' Nulls are replaced before binding, so the Margen % column shows 0 rather than a
            ' blank cell.
            RellenaMargenPorcNulo(Lista.Tables(0))

            DgvDocDetallado.DataSource = Lista.Tables(0)
            SuperTabControl1.SelectedTab = STIDoctoDetallado

            'Formatear Grilla
            FormatGridDocDetallado()

            'CalculaMargenes
            CalculaTotalesDocDet()

            ' AllowUserToAddRows was turned off during formatting, so RowCount counts data rows
            ' only.
            LabelX190.Text = Format(DgvDocDetallado.RowCount, "N0") + " Resultados"
        Else
            LabelX190.Text = ""
        End If
        'Seteamos en 1 para que entre al evento
        DgvDocDetallado.Tag = 1
    End Sub

    ''' <summary>
    ''' Changes the table in place. It does nothing when the table is Nothing or has no margenPorc
    ''' column. Each row it changes moves from Unchanged to Modified.
    ''' </summary>
    Private Sub RellenaMargenPorcNulo(tabla As DataTable)
        If IsNothing(tabla) OrElse Not tabla.Columns.Contains("margenPorc") Then Return

        For Each fila As DataRow In tabla.Rows
            If IsDBNull(fila("margenPorc")) Then
                fila("margenPorc") = 0
            End If
        Next
    End Sub

    ''' <summary>
    ''' Every column is hidden first, and then only the listed ones are set up and shown. Any other
    ''' returned column, such as estado, stays hidden but can still be read in code.
    ''' </summary>
    Private Sub FormatGridDocDetallado()
        With DgvDocDetallado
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

        For Each Col As DataGridViewColumn In DgvDocDetallado.Columns
            Col.Visible = False
        Next

        With DgvDocDetallado.Columns("alias_doc")
            .HeaderText = "Documento"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Width = 85
            .Visible = True
            .DisplayIndex = 0
        End With

        With DgvDocDetallado.Columns("numinv")
            .HeaderText = "N° Docto"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Width = 80
            .Visible = True
            .DisplayIndex = 1
        End With

        With DgvDocDetallado.Columns("periodo")
            .HeaderText = "Periodo"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Width = 50
            .Visible = True
            .DisplayIndex = 2
        End With

        With DgvDocDetallado.Columns("mes")
            .HeaderText = "Mes"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Width = 40
            .Visible = True
            .DisplayIndex = 3
        End With

        With DgvDocDetallado.Columns("fecdoc")
            .HeaderText = "Fecha"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' The slashes are quoted so they print as literal '/' whatever the culture's date
            ' separator is.
            .DefaultCellStyle.Format = "dd'/'MM'/'yyyy"
            .Width = 75
            .Visible = True
            .DisplayIndex = 4
        End With

        With DgvDocDetallado.Columns("Desdocsii")
            .HeaderText = "Tipo SII"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Width = 130
            ' Tipo SII is set up and given a display position but left hidden, so the user cannot
            ' show it without a code change.
            .Visible = False
            .DisplayIndex = 5
        End With

        With DgvDocDetallado.Columns("numlin")
            .HeaderText = "N° Línea"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Width = 80
            .Visible = True
            .DisplayIndex = 6
        End With

        With DgvDocDetallado.Columns("rutcliente")
            .HeaderText = "Rut Cliente"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Width = 90
            .Visible = True
            .DisplayIndex = 7
        End With

        With DgvDocDetallado.Columns("nomcte")
            .HeaderText = "Nombre Cliente"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Width = 120
            .Visible = True
            .DisplayIndex = 8
        End With

        With DgvDocDetallado.Columns("uniDesc")
            .HeaderText = "U. Negocios"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .Width = 100
            .DisplayIndex = 9
        End With

        With DgvDocDetallado.Columns("itemDesc")
            .HeaderText = "Item"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .Width = 100
            .DisplayIndex = 10
        End With

        With DgvDocDetallado.Columns("codfam")
            .HeaderText = "Cod. Fam"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .Width = 80
            .DisplayIndex = 11
        End With

        With DgvDocDetallado.Columns("nomfam")
            .HeaderText = "Familia"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .Width = 100
            .DisplayIndex = 12
        End With

        With DgvDocDetallado.Columns("codsub")
            .HeaderText = "Cod. Sub Fam"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .Width = 80
            .DisplayIndex = 13
        End With

        With DgvDocDetallado.Columns("nomsub")
            .HeaderText = "Sub Familia"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .Width = 100
            .DisplayIndex = 14
        End With

        With DgvDocDetallado.Columns("codart")
            .HeaderText = "Cod. Art"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .Width = 80
            .DisplayIndex = 15
        End With

        With DgvDocDetallado.Columns("codbus")
            .HeaderText = "Cod. Busqueda"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .Width = 100
            .DisplayIndex = 16
        End With

        With DgvDocDetallado.Columns("codalt")
            .HeaderText = "Cod. Alternativo"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .Width = 80
            .DisplayIndex = 17
        End With

        With DgvDocDetallado.Columns("nomart")
            .HeaderText = "Descripción"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .Width = 250
            .DisplayIndex = 18
        End With

        With DgvDocDetallado.Columns("codbod")
            .HeaderText = "Cod. Bod"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .Width = 65
            .DisplayIndex = 19
        End With

        With DgvDocDetallado.Columns("nombod")
            .HeaderText = "Bodega"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .Width = 120
            .DisplayIndex = 20
        End With

        With DgvDocDetallado.Columns("stockGral")
            .HeaderText = "Stock"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .Width = 100
            .DisplayIndex = 21
        End With

        With DgvDocDetallado.Columns("np")
            .HeaderText = "NP"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .Width = 65
            .DisplayIndex = 22
        End With

        With DgvDocDetallado.Columns("cantidad")
            .HeaderText = "Cantidad"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "N2"
            ' DisplayedCells sizes the column to the content of the rows currently on screen,
            ' rather than to a fixed width like the columns above.
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Visible = True
            .DisplayIndex = 23
        End With

        With DgvDocDetallado.Columns("preuni")
            .HeaderText = "Precio Unit."
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "N0"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Visible = True
            .DisplayIndex = 24
        End With

        With DgvDocDetallado.Columns("preuniBruto")
            .HeaderText = "Precio Bruto"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "N0"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            ' Precio Bruto is formatted like the other amounts but left hidden.
            .Visible = False
            .DisplayIndex = 25
        End With

        With DgvDocDetallado.Columns("costo")
            .HeaderText = "Costo"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "N0"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Visible = True
            .DisplayIndex = 26
        End With

        With DgvDocDetallado.Columns("pretot")
            .HeaderText = "Total"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "N0"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Visible = True
            .DisplayIndex = 27
        End With

        With DgvDocDetallado.Columns("margenPesos")
            .HeaderText = "Margen $"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "N2"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Visible = True
            .DisplayIndex = 28
        End With

        With DgvDocDetallado.Columns("margenPorc")
            .HeaderText = "Margen %"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Format = "N2"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Visible = True
            .DisplayIndex = 29
        End With

        ' Rows whose estado is 9 are drawn in red; rows with a null estado are skipped before the
        ' comparison. The colour is set on each row's style, so a reload rebuilds the rows without
        ' it.
        For Each Fila As DataGridViewRow In DgvDocDetallado.Rows
            If Not IsDBNull(Fila.Cells("estado").Value) Then
                If Fila.Cells("estado").Value = 9 Then
                    Fila.DefaultCellStyle.ForeColor = Color.Red
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Adds up pretot over the rows that have a document number, and shows the sum with 2 decimals
    ''' when PermitirDecimales is on, otherwise with 0. Rows without a numinv value are left out
    ''' even if they have a pretot; rows shown in red are included.
    ''' </summary>
    Private Sub CalculaTotalesDocDet()
        Dim Decimales = 0
        If ParametrosVen.PermitirDecimales Then Decimales = 2
        Dim Total As Double = 0
        For Each Fila As DataGridViewRow In DgvDocDetallado.Rows
            ' Both checks are needed, because a cell can hold DBNull from the table or have no
            ' value at all.
            If Not IsDBNull(Fila.Cells("numinv").Value) AndAlso Not IsNothing(Fila.Cells("numinv").Value) Then
                If Not IsDBNull(Fila.Cells("pretot").Value) Then
                    Total += Convert.ToDouble(Fila.Cells("pretot").Value)
                End If
            End If
        Next
        ' FormatNumber rounds to the chosen number of decimals and adds group separators. For
        ' example, pretot values 1000.4 and 2000.3 give 3000.7, which shows as 3,001 with 0
        ' decimals and 3,000.70 with 2, in a culture that uses commas for grouping.
        TextBox31.Text = FormatNumber(Total, Decimales)
    End Sub

End Class
