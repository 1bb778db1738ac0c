''' <summary>
''' Writes the sales book for one month to a text file in one of three delimited layouts: semicolon
''' records A/B/C, pipe records split into sections by "~" lines, or pipe lines prefixed "e:" and
''' "d:". Each public method follows the same path. It selects "ventas" and builds the parameter and
''' header objects, then selects "alremex" and reads the company record. It reads the parameters to
''' get the output folder and year, creates the folder, and asks before overwriting. It then fills a
''' DataSet from the sales book stored procedures and writes one line per row while driving the
''' shared progress form FrmConteo. Any exception while writing is caught, the file is closed in
''' Finally, and the message is shown to the user afterwards.
''' </summary>
Public Class ClsLibroVenta

    ''' <summary>
    ''' BDD_ on this object selects the database that later code reaches through StrCon, and each
    ''' export depends on calling it before building objects or connections.
    ''' </summary>
    Private oConexión As New ClsConexión
    ''' <summary>
    ''' The parameter, header and company objects are recreated by every export, so nothing read in
    ''' one call carries into the next.
    ''' </summary>
    Private unEncabezado As ClsEncabezado
    Private Documentos As ClsMDocumentos
    Private unParametro As ParametrosVen
    Private unRegistro As Registro
    Private unCliente As Clientes
    Private unContacto As ClsContactos
    Private unaRegion As ClsRegion
    Private unArticulo As Articulos
    Private unUniMed As Unidades

    ''' <summary>
    ''' Creates every missing folder along the given path up to its last backslash; the caller does
    ''' not use its return value and checks for the folder again with Dir instead.
    ''' </summary>
    Private Declare Function MakeSureDirectoryPathExists Lib "imagehlp.dll" (ByVal lpPath As String) As Long

    ''' <summary>
    ''' Returns True when the folder already existed or exists after the API call, False when it
    ''' still cannot be found; e.g. "C:\Libros" becomes "C:\Libros\", Dir returns an empty string if
    ''' it is absent, the API creates it, and the second Dir decides the result.
    ''' </summary>
    Private Function Create_Directory(ByVal sDirPath As String) As Boolean

        Dim mResultado As Boolean = True

        ' Without the trailing backslash the API treats the last folder name as a file name and
        ' leaves that folder uncreated.
        If Microsoft.VisualBasic.Right(sDirPath, 1) <> "\" Then sDirPath = sDirPath & "\"

        If Len(Dir(sDirPath, vbDirectory)) = 0 Then

            MakeSureDirectoryPathExists(sDirPath)
            mResultado = Len(Dir(sDirPath, vbDirectory)) <> 0

        End If

        Return mResultado

    End Function
    ''' <summary>
    ''' Writes the semicolon layout: one A header line, then a B line per row of the monthly summary
    ''' procedure, then a C line per document from the detail procedure; the year always comes from
    ''' the sales parameters, only the month is passed in.
    ''' </summary>
    Public Sub Archivo_DBNet(ByVal Mes As Integer)

        Dim Ok_Grabado As Boolean
        Dim Mensaje_Error As String = Nothing

        Dim StrSql As String
        Dim Existe As Boolean

        Dim Rut_Vendedor As String
        Dim Periodo As String
        Dim numreg As String
        Dim ind_act As String
        Dim valid_vende As String
        Dim digval_v As String
        Dim EMission As String
        Dim Reception As String
        Dim Mincorrelativo As String
        Dim Intento As String

        Dim xExcento As String
        Dim xNeto As String
        Dim xIva As String
        Dim xTotal As String
        Dim xNumInv As String
        Dim xCodSii As String
        Dim xRutCte As String
        Dim xNomCte As String
        Dim xFecha As String
        Dim xPorIva As String

        Dim vExento As String = ""
        Dim vNeto As String = ""
        Dim vIva As String = ""
        Dim vTAfecto As String = ""
        Dim vTotal As String = ""
        Dim vCantidadExe As String = ""

        Dim Archivo As System.IO.StreamWriter = Nothing

        Dim Reg_Escritos As Boolean

        oConexión.BDD_("ventas")

        ' ParametrosVen and ClsEncabezado receive StrCon as it stands right after selecting
        ' "ventas", and Registro as it stands after selecting "alremex". Reordering these lines
        ' changes what each one is given.
        unParametro = New ParametrosVen(StrCon)
        unEncabezado = New ClsEncabezado(StrCon)


        oConexión.BDD_("alremex")
        unRegistro = New Registro(StrCon)
        ' Loads the company record whose rutemp and digemp form the RUT on the A line.
        Existe = unRegistro.Leer

        ' Loads directorio3 and año, which the folder, the file name and every period string below
        ' depend on, so it must run before Create_Directory.
        Existe = unParametro.Leer

        ''Empezamos por crear el directorio que contendra el archivo
        Dim Ok As Boolean = Create_Directory(unParametro.directorio3)
        ' Name is LVENTA plus the two-digit month plus the year, e.g. Mes 3 gives "LVENTA03"
        ' followed by año and ".TXT"; Archivo_Acepta builds the same name in the same folder, so
        ' either export replaces the other's file once the user confirms.
        Dim Path As String = unParametro.directorio3 & "\LVENTA" & Mes.ToString().PadLeft(2, "0") & unParametro.año.ToString() & ".TXT"

        If System.IO.File.Exists(Path) Then

            ' Declining leaves the existing file untouched and returns before anything is opened
            ' or written.
            If MsgBox("Archivo Existente. ¿ Desea Sobreescribirlo ?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then

                Exit Sub

            End If

        End If

        Try

            ' CreateText truncates an existing file, so from here on a failure leaves a partial
            ' file behind.
            Archivo = System.IO.File.CreateText(Path)

            Dim v_fecha As String
            Dim v_cuatro As String = ""
            Dim v_folioact As String = ""
            Dim lindact As String = ""
            Dim v_tipo As String = ""
            Dim v_periodo As String = ""
            Dim v_rut As String = ""
            Dim v_razons As String = ""

            v_cuatro = "VENTA"
            v_tipo = "MENSUAL"
            v_rut = unRegistro.rutemp.ToString() & "-" & unRegistro.digemp.ToString()
            v_periodo = Mes.ToString().PadLeft(2, "0") & "-" & unParametro.año
            v_folioact = "TOTAL"

            ''Se escribe el identificador del archivo

            Archivo.Write("A;")
            ' The header line reads A;VENTA;MENSUAL;<rut>-<digit>;<MM>-<year>;TOTAL;;; with the
            ' month padded to two digits, e.g. month 3 gives 03-<year>.
            Archivo.Write(v_cuatro)
            Archivo.Write(";")
            Archivo.Write(v_tipo)
            Archivo.Write(";")
            Archivo.Write(v_rut)
            Archivo.Write(";")
            Archivo.Write(v_periodo)
            Archivo.Write(";")
            Archivo.Write(v_folioact)
            Archivo.WriteLine(";;;")

            Dim Pasito As Integer

            Dim Sql As String

            Dim Fila As DataRow

            ' Reselects "ventas" after the earlier switch to "alremex", so the connection built
            ' next uses the connection string for that selection.
            oConexión.BDD_("ventas")

            ' Run as a text batch that calls the procedure with the two named parameters; the
            ' month goes in as an integer and the year as text.
            Sql = "sp_VenLibro_Electronico_Resumen @Mes, @Anio"

            ' Se arma el comando para llenar el dataset
            Dim UnaConexion As New SqlClient.SqlConnection(StrCon)
            Dim Comando As SqlClient.SqlCommand
            Dim Adaptador As New SqlClient.SqlDataAdapter
            Dim Data_Set As New DataSet
            Dim Tabla As DataTable
            Dim Tot_Regs As Integer

            ' Opened explicitly, so Fill leaves the connection open afterwards and the Close after
            ' the loop is what releases it.
            UnaConexion.Open()


            Comando = New SqlClient.SqlCommand(Sql, UnaConexion)
            Comando.Parameters.AddWithValue("@Mes", Mes)
            Comando.Parameters.AddWithValue("@Anio", unParametro.año.ToString)
            Adaptador.SelectCommand = Comando
            'Se llena el dataset y luego se cierra la conexion

            Adaptador.Fill(Data_Set)

            ' Only the first result set of the summary procedure is read.
            Tabla = Data_Set.Tables(0)

            Tot_Regs = Data_Set.Tables(0).Rows.Count
            ' The progress maximum is the row count of this result, and Pasito advances by one per
            ' written line.
            FrmConteo.CircularProgress1.Maximum = Tot_Regs

            For Each Fila In Tabla.Rows

                Pasito = Pasito + 1
                FrmConteo.CircularProgress1.Value = Pasito

                xCodSii = Fila!codsii.ToString
                xNumInv = Fila!cantidad.ToString
                vCantidadExe = Fila!cantidadexe.ToString
                vExento = Fila!exento.ToString
                vNeto = Fila!neto.ToString
                xIva = Fila!iva.ToString
                xTotal = Fila!total.ToString

                ' Each B line puts codsii, cantidad, cantidadexe, exento, neto, iva and total at
                ' column positions fixed only by the count of semicolons, so adding or removing
                ' one shifts every later column; values are written as their default text with no
                ' padding.
                Archivo.Write("B;")
                Archivo.Write(xCodSii)
                Archivo.Write(";;")
                Archivo.Write(xNumInv)
                Archivo.Write(";")
                Archivo.Write(vCantidadExe)
                Archivo.Write(";")
                Archivo.Write(vExento)
                Archivo.Write(";")
                Archivo.Write(vNeto)
                Archivo.Write(";;")
                Archivo.Write(xIva)
                Archivo.Write(";;;;;;;;;;;;;;;")
                Archivo.Write(xTotal)

                Archivo.WriteLine(";;;;;;;;;;;;;;;;")
            Next

            UnaConexion.Close()


            ''' FIN DE RESUMEN

            Sql = "sp_VenLibro_Electronico @Mes, @Anio"

            ' Se arma el comando para llenar el dataset

            UnaConexion.Open()

            Comando = New SqlClient.SqlCommand(Sql, UnaConexion)
            Comando.Parameters.AddWithValue("@Mes", Mes)
            Comando.Parameters.AddWithValue("@Anio", unParametro.año.ToString)

            ' A fresh adapter and DataSet make Tables(0) below the detail result rather than the
            ' summary filled above.
            Adaptador = New SqlClient.SqlDataAdapter
            Data_Set = New DataSet
            Adaptador.SelectCommand = Comando
            'Se llena el dataset

            Adaptador.Fill(Data_Set)

            Tabla = Data_Set.Tables(0)

            Tot_Regs = Data_Set.Tables(0).Rows.Count
            FrmConteo.CircularProgress1.Maximum = Tot_Regs

            For Each Fila In Tabla.Rows

                Pasito = Pasito + 1
                FrmConteo.CircularProgress1.Value = Pasito

                xCodSii = Fila!codsii.ToString
                xNumInv = Fila!numinv.ToString
                ' Strips the four decimals of a rate rendered with a comma separator, e.g.
                ' "19,0000" becomes "19"; text in any other form passes through unchanged.
                xPorIva = Fila!poriva.ToString.Replace(",0000", "")
                ' Year and zero-padded month come from the date itself, but the day is the first
                ' two characters of the value's text, which is the day only when the current
                ' culture writes dates day first; e.g. 05/03 of a year yields <year>/03/05.
                xFecha = Year(Fila!fecdoc) & "/" & Month(Fila!fecdoc).ToString.PadLeft(2, "0") & "/" & Left(Fila!fecdoc, 2)
                ' RUT body padded to eight digits plus the trimmed check digit, e.g. 1234567 and K
                ' give 01234567-K.
                xRutCte = Fila!rutcte.ToString.PadLeft(8, "0") & "-" & Fila!digcte.ToString.Trim(" ")

                ' Always exactly 40 characters: padding to 45 then cutting to 40 truncates longer
                ' names and space-fills shorter ones, e.g. "ABC" becomes ABC followed by 37
                ' spaces.
                xNomCte = Fila!nomcte.ToString.TrimEnd(" ").PadRight(45, " ").Substring(0, 40)
                ' Amounts are zero-padded to at least ten characters, e.g. 15000 becomes
                ' 0000015000; longer values are written whole.
                xExcento = Fila!exento.ToString.PadLeft(10, "0")
                xNeto = Fila!neto.ToString.PadLeft(10, "0")
                xIva = Fila!iva.ToString.PadLeft(10, "0")
                xTotal = Fila!total.ToString.PadLeft(10, "0")

                ' C lines carry codsii, numinv, rate, date, RUT, name and the four amounts, with
                ' the runs of empty fields between them fixing each column's position as on the B
                ' lines.
                Archivo.Write("C;")
                Archivo.Write(xCodSii)
                Archivo.Write(";")
                Archivo.Write(xNumInv)
                Archivo.Write(";;;;")
                Archivo.Write(xPorIva)
                Archivo.Write(";;;;")
                Archivo.Write(xFecha)
                Archivo.Write(";;")
                Archivo.Write(xRutCte)
                Archivo.Write(";")
                Archivo.Write(xNomCte)
                Archivo.Write(";;;")
                Archivo.Write(xExcento)

                Archivo.Write(";")
                Archivo.Write(xNeto)
                Archivo.Write(";")
                Archivo.Write(xIva)
                Archivo.Write(";;;;;;;;;;")
                Archivo.Write(xTotal)

                Archivo.WriteLine(";;;;;;;;;;;;;;")

            Next

            UnaConexion.Close()


            ' Set only once every line has been written, so any exception above leaves it False.
            Ok_Grabado = True

        Catch ex As Exception

            ' Built here but shown only after Finally has closed the file; the partial file stays
            ' on disk.
            Mensaje_Error = "No fué posible crear el archivo o está incompleto." & vbCr
            Mensaje_Error = Mensaje_Error & "Por favor verifique que el nombre del archivo es correcto, " & vbCr
            Mensaje_Error = Mensaje_Error & "(" & Path & ")" & vbCr
            Mensaje_Error = Mensaje_Error & "y que tiene los permisos necesarios para escribir en ese directorio." & vbCr & vbCr
            Mensaje_Error = Mensaje_Error & "Mensaje de Error: " & ex.Message

            Ok_Grabado = False
        Finally
            ' Archivo stays Nothing when CreateText itself failed; otherwise closing here flushes
            ' whatever was written, on success and on failure alike.
            If Not Archivo Is Nothing Then
                Archivo.Close()
            End If
        End Try

        If Not Ok_Grabado Then MsgBox(Mensaje_Error, MsgBoxStyle.Exclamation, "Mensaje")

    End Sub

    ''' <summary>
    ''' Writes the pipe layout: detail lines first, then a header section, then a summary section,
    ''' each section closed by a line holding only "~" and the file ended by a lone backslash line.
    ''' Every record ends in "}". The header follows the details because its record count is the
    ''' number of detail lines written, and all tables come from the single DataSet filled by
    ''' sp_VenLibro_Electronico.
    ''' </summary>
    Public Sub Archivo_Acepta(ByVal Mes As Integer)

        Dim Ok_Grabado As Boolean
        Dim Mensaje_Error As String = Nothing

        Dim Existe As Boolean

        Dim tipocomprobante As String
        Dim numinv As String
        Dim folio As String
        Dim subtotal As String
        Dim tipoventa As String
        Dim emptymas1 As String
        Dim fecha As String
        Dim emptymas2 As String
        Dim rut As String
        Dim razon_social As String
        Dim tipoprefcomp As String
        Dim folioprefcomp As String
        Dim exento As String
        Dim neto As String
        Dim ivat As String
        Dim emptymas3 As String
        Dim total As String
        Dim tipocomp As String
        Dim extra As String
        Dim fchdocref As String
        Dim ivaterc As String

        Dim Archivo As System.IO.StreamWriter = Nothing

        oConexión.BDD_("ventas")

        unParametro = New ParametrosVen(StrCon)
        unEncabezado = New ClsEncabezado(StrCon)

        oConexión.BDD_("alremex")
        unRegistro = New Registro(StrCon)
        Existe = unRegistro.Leer


        Existe = unParametro.Leer

        ''Empezamos por crear el directorio que contendra el archivo
        Dim Ok As Boolean = Create_Directory(unParametro.directorio3)


        Dim Path As String = unParametro.directorio3 & "\LVENTA" & Mes.ToString().PadLeft(2, "0") & unParametro.año.ToString() & ".TXT"

        If System.IO.File.Exists(Path) Then

            If MsgBox("Archivo Existente. ¿ Desea Sobreescribirlo ?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then

                Exit Sub

            End If

        End If

        Try

            Archivo = System.IO.File.CreateText(Path)

            Dim v_cuatro As String
            Dim v_tipo As String
            Dim v_periodo As String
            Dim rutemp As String
            Dim rutrep As String
            Dim periodoactivo As String
            Dim fechaenvio As String
            Dim cntrececv As String

            Dim Sql As String

            Dim Fila As DataRow

            'SE ARMA EL REGISTRO DE PRIMER DETALLE PRECIO POR ITEM IVA
            Sql = "sp_VenLibro_Electronico @Mes, @Anio"

            ' Se arma el comando para llenar el dataset
            Dim UnaConexion As New SqlClient.SqlConnection(StrCon)
            Dim Comando As SqlClient.SqlCommand
            Dim Adaptador As New SqlClient.SqlDataAdapter
            Dim Data_Set As New DataSet
            Dim Tabla As DataTable
            Dim Tot_Regs As Integer

            ' Counts detail lines; its value after the detail loop becomes the record count in the
            ' header.
            Dim Pasito As Integer = 0
            Dim regs_doc() As DataRow

            UnaConexion.Open()
            Comando = New SqlClient.SqlCommand(Sql, UnaConexion)
            Comando.Parameters.AddWithValue("@Mes", Mes)
            Comando.Parameters.AddWithValue("@Anio", unParametro.año.ToString)
            Adaptador.SelectCommand = Comando
            'Se llena el dataset y luego se cierra la conexion

            Adaptador.Fill(Data_Set)
            ' Tables(0) holds one row per document; Tables(1), (2) and (3) of the same result
            ' supply the summary rows and the additional codes further on.
            Tabla = Data_Set.Tables(0)
            Tot_Regs = Data_Set.Tables(0).Rows.Count
            FrmConteo.CircularProgress1.Maximum = Tot_Regs

            For Each Fila In Tabla.Rows

                Pasito = Pasito + 1

                ' Every field is cleared per row so reference and additional values from a
                ' previous document never leak into this one; folio, subtotal and the three
                ' emptymas fields are never set otherwise and stay empty columns.
                tipocomprobante = ""
                numinv = ""
                folio = ""
                subtotal = ""
                tipoventa = ""
                emptymas1 = ""
                fecha = ""
                emptymas2 = ""
                rut = ""
                razon_social = ""
                tipoprefcomp = ""
                folioprefcomp = ""
                exento = ""
                neto = ""
                ivat = ""
                emptymas3 = ""
                total = ""
                tipocomp = ""
                extra = ""
                fchdocref = ""
                ivaterc = ""

                ' Percentage text, e.g. row 50 of 200 shows 25; with no rows the loop body never
                ' runs, so the division by a zero count is not reached.
                FrmConteo.CircularProgress1.ProgressText = (100 / Tot_Regs) * Pasito
                FrmConteo.CircularProgress1.Value = Pasito

                'campo 1 Codigo de Tipo de Documento
                tipocomprobante = Fila!codsii.ToString.PadLeft(2, "0")

                'campo 2 numero de documento interno 
                numinv = Fila!numinv.ToString.PadLeft(4, "0")

                'campo 5 Repeticion de tipo de venta
                tipoventa = Fila!poriva.ToString.Replace(",0000", "").PadLeft(2, "0")

                'campo 5 fecha
                fecha = Year(Fila!fecdoc) & "-" & Month(Fila!fecdoc).ToString.PadLeft(2, "0") & "-" & Left(Fila!fecdoc, 2)

                'campo 5 rut 
                rut = Fila!rutcte.ToString.PadLeft(8, "0") & "-" & Fila!digcte

                ' cambiando nomcte
                razon_social = Fila!nomcte.ToString.TrimEnd(" ").PadRight(40, " ")
                ' campo 5 Tipo de Documento de Referencia
                If (tipocomprobante = "56" Or tipocomprobante = "61") And Fila!motivo.ToString = "1" Then
                    ' A reference is filled only for codsii 56 or 61 with motivo "1", e.g. tipref1
                    ' 33 and docref1 1234 give 033 and 0000001234; every other document leaves
                    ' both columns empty.
                    tipoprefcomp = Fila!tipref1.ToString.PadLeft(3, "0")
                    folioprefcomp = Fila!docref1.ToString.PadLeft(10, "0")
                End If

                'Monto Exento
                exento = Fila!exento.ToString
                'Monto Neto
                neto = Fila!neto.ToString.PadLeft(10, "0")
                'Monto IVA
                ivat = Fila!iva.ToString.PadLeft(10, "0")
                'Monto Total
                total = Fila!total.ToString.PadLeft(10, "0")
                Dim montoIvaTerceros As Double
                ' The text is converted implicitly to Double using the current culture; text that
                ' cannot be parsed throws and sends control to the Catch below.
                Dim fSubTotal As Double = Fila!subtotal.ToString
                Dim fIvaRet As Double = Fila!ivaret.ToString
                montoIvaTerceros = Math.Round(fSubTotal * (fIvaRet / 100))
                ivaterc = Fila!ivaret.ToString

                ' se agrega para contemplar los iva retenidos
                ' por terceros
                regs_doc = Data_Set.Tables(2).Select("codsii=" & tipocomprobante & " AND numinv=" & numinv)
                If Not IsNothing(regs_doc) Then
                    If regs_doc.Length > 0 Then
                        ' Assigning a DBNull column to a String throws, so a null codigo,
                        ' porcadicional or adicional ends the export through the Catch.
                        tipocomp = regs_doc(0).Item("codigo")
                        extra = regs_doc(0).Item("porcadicional")
                        fchdocref = regs_doc(0).Item("adicional")
                    End If
                End If

                ' Twenty-one fields joined by pipes in fixed order, with the reference,
                ' additional-tax and ivaret columns last before the "}" terminator.
                Archivo.Write(tipocomprobante)
                Archivo.Write("|")
                Archivo.Write(numinv)
                Archivo.Write("|")
                Archivo.Write(folio)
                Archivo.Write("|")
                Archivo.Write(subtotal)
                Archivo.Write("|")
                Archivo.Write(tipoventa)
                Archivo.Write("|")
                Archivo.Write(emptymas1)
                Archivo.Write("|")
                Archivo.Write(fecha)
                Archivo.Write("|")
                Archivo.Write(emptymas2)
                Archivo.Write("|")
                Archivo.Write(rut)
                Archivo.Write("|")
                Archivo.Write(razon_social)
                Archivo.Write("|")
                Archivo.Write(tipoprefcomp)
                Archivo.Write("|")
                Archivo.Write(folioprefcomp)
                Archivo.Write("|")
                Archivo.Write(exento)
                Archivo.Write("|")
                Archivo.Write(neto)
                Archivo.Write("|")
                Archivo.Write(ivat)
                Archivo.Write("|")
                Archivo.Write(emptymas3)
                Archivo.Write("|")
                Archivo.Write(total)
                Archivo.Write("|")
                ' se agrega para contemplar los iva retenidos
                ' por terceros
                Archivo.Write(tipocomp)
                Archivo.Write("|")
                Archivo.Write(extra)
                Archivo.Write("|")
                Archivo.Write(fchdocref)
                Archivo.Write("|")
                Archivo.Write(ivaterc)
                Archivo.WriteLine("}")

            Next
            UnaConexion.Close()

            '=====================Termina Detalle======================================
            'SE CONSTRUYE LA CABECERA
            rutemp = unRegistro.rutemp.ToString() & "-" & unRegistro.digemp.ToString()
            rutrep = unRegistro.rutrep.ToString() & "-" & unRegistro.digrep.ToString()
            ' Here the period is year then month, e.g. <year>-03, the reverse of the other two
            ' layouts.
            periodoactivo = unParametro.año & "-" & Mes.ToString.PadLeft(2, "0")
            ' The send date is the machine's date at run time, in yyyy-MM-dd form.
            fechaenvio = Date.Today.ToString("yyyy-MM-dd")
            cntrececv = Pasito
            v_cuatro = "VENTA"
            v_tipo = "MENSUAL"
            v_periodo = "TOTAL"
            'Construye la cabecera del archivo
            Archivo.WriteLine("~")
            Archivo.Write(rutemp)
            Archivo.Write("|")
            Archivo.Write(rutrep)
            Archivo.Write("|")
            Archivo.Write(periodoactivo)
            Archivo.Write("|")
            Archivo.Write(fechaenvio)
            Archivo.Write("|")
            Archivo.Write(cntrececv)
            Archivo.Write("|")
            Archivo.Write(v_cuatro)
            Archivo.Write("|")
            Archivo.Write(v_tipo)
            Archivo.Write("|")
            Archivo.Write(v_periodo)
            Archivo.WriteLine("}")

            Archivo.WriteLine("~")
            'SE ARMA EL REGISTRO DE RESUMEN DE VENTAS
            oConexión.BDD_("ventas")

            Sql = "sp_VenLibro_Electronico_Resumen " & Mes.ToString & ", " & unParametro.año.ToString

            Dim campo1 As String = ""
            Dim campo2 As String = ""
            Dim campo3 As String = ""
            Dim campo4 As String = ""
            Dim campo5 As String = ""
            Dim campo6 As String = ""
            Dim campo7 As String = ""
            Dim campo8 As String = ""
            Dim codigo13 As String = ""
            Dim adicional13 As String = ""
            Dim codigo14 As String = ""
            Dim adicional14 As String = ""
            Dim codigo15 As String = ""
            Dim adicional15 As String = ""
            Dim fila_detalle As DataRow
            Dim regs_detalle() As DataRow
            Dim cIvaTerceros As String = ""

            ' Summary rows come from the second result set of the detail procedure already in
            ' Data_Set.
            Tabla = Data_Set.Tables(1)
            Tot_Regs = Data_Set.Tables(0).Rows.Count
            FrmConteo.CircularProgress1.Maximum = Tot_Regs

            For Each fila_detalle In Tabla.Rows

                Pasito = Pasito + 1
                FrmConteo.CircularProgress1.Value = Pasito

                'nueva linea
                campo1 = fila_detalle!codsii.ToString.PadLeft(2, "0")
                campo2 = fila_detalle!cantidad.ToString
                campo4 = fila_detalle!exento.ToString
                campo5 = fila_detalle!neto.ToString
                campo6 = fila_detalle!iva.ToString
                campo8 = fila_detalle!total.ToString
                cIvaTerceros = fila_detalle!ivaret.ToString
                ' The six additional columns are cleared per summary row so a code with fewer
                ' matches does not inherit values from the previous one.
                codigo13 = ""
                adicional13 = ""
                codigo14 = ""
                adicional14 = ""
                codigo15 = ""
                adicional15 = ""


                regs_detalle = Nothing
                ' Up to three rows of the fourth result set for this codsii fill columns 13 to 15
                ' in the order Select returns them, e.g. two matches fill 13 and 14 and leave 15
                ' empty; any match beyond the third is dropped.
                regs_detalle = Data_Set.Tables(3).Select("codsii=" & campo1)

                If Not IsNothing(regs_detalle) Then
                    If regs_detalle.Length > 0 Then
                        If Not regs_detalle.Length < 1 Then
                            codigo13 = regs_detalle(0).Item("codigo")
                            adicional13 = regs_detalle(0).Item("adicional")
                        End If
                        If Not regs_detalle.Length < 2 Then
                            codigo14 = regs_detalle(1).Item("codigo")
                            adicional14 = regs_detalle(1).Item("adicional")
                        End If
                        If Not regs_detalle.Length < 3 Then
                            codigo15 = regs_detalle(2).Item("codigo")
                            adicional15 = regs_detalle(2).Item("adicional")
                        End If

                    End If
                End If
                ' Seventeen pipe-separated fields; campo3 and campo7 are never assigned and are
                ' written as empty columns.
                Archivo.Write(campo1)
                Archivo.Write("|")
                Archivo.Write(campo2)
                Archivo.Write("|")
                Archivo.Write(campo3)
                Archivo.Write("|")
                Archivo.Write(campo4)
                Archivo.Write("|")
                Archivo.Write(campo5)
                Archivo.Write("|")
                Archivo.Write(campo6)
                Archivo.Write("|")
                Archivo.Write(campo7)
                Archivo.Write("|")
                Archivo.Write(campo8)
                Archivo.Write("|")
                Archivo.Write(codigo13)
                Archivo.Write("|")
                Archivo.Write(adicional13)
                Archivo.Write("|")
                Archivo.Write(codigo14)
                Archivo.Write("|")
                Archivo.Write(adicional14)
                Archivo.Write("|")
                Archivo.Write(codigo15)
                Archivo.Write("|")
                Archivo.Write(adicional15)
                Archivo.Write("|")
                Archivo.Write(cIvaTerceros)
                Archivo.WriteLine("}")

            Next

            ' The closing "~" ends the summary section and the lone backslash line ends the file.
            Archivo.WriteLine("~")
            Archivo.WriteLine("\")
            Ok_Grabado = True

        Catch ex As Exception

            Mensaje_Error = "No fué posible crear el archivo o está incompleto." & vbCr
            Mensaje_Error = Mensaje_Error & "Por favor verifique que el nombre del archivo es correcto, " & vbCr
            Mensaje_Error = Mensaje_Error & "(" & Path & ")" & vbCr
            Mensaje_Error = Mensaje_Error & "y que tiene los permisos necesarios para escribir en ese directorio." & vbCr & vbCr
            Mensaje_Error = Mensaje_Error & "Mensaje de Error: " & ex.Message

            Ok_Grabado = False
        Finally
            If Not Archivo Is Nothing Then
                Archivo.Close()
            End If
        End Try

        If Not Ok_Grabado Then MsgBox(Mensaje_Error, MsgBoxStyle.Exclamation, "Mensaje")

    End Sub
    ''' <summary>
    ''' Writes the e:/d: layout to LV_NPG_&lt;MM&gt;&lt;year&gt;.SPF: one e: header line closed by
    ''' "}", then one d: line per document from sp_VenLibro_Electronico with ten pipe-separated,
    ''' padded fields and no terminator; the representative RUT is always written as 0-0.
    ''' </summary>
    Public Sub Archivo_Signature(ByVal Mes As Integer)

        Dim Ok_Grabado As Boolean
        Dim Mensaje_Error As String = Nothing

        Dim Existe As Boolean

        Dim tipocomprobante As String
        Dim numinv As String
        Dim poriva As String
        Dim fecha As String
        Dim rut As String
        Dim razon_social As String
        Dim exento As String
        Dim neto As String
        Dim ivat As String
        Dim total As String

        oConexión.BDD_("ventas")

        unParametro = New ParametrosVen(StrCon)
        unEncabezado = New ClsEncabezado(StrCon)

        oConexión.BDD_("alremex")
        unRegistro = New Registro(StrCon)
        Existe = unRegistro.Leer

        Existe = unParametro.Leer

        'Empezamos por crear el directorio que contendra el archivo
        Dim Ok As Boolean = Create_Directory(unParametro.directorio3)


        Dim Path As String = unParametro.directorio3 & "\LV_NPG_" & Mes.ToString().PadLeft(2, "0") & unParametro.año.ToString() & ".SPF"

        If System.IO.File.Exists(Path) Then

            If MsgBox("Archivo Existente. ¿ Desea Sobreescribirlo ?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then

                Exit Sub

            End If

        End If

        Dim Archivo As System.IO.StreamWriter = Nothing

        Try

            Archivo = System.IO.File.CreateText(Path)

            Dim rutemp As String
            Dim rutrep As String
            Dim periodoactivo As String
            Dim cuatro As String
            Dim tipo As String
            Dim periodo As String


            rutemp = unRegistro.rutemp.ToString() & "-" & unRegistro.digemp.ToString()
            rutrep = "0" & "-" & "0"
            ' Period is month first, e.g. month 3 gives 03-<year>.
            periodoactivo = Mes.ToString().PadLeft(2, "0") & "-" & unParametro.año

            'Codigo de libro de compra venta, VENTA o COMPRA  
            cuatro = "VENTA"
            tipo = "MENSUAL"
            periodo = "TOTAL"


            ' Header line: the "e:" prefix with three spaces, then company RUT, 0-0, period,
            ' VENTA, MENSUAL and TOTAL, ending in "}".
            Archivo.Write("e:   ")
            Archivo.Write(rutemp)
            Archivo.Write("|")
            Archivo.Write(rutrep)
            Archivo.Write("|")
            Archivo.Write(periodoactivo)
            Archivo.Write("|")
            Archivo.Write(cuatro)
            Archivo.Write("|")
            Archivo.Write(tipo)
            Archivo.Write("|")
            Archivo.Write(periodo)
            Archivo.WriteLine("}")

            'ESTRUCTURA ESPECIFICA DEL REPORTE SIGNATURE
            ''Construcción del cuerpo del documento
            Dim Sql As String

            ' Reselects "ventas" after the "alremex" switch above, so the connection built next
            ' uses the string for that selection.
            oConexión.BDD_("ventas")

            Sql = "sp_VenLibro_Electronico @Mes, @Anio"

            Dim Fila As DataRow
            ' Se arma el comando para llenar el dataset
            Dim UnaConexion As New SqlClient.SqlConnection(StrCon)
            Dim Comando As SqlClient.SqlCommand
            Dim Adaptador As New SqlClient.SqlDataAdapter
            Dim Data_Set As New DataSet
            Dim Tabla As DataTable
            Dim Tot_Regs As Integer

            Dim Pasito As Integer

            UnaConexion.Open()


            Comando = New SqlClient.SqlCommand(Sql, UnaConexion)
            Comando.Parameters.AddWithValue("@Mes", Mes)
            Comando.Parameters.AddWithValue("@Anio", unParametro.año.ToString)
            Adaptador.SelectCommand = Comando
            'Se llena el dataset

            Adaptador.Fill(Data_Set)

            Tabla = Data_Set.Tables(0)

            Tot_Regs = Data_Set.Tables(0).Rows.Count
            FrmConteo.CircularProgress1.Maximum = Tot_Regs


            For Each Fila In Tabla.Rows

                Pasito = Pasito + 1
                FrmConteo.CircularProgress1.Value = Pasito

                ' Padding here is wider than in the other layouts: type to three digits, number
                ' and rate to ten, e.g. codsii 33 gives 033 and a rate of "19,0000" gives
                ' 0000000019.
                tipocomprobante = Fila!codsii.ToString.PadLeft(3, "0")
                numinv = Fila!numinv.ToString.PadLeft(10, "0")
                poriva = Fila!poriva.ToString.Replace(",0000", "").PadLeft(10, "0")
                ' Same date rule as the C lines: year/month/day with the day taken from the first
                ' two characters of the date's text.
                fecha = Year(Fila!fecdoc) & "/" & Month(Fila!fecdoc).ToString.PadLeft(2, "0") & "/" & Left(Fila!fecdoc, 2)
                rut = Fila!rutcte.ToString.PadLeft(8, "0") & "-" & Fila!digcte.ToString.Trim(" ")

                ' Name is fixed at 40 characters and amounts at ten or more, as in Archivo_DBNet.
                razon_social = Fila!nomcte.ToString.TrimEnd(" ").PadRight(45, " ").Substring(0, 40)
                exento = Fila!exento.ToString.PadLeft(10, "0")
                neto = Fila!neto.ToString.PadLeft(10, "0")
                ivat = Fila!iva.ToString.PadLeft(10, "0")
                total = Fila!total.ToString.PadLeft(10, "0")

                ' Each d: line ends with the total and a line break, with no "}" as used in
                ' Archivo_Acepta.
                Archivo.Write("d:   ")
                Archivo.Write(tipocomprobante)
                Archivo.Write("|")
                Archivo.Write(numinv)
                Archivo.Write("|")
                Archivo.Write(poriva)
                Archivo.Write("|")
                Archivo.Write(fecha)
                Archivo.Write("|")
                Archivo.Write(rut)
                Archivo.Write("|")
                Archivo.Write(razon_social)
                Archivo.Write("|")
                Archivo.Write(exento)
                Archivo.Write("|")
                Archivo.Write(neto)
                Archivo.Write("|")
                Archivo.Write(ivat)
                Archivo.Write("|")
                Archivo.WriteLine(total)

            Next

            UnaConexion.Close()

            ' Reached only if every line was written; otherwise the Catch message is shown after
            ' the file is closed.
            Ok_Grabado = True

        Catch ex As Exception

            Mensaje_Error = "No fué posible crear el archivo o está incompleto." & vbCr
            Mensaje_Error = Mensaje_Error & "Por favor verifique que el nombre del archivo es correcto, " & vbCr
            Mensaje_Error = Mensaje_Error & "(" & Path & ")" & vbCr
            Mensaje_Error = Mensaje_Error & "y que tiene los permisos necesarios para escribir en ese directorio." & vbCr & vbCr
            Mensaje_Error = Mensaje_Error & "Mensaje de Error: " & ex.Message

            Ok_Grabado = False
        Finally
            If Not Archivo Is Nothing Then
                Archivo.Close()
            End If
        End Try

        If Not Ok_Grabado Then MsgBox(Mensaje_Error, MsgBoxStyle.Exclamation, "Mensaje")

    End Sub

End Class
