' Writes one receipt as a pipe-delimited text file. Header, issuer and receiver values and the
' totals are read by key from dic_documento, item lines from the rows of dgvdetalle_g, and
' timestamp, SII office, resolution and signer come in as arguments. Each field is followed by
' "|", each record ends with a "}" line, each section closes with a "~" line and the page with
' "\". Option Strict Off permits the implicit conversions applied to the looked-up values. The
' result is returned as a Boolean and described in Mensaje.
Option Strict Off
Public Class AutoServicioGeneradorArchivoBoleta
    ''' <summary>
    ''' Holds the last call's outcome: a success text naming the file, or the error text with the
    ''' path.
    ''' </summary>
    Public Property Mensaje As String

    'Genera archivo plano para boletas, nuevo formato.
    Public Function ArchivoBoletaFormatoPrixus(path As String, codsii As String, dateTimeStamp As Date, oficinaSii As String, fechaResolucion As Date, numeroResolucion As String, rutFirmante As String) As Boolean
        ' Stays False until every record is written and flushed, so any exception makes the method
        ' return False.
        Dim resultado As Boolean
        Dim enc_tipdoc, enc_numdoc, enc_fecdoc, enc_fpar, enc_frefdoc, enc_fdesp, enc_fcont, enc_fvtoct As String
        Dim det_sec, det_codart, det_codbar, det_nomart, det_glolin, det_ctmvar, det_unimed, det_pripar, det_valpar, det_tipimp, det_valadi, det_poradi As String
        Dim emi_rutemi, emi_razemi, emi_girosii, emi_codsii, emi_dirsuc, emi_comsuc, emi_ciusuc As String
        Dim rec_rutcte, rec_codcte, rec_nomcte, rec_contacto, rec_dirfil, rec_comfil, rec_ciufil As String
        Dim tot_mntexe, tot_mntafe, tot_taslva, tot_tasvep, tot_crerel, tot_mntado, tot_mnttot As String
        Dim des_tippai, des_valint, des_valdes, des_admval, des_valor As String
        Dim com_tipcom, com_valcom As String
        Dim swriter As IO.StreamWriter = Nothing

        Try
            ' Append is False, so an existing file at path is replaced; ISO-8859-1 writes Latin-1
            ' characters such as accented letters as single bytes.
            swriter = New IO.StreamWriter(path, False, System.Text.Encoding.GetEncoding("ISO-8859-1"))

            'Código sii para documento.
            enc_tipdoc = codsii

            'Número de documento.
            enc_numdoc = dic_documento("Numinv").ToString()

            'Fecha de emisión dcto.
            Dim Fdct As Date = Convert.ToDateTime(dic_documento("F_Dto").ToString)
            ' Dates are parsed with the current culture, then rewritten as yyyy-MM-dd with the
            ' invariant culture, so the file format does not follow regional settings.
            Dim Fvto As Date = Convert.ToDateTime(dic_documento("F_Vto").ToString)
            Dim Fdoc As String = Fdct.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
            Dim Fven As String = Fvto.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)

            enc_fecdoc = Fdoc

            enc_fpar = "3"

            'Fecha de referencia, rescatada desde campo Fecha ------------------ OJO.
            enc_frefdoc = Fdoc
            ' Reference and dispatch dates reuse the issue date; only the due-date field comes
            ' from F_Vto.
            enc_fdesp = Fdoc
            enc_fvtoct = Fven

            'Line de encabezado.
            swriter.Write(enc_tipdoc)
            swriter.Write("|")
            swriter.Write(enc_numdoc)
            swriter.Write("|")
            swriter.Write(enc_fecdoc)
            swriter.Write("|")
            swriter.Write(enc_fpar)
            swriter.Write("|")
            swriter.Write(enc_frefdoc)
            swriter.Write("|")
            swriter.Write(enc_fdesp)
            swriter.Write("|")
            swriter.Write(enc_fvtoct)
            swriter.Write("|")
            ' enc_fcont is never assigned, so nothing is written here and the eighth header field
            ' stays empty between its separators.
            swriter.Write(enc_fcont)
            swriter.Write("|")
            swriter.WriteLine("}")

            'Rut empresa
            emi_rutemi = dic_documento("RutEmpresa") & "-" & dic_documento("DigEmpresa")

            'Razon social de empresa
            emi_razemi = dic_documento("RazonEmpresa").PadRight(40).Substring(0, 40).Trim

            'Giro de empresa.
            emi_girosii = dic_documento("GiroEmpresa").PadRight(80).Substring(0, 80).Trim

            'Código sii sucursal de empresa.
            emi_codsii = ""

            'Dirección comercial (sucursal de empresa).
            emi_dirsuc = dic_documento("DirSucursal").PadRight(60).Substring(0, 60).Trim

            'Comuna de la sucursal.
            emi_comsuc = dic_documento("ComSucursal").PadRight(20).Substring(0, 20).Trim

            'Ciudad de la sucursal.
            emi_ciusuc = dic_documento("CiuSucursal").PadRight(20).Substring(0, 20).Trim


            'registro de datos de la empresa.
            swriter.Write(emi_rutemi)
            ' Issuer texts were cut with PadRight(n).Substring(0, n).Trim: padding keeps Substring
            ' from throwing on short text and Trim removes it again. A 25-character city keeps its
            ' first 20 characters, while a 9-character one stays whole.
            swriter.Write("|")
            swriter.Write(emi_razemi)
            swriter.Write("|")
            swriter.Write(emi_girosii)
            swriter.Write("|")
            ' emi_codsii is set to empty just above, so the branch code field is always blank.
            swriter.Write(emi_codsii)
            swriter.Write("|")
            swriter.Write(emi_dirsuc)
            swriter.Write("|")
            swriter.Write(emi_comsuc)
            swriter.Write("|")
            swriter.Write(emi_ciusuc)
            swriter.Write("|")
            swriter.WriteLine("}") 'Fin linea del encabezado empresa.

            'Rut del cliente.
            rec_rutcte = dic_documento("Rutcte").ToString & "-" & dic_documento("Digver").ToString

            'Codigo del cliente.
            rec_codcte = dic_documento("CodCte").PadRight(20).Substring(0, 20).Trim

            'Nombre del cliente.
            rec_nomcte = dic_documento("Nomcte").ToString().PadRight(100).Substring(0, 100).Trim

            'Contacto del cliente.
            rec_contacto = dic_documento("Contacto").ToString.PadRight(80).Substring(0, 80).Trim

            'Dirección comercial del cliente.
            rec_dirfil = dic_documento("DirFilial").PadRight(70).Substring(0, 70).Trim

            'Comuna del cliente.
            rec_comfil = dic_documento("ComFilial").PadRight(20).Substring(0, 20).Trim

            'Ciudad del cliente.
            rec_ciufil = dic_documento("CiuFilial").PadRight(20).Substring(0, 20).Trim

            ' Receiver fields use the same cut-and-trim limits: code 20, name 100, contact 80,
            ' address 70, commune and city 20. The RUT is number and check digit joined by a
            ' hyphen.
            swriter.Write(rec_rutcte)
            swriter.Write("|")
            swriter.Write(rec_codcte)
            swriter.Write("|")
            swriter.Write(rec_nomcte)
            swriter.Write("|")
            swriter.Write(rec_contacto)
            swriter.Write("|")
            swriter.Write(rec_dirfil)
            swriter.Write("|")
            swriter.Write(rec_comfil)
            swriter.Write("|")
            swriter.Write(rec_ciufil)
            swriter.Write("|")
            swriter.WriteLine("}") 'Fin linea del encabezado receptor.

            ' Amounts lose every period, so "1.190.000" is written as "1190000"; Total feeds three
            ' fields of this record.
            tot_mntafe = dic_documento("Total").ToString.Replace(".", "")

            'Monto exento.
            tot_mntexe = dic_documento("Exento").ToString.Replace(".", "")

            'Monto total.
            tot_mnttot = dic_documento("Total").ToString.Replace(".", "")

            ' Voucher type and its correlative are fixed at "0".
            com_tipcom = "0"

            'Correlativo de comprobante.
            com_valcom = "0"

            tot_taslva = dic_documento("Total").ToString.Replace(".", "")

            tot_tasvep = dic_documento("Neto").ToString.Replace(".", "")

            'Iva.
            tot_crerel = dic_documento("Iva").ToString.Replace(".", "")

            tot_mntado = dic_documento("PorIva").ToString.Replace(".", "")

            ' Field order is exempt, Total, Total, the two "0" fields, Total, Neto, Iva and
            ' PorIva. PorIva is followed directly by "}" with no trailing "|", unlike the other
            ' records.
            swriter.Write(tot_mntexe)
            swriter.Write("|")
            swriter.Write(tot_mntafe)
            swriter.Write("|")
            swriter.Write(tot_mnttot)
            swriter.Write("|")
            swriter.Write(com_tipcom)
            swriter.Write("|")
            swriter.Write(com_valcom)
            swriter.Write("|")
            swriter.Write(tot_taslva)
            swriter.Write("|")
            swriter.Write(tot_tasvep)
            swriter.Write("|")
            swriter.Write(tot_crerel)
            swriter.Write("|")
            swriter.Write(tot_mntado)
            swriter.WriteLine("}") 'Fin de linea de totales.
            ' This "~" closes the four opening records before any item line.
            swriter.WriteLine("~") 'Fin de muchas otras líneas, se debe escribir el carácter ~ 

            'Detalle de documento.
            For Each fila As DataGridViewRow In dgvdetalle_g.Rows

                ' Every item field is reset per row, so nothing carries over from the previous
                ' row; det_sec and det_codbar are always written empty.
                det_sec = ""
                det_nomart = ""
                det_codbar = ""
                det_codart = ""
                det_glolin = ""
                det_ctmvar = ""
                det_unimed = ""
                det_pripar = ""
                det_valpar = ""
                det_tipimp = ""
                det_valadi = ""
                det_poradi = ""

                ' Rows whose nomart is Nothing or DBNull produce no item line.
                If IsDBNull(fila.Cells("nomart").Value) = False AndAlso
              IsNothing(fila.Cells("nomart").Value) = False Then

                    'Descripción completa
                    If fila.Cells("codbus").Value.ToString.Trim <> "" Then
                        ' With a search code, the description becomes code and name joined by a
                        ' hyphen, e.g. "A12-Aceite", with the code limited to 35 and the whole to
                        ' 80 characters.
                        det_codart = fila.Cells("codbus").Value.ToString.PadRight(35).Substring(0, 35).Trim
                        det_nomart = (det_codart & "-" & fila.Cells("nomart").Value.ToString).ToString.PadRight(80).Substring(0, 80).Trim
                    Else
                        det_nomart = fila.Cells("nomart").Value.ToString.PadRight(80).Substring(0, 80).Trim
                    End If

                    det_glolin = fila.Cells("glolin").Value.ToString

                    ' Decimal commas become points and a ".0000" suffix is dropped, so "2,0000"
                    ' becomes "2" while "2,5000" stays "2.5000".
                    det_ctmvar = fila.Cells("cantidad").Value.ToString.Replace(",", ".").Replace(".0000", "")

                    If IsDBNull(fila.Cells("abruni").Value) = False Then
                        det_unimed = fila.Cells("abruni").Value.ToString
                    Else
                        ' A DBNull unit abbreviation falls back to "SER".
                        det_unimed = "SER"
                    End If

                    ' Moneda "1" takes the preuni and pretot columns; any other value takes
                    ' preunipar and pretotpar. CLng rounds to whole units, so 1190.6 becomes 1191.
                    If dic_documento("Moneda") = "1" Then
                        det_pripar = CLng(fila.Cells("preuni").Value).ToString
                    Else
                        det_pripar = CLng(fila.Cells("preunipar").Value).ToString
                    End If

                    If dic_documento("Moneda") = "1" Then
                        det_valpar = CLng(fila.Cells("pretot").Value).ToString
                    Else
                        det_valpar = CLng(fila.Cells("pretotpar").Value).ToString
                    End If

                    ' det_valadi comes from porcadicional and det_poradi from adicional. A DBNull
                    ' in any of these CLng columns throws and ends the whole file with False.
                    det_tipimp = CLng(fila.Cells("tip_impadi").Value).ToString
                    det_valadi = CLng(fila.Cells("porcadicional").Value).ToString
                    det_poradi = CLng(fila.Cells("adicional").Value).ToString

                    swriter.Write(det_sec)
                    swriter.Write("|")
                    swriter.Write(det_codart)
                    swriter.Write("|")
                    swriter.Write(det_codbar)
                    swriter.Write("|")
                    swriter.Write(det_nomart)
                    swriter.Write("|")
                    swriter.Write(det_glolin)
                    swriter.Write("|")
                    swriter.Write(det_ctmvar)
                    swriter.Write("|")
                    swriter.Write(det_unimed)
                    swriter.Write("|")
                    swriter.Write(det_pripar)
                    swriter.Write("|")
                    swriter.Write(det_valpar)
                    swriter.Write("|")
                    swriter.Write(det_tipimp)
                    swriter.Write("|")
                    swriter.Write(det_valadi)
                    swriter.Write("|")
                    swriter.Write(det_poradi)
                    swriter.Write("|")
                    swriter.WriteLine("}") 'fin de detalle.

                End If

            Next 'Fin de cada linea de detalle

            ' Closes the item section, even when no row produced a line.
            swriter.WriteLine("~") 'Fin de muchas otras líneas, se debe escribir el carácter ~ 

            'Glosa de descuentos y/o recargos y cargos globales
            des_tippai = ""
            des_valint = ""
            des_valdes = ""
            des_admval = ""

            ' With no discount above "0", the record is still written, with all five fields empty.
            ' With a discount, it holds "D", two empty fields, "$" and the Descuento value as
            ' stored.
            If dic_documento("Descuento") > "0" Then

                'Descuentos y /o recargos.
                des_tippai = "D"

                des_valint = ""
                des_valdes = ""

                'Tipo de valor "$" o "%" del valor a descuentos/recargos.
                des_admval = "$"

                'Valor a containuación descuentos/recargos.
                des_valor = dic_documento("Descuento")

            End If

            swriter.Write(des_tippai)
            swriter.Write("|")
            swriter.Write(des_valint)
            swriter.Write("|")
            swriter.Write(des_valdes)
            swriter.Write("|")
            swriter.Write(des_admval)
            swriter.Write("|")
            swriter.Write(des_valor)
            swriter.Write("|")
            swriter.WriteLine("}") 'Fin de descuentos.
            swriter.WriteLine("~") 'Fin de muchas otras líneas, se debe escribir el carácter ~ 

            'Sello de tiempo.
            Dim vsifirma As String = dateTimeStamp.ToString("s")

            'Código oficial SII.
            Dim codOficina As String = oficinaSii.PadRight(20).Substring(0, 20).Trim

            'Fecha de resolución SII.
            Dim strFechaRES As String = fechaResolucion.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)

            'Número de resolución.
            Dim num_res As String = numeroResolucion.PadLeft(3).Replace(" ", "0")

            'Exporta comentarios que viene desde la hoja 13
            Dim s_comentarios As String = ""
            ' The ten comments are joined with "^", and the outer carets are trimmed before the
            ' cut to 100 characters. Empty leading or trailing comments vanish but inner gaps
            ' stay: "A", "", "B" and seven empties give "A^^B".
            s_comentarios = dic_documento("Coment1").Trim
            s_comentarios = s_comentarios & "^" & dic_documento("Coment2").Trim
            s_comentarios = s_comentarios & "^" & dic_documento("Coment3").Trim
            s_comentarios = s_comentarios & "^" & dic_documento("Coment4").Trim
            s_comentarios = s_comentarios & "^" & dic_documento("Coment5").Trim
            s_comentarios = s_comentarios & "^" & dic_documento("Coment6").Trim
            s_comentarios = s_comentarios & "^" & dic_documento("Coment7").Trim
            s_comentarios = s_comentarios & "^" & dic_documento("Coment8").Trim
            s_comentarios = s_comentarios & "^" & dic_documento("Coment9").Trim
            s_comentarios = s_comentarios & "^" & dic_documento("Coment10").Trim
            s_comentarios = s_comentarios.Trim({"^"c})
            s_comentarios = s_comentarios.PadRight(100).Substring(0, 100).Trim

            ' The resolution number is left-padded with zeros, so "7" becomes "007" and longer
            ' numbers pass unchanged; rutFirmante is written as received.
            swriter.Write(vsifirma)
            swriter.Write("|")
            swriter.Write(codOficina)
            swriter.Write("|")
            swriter.Write(strFechaRES)
            swriter.Write("|")
            swriter.Write(num_res)
            swriter.Write("|")
            swriter.Write(rutFirmante)
            swriter.Write("|")
            swriter.Write(s_comentarios)
            swriter.Write("|")
            swriter.WriteLine("}") 'Fin de datos adicionales
            swriter.WriteLine("~") 'Fin de muchas otras líneas, se debe escribir el carácter ~ 

            ' Flush runs before resultado is set, so a failed final write still returns False.
            swriter.WriteLine("\") 'Fin de page
            swriter.Flush()
            resultado = True

        Catch ex As Exception
            ' On failure the file can remain on disk partly written; the message joins path and
            ' exception text with carriage returns.
            Mensaje = "No fué posible crear el archivo o está incompleto." &
                    Chr(13) & "Archivo : " & path &
                    Chr(13) & Chr(13) & Chr(13) &
                    "Mensaje de Error: " & ex.Message

            resultado = False
        Finally
            ' Closing in Finally releases the file whether writing succeeded or not.
            If Not IsNothing(swriter) Then swriter.Close()
        End Try

        If resultado Then
            ' Mensaje gets the success text only when everything was written.
            Mensaje = "El archivo " & path & " se generó satisfactoriamente."
        End If
        Return resultado
    End Function

End Class
