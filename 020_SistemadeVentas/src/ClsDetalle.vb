Imports System.Data.SqlClient
Public Class ClsDetalle
    ''' <summary>
    ''' Almost every line value, numeric ones included, is held as text. The read methods fill these
    ''' fields from VenDetalle columns through implicit conversion. Grabar_Detalle concatenates them
    ''' back into the stored-procedure call, so whatever text they hold ends up verbatim in the SQL
    ''' unless it passes through SqlTexto.
    ''' </summary>
    Private _numinv As String
    Private _numlin As String
    Private _codfam As String
    Private _codsub As String
    Private _codart As String
    Private _nomart As String
    Private _codbus As String
    Private _coduni As String
    Private _codloc As String
    Private _cantidad As String
    Private _salcan As String
    Private _saltot As String
    Private _unialt As String
    Private _canalt As String
    Private _preuni As String
    Private _pretot As String
    Private _preuniadi As String
    Private _pretotadi As String
    Private _boddes As String
    Private _glolin As String
    Private _codbod As String
    Private _costo As String
    Private _docref As String
    Private _fecent As String
    Private _fecdoc As String
    Private _numlinorden As String
    Private _Operatoria As String
    Private _Grudoc As String
    Private _tipo_anu As String
    Private _descuento, _porcdescuento As String
    Private _adicional, _porcadicional As String
    Private _codcen As String
    Private _codana As String
    Private _tip_adicional As String
    Private _np As String
    ''' <summary>
    ''' Database helper built from the connection string in the constructor. Every query and command
    ''' in the class goes through its obtenerDatos or EjecutarSQL, and several methods call CerrarBD
    ''' on it afterwards.
    ''' </summary>
    Private _bd As BD
    ''' <summary>
    ''' Set to True when a lookup finds a row or Grabar_Detalle succeeds. Set to False when a lookup
    ''' misses, and after Borrar_Detalle or Anular_Detalle whatever their result.
    ''' </summary>
    Private _isondatabase As Boolean

    Private _preunibruto As String
    Private _saldoGral As String
    Private _stockGral As String
    ''' <summary>
    ''' The only DateTime among the costing values. The constructor sets it to 1900-01-01, so
    ''' Grabar_Detalle always has a date to format even when no cost date was assigned.
    ''' </summary>
    Private _fechacosto As DateTime
    Private _costoBodega As String
    Private _stockBodega As String
    Private _idlinea As String
    ''' <summary>
    ''' Sent as a bare number to the save and delete procedures and copied to the offline record;
    ''' the constructor starts it at 0.
    ''' </summary>
    Private _saltarstock As Integer

    Private _imp_base As String
    Private _imp_variable As String

    Private _listaprecio As String
    Private _preciovar As String
    Private _descuentoglobal As String
    Private _descuentolinealneto As String

    Private _tipoexento As Integer
    ''' <summary>
    ''' Stored as Integer although the promocion property exposes String. Assigning text that is not
    ''' numeric through the property raises InvalidCastException, and reading it returns the number
    ''' as text.
    ''' </summary>
    Private _promocion As Integer
    Private _pos_item As String

    ''' <summary>
    ''' Public list of DetalleOffline snapshots. Each successful JsonOfflineDetalle call appends a
    ''' new object built from the current fields, so a caller can fill the fields, call it, refill
    ''' them and call again to gather several lines.
    ''' </summary>
    Public _listaDetalles As New List(Of DetalleOffline)
    ''' <summary>
    ''' Sets defaults that the save path concatenates without its own numeric guard. imp_base and
    ''' imp_variable become "0" through implicit conversion, so they are valid SQL numbers if never
    ''' assigned. idlinea becomes empty text, which SqlTexto quotes as ''.
    ''' </summary>
    Sub New(strCon As String)
        _bd = New BD(strCon)
        costoBodega = 0
        idlinea = ""
        saltarstock = 0
        imp_base = 0
        imp_variable = imp_base
        ' The string literal converts implicitly to a DateTime of 1 January 1900 at midnight.
        fechacosto = "1900-01-01"
    End Sub

    Public Property idlinea() As String
        Get
            Return _idlinea
        End Get
        Set(ByVal Value As String)
            _idlinea = Value
        End Set
    End Property
    ''' <summary>
    ''' Document number, appended unquoted into every VenDetalle filter and stored-procedure call,
    ''' so it must hold numeric text. Leer_Detalle and Leer_DetalleLinea skip their query entirely
    ''' when it is empty.
    ''' </summary>
    Public Property numinv() As String
        Get
            Return _numinv
        End Get
        Set(ByVal Value As String)
            _numinv = Value
        End Set
    End Property
    ''' <summary>
    ''' Appended unquoted as the first argument of the save, delete and annul procedures and as a
    ''' grudoc filter, so it must be numeric text.
    ''' </summary>
    Public Property Grudoc() As String
        Get
            Return _Grudoc
        End Get
        Set(ByVal Value As String)
            _Grudoc = Value
        End Set
    End Property
    Public Property fecdoc() As String
        Get
            Return _fecdoc
        End Get
        Set(ByVal Value As String)
            _fecdoc = Value
        End Set
    End Property

    ''' <summary>
    ''' Selects the procedure variant. In Grabar_Detalle "=" picks _N, "+" picks _A and anything
    ''' else picks _R. In Borrar_Detalle "=" picks _N, "+" picks _R and anything else picks _A.
    ''' </summary>
    Public Property Operatoria() As String
        Get
            Return _Operatoria
        End Get
        Set(ByVal Value As String)
            _Operatoria = Value
        End Set
    End Property
    Public Property numlin() As String
        Get
            Return _numlin
        End Get
        Set(ByVal Value As String)
            _numlin = Value
        End Set
    End Property
    ''' <summary>
    ''' Line number used as the numlin filter in Leer_Articulo_Orden and Leer_DetalleLinea.
    ''' Grabar_Detalle sends it through CInt, so it must be numeric when saving.
    ''' </summary>
    Public Property numlinorden() As String
        Get
            Return _numlinorden
        End Get
        Set(ByVal Value As String)
            _numlinorden = Value
        End Set
    End Property
    Public Property codfam() As String
        Get
            Return _codfam
        End Get
        Set(ByVal Value As String)
            _codfam = Value
        End Set
    End Property
    Public Property codsub() As String
        Get
            Return _codsub
        End Get
        Set(ByVal Value As String)
            _codsub = Value
        End Set
    End Property
    Public Property codart() As String
        Get
            Return _codart
        End Get
        Set(ByVal Value As String)
            _codart = Value
        End Set
    End Property
    Public Property nomart() As String
        Get
            Return _nomart
        End Get
        Set(ByVal Value As String)
            _nomart = Value
        End Set
    End Property
    ''' <summary>
    ''' Search code of the article. Every query passes it through SqlTexto, so it may contain
    ''' apostrophes.
    ''' </summary>
    Public Property codbus() As String
        Get
            Return _codbus
        End Get
        Set(ByVal Value As String)
            _codbus = Value
        End Set
    End Property
    Public Property fecent() As String
        Get
            Return _fecent
        End Get
        Set(ByVal Value As String)
            _fecent = Value
        End Set
    End Property
    Public Property coduni() As String
        Get
            Return _coduni
        End Get
        Set(ByVal Value As String)
            _coduni = Value
        End Set
    End Property
    Public Property cantidad() As String
        Get
            Return _cantidad
        End Get
        Set(ByVal Value As String)
            _cantidad = Value
        End Set
    End Property
    Public Property salcan() As String
        Get
            Return _salcan
        End Get
        Set(ByVal Value As String)
            _salcan = Value
        End Set
    End Property
    Public Property saltot() As String
        Get
            Return _saltot
        End Get
        Set(ByVal Value As String)
            _saltot = Value
        End Set
    End Property
    Public Property unialt() As String
        Get
            Return _unialt
        End Get
        Set(ByVal Value As String)
            _unialt = Value
        End Set
    End Property
    Public Property canalt() As String
        Get
            Return _canalt
        End Get
        Set(ByVal Value As String)
            _canalt = Value
        End Set
    End Property
    Public Property codbod() As String
        Get
            Return _codbod
        End Get
        Set(ByVal Value As String)
            _codbod = Value
        End Set
    End Property
    Public Property codloc() As String
        Get
            Return _codloc
        End Get
        Set(ByVal Value As String)
            _codloc = Value
        End Set
    End Property
    Public Property preuni() As String
        Get
            Return _preuni
        End Get
        Set(ByVal Value As String)
            _preuni = Value
        End Set
    End Property

    Public Property preuniadi() As String
        Get
            Return _preuniadi
        End Get
        Set(ByVal Value As String)
            _preuniadi = Value
        End Set
    End Property

    Public Property costo() As String
        Get
            Return _costo
        End Get
        Set(ByVal Value As String)
            _costo = Value
        End Set
    End Property

    Public Property pretot() As String
        Get
            Return _pretot
        End Get
        Set(ByVal Value As String)
            _pretot = Value
        End Set
    End Property

    Public Property pretotadi() As String
        Get
            Return _pretotadi
        End Get
        Set(ByVal Value As String)
            _pretotadi = Value
        End Set
    End Property

    Public Property boddes() As String
        Get
            Return _boddes
        End Get
        Set(ByVal Value As String)
            _boddes = Value
        End Set
    End Property
    Public Property glolin() As String
        Get
            Return _glolin
        End Get
        Set(ByVal Value As String)
            _glolin = Value
        End Set
    End Property
    ''' <summary>
    ''' Number of the referenced document. Busca_Articulo_Orden passes it to sp_invSaldo_Art_Orden,
    ''' and Leer_Articulo_Orden matches it against numinv of rows with coddoc 6. In both places it
    ''' is appended unquoted.
    ''' </summary>
    Public Property docref() As String
        Get
            Return _docref
        End Get
        Set(ByVal Value As String)
            _docref = Value
        End Set
    End Property
    Public Property tipo_anu() As String
        Get
            Return _tipo_anu
        End Get
        Set(ByVal Value As String)
            _tipo_anu = Value
        End Set
    End Property
    Public Property descuento() As String
        Get
            Return _descuento
        End Get
        Set(ByVal Value As String)
            _descuento = Value
        End Set
    End Property

    Public Property porcdescuento() As String
        Get
            Return _porcdescuento
        End Get
        Set(ByVal Value As String)
            _porcdescuento = Value
        End Set
    End Property

    ''' <summary>
    ''' Grabar_Detalle runs this through CDbl, so it must convert to a number. A zero value gets the
    ''' leading 0 prefix; any other value is sent exactly as typed.
    ''' </summary>
    Public Property adicional() As String
        Get
            Return _adicional
        End Get
        Set(ByVal Value As String)
            _adicional = Value
        End Set
    End Property
    Public Property porcadicional() As String
        Get
            Return _porcadicional
        End Get
        Set(ByVal Value As String)
            _porcadicional = Value
        End Set
    End Property

    Public Property codcen() As String
        Get
            Return _codcen
        End Get
        Set(ByVal Value As String)
            _codcen = Value
        End Set
    End Property
    Public Property codana() As String
        Get
            Return _codana
        End Get
        Set(ByVal Value As String)
            _codana = Value
        End Set
    End Property
    Public Property tip_adicional() As String
        Get
            Return _tip_adicional
        End Get
        Set(ByVal Value As String)
            _tip_adicional = Value
        End Set
    End Property

    Public Property preunibruto() As String
        Get
            Return _preunibruto
        End Get
        Set(ByVal Value As String)
            _preunibruto = Value
        End Set
    End Property
    Public Property saldoGral() As String
        Get
            Return _saldoGral
        End Get
        Set(ByVal Value As String)
            _saldoGral = Value
        End Set
    End Property
    Public Property stockGral() As String
        Get
            Return _stockGral
        End Get
        Set(ByVal Value As String)
            _stockGral = Value
        End Set
    End Property
    Public Property np() As String
        Get
            Return _np
        End Get
        Set(ByVal Value As String)
            _np = Value
        End Set
    End Property
    Public Property fechacosto() As DateTime
        Get
            Return _fechacosto
        End Get
        Set(ByVal Value As DateTime)
            _fechacosto = Value
        End Set
    End Property

    Public Property costoBodega() As String
        Get
            Return _costoBodega
        End Get
        Set(ByVal Value As String)
            _costoBodega = Value
        End Set
    End Property
    Public Property stockBodega() As String
        Get
            Return _stockBodega
        End Get
        Set(ByVal Value As String)
            _stockBodega = Value
        End Set
    End Property

    Public Property saltarstock() As Integer
        Get
            Return _saltarstock
        End Get
        Set(ByVal Value As Integer)
            _saltarstock = Value
        End Set
    End Property
    ''' <summary>
    ''' Appended bare by Grabar_Detalle, with no IsNumeric guard of its own. It relies on the
    ''' constructor default of "0" or on a numeric assignment, and imp_variable follows the same
    ''' rule.
    ''' </summary>
    Public Property imp_base() As String
        Get
            Return _imp_base
        End Get
        Set(ByVal Value As String)
            _imp_base = Value
        End Set
    End Property
    Public Property imp_variable() As String
        Get
            Return _imp_variable
        End Get
        Set(ByVal Value As String)
            _imp_variable = Value
        End Set
    End Property
    Public Property listaprecio() As String
        Get
            Return _listaprecio
        End Get
        Set(ByVal Value As String)
            _listaprecio = Value
        End Set
    End Property
    Public Property preciovar() As String
        Get
            Return _preciovar
        End Get
        Set(ByVal Value As String)
            _preciovar = Value
        End Set
    End Property
    Public Property tipoexento() As Integer
        Get
            Return _tipoexento
        End Get
        Set(ByVal Value As Integer)
            _tipoexento = Value
        End Set
    End Property
    Public Property descuentolinealneto() As String
        Get
            Return _descuentolinealneto
        End Get
        Set(ByVal Value As String)
            _descuentolinealneto = Value
        End Set
    End Property
    Public Property descuentoglobal() As String
        Get
            Return _descuentoglobal
        End Get
        Set(ByVal Value As String)
            _descuentoglobal = Value
        End Set
    End Property

    Public Property promocion() As String
        Get
            Return _promocion
        End Get
        Set(ByVal value As String)
            _promocion = value
        End Set
    End Property

    Public Property pos_item() As String
        Get
            Return _pos_item
        End Get
        Set(ByVal Value As String)
            _pos_item = Value
        End Set
    End Property

    ''' <summary>
    ''' Turns a value into a quoted T-SQL string literal: Nothing becomes '' and each apostrophe is
    ''' doubled, so 10'x becomes '10''x'. Only values routed through here are quoted; the numeric
    ''' pieces of every statement are concatenated directly.
    ''' </summary>
    Private Shared Function SqlTexto(ByVal valor As String) As String
        Return "'" & If(valor, String.Empty).Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' Runs sp_invSaldo_Art_Orden with the referenced document and the search code. If a first
    ''' result row exists, its salcan is copied into salcan. Returns whether a row came back. It
    ''' closes the reader but, unlike Busca_Articulo_Bodega, does not call CerrarBD.
    ''' </summary>
    Function Busca_Articulo_Orden() As Boolean
        Dim sql As String = "exec sp_invSaldo_Art_Orden "
        sql &= _docref
        sql &= ", " & SqlTexto(_codbus)
        Dim lector As SqlDataReader
        lector = _bd.obtenerDatos(sql, 180)
        If lector.Read Then
            _salcan = lector("salcan")
            _isondatabase = True
            lector.Close()
            Return True
        Else
            _isondatabase = False
            lector.Close()
            Return False
        End If
    End Function
    ''' <summary>
    ''' Same pattern against sp_invSaldo_Art_Bodega, keyed by the warehouse in codbod instead of
    ''' docref. It fills saltot and closes both the reader and the BD connection on either branch.
    ''' </summary>
    Function Busca_Articulo_Bodega() As Boolean
        Dim sql As String = "exec sp_invSaldo_Art_Bodega "
        sql &= _codbod
        sql &= ", " & SqlTexto(_codbus)
        Dim lector As SqlDataReader
        lector = _bd.obtenerDatos(sql, 180)
        If lector.Read Then
            ' Reset before reading, so a NULL saltot yields "0" instead of keeping a balance from
            ' an earlier lookup.
            _saltot = 0
            If Not IsDBNull(lector("saltot")) Then
                _saltot = lector("saltot")
            End If
            _isondatabase = True
            lector.Close()
            _bd.CerrarBD()
            Return True
        Else
            _isondatabase = False
            lector.Close()
            _bd.CerrarBD()
            Return False
        End If
    End Function


    ''' <summary>
    ''' Loads one line of the referenced order. coddoc is fixed at 6, numinv is docref and numlin is
    ''' numlinorden. Each column overwrites its field only when it is not NULL, so NULL columns
    ''' leave whatever the object already held. Unlike the other readers, it picks up numlinorden
    ''' and skips nomart.
    ''' </summary>
    Function Leer_Articulo_Orden() As Boolean
        Dim sql As String
        sql = " SELECT * FROM venDetalle "
        sql &= " WHERE coddoc = 6"
        sql &= " AND   numinv = " & _docref
        sql &= " AND   codbus = " & SqlTexto(_codbus)
        sql &= " AND   numlin = " & _numlinorden
        Dim lector As SqlDataReader
        lector = _bd.obtenerDatos(sql, 180)
        If lector.Read Then
            If Not IsDBNull(lector("numlin")) Then
                _numlin = lector("numlin")
            End If
            If Not IsDBNull(lector("codfam")) Then
                _codfam = lector("codfam")
            End If
            If Not IsDBNull(lector("codsub")) Then
                _codsub = lector("codsub")
            End If
            If Not IsDBNull(lector("codart")) Then
                _codart = lector("codart")
            End If
            If Not IsDBNull(lector("codbus")) Then
                _codbus = lector("codbus")
            End If
            If Not IsDBNull(lector("fecent")) Then
                _fecent = lector("fecent")
            End If
            If Not IsDBNull(lector("coduni")) Then
                _coduni = lector("coduni")
            End If
            If Not IsDBNull(lector("cantidad")) Then
                _cantidad = lector("cantidad")
            End If
            If Not IsDBNull(lector("salcan")) Then
                _salcan = lector("salcan")
            End If
            If Not IsDBNull(lector("unialt")) Then
                _unialt = lector("unialt")
            End If
            If Not IsDBNull(lector("canalt")) Then
                _canalt = lector("canalt")
            End If
            If Not IsDBNull(lector("preuni")) Then
                _preuni = lector("preuni")
            End If
            If Not IsDBNull(lector("pretot")) Then
                _pretot = lector("pretot")
            End If
            If Not IsDBNull(lector("preuniadi")) Then
                _preuniadi = lector("preuniadi")
            End If
            If Not IsDBNull(lector("pretotadi")) Then
                _pretotadi = lector("pretotadi")
            End If
            If Not IsDBNull(lector("codbod")) Then
                _codbod = lector("codbod")
            End If
            If Not IsDBNull(lector("boddes")) Then
                _boddes = lector("boddes")
            End If
            If Not IsDBNull(lector("numlinorden")) Then
                _numlinorden = lector("numlinorden")
            End If
            If Not IsDBNull(lector("glolin")) Then
                _glolin = lector("glolin")
            End If
            _isondatabase = True
            lector.Close()
            Return True
        Else
            _isondatabase = False
            lector.Close()
            Return False
        End If
    End Function
    ''' <summary>
    ''' Reads a VenDetalle row for the current document, filtered by coddoc from codigodoc, numinv
    ''' and grudoc, with no line filter. Only the first row the reader returns is copied into the
    ''' fields, using the same NULL-skipping rule as the other readers.
    ''' </summary>
    Function Leer_Detalle() As Boolean
        Dim sql As String
        sql = " SELECT * FROM VenDetalle "
        sql &= " WHERE coddoc = " & codigodoc
        sql &= " AND   numinv = " & _numinv
        sql &= " And grudoc = " & _Grudoc
        ' With an empty numinv the query is never run. The function then returns its default False
        ' without touching the fields or _isondatabase.
        If Not _numinv = "" Then
            Dim lector As SqlDataReader
            lector = _bd.obtenerDatos(sql, 180)
            If lector.Read Then
                If Not IsDBNull(lector("numlin")) Then
                    _numlin = lector("numlin")
                End If
                If Not IsDBNull(lector("codfam")) Then
                    _codfam = lector("codfam")
                End If
                If Not IsDBNull(lector("codsub")) Then
                    _codsub = lector("codsub")
                End If
                If Not IsDBNull(lector("codart")) Then
                    _codart = lector("codart")
                End If
                If Not IsDBNull(lector("nomart")) Then
                    _nomart = lector("nomart")
                End If
                If Not IsDBNull(lector("codbus")) Then
                    _codbus = lector("codbus")
                End If
                If Not IsDBNull(lector("fecent")) Then
                    _fecent = lector("fecent")
                End If
                If Not IsDBNull(lector("coduni")) Then
                    _coduni = lector("coduni")
                End If
                If Not IsDBNull(lector("cantidad")) Then
                    _cantidad = lector("cantidad")
                End If
                If Not IsDBNull(lector("salcan")) Then
                    _salcan = lector("salcan")
                End If
                If Not IsDBNull(lector("unialt")) Then
                    _unialt = lector("unialt")
                End If
                If Not IsDBNull(lector("canalt")) Then
                    _canalt = lector("canalt")
                End If
                If Not IsDBNull(lector("preuni")) Then
                    _preuni = lector("preuni")
                End If
                If Not IsDBNull(lector("pretot")) Then
                    _pretot = lector("pretot")
                End If
                If Not IsDBNull(lector("preuniadi")) Then
                    _preuniadi = lector("preuniadi")
                End If
                If Not IsDBNull(lector("pretotadi")) Then
                    _pretotadi = lector("pretotadi")
                End If
                If Not IsDBNull(lector("codbod")) Then
                    _codbod = lector("codbod")
                End If
                If Not IsDBNull(lector("boddes")) Then
                    _boddes = lector("boddes")
                End If
                If Not IsDBNull(lector("glolin")) Then
                    _glolin = lector("glolin")
                End If
                _isondatabase = True
                Leer_Detalle = True
            Else
                _isondatabase = False
                Leer_Detalle = False
            End If
            ' The reader and the connection are closed after either branch, because the result is
            ' assigned to the function name rather than returned early.
            lector.Close()
            _bd.CerrarBD()
        End If
    End Function
    ''' <summary>
    ''' Like Leer_Detalle, but narrowed to one line by numlin = numlinorden. The line to load must
    ''' therefore be put in numlinorden, not numlin; numlin is then overwritten from the row.
    ''' Returns False without querying when numinv is empty, and closes only the reader.
    ''' </summary>
    Function Leer_DetalleLinea() As Boolean
        Dim sql As String
        sql = " SELECT * FROM VenDetalle "
        sql &= " WHERE grudoc = " & _Grudoc
        sql &= " AND   coddoc = " & codigodoc
        sql &= " And   numinv = " & _numinv
        sql &= " AND   numlin = " & _numlinorden
        If Not _numinv = "" Then
            Dim lector As SqlDataReader
            lector = _bd.obtenerDatos(sql, 180)
            If lector.Read Then
                If Not IsDBNull(lector("numlin")) Then
                    _numlin = lector("numlin")
                End If
                If Not IsDBNull(lector("codfam")) Then
                    _codfam = lector("codfam")
                End If
                If Not IsDBNull(lector("codsub")) Then
                    _codsub = lector("codsub")
                End If
                If Not IsDBNull(lector("codart")) Then
                    _codart = lector("codart")
                End If
                If Not IsDBNull(lector("nomart")) Then
                    _nomart = lector("nomart")
                End If
                If Not IsDBNull(lector("codbus")) Then
                    _codbus = lector("codbus")
                End If
                If Not IsDBNull(lector("fecent")) Then
                    _fecent = lector("fecent")
                End If
                If Not IsDBNull(lector("coduni")) Then
                    _coduni = lector("coduni")
                End If
                If Not IsDBNull(lector("cantidad")) Then
                    _cantidad = lector("cantidad")
                End If
                If Not IsDBNull(lector("salcan")) Then
                    _salcan = lector("salcan")
                End If
                If Not IsDBNull(lector("unialt")) Then
                    _unialt = lector("unialt")
                End If
                If Not IsDBNull(lector("canalt")) Then
                    _canalt = lector("canalt")
                End If
                If Not IsDBNull(lector("preuni")) Then
                    _preuni = lector("preuni")
                End If
                If Not IsDBNull(lector("pretot")) Then
                    _pretot = lector("pretot")
                End If
                If Not IsDBNull(lector("preuniadi")) Then
                    _preuniadi = lector("preuniadi")
                End If
                If Not IsDBNull(lector("pretotadi")) Then
                    _pretotadi = lector("pretotadi")
                End If
                If Not IsDBNull(lector("codbod")) Then
                    _codbod = lector("codbod")
                End If
                If Not IsDBNull(lector("boddes")) Then
                    _boddes = lector("boddes")
                End If
                If Not IsDBNull(lector("glolin")) Then
                    _glolin = lector("glolin")
                End If
                _isondatabase = True
                lector.Close()
                Return True
            Else
                _isondatabase = False
                lector.Close()
                Return False
            End If
        End If
    End Function

    ''' <summary>
    ''' Writes the current line through one of three sp_VenGrabar_Detalle procedures, passing
    ''' fifty-five positional arguments built by concatenation. Their order must match the
    ''' procedure's parameter list, so a new value has to be inserted at the same position on both
    ''' sides. The result of EjecutarSQL becomes both _isondatabase and the return value.
    ''' </summary>
    Function Grabar_Detalle() As Boolean
        Dim sql As String
        ' These fields are later appended with no prefix and no quotes. Any non-numeric text,
        ' Nothing included, is replaced by 0 here so the argument list stays syntactically valid.
        If Not IsNumeric(_stockGral) Then
            _stockGral = 0
        End If
        If Not IsNumeric(_saldoGral) Then
            _saldoGral = 0
        End If
        If Not IsNumeric(_costoBodega) Then
            _costoBodega = 0
        End If
        If Not IsNumeric(_stockBodega) Then
            _stockBodega = 0
        End If
        If Not IsNumeric(_preciovar) Then
            _preciovar = 0
        End If

        If Not IsNumeric(_listaprecio) Then
            _listaprecio = 0
        End If
        If Not IsNumeric(_descuentoglobal) Then
            _descuentoglobal = 0
        End If
        If Not IsNumeric(_descuentolinealneto) Then
            _descuentolinealneto = 0
        End If
        If Not IsNumeric(_descuentolinealneto) Then
            _promocion = 0
        End If

        Select Case _Operatoria
            Case "="
                sql = "exec sp_VenGrabar_Detalle_N "
            Case "+"
                sql = "exec sp_VenGrabar_Detalle_A "
            Case Else
                sql = "exec sp_VenGrabar_Detalle_R "
        End Select
        ' The first argument follows the procedure name directly; every later one starts with a
        ' comma.
        sql += _Grudoc
        sql &= " ," & codigodoc
        sql &= " ," & _numinv
        sql &= " ," & SqlTexto(login_id)
        ' Today's date, in the current culture's short format, is sent quoted twice, each time
        ' after login_id. How the server reads that text depends on its date settings.
        sql &= " ,'" & Date.Today.ToShortDateString.Trim & "'"
        sql &= " ," & SqlTexto(login_id)
        sql &= " ,'" & Date.Today.ToShortDateString.Trim & "'"
        ' The 0 prefix keeps an empty value numeric: "" gives ,0 and 5 gives ,05, which SQL reads
        ' as 5. CInt also requires codbod to be numeric, throwing InvalidCastException otherwise,
        ' and rounds halves to even, so 2.5 becomes 2.
        sql &= " ,0" & CInt(_codbod).ToString
        ' Trim throws NullReferenceException when the field is Nothing. So boddes, numlin, coduni,
        ' cantidad, salcan, unialt, canalt, preuni, pretot, porcdescuento, descuento,
        ' porcadicional and tip_adicional must all be set before saving.
        sql &= " ,0" & _boddes.Trim
        sql &= " ,0" & _numlin.Trim
        sql &= " ," & SqlTexto(_codfam)
        sql &= " ," & SqlTexto(_codsub)
        sql &= " ," & SqlTexto(_codart)
        ' Apostrophes in the article name are turned into double quotes before quoting, so the
        ' name sent carries no single quote.
        sql &= " ," & SqlTexto(_nomart.Replace("'", Chr(34)))
        sql &= " ," & SqlTexto(_codbus)
        sql &= " ,0" & _coduni.Trim
        sql &= " ,0" & _cantidad.Trim
        sql &= " ,0" & _salcan.Trim
        sql &= " ,0" & _unialt.Trim
        sql &= " ,0" & _canalt.Trim
        sql &= " ,0" & _preuni.Trim
        sql &= " ,0" & _pretot.Trim
        ' codbod and boddes are sent a second time at this position, trimmed but not converted
        ' through CInt.
        sql &= " ,0" & _codbod.Trim
        sql &= " ,0" & _boddes.Trim
        sql &= " ," & SqlTexto(_glolin)
        ' IIf picks costo only when IsNumeric accepts it and sends 0 otherwise. The same pattern
        ' guards preunibruto further down.
        sql += " ," & IIf(IsNumeric(_costo), _costo, 0)
        sql &= " ," & SqlTexto(_fecent)
        sql &= " ," & SqlTexto(_fecdoc)
        sql &= " ,0" & CInt(_numlinorden).ToString
        sql &= " ,0" & _porcdescuento.Trim
        sql &= " ,0" & _descuento.Trim
        sql &= " ,0" & _porcadicional.Trim
        ' A zero adicional keeps the 0 prefix; any other value goes without it, so -5 is passed as
        ' -5 rather than as 0-5. CDbl throws when adicional is empty or not numeric.
        If CDbl(_adicional) = 0 Then
            sql &= " ,0" & _adicional.Trim
        Else
            sql &= " ," & _adicional.Trim
        End If
        sql &= " ,0" & CInt(_codcen).ToString
        sql &= " ,0" & CInt(_codana).ToString
        sql &= " ,0" & _tip_adicional.Trim
        ' saltarstock is an Integer, so the prefix yields 00 or 01 for the values 0 or 1.
        sql &= " ,0" & saltarstock
        sql &= " ,0" & CInt(_codloc).ToString
        sql += " ," & IIf(IsNumeric(_preunibruto), _preunibruto, 0)
        ' CLng must succeed on the np property, so np has to hold numeric text.
        sql &= " ,0" & CLng(np)
        ' These values are appended bare and rely on the IsNumeric normalisation at the top of the
        ' method.
        sql &= " ," & _saldoGral
        sql &= " ," & _stockGral
        ' Formatted day first with milliseconds, so the constructor default becomes '01/01/1900
        ' 00:00:00.000'. The server's date settings decide whether day and month are read in that
        ' order.
        sql &= " ,'" & _fechacosto.ToString("dd/MM/yyyy HH:mm:ss.fff") & "'"
        sql &= " ," & _costoBodega
        sql &= " ," & _stockBodega
        sql &= " ," & SqlTexto(_idlinea)
        sql &= " ," & _imp_base
        sql &= " ," & _imp_variable
        sql &= " ," & _listaprecio
        sql &= " ," & _preciovar
        sql &= " ," & _tipoexento
        sql &= " ," & _descuentolinealneto
        sql &= " ," & _descuentoglobal
        sql &= " ," & _promocion
        sql &= " ," & SqlTexto(_pos_item)

        Dim res As Boolean
        ' CerrarBD runs after the command whatever its outcome.
        res = _bd.EjecutarSQL(sql, False, True)
        _isondatabase = res
        _bd.CerrarBD()
        Return res
    End Function


    ''' <summary>
    ''' Removes by document keys only: group, codigodoc, numinv, the two warehouses with a 0 prefix,
    ''' tipo_anu and saltarstock. No line number is passed. tipo_anu is appended bare, so it must be
    ''' numeric text. _isondatabase is cleared whether or not the command succeeded, and CerrarBD is
    ''' not called here.
    ''' </summary>
    Function Borrar_Detalle() As Boolean
        Dim sql As String
        Dim resp As Boolean = False

        ' Here "+" maps to the _R procedure and the fallback maps to _A, the opposite pairing to
        ' Grabar_Detalle.
        Select Case _Operatoria
            Case "="
                sql = "exec sp_VenBorrar_Documento_N "
            Case "+"
                sql = "exec sp_VenBorrar_Documento_R "
            Case Else
                sql = "exec sp_VenBorrar_Documento_A "
        End Select
        sql += _Grudoc
        sql &= "," & codigodoc
        sql &= "," & _numinv
        sql &= ",0" & _codbod
        sql &= ",0" & _boddes
        sql &= "," & _tipo_anu
        sql &= "," & saltarstock
        resp = _bd.EjecutarSQL(sql, False, True)
        _isondatabase = False
        Return resp
    End Function

    ''' <summary>
    ''' Calls sp_VenAnular_Documento with the same document keys as Borrar_Detalle, followed by the
    ''' fixed values 1 and 0. Operatoria and saltarstock play no part here. Like Borrar_Detalle, it
    ''' clears _isondatabase whatever the result.
    ''' </summary>
    Function Anular_Detalle() As Boolean
        Dim sql As String
        Dim resp As Boolean = False
        sql = "exec sp_VenAnular_Documento "
        sql += _Grudoc
        sql &= "," & codigodoc
        sql &= "," & _numinv
        sql &= ",0" & _codbod
        sql &= ",0" & _boddes
        sql &= ", 1"
        sql &= ", 0"
        resp = _bd.EjecutarSQL(sql, False, True)
        _isondatabase = False
        Return resp
    End Function

    ''' <summary>
    ''' Sums cantidad across all VenDetalle lines of one document for one search code, so two lines
    ''' of 3 and 2 give 5. SUM over no matching rows returns NULL, which leaves the result at 0.
    ''' Uses only its arguments, never the object's fields.
    ''' </summary>
    Public Function Stock_articulo(ByVal codigod As Integer, ByVal numdoc As Integer,
                                    ByVal codarti As String) As Double
        Dim sql As String
        Dim stock As Double = 0
        sql = " SELECT sum(cantidad) as cantidad  FROM VenDetalle "
        sql &= " WHERE coddoc = " & codigod
        sql &= " AND   numinv = " & numdoc
        sql &= " AND   codbus = " & SqlTexto(codarti)
        Dim lector As SqlDataReader
        lector = _bd.obtenerDatos(sql, 180)
        If lector.Read Then
            If Not IsDBNull(lector("cantidad")) Then
                stock = lector("cantidad")
            End If
        End If
        lector.Close()
        _bd.CerrarBD()

        Return stock

    End Function
    ''' <summary>
    ''' Same sum over cotNotaPedidoDetalle, whose columns are numdoc and cod_articulo instead of
    ''' numinv and codbus. With no match the result is 0.
    ''' </summary>
    Public Function Stock_articuloNP(ByVal coddoc As Integer, ByVal numdoc As Integer,
                                    ByVal codarti As String) As Double
        Dim sql As String
        Dim stock As Double = 0
        sql = " SELECT sum(cantidad) as cantidad  FROM cotNotaPedidoDetalle "
        sql &= " WHERE coddoc = " & coddoc
        sql &= " AND   numdoc = " & numdoc
        sql &= " AND   cod_articulo = " & SqlTexto(codarti)
        Dim lector As SqlDataReader
        lector = _bd.obtenerDatos(sql, 180)
        If lector.Read Then
            If Not IsDBNull(lector("cantidad")) Then
                stock = lector("cantidad")
            End If
        End If
        lector.Close()
        _bd.CerrarBD()

        Return stock

    End Function

    ''' <summary>
    ''' Runs sp_InvRescataCostoReferencia without EXEC, which T-SQL accepts because the call is the
    ''' first statement of the batch. A returned row makes the result True even when its costo is
    ''' NULL; costo then keeps its previous value. The ByRef arguments are only read.
    ''' </summary>
    Public Function Rescata_Costo_Referencia(ByRef tipo As Integer, ByRef numero As Integer, ByRef articulo As String) As Boolean
        Dim lector As SqlDataReader
        Dim sql As String
        Dim resp As Boolean = False
        sql = "sp_InvRescataCostoReferencia " & tipo & ", " & numero & ", " & SqlTexto(articulo)
        lector = _bd.obtenerDatos(sql, 180)
        If lector.Read Then
            If Not IsDBNull(lector("costo")) Then
                _costo = lector("costo")
            End If
            resp = True
        End If
        lector.Close()
        Return resp
    End Function
    ''' <summary>
    ''' Writes the current costo into costoref of every VenDetalle line matching the document type,
    ''' number and search code. costo is appended bare, so it must hold numeric text. The Boolean
    ''' result goes through CInt, so success returns -1 and failure returns 0, as a Double.
    ''' </summary>
    Public Function ActualizaCostoRef(ByRef tipo As Integer, ByRef numinv As Integer, ByRef articulo As String) As Double
        Dim sql As String
        Dim resp As Boolean = False
        sql = " UPDATE VenDetalle "
        sql &= "  SET costoref = " & _costo
        sql &= " WHERE coddoc = " & tipo
        sql &= " AND   numinv = " & numinv
        sql &= " AND   codbus = " & SqlTexto(articulo)
        resp = _bd.EjecutarSQL(sql, False, True)
        _bd.CerrarBD()

        Return CInt(resp)
    End Function

    ''' <summary>
    ''' Copies the current line into a new DetalleOffline and appends it to _listaDetalles; it does
    ''' not touch the database. Empty or non-numeric values become 0 or empty text instead of
    ''' failing. Any exception, including the one thrown for a missing list, is caught and turned
    ''' into False. Because Add is the last step, a failed call leaves the list unchanged.
    ''' </summary>
    Function JsonOfflineDetalle() As Boolean
        Try
            If _listaDetalles Is Nothing Then
                Throw New NullReferenceException("_listaDetalles no está inicializada.")
            End If

            Dim detalle As New DetalleOffline
            ' CInt accepts decimal text and rounds halves to even, so a codbod of 2.5 would become
            ' 2.
            detalle.codbod = If(IsNumeric(_codbod), CInt(_codbod), 0)
            detalle.boddes = If(IsNumeric(_boddes), CInt(_boddes), 0)
            detalle.codbus = If(Not String.IsNullOrEmpty(_codbus), _codbus, String.Empty)
            ' Convert.ToDecimal parses with the current culture. Replacing dots with commas turns
            ' 12.5 into 12,5, which a culture using comma decimals reads as 12.5. IsNumeric is
            ' checked on the original text first.
            detalle.cantidad = If(IsNumeric(_cantidad), Convert.ToDecimal(_cantidad.ToString().Replace(".", ",")), 0)
            detalle.salcan = If(IsNumeric(_salcan), Convert.ToDecimal(_salcan.ToString().Replace(".", ",")), 0)
            detalle.unialt = If(IsNumeric(_unialt), CInt(_unialt), 0)
            detalle.canalt = If(IsNumeric(_canalt), Convert.ToDecimal(_canalt.ToString().Replace(".", ",")), 0)
            detalle.preuni = If(IsNumeric(_preuni), Convert.ToDecimal(_preuni.ToString().Replace(".", ",")), 0)
            detalle.preuniadi = If(IsNumeric(_preuniadi), Convert.ToDecimal(_preuniadi.ToString().Replace(".", ",")), 0)
            detalle.pretot = If(IsNumeric(_pretot), Convert.ToDecimal(_pretot.ToString().Replace(".", ",")), 0)
            detalle.pretotadi = If(IsNumeric(_pretotadi), Convert.ToDecimal(_pretotadi.ToString().Replace(".", ",")), 0)
            ' codbodDet and boddesDet receive the same values as codbod and boddes.
            detalle.codbodDet = If(IsNumeric(_codbod), CInt(_codbod), 0)
            detalle.boddesDet = If(IsNumeric(_boddes), CInt(_boddes), 0)
            detalle.glolin = If(Not String.IsNullOrEmpty(_glolin), _glolin, String.Empty)
            detalle.fecent = If(Not String.IsNullOrEmpty(_fecent), _fecent, String.Empty)
            detalle.fecdoc = If(Not String.IsNullOrEmpty(_fecdoc), _fecdoc, String.Empty)
            detalle.porcdescuento = If(IsNumeric(_porcdescuento), Convert.ToDecimal(_porcdescuento.ToString().Replace(".", ",")), 0)
            detalle.descuento = If(IsNumeric(_descuento), Convert.ToDecimal(_descuento.ToString().Replace(".", ",")), 0)
            detalle.porcadicional = If(IsNumeric(_porcadicional), Convert.ToDecimal(_porcadicional.ToString().Replace(".", ",")), 0)
            detalle.adicional = If(IsNumeric(_adicional), Convert.ToDecimal(_adicional.ToString().Replace(".", ",")), 0)
            detalle.codcen = If(IsNumeric(_codcen), CInt(_codcen), 0)
            detalle.codana = If(IsNumeric(_codana), CInt(_codana), 0)
            detalle.tipImpadi = If(IsNumeric(_tip_adicional), CInt(_tip_adicional), 0)
            ' saltarstock, tipoexento and promocion are Integer fields, so these IsNumeric checks
            ' always pass and the value is copied as it is.
            detalle.saltarStock = If(IsNumeric(_saltarstock), _saltarstock, 0)

            detalle.codloc = If(IsNumeric(_codloc), CInt(_codloc), 0)
            detalle.preunibruto = If(IsNumeric(_preunibruto), Convert.ToDecimal(_preunibruto.ToString().Replace(".", ",")), 0)
            detalle.np = If(IsNumeric(_np), CLng(_np), 0)
            detalle.fechaCosto = If(Not String.IsNullOrEmpty(_fechacosto), _fechacosto, String.Empty)

            detalle.impBase = If(IsNumeric(_imp_base), Convert.ToDecimal(_imp_base.ToString().Replace(".", ",")), 0)
            detalle.impVariable = If(IsNumeric(_imp_variable), Convert.ToDecimal(_imp_variable.ToString().Replace(".", ",")), 0)
            detalle.listaPrecio = If(IsNumeric(_listaprecio), CInt(_listaprecio), 0)
            ' Convert.ToInt32 on a Decimal rounds to the nearest even integer, so a preciovar of
            ' 2.5 is stored as 2 and 3.5 as 4.
            detalle.precioVar = Convert.ToInt32(If(IsNumeric(_preciovar), Convert.ToDecimal(_preciovar.ToString().Replace(".", ",")), 0))
            detalle.tipoExento = If(IsNumeric(_tipoexento), _tipoexento, 0)
            detalle.descuentoNeto = If(IsNumeric(_descuentolinealneto), Convert.ToDecimal(_descuentolinealneto.ToString().Replace(".", ",")), 0)
            detalle.descuentoGlobal = If(IsNumeric(_descuentoglobal), Convert.ToDecimal(_descuentoglobal.ToString().Replace(".", ",")), 0)

            detalle.promocion = If(IsNumeric(_promocion), _promocion, 0)
            detalle.posItem = If(Not String.IsNullOrEmpty(_pos_item), _pos_item, String.Empty)

            Dim det As DetalleOffline
            det = detalle

            _listaDetalles.Add(det)

            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
