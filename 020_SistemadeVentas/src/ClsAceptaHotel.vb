' Builds one pipe-delimited text file for an electronic tax document from the sale held in
' MdlVariables.dic_documento and the detail rows in MdlVariables.dgvdetalle_g, adding company,
' client, article, family, unit, payment-condition and collector data read from several databases.
' Each data object is constructed right after an oConexión.BDD_ call and receives
' MdlVariables.StrCon as it stands at that moment, so the order of those pairs decides which
' database each object reads. The file is made of sections separated by "~" lines, each holding
' records whose fields are joined by "|" and ended by "}", with a final "\" line. It is first
' written under directorio2\CodSII and, only when every section was written, copied to
' directorio1. After a successful copy the document header is marked as printed and a notification
' is shown.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar

Public Class ClsAceptaHotel
    ''' <summary>
    ''' Used only to switch the active database before each group of data objects is created in
    ''' Archivo.
    ''' </summary>
    Private oConexión As ClsConexión
    ''' <summary>
    ''' These data objects are created inside Archivo rather than in the constructor, so each call
    ''' gets fresh instances bound to the databases selected there.
    ''' </summary>
    Dim unEncabezado As ClsEncabezado
    Dim Documentos As ClsMDocumentos
    Dim unParametro As ParametrosVen
    Dim unRegistro As Registro
    Dim unCliente As Clientes
    Dim unContacto As ClsContactos
    Dim unaRegion As ClsRegion
    Dim unArticulo As Articulos
    Dim unUniMed As Unidades
    Dim unaFamilia As Familias
    Dim unCobrador As Cobradores
    Dim unaFormaPago As ClsCondicionPago
    ''' <summary>
    ''' Win32 API that creates every missing directory along a path; the last component is created
    ''' only when the path ends in a backslash, which Create_Directory guarantees before calling it.
    ''' </summary>
    Private Declare Function MakeSureDirectoryPathExists Lib "imagehlp.dll" (ByVal lpPath As String) As Long
    ''' <summary>
    ''' Returns False when the directory already existed, and also when it was missing and now
    ''' exists after the create attempt. It returns True only when the directory is still absent
    ''' after MakeSureDirectoryPathExists was called.
    ''' </summary>
    Private Function Create_Directory(ByVal sDirPath As String) As Boolean
        Dim lReturn As Boolean = False
        'Make sure that there is a slash.
        If Strings.Right(sDirPath, 1) <> "\" Then sDirPath = sDirPath & "\"
        'If doesnt exist, create a directory
        If Strings.Len(Dir$(sDirPath, FileAttribute.Directory)) = 0 Then
            ' Create the directory path.
            MakeSureDirectoryPathExists(sDirPath)

            If Strings.Len(Dir$(sDirPath, FileAttribute.Directory)) = 0 Then

                lReturn = True
            Else

                lReturn = False
            End If    ' End of the check for the path.
        End If    ' Dir().

        Return lReturn
    End Function

    ''' <summary>
    ''' Only the connection helper is built here; every data object waits until Archivo has selected
    ''' its database.
    ''' </summary>
    Public Sub New()
        oConexión = New ClsConexión
    End Sub
    ''' <summary>
    ''' est_arch becomes True only after the closing "\" line is written and flushed. It decides
    ''' both whether the backup is copied in Finally and whether the header is marked as printed at
    ''' the end.
    ''' </summary>
    Public Sub Archivo()
        Dim est_arch As Boolean
        Dim msj_error As String = Nothing
        ' Units, articles and families come from the first database; the parameter, header,
        ' document-type and payment-condition objects from the second; region and company registry
        ' from the third; clients and contacts from the fourth; collectors from the last.
        oConexión.BDD_("Inventario")
        unUniMed = New Unidades(MdlVariables.StrCon)
        unArticulo = New Articulos(MdlVariables.StrCon)
        unaFamilia = New Familias(MdlVariables.StrCon)
        oConexión.BDD_("ventas")
        unParametro = New ParametrosVen(MdlVariables.StrCon)
        unEncabezado = New ClsEncabezado(MdlVariables.StrCon)
        Documentos = New ClsMDocumentos(MdlVariables.StrCon)
        unaFormaPago = New ClsCondicionPago(MdlVariables.StrCon)

        oConexión.BDD_("alremex")
        unaRegion = New ClsRegion(MdlVariables.StrCon)
        unRegistro = New Registro(MdlVariables.StrCon)

        oConexión.BDD_("Contabilidad")
        unCliente = New Clientes(MdlVariables.StrCon)
        unContacto = New ClsContactos(MdlVariables.StrCon)

        oConexión.BDD_("Cobranzas")
        unCobrador = New Cobradores(MdlVariables.StrCon)

        ' Several of these locals keep their empty initial value for the whole method; where one
        ' of them is written to the file, it produces an empty field.
        Dim CodDoc As String = ""
        Dim NumDoc As String = ""
        Dim CodVen As String = ""
        Dim RsVende As String = ""
        Dim CodSuc As String = ""
        Dim RsSucur As String = ""
        Dim tip_inv As String = ""
        Dim RazRef1 As String = ""
        Dim TipDoc As String = ""
        Dim Tipref1 As String = ""
        Dim Foliref1 As String = ""
        Dim Fchref1 As String = ""
        Dim motref1 As String = ""
        Dim tigenref2 As String = ""
        Dim tidocref2 As String = ""
        Dim fodocref2 As String = ""
        Dim fedocref2 As String = ""
        Dim motdocref2 As String = ""
        Dim tigenref3 As String = ""
        Dim tidocref3 As String = ""
        Dim fodocref3 As String = ""
        Dim fedocref3 As String = ""
        Dim motdocref3 As String = ""
        Dim raz_cte As String = ""
        Dim Psw_Pro As String = ""
        Dim US_ID_Pro As String = ""
        Dim raz_aux As String = ""
        Dim referencia3 As String = ""
        Dim tgh_raz As String = ""
        Dim tgh_tgh As String = ""
        Dim tgh_vuf As String = ""
        Dim tgh_rad As String = ""
        Dim tgh_rai As String = ""
        Dim tgh_mel As String = ""
        Dim tgh_cal As String = ""
        Dim tgh_put As String = ""
        Dim est_mensaje As String = ""
        Dim id_commit As String = ""
        Dim indicador_pago As String = ""
        Dim monente As String = ""
        Dim monexento As String = ""
        Dim tasaiva As String = ""
        Dim iva As String = ""
        Dim monttotal As String = ""
        Dim montopagado As String = ""
        Dim traslado As String = ""
        Dim grabar_dere As String = ""
        Dim des_liney As String = ""
        Dim des_art As String = ""
        Dim ctics As String = ""
        Dim diferencia As String = ""
        Dim men_des As String = ""
        Dim unidadm_des As String = ""
        Dim preuni_des As String = ""
        Dim descuent_pet As String = ""
        Dim digliney As String = ""
        Dim monto_pod As String = ""
        Dim cod_usdev As String = ""
        Dim var_paquete As String = ""
        Dim nomdev As String = ""
        Dim monnetodev As String = ""
        Dim montexentodev As String = ""
        Dim iva_dev As String = ""
        Dim tgh_fed1 As String = ""
        Dim tgh_fenv1 As String = ""
        Dim tgh_latd1 As String = ""
        Dim tgh_subd1 As String = ""
        Dim tgh_dird1 As String = ""
        Dim tgh_pevd As String = ""
        Dim tgh_cod As String = ""
        Dim tgh_esr As String = ""
        Dim ResultadoT As Byte = 0
        Dim nombre_tabla As String = ""
        Dim cursor_det As Integer = 0
        Dim totgen_det As String = ""
        Dim codigoglo As String = ""
        Dim codbusg As String = ""
        Dim cod_afe As String = ""
        Dim cod_ite As String = ""
        Dim a_a_g As String = ""
        Dim medalt As String = ""
        Dim nomunidal As String = ""
        Dim cod_sii As String = ""

        Dim string_tipos As String = ""
        Dim string_folios As String = ""
        Dim string_fechas As String = ""
        Dim string_idTaxonomia As String = ""
        Dim string_coment As String = ""
        Dim string_glosa As String = ""
        Dim string_items As String = ""
        Dim string_finItemsn As String = ""

        ' The Boolean returned by each Leer is not acted on. The empty If blocks let the method
        ' continue with whatever the object holds, whether or not a row was found.
        If unRegistro.Leer Then
        End If
        If unParametro.Leer Then
        End If
        ' The document type is looked up by group and code from the sale. Its CodSII then names
        ' the output files and selects the header texts and exemption rules below.
        Documentos.Grupo = MdlVariables.dic_documento("GruDoc").ToString
        Documentos.coddoc = MdlVariables.dic_documento("CodDoc").ToString
        If Documentos.Leer Then
        End If

        unCliente.rutcte = MdlVariables.dic_documento("Rutcte").ToString
        If unCliente.Leer(0) Then
        End If

        ' This is set from the company commune and later overwritten with the branch commune
        ' before the issuer record is written.
        unaRegion.Id_Comuna = unRegistro.comemp
        ' When CodlocAct converts to True, the branch code from the sale is used. If that branch
        ' is found, its commune replaces the company commune.
        If MdlVariables.dic_documento("CodlocAct") Then
            unRegistro.codsuc = MdlVariables.dic_documento("Codloc")
            If unRegistro.Leer_Sucursal(0) Then
                unRegistro.comemp = unRegistro.comsuc
            End If
        End If
        ' Both directories are tested, and the method stops before any file is opened if either is
        ' missing.
        If Not IO.Directory.Exists(unParametro.directorio1) Or Not IO.Directory.Exists(unParametro.directorio2) Then
            MessageBox.Show("Verifique que los directorios existan", "alerta", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' With directorio1 "C:\Out\", CodSII 33 and Numinv 1500, the trailing backslash is trimmed
        ' before one is added, giving "C:\Out\33_1500.txt". The backup path becomes
        ' directorio2\33\33_1500.txt.
        Dim path_archivo_nombre As String = unParametro.directorio1.TrimEnd("\") & "\" & Documentos.CodSII.ToString() & "_" & MdlVariables.dic_documento("Numinv").ToString & ".txt"
        ' Creates the per-document-type subfolder of directorio2, because the backup file below is
        ' opened inside it.
        Dim noExistieDir As Boolean = Create_Directory(unParametro.directorio2 & "\" & Documentos.CodSII)
        Dim path_archivo_nombre_backup As String = unParametro.directorio2.TrimEnd("\") & "\" & Documentos.CodSII.ToString() & "\" & Documentos.CodSII.ToString() & "_" & MdlVariables.dic_documento("Numinv").ToString & ".txt"
        ' Only the backup path is checked. Answering No leaves both files untouched, while Yes
        ' falls through so the writer below truncates the existing backup.
        If IO.File.Exists(path_archivo_nombre_backup) Then
            If (MessageBoxEx.Show("Archivo Existente. ¿ Desea Sobreescribirlo ?", "Confirmación", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes) Then
            Else
                Exit Sub
            End If
        End If
        ' Append is False, so any earlier content is discarded. Encoding.Default writes in the
        ' system's ANSI code page. The writer is opened before the Try, so the Catch and Finally
        ' below cover only the writing.
        Dim swArchivo As New IO.StreamWriter(path_archivo_nombre_backup, False, System.Text.Encoding.Default)
        Dim nombre_tipo As String
        Try
            unaFormaPago.codpag = MdlVariables.dic_documento("CodPag").ToString
            cod_sii = Documentos.CodSII.ToString
            ' nombre_tipo is used only in the mail text at the end. Any CodSII other than 61, 33
            ' or 34 receives the debit-note wording.
            Select Case cod_sii
                Case "61"
                    nombre_tipo = "NOTA DE CREDITO ELECTRONICA" 'NOTA DE CREDITO
                Case "33"
                    nombre_tipo = "FACTURA ELECTRONICA"
                Case "34"
                    nombre_tipo = "FACTURA EXENTA ELECTRONICA"
                Case Else
                    nombre_tipo = "NOTA DE DEBITO ELECTRONICA" '56
            End Select
            Dim fechadto As Date = Convert.ToDateTime(MdlVariables.dic_documento("F_Dto").ToString)
            Dim fechavange As Date = Convert.ToDateTime(MdlVariables.dic_documento("F_Vto").ToString)
            NumDoc = MdlVariables.dic_documento("Numinv")
            ' PadLeft(2) pads with a space, which Replace turns into a zero, so month 3 becomes "
            ' 3" and then "03", giving a yyyy-MM-dd string.
            Dim fec_emi As String = fechadto.Year.ToString + "-" + fechadto.Month.ToString.PadLeft(2).Replace(" ", "0") + "-" + fechadto.Day.ToString.PadLeft(2).Replace(" ", "0")
            string_glosa = ""
            ' IIf evaluates both branches, so tippag + 1 is computed even when Leer fails; the
            ' result is then used only if Leer succeeded. A found condition with tippag 0 writes
            ' "1", and a missing condition also writes "1".
            Dim tipofdp As String = IIf(unaFormaPago.Leer(), unaFormaPago.tippag + 1, 1)
            Dim fvaljust As String = fechavange.Year.ToString + "-" + fechavange.Month.ToString.PadLeft(2).Replace(" ", "0") + "-" + fechavange.Day.ToString.PadLeft(2).Replace(" ", "0")
            ' Header record, in order: SII code, folio, issue date, two empty fields, an empty
            ' glosa, the payment indicator and the due date.
            swArchivo.Write(cod_sii)
            swArchivo.Write("|")

            swArchivo.Write(NumDoc)
            swArchivo.Write("|")

            swArchivo.Write(fec_emi)
            swArchivo.Write("|")

            swArchivo.Write(tip_inv)
            swArchivo.Write("|")

            swArchivo.Write(TipDoc)
            swArchivo.Write("|")

            swArchivo.Write(string_glosa)
            swArchivo.Write("|")

            swArchivo.Write(tipofdp)
            swArchivo.Write("|")

            swArchivo.Write(fvaljust)
            swArchivo.WriteLine("}")

            unaRegion.Id_Comuna = unRegistro.comsuc
            ' Issuer RUT is the number and check digit joined by a dash, so rutemp 76123456 with
            ' digemp 7 gives "76123456-7".
            Dim razonsender As String = unRegistro.rutemp.ToString & "-" & unRegistro.digemp.ToString
            ' The second issuer field is the company name padded to 40 and the third is giremp
            ' padded to 80. PadRight only pads, so longer values are written whole and the field
            ' widths can grow.
            Dim giro_emisor As String = unRegistro.empresa.PadRight(40)
            Dim Direcc_emisor As String = unRegistro.giremp.PadRight(80)
            Dim actecoSender As String = unRegistro.codact.ToString
            Dim codSender As String
            Dim cod_emicor As String
            ' Or evaluates every test. In VB a Nothing string compares equal to "", so a Nothing
            ' codigosii is handled without an exception. When codigosii is empty or "0", both
            ' branch-code fields are written empty. Otherwise they hold the sale's Sucursal padded
            ' to 20 and the trimmed codigosii.
            If unRegistro.codigosii Is Nothing Or unRegistro.codigosii = "" Or unRegistro.codigosii = "0" Then
                codSender = ""
                cod_emicor = ""
            Else
                codSender = MdlVariables.dic_documento("Sucursal").ToString.PadRight(20)
                cod_emicor = unRegistro.codigosii.ToString.Trim
            End If
            ' The issuer address, commune and city written next are taken from unRegistro after
            ' this call.
            unRegistro.leer_comuna()
            Dim dir_emisor As String = unRegistro.dirsuc.PadRight(60)
            Dim com_emisor As String = unRegistro.comuna.PadRight(20)
            Dim ciud_emisor As String = unRegistro.ciudad.PadRight(15)
            ' The last issuer field is the seller code chosen in the sale, taken as is.
            Dim CodVenREC As String = MdlVariables.dic_documento("CmbCodven").ToString
            swArchivo.Write(razonsender)
            swArchivo.Write("|")

            swArchivo.Write(giro_emisor)
            swArchivo.Write("|")

            swArchivo.Write(Direcc_emisor)
            swArchivo.Write("|")

            swArchivo.Write(actecoSender)
            swArchivo.Write("|")

            swArchivo.Write(codSender)
            swArchivo.Write("|")

            swArchivo.Write(cod_emicor)
            swArchivo.Write("|")

            swArchivo.Write(dir_emisor)
            swArchivo.Write("|")

            swArchivo.Write(com_emisor)
            swArchivo.Write("|")

            swArchivo.Write(ciud_emisor)
            swArchivo.Write("|")

            swArchivo.Write(CodVenREC)
            swArchivo.WriteLine("}")

            ' The client's commune code is copied into idcomuna so that leer_comuna can fill
            ' nomcom, used for the receiver commune below.
            unCliente.idcomuna = unCliente.comcte
            If unCliente.leer_comuna Then
            End If

            ' The receiver RUT and name come from the sale itself, not from the client record.
            ' Business line, address, commune and city come from unCliente.
            Dim rut_client As String = MdlVariables.dic_documento("Rutcte").ToString & "-" & MdlVariables.dic_documento("Digver").ToString
            Dim codcte As String = unCliente.codcte
            ' The receiver name is padded to 100, the contact to 80, the address to 60, the
            ' commune to 20 and the city to 15, matching the widths used for the issuer.
            Dim razonRec As String = MdlVariables.dic_documento("Nomcte").ToString.PadRight(100)
            Dim giro_recep As String = unCliente.gircte.PadRight(40)
            Dim contacto As String = MdlVariables.dic_documento("Contacto").ToString.PadRight(80)
            Dim Direcc_recep As String = unCliente.dircte.PadRight(60)
            Dim com_recep As String = unCliente.nomcom.PadRight(20)
            Dim ciud_recep As String = unCliente.ciudad.PadRight(15)
            swArchivo.Write(rut_client)
            swArchivo.Write("|")

            swArchivo.Write(codcte)
            swArchivo.Write("|")

            swArchivo.Write(razonRec)
            swArchivo.Write("|")

            swArchivo.Write(giro_recep)
            swArchivo.Write("|")

            swArchivo.Write(contacto)
            swArchivo.Write("|")

            swArchivo.Write(Direcc_recep)
            swArchivo.Write("|")

            swArchivo.Write(com_recep)
            swArchivo.Write("|")

            swArchivo.Write(ciud_recep)
            swArchivo.WriteLine("}")
            ' traslado is never assigned, so this record is always five empty fields, "||||}".
            swArchivo.Write(traslado)
            swArchivo.Write("|")

            swArchivo.Write(traslado)
            swArchivo.Write("|")

            swArchivo.Write(traslado)
            swArchivo.Write("|")

            swArchivo.Write(traslado)
            swArchivo.Write("|")

            swArchivo.Write(traslado)
            swArchivo.WriteLine("}")

            ' Removing dots strips thousands separators, so "1.190.000" is written as "1190000".
            monente = MdlVariables.dic_documento("Neto").ToString.Replace(".", "")
            monexento = MdlVariables.dic_documento("Exento").ToString.Replace(".", "")
            tasaiva = MdlVariables.dic_documento("PorIva").ToString.Replace(".", "")
            iva = MdlVariables.dic_documento("Iva").ToString.Replace(".", "")
            monttotal = MdlVariables.dic_documento("Total").ToString.Replace(".", "")
            ' The paid-amount field is always empty.
            montopagado = ""
            swArchivo.Write(monente)
            swArchivo.Write("|")

            swArchivo.Write(monexento)
            swArchivo.Write("|")

            swArchivo.Write(tasaiva)
            swArchivo.Write("|")

            swArchivo.Write(iva)
            swArchivo.Write("|")

            swArchivo.Write(monttotal)
            swArchivo.Write("|")

            swArchivo.Write(montopagado)
            swArchivo.WriteLine("}")

            ' This line closes the header sections; the detail lines follow.
            swArchivo.WriteLine("~")

            Dim lInea As String = Nothing
            Dim MtotLinDet As Double
            Dim DesDetLin As String = Nothing
            Dim unUniMedCD As String = Nothing
            ' Each grid row becomes one detail record. Rows whose nomart is DBNull, or equal to
            ' Nothing, are skipped entirely, so they add no line to the file.
            For Each row As DataGridViewRow In MdlVariables.dgvdetalle_g.Rows
                MtotLinDet = 0
                If Not IsDBNull(row.Cells("nomart").Value) Then
                    If row.Cells("nomart").Value <> Nothing Then
                        MtotLinDet = Convert.ToDouble(row.Cells("pretot").Value) 'Monto Total de la Linea de Detalle
                        MdlVariables.codigobus = row.Cells("codbus").Value.ToString
                        unArticulo.codbus = MdlVariables.codigobus
                        ' The article found by codbus provides the alternate unit, the family and
                        ' the item code used below. If no article is found, the object keeps its
                        ' previous values.
                        If unArticulo.Leer(False) Then
                        End If
                        unUniMed.coduni = unArticulo.medalt
                        If unUniMed.Leer() Then
                            unUniMedCD = unUniMed.nomuni.Trim
                        End If
                        string_items = ""
                        ' Always exactly 45 characters: a 10-character name is followed by 35
                        ' spaces, and a 60-character name is cut after the 45th.
                        Dim desart As String = row.Cells("nomart").Value.ToString.PadRight(100).Substring(0, 45)
                        Dim desliney As String = ""
                        If Not IsDBNull(row.Cells("glolin").Value) Then
                            desliney = row.Cells("glolin").Value
                        End If
                        ' The decimal comma becomes a dot and a ".0000" tail is dropped, so
                        ' "2,0000" becomes "2" while "2,5000" stays "2.5000". A quantity of "0" is
                        ' written as an empty field.
                        Dim IndCant As String = row.Cells("cantidad").Value.ToString.Replace(",", ".")
                        IndCant = IndCant.Replace(".0000", "")
                        If IndCant = "0" Then IndCant = ""
                        ' The unit defaults to "SER", is replaced by abruni when the row has one,
                        ' and is blanked when the line total is zero.
                        Dim unidadm As String = "SER"
                        If Not IsDBNull(row.Cells("abruni").Value) Then
                            unidadm = row.Cells("abruni").Value
                        End If
                        If row.Cells("pretot").Value = 0 Then
                            unidadm = ""
                        End If
                        Dim PreUni As String
                        ' Moneda "1" takes preuni, and any other value takes preunipar; the last
                        ' assignment in each branch is what is written. In the second branch, dots
                        ' are removed before the comma becomes a dot, so "1.234,5600" becomes
                        ' "1234.5600".
                        If MdlVariables.dic_documento("Moneda") = "1" Then
                            PreUni = row.Cells("preuni").Value.ToString.Replace(",", ".").TrimEnd("0").TrimEnd(".")
                            PreUni = row.Cells("preuni").Value.ToString.Replace(",", ".")
                            PreUni = row.Cells("preuni").Value.ToString.Replace(",", ".")
                        Else
                            PreUni = row.Cells("preunipar").Value.ToString.Replace(",", ".").TrimEnd("0").TrimEnd(".")
                            PreUni = row.Cells("preunipar").Value.ToString.Replace(",", ".")
                            PreUni = row.Cells("preunipar").Value.ToString.Replace(".", "").Replace(",", ".")
                        End If
                        ' "1500.0000" becomes "1500", and a price of "0" is written as an empty
                        ' field.
                        PreUni = PreUni.Replace(".0000", "")
                        If PreUni = "0" Then PreUni = ""
                        Dim DescP As String = ""
                        Dim DescMo As String = ""
                        Dim MonTotLin As String
                        ' The line total follows the same currency rule as the unit price. After
                        ' the ".0000" tail is removed, an empty result becomes "0" rather than an
                        ' empty field.
                        If MdlVariables.dic_documento("Moneda") = "1" Then
                            MonTotLin = row.Cells("pretot").Value.ToString.Replace(",", ".")
                        Else
                            MonTotLin = row.Cells("pretotpar").Value.ToString.Replace(".", "").Replace(",", ".")
                        End If

                        MonTotLin = MonTotLin.Replace(".0000", "")
                        If MonTotLin = "" Then MonTotLin = "0"
                        Dim ItCod As String = "SERVICIO"
                        ' The exemption indicator is reset to "" for each row. When the family is
                        ' found, every line of a CodSII 34 document gets "1", and other documents
                        ' get "1" only when the family's exento is not 0. An unknown family leaves
                        ' the indicator empty.
                        unaFamilia.codfam = unArticulo.codfam
                        If unaFamilia.Leer Then
                            If Documentos.CodSII = "34" Then
                                string_items = "1"
                            Else
                                string_items = IIf(unaFamilia.exento = 0, "", "1")
                            End If
                        End If
                        ' The item code written is always the codalt of the article last loaded,
                        ' which replaces the "SERVICIO" default.
                        ItCod = unArticulo.codalt
                        ' Detail record: exemption indicator, 45-character name, line description,
                        ' quantity, unit, unit price, two empty discount fields, line total and
                        ' item code.
                        swArchivo.Write(string_items)
                        swArchivo.Write("|")

                        swArchivo.Write(desart)
                        swArchivo.Write("|")

                        swArchivo.Write(desliney)
                        swArchivo.Write("|")

                        swArchivo.Write(IndCant)
                        swArchivo.Write("|")

                        swArchivo.Write(unidadm)
                        swArchivo.Write("|")

                        swArchivo.Write(PreUni)
                        swArchivo.Write("|")

                        swArchivo.Write(DescP)
                        swArchivo.Write("|")

                        swArchivo.Write(DescMo)
                        swArchivo.Write("|")

                        swArchivo.Write(MonTotLin)
                        swArchivo.Write("|")

                        swArchivo.Write(ItCod)
                        swArchivo.WriteLine("}")

                    End If
                End If
            Next

            ' Closes the detail section. The record that follows is built only from empty
            ' variables, so it is written as "||||}".
            swArchivo.WriteLine("~")
            swArchivo.Write(tip_inv)
            swArchivo.Write("|")

            swArchivo.Write(tip_inv)
            swArchivo.Write("|")

            swArchivo.Write(tip_inv)
            swArchivo.Write("|")

            swArchivo.Write(string_finItemsn)
            swArchivo.Write("|")

            swArchivo.Write(tip_inv)
            swArchivo.WriteLine("}")
            swArchivo.WriteLine("~")

            Dim Tip_ref As String = ""
            Dim IndGloDoc As String = ""
            Dim Fol_ref As String = ""
            Dim fch_ref As String = ""
            Dim RazRefer As String = ""
            Dim codrefnumrel As String = ""
            ' Up to three references are written, each only when its type value is above zero.
            ' CInt on a non-numeric value throws and sends control to the Catch, leaving the file
            ' incomplete.
            If CInt(MdlVariables.dic_documento("cmbTipref1")) > 0 Then
                Dim FechaDoc As Date = Convert.ToDateTime(MdlVariables.dic_documento("dtpFecref1").ToString)
                Tip_ref = MdlVariables.dic_documento("cmbTipref1").ToString
                IndGloDoc = "0"
                Fol_ref = MdlVariables.dic_documento("Docref1").ToString
                fch_ref = FechaDoc.Year.ToString + "-" + FechaDoc.Month.ToString.PadLeft(2).Replace(" ", "0") + "-" + FechaDoc.Day.ToString.PadLeft(2).Replace(" ", "0")
                ' For CodSII 55, 56, 60 or 61 the reason code is CodMotivo + 1, so CodMotivo 0
                ' writes "1"; every other document writes 0. Only the first reference carries a
                ' reason code and the Motivo text.
                RazRefer = IIf(Documentos.CodSII = 55 Or Documentos.CodSII = 56 Or Documentos.CodSII = 60 Or Documentos.CodSII = 61, CInt(MdlVariables.dic_documento("CodMotivo")) + 1, 0) ' Mot. Devdec Nota de Credi
                codrefnumrel = MdlVariables.dic_documento("Motivo").ToString
                swArchivo.Write(Tip_ref)
                swArchivo.Write("|")

                swArchivo.Write(IndGloDoc)
                swArchivo.Write("|")

                swArchivo.Write(Fol_ref)
                swArchivo.Write("|")

                swArchivo.Write(fch_ref)
                swArchivo.Write("|")

                swArchivo.Write(RazRefer)
                swArchivo.Write("|")

                swArchivo.Write(codrefnumrel)
                swArchivo.WriteLine("}")
            End If

            ' Resetting between references keeps values from an earlier reference out of a later
            ' one. A skipped reference writes nothing at all.
            Tip_ref = ""
            IndGloDoc = ""
            Fol_ref = ""
            fch_ref = ""
            RazRefer = ""
            codrefnumrel = ""
            If CInt(MdlVariables.dic_documento("cmbTipref2")) > 0 Then
                Dim FechaDoc As Date = Convert.ToDateTime(MdlVariables.dic_documento("dtpFecref2").ToString)
                Tip_ref = MdlVariables.dic_documento("cmbTipref2").ToString
                IndGloDoc = "0"
                Fol_ref = MdlVariables.dic_documento("Docref2").ToString
                fch_ref = FechaDoc.Year.ToString + "-" + FechaDoc.Month.ToString.PadLeft(2).Replace(" ", "0") + "-" + FechaDoc.Day.ToString.PadLeft(2).Replace(" ", "0")
                RazRefer = 0
                codrefnumrel = ""
                swArchivo.Write(Tip_ref)
                swArchivo.Write("|")

                swArchivo.Write(IndGloDoc)
                swArchivo.Write("|")

                swArchivo.Write(Fol_ref)
                swArchivo.Write("|")

                swArchivo.Write(fch_ref)
                swArchivo.Write("|")

                swArchivo.Write(RazRefer)
                swArchivo.Write("|")

                swArchivo.Write(codrefnumrel)
                swArchivo.WriteLine("}")
            End If
            Tip_ref = ""
            IndGloDoc = ""
            Fol_ref = ""
            fch_ref = ""
            RazRefer = ""
            codrefnumrel = ""
            If CInt(MdlVariables.dic_documento("cmbTipref3")) > 0 Then
                Dim FechaDoc As Date = Convert.ToDateTime(MdlVariables.dic_documento("dtpFecref3").ToString)
                Tip_ref = MdlVariables.dic_documento("cmbTipref3").ToString
                IndGloDoc = "0"
                Fol_ref = MdlVariables.dic_documento("Docref3").ToString
                fch_ref = FechaDoc.Year.ToString + "-" + FechaDoc.Month.ToString.PadLeft(2).Replace(" ", "0") + "-" + FechaDoc.Day.ToString.PadLeft(2).Replace(" ", "0")
                RazRefer = 0
                codrefnumrel = ""
                swArchivo.Write(Tip_ref)
                swArchivo.Write("|")

                swArchivo.Write(IndGloDoc)
                swArchivo.Write("|")

                swArchivo.Write(Fol_ref)
                swArchivo.Write("|")

                swArchivo.Write(fch_ref)
                swArchivo.Write("|")

                swArchivo.Write(RazRefer)
                swArchivo.Write("|")

                swArchivo.Write(codrefnumrel)
                swArchivo.WriteLine("}")
            End If

            ' After any references, one record with six empty fields, "|||||}", is always written,
            ' followed by the section separator.
            Tip_ref = ""
            IndGloDoc = ""
            Fol_ref = ""
            fch_ref = ""
            RazRefer = ""
            codrefnumrel = ""
            swArchivo.Write(Tip_ref)
            swArchivo.Write("|")

            swArchivo.Write(IndGloDoc)
            swArchivo.Write("|")

            swArchivo.Write(Fol_ref)
            swArchivo.Write("|")

            swArchivo.Write(fch_ref)
            swArchivo.Write("|")

            swArchivo.Write(RazRefer)
            swArchivo.Write("|")

            swArchivo.Write(codrefnumrel)
            swArchivo.WriteLine("}")
            swArchivo.WriteLine("~")

            Dim NomVen As String
            ' The client's collector, as in ClsAcepta. NomVen falls back to "INDEFINIDO" when no collector is found.
            unCobrador.codcob = unCliente.cobrador
            If unCobrador.Leer() Then
                NomVen = unCobrador.nomcob
            Else
                NomVen = "INDEFINIDO"
            End If
            ' Each referencia setting picks the value for one labelled field. 0 gives empty, 1
            ' gives the collector name, and 2 to 7 give Vendedor, Sucursal, Bodega, Centro,
            ' Analisis or Glosa from the sale. The label and value are joined by ";", so label
            ' "VEND" with vendor "V01" gives "VEND;V01". Any other setting leaves the string
            ' empty.
            Select Case unParametro.referencia1
                Case 0
                    string_tipos = ""
                Case 1
                    string_tipos = unParametro.etiq_ref1.Trim + ";" + NomVen
                Case 2
                    string_tipos = unParametro.etiq_ref1.Trim + ";" + MdlVariables.dic_documento("Vendedor").ToString.Trim
                Case 3
                    string_tipos = unParametro.etiq_ref1.Trim + ";" + MdlVariables.dic_documento("Sucursal").ToString.Trim
                Case 4
                    string_tipos = unParametro.etiq_ref1.Trim + ";" + MdlVariables.dic_documento("Bodega").ToString.Trim
                Case 5
                    string_tipos = unParametro.etiq_ref1.Trim + ";" + MdlVariables.dic_documento("Centro").ToString.Trim
                Case 6
                    string_tipos = unParametro.etiq_ref1.Trim + ";" + MdlVariables.dic_documento("Analisis").ToString.Trim
                Case 7
                    string_tipos = unParametro.etiq_ref1.Trim + ";" + MdlVariables.dic_documento("Glosa").ToString.Trim
            End Select
            ' Same choice as above for the second label, written into the second field of the
            ' final record.
            Select Case unParametro.referencia2
                Case 0
                    string_folios = ""
                Case 1
                    string_folios = unParametro.etiq_ref2.Trim + ";" + NomVen
                Case 2
                    string_folios = unParametro.etiq_ref2.Trim + ";" + MdlVariables.dic_documento("Vendedor").ToString.Trim
                Case 3
                    string_folios = unParametro.etiq_ref2.Trim + ";" + MdlVariables.dic_documento("Sucursal").ToString.Trim
                Case 4
                    string_folios = unParametro.etiq_ref2.Trim + ";" + MdlVariables.dic_documento("Bodega").ToString.Trim
                Case 5
                    string_folios = unParametro.etiq_ref2.Trim + ";" + MdlVariables.dic_documento("Centro").ToString.Trim
                Case 6
                    string_folios = unParametro.etiq_ref2.Trim + ";" + MdlVariables.dic_documento("Analisis").ToString.Trim
                Case 7
                    string_folios = unParametro.etiq_ref2.Trim + ";" + MdlVariables.dic_documento("Glosa").ToString.Trim
            End Select
            ' Same choice for the third label, written into the third field.
            Select Case unParametro.referencia3
                Case 0
                    string_fechas = ""
                Case 1
                    string_fechas = unParametro.etiq_ref3.Trim + ";" + NomVen
                Case 2
                    string_fechas = unParametro.etiq_ref3.Trim + ";" + MdlVariables.dic_documento("Vendedor").ToString.Trim
                Case 3
                    string_fechas = unParametro.etiq_ref3.Trim + ";" + MdlVariables.dic_documento("Sucursal").ToString.Trim
                Case 4
                    string_fechas = unParametro.etiq_ref3.Trim + ";" + MdlVariables.dic_documento("Bodega").ToString.Trim
                Case 5
                    string_fechas = unParametro.etiq_ref3.Trim + ";" + MdlVariables.dic_documento("Centro").ToString.Trim
                Case 6
                    string_fechas = unParametro.etiq_ref3.Trim + ";" + MdlVariables.dic_documento("Analisis").ToString.Trim
                Case 7
                    string_fechas = unParametro.etiq_ref3.Trim + ";" + MdlVariables.dic_documento("Glosa").ToString.Trim
            End Select

            ' Trailing whitespace and "^" characters are trimmed alternately, up to ten times
            ' each. "ABC^^ " loses the space first and then both carets, leaving "ABC".
            string_coment = MdlVariables.dic_documento("Comentarios").ToString
            For SoloTresCaracteresAlFinal As Integer = 1 To 10
                string_coment = string_coment.TrimEnd()
                string_coment = string_coment.TrimEnd("^")
            Next

            ' The recipient address is padded to 50, while the issuer address is written as
            ' stored.
            Dim email_destinatario As String = unCliente.emacte.PadRight(50)
            Dim email_emisor As String = unRegistro.emaemp
            Dim glosa_correo As String
            ' For example, "FACTURA ELECTRONICA FOLIO NRO. 1500 POR $ 1190000.- DE " followed by
            ' the trimmed company name. The amount is the total after its dots were removed.
            glosa_correo = nombre_tipo & " FOLIO NRO. " & NumDoc & " POR $ " & monttotal & ".- DE " & unRegistro.empresa.Trim(" ")
            ' Final record: the three labelled references, the comment, both mail addresses and
            ' the mail text.
            swArchivo.Write(string_tipos)
            swArchivo.Write("|")

            swArchivo.Write(string_folios)
            swArchivo.Write("|")

            swArchivo.Write(string_fechas)
            swArchivo.Write("|")

            swArchivo.Write(string_coment)
            swArchivo.Write("|")

            swArchivo.Write(email_destinatario)
            swArchivo.Write("|")

            swArchivo.Write(email_emisor)
            swArchivo.Write("|")

            swArchivo.Write(glosa_correo)
            swArchivo.WriteLine("}")

            swArchivo.WriteLine("~")
            ' The "\" line ends the file. Flush runs before est_arch is set, so a failure while
            ' flushing still counts as a failed file.
            swArchivo.WriteLine("\")
            swArchivo.Flush()
            est_arch = True

        Catch ex As Exception
            ' The message names the backup path, because that is the file left incomplete.
            ' est_arch stays False, so no copy is made to directorio1.
            msj_error = "No fué posible crear el archivo o está incompleto." & vbCr _
                        & "Archivo : " & path_archivo_nombre_backup & vbCr & vbCr & vbCr _
                        & "Mensaje de Error: " & ex.Message
            est_arch = False
            Log(MdlVariables.dirdellog, $"ERROR – ‘{"Al Generar Archivo (ClsAceptaHotel)" & msj_error}’", ex.StackTrace, False, MessageBoxIcon.Information, "Cuadro de Mensaje", False)
        Finally
            ' This runs whether or not writing succeeded. The backup file, complete or partial, is
            ' closed, and only a complete one is copied over any file of the same name in directorio1.
            Try
                ' Only DirectoryNotFoundException is handled here; any other exception from Close
                ' or Copy leaves Archivo.
                If swArchivo IsNot Nothing Then
                    swArchivo.Close()
                    If est_arch Then IO.File.Copy(path_archivo_nombre_backup, path_archivo_nombre, True)
                End If
            Catch ex As IO.DirectoryNotFoundException
                msj_error = ex.Message
                Log(MdlVariables.dirdellog, $"ERROR – ‘{"Al Realizar Respaldo (ClsAceptaHotel)" & msj_error}’", ex.StackTrace, False, MessageBoxIcon.Error, 0, False)
            End Try
        End Try

        ' Reached after Finally, so on success both files exist. The header is identified by
        ' group, number and code from the sale before MarcaImpreso is called, and impresion_ok is
        ' set to True; this method never sets it to False.
        If est_arch Then
            msj_error = "Los archivos " & path_archivo_nombre_backup & " y " & vbCr & path_archivo_nombre & " se generaron satisfactoriamente."
            unEncabezado.grudoc = MdlVariables.dic_documento("GruDoc").ToString
            unEncabezado.numinv = MdlVariables.dic_documento("Numinv").ToString
            unEncabezado.coddoc = MdlVariables.dic_documento("CodDoc").ToString
            MdlVariables.codigodoc = MdlVariables.dic_documento("CodDoc").ToString
            If unEncabezado.MarcaImpreso Then
            End If
            MdlVariables.Mensaje_Balloom(My.Forms.FrmMenuPrincipal, "Notificación", Documentos.Nombre & " - " & unEncabezado.numinv & vbCrLf & "Enviada a Impresion", 10, 1)
            MdlVariables.impresion_ok = True
        Else
            ' On failure, the message built in the Catch is shown, and the header is left
            ' unmarked.
            MdlVariables.Error_Msgbox(msj_error, "Error al Generar Archivo")
        End If
    End Sub
End Class
