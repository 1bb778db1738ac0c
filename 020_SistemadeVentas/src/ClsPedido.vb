Imports System.Data.SqlClient
Imports System.IO
Imports System.Net
Imports System.Web.Script.Serialization
Imports PeldarexUtiles.DefaultValuesExtensions
''' <summary>
''' Holds one sales document header, and at times one of its detail lines, in mostly string fields,
''' and moves it to and from SQL Server by building command text from those fields. Leer,
''' LeerCotizacion, LeerPedidoJumpseller and LeerPedidoWooCommerce fill the fields from the first
''' row returned and set _isondatabase. Grabar and Grabar_Detalle send the fields back as positional
''' procedure arguments, and Borrar runs only while _isondatabase marks the instance as stored.
''' Every query except the two Ds_ builders goes through the _bd object created in the constructor,
''' and many methods call _bd.CerrarBD when they finish. The remaining methods list, print, stamp
''' vouchers or update single columns keyed on coddoc and numdoc, and ActualizaEstadoNPAsyncApi
''' posts detail ids as JSON over HTTP.
''' </summary>
Public Class ClsPedido
    Private _coddoc As String
    Private _numdoc As String
    Private _cotizacion As String
    Private _fecha_ingreso As String
    Private _orden_compra As String
    Private _cliente As String
    Private _sucursal As String
    Private _contacto As String
    Private _dir_despacho As String
    Private _com_des As String
    Private _ciu_des As String
    Private _plazo_entrega As String
    Private _vendedor As String
    Private _analisis As String
    Private _comentarios As String
    Private _cod_articulo As String
    Private _cantidad As String
    Private _descuento As String
    Private _prelis As String
    Private _prelis_adi As String
    Private _cantidad_des As String
    Private _moneda As String
    Private _tasa As String
    Private _precio As String
    Private _costo As String
    Private _forma_pago As String
    Private _cantidad_dias As String
    Private _numlin As String
    Private _porcdescuento As String
    Private _descuentoglo As String
    Private _poriva As String
    Private _estado As String
    Private _impreso As String
    Private _numsol As String
    Private _listaprecio As String
    Private _glosa As String
    ''' <summary>
    ''' Declared with the other header fields but exposed only through the FechaValidez property
    ''' near the end of the class.
    ''' </summary>
    Private _fecha_validez As String
    Private _tipo_eliminacion As String
    ''' <summary>
    ''' Created once in the constructor and reused by every command here; Grabar copies its
    ''' pkregistro into this instance when a save reports failure.
    ''' </summary>
    Private _bd As BD
    ''' <summary>
    ''' Starts False. A read that returns a row, a successful Grabar or a successful Grabar_Detalle
    ''' sets it True; failed reads, the start of Grabar and a successful Borrar set it False. Borrar
    ''' does nothing while it is False.
    ''' </summary>
    Private _isondatabase As Boolean
    Private _codloc As String
    Private _codbod As String
    Private _exento As String
    Private _mon_exento As String
    Private _mon_iva As String
    Private _tip_ref As String
    Private _num_ref As String
    Private _totimpadi As String
    Private _det_descuento As String
    Private _det_porcdescuento As String
    Private _adicional As String
    Private _porcadicional As String
    Private _codcen As String
    Private _codana As String
    Private _tip_adicional As String
    Private _canalt As String
    Private _motivo As String
    Private _fechaentrega As String
    Private _fechatermino As String
    Private _dirdes As String
    Private _nomart As String
    Private _tipoVenta As String

    ''' <summary>
    ''' _loging and the three audit fields after it are filled only by the read methods; Grabar
    ''' sends login_id as the user, not these values.
    ''' </summary>
    Private _loging As String

    Private _fecing As Date

    Private _logmod As String

    Private _fecmod As Date

    ''' <summary>
    ''' The reads put "0" here when desde_Cotizacion is null, so Grabar's "0" prefix then sends 00.
    ''' </summary>
    Private _desde_cotizacion As String
    Private _preunibruto As String
    Private _origen As Integer

    ''' <summary>
    ''' Assigned from _bd.pkregistro only in Grabar's failure branch; otherwise it keeps whatever
    ''' the caller set through pkregistro.
    ''' </summary>
    Private _pkregistro As Boolean

    ''' <summary>
    ''' Grabar_Detalle sends this between quotes; the constructor gives it a starting value so that
    ''' argument is never built from Nothing.
    ''' </summary>
    Private _idlinea As String

    ''' <summary>
    ''' imp_base and imp_variable are appended by Grabar_Detalle, and utm by Grabar, without the "0"
    ''' prefix most numeric fields get, so the constructor stores "0" in all three before any
    ''' command is built.
    ''' </summary>
    Private _imp_base As String
    Private _imp_variable As String
    Private _utm As String
    Private _pordescuentoglo As String

    Private _preciovar As String
    Private _descuentolinealneto As String
    Private _descuentoglobal As String
    Private _tipoexento As Integer

    ''' <summary>
    ''' Stored as Integer although the promocion property exposes String, so assigning non-numeric
    ''' text through the property raises a conversion error.
    ''' </summary>
    Private _promocion As Integer

    Private _subtotal As String
    Private _pos_item As String
    Private _idjumpseller As String

    ''' <summary>
    ''' Holds the pending quantity of one detail line as computed by LeerCantidadLineaDetalle; no
    ''' other method here writes it.
    ''' </summary>
    Private _cantidadDetalle As Decimal
    Public Property cantidadDetalle() As Decimal
        Get
            Return _cantidadDetalle
        End Get
        Set(ByVal value As Decimal)
            _cantidadDetalle = value
        End Set
    End Property
    Public Property idlinea() As String
        Get
            Return _idlinea
        End Get
        Set(ByVal value As String)
            _idlinea = value
        End Set
    End Property
    Public Property pkregistro() As Boolean
        Get
            Return _pkregistro
        End Get
        Set(ByVal value As Boolean)
            _pkregistro = value
        End Set
    End Property

    Public Property coddoc() As String
        Get
            Return _coddoc
        End Get
        Set(ByVal value As String)
            _coddoc = value
        End Set
    End Property
    Public Property numdoc() As String
        Get
            Return _numdoc
        End Get
        Set(ByVal value As String)
            _numdoc = value
        End Set
    End Property

    Public Property cotizacion() As String
        Get
            Return _cotizacion
        End Get
        Set(ByVal value As String)
            _cotizacion = value
        End Set
    End Property
    Public Property fecha_ingreso() As String
        Get
            Return _fecha_ingreso
        End Get
        Set(ByVal value As String)
            _fecha_ingreso = value
        End Set
    End Property
    Public Property orden_compra() As String
        Get
            Return _orden_compra
        End Get
        Set(ByVal value As String)
            _orden_compra = value
        End Set
    End Property
    Public Property cliente() As String
        Get
            Return _cliente
        End Get
        Set(ByVal value As String)
            _cliente = value
        End Set
    End Property
    Public Property sucursal() As String
        Get
            Return _sucursal
        End Get
        Set(ByVal value As String)
            _sucursal = value
        End Set
    End Property
    Public Property contacto() As String
        Get
            Return _contacto
        End Get
        Set(ByVal value As String)
            _contacto = value
        End Set
    End Property
    Public Property dir_despacho() As String
        Get
            Return _dir_despacho
        End Get
        Set(ByVal value As String)
            _dir_despacho = value
        End Set
    End Property
    ''' <summary>
    ''' The property name drops the underscore of its field _plazo_entrega; the reads fill that
    ''' field from the plazo_entrega column.
    ''' </summary>
    Public Property plazoentrega() As String
        Get
            Return _plazo_entrega
        End Get
        Set(ByVal value As String)
            _plazo_entrega = value
        End Set
    End Property
    Public Property vendedor() As String
        Get
            Return _vendedor
        End Get
        Set(ByVal value As String)
            _vendedor = value
        End Set
    End Property
    Public Property analisis() As String
        Get
            Return _analisis
        End Get
        Set(ByVal value As String)
            _analisis = value
        End Set
    End Property
    Public Property comentarios() As String
        Get
            Return _comentarios
        End Get
        Set(ByVal value As String)
            _comentarios = value
        End Set
    End Property
    Public Property cod_articulo() As String
        Get
            Return _cod_articulo
        End Get
        Set(ByVal value As String)
            _cod_articulo = value
        End Set
    End Property
    Public Property cantidad() As String
        Get
            Return _cantidad
        End Get
        Set(ByVal value As String)
            _cantidad = value
        End Set
    End Property
    Public Property descuento() As String
        Get
            Return _descuento
        End Get
        Set(ByVal value As String)
            _descuento = value
        End Set
    End Property
    Public Property prelis() As String
        Get
            Return _prelis
        End Get
        Set(ByVal value As String)
            _prelis = value
        End Set
    End Property
    Public Property prelis_adi() As String
        Get
            Return _prelis_adi
        End Get
        Set(ByVal value As String)
            _prelis_adi = value
        End Set
    End Property
    Public Property cantidad_des() As String
        Get
            Return _cantidad_des
        End Get
        Set(ByVal value As String)
            _cantidad_des = value
        End Set
    End Property
    Public Property moneda() As String
        Get
            Return _moneda
        End Get
        Set(ByVal value As String)
            _moneda = value
        End Set
    End Property
    Public Property tasa() As String
        Get
            Return _tasa
        End Get
        Set(ByVal value As String)
            _tasa = value
        End Set
    End Property
    Public Property precio() As String
        Get
            Return _precio
        End Get
        Set(ByVal value As String)
            _precio = value
        End Set
    End Property
    Public Property costo() As String
        Get
            Return _costo
        End Get
        Set(ByVal value As String)
            _costo = value
        End Set
    End Property
    Public Property forma_pago() As String
        Get
            Return _forma_pago
        End Get
        Set(ByVal value As String)
            _forma_pago = value
        End Set
    End Property
    Public Property cantidad_dias() As String
        Get
            Return _cantidad_dias
        End Get
        Set(ByVal value As String)
            _cantidad_dias = value
        End Set
    End Property
    Public Property numlin() As String
        Get
            Return _numlin
        End Get
        Set(ByVal value As String)
            _numlin = value
        End Set
    End Property
    Public Property porcdescuento() As String
        Get
            Return _porcdescuento
        End Get
        Set(ByVal value As String)
            _porcdescuento = value
        End Set
    End Property
    Public Property estado() As String
        Get
            Return _estado
        End Get
        Set(ByVal value As String)
            _estado = value
        End Set
    End Property
    Public Property impreso() As String
        Get
            Return _impreso
        End Get
        Set(ByVal value As String)
            _impreso = value
        End Set
    End Property
    Public Property numsol() As String
        Get
            Return _numsol
        End Get
        Set(ByVal value As String)
            _numsol = value
        End Set
    End Property
    Public Property tipo_eliminacion() As String
        Get
            Return _tipo_eliminacion
        End Get
        Set(ByVal value As String)
            _tipo_eliminacion = value
        End Set
    End Property
    Public Property glosa() As String
        Get
            Return _glosa
        End Get
        Set(ByVal value As String)
            _glosa = value
        End Set
    End Property
    Public Property listaprecio() As String
        Get
            Return _listaprecio
        End Get
        Set(ByVal value As String)
            _listaprecio = value
        End Set
    End Property
    Public Property poriva() As String
        Get
            Return _poriva
        End Get
        Set(ByVal value As String)
            _poriva = value
        End Set
    End Property
    ''' <summary>
    ''' The reads fill this from the header's descuento column. Grabar appends it with no prefix, so
    ''' it must hold numeric text. The descuento property is what Grabar_Detalle sends for a line.
    ''' </summary>
    Public Property descuentoglo() As String
        Get
            Return _descuentoglo
        End Get
        Set(ByVal value As String)
            _descuentoglo = value
        End Set
    End Property

    ''' <summary>
    ''' Filled from the pordescuento column; Grabar replaces a non-numeric value with 0 and then
    ''' appends it with no prefix.
    ''' </summary>
    Public Property pordescuentoglo() As String
        Get
            Return _pordescuentoglo
        End Get
        Set(ByVal value As String)
            _pordescuentoglo = value
        End Set
    End Property


    Public Property codloc() As String
        Get
            Return _codloc
        End Get
        Set(ByVal value As String)
            _codloc = value
        End Set
    End Property
    Public Property codbod() As String
        Get
            Return _codbod
        End Get
        Set(ByVal value As String)
            _codbod = value
        End Set
    End Property
    Public Property com_des() As String
        Get
            Return _com_des
        End Get
        Set(ByVal value As String)
            _com_des = value
        End Set
    End Property
    Public Property ciu_des() As String
        Get
            Return _ciu_des
        End Get
        Set(ByVal value As String)
            _ciu_des = value
        End Set
    End Property
    Public Property exento() As String
        Get
            Return _exento
        End Get
        Set(ByVal value As String)
            _exento = value
        End Set
    End Property
    Public Property mon_iva() As String
        Get
            Return _mon_iva
        End Get
        Set(ByVal value As String)
            _mon_iva = value
        End Set
    End Property
    Public Property mon_exento() As String
        Get
            Return _mon_exento
        End Get
        Set(ByVal value As String)
            _mon_exento = value
        End Set
    End Property
    Public Property tip_ref() As String
        Get
            Return _tip_ref
        End Get
        Set(ByVal value As String)
            _tip_ref = value
        End Set
    End Property
    Public Property num_ref() As String
        Get
            Return _num_ref
        End Get
        Set(ByVal value As String)
            _num_ref = value
        End Set
    End Property
    Public Property totimpadi() As String
        Get
            Return _totimpadi
        End Get
        Set(ByVal value As String)
            _totimpadi = value
        End Set
    End Property
    Public Property det_descuento() As String
        Get
            Return _det_descuento
        End Get
        Set(ByVal value As String)
            _det_descuento = value
        End Set
    End Property
    Public Property det_porcdescuento() As String
        Get
            Return _det_porcdescuento
        End Get
        Set(ByVal value As String)
            _det_porcdescuento = value
        End Set

    End Property
    Public Property adicional() As String
        Get
            Return _adicional
        End Get
        Set(ByVal value As String)
            _adicional = value
        End Set

    End Property
    Public Property porcadicional() As String
        Get
            Return _porcadicional
        End Get
        Set(ByVal value As String)
            _porcadicional = value
        End Set
    End Property
    Public Property codcen() As String
        Get
            Return _codcen
        End Get
        Set(ByVal value As String)
            _codcen = value
        End Set
    End Property
    Public Property codana() As String
        Get
            Return _codana
        End Get
        Set(ByVal value As String)
            _codana = value
        End Set
    End Property
    Public Property tip_adicional() As String
        Get
            Return _tip_adicional
        End Get
        Set(ByVal value As String)
            _tip_adicional = value
        End Set
    End Property
    Public Property canalt() As String
        Get
            Return _canalt
        End Get
        Set(ByVal value As String)
            _canalt = value
        End Set
    End Property
    Public Property motivo() As String
        Get
            Return _motivo
        End Get
        Set(ByVal value As String)
            _motivo = value
        End Set
    End Property
    Public Property fechaentrega() As String
        Get
            Return _fechaentrega
        End Get
        Set(ByVal value As String)
            _fechaentrega = value
        End Set
    End Property
    Public Property fechatermino() As String
        Get
            Return _fechatermino
        End Get
        Set(ByVal value As String)
            _fechatermino = value
        End Set
    End Property
    Public Property dirdes() As String
        Get
            Return _dirdes
        End Get
        Set(ByVal value As String)
            _dirdes = value
        End Set
    End Property
    Public Property nomart() As String
        Get
            Return _nomart
        End Get
        Set(ByVal value As String)
            _nomart = value
        End Set
    End Property
    Public Property tipoVenta() As String
        Get
            Return _tipoVenta
        End Get
        Set(ByVal value As String)
            _tipoVenta = value

        End Set
    End Property

    ''' <summary>
    ''' Returns String.Empty for a DBNull column and otherwise GetString, which requires the column
    ''' to hold text; a numeric column raises InvalidCastException. It does not move the reader.
    ''' </summary>
    Public Shared Function SafeGetString(ByVal reader As SqlDataReader, ByVal colIndex As Integer) As String
        If Not reader.IsDBNull(colIndex) Then
            Return reader.GetString(colIndex)
        Else
            Return String.Empty
        End If
    End Function

    Public Overridable Property Loging() As String
        Get
            Return _loging
        End Get
        Set(ByVal value As String)
            _loging = value
        End Set
    End Property


    Public Overridable Property Fecing() As Date
        Get
            Return _fecing
        End Get
        Set(ByVal value As Date)
            _fecing = value
        End Set
    End Property


    Public Overridable Property Logmod() As String
        Get
            Return _logmod
        End Get
        Set(ByVal value As String)
            _logmod = value
        End Set
    End Property


    Public Overridable Property Fecmod() As Date
        Get
            Return _fecmod
        End Get
        Set(ByVal value As Date)
            _fecmod = value
        End Set
    End Property

    Public Property desde_cotizacion() As String
        Get
            Return _desde_cotizacion
        End Get
        Set(ByVal Value As String)
            _desde_cotizacion = Value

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
    Public Property origen() As Integer
        Get
            Return _origen
        End Get
        Set(ByVal Value As Integer)
            _origen = Value

        End Set
    End Property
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
    Public Property utm() As String
        Get
            Return _utm
        End Get
        Set(ByVal Value As String)
            _utm = Value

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
        Set(ByVal Value As String)
            _promocion = Value

        End Set
    End Property

    Public Property subtotal() As String
        Get
            Return _subtotal
        End Get
        Set(ByVal Value As String)
            _subtotal = Value

        End Set
    End Property
    Public Property pos_item() As String
        Get
            Return _pos_item
        End Get
        Set(ByVal value As String)
            _pos_item = value

        End Set
    End Property
    Public Property idjumpseller() As String
        Get
            Return _idjumpseller
        End Get
        Set(ByVal value As String)
            _idjumpseller = value

        End Set
    End Property

    Private _idWoocommerce As String

    Public Property idWoocommerce As String
        Get
            Return _idWoocommerce
        End Get
        Set(value As String)
            _idWoocommerce = value
        End Set
    End Property

    Private _facturaAnticipada As Integer

    Public Property facturaAnticipada As Integer
        Get
            Return _facturaAnticipada
        End Get
        Set(value As Integer)
            _facturaAnticipada = value
        End Set
    End Property
    Private _numdocAnticipada As Integer

    Public Property numdocAnticipada As Integer
        Get
            Return _numdocAnticipada
        End Get
        Set(value As Integer)
            _numdocAnticipada = value
        End Set
    End Property
    Private _tipdocAnticipada As Integer

    Public Property tipdocAnticipada As Integer
        Get
            Return _tipdocAnticipada
        End Get
        Set(value As Integer)
            _tipdocAnticipada = value
        End Set
    End Property
    Private _numTraspaso As Integer

    Public Property numTraspaso As Integer
        Get
            Return _numTraspaso
        End Get
        Set(value As Integer)
            _numTraspaso = value
        End Set
    End Property

    Private _idOportunidad As Integer

    Public Property idOportunidad As Integer
        Get
            Return _idOportunidad
        End Get
        Set(value As Integer)
            _idOportunidad = value
        End Set
    End Property

    Private _estadoSeguimiento As Integer

    Public Property estadoSeguimiento As Integer
        Get
            Return _estadoSeguimiento
        End Get
        Set(value As Integer)
            _estadoSeguimiento = value
        End Set
    End Property

    ''' <summary>
    ''' Each of the four header reads fills this from coditem through TryGetValueToString with "0"
    ''' as default, and the text is converted to Integer on assignment; Grabar sends it after a "0"
    ''' prefix.
    ''' </summary>
    Public Property CodItem As Integer

    Private _url As String
    Public Property url As String
        Get
            Return _url
        End Get
        Set(value As String)
            _url = value
        End Set
    End Property


#Region "Base de datos"
    ''' <summary>
    ''' The connection string goes only to the BD instance. idlinea, utm, imp_variable and imp_base
    ''' get starting values so the later command builders can concatenate them.
    ''' </summary>
    Public Sub New(strCon As String)
        _bd = New BD(strCon)
        _idlinea = ""
        _utm = 0
        _imp_variable = 0
        _imp_base = 0
    End Sub
    ''' <summary>
    ''' Doubles every single quote so the value can sit inside '...' in command text, after mapping
    ''' Nothing to empty; e.g. Dep'to 5 becomes Dep''to 5.
    ''' </summary>
    Private Shared Function SqlTexto(ByVal valor As String) As String
        Return If(valor, "").Replace("'", "''")
    End Function
    ''' <summary>
    ''' Loads the header named by _coddoc and _numdoc from the first row of sp_CotNotaPedido_Sel
    ''' called with a final flag of 0 (LeerCotizacion passes 1). Returns True and sets _isondatabase
    ''' only when a row comes back; a Nothing reader or an empty result returns False.
    ''' </summary>
    Public Function Leer() As Boolean
        ' A non-numeric numdoc, Nothing included, becomes "0" so the command below still receives
        ' a number.
        If IsNumeric(_numdoc) = False Then
            _numdoc = 0
        End If

        Dim Sql As String
        ' Both keys get a "0" prefix, which keeps an empty value numeric: coddoc "2" and numdoc
        ' "15" give sp_CotNotaPedido_Sel 02, 015, 0, 0, 0, '', 0.
        Sql = "sp_CotNotaPedido_Sel 0" & Trim(_coddoc) & ", " & "0" & Trim(_numdoc) & ", 0, 0, 0, '', 0"

        Dim resultado As SqlDataReader
        resultado = _bd.obtenerDatos(Sql, 180)

        ' A Nothing reader returns at once, before the Close and CerrarBD calls at the end of the
        ' Else branch.
        If IsNothing(resultado) Then
            _isondatabase = False
            Return False
        Else
            If resultado.HasRows Then
                ' Only the first row is read. A DBNull column leaves its field untouched, so
                ' reusing one instance for a second document can carry values over from the first.
                resultado.Read()
                If IsDBNull(resultado("cotizacion")) = False Then _cotizacion = Trim(resultado("cotizacion"))
                If IsDBNull(resultado("fecha_ingreso")) = False Then _fecha_ingreso = Trim(resultado("fecha_ingreso"))
                If IsDBNull(resultado("orden_compra")) = False Then _orden_compra = Trim(resultado("orden_compra"))
                If IsDBNull(resultado("cliente")) = False Then _cliente = Trim(resultado("cliente"))
                If IsDBNull(resultado("sucursal")) = False Then _sucursal = Trim(resultado("sucursal"))
                If IsDBNull(resultado("contacto")) = False Then _contacto = Trim(resultado("contacto"))
                If IsDBNull(resultado("dir_des")) = False Then _dir_despacho = Trim(resultado("dir_des"))
                If IsDBNull(resultado("plazo_entrega")) = False Then _plazo_entrega = Trim(resultado("plazo_entrega"))
                If IsDBNull(resultado("vendedor")) = False Then _vendedor = Trim(resultado("vendedor"))
                If IsDBNull(resultado("analisis")) = False Then _analisis = Trim(resultado("analisis"))
                If IsDBNull(resultado("comentarios")) = False Then _comentarios = Trim(resultado("comentarios"))
                If IsDBNull(resultado("cod_articulo")) = False Then _cod_articulo = Trim(resultado("cod_articulo"))
                If IsDBNull(resultado("cantidad")) = False Then _cantidad = Trim(resultado("cantidad"))
                If IsDBNull(resultado("moneda")) = False Then _moneda = Trim(resultado("moneda"))
                If IsDBNull(resultado("tasa")) = False Then _tasa = Trim(resultado("tasa"))
                If IsDBNull(resultado("precio")) = False Then _precio = Trim(resultado("precio"))
                If IsDBNull(resultado("costo")) = False Then _costo = Trim(resultado("costo"))
                If IsDBNull(resultado("forma_pago")) = False Then _forma_pago = Trim(resultado("forma_pago"))
                If IsDBNull(resultado("cantidad_dias")) = False Then _cantidad_dias = Trim(resultado("cantidad_dias"))
                If IsDBNull(resultado("estado")) = False Then _estado = Trim(resultado("estado"))
                If IsDBNull(resultado("impreso")) = False Then _impreso = Trim(resultado("impreso"))
                If IsDBNull(resultado("listaprecio")) = False Then _listaprecio = Trim(resultado("listaprecio"))
                ' The header's descuento and pordescuento columns go to _descuentoglo and
                ' _pordescuentoglo, not to _descuento, which belongs to the line fields sent by
                ' Grabar_Detalle.
                If IsDBNull(resultado("descuento")) = False Then _descuentoglo = Trim(resultado("descuento"))
                If IsDBNull(resultado("pordescuento")) = False Then _pordescuentoglo = Trim(resultado("pordescuento"))
                If IsDBNull(resultado("fecha_validez")) = False Then _fecha_validez = Trim(resultado("fecha_validez"))
                If IsDBNull(resultado("poriva")) = False Then _poriva = Trim(resultado("poriva"))
                If IsDBNull(resultado("codloc")) = False Then _codloc = Trim(resultado("codloc"))
                If IsDBNull(resultado("codbod")) = False Then _codbod = Trim(resultado("codbod"))
                If IsDBNull(resultado("exento")) = False Then _exento = Trim(resultado("exento"))
                If IsDBNull(resultado("mon_exento")) = False Then _mon_exento = Trim(resultado("mon_exento"))
                If IsDBNull(resultado("mon_iva")) = False Then _mon_iva = Trim(resultado("mon_iva"))
                If IsDBNull(resultado("subtotal")) = False Then _subtotal = Trim(resultado("subtotal"))
                If IsDBNull(resultado("fecha_termino")) = False Then _fechatermino = Trim(resultado("fecha_termino"))
                If IsDBNull(resultado("Motivo")) = False Then _motivo = Trim(resultado("Motivo"))
                If IsDBNull(resultado("tipoVenta")) = False Then _tipoVenta = Trim(resultado("tipoVenta"))
                If IsDBNull(resultado("utm")) = False Then _utm = Trim(resultado("utm"))
                ' Unlike the other columns, a null desde_Cotizacion is replaced with "0" rather
                ' than leaving the previous value.
                If IsDBNull(resultado("desde_Cotizacion")) = False Then
                    _desde_cotizacion = Trim(resultado("desde_Cotizacion"))
                Else
                    _desde_cotizacion = 0
                End If
                ' The audit columns use CStr and CType instead of Trim; fecing and fecmod must
                ' hold dates, or the cast throws.
                If IsDBNull(resultado("loging")) = False Then _loging = CStr(resultado("loging"))
                If IsDBNull(resultado("fecing")) = False Then _fecing = CType(resultado("fecing"), Date)
                If IsDBNull(resultado("logmod")) = False Then _logmod = CStr(resultado("logmod"))
                If IsDBNull(resultado("fecmod")) = False Then _fecmod = CType(resultado("fecmod"), Date)

                If IsDBNull(resultado("idjumpseller")) = False Then
                    _idjumpseller = Trim(resultado("idjumpseller"))
                End If
                CodItem = resultado.TryGetValueToString("coditem", "0")
                ' These column names end in Anticipado while the fields end in Anticipada; the
                ' trimmed text is converted to Integer on assignment, so each column must hold a
                ' whole number.
                If Not IsDBNull(resultado("facturaAnticipada")) Then
                    _facturaAnticipada = Trim(resultado("facturaAnticipada"))
                End If
                If Not IsDBNull(resultado("numdocAnticipado")) Then
                    _numdocAnticipada = Trim(resultado("numdocAnticipado"))
                End If
                If Not IsDBNull(resultado("tipdocAnticipado")) Then
                    _tipdocAnticipada = Trim(resultado("tipdocAnticipado"))
                End If
                If Not IsDBNull(resultado("numTraspaso")) Then
                    _numTraspaso = Trim(resultado("numTraspaso"))
                End If

                ' In Leer, oportunidad and destinoBoleta are the only columns also guarded by
                ' HasColumn, so a result without them is still accepted. LeerCotizacion reads the
                ' same two columns without that guard.
                If resultado.HasColumn("oportunidad") AndAlso IsDBNull(resultado("oportunidad")) = False Then
                    _idOportunidad = resultado("oportunidad")
                End If

                If resultado.HasColumn("destinoBoleta") AndAlso IsDBNull(resultado("destinoBoleta")) = False Then
                    _destinoBoleta = resultado("destinoBoleta")
                End If

                _isondatabase = True

                Leer = True
            Else
                _isondatabase = False

                Leer = False
            End If

            ' Reached for both the found and the not-found row cases, but only when a reader was
            ' returned.
            resultado.Close()
            _bd.CerrarBD()
        End If
    End Function
    ''' <summary>
    ''' Reads like Leer but with a final flag of 1 and optional cliente and estado filters. It does
    ''' not coerce a non-numeric numdoc first.
    ''' </summary>
    Public Function LeerCotizacion(Optional cliente As String = "", Optional estado As Integer = 0) As Boolean
        Dim Sql As String

        If cliente = "" Then
            Sql = "sp_CotNotaPedido_Sel 0" & Trim(_coddoc) & ", " & "0" & Trim(_numdoc) & ", 0, 0, 0, '', 1"
        Else
            ' A cliente value is placed in the third argument after a "0" prefix: cliente "123"
            ' gives 0123, while no cliente gives 0.
            Sql = "sp_CotNotaPedido_Sel 0" & Trim(_coddoc) & ", " & "0" & Trim(_numdoc) & ", 0" & Trim(cliente) & ", 0, 0, '', 1"
        End If
        If estado > 0 Then
            ' A positive estado rebuilds the command with an eighth argument and keeps the cliente
            ' filter; estado 3 with no cliente ends in , 0, 0, 0, '', 1,3.
            Sql = "sp_CotNotaPedido_Sel 0" & Trim(_coddoc) & ", " & "0" & Trim(_numdoc) & ", 0" & Trim(cliente) & ", 0, 0, '', 1," & estado
        End If

        Dim resultado As SqlDataReader
        resultado = _bd.obtenerDatos(Sql, 180)

        If IsNothing(resultado) = False Then
            ' Read() both tests for a row and moves to it. The reader is closed only inside the
            ' found branch, while CerrarBD below runs in every case.
            If resultado.Read() Then
                If IsDBNull(resultado("cotizacion")) = False Then _cotizacion = Trim(resultado("cotizacion"))
                If IsDBNull(resultado("fecha_ingreso")) = False Then _fecha_ingreso = Trim(resultado("fecha_ingreso"))
                If IsDBNull(resultado("orden_compra")) = False Then _orden_compra = Trim(resultado("orden_compra"))
                If IsDBNull(resultado("cliente")) = False Then _cliente = Trim(resultado("cliente"))
                If IsDBNull(resultado("sucursal")) = False Then _sucursal = Trim(resultado("sucursal"))
                If IsDBNull(resultado("contacto")) = False Then _contacto = Trim(resultado("contacto"))
                If IsDBNull(resultado("dir_des")) = False Then _dir_despacho = Trim(resultado("dir_des"))
                If IsDBNull(resultado("plazo_entrega")) = False Then _plazo_entrega = Trim(resultado("plazo_entrega"))
                If IsDBNull(resultado("vendedor")) = False Then _vendedor = Trim(resultado("vendedor"))
                If IsDBNull(resultado("analisis")) = False Then _analisis = Trim(resultado("analisis"))
                If IsDBNull(resultado("comentarios")) = False Then _comentarios = Trim(resultado("comentarios"))
                If IsDBNull(resultado("cod_articulo")) = False Then _cod_articulo = Trim(resultado("cod_articulo"))
                If IsDBNull(resultado("cantidad")) = False Then _cantidad = Trim(resultado("cantidad"))
                If IsDBNull(resultado("moneda")) = False Then _moneda = Trim(resultado("moneda"))
                If IsDBNull(resultado("tasa")) = False Then _tasa = Trim(resultado("tasa"))
                If IsDBNull(resultado("precio")) = False Then _precio = Trim(resultado("precio"))
                If IsDBNull(resultado("costo")) = False Then _costo = Trim(resultado("costo"))
                If IsDBNull(resultado("forma_pago")) = False Then _forma_pago = Trim(resultado("forma_pago"))
                If IsDBNull(resultado("cantidad_dias")) = False Then _cantidad_dias = Trim(resultado("cantidad_dias"))
                If IsDBNull(resultado("estado")) = False Then _estado = Trim(resultado("estado"))
                If IsDBNull(resultado("impreso")) = False Then _impreso = Trim(resultado("impreso"))
                If IsDBNull(resultado("listaprecio")) = False Then _listaprecio = Trim(resultado("listaprecio"))
                If IsDBNull(resultado("descuento")) = False Then _descuentoglo = Trim(resultado("descuento"))
                If IsDBNull(resultado("pordescuento")) = False Then _pordescuentoglo = Trim(resultado("pordescuento"))
                If IsDBNull(resultado("fecha_validez")) = False Then _fecha_validez = Trim(resultado("fecha_validez"))
                If IsDBNull(resultado("poriva")) = False Then _poriva = Trim(resultado("poriva"))
                If IsDBNull(resultado("codloc")) = False Then _codloc = Trim(resultado("codloc"))
                If IsDBNull(resultado("codbod")) = False Then _codbod = Trim(resultado("codbod"))
                If IsDBNull(resultado("exento")) = False Then _exento = Trim(resultado("exento"))
                If IsDBNull(resultado("mon_exento")) = False Then _mon_exento = Trim(resultado("mon_exento"))
                If IsDBNull(resultado("mon_iva")) = False Then _mon_iva = Trim(resultado("mon_iva"))
                If IsDBNull(resultado("subtotal")) = False Then _subtotal = Trim(resultado("subtotal"))
                If IsDBNull(resultado("fecha_termino")) = False Then _fechatermino = Trim(resultado("fecha_termino"))
                If IsDBNull(resultado("Motivo")) = False Then _motivo = Trim(resultado("Motivo"))
                If IsDBNull(resultado("tipoVenta")) = False Then _tipoVenta = Trim(resultado("tipoVenta"))
                If IsDBNull(resultado("utm")) = False Then _utm = Trim(resultado("utm"))
                If IsDBNull(resultado("desde_Cotizacion")) = False Then
                    _desde_cotizacion = Trim(resultado("desde_Cotizacion"))
                Else
                    _desde_cotizacion = 0
                End If
                If IsDBNull(resultado("loging")) = False Then _loging = CStr(resultado("loging"))
                If IsDBNull(resultado("fecing")) = False Then _fecing = CType(resultado("fecing"), Date)
                If IsDBNull(resultado("logmod")) = False Then _logmod = CStr(resultado("logmod"))
                If IsDBNull(resultado("fecmod")) = False Then _fecmod = CType(resultado("fecmod"), Date)
                CodItem = resultado.TryGetValueToString("coditem", "0")
                ' Here oportunidad and destinoBoleta are read with no HasColumn check, so the
                ' procedure must return both columns whenever a row is found.
                If IsDBNull(resultado("oportunidad")) = False Then
                    _idOportunidad = CType(resultado("oportunidad"), Integer)
                End If
                If IsDBNull(resultado("destinoBoleta")) = False Then
                    _destinoBoleta = CType(resultado("destinoBoleta"), Integer)
                End If
                _isondatabase = True

                LeerCotizacion = True

                resultado.Close()
            Else
                _isondatabase = False

                LeerCotizacion = False
            End If
        Else
            _isondatabase = False

            LeerCotizacion = False
        End If
        _bd.CerrarBD()
    End Function
    ''' <summary>
    ''' Finds a header by _coddoc and the external id in _idjumpseller. Both go in without quotes or
    ''' a "0" prefix, so each must already be numeric text. Unlike Leer it also copies numdoc from
    ''' the row, so a later Grabar or Borrar acts on the document found. It skips the anticipada,
    ''' oportunidad and destinoBoleta columns.
    ''' </summary>
    Public Function LeerPedidoJumpseller() As Boolean
        Dim Sql As String
        Sql = "sp_cotNotaPedidoJumpseller_Sel " & Trim(_coddoc) & ", " & Trim(_idjumpseller)
        Dim resultado As SqlDataReader
        resultado = _bd.obtenerDatos(Sql, 180)

        If IsNothing(resultado) Then
            _isondatabase = False
            Return False
        Else
            If resultado.HasRows Then
                resultado.Read()
                If IsDBNull(resultado("numdoc")) = False Then _numdoc = Trim(resultado("numdoc"))
                If IsDBNull(resultado("cotizacion")) = False Then _cotizacion = Trim(resultado("cotizacion"))
                If IsDBNull(resultado("fecha_ingreso")) = False Then _fecha_ingreso = Trim(resultado("fecha_ingreso"))
                If IsDBNull(resultado("orden_compra")) = False Then _orden_compra = Trim(resultado("orden_compra"))
                If IsDBNull(resultado("cliente")) = False Then _cliente = Trim(resultado("cliente"))
                If IsDBNull(resultado("sucursal")) = False Then _sucursal = Trim(resultado("sucursal"))
                If IsDBNull(resultado("contacto")) = False Then _contacto = Trim(resultado("contacto"))
                If IsDBNull(resultado("dir_des")) = False Then _dir_despacho = Trim(resultado("dir_des"))
                If IsDBNull(resultado("plazo_entrega")) = False Then _plazo_entrega = Trim(resultado("plazo_entrega"))
                If IsDBNull(resultado("vendedor")) = False Then _vendedor = Trim(resultado("vendedor"))
                If IsDBNull(resultado("analisis")) = False Then _analisis = Trim(resultado("analisis"))
                If IsDBNull(resultado("comentarios")) = False Then _comentarios = Trim(resultado("comentarios"))
                If IsDBNull(resultado("cod_articulo")) = False Then _cod_articulo = Trim(resultado("cod_articulo"))
                If IsDBNull(resultado("cantidad")) = False Then _cantidad = Trim(resultado("cantidad"))
                If IsDBNull(resultado("moneda")) = False Then _moneda = Trim(resultado("moneda"))
                If IsDBNull(resultado("tasa")) = False Then _tasa = Trim(resultado("tasa"))
                If IsDBNull(resultado("precio")) = False Then _precio = Trim(resultado("precio"))
                If IsDBNull(resultado("costo")) = False Then _costo = Trim(resultado("costo"))
                If IsDBNull(resultado("forma_pago")) = False Then _forma_pago = Trim(resultado("forma_pago"))
                If IsDBNull(resultado("cantidad_dias")) = False Then _cantidad_dias = Trim(resultado("cantidad_dias"))
                If IsDBNull(resultado("estado")) = False Then _estado = Trim(resultado("estado"))
                If IsDBNull(resultado("impreso")) = False Then _impreso = Trim(resultado("impreso"))
                If IsDBNull(resultado("listaprecio")) = False Then _listaprecio = Trim(resultado("listaprecio"))
                If IsDBNull(resultado("descuento")) = False Then _descuentoglo = Trim(resultado("descuento"))
                If IsDBNull(resultado("pordescuento")) = False Then _pordescuentoglo = Trim(resultado("pordescuento"))
                If IsDBNull(resultado("fecha_validez")) = False Then _fecha_validez = Trim(resultado("fecha_validez"))
                If IsDBNull(resultado("poriva")) = False Then _poriva = Trim(resultado("poriva"))
                If IsDBNull(resultado("codloc")) = False Then _codloc = Trim(resultado("codloc"))
                If IsDBNull(resultado("codbod")) = False Then _codbod = Trim(resultado("codbod"))
                If IsDBNull(resultado("exento")) = False Then _exento = Trim(resultado("exento"))
                If IsDBNull(resultado("mon_exento")) = False Then _mon_exento = Trim(resultado("mon_exento"))
                If IsDBNull(resultado("mon_iva")) = False Then _mon_iva = Trim(resultado("mon_iva"))
                If IsDBNull(resultado("subtotal")) = False Then _subtotal = Trim(resultado("subtotal"))
                If IsDBNull(resultado("fecha_termino")) = False Then _fechatermino = Trim(resultado("fecha_termino"))
                If IsDBNull(resultado("Motivo")) = False Then _motivo = Trim(resultado("Motivo"))
                If IsDBNull(resultado("tipoVenta")) = False Then _tipoVenta = Trim(resultado("tipoVenta"))
                If IsDBNull(resultado("utm")) = False Then _utm = Trim(resultado("utm"))
                If IsDBNull(resultado("desde_Cotizacion")) = False Then
                    _desde_cotizacion = Trim(resultado("desde_Cotizacion"))
                Else
                    _desde_cotizacion = 0
                End If
                If IsDBNull(resultado("loging")) = False Then _loging = CStr(resultado("loging"))
                If IsDBNull(resultado("fecing")) = False Then _fecing = CType(resultado("fecing"), Date)
                If IsDBNull(resultado("logmod")) = False Then _logmod = CStr(resultado("logmod"))
                If IsDBNull(resultado("fecmod")) = False Then _fecmod = CType(resultado("fecmod"), Date)

                If IsDBNull(resultado("idjumpseller")) = False Then
                    _idjumpseller = Trim(resultado("idjumpseller"))
                End If
                CodItem = resultado.TryGetValueToString("coditem", "0")
                _isondatabase = True

                LeerPedidoJumpseller = True
            Else
                _isondatabase = False

                LeerPedidoJumpseller = False
            End If

            resultado.Close()
            _bd.CerrarBD()
        End If
    End Function
    ''' <summary>
    ''' Same steps as LeerPedidoJumpseller, but keyed by _idWoocommerce through its own procedure.
    ''' It copies numdoc and idjumpseller from the row but never assigns _idWoocommerce itself.
    ''' </summary>
    Public Function LeerPedidoWooCommerce() As Boolean
        Dim Sql As String
        Sql = "sp_cotNotaPedidoWoocommerce_Sel " & Trim(_coddoc) & ", " & Trim(_idWoocommerce)
        Dim resultado As SqlDataReader
        resultado = _bd.obtenerDatos(Sql, 180)

        If IsNothing(resultado) Then
            _isondatabase = False
            Return False
        Else
            If resultado.HasRows Then
                resultado.Read()
                If IsDBNull(resultado("numdoc")) = False Then _numdoc = Trim(resultado("numdoc"))
                If IsDBNull(resultado("cotizacion")) = False Then _cotizacion = Trim(resultado("cotizacion"))
                If IsDBNull(resultado("fecha_ingreso")) = False Then _fecha_ingreso = Trim(resultado("fecha_ingreso"))
                If IsDBNull(resultado("orden_compra")) = False Then _orden_compra = Trim(resultado("orden_compra"))
                If IsDBNull(resultado("cliente")) = False Then _cliente = Trim(resultado("cliente"))
                If IsDBNull(resultado("sucursal")) = False Then _sucursal = Trim(resultado("sucursal"))
                If IsDBNull(resultado("contacto")) = False Then _contacto = Trim(resultado("contacto"))
                If IsDBNull(resultado("dir_des")) = False Then _dir_despacho = Trim(resultado("dir_des"))
                If IsDBNull(resultado("plazo_entrega")) = False Then _plazo_entrega = Trim(resultado("plazo_entrega"))
                If IsDBNull(resultado("vendedor")) = False Then _vendedor = Trim(resultado("vendedor"))
                If IsDBNull(resultado("analisis")) = False Then _analisis = Trim(resultado("analisis"))
                If IsDBNull(resultado("comentarios")) = False Then _comentarios = Trim(resultado("comentarios"))
                If IsDBNull(resultado("cod_articulo")) = False Then _cod_articulo = Trim(resultado("cod_articulo"))
                If IsDBNull(resultado("cantidad")) = False Then _cantidad = Trim(resultado("cantidad"))
                If IsDBNull(resultado("moneda")) = False Then _moneda = Trim(resultado("moneda"))
                If IsDBNull(resultado("tasa")) = False Then _tasa = Trim(resultado("tasa"))
                If IsDBNull(resultado("precio")) = False Then _precio = Trim(resultado("precio"))
                If IsDBNull(resultado("costo")) = False Then _costo = Trim(resultado("costo"))
                If IsDBNull(resultado("forma_pago")) = False Then _forma_pago = Trim(resultado("forma_pago"))
                If IsDBNull(resultado("cantidad_dias")) = False Then _cantidad_dias = Trim(resultado("cantidad_dias"))
                If IsDBNull(resultado("estado")) = False Then _estado = Trim(resultado("estado"))
                If IsDBNull(resultado("impreso")) = False Then _impreso = Trim(resultado("impreso"))
                If IsDBNull(resultado("listaprecio")) = False Then _listaprecio = Trim(resultado("listaprecio"))
                If IsDBNull(resultado("descuento")) = False Then _descuentoglo = Trim(resultado("descuento"))
                If IsDBNull(resultado("pordescuento")) = False Then _pordescuentoglo = Trim(resultado("pordescuento"))
                If IsDBNull(resultado("fecha_validez")) = False Then _fecha_validez = Trim(resultado("fecha_validez"))
                If IsDBNull(resultado("poriva")) = False Then _poriva = Trim(resultado("poriva"))
                If IsDBNull(resultado("codloc")) = False Then _codloc = Trim(resultado("codloc"))
                If IsDBNull(resultado("codbod")) = False Then _codbod = Trim(resultado("codbod"))
                If IsDBNull(resultado("exento")) = False Then _exento = Trim(resultado("exento"))
                If IsDBNull(resultado("mon_exento")) = False Then _mon_exento = Trim(resultado("mon_exento"))
                If IsDBNull(resultado("mon_iva")) = False Then _mon_iva = Trim(resultado("mon_iva"))
                If IsDBNull(resultado("subtotal")) = False Then _subtotal = Trim(resultado("subtotal"))
                If IsDBNull(resultado("fecha_termino")) = False Then _fechatermino = Trim(resultado("fecha_termino"))
                If IsDBNull(resultado("Motivo")) = False Then _motivo = Trim(resultado("Motivo"))
                If IsDBNull(resultado("tipoVenta")) = False Then _tipoVenta = Trim(resultado("tipoVenta"))
                If IsDBNull(resultado("utm")) = False Then _utm = Trim(resultado("utm"))
                If IsDBNull(resultado("desde_Cotizacion")) = False Then
                    _desde_cotizacion = Trim(resultado("desde_Cotizacion"))
                Else
                    _desde_cotizacion = 0
                End If
                If IsDBNull(resultado("loging")) = False Then _loging = CStr(resultado("loging"))
                If IsDBNull(resultado("fecing")) = False Then _fecing = CType(resultado("fecing"), Date)
                If IsDBNull(resultado("logmod")) = False Then _logmod = CStr(resultado("logmod"))
                If IsDBNull(resultado("fecmod")) = False Then _fecmod = CType(resultado("fecmod"), Date)

                If IsDBNull(resultado("idjumpseller")) = False Then
                    _idjumpseller = Trim(resultado("idjumpseller"))
                End If
                CodItem = resultado.TryGetValueToString("coditem", "0")
                _isondatabase = True

                LeerPedidoWooCommerce = True
            Else
                _isondatabase = False

                LeerPedidoWooCommerce = False
            End If

            resultado.Close()
            _bd.CerrarBD()
        End If
    End Function
    ''' <summary>
    ''' Sends the header fields to sp_CotGraba_NotaPedido as positional arguments, so the order of
    ''' the appends below must match the procedure's parameter list exactly. nuevo goes both into
    ''' the command and to EjecutarSQL; mostrarmsg goes only to EjecutarSQL. True is returned and
    ''' _isondatabase set only when EjecutarSQL succeeds.
    ''' </summary>
    Public Function Grabar(Optional ByVal nuevo As Boolean = False, Optional ByVal mostrarmsg As Boolean = True, Optional jumpseller As Boolean = False, Optional woocommerce As Boolean = False) As Boolean
        Dim Sql As String
        ' Cleared before the call, so a failed save leaves the instance marked as not stored and
        ' Borrar will not run.
        _isondatabase = False
        Grabar = False

        ' vendedor and pordescuentoglo are appended without a prefix, so non-numeric values are
        ' replaced first; 0.0 is stored as the string "0".
        If IsNumeric(vendedor) = False Then vendedor = 0
        If IsNumeric(_pordescuentoglo) = False Then _pordescuentoglo = 0.0

        Sql = "sp_CotGraba_NotaPedido "
        Sql += Trim(_coddoc)
        Sql += ", " & Trim(_numdoc)
        ' The "0" prefix keeps empty numeric fields valid: an empty cotizacion yields 0, and "57"
        ' yields 057.
        Sql += ", 0" & Trim(_cotizacion)
        Sql += ", '" & Trim(_fecha_ingreso) & "'"
        ' Only the free-text fields orden_compra, dir_despacho, plazo_entrega, comentarios,
        ' com_des, ciu_des and url pass through SqlTexto; other quoted values, such as the dates
        ' and cod_articulo, are inserted as they are.
        Sql += ", '" & SqlTexto(Trim(_orden_compra)) & "'"
        ' numdoc, cliente, sucursal, vendedor, precio, cantidad_dias, descuentoglo, poriva, estado
        ' and utm carry no prefix, so each must hold numeric text; an empty one leaves nothing
        ' between two commas.
        Sql += ", " & Trim(_cliente)
        Sql += ", " & Trim(_sucursal)
        Sql += ", 0" & Trim(_contacto)
        Sql += ", '" & SqlTexto(Trim(_dir_despacho)) & "'"
        Sql += ", '" & SqlTexto(Trim(_plazo_entrega)) & "'"
        Sql += ", " & Trim(_vendedor)
        Sql += ", 0" & Trim(_analisis)
        Sql += ", '" & SqlTexto(Trim(_comentarios)) & "'"
        Sql += ", '" & Trim(_cod_articulo) & "'"
        Sql += ", 0" & Trim(_cantidad)
        Sql += ", 0" & Trim(_moneda)
        Sql += ", 0" & Trim(_tasa)
        ' precio, mon_iva, mon_exento, totimpadi and utm are passed through F2_FormattedValue
        ' before being appended.
        Sql += ", " & Trim(_precio.F2_FormattedValue())
        Sql += ", 0" & Trim(_forma_pago)
        Sql += ", " & Trim(_cantidad_dias)
        Sql += ", 0" & Trim(_listaprecio)
        Sql += ", " & Trim(_descuentoglo)
        Sql += ", " & Trim(_poriva)
        Sql += ", " & Trim(_estado)
        Sql += ", '" & Trim(_fecha_validez) & "'"
        ' The user stored with the save is login_id, not the Loging or Logmod properties.
        Sql += ", '" & Trim(login_id) & "'"
        Sql += ", 0" & Trim(_codloc)
        Sql += ", 0" & Trim(_costo)
        Sql += ", 0" & Trim(_codbod)
        Sql += ", '" & SqlTexto(Trim(_com_des)) & "'"
        Sql += ", '" & SqlTexto(Trim(_ciu_des)) & "'"
        Sql += ", 0" & Trim(_exento)
        Sql += ", 0" & Trim(_mon_iva).F2_FormattedValue()
        Sql += ", 0" & Trim(_mon_exento).F2_FormattedValue()
        Sql += ", 0" & Trim(_totimpadi).F2_FormattedValue()
        Sql += ", '" & Trim(_fechatermino) & "'"
        Sql += ", 0" & Trim(_tipoVenta)
        Sql += ", 0" & Trim(_desde_cotizacion)
        Sql += ", 0" & _origen
        ' IIf yields 1 or 0, so with the prefix a new document sends 01 and an update sends 00.
        Sql += ", 0" & IIf(nuevo, 1, 0)
        Sql += ", " & Trim(_utm.F2_FormattedValue())
        Sql += ", " & _pordescuentoglo
        ' Each external id is sent only when its flag is set; otherwise 0 fills that position
        ' whatever the field holds.
        If jumpseller Then
            Sql += ", " & Trim(_idjumpseller)
        Else
            Sql += ", 0"
        End If
        Sql += ", 0" & CodItem
        ' These three Integer fields default to 0, so they always produce a number without a
        ' prefix.
        Sql += " ," & _facturaAnticipada
        Sql += " ," & _numdocAnticipada
        Sql += " ," & _tipdocAnticipada
        If woocommerce Then
            Sql += ", " & Trim(_idWoocommerce)
        Else
            Sql += ", 0"
        End If
        Sql += ", 0" & _idOportunidad
        Sql += ", '" & SqlTexto(Trim(_url)) & "'"
        ' destinoBoleta is the last argument; its Integer field defaults to 0.
        Sql += ", " & _destinoBoleta

        If _bd.EjecutarSQL(Sql, nuevo, mostrarmsg) Then
            _isondatabase = True
            Grabar = True
        Else
            pkregistro = _bd.pkregistro 'Leo si realmente grabo 
        End If

    End Function
    ''' <summary>
    ''' Saves one detail line of the document in _coddoc and _numdoc, numbered by numlin. It reads
    ''' the same fields the header uses (cod_articulo, cantidad, precio, fechatermino, codbod), so
    ''' those must hold the line's values before each call.
    ''' </summary>
    Public Function Grabar_Detalle() As Boolean
        Dim Sql As String
        ' Fields appended without a prefix below are forced to 0 when not numeric. listaprecio is
        ' included because this command sends it bare, while Grabar prefixes it.
        If IsNumeric(preunibruto) = False Then
            preunibruto = 0
        End If

        If IsNumeric(_preciovar) = False Then _preciovar = 0
        If IsNumeric(_listaprecio) = False Then _listaprecio = 0
        If IsNumeric(_descuentoglobal) = False Then _descuentoglobal = 0
        If IsNumeric(descuentolinealneto) = False Then _descuentolinealneto = 0
        If IsNumeric(promocion) = False Then _promocion = 0


        Sql = "sp_CotGraba_NotaPedido_Detalle "
        Sql += Trim(_coddoc)
        Sql += ", " & Trim(_numdoc)
        Sql += ", " & Trim(_numlin)
        Sql += ", '" & Trim(_cod_articulo) & "'"
        Sql += ", 0" & Trim(_cantidad)
        Sql += ", " & Trim(_precio)
        Sql += ", 0" & Trim(_porcdescuento)
        Sql += ", 0" & Trim(_descuento)
        Sql += ", 0" & Trim(_prelis)
        Sql += ", '" & Trim(_glosa) & "'"
        Sql += ", 0" & Trim(_canalt)
        Sql += ", 0" & Trim(_porcadicional)
        Sql += ", 0" & Trim(_adicional)
        Sql += ", 0" & Trim(_codcen)
        Sql += ", 0" & Trim(_codana)
        Sql += ", 0" & Trim(_tip_adicional)
        Sql += ", '" & Trim(_fechaentrega) & "'"
        Sql += ", '" & Trim(_fechatermino) & "'"
        Sql += ", '" & Trim(_dirdes) & "'"
        ' Apostrophes in nomart become spaces rather than being doubled, and Trim then removes any
        ' trailing one: Tubo 1/2' is stored as Tubo 1/2. glosa and dirdes are quoted without
        ' change.
        Sql += ", '" & Trim(_nomart.ToString.Replace("'", " ")) & "'"
        Sql += ", " & Trim(_preunibruto)
        ' idlinea goes in quoted. imp_base, imp_variable, listaprecio, preciovar,
        ' descuentolinealneto and descuentoglobal go in bare and rely on the checks above or the
        ' constructor defaults.
        Sql += " ,'" & _idlinea & "'"
        Sql += " ," & _imp_base
        Sql += " ," & _imp_variable
        Sql += " ," & _listaprecio
        Sql += " ," & _preciovar
        Sql += " ," & _tipoexento
        Sql += " ," & _descuentolinealneto
        Sql += " ," & _descuentoglobal
        Sql += " ," & _promocion
        Sql += ", '" & Trim(_pos_item) & "'"
        Sql += ", 0" & Trim(_codbod)


        ' A line is always executed with nuevo False and messages on, and EjecutarSQL's result
        ' becomes the return value.
        Grabar_Detalle = _bd.EjecutarSQL(Sql, False, True)
        ' A line that fails leaves the saved header in place, so Borrar can still delete it.
        If Grabar_Detalle Then _isondatabase = True

    End Function
    ''' <summary>
    ''' Deletes through sp_CotNotaPedido_Del only while the instance is marked as stored;
    ''' tipo_eliminacion is appended bare and login_id quoted. A successful delete clears
    ''' _isondatabase, so a repeated call returns False without reaching the database.
    ''' </summary>
    Public Function Borrar() As Boolean
        Dim Sql As String

        Borrar = False
        If _isondatabase Then
            Sql = "sp_CotNotaPedido_Del " & Trim(_coddoc) & "," & Trim(_numdoc) & ", '" & login_id & "', " & (_tipo_eliminacion)
            Borrar = _bd.EjecutarSQL(Sql, False, True)
        End If

        If Borrar Then _isondatabase = False
        Return Borrar
    End Function
    ''' <summary>
    ''' Sets the printed mark to 'S' for document type 2 and _numdoc, whatever _coddoc holds. The
    ''' command runs only when _numdoc is non-empty, and True is then returned whatever EjecutarSQL
    ''' reports.
    ''' </summary>
    Public Function MarcaImpreso() As Boolean
        Dim Sql As String

        Sql = "exec sp_CotMarca_Impreso "
        Sql += "2"
        Sql += ", " & _numdoc
        Sql += ", 'S'"
        ' Debug.Print writes the number only in builds with DEBUG defined.
        Debug.Print(_numdoc)
        If _numdoc <> "" Then
            _bd.EjecutarSQL(Sql, False, True)
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Mirrors MarcaImpreso but sends '' as the mark, with the same empty-numdoc check and the same
    ''' return rule.
    ''' </summary>
    Public Function DesMarcaImpreso() As Boolean
        Dim Sql As String

        Sql = "exec sp_CotMarca_Impreso "
        Sql += "2"
        Sql += ", " & _numdoc
        Sql += ", ''"
        Debug.Print(_numdoc)
        If _numdoc <> "" Then
            _bd.EjecutarSQL(Sql, False, True)
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Asks sp_CotUltimo_Docto about the document type in _coddoc ("2" is sent as 02) and copies
    ''' the returned numdoc into _numdoc. With no reader or no row it returns False and leaves
    ''' _numdoc unchanged; a null numdoc column still returns True.
    ''' </summary>
    Public Function UltimoDocto() As Boolean
        Dim Sql As String

        Sql = "exec sp_CotUltimo_Docto 0"
        Sql += _coddoc

        Dim DR As SqlDataReader

        DR = _bd.obtenerDatos(Sql, 180)

        If IsNothing(DR) = False AndAlso DR.Read Then
            If IsDBNull(DR("numdoc")) = False Then _numdoc = DR("numdoc")
            UltimoDocto = True
        Else
            UltimoDocto = False

        End If

        If IsNothing(DR) = False Then DR.Close()
        _bd.CerrarBD()

    End Function

    ''' <summary>
    ''' Looks up _numdoc with sp_invBuscaPedidoenSolicitud and copies the first row's numinv into
    ''' _numsol. It returns True whenever a row comes back, even when numinv is null.
    ''' </summary>
    Public Function BuscaPedido() As Boolean
        Dim Sql As String

        Sql = "exec sp_invBuscaPedidoenSolicitud "
        Sql += _numdoc

        Dim DR As SqlDataReader

        DR = _bd.obtenerDatos(Sql, 180)

        If DR.Read Then
            If IsDBNull(DR("numinv")) = False Then _numsol = DR("numinv")
            BuscaPedido = True
        Else
            BuscaPedido = False

        End If

        DR.Close()
        _bd.CerrarBD()

    End Function

    ''' <summary>
    ''' Treats the current _numdoc as a quotation number and returns the numdoc of the first type-2
    ''' document whose cotizacion equals it, or "" when there is none. With _numdoc "40" and a row
    ''' with cotizacion 40 and numdoc 812, it returns "812".
    ''' </summary>
    Public Function Cot_Uso() As String
        Dim Sql As String
        Cot_Uso = ""
        Sql = "SELECT * FROM CotNOTAPEDIDO WHERE CODDOC= 2 AND COTIZACION =" & _numdoc
        Dim DR As SqlDataReader
        DR = _bd.obtenerDatos(Sql, 180)
        If DR.Read Then
            If IsDBNull(DR("numdoc")) = False Then Cot_Uso = DR("numdoc")
        Else
            Cot_Uso = ""
        End If
        DR.Close()
        _bd.CerrarBD()

    End Function
#End Region

    ''' <summary>
    ''' The reads fill this from fecha_validez, and Grabar sends it quoted as given, so its text
    ''' must be a date form the procedure accepts.
    ''' </summary>
    Public Property FechaValidez() As String
        Get
            Return _fecha_validez
        End Get
        Set(value As String)
            _fecha_validez = value
        End Set
    End Property

    ''' <summary>
    ''' Declared after the read methods that assign it. Leer and LeerCotizacion fill it from
    ''' destinoBoleta, and Grabar appends it as the last argument.
    ''' </summary>
    Private _destinoBoleta As Integer

    Public Property DestinoBoleta As Integer
        Get
            Return _destinoBoleta
        End Get
        Set(value As Integer)
            _destinoBoleta = value
        End Set
    End Property

    ''' <summary>
    ''' Updates only the status through sp_CotGraba_Estado, each value with a "0" prefix (estado "3"
    ''' is sent as 03). It returns True without looking at EjecutarSQL's result.
    ''' </summary>
    Public Function Graba_Estado() As Boolean
        Dim Sql As String = ""

        Graba_Estado = False

        Sql = "exec sp_CotGraba_Estado "
        Sql += "0" & _coddoc
        Sql += ", 0" & _numdoc
        Sql += ", 0" & _estado

        _bd.EjecutarSQL(Sql, False, True)
        Return True

    End Function
    ''' <summary>
    ''' Records a reference through sp_cotGraba_Referencia. numdoc, cod_articulo, fechaentrega,
    ''' dirdes and login_id are quoted; tip_ref, num_ref and cantidad_des go in bare and must be
    ''' numeric text. It returns EjecutarSQL's result.
    ''' </summary>
    Public Function Graba_Referencia() As Boolean
        Dim Sql As String

        Sql = " sp_cotGraba_Referencia "
        Sql += "'" & _numdoc & "'"
        Sql += "         ,'" & _cod_articulo & "'"
        Sql += "         ," & _tip_ref
        Sql += "         ," & _num_ref
        Sql += "         ," & _cantidad_des
        Sql += "         ,'" & _fechaentrega & "'"
        Sql += "         ,'" & _dirdes & "'"
        Sql += "         ,'" & login_id & "'"

        Return _bd.EjecutarSQL(Sql, False, True)
    End Function
    ''' <summary>
    ''' Finds the Num_NP stored in cotReferencias for the current article, tip_ref and num_ref and
    ''' writes it through numdoc, replacing the instance's own number. Returns True only when a row
    ''' is found.
    ''' </summary>
    Public Function LeerRef() As Boolean
        Dim sql As String
        LeerRef = False
        sql = "SELECT Num_NP FROM cotReferencias"
        sql = sql & "      WHERE Cod_bus = '" & _cod_articulo & "'"
        sql = sql & "      AND Tip_ref = " & _tip_ref
        sql = sql & "      AND Num_ref = " & _num_ref
        Dim DR As SqlDataReader
        DR = _bd.obtenerDatos(sql, 180)
        If DR.Read Then
            If IsDBNull(DR("Num_NP")) = False Then numdoc = DR("Num_NP")
            LeerRef = True
        End If
        DR.Close()
        _bd.CerrarBD()

    End Function


    ''' <summary>
    ''' Sends sp_VenInsertReferencias with coddoc, numdoc, article, cantidad, tip_ref and num_ref.
    ''' Sql starts as Nothing, and VB string concatenation treats that as empty, so the first append
    ''' produces the procedure name.
    ''' </summary>
    Public Function ActualizaCantReferencia() As Boolean
        Dim Sql As String

        Sql += " sp_VenInsertReferencias "
        Sql += "     " & _coddoc
        Sql += "    ," & _numdoc
        Sql += "    ,'" & _cod_articulo & "'"
        Sql += "    ," & _cantidad
        Sql += "    ," & _tip_ref
        Sql += "    ,'" & _num_ref & "'"
        Sql += "    ,'" & login_id & "'"

        Return _bd.EjecutarSQL(Sql, False, True)

    End Function


    ''' <summary>
    ''' Like LeerRef but matches only tip_ref and num_ref, each with a "0" prefix, and overwrites
    ''' numdoc with the first Num_NP found.
    ''' </summary>
    Public Function DocRef() As Boolean
        Dim sql As String
        DocRef = False
        sql = "SELECT Num_NP FROM cotReferencias"
        sql = sql & " WHERE tip_ref=0" & tip_ref
        sql = sql & " AND num_ref=0" & num_ref

        Dim DR As SqlDataReader
        DR = _bd.obtenerDatos(sql, 180)

        If DR.Read Then
            If IsDBNull(DR("Num_NP")) = False Then numdoc = DR("Num_NP")
            DocRef = True
        End If
        DR.Close()
    End Function

    ''' <summary>
    ''' Writes estado and motivo directly into CotNotaPedido for the current coddoc and numdoc,
    ''' which are appended bare. It returns EjecutarSQL's result.
    ''' </summary>
    Public Function Cerrar() As Boolean
        Dim Sql As String
        Sql = "UPDATE " & "CotNotaPedido set  "
        Sql += "   ESTADO = '" & _estado & "'"
        Sql += " , MOTIVO = '" & _motivo & "'"
        Sql += " WHERE "
        Sql += " CODDOC = " & _coddoc
        Sql += " AND NUMDOC = " & _numdoc

        Return _bd.EjecutarSQL(Sql, False, True)
    End Function
    ''' <summary>
    ''' Runs sp_cotListadoCotizaciones with sixteen quoted values: fifteen come from filtro through
    ''' SqlTexto, plus login_id. Every one of those fifteen keys must be present, or the Dictionary
    ''' indexer throws KeyNotFoundException.
    ''' </summary>
    Public Function Lista_Cotizaciones(filtro As Dictionary(Of String, String), Optional ByRef sw As String = "") As DataSet
        Dim Sql As String
        Sql = "  sp_cotListadoCotizaciones"
        Sql += " '" & SqlTexto(filtro("CodDoc")) & "'"
        Sql += ", '" & SqlTexto(filtro("FecIni")) & "'"
        Sql += ", '" & SqlTexto(filtro("FecFin")) & "'"
        Sql += ", '" & SqlTexto(filtro("Rut")) & "'"
        Sql += ", '" & SqlTexto(filtro("Estado")) & "'"
        Sql += ", '" & SqlTexto(filtro("Fecha_Validez")) & "'"
        Sql += ", '" & SqlTexto(filtro("analisis")) & "'"
        Sql += ", '" & SqlTexto(filtro("unineg")) & "'"
        Sql += ", '" & SqlTexto(filtro("codloc")) & "'"
        Sql += ", '" & SqlTexto(filtro("tipoVenta")) & "'"
        Sql += ", '" & login_id & "'"
        Sql += ", '" & SqlTexto(filtro("login")) & "'"
        Sql += ", '" & SqlTexto(filtro("numCotizacion")) & "'"
        Sql += ", '" & SqlTexto(filtro("numPedido")) & "'"
        Sql += ", '" & SqlTexto(filtro("Vendedor")) & "'"
        Sql += ", '" & SqlTexto(filtro("EstadoFiltro")) & "'"

        _bd.SetSentencia(Sql)
        ' With sw empty the DataSet is returned. With sw non-empty, the command text is written
        ' back through the ByRef sw, CerrarBD runs, and the function returns Nothing without
        ' executing the query.
        If sw = "" Then
            _bd.SetSentencia(Sql)
            Return _bd.ObtenerDataset
        Else
            sw = Sql
            _bd.CerrarBD()
        End If
    End Function
#Region "LISTADO DE VALES"
    ''' <summary>
    ''' Runs sp_venListadoVales with six quoted filter values taken as given, in the order Estado,
    ''' CodDoc, FecIni, FecFin, Vendedor, Pago, and calls CerrarBD after the DataSet is obtained.
    ''' </summary>
    Public Function Lista_Vales(filtro As Dictionary(Of String, String)) As DataSet
        Dim Sql As String
        Sql = "  sp_venListadoVales"
        Sql += " '" & filtro("Estado") & "'"
        Sql += ", '" & filtro("CodDoc") & "'"
        Sql += ", '" & filtro("FecIni") & "'"
        Sql += ", '" & filtro("FecFin") & "'"
        Sql += ", '" & filtro("Vendedor") & "'"
        Sql += ", '" & filtro("Pago") & "'"


        _bd.SetSentencia(Sql)
        Lista_Vales = _bd.ObtenerDataset
        _bd.CerrarBD()
    End Function
#End Region
    ''' <summary>
    ''' Same sw contract as Lista_Cotizaciones. analisis, unineg, codloc, tipoVenta, Vendedor and
    ''' numPedido are appended without quotes, so each must hold numeric text, and only
    ''' numOrdenCompra goes through SqlTexto. CerrarBD runs in both branches.
    ''' </summary>
    Public Function Lista_Pedidos(filtro As Dictionary(Of String, String), Optional ByRef sw As String = "") As DataSet
        Dim sql As String
        sql = "  sp_cotListadoPedidos"
        sql += " '" & filtro("CodDoc") & "'"
        sql += ", '" & filtro("FecIni") & "'"
        sql += ", '" & filtro("FecFin") & "'"
        sql += ", '" & filtro("Rut") & "'"
        sql += ", '" & filtro("Estado") & "'"
        sql += ", '" & filtro("Fecha_Validez") & "'"
        sql += ", " & filtro("analisis")
        sql += ", " & filtro("unineg")
        sql += ", " & filtro("codloc")
        sql += ", " & filtro("tipoVenta")
        sql += ", '" & login_id & "'"
        sql += ", '" & filtro("login") & "'"
        sql += ", " & filtro("Vendedor")
        sql += ", " & filtro("numPedido")
        sql += ", '" & SqlTexto(filtro("numOrdenCompra")) & "'"
        If sw = "" Then
            _bd.SetSentencia(sql)
            Lista_Pedidos = _bd.ObtenerDataset
        Else
            sw = sql
        End If
        _bd.CerrarBD()
    End Function
    ''' <summary>
    ''' Same argument order and quoting as Lista_Pedidos, against sp_cotListadoCotizacionPVT, except
    ''' that numOrdenCompra is quoted without SqlTexto.
    ''' </summary>
    Public Function Lista_Cotizaciones_PVT(filtro As Dictionary(Of String, String), Optional ByRef sw As String = "") As DataSet
        Dim sql As String
        sql = "  sp_cotListadoCotizacionPVT"
        sql += " '" & filtro("CodDoc") & "'"
        sql += ", '" & filtro("FecIni") & "'"
        sql += ", '" & filtro("FecFin") & "'"
        sql += ", '" & filtro("Rut") & "'"
        sql += ", '" & filtro("Estado") & "'"
        sql += ", '" & filtro("Fecha_Validez") & "'"
        sql += ", " & filtro("analisis")
        sql += ", " & filtro("unineg")
        sql += ", " & filtro("codloc")
        sql += ", " & filtro("tipoVenta")
        sql += ", '" & login_id & "'"
        sql += ", '" & filtro("login") & "'"
        sql += ", " & filtro("Vendedor")
        sql += ", " & filtro("numPedido")
        sql += ", '" & filtro("numOrdenCompra") & "'"
        If sw = "" Then
            _bd.SetSentencia(sql)
            Lista_Cotizaciones_PVT = _bd.ObtenerDataset
        Else
            sw = sql
        End If
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' The numdoc parameter shadows the numdoc property, so the argument is used as the quotation
    ''' number. Each matching type-2 number is preceded by CR LF: rows 10 and 11 give a leading line
    ''' break, then 10, a line break and 11. No rows give an empty string.
    ''' </summary>
    Public Function ListaNP(numdoc As String) As String
        Dim sql As String
        Dim respuesta As String

        respuesta = ""
        sql = "SELECT numdoc FROM CotNOTAPEDIDO WHERE COTIZACION =" & numdoc
        sql += " AND CODDOC = 2"

        Dim DR As SqlDataReader
        DR = _bd.obtenerDatos(sql, 180)
        While DR.Read
            If IsDBNull(DR("numdoc")) = False Then
                respuesta = respuesta + Chr(13) + Chr(10) + DR("numdoc").ToString
            End If
        End While
        DR.Close()
        _bd.CerrarBD()

        Return respuesta
    End Function
    ''' <summary>
    ''' Calls sp_cotActualiza_EstadoNP for doc and returns True only when the first returned row has
    ''' a non-null estado. Any failure reaches the caller as a plain Exception whose message starts
    ''' with a fixed prefix. The Finally block closes the reader and calls CerrarBD even after the
    ''' Return statements.
    ''' </summary>
    Public Function ActualizaEstadoNP(doc As Long) As Boolean
        Dim sql As String
        Dim respuesta As String = ""
        Dim DR As SqlDataReader = Nothing

        Try
            ' SQL que construye la llamada al procedimiento almacenado
            sql = "EXEC sp_cotActualiza_EstadoNP " & doc
            ' Se espera que el procedimiento almacenado devuelva el estado actualizado del pedido o cotización
            DR = _bd.obtenerDatos(sql, 180)
            If DR.Read() Then
                ' Verifica si el campo 'estado' no es nulo en el resultado de la consulta
                If Not IsDBNull(DR("estado")) Then
                    Return True
                Else
                    ' El estado es nulo, indicando que no se pudo actualizar
                    Return False
                End If
            Else
                ' No hay datos devueltos, indicando que no se pudo encontrar el pedido o cotización
                Return False
            End If
        Catch ex As Exception
            ' Manejo de la excepción si ocurre un error durante la ejecución del SQL
            Throw New Exception("Error al actualizar el estado NP: " & ex.Message)
        Finally
            ' Asegura que el lector se cierre y los recursos de la base de datos se liberen
            If DR IsNot Nothing AndAlso Not DR.IsClosed Then
                DR.Close()
            End If
            _bd.CerrarBD()
        End Try
    End Function
    ''' <summary>
    ''' Runs the same procedure for _numdoc and returns the last non-null estado over all rows,
    ''' converted to Integer. With no rows it returns _estado converted to Integer, so _estado must
    ''' then hold numeric text.
    ''' </summary>
    Public Function ActualizaEstadoNP() As Integer
        Dim sql As String
        Dim respuesta As Integer

        respuesta = _estado
        sql = "EXEC sp_cotActualiza_EstadoNP " & _numdoc
        Dim DR As SqlDataReader
        DR = _bd.obtenerDatos(sql, 180)
        While DR.Read
            If IsDBNull(DR("estado")) = False Then
                respuesta = DR("estado").ToString()
            End If
        End While
        DR.Close()
        _bd.CerrarBD()
        Return respuesta
    End Function
    ''' <summary>
    ''' Sends a blocking HTTP POST of the given detail ids, with idContrato, idEmpresa and a bearer
    ''' token read from Sistema_de_Ventas.MdlVariables. It returns True only for status 200 or 204,
    ''' and every handled error is shown in a message box and returns False.
    ''' </summary>
    Public Function ActualizaEstadoNPAsyncApi(detalles As List(Of Long)) As Boolean
        Dim respuesta As Boolean
        Dim idcontrato = Sistema_de_Ventas.MdlVariables.idContrato
        Dim idEmpresa = Sistema_de_Ventas.MdlVariables.idEmpresa
        Dim url As String = "https://api8.prixuserp.example/peldarex/puntodeventas/refencias/actualizar"
        ' Crear la solicitud HTTPWebRequest
        Dim request As HttpWebRequest = WebRequest.Create(url)
        request.Method = "POST"
        request.ContentType = "application/json"
        ' For ids 5 and 9 the serialized body is
        ' {"encabezado":{"idContrato":…,"idEmpresa":…},"detalles":[{"idnotapedidodetalle":5},{"idnotapedidodetalle":9}]}.
        Dim listaCodigosNp = detalles.Select(Function(d) New With {.idnotapedidodetalle = d}).ToList
        Dim objeto = New With {.encabezado = New With {.idContrato = idcontrato, .idEmpresa = idEmpresa}, .detalles = listaCodigosNp}
        Dim serializer As New JavaScriptSerializer()
        Dim json As String = serializer.Serialize(objeto)

        Dim token = Sistema_de_Ventas.MdlVariables.token
        request.Headers.Add("Authorization", "Bearer " & token)
        ' Escribir el JSON en el cuerpo de la solicitud
        Using streamWriter = New StreamWriter(request.GetRequestStream())
            streamWriter.Write(json)
            streamWriter.Flush()
        End Using
        Try
            ' Enviar la solicitud y obtener la respuesta
            Using response As HttpWebResponse = request.GetResponse()
                ' HttpWebRequest.GetResponse throws WebException for error status codes, so this
                ' test only separates 200 and 204 from other non-error codes such as 201, which
                ' return False.
                If response.StatusCode = HttpStatusCode.OK OrElse response.StatusCode = HttpStatusCode.NoContent Then
                    Using reader As StreamReader = New StreamReader(response.GetResponseStream())
                        Dim responseFromServer As String = reader.ReadToEnd()
                        Return True
                    End Using
                Else
                    Return False
                End If
            End Using
        Catch ex As WebException
            ' Manejar la excepción de solicitud web
            If ex.Response IsNot Nothing Then
                ' For an HTTP error the server's response body is shown; without a response, as
                ' with a timeout, the exception message is shown instead.
                Using errorResponse As HttpWebResponse = ex.Response
                    Using reader As StreamReader = New StreamReader(errorResponse.GetResponseStream())
                        Dim responseFromServer As String = reader.ReadToEnd()
                        MessageBox.Show($"Se produjo un error al intentar la solicitud: {responseFromServer}", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Using
                End Using
            Else
                MessageBox.Show($"Se produjo un error al intentar la solicitud: {ex.Message}", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            Return False
        Catch ex As Exception
            ' Manejar otras excepciones
            MessageBox.Show($"Se produjo un error inesperado: {ex.Message}", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Empties the referencias column of type-2 document numdoc and returns EjecutarSQL's result
    ''' after CerrarBD.
    ''' </summary>
    Public Function Limpiareferencias() As Boolean
        Dim respuesta As Boolean = False
        Dim sql As String = ""
        Dim DR As SqlDataReader
        sql = "UPDATE COTNOTAPEDIDO SET referencias='' WHERE CODDOC=2 AND NUMDOC= " & numdoc
        respuesta = _bd.EjecutarSQL(sql, False, True)
        _bd.CerrarBD()
        Return respuesta
    End Function

    ''' <summary>
    ''' Builds the print DataSet on its own SqlConnection opened from StrCon rather than through
    ''' _bd. One adapter is reused, with its command text swapped before each Fill: Parametros and
    ''' Empresa first, then the header procedure chosen by diseño. The Using block disposes the
    ''' connection even when a Fill throws.
    ''' </summary>
    Public Function Ds_Plantilla(diseño As Integer, tipo As Integer, numcot As Long, Optional numDecimales As Integer = 0) As DataSet
        Dim ds As New DataSet
        Dim sql As String = ""
        Using cnx As SqlConnection = New SqlConnection(StrCon)
            cnx.Open()
            Dim da As New SqlDataAdapter(sql, cnx)
            ds.DataSetName = "Datos"
            'PARAMETROS 
            sql = "select coment as Observaciones,nombre_iso_cot as Nombre_ISO ,version_iso_cot as Version_ISO,ultactualizacion as ULTIMA_ACTUALIZACION FROM cotParametros"
            da.SelectCommand.CommandText = sql
            da.Fill(ds, "Parametros")
            sql = "sp_cotPlantilla_Empresa " & rutempresa.ToString
            da.SelectCommand.CommandText = sql
            da.Fill(ds, "Empresa")
            'ENCABEZADO 
            Select Case diseño
                ' Designs 0 to 5 share sp_cotPlantillaCotizacion with tipo, numcot, diseño and
                ' numDecimales, and a CommandTimeout of 350 seconds set only here. Design 6 calls
                ' sp_venPlantilla_ComandasBoleta with numcot first and tipo second. Any other
                ' diseño runs no header query.
                Case 0, 1, 2, 3, 4, 5
                    sql = "sp_cotPlantillaCotizacion " & tipo
                    sql += "," & numcot
                    sql += "," & diseño
                    sql += ", " & numDecimales
                    da.SelectCommand.CommandTimeout = 350
                    da.SelectCommand.CommandText = sql
                    da.Fill(ds, "Encabezado")

                Case 6
                    sql = "sp_venPlantilla_ComandasBoleta " & numcot
                    sql += "," & tipo
                    da.SelectCommand.CommandText = sql
                    da.Fill(ds, "Encabezado")

            End Select
            ' A Fill into the name Encabezado stores further result sets as Encabezado1,
            ' Encabezado2 and so on, so indexes 2, 3 and 4 are renamed Encabezado, Detalle and
            ' Impuesto Adicional. This needs the two earlier fills to give one table each and the
            ' header procedure to return at least three result sets; otherwise Tables(n) throws or
            ' renames a different table.
            ds.Tables(2).TableName = "Encabezado"
            'DETALLE
            ds.Tables(3).TableName = "Detalle"
            'IMPUESTOS ADICIONALES 
            ds.Tables(4).TableName = "Impuesto Adicional"
            cnx.Close()
        End Using

        Return ds
    End Function
#Region "LECTURA DE NPVALE"
    ''' <summary>
    ''' Finds the document number tied to a voucher for the server's current date, local and
    ''' idbalanza; vale is appended bare. The last non-null np is written through numdoc and the
    ''' result becomes True. With no such row the Object result stays Nothing.
    ''' </summary>
    Public Function LeeNPVale(vale As String, local As Integer, idbalanza As Integer) As Object
        Dim sql As String
        Dim respuesta As String

        respuesta = ""

        sql = "   SELECT np FROM PvtVales"
        sql = sql & "   WHERE vale = " & vale
        sql = sql & "   AND LOCAL = " & local
        sql = sql & "   AND idbalanza = " & idbalanza
        sql = sql & "   AND convert(date,dtvale) = convert(date,GETDATE())"

        Dim DR As SqlDataReader
        DR = _bd.obtenerDatos(sql, 180)
        While DR.Read
            If IsDBNull(DR("np")) = False Then
                numdoc = DR("np")
                LeeNPVale = True
            End If
        End While
        DR.Close()
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Stamps the voucher on type-2 document numdoc and inserts the matching PvtVales row, both
    ''' statements in one batch sent through a single EjecutarSQL call. numdoc, local and precio
    ''' (stored as monto) are inserted bare.
    ''' </summary>
    Public Function Grabar_vALE(vale As String, fechavale As Date, idbalanza As String, xml As String, local As Integer, codigobarras As String) As Boolean
        Dim host As String
        Dim ip As String
        Try
            ' host becomes the machine name followed by its first resolved address, as in "CAJA1 -
            ' " plus that address. If the name lookup fails, host stays Nothing and SqlTexto turns
            ' it into empty text; if only the address lookup fails, the name alone is kept.
            host = System.Net.Dns.GetHostName
            ip = System.Net.Dns.GetHostEntry(host).AddressList(0).ToString
            If ip <> "" Then host = host & " - " & ip
        Catch
            ip = ""
        End Try

        Dim ini As String = ""
        Dim sql As String

        sql = "   UPDATE CotNOTAPEDIDO "
        sql = sql & "  SET vale = '" & SqlTexto(vale) & "'"
        ' fechavale is joined through VB's default Date-to-String conversion, which follows the
        ' current culture and adds the time when it is not midnight; the server must accept that
        ' text in both the update and the insert.
        sql = sql & "  ,fechavale = '" & fechavale & "'"
        sql = sql & "  ,balanza = '" & SqlTexto(idbalanza) & "'"
        sql = sql & "    WHERE coddoc = 2 AND NUMDOC = " & numdoc
        sql += " INSERT INTO  PvtVales(vale, dtvale,local, np, monto, idbalanza,xml,host,codigobarras,loging) VALUES "
        sql += "("
        sql = sql & " '" & SqlTexto(vale) & "'"
        sql = sql & " ,'" & fechavale & "'"
        sql = sql & " ," & local
        sql = sql & " ," & numdoc
        sql = sql & " ," & precio
        sql = sql & " ,'" & SqlTexto(idbalanza) & "'"
        sql = sql & " ,'" & SqlTexto(xml) & "'"
        sql = sql & " ,'" & SqlTexto(host) & "'"
        sql = sql & " ,'" & SqlTexto(codigobarras) & "'"
        sql = sql & " ,'" & login_id & "'"
        sql += ")"
        Grabar_vALE = _bd.EjecutarSQL(sql, False, True)
        _bd.CerrarBD()
    End Function

#End Region

    ''' <summary>
    ''' Returns True when at least one PvtVales row matches the voucher, local, idbalanza and day.
    ''' The day is sent as fechavale.ToShortDateString, a culture-dependent string that SQL Server
    ''' converts for the comparison.
    ''' </summary>
    Public Function LeeVale(vale As String, fechavale As Date, local As Integer, idbalanza As Integer) As Boolean
        number_ex = 0
        LeeVale = False
        Dim sql As String
        Dim respuesta As String
        respuesta = ""
        sql = "  SELECT NP FROM PvtVales WHERE "
        sql = sql & " vale = " & vale

        sql = sql & " AND     convert(date,dtvale) ='" & fechavale.ToShortDateString & "'"
        sql = sql & " AND LOCAL = " & local
        sql = sql & " AND idbalanza = " & idbalanza

        Dim DR As SqlDataReader
        DR = _bd.obtenerDatos(sql, 180)
        ' The loop only drains the reader; any matching row sets the result.
        While DR.Read
            LeeVale = True
        End While
        DR.Close()
        _bd.CerrarBD()

    End Function

    Public Function Ds_Promocion(diseño As Integer, idcupon As String) As DataSet
        Dim ds As New DataSet
        Dim sql As String = ""

        Using cnx As SqlConnection = New SqlConnection(StrCon)
            cnx.Open()

            Dim da As New SqlDataAdapter(sql, cnx)
            ds.DataSetName = "Datos"
            'DATOS DE LA EMPRESA
            Dim dsCupon As New DataSet
            Dim dtempresa As New DataTable("dtempresa")
            da.SelectCommand.CommandText = "sp_Registro_Sel 0" & rutempresa
            da.SelectCommand.CommandText += " SELECT * from pvtpromociones WHERE tipo=1 AND idpromocion=@idcupon"
            da.SelectCommand.Parameters.AddWithValue("@idcupon", If(idcupon, ""))
            da.Fill(dsCupon)
            Dim dtpromocion As New DataTable("dtpromocion")

            ' Copies are taken because a DataTable can belong to only one DataSet; the originals
            ' stay owned by dsCupon.
            dtempresa = dsCupon.Tables(0).Copy
            dtpromocion = dsCupon.Tables(1).Copy

            ' These TableName assignments are replaced by the renaming at the end, which sets the
            ' names the result carries.
            dtempresa.TableName = "DtEmpresa"

            dtpromocion.TableName = "DtTableName"

            ' The Cupon table gets four text columns and no rows; nothing in this method adds rows
            ' to it.
            Dim dt As New DataTable("dtname")
            dt.Columns.Add("Descripcion")
            dt.Columns.Add("NumeroCupon")
            dt.Columns.Add("Vendedor")
            dt.Columns.Add("NumeroDocumento")

            ds.Tables.Add(dtempresa.Copy)

            ds.Tables.Add(dt)
            ds.Tables.Add(dtpromocion.Copy)
            ds.DataSetName = "DATOS"
            ' Final order and names: 0 Datos Empresa, 1 Cupon, 2 Datos Promoción.
            ds.Tables(0).TableName = "Datos Empresa"
            ds.Tables(1).TableName = "Cupon"
            ds.Tables(2).TableName = "Datos Promoción"
            cnx.Close()
        End Using

        Return ds
    End Function

    ''' <summary>
    ''' Sets the vendedor of type-2 document _numdoc to codven, ignores EjecutarSQL's result, and
    ''' returns _estado converted to Integer rather than anything about the update.
    ''' </summary>
    Public Function ActualizaVendedor(codven As Long) As Integer
        Dim Sql As String
        Dim respuesta As Integer

        respuesta = _estado
        Sql = "update cotnotapedido "
        Sql += " SET vendedor=" & codven
        Sql += "   WHERE coddoc = 2 And numdoc = " & _numdoc
        _bd.EjecutarSQL(Sql, False, True)
        _bd.CerrarBD()
        Return respuesta

    End Function

    ''' <summary>
    ''' Checks whether another type-2 document of the same cliente already carries this
    ''' orden_compra. On a match, rnumdoc receives that document's number (0 when the column is
    ''' null) and True is returned; otherwise rnumdoc is left unchanged. With numdoc 500, cliente 77
    ''' and order OC-9, an existing document 480 with the same client and order returns True and
    ''' sets rnumdoc to 480.
    ''' </summary>
    Public Function OrdenEnUso(ByRef rnumdoc As Object) As Boolean
        Dim DR As SqlDataReader
        Dim Sql As String

        OrdenEnUso = False

        Sql = "   SELECT numdoc FROM CotNotaPedido "
        ' The current numdoc is excluded, so re-saving an existing document does not match itself.
        Sql = Sql & "  WHERE coddoc=2 AND numdoc <> " & _numdoc
        Sql = Sql & "  AND cliente = " & _cliente
        Sql = Sql & "  AND    (orden_compra = '" & _orden_compra & "')"

        DR = _bd.obtenerDatos(Sql, 180)

        If IsNothing(DR) = False Then
            If DR.Read Then
                If IsDBNull(DR("numdoc")) = False Then rnumdoc = DR("numdoc") Else rnumdoc = 0
                OrdenEnUso = True
            End If
        End If
        If IsNothing(DR) = False Then DR.Close()

        _bd.CerrarBD()

    End Function


    ''' <summary>
    ''' Looks up the article whose codbus equals cod_articulo and copies nomart. With no row nomart
    ''' is cleared and False is returned; with a null nomart column the previous name is kept and
    ''' True is returned.
    ''' </summary>
    Public Function LeerNomArtImport() As Boolean
        Dim sql As String
        Dim DR As SqlDataReader

        LeerNomArtImport = False

        sql = "select * from invArticulos"
        sql = sql & "     where codbus =  '" & _cod_articulo & "'"

        DR = _bd.obtenerDatos(sql, 180)

        If DR.Read Then
            If IsDBNull(DR("nomart")) = False Then nomart = DR("nomart")
            LeerNomArtImport = True
        Else
            nomart = ""
        End If
        DR.Close()
        _bd.CerrarBD()

    End Function


    ''' <summary>
    ''' Recomputes two totals on the server from the stored subtotal, not from this instance's
    ''' fields: subtotal 1000 gives mon_iva 190 and precio 1189 (1000 × 1.19 − 1).
    ''' </summary>
    Public Function ActualizaTotalesEncabezado() As Boolean
        Dim Sql As String
        Sql = "UPDATE " & "CotNotaPedido set  "
        Sql += "   mon_iva = subtotal * 0.19"
        Sql += " , precio = (subtotal * 1.19)-1"
        Sql += " WHERE "
        Sql += " CODDOC = " & _coddoc
        Sql += " AND NUMDOC = " & _numdoc
        Return _bd.EjecutarSQL(Sql, False, True)
    End Function

    ''' <summary>
    ''' Changes only tipoVenta of type-2 document _numdoc. The value is appended without quotes, so
    ''' it must be numeric text.
    ''' </summary>
    Public Function ActualizaDestinoNP() As Boolean
        Dim Sql As String
        Sql = "UPDATE " & "CotNotaPedido set  "
        Sql += "   tipoVenta = " & _tipoVenta
        Sql += " WHERE "
        Sql += " CODDOC = 2 "
        Sql += " AND NUMDOC = " & _numdoc
        Return _bd.EjecutarSQL(Sql, False, True)
    End Function

    ''' <summary>
    ''' Computes the pending quantity of one detail line as its cantidad minus everything already
    ''' picked for that idlinea; ISNULL makes a line with no picking return its full quantity. With
    ''' cantidad 10 and pickings of 3 and 2, saldo is 5 and goes into cantidadDetalle.
    ''' </summary>
    Public Function LeerCantidadLineaDetalle(idlineaDetalle As String) As Boolean
        Dim sql As String
        Dim DR As SqlDataReader

        LeerCantidadLineaDetalle = False

        sql = "SELECT (cotNotaPedidoDetalle.cantidad - isnull(sum(CotNpPicking.cantidad),0)) as saldo "
        sql &= " FROM cotNotaPedidoDetalle"
        sql &= " LEFT OUTER JOIN CotNpPicking on cotNotaPedidoDetalle.idlinea = CotNpPicking.idlinea"
        sql = sql & " WHERE cotNotaPedidoDetalle.idlinea =  '" & idlineaDetalle & "'"
        sql &= " GROUP BY cotNotaPedidoDetalle.cantidad"

        DR = _bd.obtenerDatos(sql, 180)

        If DR.Read Then
            If IsDBNull(DR("saldo")) = False Then cantidadDetalle = DR("saldo")
            LeerCantidadLineaDetalle = True
        Else
            ' When the line is not found, False is returned, cantidadDetalle keeps its previous
            ' value and nomart is cleared.
            nomart = ""
        End If
        DR.Close()
        _bd.CerrarBD()

    End Function

    ''' <summary>
    ''' Deletes every venReferencias row for the given codsii and numinv using only the arguments,
    ''' none of the instance fields, and returns EjecutarSQL's result.
    ''' </summary>
    Public Function EliminaVenReferencia(codsii As Integer, numinv As Integer) As Boolean
        Dim sql As String
        sql = "  DELETE FROM venReferencias"
        sql += " WHERE "
        sql += " codsii = " & codsii
        sql += " AND numinv = " & numinv
        Return _bd.EjecutarSQL(sql, False, True)
    End Function

    ''' <summary>
    ''' Calls sp_venTraspaso_inv with numdoc, cliente, fecha_ingreso, codbod, subtotal, cantidad and
    ''' login_id. Commas in subtotal and cantidad are turned into dots, so decimal text written with
    ''' a comma, such as 12,5, reaches the server as 12.5.
    ''' </summary>
    Public Function Traspaso() As Boolean
        Dim sql As String
        sql = "sp_venTraspaso_inv " & _numdoc
        sql = sql & ", " & _cliente
        sql = sql & ", '" & _fecha_ingreso & "'"
        sql = sql & ", " & _codbod
        sql = sql & ", " & _subtotal.Replace(",", ".")
        sql = sql & ", " & _cantidad.Replace(",", ".")
        sql = sql & ", '" & login_id & "'"
        Return _bd.EjecutarSQL(sql, False, True)
    End Function
End Class
