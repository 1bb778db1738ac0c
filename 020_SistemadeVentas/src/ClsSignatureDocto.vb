' Writes one sales document, looked up by the group, code and number held in dic_documento, to a
' semicolon-separated text file whose fields are padded to fixed widths. Archivo first builds data
' objects for the inventory, sales, alremex and accounting databases and reads the header through
' LeerSignature. It then writes, in order: two blank lines, the customer record, the totals
' record, one line per filled row of dgvdetalle_g padded with blank lines, five comment lines and
' one reference line. The file name comes from the header's codsii and numinv, placed in the
' folder given by the sales parameters. Only after the file is flushed and closed without error is
' the header marked as printed and impresion_ok set.
Imports System.Data.SqlClient
Imports System.Text
Imports System.IO

Public Class ClsSignatureDocto
    Dim oConexión As New ClsConexión
    ''' <summary>
    ''' These objects are rebuilt on each Archivo call and kept in fields between calls.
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
    ''' <summary>
    ''' Windows API from imagehlp.dll that creates every missing folder along a path ending in a
    ''' backslash.
    ''' </summary>
    Private Declare Function MakeSureDirectoryPathExists Lib "imagehlp.dll" (ByVal lpPath As String) As Long
    ''' <summary>
    ''' Appends a trailing backslash so Dir$ with vbDirectory tests the folder itself. It calls
    ''' MakeSureDirectoryPathExists only when that test finds nothing. The result is whether the
    ''' folder exists afterwards, not the API's return value.
    ''' </summary>
    Private Function Create_Directory(ByVal sDirPath As String) As Boolean
        If Microsoft.VisualBasic.Right$(sDirPath, 1) <> "\" Then sDirPath = sDirPath & "\"
        If Len(Dir$(sDirPath, vbDirectory)) = 0 Then
            Call MakeSureDirectoryPathExists(sDirPath)
        End If
        Create_Directory = Len(Dir$(sDirPath, vbDirectory)) <> 0
    End Function

    ''' <summary>
    ''' Writes no file if the header cannot be read or the user declines to overwrite; exceptions
    ''' during writing are shown in a message box rather than thrown to the caller.
    ''' </summary>
    Public Sub Archivo()

        Dim bCreoArchivo As Boolean
        Dim strError As String = Nothing

        ' Each group of objects is built from StrCon right after a BDD_ call naming a different
        ' database, so a constructor moved to another group would receive whatever StrCon holds at
        ' that point instead.
        oConexión.BDD_("Inventario")
        unUniMed = New Unidades(StrCon)
        unArticulo = New Articulos(StrCon)

        oConexión.BDD_("ventas")
        unParametro = New ParametrosVen(StrCon)
        unEncabezado = New ClsEncabezado(StrCon)
        Documentos = New ClsMDocumentos(StrCon)


        oConexión.BDD_("alremex")
        unaRegion = New ClsRegion(StrCon)
        unRegistro = New Registro(StrCon)


        oConexión.BDD_("Contabilidad")
        unCliente = New Clientes(StrCon)
        unContacto = New ClsContactos(StrCon)


        Dim codigo, dv, codpago, fecdoc, vacio, rut, razsoc, giro, vacio2, cmnaorg As String  'Registro 01
        Dim ComFilial, CiuFilial, MntNeto, MntExe, IVA, MntTotal, TipoImp, FormatoOA, Monto, AjusteMonto, vacio3 As String 'Registro 99
        Dim codigoart, nombreart, cantidadart, preunitario, preneto As String 'Detalle
        Dim Coment1, Coment2, Coment3, Coment4, Coment5 As String
        Dim TipRef1, DocResp1, FecResp1, MotvRef1 As String
        TipRef1 = ""
        DocResp1 = ""
        FecResp1 = ""
        MotvRef1 = ""

        codigo = ""  'Registro 01
        dv = ""
        codpago = ""
        fecdoc = ""
        vacio = ""
        rut = ""
        razsoc = ""
        giro = ""
        vacio2 = ""
        cmnaorg = ""

        ComFilial = ""
        CiuFilial = ""
        MntNeto = ""
        MntExe = ""
        IVA = ""
        MntTotal = ""
        TipoImp = ""
        FormatoOA = ""
        Monto = ""
        AjusteMonto = ""
        vacio3 = ""

        codigoart = ""
        nombreart = ""
        cantidadart = ""
        preunitario = ""
        preneto = ""


        ' The outcome is ignored and execution continues either way; unParametro.directorio1 is
        ' used below as the output folder.
        If unRegistro.Leer Then
        End If


        If unParametro.Leer Then

        End If


        ' These three dictionary entries are the key LeerSignature reads by; codigodoc, declared
        ' outside this class, receives the same document code.
        unEncabezado.grudoc = dic_documento("GruDoc")
        unEncabezado.coddoc = dic_documento("CodDoc")
        codigodoc = dic_documento("CodDoc")

        unEncabezado.numinv = dic_documento("Numinv")

        ' If the header is not found, the user is shown the three keys to report, and the method
        ' returns before any folder or file is touched.
        If unEncabezado.LeerSignature Then
            Documentos.Grupo = dic_documento("GruDoc")
            Documentos.coddoc = dic_documento("CodDoc")
            ' Documentos is read only to supply Documentos.Nombre for the final notification.
            If Documentos.Leer Then
            Else

            End If
        Else
            MsgBox("No se encontró el documento." & vbCr &
                   "Por facvor, tome nota de la siguiente información y comuníquese con soporte:" & vbCr & vbCr &
                   "     Grupo Documento : " & dic_documento("GruDoc") & vbCr &
                   "     Tipo Documento : " & dic_documento("CodDoc") & vbCr &
                   "     Nro. Documento : " & dic_documento("Numinv"), MsgBoxStyle.Critical, "")
            Exit Sub
        End If

        Dim strNombreArchivo As String
        ' Maps codsii to a name part: "33" gives FACAFE, while an unlisted code such as "39" gives
        ' "XXXX39". Convert.ToInt32 throws on a non-numeric codsii, and this happens outside the
        ' Try.
        Select Case Convert.ToInt32(unEncabezado.codsii)
            Case 33 : strNombreArchivo = "FACAFE"
            Case 34 : strNombreArchivo = "FACEXE"
            Case 56 : strNombreArchivo = "NOTDEB"
            Case 61 : strNombreArchivo = "NOTCRED"
            Case 52 : strNombreArchivo = "GUIADES"
            Case Else : strNombreArchivo = "XXXX" + unEncabezado.codsii
        End Select

        ' Building directorio1\codsii also creates directorio1 when it is missing, which
        ' File.Create below needs.
        Dim bSubDirectorio As Boolean = Create_Directory(unParametro.directorio1 & "\" & unEncabezado.codsii)
        ' Example: directorio1 "X:\out", codsii "33" and numinv "1234" give
        ' X:\out\033_NPG_FACAFE_1234.SPF. The "0" is literal, so a two-digit code becomes three
        ' digits.
        Dim strArchivo As String = unParametro.directorio1 & "\" & "0" & unEncabezado.codsii.ToString & "_NPG_" & strNombreArchivo & "_" & unEncabezado.numinv & ".SPF"
        ' Declining the prompt exits before the file is opened, leaving the existing file
        ' untouched.
        If File.Exists(strArchivo) Then If MsgBox("Archivo Existente. ¿ Desea Sobreescribirlo ?", MsgBoxStyle.YesNo, strArchivo) <> MsgBoxResult.Yes Then Exit Sub
        Dim DiskWriter As StreamWriter = Nothing

        Try

            ' File.Create truncates an existing file; Encoding.Default writes in the system ANSI
            ' code page, so accented letters take one byte each.
            Dim DiskStream As Stream = File.Create(strArchivo)
            DiskWriter = New StreamWriter(DiskStream, Encoding.Default)
            'REGISTRO 01
            codigo = unEncabezado.numinv.PadLeft(11, "0")
            dv = unEncabezado.fecdoc
            codpago = unEncabezado.codpag
            fecdoc = unEncabezado.fecven

            vacio = "".PadLeft(60, " ")

            ' Example: rutcte "1234567" with digcte "K" gives "01234567-K".
            rut = unEncabezado.rutcte.PadLeft(8, "0") & "-" & unEncabezado.digcte

            razsoc = unEncabezado.nomcte.PadRight(100)
            giro = unEncabezado.gircte.PadRight(40)
            vacio2 = "".PadRight(80)

            ' Replacing Nothing with an empty string keeps PadRight from throwing and yields 60
            ' blanks.
            If IsNothing(unEncabezado.dirsuc) = True Then unEncabezado.dirsuc = ""
            cmnaorg = unEncabezado.dirsuc.PadRight(60)
            ' Two empty lines precede the first record in every file.
            DiskWriter.WriteLine("")
            DiskWriter.WriteLine("")
            DiskWriter.Write(codigo)
            DiskWriter.Write(";")
            DiskWriter.Write(dv)
            DiskWriter.Write(";")
            DiskWriter.Write(codpago)
            DiskWriter.Write(";")
            DiskWriter.Write(fecdoc)
            DiskWriter.Write(";")
            DiskWriter.Write(vacio)
            DiskWriter.Write(";")
            DiskWriter.Write(rut)
            DiskWriter.Write(";")
            DiskWriter.Write(razsoc)
            DiskWriter.Write(";")
            DiskWriter.Write(giro)
            DiskWriter.Write(";")
            DiskWriter.Write(vacio2)
            DiskWriter.Write(";")
            DiskWriter.WriteLine(cmnaorg)
            '
            'REGISTRO 99
            '
            ComFilial = dic_documento("ComFilial").PadRight(20).ToUpper
            CiuFilial = dic_documento("CiuFilial").PadRight(20).ToUpper

            ' maniva "1" puts the net amount in MntNeto and zero in MntExe; any other value swaps
            ' them. Dots are stripped before padding: neto "12.345" becomes "000000000000012345".
            ' IIf evaluates both branches, so neto is converted either way.
            MntNeto = IIf(unEncabezado.maniva = "1", unEncabezado.neto.ToString.Replace(".", "").PadLeft(18, "0"), "0".PadLeft(18, "0"))
            MntExe = IIf(unEncabezado.maniva = "1", "0".PadLeft(18, "0"), unEncabezado.neto.ToString.Replace(".", "").PadLeft(18, "0"))
            IVA = unEncabezado.iva.Replace(".", "").PadLeft(18, "0")
            MntTotal = unEncabezado.total.Replace(".", "").PadLeft(18, "0")
            TipoImp = "D"                        ' D es Descuento
            FormatoOA = "$"                      'Moneda
            ' The discount field is 15 wide, unlike the 18-wide amounts above.
            Monto = unEncabezado.descuentos.Replace(".", "").PadLeft(15, "0")      'Descuento
            AjusteMonto = "".PadLeft(6, " ")
            vacio3 = "".PadLeft(131, " ")

            DiskWriter.Write(ComFilial)
            DiskWriter.Write(";")
            DiskWriter.Write(CiuFilial)
            DiskWriter.Write(";")
            DiskWriter.Write(MntNeto)
            DiskWriter.Write(";")
            DiskWriter.Write(MntExe)
            DiskWriter.Write(";")
            DiskWriter.Write(IVA)
            DiskWriter.Write(";")
            DiskWriter.Write(MntTotal)
            DiskWriter.Write(";")
            DiskWriter.Write(TipoImp)
            DiskWriter.Write(";")
            DiskWriter.Write(FormatoOA)
            DiskWriter.Write(";")
            DiskWriter.Write(Monto)
            DiskWriter.Write(";")
            DiskWriter.Write(AjusteMonto)
            DiskWriter.Write(";")
            DiskWriter.WriteLine(vacio3)

            '
            'Detalle
            nombreart = Nothing
            cantidadart = Nothing

            Dim lineas As Integer = 0
            Dim pretotal As Double

            ' lineas counts every grid row, including rows skipped below for a null or empty
            ' nomart, so skipped rows still use up detail slots.
            For Each fila As DataGridViewRow In dgvdetalle_g.Rows
                lineas += 1
                pretotal = 0
                If Not IsDBNull(fila.Cells("nomart").Value) Then
                    If fila.Cells("nomart").Value <> Nothing Then
                        pretotal = Convert.ToDouble(fila.Cells("pretot").Value)
                        codigobus = fila.Cells("codbus").Value.ToString
                        unArticulo.codbus = codigobus
                        ' The Leer result is not used; each line's code comes from the codbus
                        ' cell.
                        If unArticulo.Leer(False) Then
                        Else

                        End If

                        codigoart = codigobus.PadRight(35, " ")
                        ' Carets are removed from the name plus line-note text, which is padded to
                        ' 80 but never cut.
                        nombreart = (fila.Cells("nomart").Value.ToString + " " + fila.Cells("glolin").Value.ToString()).Replace("^", "").PadRight(80)
                        ' Only an exact ",0000" suffix is removed: "3,0000" becomes "3" padded
                        ' with zeros to 18 characters. "2,5000" stays unchanged and pads to
                        ' "0000000000002,5000".
                        cantidadart = fila.Cells("cantidad").Value.ToString.Replace(",0000", "").PadLeft(18, "0")
                        preunitario = fila.Cells("preuni").Value.ToString.Replace(",0000", "").PadLeft(18, "0")
                        preneto = fila.Cells("pretot").Value.ToString.Replace(",0000", "").PadLeft(18, "0")

                        DiskWriter.Write(codigoart)
                        DiskWriter.Write(";")
                        DiskWriter.Write(nombreart)
                        DiskWriter.Write(";")
                        DiskWriter.Write(cantidadart)
                        DiskWriter.Write(";")
                        DiskWriter.Write(preunitario)
                        DiskWriter.Write(";")
                        DiskWriter.WriteLine(preneto)

                    End If
                End If

            Next
            ' Fills the detail area to 21 slots: with 5 grid rows, slots 6 to 21 add 16 empty
            ' lines; with 21 or more rows the loop does not run.
            For i As Integer = lineas + 1 To 21
                DiskWriter.WriteLine("")
            Next

            Dim inicio As Integer = 0
            Coment1 = ""
            Coment2 = ""
            Coment3 = ""

            Coment1 = dic_documento("Coment1")

            ' Each of the five comment lines is 35 blanks, matching the width of codigoart, then a
            ' semicolon, the comment padded to 79, " ;", and 55 blanks.
            DiskWriter.Write("".PadLeft(35, " "))
            DiskWriter.Write(";")
            DiskWriter.Write(Coment1.PadRight(79, " "))
            DiskWriter.Write(" ;")
            DiskWriter.WriteLine("".PadLeft(55, " "))

            Coment2 = dic_documento("Coment2")

            DiskWriter.Write("".PadLeft(35, " "))
            DiskWriter.Write(";")
            DiskWriter.Write(Coment2.PadRight(79, " "))
            DiskWriter.Write(" ;")
            DiskWriter.WriteLine("".PadLeft(55, " "))

            Coment3 = dic_documento("Coment3")
            DiskWriter.Write("".PadLeft(35, " "))
            DiskWriter.Write(";")
            DiskWriter.Write(Coment3.PadRight(79, " "))
            DiskWriter.Write(" ;")
            DiskWriter.WriteLine("".PadLeft(55, " "))

            Coment4 = dic_documento("Coment4")
            DiskWriter.Write("".PadLeft(35, " "))
            DiskWriter.Write(";")
            DiskWriter.Write(Coment4.PadRight(79, " "))
            DiskWriter.Write(" ;")
            DiskWriter.WriteLine("".PadLeft(55, " "))

            Coment5 = dic_documento("Coment5")
            DiskWriter.Write("".PadLeft(35, " "))
            DiskWriter.Write(";")
            DiskWriter.Write(Coment5.PadRight(79, " "))
            DiskWriter.Write(" ;")
            DiskWriter.WriteLine("".PadLeft(55, " "))

            'Referencia

            TipRef1 = "".PadLeft(3, " ")
            DocResp1 = "".PadLeft(18, " ")
            FecResp1 = "".PadLeft(10, " ")
            MotvRef1 = "".PadLeft(6, " ")

            ' Later blocks overwrite earlier ones. Precedence is any tipref other than "0" first,
            ' then "802", then "801", with tipref3 over tipref2 over tipref1 within each tier.
            ' Example: tipref1 "801" and tipref2 "33" end with the tipref1 values. Every tier uses
            ' the single motivo.
            If unEncabezado.tipref1 <> "0" Then
                TipRef1 = unEncabezado.tipref1.PadLeft(3, "0")
                DocResp1 = unEncabezado.docref1.PadLeft(18, " ")
                FecResp1 = unEncabezado.fecref1
                MotvRef1 = unEncabezado.motivo.PadLeft(6, "0")
            End If

            If unEncabezado.tipref2 <> "0" Then
                TipRef1 = unEncabezado.tipref2.PadLeft(3, "0")
                DocResp1 = unEncabezado.docref2.PadLeft(18, " ")
                FecResp1 = unEncabezado.fecref2
                MotvRef1 = unEncabezado.motivo.PadLeft(6, "0")
            End If


            If unEncabezado.tipref3 <> "0" Then
                TipRef1 = unEncabezado.tipref3.PadLeft(3, "0")
                DocResp1 = unEncabezado.docref3.PadLeft(18, " ")
                FecResp1 = unEncabezado.fecref3
                MotvRef1 = unEncabezado.motivo.PadLeft(6, "0")

            End If

            If unEncabezado.tipref1 = "802" Then
                TipRef1 = unEncabezado.tipref1.PadLeft(3, "0")
                DocResp1 = unEncabezado.docref1.PadLeft(18, " ")
                FecResp1 = unEncabezado.fecref1
                MotvRef1 = unEncabezado.motivo.PadLeft(6, "0")
            End If

            If unEncabezado.tipref2 = "802" Then
                TipRef1 = unEncabezado.tipref2.PadLeft(3, "0")
                DocResp1 = unEncabezado.docref2.PadLeft(18, " ")
                FecResp1 = unEncabezado.fecref2
                MotvRef1 = unEncabezado.motivo.PadLeft(6, "0")
            End If

            If unEncabezado.tipref3 = "802" Then
                TipRef1 = unEncabezado.tipref3.PadLeft(3, "0")
                DocResp1 = unEncabezado.docref3.PadLeft(18, " ")
                FecResp1 = unEncabezado.fecref3
                MotvRef1 = unEncabezado.motivo.PadLeft(6, "0")

            End If

            If unEncabezado.tipref1 = "801" Then
                TipRef1 = unEncabezado.tipref1.PadLeft(3, "0")
                DocResp1 = unEncabezado.docref1.PadLeft(18, " ")
                FecResp1 = unEncabezado.fecref1
                MotvRef1 = unEncabezado.motivo.PadLeft(6, "0")
            End If

            If unEncabezado.tipref2 = "801" Then
                TipRef1 = unEncabezado.tipref2.PadLeft(3, "0")
                DocResp1 = unEncabezado.docref2.PadLeft(18, " ")
                FecResp1 = unEncabezado.fecref2
                MotvRef1 = unEncabezado.motivo.PadLeft(6, "0")
            End If

            If unEncabezado.tipref3 = "801" Then
                TipRef1 = unEncabezado.tipref3.PadLeft(3, "0")
                DocResp1 = unEncabezado.docref3.PadLeft(18, " ")
                FecResp1 = unEncabezado.fecref3
                MotvRef1 = unEncabezado.motivo.PadLeft(6, "0")

            End If

            DiskWriter.Write(TipRef1)
            DiskWriter.Write(";")
            DiskWriter.Write(DocResp1)
            DiskWriter.Write(";")
            DiskWriter.Write(FecResp1)
            DiskWriter.Write(";")
            DiskWriter.WriteLine(MotvRef1)

            ' Flushing before the flag is set means a write failure still lands in Catch and is
            ' reported as an incomplete file.
            DiskWriter.Flush()
            bCreoArchivo = True

        Catch exc As Exception

            strError = "No fué posible crear el archivo o está incompleto." & vbCr &
                       "Por favor verifique que el nombre del archivo es correcto, " & vbCr &
                       "(" & strArchivo & ")" & vbCr &
                       "y que tiene los permisos necesarios para escribir en ese directorio." & vbCr & vbCr &
                       "Mensaje de Error: " & exc.Message

            bCreoArchivo = False
            MsgBox(strError, MsgBoxStyle.Critical, "")

        Finally

            ' Closing the writer also closes the FileStream; if File.Create itself failed,
            ' DiskWriter is still Nothing and nothing is closed.
            If DiskWriter IsNot Nothing Then
                DiskWriter.Close()
            End If


        End Try

        If bCreoArchivo Then

            strError = "El archivo " & strArchivo & " se generó satisfactoriamente."

            ' The keys are set again so MarcaImpreso runs with the same grudoc, coddoc and numinv
            ' used for LeerSignature; its result is not checked.
            unEncabezado.grudoc = dic_documento("GruDoc")
            unEncabezado.coddoc = dic_documento("CodDoc")
            codigodoc = dic_documento("CodDoc")
            unEncabezado.numinv = dic_documento("Numinv")
            If unEncabezado.MarcaImpreso Then

            End If

            ' The notification and impresion_ok = True happen only on success; a failed write
            ' leaves impresion_ok as it was.
            Mensaje_Balloom(FrmMenuPrincipal, "Notificación", Documentos.Nombre & " - " & unEncabezado.numinv & vbCrLf & "Enviada a Impresion", 10, 1)
            impresion_ok = True

        End If

    End Sub
End Class
