''' <summary>
''' A contract (cotContrato, document code coddoc, number numdoc): its listing for the Contratos
''' grid, the last number used, one contract's header and lines (cotContratoDetalle), saved and
''' deleted, and the documents issued for it (cotContratoFacturas).
''' </summary>
Public Class ClsContrato

    ''' <summary>
    ''' Each method opens and closes its own connection with this string. Only Grabar and the public
    ''' Borrar share one connection between their steps.
    ''' </summary>
    Private ReadOnly _strCon As String

    ''' <summary>
    ''' Kept as text. Grabar and Borrar(cn) send it as CInt(Val(coddoc)), while Leer and UltimoDocto
    ''' send the string itself.
    ''' </summary>
    Public Property coddoc As String = ""
    Public Property numdoc As Long
    Public Property rut As String = ""
    Public Property nomcte As String = ""
    Public Property fecha As Date
    Public Property fecha_validez As Date
    Public Property fecha_termino As Date
    ''' <summary>
    ''' With 1, Grabar stores fecha_termino as NULL whatever the property holds.
    ''' </summary>
    Public Property indefinido As Integer
    ''' <summary>1 monthly, 2 quarterly, 3 half-yearly, 4 yearly.</summary>
    Public Property tipocontrato As Integer = 1
    ''' <summary>1 same month, 2 previous month, 3 next month.</summary>
    Public Property tipoemision As Integer = 1
    ''' <summary>Issue day; 0 is the month's last day.</summary>
    Public Property dia As Integer
    Public Property unineg As Integer
    Public Property codmon As Integer = 1
    Public Property grupo As String = ""
    Public Property login As String = ""
    ''' <summary>The months billed: meses(1) January .. meses(12) December (cotContrato mes01..mes12).</summary>
    Public Property meses As Boolean() = New Boolean(12) {}
    ''' <summary>The lines: codbus, nomart, cantidad, precio, afecto (1 taxed).</summary>
    Public Property Detalle As DataTable = NuevoDetalle()

    Public Sub New(ByVal strCon As String)
        _strCon = strCon
    End Sub

    ''' <summary>
    ''' Shared, so a form can bind an empty grid before any contract is read. A new row starts with
    ''' cantidad 1, precio 0 and afecto 1.
    ''' </summary>
    Public Shared Function NuevoDetalle() As DataTable
        Dim dt As New DataTable
        dt.Columns.Add("codbus", GetType(String)).DefaultValue = ""
        dt.Columns.Add("nomart", GetType(String)).DefaultValue = ""
        dt.Columns.Add("cantidad", GetType(Decimal)).DefaultValue = 1D
        dt.Columns.Add("precio", GetType(Decimal)).DefaultValue = 0D
        dt.Columns.Add("afecto", GetType(Integer)).DefaultValue = 1
        Return dt
    End Function

    ''' <summary>The months of the contract's period (tipocontrato): 1, 3, 6 or 12.</summary>
    Public ReadOnly Property MesesPeriodo As Integer
        Get
            ' The index is clamped to 0..4: tipocontrato 2 gives 3 months, 4 gives 12, and 0 or 7
            ' gives 1 or 12.
            Return {1, 1, 3, 6, 12}(Math.Max(0, Math.Min(4, tipocontrato)))
        End Get
    End Property

    ''' <summary>
    ''' The contracts matching the grid's filters: each filter goes to sp_cotContrato_Listado as the
    ''' parameter of the same name; orden, when given, as @orden.
    ''' </summary>
    Public Function Lista_Contratos(ByVal filtros As Dictionary(Of String, String), ByVal orden As String) As DataSet
        Dim ds As New DataSet
        Using cn As New SqlClient.SqlConnection(_strCon)
            ' Each dictionary key becomes a parameter of the same name, so key "rut" is sent as
            ' @rut. A Nothing value is sent as "".
            Dim cmd As New SqlClient.SqlCommand("sp_cotContrato_Listado", cn) With {.CommandType = CommandType.StoredProcedure}
            For Each filtro In filtros
                cmd.Parameters.AddWithValue("@" & filtro.Key, If(filtro.Value, ""))
            Next
            ' VB treats Nothing as equal to "", so a missing order also omits @orden.
            If orden <> "" Then cmd.Parameters.AddWithValue("@orden", orden)
            ' The DataSet gets one table per result set the procedure returns.
            Call New SqlClient.SqlDataAdapter(cmd).Fill(ds)
        End Using
        Return ds
    End Function

    ''' <summary>Puts the highest contract number of coddoc in numdoc (0 when there is none).</summary>
    Public Function UltimoDocto() As Boolean
        Using cn As New SqlClient.SqlConnection(_strCon)
            ' ISNULL turns a missing maximum into 0 when coddoc has no contracts. The method
            ' always returns True, and errors surface as exceptions.
            Dim cmd As New SqlClient.SqlCommand("SELECT ISNULL(MAX(numdoc), 0) FROM cotContrato WHERE coddoc = @coddoc", cn)
            cmd.Parameters.AddWithValue("@coddoc", coddoc)
            cn.Open()
            numdoc = CLng(cmd.ExecuteScalar())
            Return True
        End Using
    End Function

    ''' <summary>Loads contract coddoc/numdoc with its lines; False when it does not exist.</summary>
    Public Function Leer() As Boolean
        Using cn As New SqlClient.SqlConnection(_strCon)
            Dim cmd As New SqlClient.SqlCommand("SELECT * FROM cotContrato WHERE coddoc = @coddoc AND numdoc = @numdoc", cn)
            cmd.Parameters.AddWithValue("@coddoc", coddoc)
            cmd.Parameters.AddWithValue("@numdoc", numdoc)
            cn.Open()
            Using dr = cmd.ExecuteReader()
                ' When nothing matches, every property keeps its earlier value. Leaving the Using
                ' blocks closes the reader and the connection.
                If Not dr.Read() Then Return False
                rut = dr("rut").ToString
                nomcte = dr("nomcte").ToString
                ' A NULL fecha keeps the previous value, and NULL validity or end dates fall back
                ' to that fecha.
                If Not IsDBNull(dr("fecha")) Then fecha = dr("fecha")
                fecha_validez = If(IsDBNull(dr("fecha_validez")), fecha, dr("fecha_validez"))
                fecha_termino = If(IsDBNull(dr("fecha_termino")), fecha, dr("fecha_termino"))
                indefinido = CInt(dr("indefinido")) : tipocontrato = CInt(dr("tipocontrato")) : tipoemision = CInt(dr("tipoemision"))
                dia = CInt(dr("dia")) : unineg = CInt(dr("unineg")) : codmon = CInt(dr("codmon"))
                grupo = dr("grupo").ToString : login = dr("login").ToString
                For m = 1 To 12
                    ' Column mes01..mes12 fills meses(1)..meses(12); only the value 1 gives True.
                    ' meses(0) is never used.
                    meses(m) = CInt(dr("mes" & m.ToString("00"))) = 1
                Next
            End Using
            ' The lines are read in linea order, the 1..n order Grabar writes them in.
            Dim lineas As New SqlClient.SqlCommand("SELECT codbus, nomart, cantidad, precio, afecto FROM cotContratoDetalle WHERE numdoc = @numdoc ORDER BY linea", cn)
            lineas.Parameters.AddWithValue("@numdoc", numdoc)
            ' Detalle is replaced by a new table, so a grid bound to the old one must be bound
            ' again to show the lines.
            Detalle = NuevoDetalle()
            ' Tabla reuses the connection that is already open, and Fill leaves an open connection
            ' open.
            For Each fila As DataRow In Tabla(lineas).Rows
                Detalle.Rows.Add(fila("codbus").ToString, fila("nomart").ToString, CDec(fila("cantidad")), CDec(fila("precio")), CInt(fila("afecto")))
            Next
            Return True
        End Using
    End Function

    ''' <summary>Saves the header and lines of coddoc/numdoc, replacing those saved under that number.</summary>
    Public Function Grabar() As Boolean
        Using cn As New SqlClient.SqlConnection(_strCon)
            cn.Open()
            ' Saving first deletes whatever is stored under this number, so an existing contract
            ' is replaced, not updated. Lines removed from Detalle are not written back.
            Borrar(cn)
            Dim cmd As New SqlClient.SqlCommand("INSERT INTO cotContrato (coddoc, numdoc, fecha, fecha_validez, fecha_termino, indefinido, rut, nomcte, " &
                "tipocontrato, tipoemision, dia, unineg, codmon, grupo, login, mes01, mes02, mes03, mes04, mes05, mes06, mes07, mes08, mes09, mes10, mes11, mes12) " &
                "VALUES (@coddoc, @numdoc, @fecha, @fecha_validez, @fecha_termino, @indefinido, @rut, @nomcte, @tipocontrato, @tipoemision, @dia, @unineg, " &
                "@codmon, @grupo, @login, @mes01, @mes02, @mes03, @mes04, @mes05, @mes06, @mes07, @mes08, @mes09, @mes10, @mes11, @mes12)", cn)
            With cmd.Parameters
                ' Val stops at the first character that is not part of a number, so rut
                ' "12345678-9" is stored as 12345678.
                .AddWithValue("@coddoc", CInt(Val(coddoc))) : .AddWithValue("@numdoc", numdoc) : .AddWithValue("@fecha", fecha.Date)
                .AddWithValue("@fecha_validez", fecha_validez.Date)
                ' CObj gives both branches the type Object, because DBNull and Date have no common
                ' type for If to use.
                .AddWithValue("@fecha_termino", If(indefinido = 1, CObj(DBNull.Value), fecha_termino.Date))
                .AddWithValue("@indefinido", indefinido) : .AddWithValue("@rut", CLng(Val(rut))) : .AddWithValue("@nomcte", nomcte)
                .AddWithValue("@tipocontrato", tipocontrato) : .AddWithValue("@tipoemision", tipoemision) : .AddWithValue("@dia", dia)
                .AddWithValue("@unineg", unineg) : .AddWithValue("@codmon", codmon) : .AddWithValue("@grupo", grupo) : .AddWithValue("@login", login)
                For m = 1 To 12
                    ' Each month goes to column mesNN as 1 when billed and 0 otherwise.
                    .AddWithValue("@mes" & m.ToString("00"), If(meses(m), 1, 0))
                Next
            End With
            cmd.ExecuteNonQuery()
            Dim linea = 0
            ' Deleted rows are skipped because reading their fields throws. The rest are numbered
            ' 1..n, closing any gaps.
            For Each fila As DataRow In Detalle.Rows
                If fila.RowState = DataRowState.Deleted Then Continue For
                linea += 1
                Dim det As New SqlClient.SqlCommand("INSERT INTO cotContratoDetalle (numdoc, linea, codbus, nomart, cantidad, precio, afecto) " &
                                                    "VALUES (@numdoc, @linea, @codbus, @nomart, @cantidad, @precio, @afecto)", cn)
                det.Parameters.AddWithValue("@numdoc", numdoc)
                det.Parameters.AddWithValue("@linea", linea)
                ' Each parameter is named after its column and takes the row's value as it is.
                For Each c In {"codbus", "nomart", "cantidad", "precio", "afecto"}
                    det.Parameters.AddWithValue("@" & c, fila(c))
                Next
                det.ExecuteNonQuery()
            Next
            ' Always True; a failed insert surfaces as an exception.
            Return True
        End Using
    End Function

    ''' <summary>Deletes contract coddoc/numdoc and its lines.</summary>
    Public Function Borrar() As Boolean
        Using cn As New SqlClient.SqlConnection(_strCon)
            cn.Open()
            ' Uses the same delete as Grabar, on a connection of its own.
            Borrar(cn)
            Return True
        End Using
    End Function

    Private Sub Borrar(ByVal cn As SqlClient.SqlConnection)
        ' The detail lines are deleted before the header.
        Dim cmd As New SqlClient.SqlCommand("DELETE FROM cotContratoDetalle WHERE numdoc = @numdoc", cn)
        cmd.Parameters.AddWithValue("@numdoc", numdoc)
        cmd.ExecuteNonQuery()
        ' The same command is reused, so @numdoc stays and only @coddoc is added for the header
        ' delete.
        cmd.CommandText = "DELETE FROM cotContrato WHERE coddoc = @coddoc AND numdoc = @numdoc"
        cmd.Parameters.AddWithValue("@coddoc", CInt(Val(coddoc)))
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>Records document coddocFactura/numinv as the one issued for this contract in mes/anio.</summary>
    Public Function MarcaFacturado(ByVal mes As Integer, ByVal anio As Integer, ByVal coddocFactura As Integer, ByVal tipodocumento As String,
                                   ByVal numinv As Long, ByVal fecdoc As Date, ByVal exento As Decimal, ByVal neto As Decimal,
                                   ByVal iva As Decimal, ByVal total As Decimal) As Boolean
        Using cn As New SqlClient.SqlConnection(_strCon)
            ' Adds one row per document issued for a month and year of the contract. True means
            ' exactly one row was inserted.
            Dim cmd As New SqlClient.SqlCommand("INSERT INTO cotContratoFacturas (numdoc, mes, anio, coddoc, tipodocumento, numinv, fecdoc, exento, neto, iva, total) " &
                                                "VALUES (@numdoc, @mes, @anio, @coddoc, @tipodocumento, @numinv, @fecdoc, @exento, @neto, @iva, @total)", cn)
            With cmd.Parameters
                .AddWithValue("@numdoc", numdoc) : .AddWithValue("@mes", mes) : .AddWithValue("@anio", anio)
                .AddWithValue("@coddoc", coddocFactura) : .AddWithValue("@tipodocumento", tipodocumento) : .AddWithValue("@numinv", numinv)
                .AddWithValue("@fecdoc", fecdoc.Date) : .AddWithValue("@exento", exento) : .AddWithValue("@neto", neto)
                .AddWithValue("@iva", iva) : .AddWithValue("@total", total)
            End With
            cn.Open()
            Return cmd.ExecuteNonQuery() = 1
        End Using
    End Function

    ''' <summary>
    ''' Fill uses the command's connection and leaves it in the state it found, open or closed.
    ''' </summary>
    Private Shared Function Tabla(ByVal cmd As SqlClient.SqlCommand) As DataTable
        Dim dt As New DataTable
        Call New SqlClient.SqlDataAdapter(cmd).Fill(dt)
        Return dt
    End Function

End Class
