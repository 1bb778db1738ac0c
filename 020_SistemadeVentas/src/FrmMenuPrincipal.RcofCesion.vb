Imports System.Data.SqlClient
Imports System.Drawing.Text
Imports System.IO
Imports System.Net.Mail
Imports System.Runtime.CompilerServices
Imports DevComponents.AdvTree
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar.Schedule
Imports DevComponents.Schedule.Model
Imports GLOBALES
Imports Newtonsoft.Json
Imports PrixusUtiles
Imports PrixusUtiles.Objetos
Imports Sistema_de_Ventas.My.DTE
Imports Stimulsoft.Controls.Win.DotNetBar
Imports Stimulsoft.Report
Imports DevComponents.DotNetBar.SuperGrid
Imports System.Windows.Forms.DataVisualization.Charting
Imports Microsoft.Office.Interop
Imports Soltarix.POSIntegrado
Imports Sistema_de_Ventas.FuncionesImpresion
Imports PrixusControles
Imports WindowsFirewallHelper
Imports ObleVo
Imports ClosedXML.Excel
Imports SIMPLE_API
Imports System.Data.Linq.SqlClient
Imports System.Data.SqlTypes
Imports System.Security.Cryptography
Imports System.Web.Script.Serialization
Imports PosTbkCs
Imports PrixusUtilesCSharp

Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

#Region "Reporte de conciliacion de cajas"
    ''' <summary>
    ''' Fills the RCOF and document-cession grids from stored procedures, serves the stored XML of a
    ''' row, and holds a few handlers that open reports and quotations. FiltrarRcof and
    ''' FiltrarCesion turn either a picker range or one preset into start and end moments, run a
    ''' listing procedure with them and the company RUT, bind the rows and sum the amount columns.
    ''' The cession tab attaches its filter handlers when shown and removes the same ones on close.
    ''' Cell clicks fetch XML bytes into a fixed temp file and open it, or open status dialogs;
    ''' btnCesionGenerar hands the ticked rows to FrmGeneradorCesion.
    ''' </summary>
    Private Sub FiltrarRcof(sender As Object, e As EventArgs)
        ' Only a CheckBoxX turning off is ignored, except the highest-sequence box, whose two
        ' states pick different procedures; a box turning on, a sender of another type, or that
        ' box in either state goes on to query.
        If sender.GetType() = GetType(CheckBoxX) AndAlso CType(sender, CheckBoxX).Name <> chxRcofListarPorSecuenciaMasAlta.Name AndAlso Not CType(sender, CheckBoxX).Checked Then
            Return
        End If

        Dim bd As New BD(ConexionFacturaGlobal)
        Dim dt As New DataTable()
        Dim fecini, fecfin As Date
        ' The pickers' time of day is dropped: the range runs from 00:00:00 on Desde to 23:59:59
        ' on Hasta, both days included.
        If (chxRcofPorRango.Checked) Then
            fecini = New Date(dtpRcofDesde.Value.Year, dtpRcofDesde.Value.Month, dtpRcofDesde.Value.Day, 0, 0, 0)
            fecfin = New Date(dtpRcofHasta.Value.Year, dtpRcofHasta.Value.Month, dtpRcofHasta.Value.Day, 23, 59, 59)
        Else
            ' Select Case True takes the first checked preset in this order; if none is checked
            ' and the range box is off, both bounds keep the default Date value and the query runs
            ' with it.
            Select Case True
                Case chxRcofAyer.Checked
                    fecini = DateSerial(Now.AddDays(-1).Year, Now.AddDays(-1).Month, Now.AddDays(-1).Day)
                    fecfin = fecini.AddDays(1).AddSeconds(-1)
                Case chxRcofHoy.Checked
                    fecini = DateSerial(Year(Now), Month(Now), Now.Day)
                    fecfin = fecini.AddDays(1).AddSeconds(-1)
                ' Start is day 1 at midnight; AddMonths(1) reaches day 1 of the next month and one
                ' second less gives the last day at 23:59:59, so a 30-day month ends on day 30.
                Case chxRcofMesActual.Checked
                    fecini = DateSerial(Now.Year, Now.Month, 1)
                    fecfin = fecini.AddMonths(1).AddSeconds(-1)
                Case chxRcofMesAnterior.Checked
                    ' AddMonths(-1) carries across the year, so when Now is in January the range
                    ' is the whole December of the previous year.
                    fecini = DateSerial(Now.AddMonths(-1).Year, Now.AddMonths(-1).Month, 1)
                    fecfin = fecini.AddMonths(1).AddSeconds(-1)
                Case chxRcofPeriodoActual.Checked
                    fecini = DateSerial(Now.Year, 1, 1)
                    fecfin = New Date(Now.Year, 12, 31, 23, 59, 59)
                Case chxRcofPeriodoAnterior.Checked
                    fecini = DateSerial(Now.Year - 1, 1, 1)
                    fecfin = New Date(Now.Year - 1, 12, 31, 23, 59, 59)
            End Select
        End If

        ' The XML button column is built once and found again by name, so repeated filtering adds
        ' no duplicates; dgvRcofDetalles_CellContentClick looks it up by this same name.
        If Not dgvRcofDetalles.Columns.Contains("dgvRcofDetallesXml") Then
            Dim xmlbtn As New DataGridViewButtonXColumn
            xmlbtn.UseColumnTextForButtonValue = False
            xmlbtn.Image = My.Resources.Resources.DocumentCodeXml24
            xmlbtn.ImageFixedSize = New Size(19, 19)
            xmlbtn.DisplayIndex = 0
            xmlbtn.ColorTable = eButtonColor.OrangeWithBackground
            xmlbtn.Width = 30
            xmlbtn.Name = "dgvRcofDetallesXml"
            xmlbtn.HeaderText = "XML"
            dgvRcofDetalles.Columns.Add(xmlbtn)

        End If

        Dim sql As String = ""
        ' Both procedures get the same four arguments: the bounds as String.Format writes a Date
        ' under the current culture, the status as combo index plus one (the first entry sends 1),
        ' and the table name xmlrcof_ followed by the company RUT.
        If Not chxRcofListarPorSecuenciaMasAlta.Checked Then
            sql = String.Format("EXECUTE spListarRcof '{0}','{1}','{2}','xmlrcof_{3}'", fecini, fecfin, cmbRcofEstadoSii.SelectedIndex + 1, Estructuras.Empresa.mdlEmpresa.Rut)
        Else
            sql = String.Format("EXECUTE spListarRcofConSecuenciaMasAlta '{0}','{1}','{2}','xmlrcof_{3}'", fecini, fecfin, cmbRcofEstadoSii.SelectedIndex + 1, Estructuras.Empresa.mdlEmpresa.Rut)
        End If

        Try
            ' The grid is rebound only after the load succeeds, so a failed query leaves the
            ' earlier rows on screen.
            dt.Load(bd.obtenerDatos(sql, 180))
            bd.Dispose()
            dgvRcofDetalles.DataSource = dt
            ' Each total sums that column over the loaded rows and formats it N0, with group
            ' separators and no decimals: 1234567 shows as 1,234,567 under a culture that groups
            ' with commas.
            txtRcofTotal39.Text = String.Format("{0:N0}", dt.Compute("sum(total39) + 0", String.Empty))
            txtRcofTotal41.Text = String.Format("{0:N0}", dt.Compute("sum(total41) + 0", String.Empty))
            txtRcofTotal61.Text = String.Format("{0:N0}", dt.Compute("sum(total61) + 0", String.Empty))
            lblRcofInfo.Text = dt.Rows.Count.ToString + " resultado(s)."
        Catch ex As Exception
            MsgBox("Esta opción no esta disponible en esta implementación. Por favor contacte al administrador.")
        End Try

    End Sub
    Private Sub dgvRcofDetalles_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvRcofDetalles.CellContentClick
        If e.RowIndex = -1 Then Return

        Dim dgv = TryCast(sender, DataGridView)

        ' The XML column exists only after FiltrarRcof has run once, so clicks before that do
        ' nothing.
        If dgv.Columns("dgvRcofDetallesXml") Is Nothing Then
            Return
        End If

        Dim fecha = dgv.Item(dgvRcofDetallesFechaContable.Name, e.RowIndex).Value.ToString
        Dim secuencia = dgv.Item(dgvRcofDetallesSecuencia.Name, e.RowIndex).Value.ToString

        If e.ColumnIndex = dgv.Columns("dgvRcofDetallesXml").Index Then
            Dim bd As New BD(cnxGlobalProducion)
            Try
                ' The lookup runs on cnxGlobalProducion against xmlrcof_ plus rutempresa, keyed by
                ' the row's fecha text and secuencia number as read above.
                Dim sql = String.Format("SELECT rcof_xml FROM xmlrcof_{0} WHERE fecha_contable = '{1}' AND secuencia_envio = {2}", rutempresa, fecha, secuencia)
                ' TryCast yields Nothing when the result is not a byte array; WriteAllBytes then
                ' throws ArgumentNullException, which ends in the message below.
                Dim arr() As Byte = TryCast(bd.obtenerObjeto(sql), Byte())
                ' The file name is fixed, so each download overwrites the previous one in the temp
                ' folder.
                Dim path As String = System.IO.Path.Combine(System.IO.Path.GetTempPath, "DescargaRcofXml.xml")
                File.WriteAllBytes(path, arr)
                ExecuteCommand(String.Format("start iexplore ""{0}""", path))
            Catch ex As Exception
                MsgBox("Estimado usuario el XML no esta disponible en este momento.")
            End Try
        End If
    End Sub
    ''' <summary>
    ''' FrmGeneradorRcof is the default form instance; Owner is set before the modal ShowDialog, and
    ''' since a dialog is hidden rather than disposed on close, the next click reuses the same
    ''' instance.
    ''' </summary>
    Private Sub btnRcofGenerar_Click(sender As Object, e As EventArgs) Handles btnRcofGenerar.Click
        FrmGeneradorRcof.Owner = Me
        FrmGeneradorRcof.ShowDialog()
    End Sub
#End Region



#Region "Cesión de documento"
    ''' <summary>
    ''' When the tab is already visible it is only selected; the styling and handler wiring below
    ''' run only on the hidden-to-visible step, which keeps each handler attached once.
    ''' </summary>
    Private Sub BtnListarCesion_Click(sender As Object, e As EventArgs) Handles btnListarCesion.Click
        If stiCesion.Visible Then
            SuperTabControl1.SelectedTab = stiCesion
        Else
            stiCesion.Visible = True

            SuperTabControl1.SelectedTab = stiCesion

            Me.dgvCesionDetalles.BackgroundColor = Color.White
            Me.dgvCesionDetalles.AutoGenerateColumns = False
            Me.dgvCesionDetalles.DefaultCellStyle.Font = New Font("Arial", 8)
            Me.dgvCesionDetalles.ColumnHeadersDefaultCellStyle.Font = New Font("Arial", 8)

            Me.dgvCesionDetallesAec.ImageFixedSize = New Size(19, 19)
            Me.dgvCesionDetallesAec.ColorTable = eButtonColor.OrangeWithBackground

            Me.dgvCesionDetallesSii.UseColumnTextForButtonValue = False
            Me.dgvCesionDetallesSii.ColorTable = eButtonColor.OrangeWithBackground
            Me.dgvCesionDetallesSii.Width = 33
            Me.dgvCesionDetallesCsn.UseColumnTextForButtonValue = False
            Me.dgvCesionDetallesCsn.ColorTable = eButtonColor.OrangeWithBackground
            Me.dgvCesionDetallesCsn.Width = 33
            ' The presets, the state combo and the Filtrar button all call FiltrarCesion;
            ' btnCesionCerrar_Click removes exactly this list, so a handler added here must be
            ' removed there too or it would fire twice after reopening.
            AddHandler rbCesionAyer.CheckedChanged, AddressOf FiltrarCesion
            AddHandler rbCesionHoy.CheckedChanged, AddressOf FiltrarCesion
            AddHandler rbCesionMesActual.CheckedChanged, AddressOf FiltrarCesion
            AddHandler rbCesionMesAnterior.CheckedChanged, AddressOf FiltrarCesion
            AddHandler rbCesionPeriodoActual.CheckedChanged, AddressOf FiltrarCesion
            AddHandler rbCesionPeriodoAnterior.CheckedChanged, AddressOf FiltrarCesion

            AddHandler cmbCesionEstado.SelectedIndexChanged, AddressOf FiltrarCesion
            AddHandler btnCesionFiltrar.Click, AddressOf FiltrarCesion

            AddHandler dgvCesionDetallesSii.BeforeCellPaint, AddressOf BtnEstadoSii_BeforeCellPaint
            AddHandler dgvCesionDetallesCsn.BeforeCellPaint, AddressOf BtnEstadoCsn_BeforeCellPaint
            ' Setting index 0 raises the SelectedIndexChanged just wired and so runs the first
            ' query, but only when the index was not already 0; reopening with 0 still selected
            ' keeps the old rows until a filter changes.
            cmbCesionEstado.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Detaches the handlers added in BtnListarCesion_Click, so the next opening can attach them
    ''' again without doubling.
    ''' </summary>
    Private Sub btnCesionCerrar_Click(sender As Object, e As EventArgs) Handles btnCesionCerrar.Click
        stiCesion.Visible = False
        RemoveHandler rbCesionAyer.CheckedChanged, AddressOf FiltrarCesion
        RemoveHandler rbCesionHoy.CheckedChanged, AddressOf FiltrarCesion
        RemoveHandler rbCesionMesActual.CheckedChanged, AddressOf FiltrarCesion
        RemoveHandler rbCesionMesAnterior.CheckedChanged, AddressOf FiltrarCesion
        RemoveHandler rbCesionPeriodoActual.CheckedChanged, AddressOf FiltrarCesion
        RemoveHandler rbCesionPeriodoAnterior.CheckedChanged, AddressOf FiltrarCesion

        RemoveHandler cmbCesionEstado.SelectedIndexChanged, AddressOf FiltrarCesion
        RemoveHandler btnCesionFiltrar.Click, AddressOf FiltrarCesion

        RemoveHandler dgvCesionDetallesSii.BeforeCellPaint, AddressOf BtnEstadoSii_BeforeCellPaint
        RemoveHandler dgvCesionDetallesCsn.BeforeCellPaint, AddressOf BtnEstadoCsn_BeforeCellPaint
    End Sub
    ''' <summary>
    ''' AjustarGrilla runs first so the visible columns and the Generar button match the chosen
    ''' state before the new rows are bound.
    ''' </summary>
    Private Sub FiltrarCesion(sender As Object, e As EventArgs)
        AjustarGrilla()
        Dim bd As New BD(StrCon)
        Dim dt As New DataTable()
        Dim fecini As Date
        Dim fecfin As Date

        If (chCesionPorRango.Checked) Then
            fecini = New Date(dtpCesionDesde.Value.Year, dtpCesionDesde.Value.Month, dtpCesionDesde.Value.Day, 0, 0, 0)
            fecfin = New Date(dtpCesionHasta.Value.Year, dtpCesionHasta.Value.Month, dtpCesionHasta.Value.Day, 23, 59, 59)
        Else
            Select Case True
                Case rbCesionAyer.Checked
                    fecini = DateSerial(Now.AddDays(-1).Year, Now.AddDays(-1).Month, Now.AddDays(-1).Day)
                    fecfin = fecini.AddDays(1).AddSeconds(-1)
                Case rbCesionHoy.Checked
                    fecini = DateSerial(Year(Now), Month(Now), Now.Day)
                    fecfin = fecini.AddDays(1).AddSeconds(-1)
                Case rbCesionMesActual.Checked
                    fecini = DateSerial(Now.Year, Now.Month, 1)
                    fecfin = fecini.AddMonths(1).AddSeconds(-1)
                Case rbCesionMesAnterior.Checked
                    fecini = DateSerial(Now.AddMonths(-1).Year, Now.AddMonths(-1).Month, 1)
                    fecfin = fecini.AddMonths(1).AddSeconds(-1)
                Case rbCesionPeriodoActual.Checked
                    fecini = DateSerial(Now.Year, 1, 1)
                    fecfin = New Date(Now.Year, 12, 31, 23, 59, 59)
                Case rbCesionPeriodoAnterior.Checked
                    fecini = DateSerial(Now.Year - 1, 1, 1)
                    fecfin = New Date(Now.Year - 1, 12, 31, 23, 59, 59)
            End Select
        End If

        Dim sql As String = ""

        ' Index 0 lists documents without cession, 1 those with cession, and any other index all
        ' of them; deudor, SII code and folio are always sent as 0.
        If cmbCesionEstado.SelectedIndex = 0 Then
            sql = String.Format("EXECUTE [sp_venListarFacturasSinCesion]  @rut = '{0}', @fecini='{1}', @fecfin='{2}', @rutdeudor = 0, @codsii = 0, @numdoc = 0 ", Estructuras.Empresa.mdlEmpresa.Rut, fecini, fecfin)

        ElseIf cmbCesionEstado.SelectedIndex = 1 Then
            sql = String.Format("EXECUTE [sp_venListarFacturasConCesion]  @rut = '{0}', @fecini='{1}', @fecfin='{2}', @rutdeudor = 0,  @codsii = 0, @numdoc = 0 ", Estructuras.Empresa.mdlEmpresa.Rut, fecini, fecfin)

        Else
            sql = String.Format("EXECUTE [sp_venListarFacturasTodas]      @rut = '{0}', @fecini='{1}', @fecfin='{2}', @rutdeudor = 0,  @codsii = 0, @numdoc = 0 ", Estructuras.Empresa.mdlEmpresa.Rut, fecini, fecfin)

        End If

        Try
            dt.Load(bd.obtenerDatos(sql, 180))
            bd.Dispose()
            dgvCesionDetalles.DataSource = dt
            ' The totals read the Iva, Neto and Total columns, so each of the three procedures
            ' must return these names or Compute throws and the message below shows.
            txtCesionTotalIva.Text = String.Format("{0:N0}", dt.Compute("sum(Iva) + 0", String.Empty))
            txtCesionTotalNeto.Text = String.Format("{0:N0}", dt.Compute("sum(Neto) + 0", String.Empty))
            txtCesionTotalTotal.Text = String.Format("{0:N0}", dt.Compute("sum(Total) + 0", String.Empty))
            lblCesionInfo.Text = dt.Rows.Count.ToString + " resultado(s)."
        Catch ex As Exception
            MsgBox("Esta opción no esta disponible en esta implementación. Por favor contacte al administrador.")
        End Try

    End Sub

    ''' <summary>
    ''' Only state 0 shows the selection column and enables Generar; states 1 and 2 show the AEC,
    ''' Csn and cesionario columns, with transfer date and AEC entry date only in state 1. An index
    ''' outside 0 to 2 matches no Case and leaves the grid as it was.
    ''' </summary>
    Private Sub AjustarGrilla()

        Select Case cmbCesionEstado.SelectedIndex
            Case 0
                dgvCesionDetallesCsn.Visible = False
                dgvCesionDetallesFechaTransferencia.Visible = False
                dgvCesionDetallesCesionario.Visible = False

                dgvCesionDetallesSeleccion.Visible = True
                dgvCesionDetallesAec.Visible = False
                dgvCesionDetallesAecFechaIngreso.Visible = False

                dgvCesionDetallesFormaPago.Visible = True
                btnCesionGenerar.Enabled = True
            Case 1
                dgvCesionDetallesCsn.Visible = True
                dgvCesionDetallesFechaTransferencia.Visible = True
                dgvCesionDetallesCesionario.Visible = True

                dgvCesionDetallesSeleccion.Visible = False
                dgvCesionDetallesAec.Visible = True
                dgvCesionDetallesAecFechaIngreso.Visible = True

                dgvCesionDetallesFormaPago.Visible = False
                btnCesionGenerar.Enabled = False

            Case 2
                dgvCesionDetallesCsn.Visible = True
                dgvCesionDetallesFechaTransferencia.Visible = False
                dgvCesionDetallesCesionario.Visible = True

                dgvCesionDetallesSeleccion.Visible = False
                dgvCesionDetallesAec.Visible = True
                dgvCesionDetallesAecFechaIngreso.Visible = False

                dgvCesionDetallesFormaPago.Visible = True
                btnCesionGenerar.Enabled = False

        End Select
    End Sub
    Private Sub dgvCesionDetalles_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvCesionDetalles.CellContentClick
        If e.RowIndex = -1 Then Return

        Dim dgv = TryCast(sender, DataGridViewX)

        If dgv.Columns(dgvCesionDetallesAec.Name) Is Nothing Then
            Return
        End If


        Dim tipoSii = dgv.Item(dgvCesionDetallesCodsii.Name, e.RowIndex).Value.ToString
        Dim folio = dgv.Item(dgvCesionDetallesNuminv.Name, e.RowIndex).Value.ToString


        ' The tick is toggled in code: CBool of an untouched cell (Nothing) is False, so the first
        ' click sets True.
        If e.ColumnIndex = dgv.Columns(dgvCesionDetallesSeleccion.Name).Index Then
            dgv.Item(dgvCesionDetallesSeleccion.Name, e.RowIndex).Value = Not CBool(dgv.Item(dgvCesionDetallesSeleccion.Name, e.RowIndex).Value)
            ' The warning shows only when the row becomes ticked and its payment form contains
            ' CONTADO; the tick stays, so the row still goes to the generator unless the user
            ' clears it.
            If dgv.Item(dgvCesionDetallesSeleccion.Name, e.RowIndex).Value AndAlso dgv.Item(dgvCesionDetallesFormaPago.Name, e.RowIndex).Value.ToString.Contains("CONTADO") Then
                Info_Msgbox("Estimado usuario, los documentos con formas de pago diferente a 'Credito' no son aptos para la cesión. Pues, el SII los rechazará.", "Información")
            End If
        End If

        If e.ColumnIndex = dgv.Columns(dgvCesionDetallesAec.Name).Index Then
            Dim bd As New BD(cnxGlobalProducion)
            Try
                ' Same download as the RCOF grid, from xmlcesion_ plus rutempresa keyed by SII
                ' type and folio, into its own fixed temp file.
                Dim sql = String.Format("SELECT aec_xml FROM xmlcesion_{0} WHERE tipo_sii = '{1}' AND numdoc = {2}", rutempresa, tipoSii, folio)
                Dim arr() As Byte = TryCast(bd.obtenerObjeto(sql), Byte())
                Dim path As String = System.IO.Path.Combine(System.IO.Path.GetTempPath, "DescargaAecXml.xml")
                File.WriteAllBytes(path, arr)
                ExecuteCommand(String.Format("start iexplore ""{0}""", path))
            Catch ex As Exception
                MsgBox("Estimado usuario el XML no esta disponible en este momento.")
            End Try

        End If

        ' The SII and cession-status buttons open their dialogs with the row's SII type and folio;
        ' each column is checked for existence before its Index is read.
        If dgv.Columns(dgvCesionDetallesSii.Name) IsNot Nothing AndAlso e.ColumnIndex = dgv.Columns(dgvCesionDetallesSii.Name).Index Then AyuDTE.ShowDialog(tipoSii, folio)
        If dgv.Columns.Contains(dgvCesionDetallesCsn.Name) AndAlso e.ColumnIndex = dgv.Columns(dgvCesionDetallesCsn.Name).Index Then AyuDteEstadoCesion.ShowDialog(tipoSii, folio)
    End Sub

    Private Sub btnCesionGenerar_Click(sender As Object, e As EventArgs) Handles btnCesionGenerar.Click

        Dim lista As New List(Of FrmGeneradorCesion.IdentificacionDte)
        ' A row is kept when its selection cell converts to True; untouched cells give False, so
        ' only rows the user ticked are passed on.
        Dim filas As IEnumerable = (From row As Object In dgvCesionDetalles.Rows Where CBool(CType(row, DataGridViewRow).Cells(dgvCesionDetallesSeleccion.Name).Value) Select row)
        For Each row As DataGridViewRow In filas
            lista.Add(New FrmGeneradorCesion.IdentificacionDte() With {.Codsii = row.Cells(dgvCesionDetallesCodsii.Name).Value.ToString, .Numdoc = row.Cells(dgvCesionDetallesNuminv.Name).Value.ToString})
        Next

        ' With no ticked row nothing opens; the click can only come from state 0, the one state
        ' where AjustarGrilla enables this button.
        If lista.Count = 0 Then
            MsgBox("Debe seleccionar al menos un DTE para generar la cesion del documento.")
            Return
        Else
            Dim gn As New FrmGeneradorCesion(lista)
            ' When the dialog's result converts to True, the filter moves to ceded documents of
            ' today; both assignments raise the wired handlers, so the grid reloads with the new
            ' cessions.
            If gn.ShowDialog() Then
                cmbCesionEstado.SelectedIndex = 1
                rbCesionHoy.Checked = True
            End If
        End If
    End Sub

#End Region


    Private Sub ButtonItem84_Click(sender As Object, e As EventArgs) Handles ButtonItem84.Click
        Informe(36, 0)
    End Sub

    Private Sub BtnInformeLPrecios_Click(sender As Object, e As EventArgs) Handles BtnInformeLPrecios.Click
        AyuListaPreciosInf.Show()
        AyuListaPreciosInf.Activate()
    End Sub

    Private Sub BtnInformeVenDia_Click(sender As Object, e As EventArgs) Handles BtnInformeVenDia.Click
        Informe(37, 0)
    End Sub

    Private Sub btnEstTresUno_Click(sender As Object, e As EventArgs) Handles btnEstTresUno.Click
        FrmTresUno.Show()
        FrmTresUno.Activate()
    End Sub

#Region "Cotizaciones"

    Private Sub BtnCotizar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnCotizar.Click
        ' Any exception in finding or opening the window is swallowed without a message.
        Try
            Dim form As Form = Nothing
            Dim indice As Integer = 0
            ' Scans every open form and keeps the last whose Name equals FrmCotizacion's; only
            ' names are compared, so any open quotation window counts.
            For Each frm As Form In Application.OpenForms
                If frm.Name = FrmCotizacion.Name Then
                    form = frm
                End If
            Next

            ' An existing window is shown, activated and restored from minimised; otherwise a new
            ' instance opens rather than the default one.
            If Not IsNothing(form) Then
                form.Show()
                form.Activate()
                form.WindowState = System.Windows.Forms.FormWindowState.Normal
            Else
                Dim f As New FrmCotizacion()
                f.Show()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BtnCotizar_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles BtnCotizar.MouseDown
        ' Only the right button opens NuevaVentana; Tag is set to 4 before Show so the value is in
        ' place while the menu is open, at the mouse position given by the event.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            NuevaVentana.Tag = 4
            NuevaVentana.Show(RibbonBar5, New Point(e.X, e.Y))
        End If
    End Sub
#End Region



End Class
