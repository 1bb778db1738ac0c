''' <summary>
''' Loads the quotation and order settings from table CotParametros, exposes them for editing, and
''' writes them back. Leer copies the first row's non-null columns into the private fields, the
''' properties read and change those fields, and Grabar writes every field back in a single UPDATE
''' built as text. The fields are the only state, and all three paths share it. Leer must run before
''' Grabar, otherwise Grabar writes Nothing, 0 or empty values over every column the caller did not
''' set. FechaSrv uses the same BD object to fetch the database server's current date.
''' </summary>
Public Class ClsParamCot
    ''' <summary>
    ''' Most numeric settings are kept as strings; Grabar passes mes through manoobra to NumeroSql,
    ''' so each must be empty, Nothing or text that Decimal.Parse accepts under the invariant
    ''' culture.
    ''' </summary>
    Private _mes, _año, _conventa, _coninven, _foliocotizacion As String
    Private _acero, _zincado, _galvanizado, _manoobra, _modifica_fecha As String
    ''' <summary>
    ''' margen, maxdesclin and maxdescuento start at "0" because Grabar calls ToString on them
    ''' directly; if one of them is set to Nothing, Grabar throws NullReferenceException before any
    ''' SQL is sent.
    ''' </summary>
    Private _margen As String = "0", _maxdesclin As String = "0", _version As String
    Private _cambiaprecio As String, _maxdescuento As String = "0", _observacion, _ultactualizacion, _dias_val As String
    ''' <summary>
    ''' These are Integer while their properties are typed String, so a value assigned through the
    ''' property is converted implicitly and non-numeric text throws InvalidCastException.
    ''' </summary>
    Private _cot_obli, _mod_nven As Integer
    Private _nombre_iso_cot, _version_iso_cot, _emailfaltaexistencia, _emailfaltaexistenciaactivo As String

    Private _cambiafechaemisionped As String
    Private _cambiacorrelativoped As String
    Private _stocknp As String
    Private _diasEntrega As Integer
    Private _conceptoFecha As Integer
    Private _chkactivo, _destinodefecto As Integer
    ''' <summary>
    ''' Created once in the constructor from the connection string and used by FechaSrv, Leer and
    ''' Grabar.
    ''' </summary>
    Private _bd As BD
    ''' <summary>
    ''' True after Leer finds a row or after Grabar runs, False after Leer finds the table empty.
    ''' </summary>
    Private _isondatabase As Boolean
    Private _largoglosacot, _lineasglosacot, _lineasglosadetallecot, _largoglosadetallecot As String
    Private _largodescripcioncot As String

    Private _largoglosaped, _lineasglosaped, _lineasglosadetalleped, _largoglosadetalleped As String
    Private _largodescripcionped As String
    ''' <summary>
    ''' Stored as String even though its property is Integer; Grabar inserts this text into the
    ''' statement unchanged.
    ''' </summary>
    Private _canaltNotaPedido As String
    Private _serieslotes As Integer


    ''' <summary>
    ''' Only builds the BD object; no query runs until FechaSrv, Leer or Grabar is called.
    ''' </summary>
    Sub New(ByVal strCon As String)
        _bd = New BD(strCon)
    End Sub

    Public Property serieslotes As Integer
        Get
            Return _serieslotes
        End Get
        Set(ByVal value As Integer)
            _serieslotes = value
        End Set
    End Property
    ''' <summary>
    ''' The getter returns the Integer field as text, e.g. 1 becomes "1"; the setter needs text that
    ''' converts to an Integer.
    ''' </summary>
    Public Property mod_nven As String
        Get
            Return _mod_nven
        End Get
        Set(ByVal value As String)
            _mod_nven = value
        End Set
    End Property

    ''' <summary>
    ''' Same Integer-to-String conversion as mod_nven, in both directions.
    ''' </summary>
    Public Property cot_obli As String
        Get
            Return _cot_obli
        End Get
        Set(ByVal value As String)
            _cot_obli = value
        End Set
    End Property
    Public Property año As String
        Get
            Return _año
        End Get
        Set(ByVal value As String)
            _año = value
        End Set
    End Property
    Public Property mes As String
        Get
            Return _mes
        End Get
        Set(ByVal value As String)
            _mes = value
        End Set
    End Property
    Public Property coninven As String
        Get
            Return _coninven
        End Get
        Set(ByVal value As String)
            _coninven = value
        End Set
    End Property
    Public Property conventa As String
        Get
            Return _conventa
        End Get
        Set(ByVal value As String)
            _conventa = value
        End Set
    End Property
    Public Property foliocotizacion As String
        Get
            Return _foliocotizacion
        End Get
        Set(ByVal value As String)
            _foliocotizacion = value
        End Set
    End Property
    Public Property acero As String
        Get
            Return _acero
        End Get
        Set(ByVal value As String)
            _acero = value
        End Set
    End Property
    Public Property zincado As String
        Get
            Return _zincado
        End Get
        Set(ByVal value As String)
            _zincado = value
        End Set
    End Property
    Public Property galvanizado As String
        Get
            Return _galvanizado
        End Get
        Set(ByVal value As String)
            _galvanizado = value
        End Set
    End Property
    Public Property modifica_fecha As String
        Get
            Return _modifica_fecha
        End Get
        Set(ByVal value As String)
            _modifica_fecha = value
        End Set
    End Property
    Public Property manoobra As String
        Get
            Return _manoobra
        End Get
        Set(ByVal value As String)
            _manoobra = value
        End Set
    End Property
    ''' <summary>
    ''' Grabar replaces a comma with a point before parsing, so "12,5" here is written to the table
    ''' as 12.5.
    ''' </summary>
    Public Property margen As String
        Get
            Return _margen
        End Get
        Set(ByVal value As String)
            _margen = value
        End Set
    End Property
    Public Property maxdesclin As String
        Get
            Return _maxdesclin
        End Get
        Set(ByVal value As String)
            _maxdesclin = value
        End Set
    End Property
    Public Property version As String
        Get
            Return _version
        End Get
        Set(ByVal value As String)
            _version = value
        End Set
    End Property
    Public Property cambiaprecio As String
        Get
            Return _cambiaprecio
        End Get
        Set(ByVal value As String)
            _cambiaprecio = value
        End Set
    End Property
    Public Property maxdescuento As String
        Get
            Return _maxdescuento
        End Get
        Set(ByVal value As String)
            _maxdescuento = value
        End Set
    End Property
    Public Property UltActualizacion As String
        Get
            Return _ultactualizacion
        End Get
        Set(ByVal value As String)
            _ultactualizacion = value
        End Set
    End Property
    Public Property Observacion As String
        Get
            Return _observacion
        End Get
        Set(ByVal value As String)
            _observacion = value
        End Set
    End Property
    Public Property dias_val As String
        Get
            Return _dias_val
        End Get
        Set(ByVal value As String)
            _dias_val = value
        End Set
    End Property
    Public Property version_iso_cot As String
        Get
            Return _version_iso_cot
        End Get
        Set(ByVal value As String)
            _version_iso_cot = value
        End Set
    End Property
    Public Property nombre_iso_cot As String
        Get
            Return _nombre_iso_cot
        End Get
        Set(ByVal value As String)
            _nombre_iso_cot = value
        End Set
    End Property

    Public Property emailfaltaexistencia As String
        Get
            Return _emailfaltaexistencia
        End Get
        Set(ByVal value As String)
            _emailfaltaexistencia = value
        End Set
    End Property

    Public Property emailfaltaexistenciaactivo As String
        Get
            Return _emailfaltaexistenciaactivo
        End Get
        Set(ByVal value As String)
            _emailfaltaexistenciaactivo = value
        End Set
    End Property

    Public Property cambiafechaemisionped As String
        Get
            Return _cambiafechaemisionped
        End Get
        Set(ByVal value As String)
            _cambiafechaemisionped = value
        End Set
    End Property

    Public Property cambiacorrelativoped As String
        Get
            Return _cambiacorrelativoped
        End Get
        Set(ByVal value As String)
            _cambiacorrelativoped = value
        End Set
    End Property

    Public Property largoglosacot As String
        Get
            Return _largoglosacot
        End Get
        Set(ByVal value As String)
            _largoglosacot = value
        End Set
    End Property

    Public Property lineasglosacot As String
        Get
            Return _lineasglosacot
        End Get
        Set(ByVal value As String)
            _lineasglosacot = value
        End Set
    End Property
    Public Property lineasglosadetallecot As String
        Get
            Return _lineasglosadetallecot
        End Get
        Set(ByVal value As String)
            _lineasglosadetallecot = value
        End Set
    End Property
    Public Property largoglosadetallecot As String
        Get
            Return _largoglosadetallecot
        End Get
        Set(ByVal value As String)
            _largoglosadetallecot = value
        End Set
    End Property
    Public Property largodescripcioncot As String
        Get
            Return _largodescripcioncot
        End Get
        Set(ByVal value As String)
            _largodescripcioncot = value
        End Set
    End Property


    Public Property largoglosaped As String
        Get
            Return _largoglosaped
        End Get
        Set(ByVal value As String)
            _largoglosaped = value
        End Set
    End Property

    Public Property lineasglosaped As String
        Get
            Return _lineasglosaped
        End Get
        Set(ByVal value As String)
            _lineasglosaped = value
        End Set
    End Property
    Public Property lineasglosadetalleped As String
        Get
            Return _lineasglosadetalleped
        End Get
        Set(ByVal value As String)
            _lineasglosadetalleped = value
        End Set
    End Property
    Public Property largoglosadetalleped As String
        Get
            Return _largoglosadetalleped
        End Get
        Set(ByVal value As String)
            _largoglosadetalleped = value
        End Set
    End Property
    Public Property largodescripcionped As String
        Get
            Return _largodescripcionped
        End Get
        Set(ByVal value As String)
            _largodescripcionped = value
        End Set
    End Property


    Public Property stocknp As String
        Get
            Return _stocknp
        End Get
        Set(ByVal value As String)
            _stocknp = value
        End Set
    End Property

    Public Property diasEntrega As Integer
        Get
            Return _diasEntrega
        End Get
        Set(ByVal value As Integer)
            _diasEntrega = value
        End Set
    End Property

    Public Property conceptoFecha As Integer
        Get
            Return _conceptoFecha
        End Get
        Set(ByVal value As Integer)
            _conceptoFecha = value
        End Set
    End Property

    Public Property chkactivo As Integer
        Get
            Return _chkactivo
        End Get
        Set(ByVal value As Integer)
            _chkactivo = value
        End Set
    End Property

    Public Property destinodefecto As Integer
        Get
            Return _destinodefecto
        End Get
        Set(ByVal value As Integer)
            _destinodefecto = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by a String field: the getter converts the text to Integer, and a field that is still
    ''' Nothing reads as 0; the setter stores the number's text, e.g. 3 becomes "3".
    ''' </summary>
    Public Property canaltNotaPedido As Integer
        Get
            Return _canaltNotaPedido
        End Get
        Set(ByVal value As Integer)
            _canaltNotaPedido = value
        End Set
    End Property


    ''' <summary>
    ''' Returns the server's date as text in CONVERT style 105, which is day-month-year with dashes
    ''' and a four-digit year. It closes the reader but, unlike Leer, does not call CerrarBD.
    ''' </summary>
    Public Function FechaSrv() As String
        ' This is the fallback used when no row or a NULL comes back. It is the local machine's
        ' short date in the current culture, so its format can differ from style 105.
        Dim vlfecha As String = Now.ToShortDateString
        Dim sql As String = " SELECT     CONVERT(nvarchar, GETDATE(), 105) AS fechaserver"
        Dim reader As SqlClient.SqlDataReader
        reader = _bd.obtenerDatos(sql, 180)
        If reader.Read Then
            ' The column is nvarchar, so the value is assigned as text without further formatting.
            If Not IsDBNull(reader("fechaserver")) Then vlfecha = reader("fechaserver")
        End If
        reader.Close()
        Return vlfecha
    End Function

    ''' <summary>
    ''' Reads only the first row of CotParametros and returns True if one exists, False if the table
    ''' is empty. A column holding NULL leaves its field unchanged, so the field keeps its default
    ''' or whatever an earlier Leer or a property setter put there.
    ''' </summary>
    Public Function Leer() As Boolean
        Dim sql As String = " SELECT * FROM CotParametros "
        Dim reader As SqlClient.SqlDataReader
        reader = _bd.obtenerDatos(sql, 180)
        If reader.Read Then
            ' Every column named below must be present in SELECT *, because reader(name) throws
            ' IndexOutOfRangeException for a missing one. Values assigned to String fields are
            ' converted with the current culture.
            If Not IsDBNull(reader("año")) Then _año = reader("año")
            If Not IsDBNull(reader("mes")) Then _mes = reader("mes")
            If Not IsDBNull(reader("coninven")) Then _coninven = reader("coninven")
            If Not IsDBNull(reader("conventa")) Then _conventa = reader("conventa")
            If Not IsDBNull(reader("acero")) Then _acero = reader("acero")
            If Not IsDBNull(reader("zincado")) Then _zincado = reader("zincado")
            If Not IsDBNull(reader("galvanizado")) Then _galvanizado = reader("galvanizado")
            If Not IsDBNull(reader("manoobra")) Then _manoobra = reader("manoobra")
            If Not IsDBNull(reader("margen")) Then _margen = reader("margen")
            If Not IsDBNull(reader("maxdesclin")) Then _maxdesclin = reader("maxdesclin")
            If Not IsDBNull(reader("version")) Then _version = reader("version")
            If Not IsDBNull(reader("cambiaprecio")) Then _cambiaprecio = reader("cambiaprecio")
            If Not IsDBNull(reader("maxdescuento")) Then _maxdescuento = reader("maxdescuento")
            ' The column is named coment but fills _observacion; Grabar writes _observacion back
            ' to coment.
            If Not IsDBNull(reader("coment")) Then _observacion = reader("coment")
            If Not IsDBNull(reader("ultactualizacion")) Then _ultactualizacion = reader("ultactualizacion")
            If Not IsDBNull(reader("dias_val")) Then _dias_val = reader("dias_val")
            If Not IsDBNull(reader("cot_obli")) Then _cot_obli = reader("cot_obli")
            If Not IsDBNull(reader("mod_nven")) Then _mod_nven = reader("mod_nven")
            If Not IsDBNull(reader("nombre_iso_cot")) Then _nombre_iso_cot = reader("nombre_iso_cot")
            If Not IsDBNull(reader("version_iso_cot")) Then _version_iso_cot = reader("version_iso_cot")
            If Not IsDBNull(reader("emailfaltaexistencia")) Then _emailfaltaexistencia = reader("emailfaltaexistencia")
            If Not IsDBNull(reader("emailfaltaexistenciaactivo")) Then _emailfaltaexistenciaactivo = reader("emailfaltaexistenciaactivo")
            ' These columns land in Integer fields, so their values are converted to Integer on
            ' assignment.
            If Not IsDBNull(reader("diasEntrega")) Then _diasEntrega = reader("diasEntrega")
            If Not IsDBNull(reader("chkActivo")) Then _chkactivo = reader("chkActivo")
            If Not IsDBNull(reader("conceptoFecha")) Then _conceptoFecha = reader("conceptoFecha")
            If Not IsDBNull(reader("destinodefecto")) Then _destinodefecto = reader("destinodefecto")

            ' IIf evaluates both arguments before choosing, so the column is read either way. A
            ' NULL yields 0, which the String field stores as "0", so unlike the lines above these
            ' three fields are always overwritten when a row is found.
            _cambiafechaemisionped = IIf(Not IsDBNull(reader("cambiafechaemisionped")), reader("cambiafechaemisionped"), 0)
            _cambiacorrelativoped = IIf(Not IsDBNull(reader("cambiacorrelativoped")), reader("cambiacorrelativoped"), 0)
            _stocknp = IIf(Not IsDBNull(reader("stocknp")), reader("stocknp"), 0)

            If Not IsDBNull(reader("largodescripcioncot")) Then _largodescripcioncot = reader("largodescripcioncot")
            If Not IsDBNull(reader("largoglosacot")) Then _largoglosacot = reader("largoglosacot")
            If Not IsDBNull(reader("lineasglosacot")) Then _lineasglosacot = reader("lineasglosacot")
            ' The database columns end in detcot and detped while the fields say detalle; Grabar
            ' uses the same mapping in the opposite direction.
            If Not IsDBNull(reader("largoglosadetcot")) Then _largoglosadetallecot = reader("largoglosadetcot")
            If Not IsDBNull(reader("lineasglosadetcot")) Then _lineasglosadetallecot = reader("lineasglosadetcot")

            If Not IsDBNull(reader("largodescripcionped")) Then _largodescripcionped = reader("largodescripcionped")
            If Not IsDBNull(reader("largoglosaped")) Then _largoglosaped = reader("largoglosaped")
            If Not IsDBNull(reader("lineasglosaped")) Then _lineasglosaped = reader("lineasglosaped")
            If Not IsDBNull(reader("largoglosadetped")) Then _largoglosadetalleped = reader("largoglosadetped")
            If Not IsDBNull(reader("lineasglosadetped")) Then _lineasglosadetalleped = reader("lineasglosadetped")
            If Not IsDBNull(reader("canaltNotaPedido")) Then _canaltNotaPedido = reader("canaltNotaPedido")
            ' The column series_lotes maps to _serieslotes, which Grabar writes back under the
            ' same column name.
            If Not IsDBNull(reader("series_lotes")) Then _serieslotes = reader("series_lotes")
            _isondatabase = True

            Leer = True
        Else
            _isondatabase = False
            Leer = False
        End If
        reader.Close()
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Builds one UPDATE with no WHERE clause, so every row of CotParametros receives the same
    ''' values, and Leer, which reads only the first row, sees them on its next call. Values go in
    ''' as literals: numeric settings through NumeroSql, text settings in single quotes with
    ''' embedded quotes doubled, and Integer fields as their digits. Returns True whenever
    ''' EjecutarSQL returns without throwing, regardless of how many rows changed.
    ''' </summary>
    Public Function Grabar() As Boolean
        Dim sql As String = " UPDATE CotParametros "
        ' mes through manoobra are parsed without a comma-to-point replacement, so a value such as
        ' "3,5" makes NumeroSql throw FormatException and no UPDATE is sent.
        sql = sql & " SET   mes = " & NumeroSql(_mes)
        sql = sql & "       ,año = " & NumeroSql(_año)
        sql = sql & "       ,coninven = " & NumeroSql(_coninven)
        sql = sql & "       ,conventa = " & NumeroSql(_conventa)
        sql = sql & "       ,acero = " & NumeroSql(_acero)
        sql = sql & "       ,zincado = " & NumeroSql(_zincado)
        sql = sql & "       ,galvanizado = " & NumeroSql(_galvanizado)
        sql = sql & "       ,manoobra = " & NumeroSql(_manoobra)
        ' Worked case: a margen of "12,5" becomes "12.5", NumeroSql parses it as 12.5, and the
        ' statement gets margen = 12.5; "12.5" passes through unchanged.
        sql = sql & "       ,margen = " & NumeroSql(_margen.ToString.Replace(",", "."))
        sql = sql & "       ,maxdesclin = " & NumeroSql(_maxdesclin.ToString.Replace(",", "."))
        ' cambiaprecio has no default, unlike margen, maxdesclin and maxdescuento; when it is
        ' Nothing, Replace returns Nothing and NumeroSql writes 0.
        sql = sql & "       ,cambiaprecio = " & NumeroSql(Replace(_cambiaprecio, ",", "."))
        sql = sql & "       ,maxdescuento = " & NumeroSql(_maxdescuento.ToString.Replace(",", "."))
        ' observacion, ultactualizacion and dias_val are written as empty strings when Nothing.
        ' Doubling single quotes keeps a value like O'Brien inside the
        ' string literal.
        sql = sql & "       ,coment= '" & Replace(_observacion, "'", "''") & "'"
        sql = sql & "       ,ultactualizacion = '" & Replace(_ultactualizacion, "'", "''") & "'"
        sql = sql & "       ,dias_val = '" & Replace(_dias_val, "'", "''") & "'"
        ' Putting 0 in front of the Integer's text keeps the literal numeric: 1 gives 01, which
        ' the server reads as 1, and -1 gives 0-1, which evaluates to -1.
        sql = sql & "       ,cot_obli = 0" & _cot_obli.ToString
        sql = sql & "       ,mod_nven = 0" & _mod_nven.ToString
        sql = sql & "       ,nombre_iso_cot = '" & Replace(_nombre_iso_cot, "'", "''") & "'"
        sql = sql & "       ,version_iso_cot = '" & Replace(_version_iso_cot, "'", "''") & "'"
        sql = sql & "       ,emailfaltaexistencia = '" & Replace(_emailfaltaexistencia, "'", "''") & "'"
        sql = sql & "       ,emailfaltaexistenciaactivo = '" & Replace(_emailfaltaexistenciaactivo, "'", "''") & "'"
        ' These are quoted as text, so the "0" Leer stores for a NULL column is written back as
        ' '0'.
        sql = sql & "       ,cambiafechaemisionped = '" & Replace(_cambiafechaemisionped, "'", "''") & "'"
        sql = sql & "       ,cambiacorrelativoped = '" & Replace(_cambiacorrelativoped, "'", "''") & "'"
        ' The length and line-count settings also go in as quoted text; a field Leer never filled
        ' is written as '' rather than NULL.
        sql = sql & "       ,largodescripcioncot ='" & Replace(_largodescripcioncot, "'", "''") & "'"
        sql = sql & "       ,largoglosacot ='" & Replace(_largoglosacot, "'", "''") & "'"
        sql = sql & "       ,lineasglosacot ='" & Replace(_lineasglosacot, "'", "''") & "'"
        sql = sql & "       ,largoglosadetcot ='" & Replace(_largoglosadetallecot, "'", "''") & "'"
        sql = sql & "       ,lineasglosadetcot ='" & Replace(_lineasglosadetallecot, "'", "''") & "'"

        ' The SET list names each column, so the order of the order-form settings here does not
        ' have to match the quotation block above.
        sql = sql & "       ,largodescripcionped ='" & Replace(_largodescripcionped, "'", "''") & "'"
        sql = sql & "       ,largoglosaped ='" & Replace(_largoglosaped, "'", "''") & "'"
        sql = sql & "       ,largoglosadetped ='" & Replace(_largoglosadetalleped, "'", "''") & "'"
        sql = sql & "       ,lineasglosaped ='" & Replace(_lineasglosaped, "'", "''") & "'"
        sql = sql & "       ,lineasglosadetped ='" & Replace(_lineasglosadetalleped, "'", "''") & "'"

        ' Integer fields are concatenated directly; & turns them into plain digits with an
        ' optional minus sign, so they need neither quotes nor NumeroSql.
        sql = sql & "       ,diasEntrega = " & _diasEntrega
        sql = sql & "       ,chkActivo = " & _chkactivo
        sql = sql & "       ,destinodefecto = " & _destinodefecto
        sql = sql & "       ,conceptoFecha = " & _conceptoFecha
        ' The String field is inserted as it is, without quotes or NumeroSql, so it must already
        ' hold digits for the statement to be valid.
        sql = sql & "       ,canaltNotaPedido = " & _canaltNotaPedido
        sql = sql & "       ,series_lotes = " & _serieslotes
        sql = sql & "       ,stocknp = '" & Replace(_stocknp, "'", "''") & "'"
        ' The statement runs only after every value above has been converted, so a parse failure
        ' leaves the table untouched.
        _bd.EjecutarSQL(sql, False, True)
        ' Marks the settings as stored, matching the state Leer reports after it finds a row.
        _isondatabase = True
        Return True
    End Function

    ''' <summary>
    ''' Turns a numeric setting into a SQL literal. Empty, whitespace or Nothing gives "0"; any
    ''' other text is parsed with invariant rules, which allow a sign, a point as the decimal
    ''' separator, an exponent and surrounding spaces, and is then printed back with a point.
    ''' </summary>
    Private Shared Function NumeroSql(ByVal valor As String) As String
        If String.IsNullOrWhiteSpace(valor) Then Return "0"
        ' Decimal keeps the scale of its input, so " 2.50 " returns "2.50" and "-0.25" returns
        ' "-0.25". Commas, letters or thousands separators throw FormatException, so only digits,
        ' a sign and a point reach the statement.
        Return Decimal.Parse(valor, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture).ToString(Globalization.CultureInfo.InvariantCulture)
    End Function
End Class
