' Configures how the contracts grid is shown for each numeric "tipo" in a filter dictionary, and
' sends changes in the contract filter controls to Filtrar_Contratos. It also prepares the
' unbilled-contracts tab. The contract buttons call CargaContratos with codes 1 to 3. The unbilled
' button fills its combo boxes once and then filters. CargaSFCombos binds the business units from
' SQL Server and then calls CargaSFComboDia, which builds the day list for the selected month and
' year. That day list is rebuilt whenever the month changes or the year box loses focus. Most
' filter handlers share the saltarfiltrocontrato flag; while it is True, their events do nothing.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Imports Impresion.Base
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports CrystalDecisions
Imports ClosedXML.Excel
Imports ObleVo
Imports System.Text.RegularExpressions
Imports Newtonsoft.Json
Imports System.Data.OleDb
Imports System.ServiceModel.Channels
Imports System.Web.UI.WebControls.WebControl
Imports System.Web.UI.WebControls
Imports System.Web.UI.Design
Imports System.Web.UI
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports PrixusUtiles
Imports SIMPLE_API
Imports ExternalClass
Imports CifraSol
Imports PrixusOfflineDte

Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

#Region "Contratos"

    ''' <summary>
    ''' The filter must contain a "tipo" key holding a numeric value, because it is compared with
    ''' integers through late-bound conversion. Every column named below must exist in the grid's
    ''' data. A name that is not found returns Nothing, and setting its properties then throws.
    ''' </summary>
    Private Sub FormatoGrillaContratos(ByVal filtro As Dictionary(Of String, String))
        '------------------------------
        '--  FORMATO GRILLA PRINCIPAL --
        '------------------------------
        ' -- Propiedades
        With DgvListaContratos
            .AllowUserToAddRows = False
            .ColumnHeadersVisible = True
            .AllowUserToOrderColumns = True
            .AllowUserToResizeRows = False
            .ScrollBars = ScrollBars.Both
            .BorderStyle = System.Windows.Forms.BorderStyle.None
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            .DisplayedRowCount(True)
            .Font = New Font("Tahoma", 8)
            .MultiSelect = False
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .BackgroundColor = Color.White
        End With
        ' -- no visible
        Dim colum As DataGridViewColumn
        ' All columns are hidden first, so only the columns configured below are visible. Any
        ' extra column in the data source stays hidden.
        For Each colum In DgvListaContratos.Columns
            colum.Visible = False
        Next
        ' -- visible
        With DgvListaContratos.Columns("numdoc")
            .Width = 60
            .HeaderText = "N°  Contrato "
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Visible = True
            .DisplayIndex = 1
        End With
        With DgvListaContratos.Columns("fecha_ingreso")
            .Width = 65
            .HeaderText = "Fecha"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 2
            ' The quoted slashes make a literal "/" appear whatever the current culture's date
            ' separator is, e.g. 05/03/2024 instead of 05-03-2024.
            .DefaultCellStyle.Format = "dd'/'MM'/'yyyy"
        End With
        With DgvListaContratos.Columns("fecha_validez")
            .Width = 65
            .HeaderText = "Fecha Vigencia"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 3
            .DefaultCellStyle.Format = "dd'/'MM'/'yyyy"
        End With
        With DgvListaContratos.Columns("fecha_termino")
            .Width = 65
            .HeaderText = "Fecha Termino"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 4
        End With
        With DgvListaContratos.Columns("RutCliente")
            .Width = 70
            .HeaderText = "Rut Cliente"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 5
        End With
        With DgvListaContratos.Columns("nomcte")
            .Width = 80
            .HeaderText = "Nombre Cliente"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 6
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With
        With DgvListaContratos.Columns("tipocontratodesc")
            .Width = 70
            .HeaderText = "T.Contrato"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            ' This also claims display position 1, which numdoc took earlier. The DataGridView
            ' moves this column into that slot and shifts the others, so the order of these blocks
            ' affects the final layout.
            .DisplayIndex = 1
        End With
        With DgvListaContratos.Columns("comentarios")
            .Width = 40
            ' Tipo 4 shows this column as a gloss, while every other tipo labels it as the
            ' emission month. The data itself is not changed.
            If filtro("tipo") = 4 Then
                .HeaderText = "Glosa"
            Else
                .HeaderText = "Mes Emisión"
            End If
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 8
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With
        With DgvListaContratos.Columns("unineg")
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .MinimumWidth = 100
            .HeaderText = "U. Negocio"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 7
        End With
        With DgvListaContratos.Columns("nommon")
            .Width = 50
            .HeaderText = "Moneda"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 9
        End With
        With DgvListaContratos.Columns("tasa")
            .Width = 60
            .HeaderText = "Paridad"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 10
            .DefaultCellStyle.Format = "N2"
        End With
        With DgvListaContratos.Columns("diaemision")
            .Width = 50
            .HeaderText = "Día Emisión"
            .ReadOnly = True
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Visible = True
            .DisplayIndex = 11
        End With
        ' For tipo 3 the quantity column is configured again further down with DisplayIndex 21.
        ' That later assignment decides where it finally appears.
        If filtro("tipo") = 3 Then

            With DgvListaContratos.Columns("cantidad")
                .Width = 100
                .HeaderText = "cantidad"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Visible = True
                .DisplayIndex = 12
                .DefaultCellStyle.Format = "N2"
            End With
        End If
        If filtro("tipo") = 1 Then
            With DgvListaContratos.Columns("Total_Lineas")
                .Width = 30
                .HeaderText = "N° Items"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Visible = True
                .DisplayIndex = 13
            End With
        End If
        ' Grupo takes position 7, the same slot as unineg, so for tipos 2 and 3 it is placed there
        ' and unineg shifts right.
        If filtro("tipo") = 2 OrElse filtro("tipo") = 3 Then
            With DgvListaContratos.Columns("grupo")
                .Width = 35
                .HeaderText = "Grupo"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Visible = True
                .DisplayIndex = 7
            End With

        End If
        ' The negated condition is True when tipo is 2 or 3, and the OrElse adds 4. For example,
        ' tipo 3 gives Not(False) = True and shows the column, while tipo 1 gives Not(True) =
        ' False, and 1 <> 4, so it stays hidden.
        If Not (filtro("tipo") <> 2 AndAlso filtro("tipo") <> 3) OrElse filtro("tipo") = 4 Then

            With DgvListaContratos.Columns("tipodocumento")
                .Width = 40
                .HeaderText = "T.Documento"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Visible = True
                .DisplayIndex = 15
            End With
        End If
        ' Only tipo 4 rows carry the issued receipt or invoice number and its date, so only that
        ' view shows them.
        If filtro("tipo") = 4 Then

            With DgvListaContratos.Columns("numinv")
                .Width = 70
                .HeaderText = "N° Bol/Fac"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Visible = True
                .DisplayIndex = 16
            End With
            With DgvListaContratos.Columns("fecdoc")
                .Width = 65
                .HeaderText = "Fec. Bol/Fac"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Visible = True
                .DisplayIndex = 17
            End With
        End If
        ' In the tipo 4 view the amount format follows ParametrosVen.PermitirDecimales. For
        ' example, 1234.5 shows as 1,234.50 with N2 or as 1,235 with N0, using the current
        ' culture's separators.
        If filtro("tipo") = 4 Then
            With DgvListaContratos.Columns("exento")
                .Visible = True
                .ReadOnly = True
                .HeaderText = "Exento"
                .Width = 75
                .DisplayIndex = 18
                If ParametrosVen.PermitirDecimales Then
                    .DefaultCellStyle.Format = "N2"
                Else
                    .DefaultCellStyle.Format = "N0"
                End If
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            With DgvListaContratos.Columns("neto")
                .Visible = True
                .ReadOnly = True
                .HeaderText = "Neto"
                .Width = 75
                .DisplayIndex = 19
                If ParametrosVen.PermitirDecimales Then
                    .DefaultCellStyle.Format = "N2"
                Else
                    .DefaultCellStyle.Format = "N0"
                End If
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            With DgvListaContratos.Columns("iva")
                .Visible = True
                .ReadOnly = True
                .HeaderText = "Iva"
                .Width = 70
                .DisplayIndex = 20
                If ParametrosVen.PermitirDecimales Then
                    .DefaultCellStyle.Format = "N2"
                Else
                    .DefaultCellStyle.Format = "N0"
                End If
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            With DgvListaContratos.Columns("Total")
                .Visible = True
                .ReadOnly = True
                .HeaderText = "Total"
                .Width = 80
                .DisplayIndex = 21
                If ParametrosVen.PermitirDecimales Then
                    .DefaultCellStyle.Format = "N2"
                Else
                    .DefaultCellStyle.Format = "N0"
                End If
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
        End If
        ' Tipos 1 and 2 use the same four amount columns and positions as tipo 4, but always with
        ' two decimals regardless of PermitirDecimales.
        If filtro("tipo") = 1 Or filtro("tipo") = 2 Then
            With DgvListaContratos.Columns("exento")
                .Visible = True
                .ReadOnly = True
                .HeaderText = "Exento"
                .Width = 75
                .DisplayIndex = 18
                .DefaultCellStyle.Format = "N2"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            With DgvListaContratos.Columns("neto")
                .Visible = True
                .ReadOnly = True
                .HeaderText = "Neto"
                .Width = 75
                .DisplayIndex = 19
                .DefaultCellStyle.Format = "N2"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            With DgvListaContratos.Columns("iva")
                .Visible = True
                .ReadOnly = True
                .HeaderText = "Iva"
                .Width = 70
                .DisplayIndex = 20
                .DefaultCellStyle.Format = "N2"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            With DgvListaContratos.Columns("Total")
                .Visible = True
                .ReadOnly = True
                .HeaderText = "Total"
                .Width = 80
                .DisplayIndex = 21
                .DefaultCellStyle.Format = "N2"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With

        End If
        ' Tipo 3 adds unit price and line total after the quantity. Quantity is set to position
        ' 21, which is also used by Total in other tipos. Total stays hidden here, so there is no
        ' overlap.
        If filtro("tipo") = 3 Then
            With DgvListaContratos.Columns("cantidad")
                .Width = 100
                .HeaderText = "cantidad"
                .ReadOnly = True
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                .Visible = True
                .DisplayIndex = 21
            End With
            With DgvListaContratos.Columns("Precio")
                .Visible = True
                .ReadOnly = True
                .HeaderText = "Precio"
                .Width = 80
                .DisplayIndex = 22
                .DefaultCellStyle.Format = "N2"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
            With DgvListaContratos.Columns("PrecioTotal")
                .Visible = True
                .ReadOnly = True
                .HeaderText = "Precio Total"
                .Width = 80
                .DisplayIndex = 23
                .DefaultCellStyle.Format = "N2"
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
        End If

    End Sub
    Private Sub CheckBoxContratoActual_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxContratoActual.CheckedChanged
        ' While saltarfiltrocontrato is True, the change is ignored and the contract list is not
        ' requeried.
        If saltarfiltrocontrato = True Then
            Exit Sub
        End If

        ' Only the box that becomes checked runs the filter. A box that is being cleared does not,
        ' so one switch causes a single query.
        If sender.checked Then
            Filtrar_Contratos()
        End If
    End Sub
    Private Sub CheckBoxContratoResumen_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxContratoResumen.CheckedChanged
        If saltarfiltrocontrato = True Then
            Exit Sub
        End If

        If sender.checked Then
            Filtrar_Contratos()
        End If
    End Sub
    Private Sub CheckBoxContratoTodo_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxContratoTodo.CheckedChanged
        If saltarfiltrocontrato = True Then
            Exit Sub
        End If

        If sender.checked Then
            Filtrar_Contratos()
        End If
    End Sub
    Private Sub CheckBoxContratoVencido_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxContratoVencido.CheckedChanged
        If saltarfiltrocontrato = True Then
            Exit Sub
        End If

        If sender.checked Then
            Filtrar_Contratos()
        End If
    End Sub
    Private Sub CheckBoxContratoVigente_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxContratoVigente.CheckedChanged
        If saltarfiltrocontrato = True Then
            Exit Sub
        End If

        If sender.checked Then
            Filtrar_Contratos()
        End If
    End Sub
    Private Sub CheckBoxContratoTodas_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxContratoTodas.CheckedChanged
        If saltarfiltrocontrato = True Then
            Exit Sub
        End If

        If sender.checked Then
            Filtrar_Contratos()
        End If
    End Sub
    Private Sub CheckBoxContratoHoy_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxContratoHoy.CheckedChanged
        If saltarfiltrocontrato = True Then
            Exit Sub
        End If

        If sender.checked Then
            Filtrar_Contratos()
        End If
    End Sub
    Private Sub CheckBoxContratoMesAnterior_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxContratoMesAnterior.CheckedChanged
        If saltarfiltrocontrato = True Then
            Exit Sub
        End If

        If sender.checked Then
            Filtrar_Contratos()
        End If
    End Sub
    ''' <summary>
    ''' Unlike the check boxes, any change of selection here refilters, because a combo box has no
    ''' unchecked state.
    ''' </summary>
    Private Sub cmbHabilitados_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbHabilitados.SelectedIndexChanged
        If saltarfiltrocontrato = True Then
            Exit Sub
        End If

        Filtrar_Contratos()
    End Sub
    Private Sub CheckBoxContratoRango_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxContratoRango.CheckedChanged
        If saltarfiltrocontrato = True Then
            Exit Sub
        End If

        If sender.checked Then
            Filtrar_Contratos()
        End If
    End Sub
    ''' <summary>
    ''' Despite its name, this handler listens to CmbUsuariosContrato. It refilters only when
    ''' SelectedValue is numeric. This skips moments such as data binding, when SelectedValue can
    ''' still be a row object rather than an id.
    ''' </summary>
    Private Sub cmbUnineg_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbUsuariosContrato.SelectedIndexChanged
        If saltarfiltrocontrato = True Then
            Exit Sub
        End If

        If IsNumeric(CmbUsuariosContrato.SelectedValue) Then
            Filtrar_Contratos()
        End If
    End Sub
    ''' <summary>
    ''' This handler is attached to cmbUnineg and does not check saltarfiltrocontrato. Changes made
    ''' to it while that flag is set still run Filtrar_Contratos.
    ''' </summary>
    Private Sub ComboBoxContratoUsuario_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbUnineg.SelectedIndexChanged
        Filtrar_Contratos()
    End Sub

#End Region


#Region "Sin facturar"


    ''' <summary>
    ''' This uses the default instance of FrmRegistroBoletas. WindowState is set to Normal so that a
    ''' minimized form is restored before Show brings it forward.
    ''' </summary>
    Private Sub btnRegistrarBoletasPorDia_Click(sender As Object, e As EventArgs) Handles BtnRegistroBoleta.Click
        FrmRegistroBoletas.Activate()
        FrmRegistroBoletas.WindowState = FormWindowState.Normal
        FrmRegistroBoletas.Show()
    End Sub

    ''' <summary>
    ''' Only this button makes the contracts tab visible. The other two buttons just reload with
    ''' their own code and rely on the tab being shown already.
    ''' </summary>
    Private Sub BtnContratosEmitidos_Click(sender As Object, e As EventArgs) Handles BtnContratosEmitidos.Click
        SuperTabItemContratos.Visible = True
        CargaContratos(1)
    End Sub

    Private Sub BtnContratosPendientes_Click(sender As Object, e As EventArgs) Handles BtnContratosPendientes.Click
        CargaContratos(2)
    End Sub

    Private Sub BtnContratosFacturados_Click(sender As Object, e As EventArgs) Handles BtnContratosFacturados.Click
        CargaContratos(3)
    End Sub

    Private Sub BtnContSinFacturar_Click(sender As Object, e As EventArgs) Handles BtnContSinFacturar.Click

        ' Tab visibility works as a first-time marker. The combos and defaults are set only on the
        ' first click, and later clicks keep the user's choices and just switch tab and refilter.
        If SuperTabItemSinFacturar.Visible = False Then

            SuperTabItemSinFacturar.Visible = True
            ' CargaSFCombos runs before the year and month defaults are assigned. The day list it
            ' builds at the end is then rebuilt by the month change event below.
            CargaSFCombos()

            ' The year is set before the month so that, when the month index changes and
            ' CargaSFComboDia runs, it uses the current year. For example, March gives index 2.
            IntSFAnio.Value = Now.Year
            CmbSFMes.SelectedIndex = Now.Month - 1
            ChkSFTodosClientes.Checked = True
            CmbSFEstadoDeuda.SelectedIndex = 0
            ' ValueMember and DisplayMember are set before DataSource. The BindingSource over the
            ' dictionary exposes each KeyValuePair, so "Key" is the shown text and "Value" is the
            ' contract type code, with 0 meaning all types.
            CmbTipoContratoSF.ValueMember = "Value"
            CmbTipoContratoSF.DisplayMember = "Key"
            Dim dictipos As New Dictionary(Of String, Integer)
            dictipos.Add("TODOS", 0)
            dictipos.Add("1 - MENSUAL", 1)
            dictipos.Add("2 - TRIMESTRAL", 2)
            dictipos.Add("3 - SEMESTRAL", 3)
            dictipos.Add("4 - ANUAL", 4)
            CmbTipoContratoSF.DataSource = New BindingSource(dictipos, Nothing)

        End If

        SuperTabControl1.SelectedTab = SuperTabItemSinFacturar
        ' The unbilled list is refreshed on every click, not just the first one.
        FiltrarContratosSinFacturar()

    End Sub

    Private Sub CargaSFCombos()
        Dim strSql As String = "SELECT 0 AS idUniNeg, 'TODOS' AS descripcion UNION" _
            & " SELECT idUniNeg, descripcion FROM conUnidadNegocio WHERE activo = 1"

        Try

            Using CONEXION As New SqlConnection(StrCon)

                CONEXION.Open()
                Dim adapter As New SqlDataAdapter(strSql, CONEXION)
                Dim dt As New DataTable
                adapter.Fill(dt)
                CmbSFUniNeg.DataSource = dt
                CmbSFUniNeg.DisplayMember = "descripcion"
                CmbSFUniNeg.ValueMember = "idUniNeg"

            End Using

        Catch ex As Exception

            ' If loading fails, the error is only logged, and the day combo is still loaded below.
            Log(dirdellog, $"ERROR – '{ex.Message}'", ex.StackTrace, False, MessageBoxIcon.Exclamation, "Error", False)

        End Try

        CargaSFComboDia()

    End Sub

    Private Sub CargaSFComboDia()
        ' The month comes from the combo's zero-based index, so index 0 is January. If nothing is
        ' selected, the index is -1 and mes becomes 0, which has no matching month column, so the
        ' loop below fails and the error is logged.
        Dim mes As Integer = CmbSFMes.SelectedIndex + 1
        Dim anio As Integer = IntSFAnio.Value
        Dim dias As New Dictionary(Of String, Integer)
        ' The -2 entry is the "all days" option. It is added first, so SelectedIndex 0 below
        ' selects it.
        dias.Add("TODOS", -2)
        Try

            Using CONEXION As New SqlConnection(StrCon)

                CONEXION.Open()

                Dim strSql As String = ""
                ' Two SELECT statements run in one batch, so Fill puts them in the DataSet as two
                ' tables. Tables(0) has the distinct positive contract days, and Tables(1) has the
                ' month flags of contracts whose indefinido flag is 1.
                strSql += " SELECT dia,indefinido FROM cotContrato WHERE (dia > 0) GROUP BY dia,indefinido"
                strSql += " SELECT DISTINCT [dia],indefinido,[mes01],[mes02],[mes03],[mes04],[mes05],[mes06]"
                strSql += "     ,[mes07],[mes08],[mes09],[mes10],[mes11],[mes12]"
                strSql += " FROM cotContrato WHERE indefinido = 1"

                Dim adapter As New SqlDataAdapter(strSql, CONEXION)
                Dim ds As New DataSet
                adapter.Fill(ds)

                For Each row As DataRow In ds.Tables(0).Rows
                    Dim dia As Integer = row(0)
                    ' A day can appear once per indefinido value in the first query. ContainsKey
                    ' keeps one entry per day, because Dictionary.Add would throw on a duplicate
                    ' key.
                    If Not dias.ContainsKey(dia.ToString) Then dias.Add(dia.ToString, dia)
                Next

                For Each row As DataRow In ds.Tables(1).Rows
                    ' The column name is built from the selected month with two digits, e.g. month
                    ' 3 reads column mes03.
                    Dim mesorigen As String = "mes" & mes.ToString("00")
                    Dim esmes As Integer = row(mesorigen)
                    ' When a contract is flagged for the selected month, the month's last day is
                    ' offered as a day. For example, February 2024 adds 29, while February 2023
                    ' adds 28.
                    If esmes = 1 Then

                        ' The selected year is used only when it is positive; otherwise the
                        ' current year decides the month length.
                        Dim dia As Integer = Date.DaysInMonth(If(anio > 0, anio, Now.Year), mes)

                        If Not dias.ContainsKey(dia.ToString) Then dias.Add(dia.ToString, dia)
                    End If
                Next
            End Using

        Catch ex As Exception

            Log(dirdellog, $"ERROR – '{ex.Message}'", ex.StackTrace, False, MessageBoxIcon.Exclamation, "Error", False)

        End Try

        CmbSFDia.DisplayMember = "Key"
        CmbSFDia.ValueMember = "Value"
        CmbSFDia.DataSource = New BindingSource(dias, Nothing)
        CmbSFDia.SelectedIndex = 0

    End Sub

    Private Sub CmbSFMes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbSFMes.SelectedIndexChanged
        CargaSFComboDia()
    End Sub

    ''' <summary>
    ''' The year reloads the day list only when the control loses focus. Typing a new year changes
    ''' the month-end day only after the user leaves the field.
    ''' </summary>
    Private Sub IntSFAnio_Leave(sender As Object, e As EventArgs) Handles IntSFAnio.Leave
        CargaSFComboDia()
    End Sub

#End Region

End Class
