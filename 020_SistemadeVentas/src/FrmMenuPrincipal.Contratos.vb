' Builds a set of contract filters from the form's controls, asks ClsContrato.Lista_Contratos for
' matching rows, and binds the first returned table to DgvListaContratos. After binding, it
' rewrites some display cells, sums the money or quantity columns into the total boxes, and passes
' the same filter dictionary on to FormatoGrillaContratos. The grid's Tag picks the query mode and
' also sets the tab caption and the total labels. The saltarfiltrocontrato flag is held True for
' the whole run and cleared in Finally, even when an error is shown.
Imports System.Drawing.Printing
Imports System.Math
Imports System.Data.SqlClient
Imports Impresion.Core

Partial Public Class FrmMenuPrincipal
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

#Region "Clases"
#End Region
#Region "Variables Globales"
    '-------- Contratos ----
#End Region

#Region "Controles"
#End Region

#Region "Contratos"

    Private Sub Filtrar_Contratos()
        ' The flag is set before any control is touched and is reset in Finally, so it is False
        ' again after both success and failure.
        saltarfiltrocontrato = True
        Try
            LblInfoContrato.Text = ""

            'variables
            Dim filtros As New Dictionary(Of String, String)
            Dim fecha1 As Date
            Dim fecha2 As Date

            '----DOCUMENTO ----
            filtros("CodDoc") = 0
            ' These zeros are placeholders. FecIni, FecFin and Estado are overwritten further
            ' down, while Fecha_Validez, analisis and codloc stay 0. Because the dictionary holds
            ' strings, numbers and dates are stored as their text.
            filtros("FecIni") = 0
            filtros("FecFin") = 0
            filtros("Estado") = 0
            filtros("Fecha_Validez") = 0
            filtros("analisis") = 0
            filtros("unineg") = cmbUnineg.SelectedValue.ToString

            filtros("codloc") = 0
            filtros("login") = 0

            ' The Tag holds the grid mode. 1 means issued contracts, 2 means detail, 3 means
            ' invoiced. It becomes "Filtro" and also chooses "tipo" below.
            Dim filtro = DgvListaContratos.Tag

            '-----------fechas--------
            If CheckBoxContratoRango.Checked Then
                ' An explicit range takes precedence over the preset checkboxes. If no preset is
                ' checked either, both dates keep the default Date value.
                fecha1 = DtpContratoInicial.Value
                fecha2 = DtpContratoFinal.Value
            Else
                Select Case True
                    Case CheckBoxContratoActual.Checked
                        ' Day 0 of the next month rolls back to the last day of the current one.
                        ' In month 2, DateSerial(y, 3, 0) gives February 28 or 29. In month 12,
                        ' month 13 rolls into the next year, so day 0 yields December 31.
                        fecha1 = DateSerial(Year(Date.Now), Month(Date.Now) + 0, 1)
                        fecha2 = DateSerial(Year(Date.Now), Month(Date.Now) + 1, 0)
                    Case CheckBoxContratoMesAnterior.Checked
                        fecha1 = Date.Now
                        ' One month is subtracted before snapping to day 1, so in January this
                        ' selects December of the previous year.
                        fecha1 = DateAdd("m", -1, fecha1)
                        fecha1 = DateSerial(Year(fecha1), Month(fecha1) + 0, 1)
                        fecha2 = DateSerial(Year(fecha1), Month(fecha1) + 1, 0)
                    Case CheckBoxContratoHoy.Checked
                        ' Both ends carry the current time of day, not midnight.
                        fecha1 = Date.Now
                        fecha2 = Date.Now
                    Case CheckBoxContratoTodas.Checked
                        fecha1 = DateSerial(1900, 1, 1)
                        fecha2 = DateSerial(9999, 12, 31)
                End Select
            End If

            filtros("FecIni") = fecha1
            filtros("FecFin") = fecha2

            filtros("Rut") = 0
            filtros("Filtro") = filtro
            filtros("puntoventa") = 1

            filtros("login") = CmbUsuariosContrato.SelectedValue
            filtros("Estado") = 0

            filtros("Rut") = TxtrutContrato.Value

            ' "tipo" is only written inside these cases. For a Tag outside 1 to 3, or in mode 1
            ' with neither Resumen nor Detalle checked, the read of filtros("tipo") below raises
            ' KeyNotFoundException, which the Catch reports.
            Select Case filtro
                Case 1
                    SuperTabItemContratos.Text = "Contratos Emitidos"

                    Select Case True
                        Case CheckBoxContratoResumen.Checked
                            filtros("tipo") = 1

                        Case CheckBoxContratoDetalle.Checked
                            filtros("tipo") = 2
                    End Select

                Case 2
                    SuperTabItemContratos.Text = "Detalle Contratos"
                    filtros("tipo") = 3

                Case 3
                    SuperTabItemContratos.Text = "Contratos Facturados"
                    filtros("tipo") = 4


            End Select

            ' "tipo" is stored as text, so the comparison with 3 relies on implicit conversion.
            ' Detail mode (tipo 3) shows quantity, price and total instead of exento, neto, IVA
            ' and total.
            If filtros("tipo") = 3 Then
                LblContratoTotal1.Visible = False
                LblContratoTotal2.Text = "Cantidad"
                LblContratoTotal3.Text = "Precio"
                LblContratoTotal4.Text = "Total"

            Else
                LblContratoTotal1.Visible = True
                LblContratoTotal1.Text = "Exento"
                LblContratoTotal2.Text = "Neto"
                LblContratoTotal3.Text = "Iva"
                LblContratoTotal4.Text = "Total"

            End If

            ' Index 1 maps to "0" and index 2 to "1". Index 0, or no selection (-1), sends "-1".
            Select Case cmbHabilitados.SelectedIndex
                Case 1
                    filtros("inhabilitado") = "0"
                Case 2
                    filtros("inhabilitado") = "1"
                Case Else
                    filtros("inhabilitado") = "-1"

            End Select
            'filtros documento
            Select Case True
                Case CheckBoxContratoVigente.Checked
                    filtros("fechaTerminoMenorIgualA") = DateSerial(1900, 1, 1).ToString
                    filtros("fechaTerminoMayorA") = DateSerial(Date.Now.Year, Date.Now.Month, Date.Now.Day).ToString
                Case CheckBoxContratoVencido.Checked
                    filtros("fechaTerminoMenorIgualA") = DateSerial(Date.Now.Year, Date.Now.Month, Date.Now.Day).ToString
                    filtros("fechaTerminoMayorA") = DateSerial(1900, 1, 1).ToString
                Case CheckBoxContratoTodo.Checked
                    filtros("fechaTerminoMenorIgualA") = DateSerial(1900, 1, 1).ToString
                    filtros("fechaTerminoMayorA") = DateSerial(1900, 1, 1).ToString
            End Select

            filtros("tipoContrato") = CmbTipoContrato.SelectedValue

            'filtros basicos
            Dim c2 As New ClsContrato(StrCon)

            ' The grid's DataSource is treated as a DataTable and its rows are emptied, so stale
            ' results disappear even if the new query returns no table.
            If DgvListaContratos.Rows.Count > 0 Then
                Dim dt2 As DataTable = DgvListaContratos.DataSource
                dt2.Rows.Clear()
            End If

            DgvListaContratos.BackgroundColor = Color.White
            LblInfoVal.Text = "Cargando Datos Espere un Momento ... "
            ' DoEvents lets the loading message paint before the blocking database call.
            Application.DoEvents()

            Dim ds As DataSet = c2.Lista_Contratos(filtros, "")

            If ds.Tables.Count > 0 Then
                'aqui los formatos
                ds.Tables(0).Columns("fecha_termino").ColumnName = "fechatermino"
                ds.Tables(0).Columns.Add("fecha_termino")

                DgvListaContratos.DataSource = ds.Tables(0)
                SuperTabItemContratos.Visible = True
                SuperTabControl1.SelectedTab = SuperTabItemContratos


            End If

            ' Except for invoiced contracts (tipo 4), each emission type code is translated into a
            ' readable month label in comentarios. Codes other than 1 to 3 leave the cell
            ' untouched.
            If filtros("tipo") <> 4 Then
                For Each row As DataGridViewRow In DgvListaContratos.Rows
                    Select Case row.Cells("tipoemision").Value
                        Case 1
                            row.Cells("comentarios").Value = "MISMO MES"
                        Case 2
                            row.Cells("comentarios").Value = "MES ANTERIOR"
                        Case 3
                            row.Cells("comentarios").Value = "MES SIGUIENTE"
                    End Select
                Next

            End If

            For Each row2 As DataGridViewRow In DgvListaContratos.Rows
                ' A row with indefinido = 1 shows INDEFINIDO. Every other row copies the renamed
                ' fechatermino value into the display column.
                Select Case row2.Cells("indefinido").Value
                    Case 1
                        row2.Cells("fecha_termino").Value = "Indefinido".ToUpper
                    Case Else
                        row2.Cells("fecha_termino").Value = row2.Cells("fechatermino").Value
                End Select

            Next


            ' The label captions are set again after binding, with the same rule as before the
            ' query.
            If filtros("tipo") = 3 Then
                LblContratoTotal1.Visible = False
                LblContratoTotal2.Text = "Cantidad"
                LblContratoTotal3.Text = "Precio"
                LblContratoTotal4.Text = "Total"

            Else
                LblContratoTotal1.Visible = True
                LblContratoTotal1.Text = "Exento"
                LblContratoTotal2.Text = "Neto"
                LblContratoTotal3.Text = "Iva"
                LblContratoTotal4.Text = "Total"

            End If
            '-------total cantidad
            Dim dt As DataTable = DgvListaContratos.DataSource

            If Not IsNothing(dt) Then

                If dt.Rows.Count <> 0 Then

                    Dim exento, neto, iva, total As Object

                    If filtros("tipo") = 3 Then
                        Dim obj As Object
                        Dim cantidad, precio, preciototal As Object

                        obj = dt.Compute("Sum(cantidad)", "1=1")
                        cantidad = Convert.ToDouble(obj)

                        obj = dt.Compute("Sum(precio)", "1=1")
                        precio = Convert.ToDouble(obj)

                        obj = dt.Compute("Sum(preciototal)", "1=1")
                        preciototal = Convert.ToDouble(obj)

                        TxtTotalContrato1.Visible = False
                        ' FormatCurrency applies the current culture, and only a "$" symbol is
                        ' stripped from the result.
                        TxtTotalContrato2.Text = FormatCurrency(cantidad, 2).Replace("$", "")
                        TxtTotalContrato3.Text = FormatCurrency(precio, 2).Replace("$", "")
                        TxtTotalContrato4.Text = FormatCurrency(preciototal, 2).Replace("$", "")

                    Else
                        Dim obj As Object


                        obj = dt.Compute("Sum(exento)", "1=1")
                        exento = Convert.ToDouble(obj)

                        obj = dt.Compute("Sum(neto)", "1=1")
                        neto = Convert.ToDouble(obj)

                        obj = dt.Compute("Sum(iva)", "1=1")
                        iva = Convert.ToDouble(obj)

                        obj = dt.Compute("Sum(total) + 0 ", "1=1")
                        total = Convert.ToDouble(obj)

                        ' The Total shown is exento + neto + iva. For example, exento 100,
                        ' neto 1000 and iva 190 show Total 1290.
                        total = exento + neto + iva

                        ' Invoiced totals are shown with 0 decimals when decimals are not allowed.
                        ' Every other case shows 2 decimals.
                        If filtros("tipo") = 4 And ParametrosVen.PermitirDecimales = False Then
                            TxtTotalContrato1.Visible = True
                            TxtTotalContrato1.Text = FormatCurrency(exento, 0).Replace("$", "")
                            TxtTotalContrato2.Text = FormatCurrency(neto, 0).Replace("$", "")
                            TxtTotalContrato3.Text = FormatCurrency(iva, 0).Replace("$", "")
                            TxtTotalContrato4.Text = FormatCurrency(total, 0).Replace("$", "")

                        Else
                            TxtTotalContrato1.Visible = True
                            TxtTotalContrato1.Text = FormatCurrency(exento, 2).Replace("$", "")
                            TxtTotalContrato2.Text = FormatCurrency(neto, 2).Replace("$", "")
                            TxtTotalContrato3.Text = FormatCurrency(iva, 2).Replace("$", "")
                            TxtTotalContrato4.Text = FormatCurrency(total, 2).Replace("$", "")

                        End If


                    End If

                End If

            End If

            If Not IsNothing(dt) Then

                ' The result count is taken from the grid's rows after binding.
                LblInfoContrato.Text = DgvListaContratos.Rows.Count & " Resultados"
                FormatoGrillaContratos(filtros)
            End If

        Catch ex As Exception
            ' Any exception from the steps above, including a failed query, is shown as an alert
            ' instead of propagating.
            Alerta_Msgbox(ex.Message, "Alerta")
        Finally
            saltarfiltrocontrato = False
        End Try
    End Sub

#End Region

End Class
