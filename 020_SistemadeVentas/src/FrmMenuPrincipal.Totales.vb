' Recomputes the summary amounts shown under five document lists on this form and writes them,
' formatted, into each list's own set of total text boxes. CalculaTotales takes a selector that
' picks the grid, the column names and the target boxes. Cases 1, 2 and 4 walk the grid rows one
' at a time. Cases 3 and 5 aggregate the grid's bound DataTable with DataTable.Compute and
' subtract the rows whose codsii is one of a few listed codes. In every case
' ParametrosVen.PermitirDecimales sets the decimals shown, and a True nodo138 skips the summing so
' that the boxes receive zeros.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports DevComponents.DotNetBar
Imports DevComponents.WinForms
Imports PosTbkCs.RestApi
Imports System.Net.Mail
Imports SIMPLE_API
Imports SIMPLE_API.Modelos
Imports SIMPLE_API.Respuesta
Imports PrixusControles
Imports Newtonsoft.Json
Imports PrixusUtiles
Imports ExternalClass
Imports System.Drawing.Printing
Imports PrixusUtilesCSharp
Imports Impresion.Formularios
Imports Microsoft.PointOfService


Partial Public Class FrmMenuPrincipal
    Inherits Office2007RibbonForm


    ''' <summary>
    ''' tipo selects the list: 1 DgvListaCotizaciones, 2 DgvListaPedidos, 3 DgvListaDoc, 4
    ''' DgvListaGuias, 5 DgvListaBoletas. Any other value matches no Case and touches no box. Every
    ''' call starts from zero, so it replaces what the boxes showed rather than adding to it.
    ''' </summary>
    Private Sub CalculaTotales(ByVal tipo As Integer)
        Dim totneto, totIva, totSubtotal, totExento, Total, totimpadi, descuentostot, redondeo As String
        Dim Fila As Integer = 0
        totneto = 0
        totIva = 0
        totSubtotal = 0
        totExento = 0
        Total = 0
        totimpadi = 0
        descuentostot = 0
        redondeo = 0
        ' The display uses 2 decimals when PermitirDecimales is True and 0 otherwise. With 0,
        ' FormatNumber rounds, so a total of 1234.4 is shown as 1234 with the locale's digit
        ' grouping.
        Dim decimales As Integer = 0
        If ParametrosVen.PermitirDecimales = True Then
            decimales = 2
        End If
        Select Case tipo
            Case 1
                ' When nodo138 is True the loop is skipped and every box below receives a
                ' formatted 0, not its previous value.
                If nodo138 = False Then
                    'Recalcula los totales de las lineas de detalle
                    'Totalizando Valores
                    For Each row_tot As DataGridViewRow In DgvListaCotizaciones.Rows
                        Dim valor As String = 0
                        If IsDBNull(row_tot.Cells("numdoc").Value) = False Then
                            If IsNothing(row_tot.Cells("numdoc").Value) = False Then
                                ' This list reads tax, exempt and grand total from mon_iva,
                                ' mon_exento and precio, and cases 3 to 5 use other column names,
                                ' so renaming a column must be matched case by case. Example: rows
                                ' with neto 1000 and 2500 give totneto 3500.
                                totneto = Convert.ToDouble(row_tot.Cells("neto").Value) + totneto
                                totIva = Convert.ToDouble(row_tot.Cells("mon_iva").Value) + totIva
                                totSubtotal = Convert.ToDouble(row_tot.Cells("subtotal").Value) + totSubtotal
                                totExento = Convert.ToDouble(row_tot.Cells("mon_exento").Value) + totExento
                                Total = Convert.ToDouble(row_tot.Cells("precio").Value) + Total
                                totimpadi = Convert.ToDouble(row_tot.Cells("totimpadi").Value) + totimpadi
                                descuentostot = Convert.ToDouble(row_tot.Cells("descuento").Value) + descuentostot
                            End If
                        End If
                    Next
                End If
                TxtTotal_tot.Text = FormatNumber(Total, decimales)
                TxtTotal_exe.Text = FormatNumber(totExento, decimales)
                TxtTotal_iva.Text = FormatNumber(totIva, decimales)
                TxtTotal_sub.Text = FormatNumber(totSubtotal, decimales)
                TxtTotal_net.Text = FormatNumber(totneto, decimales)
                TxtDescuentosTotal.Text = FormatNumber(descuentostot, decimales)
                TxtAdicionalTot.Text = FormatNumber(totimpadi, decimales)
            Case 2
                ' Same row-by-row sum as case 1, with the same column names, over DgvListaPedidos;
                ' the results go to the Ped boxes.
                If nodo138 = False Then
                    For Each row_tot As DataGridViewRow In DgvListaPedidos.Rows
                        Dim valor As String = 0
                        If IsDBNull(row_tot.Cells("numdoc").Value) = False Then
                            If IsNothing(row_tot.Cells("numdoc").Value) = False Then
                                totneto = Convert.ToDouble(row_tot.Cells("neto").Value) + totneto
                                totIva = Convert.ToDouble(row_tot.Cells("mon_iva").Value) + totIva
                                totSubtotal = Convert.ToDouble(row_tot.Cells("subtotal").Value) + totSubtotal
                                totExento = Convert.ToDouble(row_tot.Cells("mon_exento").Value) + totExento
                                Total = Convert.ToDouble(row_tot.Cells("precio").Value) + Total
                                totimpadi = Convert.ToDouble(row_tot.Cells("totimpadi").Value) + totimpadi
                                descuentostot = Convert.ToDouble(row_tot.Cells("descuento").Value) + descuentostot
                            End If
                        End If
                    Next
                End If
                TxtTotalPed.Text = FormatNumber(Total, decimales)
                TxtExentoPed.Text = FormatNumber(totExento, decimales)
                TxtIvaPed.Text = FormatNumber(totIva, decimales)
                TxtTotal_subPed.Text = FormatNumber(totSubtotal, decimales)
                TxtNetoPed.Text = FormatNumber(totneto, decimales)
                TxtDescuentosPed.Text = FormatNumber(descuentostot, decimales)
                TxtAdicionalPed.Text = FormatNumber(totimpadi, decimales)

            Case 3 ''Boleta
                ' After this branch ordendocumentos is set to 1, also when nodo138 is True or the
                ' grid is empty.
                If nodo138 = False Then
                    If DgvListaDoc.RowCount > 0 Then
                        Dim dtDoc As DataTable
                        ' The grid's DataSource must be a DataTable; this late-bound cast throws
                        ' otherwise. Compute runs over the table's rows, not the grid's, so a sort
                        ' or view filter on the grid does not change these sums.
                        dtDoc = DgvListaDoc.DataSource
                        Dim Totaldoc, Ivadoc, Subtotaldoc, Exentodoc, Netodoc, totimpAdidoc, descuentosdoc, redondeodoc As Object

                        '' Neto
                        Totaldoc = dtDoc.Compute("Sum(neto)", "codsii <> 60 AND codsii <> 61 and codsii <> 112 ")
                        Totaldoc = IIf(IsDBNull(Totaldoc) = True, 0, Totaldoc)
                        ' Rows with codsii 60, 61 or 112 are summed separately and subtracted, so
                        ' they lower each total instead of raising it. All seven amounts repeat
                        ' this pair of filters, and the pair must stay complementary or a row is
                        ' counted twice or not at all.
                        Exentodoc = dtDoc.Compute("Sum(neto)", "codsii = 60 OR codsii = 61 or codsii = 112 ")
                        Exentodoc = IIf(IsDBNull(Exentodoc) = True, 0, Exentodoc)
                        ' Example: two rows with other codes and neto 1000 and 500, plus one
                        ' codsii 61 row with neto 300, give 1500 - 300 = 1200.
                        totneto = Convert.ToDouble(Totaldoc) - Convert.ToDouble(Exentodoc)

                        ''iva
                        Totaldoc = dtDoc.Compute("Sum(iva)", "codsii <> 60 AND codsii <> 61 and codsii <> 112")
                        Totaldoc = IIf(IsDBNull(Totaldoc) = True, 0, Totaldoc)
                        Exentodoc = dtDoc.Compute("Sum(iva)", "codsii = 60 OR codsii = 61 or codsii = 112  ")
                        Exentodoc = IIf(IsDBNull(Exentodoc) = True, 0, Exentodoc)
                        totIva = Convert.ToDouble(Totaldoc) - Convert.ToDouble(Exentodoc)


                        ''Subtotal
                        Totaldoc = dtDoc.Compute("Sum(subtotal)", "codsii <> 60 AND codsii <> 61 and codsii <> 112")
                        Totaldoc = IIf(IsDBNull(Totaldoc) = True, 0, Totaldoc)
                        Exentodoc = dtDoc.Compute("Sum(subtotal)", "codsii = 60 OR codsii = 61 or codsii = 112 ")
                        Exentodoc = IIf(IsDBNull(Exentodoc) = True, 0, Exentodoc)

                        totSubtotal = Convert.ToDouble(Totaldoc) - Convert.ToDouble(Exentodoc)


                        ''Exento
                        Totaldoc = dtDoc.Compute("Sum(exento)", "codsii <> 60 AND codsii <> 61 and codsii <> 112")
                        Totaldoc = IIf(IsDBNull(Totaldoc) = True, 0, Totaldoc)
                        Exentodoc = dtDoc.Compute("Sum(exento)", "codsii = 60 OR codsii = 61 or codsii = 112 ")
                        Exentodoc = IIf(IsDBNull(Exentodoc) = True, 0, Exentodoc)

                        totExento = Convert.ToDouble(Totaldoc) - Convert.ToDouble(Exentodoc)


                        ''Total
                        Totaldoc = dtDoc.Compute("Sum(total)", "codsii <> 60 AND codsii <> 61 and codsii <> 112")
                        Totaldoc = IIf(IsDBNull(Totaldoc) = True, 0, Totaldoc)
                        Exentodoc = dtDoc.Compute("Sum(total)", "codsii = 60 OR codsii = 61 or codsii = 112 ")
                        Exentodoc = IIf(IsDBNull(Exentodoc) = True, 0, Exentodoc)

                        ' The grand total comes from the total column under the same sign rule. It
                        ' goes negative when the subtracted rows outweigh the rest.
                        Total = Convert.ToDouble(Totaldoc) - Convert.ToDouble(Exentodoc)



                        ''AdicionalDocumento
                        Totaldoc = dtDoc.Compute("Sum(totimpadi)", "codsii <> 60 AND codsii <> 61 and codsii <> 112")
                        Totaldoc = IIf(IsDBNull(Totaldoc) = True, 0, Totaldoc)
                        Exentodoc = dtDoc.Compute("Sum(totimpadi)", "codsii = 60 OR codsii = 61 or codsii = 112 ")
                        Exentodoc = IIf(IsDBNull(Exentodoc) = True, 0, Exentodoc)

                        totimpadi = Convert.ToDouble(Totaldoc) - Convert.ToDouble(Exentodoc)

                        ''Descuentos
                        Totaldoc = dtDoc.Compute("Sum(descuentos)", "codsii <> 60 AND codsii <> 61 and codsii <> 112")
                        Totaldoc = IIf(IsDBNull(Totaldoc) = True, 0, Totaldoc)
                        Exentodoc = dtDoc.Compute("Sum(descuentos)", "codsii = 60 OR codsii = 61 or codsii = 112 ")
                        Exentodoc = IIf(IsDBNull(Exentodoc) = True, 0, Exentodoc)

                        descuentostot = Convert.ToDouble(Totaldoc) - Convert.ToDouble(Exentodoc)


                    End If
                Else ' Buscar un documento
                End If
                'reajustes de valores "globales" (fuera del datagrid)

                ordendocumentos = 1
                'reajustes de valores "globales" (fuera del datagrid)
                TxtTotalDoc.Text = FormatNumber(Total, decimales)
                ' Unlike case 5, no rounding amount is computed or shown for this list.
                TxtExentoTotDoc.Text = FormatNumber(totExento, decimales)
                TxtIvaDoc.Text = FormatNumber(totIva, decimales)
                TxtSubDoc.Text = FormatNumber(totSubtotal, decimales)
                TxtNetoDoc.Text = FormatNumber(totneto, decimales)
                TxtDescDoc.Text = FormatNumber(descuentostot, decimales)
                TxtAdicionalDoc.Text = FormatNumber(totimpadi, decimales)

            ' Same row-by-row sum over DgvListaGuias, but the amounts come from iva, exento, total
            ' and descuentos, the names the Compute cases use, not mon_iva, mon_exento, precio and
            ' descuento.
            Case 4
                If nodo138 = False Then
                    For Each row_tot As DataGridViewRow In DgvListaGuias.Rows
                        Dim valor As String = 0
                        ' In this list rows are kept by their numinv cell rather than numdoc; a
                        ' DBNull or Nothing there excludes the row.
                        If IsDBNull(row_tot.Cells("numinv").Value) = False Then
                            If IsNothing(row_tot.Cells("numinv").Value) = False Then
                                totneto = Convert.ToDouble(row_tot.Cells("neto").Value) + totneto
                                totIva = Convert.ToDouble(row_tot.Cells("iva").Value) + totIva
                                totSubtotal = Convert.ToDouble(row_tot.Cells("subtotal").Value) + totSubtotal
                                totExento = Convert.ToDouble(row_tot.Cells("exento").Value) + totExento
                                Total = Convert.ToDouble(row_tot.Cells("total").Value) + Total
                                totimpadi = Convert.ToDouble(row_tot.Cells("totimpadi").Value) + totimpadi
                                descuentostot = Convert.ToDouble(row_tot.Cells("descuentos").Value) + descuentostot
                            End If
                        End If
                    Next
                End If
                TxtTotalGuias.Text = FormatNumber(Total, decimales)
                TxtExentoGuias.Text = FormatNumber(totExento, decimales)
                TxtIvaGuias.Text = FormatNumber(totIva, decimales)
                TxtSubtotoalGuias.Text = FormatNumber(totSubtotal, decimales)
                TxtNetoGuias.Text = FormatNumber(totneto, decimales)
                TxtDescuentosGuias.Text = FormatNumber(descuentostot, decimales)
                TxtAdicionalGuias.Text = FormatNumber(totimpadi, decimales)
            Case 5  'Cambio de Boleta
                ' After this branch ordenboletas is set to 1, also when nodo138 is True or the
                ' grid is empty.
                If nodo138 = False Then
                    ' In this list only codsii 60 and 61 are subtracted, so a codsii 112 row adds
                    ' to these totals while it subtracts in case 3.
                    If DgvListaBoletas.RowCount > 0 Then
                        Dim dtboletas As DataTable
                        dtboletas = DgvListaBoletas.DataSource
                        Dim Totalboleta, Ivaboleta, Subtotalboleta, Exentoboleta, Netoboleta, totimpAdiboleta, descuentosboletas, redondeoboleta As Object
                        Totalboleta = dtboletas.Compute("Sum(neto)", "codsii <> 60 AND codsii <> 61 ")
                        Totalboleta = IIf(IsDBNull(Totalboleta) = True, 0, Totalboleta)
                        Exentoboleta = dtboletas.Compute("Sum(neto)", "codsii = 60 OR codsii = 61 ")
                        Exentoboleta = IIf(IsDBNull(Exentoboleta) = True, 0, Exentoboleta)
                        ' Example: a row with other code and neto 2000 plus a codsii 60 row with
                        ' neto 500 gives totneto 1500.
                        totneto = Convert.ToDouble(Totalboleta) - Convert.ToDouble(Exentoboleta)

                        ''iva
                        Totalboleta = dtboletas.Compute("Sum(iva)", "codsii <> 60 AND codsii <> 61 ")
                        Totalboleta = IIf(IsDBNull(Totalboleta) = True, 0, Totalboleta)
                        Exentoboleta = dtboletas.Compute("Sum(iva)", "codsii = 60 OR codsii = 61 ")
                        Exentoboleta = IIf(IsDBNull(Exentoboleta) = True, 0, Exentoboleta)

                        totIva = Convert.ToDouble(Totalboleta) - Convert.ToDouble(Exentoboleta)


                        ''Subtotal
                        Totalboleta = dtboletas.Compute("Sum(subtotal)", "codsii <> 60 AND codsii <> 61 ")
                        Totalboleta = IIf(IsDBNull(Totalboleta) = True, 0, Totalboleta)
                        Exentoboleta = dtboletas.Compute("Sum(subtotal)", "codsii = 60 OR codsii = 61 ")
                        Exentoboleta = IIf(IsDBNull(Exentoboleta) = True, 0, Exentoboleta)


                        totSubtotal = Convert.ToDouble(Totalboleta) - Convert.ToDouble(Exentoboleta)


                        ''Exento
                        Totalboleta = dtboletas.Compute("Sum(exento)", "codsii <> 60 AND codsii <> 61 ")
                        Totalboleta = IIf(IsDBNull(Totalboleta) = True, 0, Totalboleta)
                        Exentoboleta = dtboletas.Compute("Sum(exento)", "codsii = 60 OR codsii = 61 ")
                        Exentoboleta = IIf(IsDBNull(Exentoboleta) = True, 0, Exentoboleta)

                        totExento = Convert.ToDouble(Totalboleta) - Convert.ToDouble(Exentoboleta)

                        ''Total
                        Totalboleta = dtboletas.Compute("Sum(total)", "codsii <> 60 AND codsii <> 61 ")
                        Totalboleta = IIf(IsDBNull(Totalboleta) = True, 0, Totalboleta)
                        Exentoboleta = dtboletas.Compute("Sum(total)", "codsii = 60 OR codsii = 61 ")
                        Exentoboleta = IIf(IsDBNull(Exentoboleta) = True, 0, Exentoboleta)

                        Total = Convert.ToDouble(Totalboleta) - Convert.ToDouble(Exentoboleta)

                        ''AdicionalDocumento

                        Totalboleta = dtboletas.Compute("Sum(totimpadi)", "codsii <> 60 AND codsii <> 61 ")
                        Totalboleta = IIf(IsDBNull(Totalboleta) = True, 0, Totalboleta)
                        Exentoboleta = dtboletas.Compute("Sum(totimpadi)", "codsii = 60 OR codsii = 61 ")
                        Exentoboleta = IIf(IsDBNull(Exentoboleta) = True, 0, Exentoboleta)

                        totimpadi = Convert.ToDouble(Totalboleta) - Convert.ToDouble(Exentoboleta)

                        ''Descuentos
                        Totalboleta = dtboletas.Compute("Sum(descuentos)", "codsii <> 60 AND codsii <> 61 ")
                        Totalboleta = IIf(IsDBNull(Totalboleta) = True, 0, Totalboleta)
                        Exentoboleta = dtboletas.Compute("Sum(descuentos)", "codsii = 60 OR codsii = 61 ")
                        Exentoboleta = IIf(IsDBNull(Exentoboleta) = True, 0, Exentoboleta)

                        descuentostot = Convert.ToDouble(Totalboleta) - Convert.ToDouble(Exentoboleta)


                        ''Redondeo
                        Totalboleta = dtboletas.Compute("Sum(redondeo)", Nothing)

                        ' The rounding sum uses Nothing as filter, so it covers every row and
                        ' codsii 60 and 61 rows add to it instead of being subtracted.
                        Totalboleta = IIf(IsDBNull(Totalboleta) = True, 0, Totalboleta)
                        ' Totalboleta cannot be DBNull after the line above, so redondeo takes
                        ' that sum directly. It stays 0 when the grid is empty or nodo138 is True.
                        redondeo = IIf(IsDBNull(Totalboleta) = True, 0, Totalboleta)

                    End If
                Else ' Buscar un documento

                End If
                'reajustes de valores "globales" (fuera del datagrid)

                ordenboletas = 1

                'reajustes de valores "globales" (fuera del datagrid)

                TxtTotalBoletas.Text = FormatNumber(Total, decimales)
                TxtExentoBoletas.Text = FormatNumber(totExento, decimales)
                TxtIvaBoletas.Text = FormatNumber(totIva, decimales)
                TxtSubtotalBoletas.Text = FormatNumber(totSubtotal, decimales)
                TxtNetoBoletas.Text = FormatNumber(totneto, decimales)
                TxtDescuentosBoleta.Text = FormatNumber(descuentostot, decimales)
                TxtAdicionalBoletas.Text = FormatNumber(totimpadi, decimales)
                TxtRedondeolBoletas.Text = FormatNumber(redondeo, decimales)
        End Select


    End Sub

End Class
