' Writes electronic tax documents (invoices and notes, two boleta layouts, export documents) as
' ISO-8859-1 text files: fields are separated by "|", each record is closed by "}", each section
' by a "~" line and the file by "\". Each writer method builds its data classes on StrCon and
' reads registry, parameter and document-type settings. It then takes header values from the
' shared dic_documento dictionary and line values from the shared dgvdetalle_g grid. The reader of
' the file depends on field positions, so a moved or dropped Write shifts every later field of its
' record. Results come back through mensaje, impresion_ok and, for two methods, errordte.
Imports System.IO
Imports System.Text
''' <summary>
''' The data-class fields are shared by the writer methods. Each method constructs new instances of
''' the ones it uses when it starts, so no lookup result from an earlier call is reused by a later
''' one.
''' </summary>
Public Class ClsAcepta

    ''' <summary>
    ''' Only ArchivoFACTURA calls BDD_ on this object, once before each group of constructors. The
    ''' other writer methods construct their objects on StrCon as the caller left it.
    ''' </summary>
    Dim oConexión As New ClsConexión
    Private unEncabezado As ClsEncabezado
    Private Documentos As ClsMDocumentos
    Private unParametro As ParametrosVen

    Private unRegistro As Registro
    Private unCliente As Clientes
    Private unContacto As ClsContactos
    Private unaRegion As ClsRegion
    Private unArticulo As Articulos
    Private unUniMed As Unidades
    Dim tabladetalle_L As DataTable
    Private unaForma As ClsCondicionPago

    Dim unaFamilia As Familias
    Private unCobrador As Cobradores
    ''' <summary>
    ''' After a call this holds either the success text naming el_file or an error text.
    ''' ArchivoFACTURA and ArchivoExportacion store the bare exception message; the boleta methods
    ''' store a longer text that also names the file and ends with the exception message.
    ''' </summary>
    Public mensaje As String = Nothing

    ''' <summary>
    ''' When this is Nothing, ArchivoFACTURA and ArchivoExportacion take up to five references from
    ''' the Docref, cmbTipref and dtpFecref entries of dic_documento. When it is set, they write one
    ''' reference record per grid row whose type cell is above zero, reading cells by the column
    ''' indexes of FrmDocumentos, so this grid must share that column layout.
    ''' </summary>
    Public PDGVReferencias As DataGridView
    ''' <summary>
    ''' This class never creates this list. The caller must assign it before ArchivoFACTURA or
    ''' ArchivoExportacion runs, or the line in the Catch that adds the message throws itself.
    ''' </summary>
    Public errordte As List(Of String)
    Public hideerror As Boolean = False
    ''' <summary>
    ''' Only ArchivoFACTURA sets this field. The boleta and export methods declare a local ok that
    ''' hides it, so after those methods the field still holds the result of the last ArchivoFACTURA
    ''' call.
    ''' </summary>
    Public ok As Boolean

    ''' <summary>
    ''' Declares the Windows imagehlp function that creates the missing folders along a path.
    ''' Create_Directory is its caller in this class.
    ''' </summary>
    Private Declare Function MakeSureDirectoryPathExists Lib "imagehlp.dll" (ByVal lpPath As String) As Long
    ''' <summary>
    ''' Ensures a folder path exists. When the folder is already there, no result is assigned, so
    ''' the function returns False.
    ''' </summary>
    Private Function Create_Directory(ByVal sDirPath As String) As Boolean
        Dim sBuffer As String

        ' The path is given a trailing backslash before the checks, so "C:\Datos" and "C:\Datos\"
        ' are treated alike.
        If Microsoft.VisualBasic.Right(sDirPath, 1) <> "\" Then
            sDirPath = sDirPath & "\"
        End If

        ' Dir with the Directory attribute returns an empty string when nothing matches the path.
        ' Only in that case is the native function called and the path checked again.
        If Len(Dir(sDirPath, FileAttribute.Directory)) = 0 Then

            MakeSureDirectoryPathExists(sDirPath)

            sBuffer = Dir$(sDirPath, FileAttribute.Directory)

            Create_Directory = (Len(sBuffer) = 0)
        End If


    End Function
    ''' <summary>
    ''' Writes an invoice or a credit or debit note to el_file and returns True on success, or False
    ''' when an exception is caught inside the Try. entermico selects "termico" or "normal" for the
    ''' last fixed field of the closing record. The data-class lookups and the opening of the
    ''' StreamWriter run before the Try, so their errors reach the caller without logging or an
    ''' errordte entry.
    ''' </summary>
    Public Function ArchivoFACTURA(entermico As Boolean, el_file As String) As Object

        ' The result starts as True and only the Catch replaces it with False. The success path
        ' returns True explicitly at the end.
        ArchivoFACTURA = True

        ' Each constructor below takes StrCon as it stands after the nearest preceding BDD_ call.
        ' Moving a constructor into another group changes which BDD_ call comes before it.
        oConexión.BDD_("Inventario")

        unUniMed = New Unidades(StrCon)
        unArticulo = New Articulos(StrCon)
        unaFamilia = New Familias(StrCon)

        oConexión.BDD_("ventas")
        unParametro = New ParametrosVen(StrCon)
        unEncabezado = New ClsEncabezado(StrCon)
        Documentos = New ClsMDocumentos(StrCon)

        unaForma = New ClsCondicionPago(StrCon)

        oConexión.BDD_("alremex")
        unaRegion = New ClsRegion(StrCon)
        unRegistro = New Registro(StrCon)
        oConexión.BDD_("Contabilidad")
        unCliente = New Clientes(StrCon)

        unContacto = New ClsContactos(StrCon)

        oConexión.BDD_("Cobranzas")
        unCobrador = New Cobradores(StrCon)

        Dim sFncName As String

        ' Each datoN local holds one output field. The numbers only name variables and do not
        ' match field positions. Fields that are never assigned are written as empty text between
        ' separators.
        Dim dato1 As String = ""
        Dim dato2 As String = ""
        Dim dato3 As String = ""
        Dim dato4 As String = ""
        Dim dato5 As String = ""
        Dim dato6 As String = ""
        Dim dato7 As String = ""
        Dim dato9 As String = ""
        Dim dato10 As String = ""
        Dim dato11 As String = ""
        Dim dato12 As String = ""
        Dim dato13 As String = ""
        Dim dato14 As String = ""
        Dim dato15 As String = ""
        Dim dato16 As String = ""
        Dim dato17 As String = ""
        Dim dato18 As String = ""
        Dim dato19 As String = ""
        Dim dato20 As String = ""
        Dim dato21 As String = ""
        Dim dato22 As String = ""
        Dim dato23 As String = ""
        Dim dato24 As String = ""
        Dim dato25 As String = ""
        Dim dato26 As String = ""
        Dim dato27 As String = ""
        Dim dato28 As String = ""
        Dim dato29 As String = ""
        Dim dato30 As String = ""
        Dim dato31 As String = ""
        Dim dato32 As String = ""
        Dim dato33 As String = ""
        Dim dato34 As String = ""
        Dim dato35 As String = ""
        Dim dato36 As String = ""
        Dim dato37 As String = ""
        Dim dato38 As String = ""
        Dim dato39 As String = ""
        Dim dato40 As String = ""
        Dim dato41 As String = ""
        Dim dato42 As String = ""
        Dim dato43 As String = ""
        Dim dato44 As String = ""
        Dim dato45 As String = ""
        Dim dato46 As String = ""
        Dim dato47 As String = ""
        Dim dato93 As String = ""
        Dim dato48 As String = ""
        Dim dato49 As String = ""
        Dim dato50 As String = ""
        ' These detail fields start without values and are reset to "" at the top of each grid
        ' row, so no value carries over from one row to the next.
        Dim dato51, dato52, dato94, dato95, dato54, dato53, dato55, dato56, dato57, dato58, dato59, dato60, dato61, dato62, dato63, dato64 As String
        Dim dato65 As String = ""
        Dim dato66 As String = ""
        Dim dato67 As String = ""
        Dim dato68 As String = ""
        Dim dato69 As String = ""
        Dim dato70 As String = ""
        Dim dato71 As String = ""
        Dim dato72 As String = ""
        Dim dato73 As String = ""
        Dim dato74 As String = ""
        Dim dato75 As String = ""
        Dim dato76 As String = ""
        Dim dato77 As String = ""
        Dim dato78 As String = ""
        Dim dato79 As String = ""
        Dim dato80 As String = ""
        Dim dato81 As String = ""

        Dim dato83 As String = ""
        Dim dato84 As String = ""
        Dim dato85 As String = ""
        Dim dato86 As String = ""
        Dim dato87 As String = ""
        Dim dato88 As String = ""
        Dim dato89 As String = ""
        Dim dato90 As String = ""
        Dim dato91 As String = ""
        Dim dato92 As String = ""

        ' The registry supplies the office, resolution and signer fields of the closing record.
        ' The parameters drive the receiver choice, the three reference slots, the layout code and
        ' the e-mail fields, so both are read before anything is written.
        unRegistro.Leer()
        unParametro.Leer()

        ' The document type is read ahead of the Try because CodSII chooses the label, the
        ' transport section, the reference rules and the timestamp key, and Nombre appears in the
        ' e-mail subject.
        Documentos.Grupo = dic_documento("GruDoc")
        Documentos.coddoc = dic_documento("CodDoc")
        Documentos.Leer()

        ' The payment condition's tippag is written in the header as tippag plus one; for example,
        ' a tippag of 0 is written as "1".
        unaForma.codpag = dic_documento("CodPag")
        unaForma.Leer()

        unCobrador.codcob = unCliente.cobrador
        ' The collector is looked up from the cobrador value unCliente holds at this point. The -1
        ' argument is passed through to Cobradores.Leer as it stands.
        unCobrador.Leer(-1)

        ' Append is False, so an existing file at el_file is overwritten. The writer is created
        ' before the Try, so a failure to open the file propagates to the caller instead of
        ' reaching the Catch.
        Dim writer As New StreamWriter(el_file, False, Encoding.GetEncoding("ISO-8859-1"))

        Try


            ' The trimmed CodSII text is compared as a string here and in the later checks against
            ' "52", "56" and "61".
            dato1 = Documentos.CodSII.ToString.Trim()

            ' Any code other than 61, 33 and 34 falls to the debit-note label.
            Select Case dato1
                Case "61"
                    sFncName = "NOTA DE CREDITO ELECTRONICA"
                Case "33"

                    sFncName = "FACTURA ELECTRONICA"
                Case "34"
                    sFncName = "FACTURA EXENTA ELECTRONICA"
                Case Else
                    sFncName = "NOTA DE DEBITO ELECTRONICA"
            End Select


            ' Both dates are converted from their text form. A value that is not a date throws
            ' inside the Try and fails the whole file.
            Dim F_Dto As Date = Convert.ToDateTime(dic_documento("F_Dto").ToString())
            Dim F_Vto As Date = Convert.ToDateTime(dic_documento("F_Vto").ToString())


            ' The folio is written exactly as dic_documento holds it, with no padding or cut.
            dato2 = dic_documento("Numinv").ToString()

            ' Builds yyyy-MM-dd by hand. PadLeft(2) followed by replacing the space with "0" turns
            ' a month of 3 into "03" and leaves 11 as "11". The same pattern formats the due date
            ' and the reference dates.
            dato3 = F_Dto.Year.ToString & "-" & F_Dto.Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & F_Dto.Day.ToString.PadLeft(2).Replace(" ", "0")
            ' dato7 carries CodMotivo plus one only when the document code is "52" and CodMotivo
            ' is at least 0; for example, a CodMotivo of 2 is written as 3. In any other case the
            ' field is empty.
            If CInt(dic_documento("CodMotivo")) >= "0" And dato1 = "52" Then
                dato7 = dic_documento("CodMotivo") + 1
            Else
                dato7 = ""
            End If

            'Faltan Datos
            dato9 = unaForma.tippag + 1
            dato10 = F_Vto.Year.ToString & "-" & F_Vto.Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & F_Vto.Day.ToString.PadLeft(2).Replace(" ", "0")

            ' First record: document code, folio, issue date, two empty fields, the reason code,
            ' another empty field, the payment code and the due date. dato7 is written before
            ' dato6, so the reason code sits in the sixth field.
            writer.Write(dato1)
            writer.Write("|")
            writer.Write(dato2)
            writer.Write("|")
            writer.Write(dato3)
            writer.Write("|")
            writer.Write(dato4)
            writer.Write("|")
            writer.Write(dato5)
            writer.Write("|")
            writer.Write(dato7)
            writer.Write("|")
            writer.Write(dato6)
            writer.Write("|")
            writer.Write(dato9)
            writer.Write("|")
            writer.Write(dato10)
            ' Each record ends with "}" and a line break. Empty values still get their separators,
            ' so the field count of a record does not depend on the data.
            writer.WriteLine("}")

            ' Issuer record. The PadRight(n).Substring(0, n).Trim() pattern cuts a text to at most
            ' n characters: a 45-character company name keeps its first 40, while a shorter one
            ' only loses its leading and trailing spaces.
            dato11 = dic_documento("RutEmpresa") & "-" & dic_documento("DigEmpresa")
            dato12 = dic_documento("RazonEmpresa").PadRight(40).Substring(0, 40).Trim()
            dato13 = dic_documento("GiroEmpresa").PadRight(80).Substring(0, 80).Trim()
            dato14 = dic_documento("CodActiEmpresa").PadRight(6).Substring(0, 6).Trim()
            ' dato15 and dato16 are set to empty text, so the issuer record has two blank fields
            ' between the activity code and the branch address.
            dato15 = ""
            dato16 = ""
            dato17 = dic_documento("DirSucursal").PadRight(60).Substring(0, 60).Trim()
            dato18 = dic_documento("ComSucursal").PadRight(20).Substring(0, 20).Trim()
            dato19 = dic_documento("CiuSucursal").PadRight(15).Substring(0, 15).Trim()
            ' The salesperson value closes the issuer record, cut to 60 characters.
            dato20 = dic_documento("Vendedor").PadRight(60).Substring(0, 60).Trim()


            writer.Write(dato11)
            writer.Write("|")
            writer.Write(dato12)
            writer.Write("|")
            writer.Write(dato13)
            writer.Write("|")
            writer.Write(dato14)
            writer.Write("|")
            writer.Write(dato15)
            writer.Write("|")
            writer.Write(dato16)
            writer.Write("|")
            writer.Write(dato17)
            writer.Write("|")
            writer.Write(dato18)
            writer.Write("|")
            writer.Write(dato19)
            writer.Write("|")
            writer.Write(dato20)

            writer.WriteLine("}")

            If unParametro.rutboletadefault = 0 Or unParametro.rutboletadefault = 1 And (CInt(dic_documento("CodDoc")) <> 56 Or CInt(dic_documento("CodDoc")) <> 61) And dic_documento("cmbTipref1") <> 39 Then
                ' The receiver's identification is Rutcte and Digver joined by "-"; the client
                ' code is cut to 20 characters and the name to 100.
                dato21 = dic_documento("Rutcte").ToString & "-" & dic_documento("Digver").ToString()
                dato22 = dic_documento("CodCte").PadRight(20).Substring(0, 20).Trim()
                dato23 = dic_documento("Nomcte").ToString().PadRight(100).Substring(0, 100).Trim()
            Else
                ' This fallback writes fixed generic receiver values, the same three strings the
                ' boleta methods use when rutboletadefault is not 0.
                dato21 = "66666666-6"
                dato22 = "66666666"
                dato23 = "CLIENTE"
            End If

            ' The remaining receiver fields come from dic_documento whichever identity branch ran,
            ' so a generic receiver still carries the client's business line, phone, e-mail and
            ' branch address.
            dato24 = dic_documento("GiroCte").PadRight(40).Substring(0, 40).Trim()
            dato25 = dic_documento("Foncte").PadRight(80).Substring(0, 80).Trim()
            dato26 = dic_documento("EmailCliente").PadRight(80).Substring(0, 80).Trim()
            dato27 = dic_documento("DirFilial").PadRight(70).Substring(0, 70).Trim()
            dato28 = dic_documento("ComFilial").PadRight(20).Substring(0, 20).Trim()
            dato29 = dic_documento("CiuFilial").PadRight(20).Substring(0, 20).Trim()

            writer.Write(dato21)
            writer.Write("|")
            writer.Write(dato22)
            writer.Write("|")
            writer.Write(dato23)
            writer.Write("|")
            writer.Write(dato24)
            writer.Write("|")
            writer.Write(dato25)
            writer.Write("|")
            writer.Write(dato26)
            writer.Write("|")
            writer.Write(dato27)
            writer.Write("|")
            writer.Write(dato28)
            writer.Write("|")
            writer.Write(dato29)
            writer.WriteLine("}")


            ' The document codes in the first Case leave the five transport fields empty. The
            ' record is still written, so the totals section stays in its place in the file.
            Select Case Documentos.CodSII
                Case 55, 56, 60, 61, 104, 106, 46

                Case Else
                    ' dato30 is cut to 8 characters. When Ruttra and Digtra are both blank, the
                    ' joined value is a lone "-", which the next line replaces with "0-0".
                    dato30 = Trim(dic_documento("Pattra").ToString.PadRight(8).Substring(0, 8)).Trim()
                    dato31 = Trim(dic_documento("Ruttra").ToString()) & "-" & Trim(dic_documento("Digtra").ToString())
                    If dato31 = "-" Then dato31 = "0-0"
                    dato32 = dic_documento("Dirdes").ToString.PadRight(60).Substring(0, 60).Trim()
                    ' Commune and city are filled only when Dirdes has text. A blank Dirdes leaves
                    ' all three destination fields empty.
                    If dato32.Trim() = ("") Then
                        dato33 = ""
                        dato34 = ""
                    Else
                        dato33 = dic_documento("Comuna").ToString.PadRight(20).Substring(0, 20).Trim()
                        dato34 = dic_documento("Ciudad").ToString.PadRight(15).Substring(0, 15).Trim()
                    End If

            End Select
            writer.Write(dato30)
            writer.Write("|")
            writer.Write(dato31)
            writer.Write("|")
            writer.Write(dato32)
            writer.Write("|")
            writer.Write(dato33)
            writer.Write("|")
            writer.Write(dato34)
            writer.WriteLine("}")

            ' Amounts lose their dots, so text such as "12.500" becomes "12500". Commas are not
            ' touched here.
            dato35 = dic_documento("Neto").ToString.Replace(".", "") 'Monto neto
            dato36 = dic_documento("Exento").ToString.Replace(".", "") 'Monto exento
            dato37 = dic_documento("PorIva").ToString.Replace(".", "") 'IVA
            dato38 = dic_documento("Iva").ToString.Replace(".", "") 'Monto IVA

            ' ContainsKey runs first and AndAlso short-circuits, so a dictionary without
            ' CodImpAdis falls through to the three separate code, rate and amount triples instead
            ' of throwing. When the key holds a ";"-joined list, the three lists go whole into the
            ' first triple and the other two triples are written as "0".
            If dic_documento.ContainsKey("CodImpAdis") AndAlso dic_documento("CodImpAdis").ToString.Contains(";") Then

                dato39 = dic_documento("CodImpAdis")
                dato40 = dic_documento("TasImpAdis")
                dato41 = dic_documento("MonImpAdis")
                dato42 = "0"
                dato43 = "0"
                dato44 = "0"
                dato45 = "0"
                dato46 = "0"
                dato47 = "0"

            Else

                dato39 = dic_documento("CodImpAdi1")
                dato40 = dic_documento("TasImpAdi1")
                dato41 = dic_documento("MonImpAdi1")
                dato42 = dic_documento("CodImpAdi2")
                dato43 = dic_documento("TasImpAdi2")
                dato44 = dic_documento("MonImpAdi2")
                dato45 = dic_documento("CodImpAdi3")
                dato46 = dic_documento("TasImpAdi3")
                dato47 = dic_documento("MonImpAdi3")

            End If

            ' dato48 and dato50 are the Integer 0 stored in strings and are written as "0".
            ' dato93, written between the tax triples and dato48, is never assigned in this
            ' method, which leaves an empty field there.
            dato48 = 0 'IVA NO RETENIDO (OPCIONAL)
            ' The total has its dots removed like the other amounts.
            dato49 = dic_documento("Total").ToString.Replace(".", "") '(OBLIGATORIO)


            dato50 = 0 'MONTO NETO ACTIVO FIJO (OPCIONAL)

            writer.Write(dato35)
            writer.Write("|")
            writer.Write(dato36)
            writer.Write("|")
            writer.Write(dato37)
            writer.Write("|")
            writer.Write(dato38)
            writer.Write("|")
            writer.Write(dato39)
            writer.Write("|")
            writer.Write(dato40)
            writer.Write("|")
            writer.Write(dato41)
            writer.Write("|")
            writer.Write(dato42)
            writer.Write("|")
            writer.Write(dato43)
            writer.Write("|")
            writer.Write(dato44)
            writer.Write("|")
            writer.Write(dato45)
            writer.Write("|")
            writer.Write(dato46)
            writer.Write("|")
            writer.Write(dato47)
            writer.Write("|")
            writer.Write(dato93)
            writer.Write("|")
            writer.Write(dato48)
            writer.Write("|")
            writer.Write(dato49)
            writer.Write("|")
            writer.Write(dato50)
            writer.WriteLine("}")

            ' Closes the header sections. The detail section that follows has one record per grid
            ' row that has a name.
            writer.WriteLine("~")

            '--------------------------------DETALLE---------------------------------------------------------------------------------
            Dim ContarDetalle As Int64 = 0
            ' These counters feed the layout code in the closing record. ContarDetalle counts rows
            ' with a discount above zero, ContarDetalleItem counts rows with an article code, and
            ' ContarDetalleGlosa counts rows without one.
            Dim ContarDetalleGlosa As Int64 = 0
            Dim ContarDetalleItem As Int64 = 0

            ' Walks the shared dgvdetalle_g grid in display order. Rows whose nomart is DBNull or
            ' Nothing are skipped entirely, so they are neither written nor counted.
            For Each detalle As DataGridViewRow In dgvdetalle_g.Rows
                dato51 = "" 'tipo de codigo
                dato52 = "" 'codigo item
                dato94 = ""
                dato95 = ""
                dato54 = "" 'indicador de exencion opcional   1= exento
                dato53 = "" 'nombre item
                dato55 = "" 'descripcion adicional
                dato56 = "" 'cantidad
                dato57 = ""
                dato58 = ""
                dato59 = ""
                dato60 = ""
                dato61 = ""
                dato62 = ""
                dato63 = ""
                dato64 = ""

                If IsDBNull(detalle.Cells.Item("nomart").Value) = False And detalle.Cells.Item("nomart").Value <> Nothing Then

                    ' With a codbus value, the row gets code type INT1 and the code cut to 35
                    ' characters, and its exempt flag comes from the row's exento cell.
                    If detalle.Cells.Item("codbus").Value.ToString().Trim <> "" Then

                        codigobus = detalle.Cells.Item("codbus").Value.ToString()
                        dato51 = "INT1"
                        dato52 = codigobus.PadRight(35).Substring(0, 35).Trim()
                        If detalle.Cells.Item("exento").Value = 1 Then
                            dato54 = 1
                        End If


                    Else
                        dato53 = detalle.Cells.Item("nomart").Value.ToString.PadRight(80).Substring(0, 80).Trim()
                    End If
                    ' The name field is filled from nomart in both branches, cut to 80 characters,
                    ' so a coded row carries both its code and its name.
                    dato53 = detalle.Cells.Item("nomart").Value.ToString.PadRight(80).Substring(0, 80).Trim()

                    '-------------

                    dato55 = detalle.Cells.Item("glolin").Value.ToString() ' descripcion adicional del item

                    ' Quantities get a dot as decimal separator and lose a trailing ".0000":
                    ' "3,0000" becomes "3", while "2,5000" stays "2.5000".
                    dato56 = detalle.Cells.Item("cantidad").Value.ToString().Replace(",", ".")  'Cantidad Adaptada a integer de 10 enteros y 4 decimales
                    dato56 = dato56.Replace(".0000", "")
                    ' A DBNull unit abbreviation is written as "SER".
                    If Not IsDBNull(detalle.Cells.Item("abruni").Value) Then
                        dato57 = detalle.Cells.Item("abruni").Value

                    Else
                        dato57 = "SER"
                    End If

                    ' Moneda "1" takes preuni and any other value takes preunipar. Both are
                    ' rounded to 4 decimals and written with a dot: 1234.56789 rounds to 1234.5679
                    ' and is written as "1234.5679".
                    If dic_documento("Moneda") = "1" Then
                        dato58 = Math.Round(detalle.Cells.Item("preuni").Value, 4).ToString.Replace(",", ".")
                    Else
                        ' In this branch dots are removed before commas become dots, so text such
                        ' as "1.234,5" comes out as "1234.5".
                        dato58 = Math.Round(detalle.Cells.Item("preunipar").Value, 4).ToString.Replace(".", "").Replace(",", ".")
                    End If

                    ' A whole price written with four zero decimals, such as "1500.0000", is
                    ' shortened to "1500".
                    dato58 = dato58.Replace(".0000", "")

                    'Precio unitario del item adaptado a 18 enteros y 6 decimales.

                    dato59 = "" 'Porcentaje de descuento del ítem opcional

                    ' Set on each row: a loop local declared without a value keeps the previous
                    ' row's discount when this row's cell is empty.
                    Dim des As String = Nothing
                    ' An empty discount cell is set to 0 in the grid itself, so this method
                    ' changes the grid's data. des then stays Nothing and the discount field is
                    ' written empty.
                    If IsNothing(detalle.Cells.Item("descuento").Value) Then
                        detalle.Cells.Item("descuento").Value = 0
                    Else
                        ' A filled discount cell is converted to Integer, which rounds halves to
                        ' even: 6.5 becomes 6 and 7.5 becomes 8.
                        Dim Descuento As Integer = detalle.Cells.Item("descuento").Value
                        des = Descuento.ToString()
                    End If
                    dato60 = (des)
                    'Tipo de impuesto adicional
                    If CInt(detalle.Cells.Item("tip_impadi").Value) > 0 Then
                        ' The additional-tax code is written only when tip_impadi is above zero; a
                        ' zero leaves the field empty.
                        dato63 = detalle.Cells.Item("tip_impadi").Value
                    End If

                    ' The line amount follows the same currency choice, rounding and dot handling
                    ' as the unit price.
                    If dic_documento("Moneda") = "1" Then
                        dato64 = Math.Round(detalle.Cells.Item("pretot").Value, 4).ToString.Replace(",", ".") 'Monto item, adaptado a 18 enteros.
                    Else
                        dato64 = Math.Round(detalle.Cells.Item("pretotpar").Value, 4).ToString.Replace(".", "").Replace(",", ".") 'Monto item, adaptado a 18 enteros.
                    End If



                    ' The counters are updated before the "---" filler below. An uncoded row is
                    ' therefore still counted as a text-only line; with the steps swapped, every
                    ' row would count as coded.
                    If dato52 <> "" Then
                        ContarDetalleItem += 1
                    Else
                        ContarDetalleGlosa += 1
                    End If


                    ' An uncoded row gets "---" as its code, with type INT1, so its code field is
                    ' not blank in the file.
                    If dato52 = "" Then
                        dato52 = "---"
                        dato51 = "INT1"
                    End If


                    ' A numeric pos_item above zero replaces the code type with QBLI and the code
                    ' with the position, overriding both INT1 cases. A conversion error is written
                    ' to the console, and the row keeps the code chosen earlier.
                    Try
                        If IsNumeric(detalle.Cells.Item("pos_item").Value) = True Then
                            If CInt(detalle.Cells.Item("pos_item").Value) > 0 Then
                                dato51 = "QBLI"
                                dato52 = detalle.Cells.Item("pos_item").Value.ToString
                            End If
                        End If
                    Catch xpos As Exception
                        Console.WriteLine(xpos.Message)
                    End Try


                    ' The trailing ".0000" is stripped from the line amount here, after the code
                    ' decision, as it was from the price.
                    dato64 = dato64.Replace(".0000", "")

                    ' Detail record of 16 fields. dato94, dato95, dato59, dato61 and dato62 stay
                    ' empty for every written row.
                    writer.Write(dato51)
                    writer.Write("|")
                    writer.Write(dato52)
                    writer.Write("|")
                    writer.Write(dato94)
                    writer.Write("|")
                    writer.Write(dato95)
                    writer.Write("|")
                    writer.Write(dato54)
                    writer.Write("|")
                    writer.Write(dato53)
                    writer.Write("|")
                    writer.Write(dato55)
                    writer.Write("|")
                    writer.Write(dato56)
                    writer.Write("|")
                    writer.Write(dato57)
                    writer.Write("|")
                    writer.Write(dato58)
                    writer.Write("|")
                    writer.Write(dato59)
                    writer.Write("|")
                    writer.Write(dato60)
                    writer.Write("|")
                    writer.Write(dato61)
                    writer.Write("|")
                    writer.Write(dato62)
                    writer.Write("|")
                    writer.Write(dato63)
                    writer.Write("|")
                    writer.Write(dato64)
                    writer.WriteLine("}")
                    ' A row with a discount above zero raises ContarDetalle, which later forces
                    ' layout code 3.
                    If CDbl(dato60) > 0 Then
                        ContarDetalle = ContarDetalle + 1
                    End If

                End If

            Next

            '----------------
            writer.WriteLine("~")

            ' The percentage in the discount text is Descuento divided by SubTotal times 100,
            ' rounded to a whole number: 5000 on 50000 gives "DESCUENTO 10 %". Math.Round on a
            ' Decimal rounds halves to even, so 12.5 becomes 12. A SubTotal of 0 makes the
            ' quotient infinite, and storing it in the Decimal throws, which ends in the Catch.
            If CDbl(dic_documento("Descuento")) > 0 Then
                Dim numero As Decimal
                numero = (CDbl(dic_documento("Descuento")) / CDbl(dic_documento("SubTotal"))) * 100
                numero = Convert.ToDouble(numero)
                numero = Math.Round(numero)


                ' The discount record is the type "D", the text with the percentage, "$" and the
                ' amount as dic_documento holds it.
                dato65 = "D" 'Tipo de movimiento en documentos de compra (D – Descuento, R - Recargo)

                dato66 = "DESCUENTO " & numero & " %" 'Glosa del descuento
                dato67 = "$" 'Tipo de valor ($)

                dato68 = dic_documento("Descuento")
                ' The global tax field is empty when the document type's afecto is "T" and "1"
                ' otherwise. With no discount, the whole record goes out as five empty fields.
                dato69 = IIf(Documentos.afecto = "T", "", "1") 'Afectación de impuesto a nivel global (ver códigos tributarios)
            End If
            writer.Write(dato65)
            writer.Write("|")
            writer.Write(dato66)
            writer.Write("|")
            writer.Write(dato67)
            writer.Write("|")
            writer.Write(dato68)
            writer.Write("|")
            writer.Write(dato69)
            writer.WriteLine("}")

            writer.WriteLine("~")


            ' TipoReferencias replaces the five cmbTipref entries in dic_documento itself. After
            ' this method they hold the mapped text, for example "CON" for 850, rather than the
            ' original numbers.
            dic_documento("cmbTipref1") = TipoReferencias(dic_documento("cmbTipref1"))
            dic_documento("cmbTipref2") = TipoReferencias(dic_documento("cmbTipref2"))
            dic_documento("cmbTipref3") = TipoReferencias(dic_documento("cmbTipref3"))
            dic_documento("cmbTipref4") = TipoReferencias(dic_documento("cmbTipref4"))
            dic_documento("cmbTipref5") = TipoReferencias(dic_documento("cmbTipref5"))

            ' Dictionary references. The first reference record is written even when its fields
            ' are empty, while references 2 to 5 are written only when their Docref is neither "0"
            ' nor empty.
            If IsNothing(PDGVReferencias) Then
                ' The first reference is filled when its mapped type is neither "0" nor empty; its
                ' date gets the same hand-built yyyy-MM-dd format as the header.
                If dic_documento("cmbTipref1").ToString <> "0" And dic_documento("cmbTipref1").ToString <> "" Then
                    dato70 = dic_documento("cmbTipref1").ToString
                    dato72 = dic_documento("Docref1").ToString() 'VAlor TEXTO EN VS 200 O 0 EN VS 300
                    dato74 = CDate(dic_documento("dtpFecref1")).Year.ToString & "-" & CDate(dic_documento("dtpFecref1")).Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & CDate(dic_documento("dtpFecref1")).Day.ToString.PadLeft(2).Replace(" ", "0")

                    ' For codes "56" and "61" with a reason set, CodMotivo plus one picks the
                    ' reason fields. 0 or 1 give codes 1 or 2 with the Motivo text, while 2 and 3
                    ' both give "3" with the fixed text. A CodMotivo of "-1" leaves both fields
                    ' empty.
                    If dic_documento("CodMotivo") <> "-1" And (dato1 = "56" Or dato1 = "61") Then
                        Select Case CInt(dic_documento("CodMotivo")) + 1
                            Case 1, 2
                                dato75 = dic_documento("CodMotivo") + 1
                                dato76 = dic_documento("Motivo")
                            Case 3
                                dato75 = "3"
                                dato76 = "CORRIGE MONTOS"

                            Case 4
                                dato75 = "3"
                                dato76 = "CORRIGE MONTOS"

                        End Select

                    End If
                    ' A credit note that references folio "0" with a non-empty type gets "1" in
                    ' the second field.
                    If dato1 = "61" And dato72 = "0" And dato70 <> "" Then
                        dato71 = "1"
                    End If
                End If

                ' dato73 is never assigned in this method, so the fourth field of every reference
                ' record is empty.
                writer.Write(dato70)
                writer.Write("|")
                writer.Write(dato71)
                writer.Write("|")
                writer.Write(dato72)
                writer.Write("|")
                writer.Write(dato73)
                writer.Write("|")
                writer.Write(dato74)
                writer.Write("|")
                writer.Write(dato75)
                writer.Write("|")
                writer.Write(dato76)
                writer.WriteLine("}")

                ' References 2 to 5 clear the second field and the reason fields, so only the
                ' first reference carries a reason.
                If dic_documento("Docref2").ToString <> "0" And dic_documento("Docref2").ToString <> "" Then 'REFERENCIA 2 PARA GUIAS
                    dato70 = dic_documento("cmbTipref2") 'CODIGO DE REFERENCIA NOTAS DE CREDITO  O DEBITO
                    dato71 = ""
                    dato72 = dic_documento("Docref2").ToString
                    dato74 = CDate(dic_documento("dtpFecref2")).Year.ToString & "-" & CDate(dic_documento("dtpFecref2")).Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & CDate(dic_documento("dtpFecref2")).Day.ToString.PadLeft(2).Replace(" ", "0")
                    dato75 = ""
                    dato76 = ""
                    writer.Write(dato70)
                    writer.Write("|")
                    writer.Write(dato71)
                    writer.Write("|")
                    writer.Write(dato72)
                    writer.Write("|")
                    writer.Write(dato73)
                    writer.Write("|")
                    writer.Write(dato74)
                    writer.Write("|")
                    writer.Write(dato75)
                    writer.Write("|")
                    writer.Write(dato76)
                    writer.WriteLine("}")
                End If
                If dic_documento("Docref3").ToString <> "0" And dic_documento("Docref3").ToString <> "" Then 'REFERENCIA 3 PARA GUIA(OPCIONAL)
                    dato70 = dic_documento("cmbTipref3")
                    dato71 = ""
                    dato72 = dic_documento("Docref3")
                    dato74 = CDate(dic_documento("dtpFecref3")).Year.ToString & "-" & CDate(dic_documento("dtpFecref3")).Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & CDate(dic_documento("dtpFecref3")).Day.ToString.PadLeft(2).Replace(" ", "0")
                    dato75 = ""
                    dato76 = ""
                    writer.Write(dato70)
                    writer.Write("|")
                    writer.Write(dato71)
                    writer.Write("|")
                    writer.Write(dato72)
                    writer.Write("|")
                    writer.Write(dato73)
                    writer.Write("|")
                    writer.Write(dato74)
                    writer.Write("|")
                    writer.Write(dato75)
                    writer.Write("|")
                    writer.Write(dato76)
                    writer.WriteLine("}")
                End If
                If dic_documento("Docref4").ToString <> "0" And dic_documento("Docref4").ToString <> "" Then 'REFERENCIA 4 (OPCIONAL)
                    dato70 = dic_documento("cmbTipref4")
                    dato71 = ""
                    dato72 = dic_documento("Docref4")
                    dato74 = CDate(dic_documento("dtpFecref4")).Year.ToString & "-" & CDate(dic_documento("dtpFecref4")).Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & CDate(dic_documento("dtpFecref4")).Day.ToString.PadLeft(2).Replace(" ", "0")
                    dato75 = ""
                    dato76 = ""
                    writer.Write(dato70)
                    writer.Write("|")
                    writer.Write(dato71)
                    writer.Write("|")
                    writer.Write(dato72)
                    writer.Write("|")
                    writer.Write(dato73)
                    writer.Write("|")
                    writer.Write(dato74)
                    writer.Write("|")
                    writer.Write(dato75)
                    writer.Write("|")
                    writer.Write(dato76)
                    writer.WriteLine("}")
                End If
                If dic_documento("Docref5").ToString <> "0" And dic_documento("Docref5").ToString <> "" Then 'REFERENCIA 5 (OPCIONAL)
                    dato70 = dic_documento("cmbTipref5")
                    dato71 = ""
                    dato72 = dic_documento("Docref5")
                    dato74 = CDate(dic_documento("dtpFecref5")).Year.ToString & "-" & CDate(dic_documento("dtpFecref5")).Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & CDate(dic_documento("dtpFecref5")).Day.ToString.PadLeft(2).Replace(" ", "0")
                    dato75 = ""
                    dato76 = ""
                    writer.Write(dato70)
                    writer.Write("|")
                    writer.Write(dato71)
                    writer.Write("|")
                    writer.Write(dato72)
                    writer.Write("|")
                    writer.Write(dato73)
                    writer.Write("|")
                    writer.Write(dato74)
                    writer.Write("|")
                    writer.Write(dato75)
                    writer.Write("|")
                    writer.Write(dato76)
                    writer.WriteLine("}")
                End If

                ' Closes the reference section in the dictionary branch; the grid branch writes
                ' its own closing line.
                writer.WriteLine("~")

            Else


                ' Grid references: each row whose type cell is above zero becomes one record, and
                ' rows at zero or below are skipped.
                For Each fil As DataGridViewRow In PDGVReferencias.Rows


                    If fil.Cells(FrmDocumentos.ColumnTipoRef.Index).Value > 0 Then

                        dato70 = fil.Cells(FrmDocumentos.ColumnTipoRef.Index).Value
                        dato71 = ""
                        dato72 = fil.Cells(FrmDocumentos.ColumnNumRefNuminv.Index).Value 'Referencia factura electrónica
                        dato70 = TipoReferencias(dato70)
                        ' The row's date is copied into dic_documento("dtpFecref2") before
                        ' formatting, so after the loop that entry holds the date of the last
                        ' written row.
                        dic_documento("dtpFecref2") = fil.Cells(FrmDocumentos.ColumnRefFEcha.Index).Value
                        dato74 = CDate(dic_documento("dtpFecref2")).Year.ToString & "-" & CDate(dic_documento("dtpFecref2")).Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & CDate(dic_documento("dtpFecref2")).Day.ToString.PadLeft(2).Replace(" ", "0")
                        dato75 = ""
                        dato76 = ""

                        ' For the listed note codes, the reason code follows the same
                        ' CodMotivo-plus-one mapping as the dictionary branch. The assignment
                        ' after the Select then sets the text field to Motivo, whichever text the
                        ' Select chose.
                        If Documentos.CodSII.ToString.Trim = "112" Or
                           Documentos.CodSII.ToString.Trim = "111" Or
                           Documentos.CodSII.ToString.Trim = "60" Or
                           Documentos.CodSII.ToString.Trim = "61" Or
                           Documentos.CodSII.ToString.Trim = "56" Then

                            Select Case CInt(dic_documento("CodMotivo")) + 1
                                Case 1, 2

                                    dato75 = dic_documento("CodMotivo") + 1
                                    dato76 = dic_documento("Motivo")
                                Case 3

                                    dato75 = "3"
                                    dato76 = "CORRIGE MONTOS"
                                Case 4

                                    dato75 = "3"
                                    dato76 = "CORRIGE MONTOS"
                            End Select

                            dato76 = dic_documento("Motivo").ToString
                        End If
                        ' As in the dictionary branch, a credit note that references folio "0"
                        ' gets "1" in the second field.
                        If dato1 = "61" And dato72 = "0" And dato70 <> "" Then
                            dato71 = "1"
                        End If

                        writer.Write(dato70)
                        writer.Write("|")
                        writer.Write(dato71)
                        writer.Write("|")
                        writer.Write(dato72)
                        writer.Write("|")
                        writer.Write(dato73)
                        writer.Write("|")
                        writer.Write(dato74)
                        writer.Write("|")
                        writer.Write(dato75)
                        writer.Write("|")
                        writer.Write(dato76)
                        writer.WriteLine("}")

                    End If

                Next
                ' Closes the grid-based reference section. An empty grid still writes this line,
                ' so the section exists with no records.
                writer.WriteLine("~")

            End If

            'colocar codigos de impuestos


            writer.Write(dato77)
            ' dato77 to dato81 are never assigned, so this record is five empty fields followed by
            ' its own section end.
            writer.Write("|")
            writer.Write(dato78)
            writer.Write("|")
            writer.Write(dato79)
            writer.Write("|")
            writer.Write(dato80)
            writer.Write("|")
            writer.Write(dato81)
            writer.WriteLine("}")
            writer.WriteLine("~")

            '---------------------------------------****

            codigodoc = dic_documento("CodDoc")
            ' The group, folio and document code are set from this document before LeerTimeStamp
            ' runs; codigodoc, set just above, is shared state read outside this method.
            unEncabezado.grudoc = dic_documento("GruDoc")
            unEncabezado.numinv = dic_documento("Numinv")
            unEncabezado.codsii = Documentos.CodSII
            unEncabezado.LeerTimeStamp()

            ' A timestamp that IsDate accepts is rewritten in the sortable "s" pattern,
            ' yyyy-MM-ddTHH:mm:ss. Otherwise the current local time is used.
            If IsDate(unEncabezado.timestamp) Then
                dato83 = Date.Parse(unEncabezado.timestamp).ToString("s")
            Else

                dato83 = Now.ToString("s")
            End If


            ' The office text is cut to 20 characters. A fecha_resol that Date.Parse rejects
            ' throws and fails the file.
            dato84 = unRegistro.oficina_sii.PadRight(20).Substring(0, 20).Trim
            Dim cad_fecha As Date = Date.Parse(unRegistro.fecha_resol)
            dato85 = cad_fecha.ToString("yyyy-MM-dd")
            ' The resolution number is zero-padded to three digits, so 80 becomes "080" and 5
            ' becomes "005".
            dato86 = unRegistro.numero_resol.ToString.PadLeft(3).Replace(" ", "0")
            dato87 = unRegistro.rut_firmante 'RUT FIRMANTE ELECTRONICO

            ' Ten comment lines are joined with "^", and only the carets at the ends are trimmed.
            ' Coment1 "A", Coment3 "C" and the rest empty give "A^^C". Each key must exist in
            ' dic_documento, or the lookup throws.
            dato88 = (dic_documento("Coment1").Trim() + "^" +
               dic_documento("Coment2").Trim() + "^" +
               dic_documento("Coment3").Trim() + "^" +
               dic_documento("Coment4").Trim() + "^" +
               dic_documento("Coment5").Trim() + "^" +
               dic_documento("Coment6").Trim() + "^" +
               dic_documento("Coment7").Trim() + "^" +
               dic_documento("Coment8").Trim() + "^" +
               dic_documento("Coment9").Trim() + "^" +
               dic_documento("Coment10").Trim()).Trim("^")

            ' T1 to T3 are the values of the three configurable reference slots. referencia1 to
            ' referencia3 each pick one of ten dic_documento entries, and a code outside 1 to 10
            ' gives empty text.
            Dim T1 As String = ""
            Dim T2 As String = ""
            Dim T3 As String = ""
            ' Case 8 turns the payment term into text: "" or "0" give empty text, "1" gives "1
            ' DIA" and "30" gives "30 DIAS".
            Select Case unParametro.referencia1
                Case 1
                    T1 = IIf(dic_documento("Cobrador") = Nothing, "", dic_documento("Cobrador"))
                Case 2
                    T1 = IIf(dic_documento("Vendedor") = Nothing, "", dic_documento("Vendedor"))
                Case 3
                    T1 = IIf(dic_documento("Sucursal") = Nothing, "", dic_documento("Sucursal"))
                Case 4
                    T1 = IIf(dic_documento("Bodega") = Nothing, "", dic_documento("Bodega"))
                Case 5
                    T1 = IIf(dic_documento("Centro") = Nothing, "", dic_documento("Centro"))
                Case 6
                    T1 = IIf(dic_documento("Analisis") = Nothing, "", dic_documento("Analisis"))
                Case 7
                    T1 = IIf(dic_documento("Glosa") = Nothing, "", dic_documento("Glosa"))
                Case 8
                    T1 = If(dic_documento("PlapagText") = "" Or dic_documento("PlapagText") = "0", "",
                    If(dic_documento("PlapagText") = "1", dic_documento("PlapagText") & " DIA", dic_documento("PlapagText") & " DIAS"))
                Case 9
                    T1 = IIf(dic_documento("ComentCliente") = Nothing, "", dic_documento("ComentCliente"))
                Case 10
                    T1 = IIf(dic_documento("FormaPago") = Nothing, "", dic_documento("FormaPago"))
                Case Else

                    T1 = ""

            End Select
            ' Same mapping as the first slot, driven by referencia2.
            Select Case unParametro.referencia2
                Case 1
                    T2 = IIf(dic_documento("Cobrador") = Nothing, "", dic_documento("Cobrador"))
                Case 2
                    T2 = IIf(dic_documento("Vendedor") = Nothing, "", dic_documento("Vendedor"))
                Case 3
                    T2 = IIf(dic_documento("Sucursal") = Nothing, "", dic_documento("Sucursal"))
                Case 4
                    T2 = IIf(dic_documento("Bodega") = Nothing, "", dic_documento("Bodega"))
                Case 5
                    T2 = IIf(dic_documento("Centro") = Nothing, "", dic_documento("Centro"))
                Case 6
                    T2 = IIf(dic_documento("Analisis") = Nothing, "", dic_documento("Analisis"))
                Case 7
                    T2 = IIf(dic_documento("Glosa") = Nothing, "", dic_documento("Glosa"))
                Case 8

                    T2 = If(dic_documento("PlapagText") = "" Or dic_documento("PlapagText") = "0", "",
                           If(dic_documento("PlapagText") = "1", dic_documento("PlapagText") & " DIA", dic_documento("PlapagText") & " DIAS"))
                Case 9
                    T2 = IIf(dic_documento("ComentCliente") = Nothing, "", dic_documento("ComentCliente"))
                Case 10
                    T2 = IIf(dic_documento("FormaPago") = Nothing, "", dic_documento("FormaPago"))
                Case Else

                    T2 = ""

            End Select
            ' Same mapping as the first slot, driven by referencia3.
            Select Case unParametro.referencia3
                Case 1
                    T3 = IIf(dic_documento("Cobrador") = Nothing, "", dic_documento("Cobrador"))
                Case 2
                    T3 = IIf(dic_documento("Vendedor") = Nothing, "", dic_documento("Vendedor"))
                Case 3
                    T3 = IIf(dic_documento("Sucursal") = Nothing, "", dic_documento("Sucursal"))
                Case 4
                    T3 = IIf(dic_documento("Bodega") = Nothing, "", dic_documento("Bodega"))
                Case 5
                    T3 = IIf(dic_documento("Centro") = Nothing, "", dic_documento("Centro"))
                Case 6
                    T3 = IIf(dic_documento("Analisis") = Nothing, "", dic_documento("Analisis"))
                Case 7
                    T3 = IIf(dic_documento("Glosa") = Nothing, "", dic_documento("Glosa"))
                Case 8
                    T3 = If(dic_documento("PlapagText") = "" Or dic_documento("PlapagText") = "0", "",
                           If(dic_documento("PlapagText") = "1", dic_documento("PlapagText") & " DIA", dic_documento("PlapagText") & " DIAS"))
                Case 9
                    T3 = IIf(dic_documento("ComentCliente") = Nothing, "", dic_documento("ComentCliente"))
                Case 10
                    T3 = IIf(dic_documento("FormaPago") = Nothing, "", dic_documento("FormaPago"))
                Case Else

                    T3 = ""

            End Select

            ' Document code 46 leaves the three reference-label fields empty.
            If dato1 = 46 Then
                dato89 = ""
                dato90 = ""
                dato91 = ""
            Else
                ' The label and value pairs are packed into the first free output slots. With T1
                ' empty and T2 and T3 filled, dato89 gets the second label and value, dato90 gets
                ' the third, and dato91 stays empty. Each pair is "label,value" cut to 50
                ' characters.
                Dim tablaTmp2 As New DataTable
                tablaTmp2.Columns.Add("clave")
                tablaTmp2.Columns.Add("valor")

                tablaTmp2.Rows.Add(unParametro.etiq_ref1, T1)
                tablaTmp2.Rows.Add(unParametro.etiq_ref2, T2)
                tablaTmp2.Rows.Add(unParametro.etiq_ref3, T3)

                Dim posicionReferencia As Integer = 0
                For Each ROW As DataRow In tablaTmp2.Rows


                    If ROW.Item("valor") Is "" Then Continue For


                    posicionReferencia += 1
                    If posicionReferencia = 1 Then
                        dato89 = (ROW.Item("clave").ToString() + "," + ROW.Item("valor").ToString()).PadRight(50).Substring(0, 50).Trim()
                    ElseIf posicionReferencia = 2 Then
                        dato90 = (ROW.Item("clave").ToString() + "," + ROW.Item("valor").ToString()).PadRight(50).Substring(0, 50).Trim()

                    ElseIf posicionReferencia = 3 Then
                        dato91 = (ROW.Item("clave").ToString() + "," + ROW.Item("valor").ToString()).PadRight(50).Substring(0, 50).Trim()

                    End If

                Next
            End If


            ' The layout code starts from the Acepta_Formato parameter and is overridden by the
            ' detail counters, with the last matching rule winning. It is 1 with coded rows and no
            ' discounts, 2 with only uncoded rows and no discounts, and 3 when any row has a
            ' discount. Mixed rows without discounts give 1; a grid with no written rows keeps the
            ' parameter.
            Dim allitems1 As String = unParametro.Acepta_Formato

            If ContarDetalleItem > 0 And ContarDetalle = 0 Then
                allitems1 = 1
            End If

            If ContarDetalleGlosa > 0 And ContarDetalleItem = 0 And ContarDetalle = 0 Then
                allitems1 = 2
            End If

            If ContarDetalle > 0 Then allitems1 = 3

            ' Neto and Exento are added as integers: 10000 and 2000 give "12000".
            dato92 = CInt(dic_documento("Neto")) + CInt(dic_documento("Exento"))
            ' Closing record: timestamp, office, resolution date and number, signer, comments,
            ' three reference slots, layout code, the Neto-plus-Exento sum, an empty field and the
            ' print mode, followed by three e-mail fields.
            writer.Write(dato83)
            writer.Write("|")
            writer.Write(dato84)
            writer.Write("|")
            writer.Write(dato85)
            writer.Write("|")
            writer.Write(dato86)
            writer.Write("|")
            writer.Write(dato87)
            writer.Write("|")
            writer.Write(dato88)
            writer.Write("|")
            writer.Write(dato89)
            writer.Write("|")
            writer.Write(dato90)
            writer.Write("|")
            writer.Write(dato91)
            writer.Write("|")
            writer.Write(allitems1)
            writer.Write("|")
            writer.Write(dato92)
            writer.Write("|")
            writer.Write("")
            writer.Write("|")
            writer.Write(IIf(entermico = True, "termico", "normal"))

            ' With a correoacepta value, the three trailing fields are the client's addresses
            ' returned by CorreosDte for Rutcte and CodFilial, then correoacepta, then a subject
            ' made of the document name, the folio and the client name. Otherwise three empty
            ' fields are written, so the field count is the same either way.
            If unParametro.correoacepta <> "" Then
                Dim correos0 As String = FrmSucursalesCliente.CorreosDte(
                    dic_documento("Rutcte"),
                    dic_documento("CodFilial"), ",", True)

                writer.Write("|")
                writer.Write(correos0)

                writer.Write("|")
                writer.Write(unParametro.correoacepta)
                writer.Write("|")
                '-----------------------
                Dim dato110 As String
                dato110 += Documentos.Nombre + " "
                dato110 += "Nó " & unEncabezado.numinv + " "
                dato110 += dic_documento("Nomcte")
                writer.Write(dato110)
                '-----------

            Else
                writer.Write("|")
                writer.Write("|")
                writer.Write("|")
            End If


            writer.WriteLine("}")
            writer.WriteLine("~")
            ' The backslash line ends the file. Flush and the Close in the Finally push the
            ' buffered text to disk.
            writer.WriteLine("\")

            writer.Flush()
            ' ok is set only after every section has been written, so an exception at any point
            ' reports the file as failed.
            ok = True

        Catch ex As Exception

            ' Failures inside the Try are logged with a stack trace and stored in mensaje and
            ' mensaje_ex. The function result is set to False and the message is added to
            ' errordte.
            Dim ST As New System.Diagnostics.StackTrace(ex, True)
            Log(dirdellog, String.Format("ERROR ó ó{0}ó", "Al Generar Archivo 1 " & ex.Message), ST.ToString, False, MessageBoxIcon.Exclamation, "", False)


            mensaje = ex.Message
            mensaje_ex = ex.StackTrace

            ok = False
            ArchivoFACTURA = False

            errordte.Add(ex.Message)
        Finally
            ' The Finally closes the writer on both paths. After a failure the partial file stays
            ' on disk.
            If (Not writer Is Nothing) Then
                writer.Close()
            End If
        End Try
        ' Success also sets the shared impresion_ok flag. On failure, a second log entry is
        ' written with mensaje and the stored stack trace.
        If ok = True Then
            mensaje = "El archivo " & el_file & " se generó satisfactoriamente."
            impresion_ok = True
            Return True
        Else
            impresion_ok = False
            Log(dirdellog, String.Format("ERROR ó ó{0}ó", "Al Generar Archivo Acepta " & mensaje), mensaje_ex, True, MessageBoxIcon.Exclamation, "", False)
        End If


    End Function

    ''' <summary>
    ''' Writes a boleta file. There are no transport, reference or e-mail sections, prices are whole
    ''' numbers, and the boleta resolution fields are used. The method returns True on success. On
    ''' failure it sets mensaje, logs, shows Error_Msgbox and assigns no result, so the caller
    ''' receives Nothing.
    ''' </summary>
    Public Function ArchivoBOLETA(el_file As String) As Object

        ' No BDD_ call precedes these constructors, so every object here uses StrCon as the caller
        ' left it.
        unUniMed = New Unidades(StrCon)
        unArticulo = New Articulos(StrCon)
        unaFamilia = New Familias(StrCon)

        unParametro = New ParametrosVen(StrCon)
        unEncabezado = New ClsEncabezado(StrCon)
        Documentos = New ClsMDocumentos(StrCon)

        unaForma = New ClsCondicionPago(StrCon)
        unaRegion = New ClsRegion(StrCon)
        unRegistro = New Registro(StrCon)

        unCliente = New Clientes(StrCon)
        unCobrador = New Cobradores(StrCon)

        ' This local ok hides the public field, so this method leaves the field unchanged.
        Dim ok As Boolean

        Dim dato1 As String = ""
        Dim dato2 As String = ""
        Dim dato3 As String = ""
        Dim dato4 As String = ""
        Dim dato5 As String = ""
        Dim dato7 As String = ""
        Dim dato8 As String = ""
        Dim dato9 As String = ""
        Dim dato10 As String = ""
        Dim dato11 As String = ""
        Dim dato12 As String = ""
        Dim dato13 As String = ""
        Dim dato15 As String = ""
        Dim dato16 As String = ""
        Dim dato17 As String = ""
        Dim dato19 As String = ""
        Dim dato20 As String = ""
        Dim dato21 As String = ""
        Dim dato22 As String = ""
        Dim dato23 As String = ""
        Dim dato24 As String = ""
        Dim dato25 As String = ""
        Dim dato26 As String = ""
        Dim dato27 As String = ""
        Dim dato28 As String = ""
        Dim dato29 As String = ""
        Dim dato30 As String = ""
        Dim dato31 As String = ""
        Dim dato32 As String = ""
        Dim dato33 As String = ""
        Dim dato34 As String = ""
        Dim dato35 As String = ""
        Dim dato36 As String = ""
        Dim dato37 As String = ""
        Dim dato38 As String = ""
        Dim dato39 As String = ""
        Dim dato40 As String = ""
        Dim dato41 As String = ""
        Dim dato42 As String = ""
        Dim dato43 As String = ""
        Dim dato44 As String = ""
        Dim dato52 As Date
        Dim dato53 As String = ""
        Dim dato54 As String = ""
        Dim dato55 As String = ""
        Dim dato56 As String = ""
        Dim dato57 As String = ""
        Dim dato58 As String = ""

        unRegistro.Leer()
        unParametro.Leer()

        ' The document type must be read before the Try, since CodSII opens the header record and
        ' keys the timestamp lookup.
        Documentos.Grupo = dic_documento("GruDoc")
        Documentos.coddoc = dic_documento("CodDoc")
        Documentos.Leer()

        Dim writer As StreamWriter

        Try

            ' The file is opened inside the Try, so an open failure reaches the Catch. The Finally
            ' checks for Nothing because the writer stays unset in that case.
            writer = New StreamWriter(el_file, False, Encoding.GetEncoding("ISO-8859-1"))

            '---------

            dato1 = Documentos.CodSII.ToString()
            Dim sinfo As String
            Select Case dato1
                Case "39"
                    sinfo = "BOLETA ELECTRONICA"
                Case "41"
                    sinfo = "BOLETA NO AFECTA O EXENTA ELECTRONICA"
                Case Else
                    sinfo = "DOCUMENTO ERRONEO"
            End Select

            Dim F_Dto As Date = Convert.ToDateTime(dic_documento("F_Dto").ToString())
            Dim F_Vto As Date = Convert.ToDateTime(dic_documento("F_Vto").ToString())

            dato2 = dic_documento("Numinv").ToString()
            dato3 = F_Dto.Year.ToString & "-" & F_Dto.Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & F_Dto.Day.ToString.PadLeft(2).Replace(" ", "0")

            ' The payment field is the fixed "3". The record then carries the issue date twice and
            ' the due date, with the empty dato5 last.
            dato4 = "3"
            dato7 = F_Dto.Year.ToString & "-" & F_Dto.Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & F_Dto.Day.ToString.PadLeft(2).Replace(" ", "0")
            dato8 = F_Dto.Year.ToString & "-" & F_Dto.Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & F_Dto.Day.ToString.PadLeft(2).Replace(" ", "0")
            dato9 = F_Vto.Year.ToString & "-" & F_Vto.Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & F_Vto.Day.ToString.PadLeft(2).Replace(" ", "0")

            writer.Write(dato1)
            writer.Write("|")
            writer.Write(dato2)
            writer.Write("|")
            writer.Write(dato3)
            writer.Write("|")
            writer.Write(dato4)
            writer.Write("|")
            writer.Write(dato7)
            writer.Write("|")
            writer.Write(dato8)
            writer.Write("|")
            writer.Write(dato9)
            writer.Write("|")
            writer.Write(dato5)
            writer.WriteLine("}")

            '---------------

            dato10 = dic_documento("RutEmpresa") & "-" & dic_documento("DigEmpresa")           '1
            ' Issuer record of seven fields. Unlike the invoice, it has no activity code and no
            ' salesperson, and the city is cut to 20 characters rather than 15.
            dato11 = dic_documento("RazonEmpresa").PadRight(40).Substring(0, 40).Trim()  '2
            dato12 = dic_documento("GiroEmpresa").PadRight(80).Substring(0, 80).Trim()  '3
            dato13 = ""                                                                 '4
            dato15 = dic_documento("DirSucursal").PadRight(60).Substring(0, 60).Trim()  '5
            dato16 = dic_documento("ComSucursal").PadRight(20).Substring(0, 20).Trim()  '6
            dato17 = dic_documento("CiuSucursal").PadRight(20).Substring(0, 20).Trim()  '7

            writer.Write(dato10)   '1
            writer.Write("|")
            writer.Write(dato11)    '2
            writer.Write("|")
            writer.Write(dato12)        '3
            writer.Write("|")
            writer.Write(dato13)        '4
            writer.Write("|")
            writer.Write(dato15)        '5
            writer.Write("|")
            writer.Write(dato16)        '6
            writer.Write("|")
            writer.Write(dato17)        '7
            writer.WriteLine("}")

            '----------------

            If unParametro.rutboletadefault = 0 Then
                ' A rutboletadefault of 0 writes the real client; any other value writes the
                ' generic receiver.
                dato19 = dic_documento("Rutcte").ToString & "-" & dic_documento("Digver").ToString()    '1
                dato20 = dic_documento("CodCte").PadRight(20).Substring(0, 20).Trim()                   '2
                dato21 = dic_documento("Nomcte").ToString().PadRight(100).Substring(0, 100).Trim()      '3
            Else
                dato19 = "66666666-6"    '1
                dato20 = "66666666"                   '2
                dato21 = "CLIENTE"      '3
            End If

            ' The contact, cut to 80 characters, takes the place of the business line, phone and
            ' e-mail that the invoice receiver record carries.
            dato22 = dic_documento("Contacto").ToString().PadRight(80).Substring(0, 80).Trim()
            dato23 = dic_documento("DirFilial").PadRight(70).Substring(0, 70).Trim()
            dato24 = dic_documento("ComFilial").PadRight(20).Substring(0, 20).Trim()
            dato25 = dic_documento("CiuFilial").PadRight(20).Substring(0, 20).Trim()

            writer.Write(dato19)
            writer.Write("|")
            writer.Write(dato20)
            writer.Write("|")
            writer.Write(dato21)
            writer.Write("|")
            writer.Write(dato22)
            writer.Write("|")
            writer.Write(dato23)
            writer.Write("|")
            writer.Write(dato24)
            writer.Write("|")
            writer.Write(dato25)
            writer.WriteLine("}")

            '---------------------

            dato26 = dic_documento("Exento").ToString().Replace(".", "")
            ' Totals record: Exento first, then Total in the second, third and sixth fields, with
            ' two "0" fields between. Dots are removed as in the invoice.
            dato27 = dic_documento("Total").ToString().Replace(".", "")
            dato28 = dic_documento("Total").ToString().Replace(".", "")              'Monto total del documento (Adaptado a Pesos Chilenos.
            dato29 = 0 'IVA NO RETENIDO (OPCIONAL)
            dato30 = 0 'MONTO NETO ACTIVO FIJO (OPCIONAL)
            dato31 = dic_documento("Total").ToString().Replace(".", "")

            writer.Write(dato26)
            writer.Write("|")
            writer.Write(dato27)
            writer.Write("|")
            writer.Write(dato28)
            writer.Write("|")
            writer.Write(dato29)
            writer.Write("|")
            writer.Write(dato30)
            writer.Write("|")
            writer.Write(dato31)    'total

            writer.WriteLine("}")
            '
            writer.WriteLine("~")
            '-----------

            For Each detalle As DataGridViewRow In dgvdetalle_g.Rows

                ' Detail fields are reset for each row. dato32 and dato34 are never assigned, so
                ' the first and third detail fields are empty.
                dato32 = ""        'TipoCodigo
                dato33 = ""        'Código del ítem.
                dato34 = ""
                dato35 = ""

                dato36 = ""
                dato37 = ""
                dato38 = ""
                dato39 = ""
                dato40 = ""

                ' Rows whose nomart is DBNull or Nothing are skipped, as in the invoice.
                If IsDBNull(detalle.Cells.Item("nomart").Value) = False And detalle.Cells.Item("nomart").Value <> Nothing Then

                    ' With a codbus, the name becomes "code-name" cut to 80 characters: "A12" and
                    ' "TORNILLO" give "A12-TORNILLO". The code alone goes to dato33, cut to 35.
                    If detalle.Cells.Item("codbus").Value.ToString().Trim <> "" Then
                        codigobus = detalle.Cells.Item("codbus").Value.ToString()

                        dato33 = codigobus.PadRight(35).Substring(0, 35).Trim()
                        unArticulo.codbus = codigobus

                        If codigobus.Trim() <> "" Then
                            dato35 = (codigobus & "-" & detalle.Cells.Item("nomart").Value).ToString.PadRight(80).Substring(0, 80).Trim()
                        Else
                            dato35 = detalle.Cells.Item("nomart").Value.ToString.PadRight(80).Substring(0, 80).Trim()
                        End If

                    Else
                        dato35 = detalle.Cells.Item("nomart").Value.ToString.PadRight(80).Substring(0, 80).Trim()

                    End If

                    dato36 = detalle.Cells.Item("glolin").Value.ToString() 'Descripción adicional del ítem.

                    ' Quantity uses the same comma-to-dot and ".0000" handling as the invoice.
                    dato37 = detalle.Cells.Item("cantidad").Value.ToString().Replace(",", ".")  'Cantidad Adaptada a integer de 10 enteros y 4 decimales
                    dato37 = dato37.Replace(".0000", "")

                    If Not IsDBNull(detalle.Cells.Item("abruni").Value) Then
                        dato38 = detalle.Cells.Item("abruni").Value

                    Else
                        dato38 = "SER"
                    End If

                    ' Moneda "1" takes preuni and pretot; any other value takes the preunipar and
                    ' pretotpar columns.
                    If dic_documento("Moneda") = "1" Then
                        dato39 = detalle.Cells.Item("preuni").Value
                    Else
                        dato39 = detalle.Cells.Item("preunipar").Value
                    End If
                    ' Prices and line amounts are converted with CLng, which rounds halves to
                    ' even: 1234.5 becomes 1234 and 1235.5 becomes 1236. A DBNull price or amount
                    ' cell throws and fails the file.
                    dato39 = CLng(dato39)

                    If dic_documento("Moneda") = "1" Then
                        dato40 = detalle.Cells.Item("pretot").Value 'Monto item, adaptado a 18 enteros.
                    Else
                        dato40 = detalle.Cells.Item("pretotpar").Value 'Monto item, adaptado a 18 enteros.
                    End If
                    dato40 = CLng(dato40)

                    ' Detail record of nine fields: empty, code, empty, name, additional text,
                    ' quantity, unit, price and amount.
                    writer.Write(dato32)
                    writer.Write("|")
                    writer.Write(dato33)
                    writer.Write("|")
                    writer.Write(dato34)
                    writer.Write("|")
                    writer.Write(dato35)


                    writer.Write("|")
                    writer.Write(dato36)
                    writer.Write("|")
                    writer.Write(dato37)
                    writer.Write("|")
                    writer.Write(dato38)
                    writer.Write("|")
                    writer.Write(dato39)
                    writer.Write("|")
                    writer.Write(dato40)
                    writer.WriteLine("}")


                End If

            Next
            writer.WriteLine("~")

            'Descuentos o recargos opcionales.
            Dim ddscto As String = ""
            ' With no discount, the five discount fields stay empty; dato44 starts as "" so its
            ' field is empty too.
            dato41 = ""
            dato42 = ""
            dato43 = ""


            ' When Descuento is above zero, the record is "D", two empty fields, "$" and the
            ' amount as dic_documento holds it.
            If dic_documento("Descuento") > 0 Then

                dato41 = "D" 'Para D
                dato42 = ""
                dato43 = ""
                ddscto = "$"
                dato44 = dic_documento("Descuento")

            End If

            writer.Write(dato41)
            writer.Write("|")
            writer.Write(dato42)
            writer.Write("|")
            writer.Write(dato43)
            writer.Write("|")
            writer.Write(ddscto)
            writer.Write("|")
            writer.Write(dato44)
            writer.WriteLine("}")

            writer.WriteLine("~")

            ' codigodoc is shared state. The three keys are set before LeerTimeStamp, as in the
            ' invoice.
            codigodoc = dic_documento("CodDoc")
            unEncabezado.grudoc = dic_documento("GruDoc")
            unEncabezado.numinv = dic_documento("Numinv")
            unEncabezado.codsii = Documentos.CodSII
            unEncabezado.LeerTimeStamp()

            ' An unparsable timestamp leaves dato52 at the default Date value, which is then
            ' written in the "s" pattern; the invoice uses the current time in that case.
            If IsDate(unEncabezado.timestamp) Then
                dato52 = Date.Parse(unEncabezado.timestamp)
            End If

            dato53 = dato52.ToString("s")
            dato54 = unRegistro.oficina_sii.PadRight(20).Substring(0, 20).Trim
            ' Uses the boleta resolution date and number, with the number zero-padded to three
            ' digits as in the invoice.
            dato55 = Date.Parse(unRegistro.fecha_resol_bol).ToString("yyyy-MM-dd")
            dato56 = unRegistro.numero_resol_bol.ToString.PadLeft(3).Replace(" ", "0")
            dato57 = unRegistro.rut_firmante 'RUT FIRMANTE ELECTRONICO

            dato58 = (dic_documento("Coment1").Trim() + "^" +
               dic_documento("Coment2").Trim() + "^" +
               dic_documento("Coment3").Trim() + "^" +
               dic_documento("Coment4").Trim() + "^" +
               dic_documento("Coment5").Trim() + "^" +
               dic_documento("Coment6").Trim() + "^" +
               dic_documento("Coment7").Trim() + "^" +
               dic_documento("Coment8").Trim() + "^" +
               dic_documento("Coment9").Trim() + "^" +
               dic_documento("Coment10").Trim()).Trim("^")
            ' Comments are joined as in the invoice and then cut to 100 characters.
            dato58 = dato58.PadRight(100).Substring(0, 100).Trim()


            '---------------------------
            writer.Write(dato53)
            writer.Write("|")
            writer.Write(dato54)
            writer.Write("|")
            writer.Write(dato55)
            writer.Write("|")
            writer.Write(dato56)
            writer.Write("|")
            writer.Write(dato57)
            writer.Write("|")
            writer.Write(dato58)

            writer.WriteLine("}")
            writer.WriteLine("~")

            'Final de Archivo-----
            writer.WriteLine("\")

            writer.Flush()
            ok = True


        Catch ex As Exception
            ' The message names the file and ends with the exception text. It is both logged and
            ' shown through Error_Msgbox after the Finally.
            mensaje = "No fuó posible crear el archivo o estó incompleto." + vbCr + "Archivo : " + el_file + vbCr + vbCr + vbCr + "Mensaje de Error: " + ex.Message
            Log(dirdellog, String.Format("ERROR ó ó{0}ó", "Al Realizar Respaldo (ClsAcepta)" & mensaje), ex.StackTrace, False, MessageBoxIcon.Error, 0, False)
            ok = False
        Finally
            If (Not writer Is Nothing) Then
                writer.Close()
            End If
        End Try

        ' After success, codigodoc is set again from CodDoc as text.
        If ok = True Then
            mensaje = "El archivo " & el_file & " se generó satisfactoriamente."
            codigodoc = dic_documento("CodDoc").ToString()
            impresion_ok = True
            Return True
        Else
            impresion_ok = False
            Error_Msgbox(mensaje, "Error al Generar Archivo")
        End If


    End Function


    ''' <summary>
    ''' Writes a boleta file in a second layout. Most records end with an extra "|" before "}",
    ''' which adds an empty trailing field. The totals add Neto, Iva and PorIva, and the detail
    ''' lines add the additional-tax code, porcadicional and adicional. Construction, return value
    ''' and error handling follow ArchivoBOLETA, so a failure returns Nothing.
    ''' </summary>
    Public Function ArchivoBoletaFormatoPeldarex(el_file As String) As Object

        unUniMed = New Unidades(StrCon)
        unArticulo = New Articulos(StrCon)
        unaFamilia = New Familias(StrCon)

        unParametro = New ParametrosVen(StrCon)
        unEncabezado = New ClsEncabezado(StrCon)
        Documentos = New ClsMDocumentos(StrCon)

        unaForma = New ClsCondicionPago(StrCon)
        unaRegion = New ClsRegion(StrCon)
        unRegistro = New Registro(StrCon)

        unCliente = New Clientes(StrCon)
        unCobrador = New Cobradores(StrCon)

        ' This local ok hides the public field, as in ArchivoBOLETA.
        Dim ok As Boolean

        Dim dato1 As String = ""
        Dim dato2 As String = ""
        Dim dato3 As String = ""
        Dim dato4 As String = ""
        Dim dato5 As String = ""
        Dim dato6 As String = ""
        Dim dato7 As String = ""
        Dim dato8 As String = ""
        Dim dato9 As String = ""
        Dim dato10 As String = ""
        Dim dato11 As String = ""
        Dim dato12 As String = ""
        Dim dato13 As String = ""
        Dim dato14 As String = ""
        Dim dato15 As String = ""
        Dim dato16 As String = ""
        Dim dato17 As String = ""
        Dim dato18 As String = ""
        Dim dato19 As String = ""
        Dim dato20 As String = ""
        Dim dato21 As String = ""
        Dim dato22 As String = ""
        Dim dato23 As String = ""
        Dim dato24 As String = ""
        Dim dato25 As String = ""
        Dim dato26 As String = ""
        Dim dato27 As String = ""
        Dim dato28 As String = ""
        Dim dato29 As String = ""
        Dim dato30 As String = ""
        Dim dato31 As String = ""
        Dim dato32 As String = ""
        Dim dato33, dato36, dato35, dato34, dato37, dato38, dato39, dato40, dato41, dato42, dato43 As String
        Dim dato44 As String = ""
        Dim dato45 As String = ""
        Dim dato46 As String = ""
        Dim dato47 As String = ""
        Dim dato48 As String = ""
        Dim dato49 As Date
        Dim dato50 As String = ""
        Dim dato51 As String = ""
        Dim dato52 As String = ""
        Dim dato53 As String = ""
        Dim dato54 As String = ""
        Dim dato55 As String = ""


        unRegistro.Leer()
        unParametro.Leer()

        Documentos.Grupo = dic_documento("GruDoc")
        Documentos.coddoc = dic_documento("CodDoc")
        Documentos.Leer()

        Dim writer As StreamWriter

        Try

            ' Opened inside the Try, so an open failure is caught and reported like any other
            ' error.
            writer = New StreamWriter(el_file, False, Encoding.GetEncoding("ISO-8859-1"))

            dato1 = Documentos.CodSII.ToString()
            Dim sinfo As String
            Select Case dato1
                Case "39"
                    sinfo = "BOLETA ELECTRONICA"
                Case "41"
                    sinfo = "BOLETA NO AFECTA O EXENTA ELECTRONICA"
                Case Else
                    sinfo = "DOCUMENTO ERRONEO"
            End Select

            Dim F_Dto As Date = Convert.ToDateTime(dic_documento("F_Dto").ToString())
            Dim F_Vto As Date = Convert.ToDateTime(dic_documento("F_Vto").ToString())

            'DATOS DE CABECERA
            'NRO LINEA  Descripción IDDoc.TipoDTE Obligatorio numérico 3 N Código de tipo de documento tributario.
            dato2 = dic_documento("Numinv").ToString()
            'Folio Obligatorio numérico 9 N Número de folio del documento. Puede tener hasta 9 dígitos.
            dato3 = F_Dto.Year.ToString & "-" & F_Dto.Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & F_Dto.Day.ToString.PadLeft(2).Replace(" ", "0")
            'Fecha de Emisión Obligatorio tipo Fecha - Fecha de emisión del documento en formato YYYY-MM-DD.
            dato4 = "3"
            'Forma de Pago Obligatorio numérico 1 N 1 : Contado 2:Crédito 3:Sin Costo(Para Guías de Despacho)
            dato5 = F_Dto.Year.ToString & "-" & F_Dto.Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & F_Dto.Day.ToString.PadLeft(2).Replace(" ", "0")
            ' The header carries the issue date three times (dato3, dato5 and dato6), then the due
            ' date, the empty dato8, and the extra empty field from the trailing "|".
            dato6 = F_Dto.Year.ToString & "-" & F_Dto.Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & F_Dto.Day.ToString.PadLeft(2).Replace(" ", "0")
            dato7 = F_Vto.Year.ToString & "-" & F_Vto.Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & F_Vto.Day.ToString.PadLeft(2).Replace(" ", "0")
            'Fecha de Vencimiento Obligatorio tipo Fecha - Fecha de vencimiento en formato YYYY-MM-DD.

            writer.Write(dato1)
            writer.Write("|")
            writer.Write(dato2)
            writer.Write("|")
            writer.Write(dato3)
            writer.Write("|")
            writer.Write(dato4)
            writer.Write("|")
            writer.Write(dato5)
            writer.Write("|")
            writer.Write(dato6)
            writer.Write("|")
            writer.Write(dato7)
            writer.Write("|")
            writer.Write(dato8)
            writer.Write("|")
            writer.WriteLine("}")

            ' DATOS EMISOR
            dato9 = dic_documento("RutEmpresa") & "-" & dic_documento("DigEmpresa")
            'Rut Emisor Obligatorio caracter (9) 4 AN RUT de entidad emisora
            dato10 = dic_documento("RazonEmpresa").PadRight(40).Substring(0, 40).Trim()
            'Razón Social Emisor Obligatorio caracter (40) 5 AN Razón Social de entidad emisora
            dato11 = dic_documento("GiroEmpresa").PadRight(80).Substring(0, 80).Trim()
            'Giro Emisor Obligatorio caracter (80) 6 AN Giro comercial de entidad emisora
            dato12 = ""
            'Código de Tipo de Sucursal Opcional numérico 2 N 1 : Sucursal Propia 2:Sucursal Cliente 3: Sub-Sucursal Propia 4: Sub-Sucursal Cliente 5:
            'Casa Matriz 6: Punto de Venta propio 7: Punto de Venta de Cliente 8: Planta de Cliente 9: Planta propia
            dato13 = dic_documento("DirSucursal").PadRight(60).Substring(0, 60).Trim()
            'Dirección Emisor Obligatorio caracter (60) 10 AN Dirección comercial asociada a una sucursal o casa
            '   matriz
            dato14 = dic_documento("ComSucursal").PadRight(20).Substring(0, 20).Trim()
            'Comuna Emisor (Sucursal) Obligatorio 11 AN Nombre de la comuna de la sucursal o casa matriz.
            dato15 = dic_documento("CiuSucursal").PadRight(20).Substring(0, 20).Trim()
            'Ciudad Emisor (Sucursal) Obligatorio caracter (20) 12 AN Nombre de la ciudad de la sucursal o casa
            'matriz.

            writer.Write(dato9)
            writer.Write("|")
            writer.Write(dato10)
            writer.Write("|")
            writer.Write(dato11)
            writer.Write("|")
            writer.Write(dato12)
            writer.Write("|")
            writer.Write(dato13)
            writer.Write("|")
            writer.Write(dato14)
            writer.Write("|")
            writer.Write(dato15)
            writer.Write("|")
            ' The trailing "|" written just before this line adds an empty eighth field to the
            ' issuer record.
            writer.WriteLine("}")

            ' Receptor

            If unParametro.rutboletadefault = 0 Then
                dato16 = dic_documento("Rutcte").ToString & "-" & dic_documento("Digver").ToString()
                'Rut Receptor Obligatorio caracter (9) 22 AN Rut de la entidad que recibe la transacción.
                dato17 = dic_documento("CodCte").PadRight(20).Substring(0, 20).Trim()
                'Código del Receptor Opcional caracter (20) 23 AN Código interno del cliente receptor asignado por el
                dato18 = dic_documento("Nomcte").ToString().PadRight(100).Substring(0, 100).Trim()
                'Razón Social Receptor Obligatorio caracter (100) 24 AN Razón social de la persona que recibe la
            Else
                ' The generic receiver values match those of ArchivoBOLETA and ArchivoFACTURA.
                dato16 = "66666666-6"
                dato17 = "66666666"
                dato18 = "CLIENTE"
            End If

            ' Contact and branch address fields follow ArchivoBOLETA, cut to 80, 70, 20 and 20
            ' characters.
            dato19 = dic_documento("Contacto").ToString().PadRight(80).Substring(0, 80).Trim()
            dato20 = dic_documento("DirFilial").PadRight(70).Substring(0, 70).Trim()
            dato21 = dic_documento("ComFilial").PadRight(20).Substring(0, 20).Trim()
            dato22 = dic_documento("CiuFilial").PadRight(20).Substring(0, 20).Trim()

            writer.Write(dato16)
            writer.Write("|")
            writer.Write(dato17)
            writer.Write("|")
            writer.Write(dato18)
            writer.Write("|")
            writer.Write(dato19)
            writer.Write("|")
            writer.Write(dato20)
            writer.Write("|")
            writer.Write(dato21)
            writer.Write("|")
            writer.Write(dato22)
            writer.Write("|")
            writer.WriteLine("}")

            'Totales Generales
            dato23 = dic_documento("Exento").ToString.Replace(".", "")
            ' Totals record of nine fields: Exento, Total twice, two "0" fields, Total, Neto, Iva
            ' and PorIva, all with dots removed. This record ends without the extra "|".
            dato24 = dic_documento("Total").ToString.Replace(".", "")
            dato25 = dic_documento("Total").ToString.Replace(".", "")
            'Monto Total Obligatorio numérico 18 N Valor de Documento total bruto. Sin puntos, ni comas, ni punto
            dato26 = 0 'IVA NO RETENIDO (OPCIONAL)
            dato27 = 0 'MONTO NETO ACTIVO FIJO (OPCIONAL)
            dato28 = dic_documento("Total").ToString.Replace(".", "")
            dato29 = dic_documento("Neto").ToString.Replace(".", "")
            dato30 = dic_documento("Iva").ToString.Replace(".", "")
            dato31 = dic_documento("PorIva").ToString.Replace(".", "")

            writer.Write(dato23)
            writer.Write("|")
            writer.Write(dato24)
            writer.Write("|")
            writer.Write(dato25)
            writer.Write("|")
            writer.Write(dato26)
            writer.Write("|")
            writer.Write(dato27)
            writer.Write("|")
            writer.Write(dato28)
            writer.Write("|")
            writer.Write(dato29)
            writer.Write("|")
            writer.Write(dato30)
            writer.Write("|")
            writer.Write(dato31)
            writer.WriteLine("}")
            writer.WriteLine("~")
            '-----------
            For Each detalle As DataGridViewRow In dgvdetalle_g.Rows

                'Detalle de item - Iniciar Ciclo para cada ítem

                dato32 = ""
                ' dato32 and dato43 are never assigned, so the first and third detail fields are
                ' empty.
                dato33 = "" 'Nombre del Item Obligatorio caracter (80) AN Nombre del Ítem.
                dato34 = "" 'Código del ítem (35)
                dato35 = "" 'Cantidad del Ítem Obligatorio numérico 1 N Cantidad del ítem
                dato36 = "" 'Descripción adicional del ítem
                dato37 = "" 'Código de Unidad del ítem Opcional alfanumérico 7 AN Descripción o símbolo de Unidad de Medida
                dato38 = ""
                'Impuestos Adicionales Principales Opcional 16 N Es obligatorio indicar código de impuesto adicional cuando el ítem contiene algún impuesto adicional, ej: Licores,
                'cigarrillos, etc.
                dato39 = "" 'Precio de Venta
                dato40 = "" 'Monto del ítem
                dato41 = ""
                dato42 = ""
                dato43 = ""
                '-----


                If IsDBNull(detalle.Cells.Item("nomart").Value) = False And detalle.Cells.Item("nomart").Value <> Nothing Then

                    ' A coded row's name becomes "code-name" cut to 80 characters, and the code
                    ' goes to dato34 cut to 35, as in ArchivoBOLETA.
                    If detalle.Cells.Item("codbus").Value.ToString().Trim <> "" Then
                        codigobus = detalle.Cells.Item("codbus").Value.ToString()

                        dato34 = codigobus.PadRight(35).Substring(0, 35).Trim()

                        unArticulo.codbus = codigobus

                        If codigobus.Trim() <> "" Then
                            dato33 = (codigobus & "-" & detalle.Cells.Item("nomart").Value).ToString.PadRight(80).Substring(0, 80).Trim()
                        Else
                            dato33 = detalle.Cells.Item("nomart").Value.ToString.PadRight(80).Substring(0, 80).Trim()
                        End If

                    Else
                        dato33 = detalle.Cells.Item("nomart").Value.ToString.PadRight(80).Substring(0, 80).Trim()
                    End If
                    'Nombre del Item Obligatorio caracter (80) AN Nombre del Ítem.
                    '-------------

                    dato36 = detalle.Cells.Item("glolin").Value.ToString()  'Descripción adicional del ítem.
                    ' Quantity handling matches the other layouts: comma to dot, and a trailing
                    ' ".0000" dropped.
                    dato35 = detalle.Cells.Item("cantidad").Value.ToString().Replace(",", ".")  'Cantidad Adaptada a integer de 10 enteros y 4 decimales
                    dato35 = dato35.Replace(".0000", "")
                    If Not IsDBNull(detalle.Cells.Item("abruni").Value) Then
                        dato37 = detalle.Cells.Item("abruni").Value
                    Else
                        dato37 = "SER"
                    End If
                    If dic_documento("Moneda") = "1" Then
                        dato39 = detalle.Cells.Item("preuni").Value
                    Else
                        dato39 = detalle.Cells.Item("preunipar").Value
                    End If

                    If dic_documento("Moneda") = "1" Then
                        dato40 = detalle.Cells.Item("pretot").Value 'Monto item, adaptado a 18 enteros.
                    Else
                        dato40 = detalle.Cells.Item("pretotpar").Value 'Monto item, adaptado a 18 enteros.
                    End If

                    ' The additional-tax code, porcadicional and adicional come straight from the
                    ' row and go through CLng like price and amount. A DBNull or non-numeric cell
                    ' throws and fails the file, and a porcadicional of 19.5 is written as 20.
                    dato38 = detalle.Cells.Item("tip_impadi").Value

                    dato41 = detalle.Cells.Item("porcadicional").Value
                    dato42 = detalle.Cells.Item("adicional").Value
                    dato39 = CLng(dato39)
                    dato40 = CLng(dato40)
                    dato38 = CLng(dato38)
                    dato41 = CLng(dato41)
                    dato42 = CLng(dato42)
                    ' Fields are written in a different order from the one they are filled in:
                    ' type, code, empty, name, additional text, quantity, unit, price, amount, tax
                    ' code, porcadicional, adicional, then the extra empty field.
                    writer.Write(dato32)
                    writer.Write("|")
                    writer.Write(dato34)
                    writer.Write("|")
                    writer.Write(dato43)
                    writer.Write("|")
                    writer.Write(dato33)
                    writer.Write("|")
                    writer.Write(dato36)
                    writer.Write("|")
                    writer.Write(dato35)
                    writer.Write("|")
                    writer.Write(dato37)
                    writer.Write("|")
                    writer.Write(dato39)
                    writer.Write("|")
                    writer.Write(dato40)
                    writer.Write("|")
                    writer.Write(dato38)
                    writer.Write("|")
                    writer.Write(dato41)
                    writer.Write("|")
                    writer.Write(dato42)
                    writer.Write("|")
                    writer.WriteLine("}")
                End If

            Next

            writer.WriteLine("~")

            'Descuentos o recargos opcionales.

            dato44 = ""
            'Tipo de movimiento en documentos de compra (D – Descuento, R - Recargo) Opcional caracter (1) D,R Tipo de movimiento del documento


            dato45 = ""
            dato46 = ""
            dato47 = ""

            ' Discount record as in ArchivoBOLETA, but with "$" in the fourth field and the amount
            ' in the fifth. dato48 starts as "", so a document without discount writes empty
            ' fields.
            If CDbl(dic_documento("Descuento")) > 0 Then

                dato44 = "D" 'Para D
                dato45 = ""
                dato46 = ""
                dato47 = "$"
                dato48 = dic_documento("Descuento")
                'Monto a rebajar / recargar Obligatorio, si se ha informado D o R Valor a rebajar o a reccargar

            End If


            writer.Write(dato44)
            writer.Write("|")
            writer.Write(dato45)
            writer.Write("|")
            writer.Write(dato46)
            writer.Write("|")
            writer.Write(dato47)
            writer.Write("|")
            writer.Write(dato48)
            writer.Write("|")
            writer.WriteLine("}")

            writer.WriteLine("~")

            codigodoc = dic_documento("CodDoc")
            unEncabezado.grudoc = dic_documento("GruDoc")
            unEncabezado.numinv = dic_documento("Numinv")
            unEncabezado.codsii = Documentos.CodSII
            unEncabezado.LeerTimeStamp()

            ' An unparsable timestamp leaves dato49 at the default Date value, as in
            ' ArchivoBOLETA.
            If IsDate(unEncabezado.timestamp) Then
                dato49 = Date.Parse(unEncabezado.timestamp)
            End If

            dato50 = dato49.ToString("s")
            dato51 = unRegistro.oficina_sii.PadRight(20).Substring(0, 20).Trim
            dato52 = Date.Parse(unRegistro.fecha_resol_bol).ToString("yyyy-MM-dd")
            dato53 = unRegistro.numero_resol_bol.ToString.PadLeft(3).Replace(" ", "0")
            dato54 = unRegistro.rut_firmante 'RUT FIRMANTE ELECTRONICO

            dato55 = (dic_documento("Coment1").Trim() + "^" +
               dic_documento("Coment2").Trim() + "^" +
               dic_documento("Coment3").Trim() + "^" +
               dic_documento("Coment4").Trim() + "^" +
               dic_documento("Coment5").Trim() + "^" +
               dic_documento("Coment6").Trim() + "^" +
               dic_documento("Coment7").Trim() + "^" +
               dic_documento("Coment8").Trim() + "^" +
               dic_documento("Coment9").Trim() + "^" +
               dic_documento("Coment10").Trim()).Trim("^")
            ' Comments are joined with "^" and cut to 100 characters.
            dato55 = dato55.PadRight(100).Substring(0, 100).Trim()

            writer.Write(dato50)
            writer.Write("|")
            writer.Write(dato51)
            writer.Write("|")
            writer.Write(dato52)
            writer.Write("|")
            writer.Write(dato53)
            writer.Write("|")
            writer.Write(dato54)
            writer.Write("|")
            writer.Write(dato55)
            writer.Write("|")
            writer.WriteLine("}")

            writer.WriteLine("~")

            writer.WriteLine("\")

            writer.Flush()
            ok = True


        Catch ex As Exception
            ' Error handling matches ArchivoBOLETA: the message is logged and then shown through
            ' Error_Msgbox.
            mensaje = "No fuó posible crear el archivo o estó incompleto." + vbCr + "Archivo : " + el_file + vbCr + vbCr + vbCr + "Mensaje de Error: " + ex.Message
            Log(dirdellog, String.Format("ERROR ó ó{0}ó", "Al Realizar Respaldo (ClsAcepta)" & mensaje), ex.StackTrace, False, MessageBoxIcon.Error, 0, False)
            ok = False
        Finally
            If (Not writer Is Nothing) Then
                writer.Close()
            End If
        End Try

        If ok = True Then
            mensaje = "El archivo " & el_file & " se generó satisfactoriamente."
            codigodoc = dic_documento("CodDoc").ToString()
            impresion_ok = True
            Return True
        Else
            impresion_ok = False
            Error_Msgbox(mensaje, "Error al Generar Archivo")
        End If


    End Function

    ''' <summary>
    ''' Writes an export invoice or note. Compared with ArchivoFACTURA, it reads the client, adds
    ''' transport and currency sections, writes a shorter detail record and ends with an information
    ''' record of e-mails, reference slots and the copy count. It returns True on success. After a
    ''' caught failure it logs, stores the message, adds it to errordte and returns Nothing; errors
    ''' in the lookups or in opening the file reach the caller.
    ''' </summary>
    Public Function ArchivoExportacion(entermico As Boolean, el_file As String) As Object
        unUniMed = New Unidades(StrCon)
        unArticulo = New Articulos(StrCon)
        unaFamilia = New Familias(StrCon)

        unParametro = New ParametrosVen(StrCon)
        unEncabezado = New ClsEncabezado(StrCon)
        Documentos = New ClsMDocumentos(StrCon)

        unaForma = New ClsCondicionPago(StrCon)
        unaRegion = New ClsRegion(StrCon)
        unRegistro = New Registro(StrCon)
        unCliente = New Clientes(StrCon)
        unContacto = New ClsContactos(StrCon)
        unCobrador = New Cobradores(StrCon)

        ' This local ok hides the public field, which this method therefore leaves unchanged.
        Dim ok As Boolean

        Dim dato1 As String = ""
        Dim dato2 As String = ""
        Dim dato3 As String = ""
        Dim dato4 As String = ""
        Dim dato5 As String = ""
        Dim dato6 As String = ""
        Dim dato7 As String = ""
        Dim dato8 As String = ""
        Dim dato9 As String = ""
        Dim dato10 As String = ""
        Dim dato11 As String = ""
        Dim dato12 As String = ""
        Dim dato13 As String = ""
        Dim dato14 As String = ""
        Dim dato15 As String = ""
        Dim dato16 As String = ""
        Dim dato17 As String = ""
        Dim dato18 As String = ""
        Dim dato19 As String = ""
        Dim dato20 As String = ""
        Dim dato21 As String = ""
        Dim dato22 As String = ""
        Dim dato23 As String = ""
        Dim dato24 As String = ""
        Dim dato25 As String = ""
        Dim dato26 As String = ""
        Dim dato27 As String = ""
        Dim dato28 As String = ""
        Dim dato29 As String = ""
        Dim dato30 As String = ""
        Dim dato31 As String = ""
        Dim dato32 As String = ""
        Dim dato33 As String = ""
        Dim dato34 As String = ""
        Dim dato35 As String = ""
        Dim dato36 As String = ""
        Dim dato37 As String = ""
        Dim dato38 As String = ""
        Dim dato39 As String = ""
        Dim dato40 As String = ""
        Dim dato41 As String = ""
        Dim dato42 As String = ""
        Dim dato43 As String = ""
        Dim dato44 As String = ""
        Dim dato45 As String = ""
        Dim dato46 As String = ""
        Dim dato47 As String = ""
        Dim dato48 As String = ""
        Dim dato49 As String = ""
        Dim dato50 As String = ""
        Dim dato51 As String = ""
        Dim dato52 As String = ""
        Dim dato53 As String = ""
        Dim dato54 As String = ""
        Dim dato55 As String = ""
        Dim dato56, dato57, dato58, dato59 As String
        Dim dato60 As String = ""
        Dim dato61 As String = ""
        Dim dato62 As String = ""
        Dim dato63 As String = ""
        Dim dato64 As String = ""
        Dim dato65 As String = ""

        Dim dato78 As String = ""
        Dim dato79 As String = ""
        Dim dato80 As String = ""
        Dim dato82 As String = ""
        Dim dato83 As String = ""
        Dim dato84 As String = ""

        Dim dato91 As String = ""
        Dim dato92 As String = ""
        Dim dato93 As String = ""
        Dim dato94 As String = ""
        Dim dato95 As String = ""
        Dim dato97 As String = ""
        Dim dato98 As String = ""
        Dim dato99 As String = ""

        Dim dato101 As String = ""
        Dim dato102 As String = ""
        Dim dato103 As String = ""
        Dim dato104 As String = ""
        Dim dato105 As String = ""
        Dim dato106 As String = ""
        Dim dato107 As String = ""
        Dim dato109 As String = ""
        Dim dato111 As String = ""
        Dim dato112 As String = ""
        Dim dato113 As String = ""
        Dim dato114 As String = ""
        Dim dato115 As String = ""

        unRegistro.Leer()
        unParametro.Leer()

        Documentos.Grupo = dic_documento("GruDoc")
        Documentos.coddoc = dic_documento("CodDoc")
        Documentos.Leer()


        ' The client is read by Rutcte, and its cobrador value then selects the collector whose
        ' nomcob fills reference case 1.
        unCliente.rutcte = dic_documento("Rutcte")
        unCliente.Leer(0)

        unaForma.codpag = dic_documento("CodPag")
        unaForma.Leer()

        unCobrador.codcob = unCliente.cobrador
        unCobrador.Leer(-1)

        ' Created outside the Try with append set to False, so an existing file is overwritten and
        ' an open failure reaches the caller.
        Dim writer As New StreamWriter(el_file, False, Encoding.GetEncoding("ISO-8859-1"))

        Try

            ' Labels are chosen for codes 110, 111 and 112; any other code gives empty text, which
            ' later leaves the label part of the subject text empty.
            dato1 = Documentos.CodSII.ToString.Trim()
            Dim sinfo As String
            Select Case dato1
                Case "110"
                    sinfo = "FACTURA DE EXPORTACIóN ELECTRONICA"
                Case "111"
                    sinfo = "NOTA DE DEBITO DE EXPORTACIóN ELECTRONICA"
                Case "112"
                    sinfo = "NOTA DE CREDITO DE EXPORTACIóN ELECTRONICA"
                Case Else
                    sinfo = ""
            End Select

            'DATOS DE CABECERA

            'NRO LINEA  Descripción IDDoc.TipoDTE Obligatorio numérico 3 N Código de tipo de documento tributario.

            Dim F_Dto As Date = Convert.ToDateTime(dic_documento("F_Dto").ToString())
            Dim F_Vto As Date = Convert.ToDateTime(dic_documento("F_Vto").ToString())

            'Folio Obligatorio numérico 9 N Número de folio del documento. Puede tener hasta 9 dígitos.
            dato2 = dic_documento("Numinv").ToString()
            'Fecha de Emisión Obligatorio tipo Fecha - Fecha de emisión del documento en formato YYYY-MM-DD.
            dato3 = F_Dto.Year.ToString & "-" & F_Dto.Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & F_Dto.Day.ToString.PadLeft(2).Replace(" ", "0")
            'Indicador de Servicio
            dato5 = IIf(dic_documento("indicadorservicio") > 0, dic_documento("indicadorservicio"), "")
            'Forma de Pago Obligatorio en ventas al extranjero numérico 2 N 1:CONTADO 2:CREDITO
            dato6 = dic_documento("formapagoexportacion")
            ' The seventh header field ends up as the due date in yyyy-MM-dd.
            dato7 = dic_documento("identificadorexportacion")
            dato7 = F_Vto.Year.ToString & "-" & F_Vto.Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & F_Vto.Day.ToString.PadLeft(2).Replace(" ", "0")

            ' Header record: code, folio, issue date, empty dato4, the service indicator (filled
            ' only when above zero), the export payment form and the due date.
            writer.Write(dato1)
            writer.Write("|")
            writer.Write(dato2)
            writer.Write("|")
            writer.Write(dato3)
            writer.Write("|")
            writer.Write(dato4)
            writer.Write("|")
            writer.Write(dato5)
            writer.Write("|")
            writer.Write(dato6)
            writer.Write("|")
            writer.Write(dato7)
            writer.WriteLine("}")


            'EMISOR
            'Rut Emisor Obligatorio caracter (9) 4 AN RUT de entidad emisora
            dato10 = dic_documento("RutEmpresa") & "-" & dic_documento("DigEmpresa")
            'Razón Social Emisor Obligatorio caracter (40) 5 AN Razón Social de entidad emisora
            dato11 = dic_documento("RazonEmpresa").PadRight(40).Substring(0, 40).Trim
            'Giro Emisor Obligatorio caracter (80) 6 AN Giro comercial de entidad emisora
            dato12 = dic_documento("GiroEmpresa").PadRight(80).Substring(0, 80).Trim
            ' The issuer record matches the invoice: activity code cut to 6 characters, two empty
            ' fields, then branch address, commune, city cut to 15 and salesperson.
            dato13 = dic_documento("CodActiEmpresa").PadRight(6).Substring(0, 6).Trim
            dato14 = ""
            dato15 = ""
            'Código y Sucursal de la Empresa Opcional numérico 10 N Codigo de sucursal de la empresa emisora.
            'Dirección Emisor Obligatorio caracter (60) 10 AN Dirección comercial asociada a una sucursal o casa
            'matriz.
            dato17 = dic_documento("DirSucursal").PadRight(60).Substring(0, 60).Trim
            'Comuna Emisor (Sucursal) Obligatorio caracter (20) 11 AN Nombre de la comuna de la sucursal o casa matriz.
            dato18 = dic_documento("ComSucursal").PadRight(20).Substring(0, 20).Trim
            'Ciudad Emisor (Sucursal) Obligatorio caracter (20) 12 AN Nombre de la ciudad de la sucursal o casa
            dato19 = dic_documento("CiuSucursal").PadRight(15).Substring(0, 15).Trim
            dato20 = dic_documento("Vendedor").PadRight(60).Substring(0, 60).Trim

            writer.Write(dato10)
            writer.Write("|")
            writer.Write(dato11)
            writer.Write("|")
            writer.Write(dato12)
            writer.Write("|")
            writer.Write(dato13)
            writer.Write("|")
            writer.Write(dato14)
            writer.Write("|")
            writer.Write(dato15)
            writer.Write("|")
            writer.Write(dato17)
            writer.Write("|")
            writer.Write(dato18)
            writer.Write("|")
            writer.Write(dato19)
            writer.Write("|")
            writer.Write(dato20)

            writer.WriteLine("}")

            'Receptor del Documento

            dato21 = dic_documento("Rutcte").ToString & "-" & dic_documento("Digver").ToString()
            ' Receiver values are cut as in the invoice. This method has no generic-receiver
            ' branch.
            dato22 = dic_documento("CodCte").PadRight(20).Substring(0, 20).Trim
            dato23 = dic_documento("Nomcte").PadRight(100).Substring(0, 100).Trim
            dato24 = dic_documento("GiroCte").PadRight(40).Substring(0, 40).Trim
            dato25 = dic_documento("Foncte").PadRight(80).Substring(0, 80).Trim
            dato26 = dic_documento("EmailCliente").PadRight(80).Substring(0, 80).Trim
            dato27 = dic_documento("DirFilial").PadRight(70).Substring(0, 70).Trim
            dato28 = dic_documento("ComFilial").PadRight(20).Substring(0, 20).Trim
            dato29 = dic_documento("CiuFilial").PadRight(20).Substring(0, 20).Trim

            ' The receiver record writes this fixed text in place of the client's Rutcte and
            ' Digver, and "0" in the field labelled as the postal code.
            Dim rutReceptor As String = "55.555.555-5"

            Dim numcod As String = 0

            writer.Write(rutReceptor) '1  Rut Receptor
            writer.Write("|")
            writer.Write(dato22) 'Código del Receptor
            writer.Write("|")
            writer.Write(dato23) 'Razón Social Receptor
            writer.Write("|")
            writer.Write(numcod) 'Código Postal
            writer.Write("|")
            writer.Write(dato24) 'Giro Comercial del Receptor
            writer.Write("|")
            writer.Write(dato26) 'Correo del Receptor
            writer.Write("|")
            writer.Write(dato27) 'Dirección del Receptor

            writer.Write("|")
            writer.Write(dato28) 'Comuna del Receptor
            writer.Write("|")
            writer.Write(dato29) 'Ciudad del Receptor
            writer.WriteLine("}")

            ' The receiver section is closed here, ahead of the transport section.
            writer.WriteLine("~")


            unCliente.LeerPais()

            ' A codaduana left as Nothing after LeerPais is set to 0.
            If IsNothing(unCliente.codaduana) Then
                unCliente.codaduana = 0
            End If


            ' Both branches write a 20-field transport record and a 5-field package record, so
            ' field positions do not depend on the service type. With indicadorservicio "4", the
            ' code fills only CodPaisRecep and CodPaisDestin and leaves every other field empty.
            If dic_documento("indicadorservicio").ToString() = "4" Then

                'ÓSi IdentificadorTipoServicio es igual a 4, todos los valores deben estar vacíos salvo los señalados a 
                'continuación (Uso Aduana, Indicador de País Receptor, Indicador aduana destino y Codigo de destino).

                dato31 = ""

                dato32 = ""
                dato33 = ""
                dato34 = ""
                dato35 = ""
                dato36 = ""

                dato37 = ""
                dato38 = ""
                dato39 = ""
                dato40 = ""
                dato41 = ""
                dato42 = ""
                dato43 = ""

                dato44 = ""
                dato45 = ""
                dato46 = ""
                dato47 = ""
                dato48 = dic_documento("CodPaisRecep") 'Pais receptor
                dato49 = dic_documento("CodPaisDestin") 'pais destino
                dato50 = ""

                writer.Write(dato31)
                writer.Write("|")
                writer.Write(dato32)
                writer.Write("|")
                writer.Write(dato33)
                writer.Write("|")
                writer.Write(dato34)
                writer.Write("|")
                writer.Write(dato35)
                writer.Write("|")
                writer.Write(dato36)
                writer.Write("|")

                writer.Write(dato37)
                writer.Write("|")
                writer.Write(dato38)
                writer.Write("|")
                writer.Write(dato39)
                writer.Write("|")
                writer.Write(dato40)
                writer.Write("|")
                writer.Write(dato41)
                writer.Write("|")
                writer.Write(dato42)
                writer.Write("|")
                writer.Write(dato43)
                writer.Write("|")

                writer.Write(dato44)
                writer.Write("|")
                writer.Write(dato45)
                writer.Write("|")
                writer.Write(dato46)
                writer.Write("|")
                writer.Write(dato47)
                writer.Write("|")
                writer.Write(dato48)
                writer.Write("|")
                writer.Write(dato49)
                writer.Write("|")
                writer.Write(dato50)
                writer.WriteLine("}")

                dato51 = "" 'Tipo de bultos
                dato52 = ""
                dato53 = ""
                dato54 = ""
                dato55 = "" ' para Sello

                writer.Write(dato51)
                writer.Write("|")
                writer.Write(dato52)
                writer.Write("|")
                writer.Write(dato53)
                writer.Write("|")
                writer.Write(dato54)
                writer.Write("|")
                writer.Write(dato55)
                writer.WriteLine("}")

                writer.WriteLine("~")



            Else

                'ÓUso Aduana Opcional alfanumérico 100 AN
                ' Forma de Pago Exportación Opcional alfanumérico 1 N
                ' Código Pais Receptor Opcional alfanumérico 10 AN
                ' Código Pais Destino Opcional alfanumérico 10 AN '(Del campo PAIS DE DESTINO de la FICHA CLIENTES del
                'Programa, Acepta)

                dato31 = dic_documento("CodModVenta")
                ' In this branch, sale mode and clause, transport, ports, weights with their unit
                ' codes, countries and the package total come directly from dic_documento, with no
                ' length limits.
                dato32 = dic_documento("CodClauVenta")
                dato33 = dic_documento("TotClauVenta")

                dato34 = dic_documento("CodViaTransp")
                dato35 = dic_documento("NombreTransp")
                dato36 = dic_documento("RUTCiaTransp")
                dato37 = dic_documento("NombCiaTransp")

                dato38 = dic_documento("CodPtoEmbarque")
                dato39 = dic_documento("IdAdicPtoEmb")
                dato40 = dic_documento("CodPtodesemb")
                dato41 = dic_documento("IdAdicPtoDesemb")
                dato42 = dic_documento("Tara")
                dato43 = dic_documento("CodUnidMedTara")
                dato44 = dic_documento("PesoBruto")
                dato45 = dic_documento("CodUnidPesoBruto")
                dato46 = dic_documento("PesoNeto")
                dato47 = dic_documento("CodUnidPesoNeto")

                dato48 = dic_documento("CodPaisRecep")
                dato49 = dic_documento("CodPaisDestin")

                dato50 = dic_documento("TotBultos")

                writer.Write(dato31)
                writer.Write("|")
                writer.Write(dato32)
                writer.Write("|")
                writer.Write(dato33)
                writer.Write("|")
                writer.Write(dato34)
                writer.Write("|")
                writer.Write(dato35)
                writer.Write("|")
                writer.Write(dato36)
                writer.Write("|")

                writer.Write(dato37)
                writer.Write("|")
                writer.Write(dato38)
                writer.Write("|")
                writer.Write(dato39)
                writer.Write("|")
                writer.Write(dato40)
                writer.Write("|")
                writer.Write(dato41)
                writer.Write("|")
                writer.Write(dato42)
                writer.Write("|")
                writer.Write(dato43)
                writer.Write("|")

                writer.Write(dato44)
                writer.Write("|")
                writer.Write(dato45)
                writer.Write("|")
                writer.Write(dato46)
                writer.Write("|")
                writer.Write(dato47)
                writer.Write("|")
                writer.Write(dato48)
                writer.Write("|")
                writer.Write(dato49)
                writer.Write("|")
                writer.Write(dato50)
                writer.WriteLine("}")

                ' Package type, count, marks, container and seal come from dic_documento without
                ' cuts.
                dato51 = dic_documento("CodTpoBultos")
                dato52 = dic_documento("CantBultos")
                dato53 = dic_documento("Marcas")

                dato54 = dic_documento("IdContainer")
                dato55 = dic_documento("Sello")

                writer.Write(dato51)
                writer.Write("|")
                writer.Write(dato52)
                writer.Write("|")
                writer.Write(dato53)
                writer.Write("|")
                writer.Write(dato54)
                writer.Write("|")
                writer.Write(dato55)
                writer.WriteLine("}")

                writer.WriteLine("~")
            End If

            ' ' ''-----------------------------------------------------------------------------------
            dato91 = dic_documento("NomMoneda")

            ' Currency record: currency name, ExentoMoneda, TotalMoneda, the document timestamp,
            ' the fixed "PESO CL" text, Monpar, Exento and Total. dato92 is not part of the
            ' record.
            dato92 = dic_documento("Neto").ToString.Replace(".", "")
            dato93 = dic_documento("ExentoMoneda").ToString.Replace(".", "")
            dato94 = dic_documento("TotalMoneda").ToString.Replace(".", "")
            ' Monpar loses its dots and then turns its comma into a dot, so "1.234,5" becomes
            ' "1234.5".
            dato97 = dic_documento("Monpar").ToString.Replace(".", "").Replace(",", ".")
            dato98 = dic_documento("Exento").ToString.Replace(".", "")
            dato99 = dic_documento("Total").ToString.Replace(".", "")

            '--------------------------

            unEncabezado.grudoc = dic_documento("GruDoc")
            unEncabezado.numinv = dic_documento("Numinv")
            unEncabezado.codsii = Documentos.CodSII
            unEncabezado.LeerTimeStamp()

            Dim fecha_hora_dte As Date
            ' An unparsable timestamp leaves the default Date value, which is written in the "s"
            ' pattern as in the boleta methods.
            If IsDate(unEncabezado.timestamp) Then
                fecha_hora_dte = Date.Parse(unEncabezado.timestamp)
            End If
            dato95 = fecha_hora_dte.ToString("s")

            writer.Write(dato91)
            writer.Write("|")
            writer.Write(dato93)
            writer.Write("|")
            writer.Write(dato94)
            writer.Write("|")
            writer.Write(dato95)
            writer.Write("|")
            writer.Write("PESO CL")
            writer.Write("|")

            writer.Write(dato97)
            writer.Write("|")
            writer.Write(dato98)
            writer.Write("|")
            writer.Write(dato99)
            writer.WriteLine("}")
            writer.WriteLine("~")
            '-------------------Detalle------------------------------------

            For Each detalle As DataGridViewRow In dgvdetalle_g.Rows

                ' Each row with a name becomes an eight-field record: type, the code repeated as
                ' short description, name, additional text, quantity, unit, price and amount.
                dato51 = "" 'Tipo de Código Opcional alfanumérico 35 AN Tipo de código del ITEM.
                dato52 = "" 'Código Item Obligatorio alfanumérico 35 AN Código del ITEM.
                dato53 = "" 'Descripción Corta del item
                dato54 = "" 'Indicador de exención
                dato55 = "" 'Nombre del item
                dato56 = "" 'Descripción adicional del item
                dato57 = "" 'Cantidad del Item Obligatorio numérico 12 N Cantidad de ITEM vendido.
                dato58 = "" 'Codigo Unidad de Medida Opcional alfanumérico 4 AN Esta puede ser EA – CM – KG – PR – MT – SER – etc.
                dato59 = "" 'Precio unitario
                dato60 = ""
                dato61 = "" 'Monto de descuento del ítem
                dato62 = ""
                dato63 = ""
                dato64 = "" ' Impuesto Adicional
                dato65 = "" 'Monto item

                If IsDBNull(detalle.Cells.Item("nomart").Value) = False And detalle.Cells.Item("nomart").Value <> Nothing Then


                    If detalle.Cells.Item("codbus").Value.ToString().Trim <> "" Then
                        codigobus = detalle.Cells.Item("codbus").Value.ToString()
                        dato51 = "INT1"
                        dato52 = codigobus.PadRight(35).Substring(0, 35).Trim()

                        ' For a coded row the article is read and, when found, its family's exento
                        ' flag sets dato54. The name comes from nomart whether or not the article
                        ' exists.
                        unArticulo.codbus = codigobus
                        If unArticulo.Leer(False) Then

                            unaFamilia.codfam = unArticulo.codfam
                            If unaFamilia.Leer = True Then
                                If unaFamilia.exento = 1 Then
                                    dato54 = 1
                                End If
                            End If

                            dato55 = detalle.Cells.Item("nomart").Value.ToString.PadRight(80).Substring(0, 80).Trim()
                        Else

                            dato55 = detalle.Cells.Item("nomart").Value.ToString.PadRight(80).Substring(0, 80).Trim()
                        End If

                    Else
                        dato55 = detalle.Cells.Item("nomart").Value.ToString.PadRight(80).Substring(0, 80).Trim()

                    End If

                    dato56 = detalle.Cells.Item("glolin").Value.ToString() 'Descripción adicional del ítem.

                    dato57 = detalle.Cells.Item("cantidad").Value.ToString().Replace(",", ".") 'Cantidad Adaptada a integer de 10 enteros y 4 decimales
                    dato57 = dato57.Replace(".0000", "")
                    If Not IsDBNull(detalle.Cells.Item("abruni").Value) Then

                        dato58 = detalle.Cells.Item("abruni").Value
                    Else

                        dato58 = "SER"
                    End If
                    ' Unlike the invoice, prices and amounts are not rounded here. Only the
                    ' preunipar and pretotpar branches remove dots before commas become dots.
                    If dic_documento("Moneda") = "1" Then
                        dato59 = detalle.Cells.Item("preuni").Value.ToString.Replace(",", ".")
                    Else
                        dato59 = detalle.Cells.Item("preunipar").Value.ToString.Replace(".", "").Replace(",", ".")
                    End If

                    'Precio unitario del item adaptado a 18 enteros y 6 decimales.
                    dato59 = dato59.Replace(".0000", "")


                    dato60 = "" 'Porcentaje de descuento del ítem opcional

                    ' An empty discount cell is set to 0 in the grid, as in the invoice. The
                    ' discount text is then taken with its comma turned into a dot.
                    If IsNothing(detalle.Cells.Item("descuento").Value) Then
                        detalle.Cells.Item("descuento").Value = 0
                    End If

                    dato61 = detalle.Cells.Item("descuento").Value.ToString.Replace(",", ".")

                    If CInt(detalle.Cells.Item("tip_impadi").Value) > 0 Then
                        dato64 = detalle.Cells.Item("tip_impadi").Value
                    End If

                    If dic_documento("Moneda") = "1" Then
                        dato65 = detalle.Cells.Item("pretot").Value.ToString.Replace(",", ".") 'Monto item, adaptado a 18 enteros.
                    Else

                        dato65 = detalle.Cells.Item("pretotpar").Value.ToString.Replace(".", "").Replace(",", ".")
                    End If

                    ' The short description copies the code, so an uncoded row has both the type
                    ' and the short description empty.
                    dato53 = dato52 'Descripción Corta del item Obligatorio alfanumérico 40 AN Nombre del Producto


                    dato65 = dato65.Replace(".0000", "")

                    writer.Write(dato51)
                    writer.Write("|")
                    writer.Write(dato53)
                    writer.Write("|")
                    writer.Write(dato55)
                    writer.Write("|")
                    writer.Write(dato56)
                    writer.Write("|")
                    writer.Write(dato57)
                    writer.Write("|")
                    writer.Write(dato58)
                    writer.Write("|")
                    writer.Write(dato59)
                    writer.Write("|")
                    writer.Write(dato65)

                    writer.WriteLine("}")

                End If

            Next

            writer.WriteLine("~")

            ' As in ArchivoFACTURA, the mapped reference types overwrite the cmbTipref entries in
            ' dic_documento.
            dic_documento("cmbTipref1") = TipoReferencias(dic_documento("cmbTipref1"))
            dic_documento("cmbTipref2") = TipoReferencias(dic_documento("cmbTipref2"))
            dic_documento("cmbTipref3") = TipoReferencias(dic_documento("cmbTipref3"))
            dic_documento("cmbTipref4") = TipoReferencias(dic_documento("cmbTipref4"))
            dic_documento("cmbTipref5") = TipoReferencias(dic_documento("cmbTipref5"))

            If IsNothing(PDGVReferencias) Then
                ' Unlike the invoice, the first reference here depends on Docref1 rather than on
                ' the type. Its record is still written, with empty fields, when Docref1 is "0" or
                ' empty.
                If dic_documento("Docref1").ToString <> "0" And dic_documento("Docref1").ToString <> "" Then 'REFERENCIA 1

                    dato78 = dic_documento("cmbTipref1").ToString
                    dato80 = dic_documento("Docref1").ToString() 'VAlor TEXTO EN VS 200 O 0 EN VS 300
                    dato82 = CDate(dic_documento("dtpFecref1")).Year.ToString & "-" & CDate(dic_documento("dtpFecref1")).Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & CDate(dic_documento("dtpFecref1")).Day.ToString.PadLeft(2).Replace(" ", "0")

                    ' Reason code for export notes "111" and "112": CodMotivo 0 or 1 gives 1 or 2,
                    ' and 2 or 3 give "3". Only the code is written; the reason text is not part
                    ' of the record.
                    If dic_documento("CodMotivo") <> "-1" And (dato1 = "111" Or dato1 = "112") Then
                        Select Case CInt(dic_documento("CodMotivo")) + 1
                            Case 1, 2
                                dato83 = dic_documento("CodMotivo") + 1
                                dato84 = dic_documento("Motivo")
                            Case 3

                                dato83 = "3"
                                dato84 = "CORRIGE MONTOS"
                            Case 4

                                dato83 = "3"
                                dato84 = "CORRIGE MONTOS"
                        End Select
                    End If


                End If

                ' Reference records here have five fields: type, dato79, number, date and reason
                ' code.
                writer.Write(dato78)
                writer.Write("|")
                writer.Write(dato79)
                writer.Write("|")
                writer.Write(dato80)
                writer.Write("|")
                writer.Write(dato82)
                writer.Write("|")
                writer.Write(dato83)
                writer.WriteLine("}")

                ' References 2 to 5 are written only when their Docref is neither "0" nor empty,
                ' and they clear the reason code.
                If dic_documento("Docref2").ToString <> "0" And dic_documento("Docref2").ToString <> "" Then 'REFERENCIA 2 PARA GUIAS
                    dato78 = dic_documento("cmbTipref2") 'CODIGO DE REFERENCIA NOTAS DE CREDITO  O DEBITO
                    dato79 = "" '1 referencia global - 2 item
                    dato80 = dic_documento("Docref2").ToString 'VAlor TEXTO EN VS 200 O 0 EN VS 300
                    dato82 = CDate(dic_documento("dtpFecref2")).Year.ToString & "-" & CDate(dic_documento("dtpFecref2")).Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & CDate(dic_documento("dtpFecref2")).Day.ToString.PadLeft(2).Replace(" ", "0")
                    dato83 = ""
                    dato84 = ""
                    writer.Write(dato78)
                    writer.Write("|")
                    writer.Write(dato79)
                    writer.Write("|")
                    writer.Write(dato80)
                    writer.Write("|")
                    writer.Write(dato82)
                    writer.Write("|")
                    writer.Write(dato83)
                    writer.WriteLine("}")
                End If
                If dic_documento("Docref3").ToString <> "0" And dic_documento("Docref3").ToString <> "" Then 'REFERENCIA 3 PARA GUIA(OPCIONAL)
                    dato78 = dic_documento("cmbTipref3")
                    dato79 = ""
                    dato80 = dic_documento("Docref3")
                    dato82 = CDate(dic_documento("dtpFecref3")).Year.ToString & "-" & CDate(dic_documento("dtpFecref3")).Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & CDate(dic_documento("dtpFecref3")).Day.ToString.PadLeft(2).Replace(" ", "0")
                    dato83 = ""
                    dato84 = ""
                    writer.Write(dato78)
                    writer.Write("|")
                    writer.Write(dato79)
                    writer.Write("|")
                    writer.Write(dato80)
                    writer.Write("|")
                    writer.Write(dato82)
                    writer.Write("|")
                    writer.Write(dato83)
                    writer.WriteLine("}")
                End If
                If dic_documento("Docref4").ToString <> "0" And dic_documento("Docref4").ToString <> "" Then 'REFERENCIA 4 (OPCIONAL)
                    dato78 = dic_documento("cmbTipref4")
                    dato79 = ""
                    dato80 = dic_documento("Docref4")
                    dato82 = CDate(dic_documento("dtpFecref4")).Year.ToString & "-" & CDate(dic_documento("dtpFecref4")).Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & CDate(dic_documento("dtpFecref4")).Day.ToString.PadLeft(2).Replace(" ", "0")
                    dato83 = ""
                    dato84 = ""
                    writer.Write(dato78)
                    writer.Write("|")
                    writer.Write(dato79)
                    writer.Write("|")
                    writer.Write(dato80)
                    writer.Write("|")
                    writer.Write(dato82)
                    writer.Write("|")
                    writer.Write(dato83)
                    writer.WriteLine("}")
                End If
                If dic_documento("Docref5").ToString <> "0" And dic_documento("Docref5").ToString <> "" Then 'REFERENCIA 5 (OPCIONAL)
                    dato78 = dic_documento("cmbTipref5")
                    dato79 = ""
                    dato80 = dic_documento("Docref5")
                    dato82 = CDate(dic_documento("dtpFecref5")).Year.ToString & "-" & CDate(dic_documento("dtpFecref5")).Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & CDate(dic_documento("dtpFecref5")).Day.ToString.PadLeft(2).Replace(" ", "0")
                    dato83 = ""
                    dato84 = ""
                    writer.Write(dato78)
                    writer.Write("|")
                    writer.Write(dato79)
                    writer.Write("|")
                    writer.Write(dato80)
                    writer.Write("|")
                    writer.Write(dato82)
                    writer.Write("|")
                    writer.Write(dato83)
                    writer.WriteLine("}")
                End If

                writer.WriteLine("~")

            Else

                ' Grid references: rows whose type cell is above zero become records. Each row's
                ' date is copied into dic_documento("dtpFecref2") before formatting, as in
                ' ArchivoFACTURA.
                For Each fil As DataGridViewRow In PDGVReferencias.Rows

                    If fil.Cells(FrmDocumentos.ColumnTipoRef.Index).Value > 0 Then

                        dato78 = fil.Cells(FrmDocumentos.ColumnTipoRef.Index).Value
                        dato79 = ""
                        dato80 = fil.Cells(FrmDocumentos.ColumnNumRefNuminv.Index).Value 'Referencia factura electrónica
                        dato78 = TipoReferencias(dato78)
                        dic_documento("dtpFecref2") = fil.Cells(FrmDocumentos.ColumnRefFEcha.Index).Value
                        dato82 = CDate(dic_documento("dtpFecref2")).Year.ToString & "-" & CDate(dic_documento("dtpFecref2")).Month.ToString.PadLeft(2).Replace(" ", "0") & "-" & CDate(dic_documento("dtpFecref2")).Day.ToString.PadLeft(2).Replace(" ", "0")

                        If Documentos.CodSII.ToString.Trim = "112" Or
                           Documentos.CodSII.ToString.Trim = "111" Or
                           Documentos.CodSII.ToString.Trim = "60" Or
                           Documentos.CodSII.ToString.Trim = "61" Or
                           Documentos.CodSII.ToString.Trim = "56" Then

                            ' For the listed note codes, a numeric CodMotivo plus one gives the
                            ' reason code, with 4 folded to 3: CodMotivo 0 gives "1" and 3 gives
                            ' "3".
                            If IsNumeric(dic_documento("CodMotivo")) Then
                                Dim combomot As Int32 = CInt(dic_documento("CodMotivo")) + 1
                                If combomot = 4 Then combomot = 3
                                dato83 = combomot.ToString

                            End If

                        End If
                        writer.Write(dato78)
                        writer.Write("|")
                        writer.Write(dato79)
                        writer.Write("|")
                        writer.Write(dato80)
                        writer.Write("|")
                        writer.Write(dato82)
                        writer.Write("|")
                        writer.Write(dato83)
                        writer.WriteLine("}")
                    End If
                Next

                writer.WriteLine("~")
            End If


            'Informaciones Adicionales

            Dim T1 As String = ""
            ' Unlike the invoice, slots are not filtered for empty values, and case 8 writes
            ' PlapagText as is, without the DIA or DIAS suffix.
            Dim T2 As String = ""
            Dim T3 As String = ""


            ' Case 1 uses the collector name read through the client rather than a dictionary
            ' entry. A code outside 1 to 10 yields the code followed by " REFERENCIA NO
            ' ENCONTRADA".
            Select Case unParametro.referencia1

                Case 1
                    T1 = unCobrador.nomcob
                Case 2
                    T1 = dic_documento("Vendedor")
                Case 3
                    T1 = dic_documento("Sucursal")
                Case 4
                    T1 = dic_documento("Bodega")
                Case 5
                    T1 = dic_documento("Centro")
                Case 6
                    T1 = dic_documento("Analisis")
                Case 7
                    T1 = dic_documento("Glosa")
                Case 8
                    T1 = dic_documento("PlapagText")
                Case 9
                    T1 = dic_documento("ComentCliente")
                Case 10
                    T1 = dic_documento("FormaPago")
                Case Else
                    T1 = unParametro.referencia1 & " REFERENCIA NO ENCONTRADA"
            End Select


            Select Case unParametro.referencia2

                Case 1
                    T2 = unCobrador.nomcob
                Case 2
                    T2 = dic_documento("Vendedor")
                Case 3
                    T2 = dic_documento("Sucursal")
                Case 4
                    T2 = dic_documento("Bodega")
                Case 5
                    T2 = dic_documento("Centro")
                Case 6
                    T2 = dic_documento("Analisis")
                Case 7
                    T2 = dic_documento("Glosa")
                Case 8
                    T2 = dic_documento("PlapagText")
                Case 9
                    T2 = dic_documento("ComentCliente")
                Case 10
                    T2 = dic_documento("FormaPago")
                Case Else
                    T2 = unParametro.referencia2 & " REFERENCIA NO ENCONTRADA"
            End Select

            Select Case unParametro.referencia3

                Case 1
                    T3 = unCobrador.nomcob
                Case 2
                    T3 = dic_documento("Vendedor")

                Case 3
                    T3 = dic_documento("Sucursal")

                Case 4
                    T3 = dic_documento("Bodega")

                Case 5
                    T3 = dic_documento("Centro")
                Case 6
                    T3 = dic_documento("Analisis")
                Case 7
                    T3 = dic_documento("Glosa")
                Case 8
                    T3 = dic_documento("PlapagText")
                Case 9
                    T3 = dic_documento("ComentCliente")
                Case 10
                    T3 = dic_documento("FormaPago")
                Case Else
                    T3 = unParametro.referencia3 & " REFERENCIA NO ENCONTRADA"
            End Select


            'Aqui la información
            dato101 = ""
            dato102 = ""
            dato103 = ""
            dato104 = ""
            ' The e-mail is padded and then trimmed on both sides, so it is not cut to 50
            ' characters; only the surrounding spaces are removed.
            dato105 = dic_documento("EmailCliente").PadRight(50).TrimEnd().TrimStart

            dato106 = unRegistro.emaemp

            ' The subject-like text is the document label, "FOLIO NRO.", the folio, "de" and the
            ' registry company name with spaces trimmed.
            dato109 = sinfo & " FOLIO NRO. " & dato2 & " de " & unRegistro.empresa.Trim(" ")

            dato112 = ""
            dato113 = ""
            dato114 = ""
            dato115 = ""
            '---------------------------------------------
            dato107 = Documentos.copias

            'colocar las referencias

            dato113 = IIf(unParametro.referencia1 > 0, (unParametro.etiq_ref1 + "," + T1).PadRight(50).Substring(0, 50).Trim(), "")
            ' Each slot is "label,value" cut to 50 characters when its referencia code is above
            ' zero, and empty otherwise. A referencia2 of 11 gives the label followed by ",11
            ' REFERENCIA NO ENCONTRADA".
            dato114 = IIf(unParametro.referencia2 > 0, (unParametro.etiq_ref2 + "," + T2).PadRight(50).Substring(0, 50).Trim(), "")
            dato115 = IIf(unParametro.referencia3 > 0, (unParametro.etiq_ref3 + "," + T3).PadRight(50).Substring(0, 50).Trim(), "")

            '----------------------------------------
            dato111 = (dic_documento("Coment1").Trim() + "^" +
               dic_documento("Coment2").Trim() + "^" +
               dic_documento("Coment3").Trim() + "^" +
               dic_documento("Coment4").Trim() + "^" +
               dic_documento("Coment5").Trim() + "^" +
               dic_documento("Coment6").Trim() + "^" +
               dic_documento("Coment7").Trim() + "^" +
               dic_documento("Coment8").Trim() + "^" +
               dic_documento("Coment9").Trim() + "^" +
               dic_documento("Coment10").Trim()).Trim("^")
            ' Comments are joined with "^" and cut to 100 characters, as in the boleta methods.
            dato111 = dato111.PadRight(100).Substring(0, 100).Trim

            ' Information record: three empty fields, comments, client e-mail, company e-mail,
            ' label text, an empty field, the three reference slots and the document's copy count.
            writer.Write(dato101)
            writer.Write("|")
            writer.Write(dato102)
            writer.Write("|")
            writer.Write(dato103)
            writer.Write("|")
            writer.Write(dato111)
            writer.Write("|")
            writer.Write(dato105)
            writer.Write("|")
            writer.Write(dato106)
            writer.Write("|")
            writer.Write(dato109)

            writer.Write("|")
            writer.Write(dato112)
            writer.Write("|")
            writer.Write(dato113)  'Ref1
            writer.Write("|")
            writer.Write(dato114)  'Ref2
            writer.Write("|")
            writer.Write(dato115)  'Ref3
            writer.Write("|")
            writer.Write(dato107) 'copias
            writer.WriteLine("}")

            writer.WriteLine("~")

            'FIN de Archivo--------------------------------------

            writer.Write("\")
            ' The backslash written just before this is not followed by a line break, unlike the
            ' closing line of the other methods.
            writer.Flush()
            ok = True

        Catch ex As Exception

            ' The catch logs with a stack trace, stores the message and stack text, and appends to
            ' errordte. No function result is assigned here.
            Dim ST As New System.Diagnostics.StackTrace(ex, True)
            Log(dirdellog, String.Format("ERROR ó ó{0}ó", "Al Generar Archivo 1 " & ex.Message), ST.ToString, False, MessageBoxIcon.Exclamation, "", False)

            mensaje = ex.Message
            mensaje_ex = ex.StackTrace

            ok = False

            errordte.Add(ex.Message)
        Finally
            If (Not writer Is Nothing) Then
                writer.Close()

            End If
        End Try
        ' Success sets impresion_ok and returns True. A failure clears impresion_ok, writes a
        ' second log entry and leaves the result as Nothing.
        If ok = True Then
            mensaje = "El archivo " & el_file & " se generó satisfactoriamente."
            impresion_ok = True
            Return True
        Else
            impresion_ok = False
            Log(dirdellog, String.Format("ERROR ó ó{0}ó", "Al Generar Archivo Acepta " & mensaje), mensaje_ex, True, MessageBoxIcon.Exclamation, "", False)
        End If

    End Function
    ''' <summary>
    ''' Maps four reference type numbers to short text codes (850 "CON", 996 "SET", 997 "HEM", 998
    ''' "HES") and returns any other value unchanged, so "801" comes back as "801". The text is
    ''' compared with Integer Case values, so it is read as a number for the comparison.
    ''' </summary>
    Private Function TipoReferencias(ByVal TIPO As String) As String
        'Interpretar el Tipo de Documento
        Dim tipos As String = 0
        Select Case TIPO
            Case 850
                tipos = "CON"
            Case 996
                tipos = "SET"
            Case 997
                tipos = "HEM"
            Case 998
                tipos = "HES"
            Case Else

                ' Unmatched values, including "0", pass through as the same text, so callers still
                ' see "0" for an empty reference slot.
                tipos = TIPO
        End Select
        Return tipos
    End Function

End Class
