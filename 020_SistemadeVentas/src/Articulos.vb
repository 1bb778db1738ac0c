' Holds one inventory article's fields in memory and moves them to and from the Inventarios
' database through the BD object created in the constructor. The read methods build a
' stored-procedure call or SELECT, copy each non-NULL column into its backing field and set
' _isondatabase; Grabar later uses that flag to choose between UPDATE and INSERT, and Borrar needs
' it before deleting. Text values pass through TextoSql and numeric text through NumeroSql before
' being spliced into the SQL, and a save or delete ends with a sync notification. Further groups
' handle stock counts, colours, sizes, characteristics, equivalents, price lists and stock totals
' with the same pattern of filling fields from one row. Many methods close the reader and then
' call CerrarBD, so a single instance runs its queries one after another rather than keeping a
' connection open.
#Region "Imports"
Imports DevComponents.DotNetBar
Imports System.Linq
Imports System.Data.SqlClient
Imports PeldarexControles
Imports Newtonsoft.Json
Imports PeldarexUtiles
#End Region

''' <summary>
''' An instance is stateful: read methods overwrite only the fields whose columns come back
''' non-NULL, so reusing one object for a second article can leave values from the first one in
''' place. Many unrelated lookups (colour, size, stock count, list cost, last price) also set or
''' clear the shared _isondatabase flag, so the last lookup before Grabar decides whether Grabar
''' updates or inserts.
''' </summary>
Public Class Articulos
#Region "Atributos"
    ''' <summary>
    ''' Backing fields for the properties below. Many quantities and codes are kept as String so
    ''' they can be passed straight to NumeroSql or TextoSql when SQL is built. _precio starts at
    ''' "0", so an INSERT writes a zero price when no price was set. _bd is created once per
    ''' instance and serves every query. _isondatabase records whether the current key was last
    ''' found in or saved to the database. _caracteristicaConocida tells Grabar whether
    ''' _caracteristica holds a real stored value.
    ''' </summary>
    Private _codfam As String,
        _codsub As String,
        _codart As String,
        _codbar As String,
        _nomart As String,
        _nomart2 As String,
        _coment As String,
        _monori As String,
        _coduni As String,
        _precio As String = "0",
        _medalt As String,
        _faccon As String,
        _unidadesEnvase As Decimal,
        _pesoEnvase As Decimal,
        _unidadesCaja As Decimal,
        _pesoCaja As Decimal,
        _codalt As String,
        _codbus As String,
        _stomin As String,
        _stomax As String,
        _stogen As String,
        _costo As String,
        _salini As String,
        _saldo As String,
        _proced As String,
        _idJumpSeller As Integer,
        _idWooCommerce As Integer,
        _peso As Decimal,
        _ancho As Decimal,
        _alto As Decimal,
        _largo As Decimal,
        _marca As String,
        _ubiinv1 As String,
        _ubiinv2 As String,
        _ubiinv3 As String,
        _ubiinv4 As String,
        _ubiinv5 As String,
        _ubiinv6 As String,
        _imagen1 As String,
        _imagen2 As String,
        _imagen3 As String,
        _imagen4 As String,
        _imagen5 As String,
        _imagen6 As String,
        _imp_adi As String,
        _bd As BD,
        _isondatabase As Boolean,
        _preciovar As String,
        _balanza As String,
        _controlstock As String,
        _abruni As String,
        _compuesto As String,
        _fechaing As String,
        _editadesc As String,
        _validastock As Long,
        _validastockNP As Long,
        _fechacosto As Date,
        _stockbodega As String,
        _impbase As String,
        _impvariable As String,
        _exento As String,
        _existe As String,
        _talla As String,
        _color As String,
        _codColor As String,
        _descripcionColor As String,
        _colornuevo As Integer,
        _codTalla As String,
        _descripcionTalla As String,
        _tallanuevo As Integer,
        _codCaracteristica As String,
        _descripcionCaracteristica As String,
        _caracteristicanuevo As Integer,
        _costoLista As String,
        _codLista As String,
        _restringido As String,
        _preferente As String,
        _estadorestringido As String,
        _codequivalente As String,
        _numeroequivalente As Integer,
        _activoWooCommerce As Integer,
        _activoJumpSeller As Integer,
        _precioListaEcommerce As Decimal,
        _sistema As Integer,
        _exentoArt As Integer,
        _selExento As Integer,
        _idImagenJumpSeller As Integer,
        _idImagenWooCommerce As Integer,
        _codbarType As Integer,
        _ultimoPrecioCompra As Decimal,
        _idZonaImpresion As Integer,
        _caracteristica As Integer,
        _caracteristicaConocida As Boolean
#End Region

#Region "Propiedades"
    ''' <summary>
    ''' Auto-implemented, so its backing field is _Comision, which Leer assigns directly. Grabar
    ''' writes it through F2_FormattedValue in both branches. LeerBus and Leer copy it only when the
    ''' procedure returns a comision column.
    ''' </summary>
    Public Property Comision As Decimal

    ''' <summary>
    ''' Filled by precioListaEcom from a price list's valorBruto1. It is not read from the article
    ''' row or written by Grabar.
    ''' </summary>
    Public Property precioListaEcommerce As Decimal
        Get
            Return _precioListaEcommerce
        End Get
        Set(ByVal value As Decimal)
            _precioListaEcommerce = value
        End Set
    End Property

    ''' <summary>
    ''' Every query and statement in the class goes through this BD instance. Each method that
    ''' finishes with CerrarBD hands the connection back before the next call.
    ''' </summary>
    Public Sub New(strCon As String)
        _bd = New BD(strCon)
    End Sub

    Public Property peso As Decimal
        Get
            Return _peso
        End Get
        Set(ByVal Value As Decimal)
            _peso = Value
        End Set
    End Property

    Public Property alto As Decimal
        Get
            Return _alto
        End Get
        Set(ByVal Value As Decimal)
            _alto = Value
        End Set
    End Property

    Public Property largo As Decimal
        Get
            Return _largo
        End Get
        Set(ByVal Value As Decimal)
            _largo = Value
        End Set
    End Property

    Public Property marca As String
        Get
            Return _marca
        End Get
        Set(ByVal Value As String)
            _marca = Value
        End Set
    End Property

    Public Property ancho As Decimal
        Get
            Return _ancho
        End Get
        Set(ByVal Value As Decimal)
            _ancho = Value
        End Set
    End Property

    Public Property codfam As String
        Get
            Return _codfam
        End Get
        Set(ByVal Value As String)
            _codfam = Value
        End Set
    End Property

    Public Property codsub As String
        Get
            Return _codsub
        End Get
        Set(ByVal Value As String)
            _codsub = Value
        End Set
    End Property

    Public Property codart As String
        Get
            Return _codart
        End Get
        Set(ByVal Value As String)
            _codart = Value
        End Set
    End Property

    Public Property codbar As String
        Get
            Return _codbar
        End Get
        Set(ByVal Value As String)
            _codbar = Value
        End Set
    End Property

    Public Property nomart As String
        Get
            Return _nomart
        End Get
        Set(ByVal Value As String)
            _nomart = Value
        End Set
    End Property

    Public Property nomart2 As String
        Get
            Return _nomart2
        End Get
        Set(ByVal Value As String)
            _nomart2 = Value
        End Set
    End Property

    Public Property idJumpSeller As Integer
        Get
            Return _idJumpSeller
        End Get
        Set(ByVal Value As Integer)
            _idJumpSeller = Value
        End Set
    End Property

    Public Property idWooCommerce As Integer
        Get
            Return _idWooCommerce
        End Get
        Set(ByVal Value As Integer)
            _idWooCommerce = Value
        End Set
    End Property

    Public Property coment As String
        Get
            Return _coment
        End Get
        Set(ByVal Value As String)
            _coment = Value
        End Set
    End Property

    ''' <summary>
    ''' The property is Long but the field is String. The setter stores the number as text, the
    ''' getter converts the text back implicitly, and Grabar sends the text through NumeroSql. A
    ''' non-numeric value copied into the field from the database would make the getter throw an
    ''' InvalidCastException. coduni, medalt, proced and codunipro follow the same shape.
    ''' </summary>
    Public Property monori As Long
        Get
            Return _monori
        End Get
        Set(ByVal Value As Long)
            _monori = Value
        End Set
    End Property

    ''' <summary>
    ''' Same Long-over-String pattern as monori. Leer, LeerBus, LeerStockCosto, LeerJumpseller and
    ''' LeerAlternativo all copy this column.
    ''' </summary>
    Public Property coduni As Long
        Get
            Return _coduni
        End Get
        Set(ByVal Value As Long)
            _coduni = Value
        End Set
    End Property

    ''' <summary>
    ''' Written only by the INSERT branch of Grabar. An UPDATE never changes the stored price.
    ''' UltimoPrecio also overwrites this field with the last purchase unit price.
    ''' </summary>
    Public Property precio As String
        Get
            Return _precio
        End Get
        Set(ByVal Value As String)
            _precio = Value
        End Set
    End Property

    ''' <summary>
    ''' Long over a String field, like monori.
    ''' </summary>
    Public Property medalt As Long
        Get
            Return _medalt
        End Get
        Set(ByVal Value As Long)
            _medalt = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored as text and sent through NumeroSql by Grabar, so a value such as "2,5" is saved as
    ''' 2.5.
    ''' </summary>
    Public Property faccon As String
        Get
            Return _faccon
        End Get
        Set(ByVal Value As String)
            _faccon = Value
        End Set
    End Property

    ''' <summary>
    ''' Decimal packaging figures. Grabar writes them with ToString and a comma-to-dot replacement
    ''' so cultures that use a decimal comma still produce valid SQL literals.
    ''' </summary>
    Public Property unidadesEnvase As Decimal
        Get
            Return _unidadesEnvase
        End Get
        Set(ByVal Value As Decimal)
            _unidadesEnvase = Value
        End Set
    End Property

    Public Property pesoEnvase As Decimal
        Get
            Return _pesoEnvase
        End Get
        Set(ByVal Value As Decimal)
            _pesoEnvase = Value
        End Set
    End Property

    Public Property unidadesCaja As Decimal
        Get
            Return _unidadesCaja
        End Get
        Set(ByVal Value As Decimal)
            _unidadesCaja = Value
        End Set
    End Property

    Public Property pesoCaja As Decimal
        Get
            Return _pesoCaja
        End Get
        Set(ByVal Value As Decimal)
            _pesoCaja = Value
        End Set
    End Property

    Public Property codalt As String
        Get
            Return _codalt
        End Get
        Set(ByVal Value As String)
            _codalt = Value
        End Set
    End Property

    Public Property codbus As String
        Get
            Return _codbus
        End Get
        Set(ByVal Value As String)
            _codbus = Value
        End Set
    End Property

    ''' <summary>
    ''' stomin and stomax normally come from the article row. StockCritico replaces both with the
    ''' warehouse-specific minimum and maximum from invCritico.
    ''' </summary>
    Public Property stomin As String
        Get
            Return _stomin
        End Get
        Set(ByVal Value As String)
            _stomin = Value
        End Set
    End Property

    Public Property stomax As String
        Get
            Return _stomax
        End Get
        Set(ByVal Value As String)
            _stomax = Value
        End Set
    End Property

    ''' <summary>
    ''' The INSERT branch of Grabar writes this field and the UPDATE branch does not. StockGeneral
    ''' resets it to "0" and then fills it with a summed stock total.
    ''' </summary>
    Public Property stogen As String
        Get
            Return _stogen
        End Get
        Set(ByVal Value As String)
            _stogen = Value
        End Set
    End Property

    ''' <summary>
    ''' Grabar replaces any non-numeric cost with "0" before saving, and only the INSERT branch
    ''' writes it. guardarArticuloEquivalente also sends it with commas turned into dots.
    ''' </summary>
    Public Property costo As String
        Get
            Return _costo
        End Get
        Set(ByVal Value As String)
            _costo = Value
        End Set
    End Property

    Public Property salini As String
        Get
            Return _salini
        End Get
        Set(ByVal Value As String)
            _salini = Value
        End Set
    End Property

    Public Property saldo As String
        Get
            Return _saldo
        End Get
        Set(ByVal Value As String)
            _saldo = Value
        End Set
    End Property

    ''' <summary>
    ''' Long over a String field, like monori.
    ''' </summary>
    Public Property proced As Long
        Get
            Return _proced
        End Get
        Set(ByVal Value As Long)
            _proced = Value
        End Set
    End Property

    Public Property ubiinv1 As String
        Get
            Return _ubiinv1
        End Get
        Set(ByVal Value As String)
            _ubiinv1 = Value
        End Set
    End Property

    Public Property ubiinv2 As String
        Get
            Return _ubiinv2
        End Get
        Set(ByVal Value As String)
            _ubiinv2 = Value
        End Set
    End Property

    Public Property ubiinv3 As String
        Get
            Return _ubiinv3
        End Get
        Set(ByVal Value As String)
            _ubiinv3 = Value
        End Set
    End Property

    Public Property ubiinv4 As String
        Get
            Return _ubiinv4
        End Get
        Set(ByVal Value As String)
            _ubiinv4 = Value
        End Set
    End Property

    Public Property ubiinv5 As String
        Get
            Return _ubiinv5
        End Get
        Set(ByVal Value As String)
            _ubiinv5 = Value
        End Set
    End Property

    Public Property ubiinv6 As String
        Get
            Return _ubiinv6
        End Get
        Set(ByVal Value As String)
            _ubiinv6 = Value
        End Set
    End Property

    Public Property imagen1 As String
        Get
            Return _imagen1
        End Get
        Set(ByVal Value As String)
            _imagen1 = Value
        End Set
    End Property

    Public Property imagen2 As String
        Get
            Return _imagen2
        End Get
        Set(ByVal Value As String)
            _imagen2 = Value
        End Set
    End Property

    Public Property imagen3 As String
        Get
            Return _imagen3
        End Get
        Set(ByVal Value As String)
            _imagen3 = Value
        End Set
    End Property

    Public Property imagen4 As String
        Get
            Return _imagen4
        End Get
        Set(ByVal Value As String)
            _imagen4 = Value
        End Set
    End Property

    Public Property imagen5 As String
        Get
            Return _imagen5
        End Get
        Set(ByVal Value As String)
            _imagen5 = Value
        End Set
    End Property

    Public Property imagen6 As String
        Get
            Return _imagen6
        End Get
        Set(ByVal Value As String)
            _imagen6 = Value
        End Set
    End Property

    ''' <summary>
    ''' Sent as a number both in the SQL from Grabar and in the sync JSON, so it must hold numeric
    ''' text or be empty.
    ''' </summary>
    Public Property imp_adi As String
        Get
            Return _imp_adi
        End Get
        Set(ByVal Value As String)
            _imp_adi = Value
        End Set
    End Property

    Public Property preciovar As String
        Get
            Return _preciovar
        End Get
        Set(ByVal value As String)
            _preciovar = value
        End Set
    End Property

    Public Property balanza As String
        Get
            Return _balanza
        End Get
        Set(ByVal value As String)
            _balanza = value
        End Set
    End Property

    Public Property abruni As String
        Get
            Return _abruni
        End Get
        Set(ByVal value As String)
            _abruni = value
        End Set
    End Property

    Public Property controlstock As String
        Get
            Return _controlstock
        End Get
        Set(ByVal value As String)
            _controlstock = value
        End Set
    End Property

    Public Property compuesto As String
        Get
            Return _compuesto
        End Get
        Set(ByVal Value As String)
            _compuesto = Value
        End Set
    End Property

    ''' <summary>
    ''' Its backing field is declared further down. LeerBus is the only read method that fills it
    ''' from the database.
    ''' </summary>
    Public Property codunipro As Long
        Get
            Return _codunipro
        End Get
        Set(ByVal Value As Long)
            _codunipro = Value
        End Set
    End Property

    ''' <summary>
    ''' Read by Leer, LeerBus and LeerJumpseller. Grabar writes it through NumeroSql and
    ''' NotificarSync sends it as a JSON number.
    ''' </summary>
    Public Property activo As String
        Get
            Return _activo
        End Get
        Set(ByVal Value As String)
            _activo = Value
        End Set
    End Property

    ''' <summary>
    ''' These backing fields are declared after the properties that use them. VB resolves class
    ''' members regardless of their order in the file.
    ''' </summary>
    Private _codunipro As String,
        _activo As String

    ''' <summary>
    ''' Auto-implemented properties whose backing fields (_stock_fisico, _stock_logico, _fec_toma,
    ''' _bod_toma) are used directly by the stock-count methods. Grabar_Toma calls Replace on both
    ''' stock fields, so both must be set; a field left as Nothing raises NullReferenceException.
    ''' </summary>
    Public Property stock_fisico As String
    Public Property stock_logico As String
    ''' <summary>
    ''' Compared against CONVERT(DATE, fecha_toma) as a quoted literal, so it must be a date text
    ''' the server can convert. It is also inserted as fecha_toma by Grabar_Toma.
    ''' </summary>
    Public Property fec_toma As String
    Public Property doc_toma As String
    ''' <summary>
    ''' The warehouse of the stock count. LeerToma, Grabar_Toma, Actualiza_Toma and Limpiar_Toma all
    ''' filter on it as quoted text.
    ''' </summary>
    Public Property bod_toma As String

    ''' <summary>
    ''' Saved as quoted text in both branches of Grabar, with no date conversion on the client side.
    ''' </summary>
    Public Property fechaing As String
        Get
            Return _fechaing
        End Get
        Set(ByVal value As String)
            _fechaing = value
        End Set
    End Property

    ''' <summary>
    ''' The UPDATE in Grabar quotes this value as text, while the INSERT passes it through
    ''' NumeroSql. On insert it must therefore be numeric text or empty, or NumeroSql throws a
    ''' FormatException before any SQL runs.
    ''' </summary>
    Public Property editadesc As String
        Get
            Return _editadesc
        End Get
        Set(ByVal value As String)
            _editadesc = value
        End Set
    End Property

    Public Property validastock As Long
        Get
            Return _validastock
        End Get
        Set(ByVal value As Long)
            _validastock = value
        End Set
    End Property

    Public Property validastockNP As Long
        Get
            Return _validastockNP
        End Get
        Set(ByVal value As Long)
            _validastockNP = value
        End Set
    End Property


    ''' <summary>
    ''' Every read that fetches this column puts 1900-01-01 here when the column is NULL, so callers
    ''' never see a zero Date from a row that was found.
    ''' </summary>
    Public Property fechacosto As Date
        Get
            Return _fechacosto
        End Get
        Set(ByVal value As Date)
            _fechacosto = value
        End Set
    End Property

    ''' <summary>
    ''' Kept as text. LeerStockCosto assigns the integer 0 to it before querying, which stores "0",
    ''' so a missed lookup reports zero stock rather than the previous article's figure.
    ''' </summary>
    Public Property stockbodega As String
        Get
            Return _stockbodega
        End Get
        Set(ByVal value As String)
            _stockbodega = value
        End Set
    End Property

    Public Property impbase As String
        Get
            Return _impbase
        End Get
        Set(ByVal value As String)
            _impbase = value
        End Set
    End Property

    Public Property impvariable As String
        Get
            Return _impvariable
        End Get
        Set(ByVal value As String)
            _impvariable = value
        End Set
    End Property

    Public Property exento As String
        Get
            Return _exento
        End Get
        Set(ByVal value As String)
            _exento = value
        End Set
    End Property
    ''' <summary>
    ''' LeerBus sets this to "0" before querying and to "1" when a row is returned. Callers can read
    ''' it as a found flag that does not depend on _isondatabase.
    ''' </summary>
    Public Property existe As String
        Get
            Return _existe
        End Get
        Set(ByVal value As String)
            _existe = value
        End Set
    End Property

    ''' <summary>
    ''' Written quoted in both Grabar branches, so the column receives the integer's text form, for
    ''' example '2'.
    ''' </summary>
    Public Property Sistema As Integer
        Get
            Return _sistema
        End Get
        Set(ByVal value As Integer)
            _sistema = value
        End Set
    End Property

    Public Property talla As String
        Get
            Return _talla
        End Get
        Set(ByVal value As String)
            _talla = value
        End Set
    End Property

    Public Property color As String
        Get
            Return _color
        End Get
        Set(ByVal value As String)
            _color = value
        End Set
    End Property

    Public Property codColor As String
        Get
            Return _codColor
        End Get
        Set(ByVal value As String)
            _codColor = value
        End Set
    End Property


    Public Property descripcionColor As String
        Get
            Return _descripcionColor
        End Get
        Set(ByVal value As String)
            _descripcionColor = value
        End Set
    End Property

    Public Property codTalla As String
        Get
            Return _codTalla
        End Get
        Set(ByVal value As String)
            _codTalla = value
        End Set
    End Property

    Public Property descripcionTalla As String
        Get
            Return _descripcionTalla
        End Get
        Set(ByVal value As String)
            _descripcionTalla = value
        End Set
    End Property


    ''' <summary>
    ''' Passed as the third argument of sp_invColor_Ins. tallanuevo and caracteristicanuevo play the
    ''' same role for their procedures.
    ''' </summary>
    Public Property colornuevo As Integer
        Get
            Return _colornuevo
        End Get
        Set(ByVal value As Integer)
            _colornuevo = value
        End Set
    End Property

    Public Property tallanuevo As Integer
        Get
            Return _tallanuevo
        End Get
        Set(ByVal value As Integer)
            _tallanuevo = value
        End Set
    End Property

    Public Property costoLista As String
        Get
            Return _costoLista
        End Get
        Set(ByVal value As String)
            _costoLista = value
        End Set
    End Property


    Public Property codLista As String
        Get
            Return _codLista
        End Get
        Set(ByVal value As String)
            _codLista = value
        End Set
    End Property

    Public Property restringido As String
        Get
            Return _restringido
        End Get
        Set(ByVal value As String)
            _restringido = value
        End Set
    End Property

    Public Property preferente As String
        Get
            Return _preferente
        End Get
        Set(ByVal value As String)
            _preferente = value
        End Set
    End Property

    Public Property estadorestringido As String
        Get
            Return _estadorestringido
        End Get
        Set(ByVal value As String)
            _estadorestringido = value
        End Set
    End Property

    Public Property codequivalente As String
        Get
            Return _codequivalente
        End Get
        Set(ByVal value As String)
            _codequivalente = value
        End Set
    End Property


    ''' <summary>
    ''' Filled by ultimoEquivalente with the current maximum, then passed first to
    ''' sp_invArticuloEquivalente_Ins. Any increment for a new number must be done by the caller.
    ''' </summary>
    Public Property numeroequivalente As Integer
        Get
            Return _numeroequivalente
        End Get
        Set(ByVal value As Integer)
            _numeroequivalente = value
        End Set
    End Property

    ''' <summary>
    ''' Integer flags written with a leading "0" in the INSERT, so 1 becomes 01, which the server
    ''' reads as 1.
    ''' </summary>
    Public Property activoWooCommerce As Integer
        Get
            Return _activoWooCommerce
        End Get
        Set(ByVal value As Integer)
            _activoWooCommerce = value
        End Set
    End Property

    Public Property activoJumpSeller As Integer
        Get
            Return _activoJumpSeller
        End Get
        Set(ByVal value As Integer)
            _activoJumpSeller = value
        End Set
    End Property

    Public Property idImagenJumpSeller As Integer
        Get
            Return _idImagenJumpSeller
        End Get
        Set(ByVal Value As Integer)
            _idImagenJumpSeller = Value
        End Set
    End Property

    Public Property idImagenWooCommerce As Integer
        Get
            Return _idImagenWooCommerce
        End Get
        Set(ByVal Value As Integer)
            _idImagenWooCommerce = Value
        End Set
    End Property

    Public Property CodbarType As Integer
        Get
            Return _codbarType
        End Get
        Set(ByVal value As Integer)
            _codbarType = value
        End Set
    End Property

    Public Property ExentoArt As Integer
        Get
            Return _exentoArt
        End Get
        Set(ByVal value As Integer)
            _exentoArt = value
        End Set
    End Property

    Public Property SelExento As Integer
        Get
            Return _selExento
        End Get
        Set(ByVal value As Integer)
            _selExento = value
        End Set
    End Property

    Public Property UltimoPrecioCompra As Decimal
        Get
            Return _ultimoPrecioCompra
        End Get
        Set(ByVal value As Decimal)
            _ultimoPrecioCompra = value
        End Set
    End Property

    Public Property IdZonaImpresion As Integer
        Get
            Return _idZonaImpresion
        End Get
        Set(ByVal value As Integer)
            _idZonaImpresion = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this also marks the value as known. That makes Grabar include caracteristica in its
    ''' UPDATE; without a set or a successful read, an update leaves the stored column as it was.
    ''' </summary>
    Public Property caracteristica As Integer
        Get
            Return _caracteristica
        End Get
        Set(value As Integer)
            _caracteristica = value
            _caracteristicaConocida = True
        End Set
    End Property

    Public Property codCaracteristica As String
        Get
            Return _codCaracteristica
        End Get
        Set(ByVal value As String)
            _codCaracteristica = value
        End Set
    End Property


    Public Property descripcionCaracteristica As String
        Get
            Return _descripcionCaracteristica
        End Get
        Set(ByVal value As String)
            _descripcionCaracteristica = value
        End Set
    End Property


    ''' <summary>
    ''' Passed as the third argument of sp_invCaracteristica_Ins in guardarCaracteristica.
    ''' </summary>
    Public Property caracteristicanuevo As Integer
        Get
            Return _caracteristicanuevo
        End Get
        Set(ByVal value As Integer)
            _caracteristicanuevo = value
        End Set
    End Property

#End Region

#Region "Metodos Articulo"
    ''' <summary>
    ''' Returns True only when InvArticulos has at least one row. When the data layer returns
    ''' Nothing, or the reader has no row, the result keeps its default of False and the connection
    ''' is closed at the end.
    ''' </summary>
    Public Function ConArt() As Boolean
        Dim sql As String
        Dim sqlDR As SqlDataReader
        sql = "SELECT top(1) * FROM InvArticulos "
        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)
        If Not IsNothing(sqlDR) Then
            ' On a hit the reader and connection are closed and the function returns early. The
            ' miss path closes the reader here and the connection after the If.
            If sqlDR.Read() Then
                ConArt = True
                sqlDR.Close()
                _bd.CerrarBD()
                Return ConArt
            Else
                ConArt = False
                sqlDR.Close()
            End If
        End If
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Runs sp_invBusca_Articulo for the current codbus and reports True when the procedure returns
    ''' any row at all. No columns are read, and no instance fields change.
    ''' </summary>
    Public Function ArtEnUso() As Boolean
        Dim sql As String
        Dim sqlDR As SqlDataReader
        sql = "exec sp_invBusca_Articulo "
        sql += "'" + TextoSql(_codbus) + "'"

        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)
        If sqlDR.Read() Then
            ArtEnUso = True
        Else
            ArtEnUso = False
        End If
        sqlDR.Close()
    End Function

    ''' <summary>
    ''' Looks the article up by barcode and copies only its name and codbus. When several articles
    ''' share the barcode, whichever row the server returns first is used.
    ''' </summary>
    Public Function LeerBarra() As Boolean
        Dim sql As String
        Dim sqlDR As SqlDataReader

        sql = " SELECT nomart,codbus FROM InvArticulos WHERE "
        sql += "  codbar = '" + TextoSql(_codbar) + "'"
        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)
        If sqlDR.Read() Then

            If Not IsDBNull(sqlDR("nomart")) Then
                _nomart = sqlDR("nomart")
            End If
            If Not IsDBNull(sqlDR("codbus")) Then
                _codbus = sqlDR("codbus")
            End If
            LeerBarra = True
        Else
            LeerBarra = False
        End If
        sqlDR.Close()
    End Function

    ''' <summary>
    ''' Runs procedure mode 3 with the codbus, a literal 1 and the warehouse number, which defaults
    ''' to 0. Only key, name, unit, stock, cost, stock control, cost date, per-warehouse stock and
    ''' barcode type are copied; every other field keeps its earlier value.
    ''' </summary>
    Public Function LeerStockCosto(Optional stock As Boolean = False, Optional bodega As Integer = 0) As Boolean
        Dim sql As String
        Dim sqlDR As SqlDataReader

        sql = " sp_invArticulo_Leer 3,'" + TextoSql(_codbus) + "',1," & bodega

        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)
        ' Resets the per-warehouse stock so that a miss does not leave the previous article's
        ' figure behind.
        stockbodega = 0

        If sqlDR.Read() Then

            If Not IsDBNull(sqlDR("codfam")) Then
                _codfam = sqlDR("codfam")
            End If

            If Not IsDBNull(sqlDR("codsub")) Then
                _codsub = sqlDR("codsub")
            End If

            If Not IsDBNull(sqlDR("codart")) Then
                _codart = sqlDR("codart")
            End If

            If Not IsDBNull(sqlDR("codbar")) Then
                _codbar = sqlDR("codbar")
            End If

            If Not IsDBNull(sqlDR("nomart")) Then
                _nomart = sqlDR("nomart")
            End If

            If Not IsDBNull(sqlDR("nomart2")) Then
                _nomart2 = sqlDR("nomart2")
            End If

            If Not IsDBNull(sqlDR("coduni")) Then
                _coduni = sqlDR("coduni")
            End If

            If Not IsDBNull(sqlDR("stogen")) Then
                _stogen = sqlDR("stogen")
            End If

            If Not IsDBNull(sqlDR("costo")) Then
                _costo = sqlDR("costo")
            End If

            If Not IsDBNull(sqlDR("controlstock")) Then
                _controlstock = sqlDR("controlstock")
            End If

            If Not IsDBNull(sqlDR("fechacosto")) Then
                _fechacosto = sqlDR("fechacosto")
            Else
                fechacosto = DateSerial(1900, 1, 1)
            End If

            If Not IsDBNull(sqlDR("stockBodega")) Then
                _stockbodega = sqlDR("stockbodega")
            End If

            If Not IsDBNull(sqlDR("codbarType")) Then
                _codbarType = sqlDR("codbarType")
            End If

            ' A found row marks the article as stored, so a following Grabar will UPDATE by the
            ' family, subfamily and article key just copied.
            _isondatabase = True
            LeerStockCosto = True
        Else
            _isondatabase = False
            LeerStockCosto = False
        End If
        sqlDR.Close()
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' The full read by codbus, using procedure mode 0. The third argument is 1 when stock is
    ''' requested and 0 otherwise. On a hit it copies almost every column, then settles
    ''' caracteristica either from the same row or through a second query. It returns True and sets
    ''' _isondatabase only when a row comes back.
    ''' </summary>
    Public Function Leer(Optional stock As Boolean = False) As Boolean
        Dim sql As String
        Dim sqlDR As SqlDataReader

        If (stock = True) Then
            sql = " sp_invArticulo_Leer 0,'" + TextoSql(_codbus) + "',1"
        Else
            sql = " sp_invArticulo_Leer 0,'" + TextoSql(_codbus) + "',0"
        End If

        ' The codbus must be set before the call, because it is the only search value passed to
        ' the procedure.
        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)
        If sqlDR.Read() Then
            If Not IsDBNull(sqlDR("codfam")) Then
                _codfam = sqlDR("codfam")
            End If
            If Not IsDBNull(sqlDR("codsub")) Then
                _codsub = sqlDR("codsub")
            End If
            If Not IsDBNull(sqlDR("codart")) Then
                _codart = sqlDR("codart")
            End If
            If Not IsDBNull(sqlDR("codbar")) Then
                _codbar = sqlDR("codbar")
            End If
            If Not IsDBNull(sqlDR("nomart")) Then
                _nomart = sqlDR("nomart")
            End If
            If Not IsDBNull(sqlDR("nomart2")) Then
                _nomart2 = sqlDR("nomart2")
            End If
            If Not IsDBNull(sqlDR("coment")) Then
                _coment = sqlDR("coment")
            End If
            If Not IsDBNull(sqlDR("monori")) Then
                _monori = sqlDR("monori")
            End If
            ' precio is read when that column exists and is not NULL. comision is read only if the procedure
            ' returned that column; otherwise Comision keeps its earlier value.
            If DataRecordExtensions.HasColumn(sqlDR, "precio") AndAlso Not IsDBNull(sqlDR("precio")) Then

                _precio = sqlDR("precio")
            End If

            If DataRecordExtensions.HasColumn(sqlDR, "comision") Then
                _Comision = sqlDR("comision")
            End If

            If Not IsDBNull(sqlDR("codalt")) Then
                _codalt = sqlDR("codalt")
            End If
            If Not IsDBNull(sqlDR("codbus")) Then
                _codbus = sqlDR("codbus")
            End If
            If Not IsDBNull(sqlDR("coduni")) Then
                _coduni = sqlDR("coduni")
            End If
            If Not IsDBNull(sqlDR("medalt")) Then
                _medalt = sqlDR("medalt")
            End If
            If Not IsDBNull(sqlDR("stomin")) Then
                _stomin = sqlDR("stomin")
            End If
            If Not IsDBNull(sqlDR("stomax")) Then
                _stomax = sqlDR("stomax")
            End If
            If Not IsDBNull(sqlDR("stogen")) Then
                _stogen = sqlDR("stogen")
            End If
            If Not IsDBNull(sqlDR("faccon")) Then
                _faccon = sqlDR("faccon")
            End If
            If Not IsDBNull(sqlDR("costo")) Then
                _costo = sqlDR("costo")
            End If
            If Not IsDBNull(sqlDR("salini")) Then
                _salini = sqlDR("salini")
            End If
            If Not IsDBNull(sqlDR("saldo")) Then
                _saldo = sqlDR("saldo")
            End If
            If Not IsDBNull(sqlDR("proced")) Then
                _proced = sqlDR("proced")
            End If
            ' Every column from here on is read by name without a HasColumn check, so the
            ' procedure must return all of them. A missing name throws an IndexOutOfRangeException
            ' from the reader.
            If Not IsDBNull(sqlDR("ubiinv1")) Then
                _ubiinv1 = sqlDR("ubiinv1")
            End If
            If Not IsDBNull(sqlDR("ubiinv2")) Then
                _ubiinv2 = sqlDR("ubiinv2")
            End If
            If Not IsDBNull(sqlDR("ubiinv3")) Then
                _ubiinv3 = sqlDR("ubiinv3")
            End If
            If Not IsDBNull(sqlDR("ubiinv6")) Then
                _ubiinv6 = sqlDR("ubiinv6")
            End If
            If Not IsDBNull(sqlDR("ubiinv5")) Then
                _ubiinv5 = sqlDR("ubiinv5")
            End If
            If Not IsDBNull(sqlDR("ubiinv4")) Then
                _ubiinv4 = sqlDR("ubiinv4")
            End If
            If Not IsDBNull(sqlDR("imp_adi")) Then
                _imp_adi = sqlDR("imp_adi")
            End If
            If Not IsDBNull(sqlDR("abruni")) Then
                _abruni = sqlDR("abruni")
            End If
            If Not IsDBNull(sqlDR("controlstock")) Then
                _controlstock = sqlDR("controlstock")
            End If
            If Not IsDBNull(sqlDR("validastock")) Then
                _validastock = sqlDR("validastock")
            End If
            If Not IsDBNull(sqlDR("validastocknp")) Then
                _validastockNP = sqlDR("validastocknp")
            End If

            If Not IsDBNull(sqlDR("activo")) Then
                _activo = sqlDR("activo")
            End If
            If Not IsDBNull(sqlDR("preciovar")) Then
                _preciovar = sqlDR("preciovar")
            End If
            If Not IsDBNull(sqlDR("balanza")) Then
                _balanza = sqlDR("balanza")
            End If

            If Not IsDBNull(sqlDR("compuesto")) Then
                _compuesto = sqlDR("compuesto")
            End If

            If Not IsDBNull(sqlDR("fechaing")) Then
                _fechaing = sqlDR("fechaing")
            End If
            If Not IsDBNull(sqlDR("editadesc")) Then
                _editadesc = sqlDR("editadesc")
            End If

            ' When the cost date is NULL, 1900-01-01 is stored, matching the other read methods.
            If Not IsDBNull(sqlDR("fechacosto")) Then
                _fechacosto = sqlDR("fechacosto")
            Else
                _fechacosto = DateSerial(1900, 1, 1)
            End If

            If Not IsDBNull(sqlDR("impbase")) Then
                _impbase = sqlDR("impbase")
            End If

            If Not IsDBNull(sqlDR("impvariable")) Then
                _impvariable = sqlDR("impvariable")
            End If

            If Not IsDBNull(sqlDR("exento")) Then
                _exento = sqlDR("exento")
            End If

            If Not IsDBNull(sqlDR("idJumpSeller")) Then
                _idJumpSeller = sqlDR("idJumpSeller")
            End If

            If Not IsDBNull(sqlDR("peso")) Then
                _peso = sqlDR("peso")
            End If

            If Not IsDBNull(sqlDR("ancho")) Then
                _ancho = sqlDR("ancho")
            End If

            If Not IsDBNull(sqlDR("alto")) Then
                _alto = sqlDR("alto")
            End If

            If Not IsDBNull(sqlDR("largo")) Then
                _largo = sqlDR("largo")
            End If

            If Not IsDBNull(sqlDR("marca")) Then
                _marca = sqlDR("marca")
            End If

            If Not IsDBNull(sqlDR("sistema")) Then
                _sistema = sqlDR("sistema")
            End If

            If Not IsDBNull(sqlDR("idJumpSeller")) Then
                _idJumpSeller = sqlDR("idJumpSeller")
            End If

            If Not IsDBNull(sqlDR("talla")) Then
                _talla = sqlDR("talla")
            End If

            If Not IsDBNull(sqlDR("color")) Then
                _color = sqlDR("color")
            End If

            If Not IsDBNull(sqlDR("restringido")) Then
                _restringido = sqlDR("restringido")
            End If

            If Not IsDBNull(sqlDR("preferente")) Then
                _preferente = sqlDR("preferente")
            End If

            If Not IsDBNull(sqlDR("estadorestringido")) Then
                _estadorestringido = sqlDR("estadorestringido")
            End If

            If Not IsDBNull(sqlDR("idWooCommerce")) Then
                _idWooCommerce = sqlDR("idWooCommerce")
            End If
            If Not IsDBNull(sqlDR("activaJumpSeller")) Then
                _activoJumpSeller = sqlDR("activaJumpSeller")
            End If
            If Not IsDBNull(sqlDR("activaWooCommerce")) Then
                _activoWooCommerce = sqlDR("activaWooCommerce")
            End If
            If Not IsDBNull(sqlDR("codbarType")) Then
                _codbarType = sqlDR("codbarType")
            End If
            If Not IsDBNull(sqlDR("exentoArt")) Then
                _exentoArt = sqlDR("exentoArt")
            End If
            If Not IsDBNull(sqlDR("selExento")) Then
                _selExento = sqlDR("selExento")
            End If
            If Not IsDBNull(sqlDR("unidadesEnvase")) Then
                _unidadesEnvase = sqlDR("unidadesEnvase")
            End If
            If Not IsDBNull(sqlDR("pesoEnvase")) Then
                _pesoEnvase = sqlDR("pesoEnvase")
            End If
            If Not IsDBNull(sqlDR("unidadesCaja")) Then
                _unidadesCaja = sqlDR("unidadesCaja")
            End If
            If Not IsDBNull(sqlDR("pesoCaja")) Then
                _pesoCaja = sqlDR("pesoCaja")
            End If
            If Not IsDBNull(sqlDR("ultimoPrecioCompra")) Then
                _ultimoPrecioCompra = sqlDR("ultimoPrecioCompra")
            End If
            If Not IsDBNull(sqlDR("idZonaImpresion")) Then
                _idZonaImpresion = sqlDR("idZonaImpresion")
            End If
            ' Takes caracteristica from this same row when the procedure returns that column.
            ' Otherwise the value is marked unknown, and the fallback query after the reader
            ' closes handles it.
            LeerCaracteristicaArticulo(sqlDR)

            _isondatabase = True
            Leer = True
        Else
            _isondatabase = False
            Leer = False
        End If

        ' The reader and connection are closed before the fallback runs, because
        ' LeerCaracteristicaDesdeTabla opens its own reader on the same BD instance.
        sqlDR.Close()
        _bd.CerrarBD()
        ' The second query runs only when the main read succeeded and its result set had no
        ' caracteristica column.
        If Leer AndAlso Not _caracteristicaConocida Then
            LeerCaracteristicaDesdeTabla()
        End If
    End Function

    ''' <summary>
    ''' Procedure mode 1, searching by the given code or, when that is empty, by
    ''' MdlVariables.codigobus. nobusquedaalt is passed as the fifth argument. The codbus is copied
    ''' from the returned row, so afterwards the instance is keyed by the stored codbus and not by
    ''' the text that was searched.
    ''' </summary>
    Public Function LeerBus(Optional codigo As String = "", Optional nobusquedaalt As Integer = 0) As Boolean
        Dim sql As String
        Dim sqlDR As SqlDataReader

        ' An empty codigo means the search text comes from the shared module variable, so callers
        ' that pass nothing depend on that variable having been set first.
        If codigo = "" Then
            sql = " sp_invArticulo_Leer 1,'" + TextoSql(MdlVariables.codigobus) + "',0, 0, " & nobusquedaalt.ToString
        Else
            sql = " sp_invArticulo_Leer 1,'" + TextoSql(codigo) + "',0, 0, " & nobusquedaalt.ToString
        End If
        ' Assigning 0 stores "0"; the field becomes "1" only when the procedure returns a row.
        _existe = 0
        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)
        If sqlDR.Read() Then
            _existe = 1
            If Not IsDBNull(sqlDR("codbus")) Then
                _codbus = sqlDR("codbus")
            End If

            If Not IsDBNull(sqlDR("codfam")) Then
                _codfam = sqlDR("codfam")
            End If
            If Not IsDBNull(sqlDR("codsub")) Then
                _codsub = sqlDR("codsub")
            End If
            If Not IsDBNull(sqlDR("codart")) Then
                _codart = sqlDR("codart")
            End If
            If Not IsDBNull(sqlDR("codbar")) Then
                _codbar = sqlDR("codbar")
            End If
            If Not IsDBNull(sqlDR("nomart")) Then
                _nomart = sqlDR("nomart")
            End If
            If Not IsDBNull(sqlDR("nomart2")) Then
                _nomart2 = sqlDR("nomart2")
            End If
            If Not IsDBNull(sqlDR("coment")) Then
                _coment = sqlDR("coment")
            End If
            If Not IsDBNull(sqlDR("monori")) Then
                _monori = sqlDR("monori")
            End If
            If DataRecordExtensions.HasColumn(sqlDR, "precio") AndAlso Not IsDBNull(sqlDR("precio")) Then

                _precio = sqlDR("precio")

            End If
            If DataRecordExtensions.HasColumn(sqlDR, "comision") Then
                ' Goes through the property, whereas Leer assigns the backing field. Both reach
                ' the same storage. Unlike precio, this column is not checked for NULL, so a NULL
                ' comision fails the conversion to Decimal.
                Comision = sqlDR("comision")
            End If

            If Not IsDBNull(sqlDR("codalt")) Then
                _codalt = sqlDR("codalt")
            End If
            If Not IsDBNull(sqlDR("codbus")) Then
                _codbus = sqlDR("codbus")
            End If
            If Not IsDBNull(sqlDR("coduni")) Then
                _coduni = sqlDR("coduni")
            End If
            ' The only read that fills codunipro, so an article loaded with Leer and then saved
            ' writes back whatever codunipro already held.
            If Not IsDBNull(sqlDR("codunipro")) Then
                _codunipro = sqlDR("codunipro")
            End If
            If Not IsDBNull(sqlDR("medalt")) Then
                _medalt = sqlDR("medalt")
            End If
            If Not IsDBNull(sqlDR("stomin")) Then
                _stomin = sqlDR("stomin")
            End If
            If Not IsDBNull(sqlDR("stomax")) Then
                _stomax = sqlDR("stomax")
            End If
            If Not IsDBNull(sqlDR("stogen")) Then
                _stogen = sqlDR("stogen")
            End If
            If Not IsDBNull(sqlDR("faccon")) Then
                _faccon = sqlDR("faccon")
            End If
            If Not IsDBNull(sqlDR("costo")) Then
                _costo = sqlDR("costo")
            End If
            If Not IsDBNull(sqlDR("salini")) Then
                _salini = sqlDR("salini")
            End If
            If Not IsDBNull(sqlDR("saldo")) Then
                _saldo = sqlDR("saldo")
            End If
            If Not IsDBNull(sqlDR("proced")) Then
                _proced = sqlDR("proced")
            End If
            If Not IsDBNull(sqlDR("ubiinv1")) Then
                _ubiinv1 = sqlDR("ubiinv1")
            End If
            If Not IsDBNull(sqlDR("ubiinv2")) Then
                _ubiinv2 = sqlDR("ubiinv2")
            End If
            If Not IsDBNull(sqlDR("ubiinv3")) Then
                _ubiinv3 = sqlDR("ubiinv3")
            End If
            If Not IsDBNull(sqlDR("imp_adi")) Then
                _imp_adi = sqlDR("imp_adi")
            End If
            If Not IsDBNull(sqlDR("abruni")) Then
                _abruni = sqlDR("abruni")
            End If
            If Not IsDBNull(sqlDR("controlstock")) Then
                _controlstock = sqlDR("controlstock")
            End If
            If Not IsDBNull(sqlDR("validastock")) Then
                _validastock = sqlDR("validastock")
            End If
            If Not IsDBNull(sqlDR("validastocknp")) Then
                _validastockNP = sqlDR("validastocknp")
            End If
            If Not IsDBNull(sqlDR("preciovar")) Then
                _preciovar = sqlDR("preciovar")
            End If
            If Not IsDBNull(sqlDR("balanza")) Then
                _balanza = sqlDR("balanza")
            End If

            If Not IsDBNull(sqlDR("compuesto")) Then
                _compuesto = sqlDR("compuesto")
            End If

            If Not IsDBNull(sqlDR("activo")) Then
                _activo = sqlDR("activo")
            End If

            If Not IsDBNull(sqlDR("impbase")) Then
                _impbase = sqlDR("impbase")
            End If

            If Not IsDBNull(sqlDR("impvariable")) Then
                _impvariable = sqlDR("impvariable")
            End If

            If Not IsDBNull(sqlDR("exento")) Then
                _exento = sqlDR("exento")
            End If

            If Not IsDBNull(sqlDR("sistema")) Then
                _sistema = sqlDR("sistema")
            End If


            If Not IsDBNull(sqlDR("restringido")) Then
                _restringido = sqlDR("restringido")
            End If
            If Not IsDBNull(sqlDR("codbarType")) Then
                _codbarType = sqlDR("codbarType")
            End If
            If Not IsDBNull(sqlDR("exentoArt")) Then
                _exentoArt = sqlDR("exentoArt")
            End If
            If Not IsDBNull(sqlDR("selExento")) Then
                _selExento = sqlDR("selExento")
            End If

            If Not IsDBNull(sqlDR("unidadesEnvase")) Then
                _unidadesEnvase = sqlDR("unidadesEnvase")
            End If
            If Not IsDBNull(sqlDR("pesoEnvase")) Then
                _pesoEnvase = sqlDR("pesoEnvase")
            End If
            If Not IsDBNull(sqlDR("unidadesCaja")) Then
                _unidadesCaja = sqlDR("unidadesCaja")
            End If
            If Not IsDBNull(sqlDR("pesoCaja")) Then
                _pesoCaja = sqlDR("pesoCaja")
            End If

            If Not IsDBNull(sqlDR("editadesc")) Then
                _editadesc = sqlDR("editadesc")
            End If

            If Not IsDBNull(sqlDR("ultimoPrecioCompra")) Then
                _ultimoPrecioCompra = sqlDR("ultimoPrecioCompra")
            End If
            If Not IsDBNull(sqlDR("idZonaImpresion")) Then
                _idZonaImpresion = sqlDR("idZonaImpresion")
            End If
            ' The characteristic is resolved exactly as in Leer: from this row when the column
            ' exists, otherwise by the fallback query after the connection closes.
            LeerCaracteristicaArticulo(sqlDR)

            _isondatabase = True
            LeerBus = True
        Else
            _isondatabase = False
            LeerBus = False
        End If

        sqlDR.Close()
        _bd.CerrarBD()
        If LeerBus AndAlso Not _caracteristicaConocida Then
            LeerCaracteristicaDesdeTabla()
        End If
    End Function

    ''' <summary>
    ''' Looks the article up by its idJumpSeller, passed as a quoted literal, with 0 as the second
    ''' argument. It copies most article columns but does not touch caracteristica, so
    ''' _caracteristicaConocida keeps whatever state an earlier read left. precio is read without a
    ''' HasColumn check here, so this procedure must return it.
    ''' </summary>
    Public Function LeerJumpseller(Optional stock As Boolean = False) As Boolean
        Dim sql As String
        Dim sqlDR As SqlDataReader

        ' The integer is concatenated inside quotes, for example 15 becomes '15'.
        sql = " sp_invArticulo_LeerJumpseller '" & _idJumpSeller & "',0"

        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)
        If sqlDR.Read() Then

            If Not IsDBNull(sqlDR("codbus")) Then
                _codbus = sqlDR("codbus")
            End If
            If Not IsDBNull(sqlDR("codfam")) Then
                _codfam = sqlDR("codfam")
            End If
            If Not IsDBNull(sqlDR("codsub")) Then
                _codsub = sqlDR("codsub")
            End If
            If Not IsDBNull(sqlDR("codart")) Then
                _codart = sqlDR("codart")
            End If
            If Not IsDBNull(sqlDR("codbar")) Then
                _codbar = sqlDR("codbar")
            End If
            If Not IsDBNull(sqlDR("nomart")) Then
                _nomart = sqlDR("nomart")
            End If
            If Not IsDBNull(sqlDR("nomart2")) Then
                _nomart2 = sqlDR("nomart2")
            End If
            If Not IsDBNull(sqlDR("coment")) Then
                _coment = sqlDR("coment")
            End If
            If Not IsDBNull(sqlDR("monori")) Then
                _monori = sqlDR("monori")
            End If
            If Not IsDBNull(sqlDR("precio")) Then
                _precio = sqlDR("precio")
            End If
            If Not IsDBNull(sqlDR("codalt")) Then
                _codalt = sqlDR("codalt")
            End If
            If Not IsDBNull(sqlDR("codbus")) Then
                _codbus = sqlDR("codbus")
            End If
            If Not IsDBNull(sqlDR("coduni")) Then
                _coduni = sqlDR("coduni")
            End If
            If Not IsDBNull(sqlDR("medalt")) Then
                _medalt = sqlDR("medalt")
            End If
            If Not IsDBNull(sqlDR("stomin")) Then
                _stomin = sqlDR("stomin")
            End If
            If Not IsDBNull(sqlDR("stomax")) Then
                _stomax = sqlDR("stomax")
            End If
            If Not IsDBNull(sqlDR("stogen")) Then
                _stogen = sqlDR("stogen")
            End If
            If Not IsDBNull(sqlDR("faccon")) Then
                _faccon = sqlDR("faccon")
            End If
            If Not IsDBNull(sqlDR("costo")) Then
                _costo = sqlDR("costo")
            End If
            If Not IsDBNull(sqlDR("salini")) Then
                _salini = sqlDR("salini")
            End If
            If Not IsDBNull(sqlDR("saldo")) Then
                _saldo = sqlDR("saldo")
            End If
            If Not IsDBNull(sqlDR("proced")) Then
                _proced = sqlDR("proced")
            End If
            If Not IsDBNull(sqlDR("ubiinv1")) Then
                _ubiinv1 = sqlDR("ubiinv1")
            End If
            If Not IsDBNull(sqlDR("ubiinv2")) Then
                _ubiinv2 = sqlDR("ubiinv2")
            End If
            If Not IsDBNull(sqlDR("ubiinv3")) Then
                _ubiinv3 = sqlDR("ubiinv3")
            End If
            If Not IsDBNull(sqlDR("ubiinv6")) Then
                _ubiinv6 = sqlDR("ubiinv6")
            End If
            If Not IsDBNull(sqlDR("ubiinv5")) Then
                _ubiinv5 = sqlDR("ubiinv5")
            End If
            If Not IsDBNull(sqlDR("ubiinv4")) Then
                _ubiinv4 = sqlDR("ubiinv4")
            End If
            If Not IsDBNull(sqlDR("imp_adi")) Then
                _imp_adi = sqlDR("imp_adi")
            End If
            If Not IsDBNull(sqlDR("abruni")) Then
                _abruni = sqlDR("abruni")
            End If
            If Not IsDBNull(sqlDR("controlstock")) Then
                _controlstock = sqlDR("controlstock")
            End If
            If Not IsDBNull(sqlDR("validastock")) Then
                _validastock = sqlDR("validastock")
            End If
            If Not IsDBNull(sqlDR("validastocknp")) Then
                _validastockNP = sqlDR("validastocknp")
            End If
            If Not IsDBNull(sqlDR("activo")) Then
                _activo = sqlDR("activo")
            End If
            If Not IsDBNull(sqlDR("preciovar")) Then
                _preciovar = sqlDR("preciovar")
            End If
            If Not IsDBNull(sqlDR("balanza")) Then
                _balanza = sqlDR("balanza")
            End If

            If Not IsDBNull(sqlDR("compuesto")) Then
                _compuesto = sqlDR("compuesto")
            End If

            If Not IsDBNull(sqlDR("fechaing")) Then
                _fechaing = sqlDR("fechaing")
            End If
            If Not IsDBNull(sqlDR("editadesc")) Then
                _editadesc = sqlDR("editadesc")
            End If

            If Not IsDBNull(sqlDR("fechacosto")) Then
                _fechacosto = sqlDR("fechacosto")
            Else
                _fechacosto = DateSerial(1900, 1, 1)
            End If


            If Not IsDBNull(sqlDR("impbase")) Then
                _impbase = sqlDR("impbase")
            End If

            If Not IsDBNull(sqlDR("impvariable")) Then
                _impvariable = sqlDR("impvariable")
            End If

            If Not IsDBNull(sqlDR("exento")) Then
                _exento = sqlDR("exento")
            End If
            If Not IsDBNull(sqlDR("idJumpSeller")) Then
                _idJumpSeller = sqlDR("idJumpSeller")
            End If

            If Not IsDBNull(sqlDR("peso")) Then
                _peso = sqlDR("peso")
            End If

            If Not IsDBNull(sqlDR("ancho")) Then
                _ancho = sqlDR("ancho")
            End If

            If Not IsDBNull(sqlDR("alto")) Then
                _alto = sqlDR("alto")
            End If

            If Not IsDBNull(sqlDR("largo")) Then
                _largo = sqlDR("largo")
            End If

            If Not IsDBNull(sqlDR("marca")) Then
                _marca = sqlDR("marca")
            End If
            If Not IsDBNull(sqlDR("codbarType")) Then
                _codbarType = sqlDR("codbarType")
            End If

            _isondatabase = True
            LeerJumpseller = True
        Else
            _isondatabase = False
            LeerJumpseller = False
        End If

        sqlDR.Close()
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Checks whether the current codbus appears on line items of note document number numNP with
    ''' coddoc 2. Only the found flag is set. Because it also sets _isondatabase, a later Grabar
    ''' without a fresh article read updates or inserts according to this check.
    ''' </summary>
    Public Function LeerBusNP(ByVal numNP As Long) As Boolean
        Dim sql As String
        Dim sqlDR As SqlDataReader

        sql = "   SELECT [coddoc]"
        sql = sql & " ,[numdoc]"
        sql = sql & " ,[numlin]"
        sql = sql & " ,[cod_articulo]"
        sql = sql & " FROM [cotNotaPedidoDetalle]"
        sql = sql & " WHERE cod_articulo = '" & TextoSql(_codbus) & "'"
        sql = sql & " AND coddoc=2"
        sql = sql & " AND numdoc = " & numNP


        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)
        If sqlDR.Read() Then

            _isondatabase = True
            LeerBusNP = True

        Else

            _isondatabase = False
            LeerBusNP = False

        End If

        sqlDR.Close()
        _bd.CerrarBD()

    End Function

    ''' <summary>
    ''' Saves the in-memory article. When _isondatabase is True it runs an UPDATE keyed by family,
    ''' subfamily and article code; otherwise it runs an INSERT that also writes price, general
    ''' stock, cost and login and timestamp columns. On return it sets the flag, sends an "upsert"
    ''' sync notification and closes the connection. Any FormatException from NumeroSql is thrown
    ''' while the SQL text is being built, so nothing is executed in that case.
    ''' </summary>
    Public Function Grabar() As Boolean

        ' A blank or non-numeric cost or opening balance becomes "0". For example, "" fails
        ' IsNumeric and is stored as "0", so NumeroSql never throws on these two fields.
        If Not IsNumeric(_costo) Then
            _costo = 0
        End If
        If Not IsNumeric(_salini) Then
            _salini = 0
        End If

        Dim sql As String
        If _isondatabase Then
            sql = " UPDATE InvArticulos "
            ' The UPDATE never changes codfam, codsub, codart, codbus, precio, costo or stogen.
            ' Changing those requires the INSERT path or other code.
            sql = sql + " SET    codbar  = '" + TextoSql(_codbar) + "'"
            sql = sql + "       ,nomart  = '" + TextoSql(_nomart) + "'"
            sql = sql + "       ,nomart2  = '" + TextoSql(_nomart2) + "'"
            sql = sql + "       ,coment  = '" + TextoSql(_coment) + "'"
            sql = sql + "       ,monori  =  " & NumeroSql(_monori)
            sql = sql + "       ,coduni  =  " & NumeroSql(_coduni)
            sql = sql + "       ,codunipro  =  " & NumeroSql(_codunipro)
            sql = sql + "       ,comision = " & F2_FormattedValue(Comision)
            sql = sql + "       ,medalt  =  " & NumeroSql(_medalt)
            sql = sql + "       ,faccon  =  " & NumeroSql(_faccon)
            sql = sql + "       ,codalt  = '" + TextoSql(_codalt) + "'"
            sql = sql + "       ,stomin  =  " & NumeroSql(_stomin)
            sql = sql + "       ,stomax  =  " & NumeroSql(_stomax)
            sql = sql + "       ,salini  =  " & NumeroSql(_salini)
            sql = sql + "       ,proced  =  " & NumeroSql(_proced)
            sql = sql + "       ,ubiinv1 = '" + TextoSql(_ubiinv1) + "'"
            sql = sql + "       ,ubiinv2 = '" + TextoSql(_ubiinv2) + "'"
            sql = sql + "       ,ubiinv3 = '" + TextoSql(_ubiinv3) + "'"
            sql = sql + "       ,ubiinv4 = '" + TextoSql(_ubiinv4) + "'"
            sql = sql + "       ,ubiinv5 = '" + TextoSql(_ubiinv5) + "'"
            sql = sql + "       ,ubiinv6 = '" + TextoSql(_ubiinv6) + "'"
            sql = sql + "       ,imp_adi  =  " & NumeroSql(_imp_adi)
            sql = sql + "       ,preciovar  =  " & NumeroSql(_preciovar)
            sql = sql + "       ,balanza  =  " & NumeroSql(_balanza)
            sql = sql + "       ,compuesto  =  " & NumeroSql(_compuesto)
            sql = sql + "       ,activo  =  " & NumeroSql(_activo)
            ' The property getter is used here in place of the field; both return the same value.
            sql = sql + "       ,fechaing = '" + TextoSql(fechaing) + "'"
            sql = sql + "       ,editadesc = '" + TextoSql(_editadesc) + "'"
            sql = sql + "       ,impvariable  =  " & NumeroSql(_impvariable)
            sql = sql + "       ,impbase  =  " & NumeroSql(_impbase)
            ' Integer values are written with plain ToString, which has no decimal separator, so
            ' no comma replacement is needed.
            sql = sql + "       ,idJumpSeller  =  " & _idJumpSeller.ToString()
            ' Decimal text depends on the current culture. For example, 1.5 formatted as "1,5"
            ' becomes 1.5 after the replace, which keeps the comma from splitting the SET list.
            sql = sql + "       ,peso  =  " & _peso.ToString.Replace(",", ".")
            sql = sql + "       ,ancho  =  " & _ancho.ToString.Replace(",", ".")
            sql = sql + "       ,alto  =  " & _alto.ToString.Replace(",", ".")
            sql = sql + "       ,largo  =  " & _largo.ToString.Replace(",", ".")
            sql = sql + "       , marca  = '" + TextoSql(_marca) + "'"
            ' sistema is written as a quoted string, so the server converts it to the column's
            ' type.
            sql = sql + "       , sistema  = '" & _sistema.ToString() & "'"
            sql = sql + "       , talla  = '" + TextoSql(_talla) + "'"
            sql = sql + "       , color  = '" + TextoSql(_color) + "'"
            sql = sql + "       , restringido  = '" + TextoSql(_restringido) + "'"
            sql = sql + "       , preferente  = '" + TextoSql(_preferente) + "'"
            sql = sql + "       , estadorestringido  = '" + TextoSql(_estadorestringido) + "'"
            sql = sql + "       ,idWooCommerce  =  " & _idWooCommerce.ToString()
            sql = sql + "       ,activaJumpSeller  =  " & _activoJumpSeller
            sql = sql + "       ,activaWooCommerce  =  " & _activoWooCommerce
            sql = sql + "       ,codbarType = " & _codbarType.ToString()
            sql = sql + "       ,exentoArt = " & _exentoArt
            sql = sql + "       ,selExento = " & _selExento
            sql = sql + "       ,unidadesEnvase = " & _unidadesEnvase.ToString.Replace(",", ".")
            sql = sql + "       ,pesoEnvase = " & _pesoEnvase.ToString.Replace(",", ".")
            sql = sql + "       ,unidadesCaja = " & _unidadesCaja.ToString.Replace(",", ".")
            sql = sql + "       ,pesoCaja = " & _pesoCaja.ToString.Replace(",", ".")
            sql = sql + "       ,ultimoPrecioCompra = " & _ultimoPrecioCompra.ToString.Replace(",", ".")
            sql = sql + "       ,idZonaImpresion = " & _idZonaImpresion
            ' The characteristic is updated only when it is known. An article loaded with
            ' LeerJumpseller, or one whose fallback query failed, keeps its stored value instead
            ' of getting 0.
            If _caracteristicaConocida Then
                sql = sql + "       ,caracteristica = " & _caracteristica
            End If

            ' The row is matched by the three-part code. If codart was changed in memory after
            ' loading, the UPDATE targets a different row, or none at all.
            sql = sql + " WHERE "
            sql = sql + "     codfam = '" + TextoSql(_codfam) + "'"
            sql = sql + " AND codsub = '" + TextoSql(_codsub) + "'"
            sql = sql + " AND codart = '" + TextoSql(_codart) + "'"

        Else
            ' The column list and the VALUES list below must stay in the same order and have the
            ' same count. Adding a column means adding it to both at matching positions.
            sql = " INSERT INTO InvArticulos ("
            sql = sql + "codfam"
            sql = sql + ",codsub"
            sql = sql + ",codart"
            sql = sql + ",codbar"
            sql = sql + ",nomart"
            sql = sql + ",nomart2"
            sql = sql + ",coment"
            sql = sql + ",monori"
            sql = sql + ",coduni"
            sql = sql + ",codunipro"
            sql = sql + ",precio"
            sql = sql + ",comision"
            sql = sql + ",medalt"
            sql = sql + ",faccon"
            sql = sql + ",codalt"
            sql = sql + ",stomin"
            sql = sql + ",stomax"
            sql = sql + ",stogen"
            sql = sql + ",costo"
            sql = sql + ",salini"
            sql = sql + ",proced"
            sql = sql + ",ubiinv1"
            sql = sql + ",ubiinv2"
            sql = sql + ",ubiinv3"
            sql = sql + ",ubiinv4"
            sql = sql + ",ubiinv5"
            sql = sql + ",ubiinv6"
            ' Creator and modifier are both set to login_id, and both timestamps to the server's
            ' GETDATE(), so a new row starts with identical creation and modification stamps.
            sql = sql + ", loging"
            sql = sql + ", fecing"
            sql = sql + ", logmod"
            sql = sql + ", fecmod"
            sql = sql + ", imp_adi"
            sql = sql + ", preciovar"
            sql = sql + ", balanza"
            sql = sql + ", compuesto"
            sql = sql + ", activo"
            sql = sql + ",fechaing"
            sql = sql + ",editadesc"
            sql = sql + ",impvariable"
            sql = sql + ",impbase "
            sql = sql + ",idJumpSeller "
            sql = sql + ",peso "
            sql = sql + ",ancho "
            sql = sql + ",alto "
            sql = sql + ",largo "
            sql = sql + ",marca "
            sql = sql + ",sistema "
            sql = sql + ",talla "
            sql = sql + ",color "
            sql = sql + ",restringido "
            sql = sql + ",preferente "
            sql = sql + ",estadorestringido "
            sql = sql + ",idWooCommerce "
            sql = sql + ",activaWooCommerce "
            sql = sql + ",activaJumpSeller "
            sql = sql + ",codbarType"
            sql = sql + ",exentoArt"
            sql = sql + ",selExento"
            sql = sql + ",unidadesEnvase"
            sql = sql + ",pesoEnvase"
            sql = sql + ",unidadesCaja"
            sql = sql + ",pesoCaja"
            sql = sql + ",ultimoPrecioCompra"
            sql = sql + ",idZonaImpresion"
            sql = sql + ",caracteristica"
            sql = sql + ")"
            sql = sql + " VALUES ( "
            sql = sql + " '" + TextoSql(_codfam) + "'"
            sql = sql + ",'" + TextoSql(_codsub) + "'"
            sql = sql + ",'" + TextoSql(_codart) + "'"
            sql = sql + ",'" + TextoSql(_codbar) + "'"
            sql = sql + ",'" + TextoSql(_nomart) + "'"
            sql = sql + ",'" + TextoSql(_nomart2) + "'"
            sql = sql + ",'" + TextoSql(_coment) + "'"
            sql = sql + "," + NumeroSql(_monori)
            sql = sql + "," + NumeroSql(_coduni)
            sql = sql + "," + NumeroSql(_codunipro)
            sql = sql + "," + NumeroSql(_precio)
            ' The leading 0 is joined directly to the formatted commission. A value such as 12.50
            ' becomes 012.50, which the server reads as 12.50, and an empty formatted value still
            ' leaves a valid 0.
            sql = sql + ",0" + F2_FormattedValue(Comision)
            sql = sql + "," + NumeroSql(_medalt)
            sql = sql + "," + NumeroSql(_faccon)
            sql = sql + ",'" + TextoSql(_codalt) + "'"
            sql = sql + "," + NumeroSql(_stomin)
            sql = sql + "," + NumeroSql(_stomax)
            sql = sql + "," + NumeroSql(_stogen)
            sql = sql + "," + NumeroSql(_costo)
            sql = sql + "," + NumeroSql(_salini)
            sql = sql + "," + NumeroSql(_proced)
            sql = sql + ",'" + TextoSql(_ubiinv1) + "'"
            sql = sql + ",'" + TextoSql(_ubiinv2) + "'"
            sql = sql + ",'" + TextoSql(_ubiinv3) + "'"
            sql = sql + ",'" + TextoSql(_ubiinv4) + "'"
            sql = sql + ",'" + TextoSql(_ubiinv5) + "'"
            sql = sql + ",'" + TextoSql(_ubiinv6) + "'"
            sql = sql + ",'" + TextoSql(login_id) + "'"
            sql = sql + ", GETDATE()"
            sql = sql + ",'" + TextoSql(login_id) + "'"
            sql = sql + ", GETDATE()"
            sql = sql + "," + NumeroSql(_imp_adi)
            sql = sql + "," + NumeroSql(_preciovar)
            sql = sql + "," + NumeroSql(_balanza)
            sql = sql + "," + NumeroSql(_compuesto)
            sql = sql + "," + NumeroSql(_activo)
            sql = sql + ",'" + TextoSql(fechaing) + "'"
            ' editadesc goes through NumeroSql here, although the UPDATE branch quotes it as text.
            sql = sql + "," + NumeroSql(_editadesc)
            sql = sql + "," + NumeroSql(_impvariable)
            sql = sql + "," + NumeroSql(_impbase)
            sql = sql + "," + _idJumpSeller.ToString()
            sql = sql + "," + _peso.ToString.Replace(",", ".")
            sql = sql + "," + _ancho.ToString.Replace(",", ".")
            sql = sql + "," + _alto.ToString.Replace(",", ".")
            sql = sql + "," + _largo.ToString.Replace(",", ".")
            sql = sql + ",'" + TextoSql(_marca) + "'"
            sql = sql + ",'" & _sistema.ToString & "'"
            sql = sql + ",'" + TextoSql(_talla) + "'"
            sql = sql + ",'" + TextoSql(_color) + "'"
            sql = sql + ",'" + TextoSql(_restringido) + "'"
            sql = sql + ",'" + TextoSql(_preferente) + "'"
            sql = sql + ",'" + TextoSql(_estadorestringido) + "'"
            sql = sql + "," + _idWooCommerce.ToString()
            ' The "0" prefix yields 00 or 01 for the 0 and 1 flag values, both valid integer
            ' literals. Note that the INSERT lists activaWooCommerce before activaJumpSeller,
            ' while the UPDATE sets them in the opposite order.
            sql = sql + ",0" & _activoWooCommerce
            sql = sql + ",0" & _activoJumpSeller
            sql = sql + "," & _codbarType.ToString()
            sql = sql + "," & _exentoArt
            sql = sql + "," & _selExento
            sql = sql + "," & _unidadesEnvase.ToString.Replace(",", ".")
            sql = sql + "," & _pesoEnvase.ToString.Replace(",", ".")
            sql = sql + "," & _unidadesCaja.ToString.Replace(",", ".")
            sql = sql + "," & _pesoCaja.ToString.Replace(",", ".")
            sql = sql + "," & _ultimoPrecioCompra.ToString.Replace(",", ".")
            sql = sql + "," & _idZonaImpresion
            ' The INSERT always writes caracteristica, which is 0 when nothing was read or set.
            sql = sql + "," & _caracteristica
            sql = sql + ")"
        End If

        'FIN sql
        _bd.EjecutarSQL(sql, False, True)
        ' After the statement runs, the article counts as stored, so calling Grabar again on the
        ' same instance issues an UPDATE.
        _isondatabase = True
        ' The sync notice is sent after the save and before the connection closes. NotificarSync
        ' swallows any error, so the result stays True even when the notification fails.
        NotificarSync("upsert")
        Grabar = True
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Envia notificacion para sincronizar este articulo.
    ''' Falla silenciosa (no bloquea el guardado).
    ''' </summary>
    Private Sub NotificarSync(ByVal operacion As String)
        Try
            ' Builds the JSON by hand. Text fields go through EscaparJson and numeric text through
            ' NumeroSync, while idContrato and idEmpresa are concatenated as they are. operacion
            ' is inserted unescaped, so only plain literals such as "upsert" and "delete" keep the
            ' document valid.
            Dim json As String = "{" _
                & """idContrato"":" & MdlVariables.idContrato & "," _
                & """idEmpresa"":" & MdlVariables.idEmpresa & "," _
                & """codFam"":""" & ClsSyncMaestros.EscaparJson(_codfam) & """," _
                & """codSub"":""" & ClsSyncMaestros.EscaparJson(_codsub) & """," _
                & """codArt"":""" & ClsSyncMaestros.EscaparJson(_codart) & """," _
                & """nomArt"":""" & ClsSyncMaestros.EscaparJson(_nomart) & """," _
                & """nomArt2"":""" & ClsSyncMaestros.EscaparJson(_nomart2) & """," _
                & """codBar"":""" & ClsSyncMaestros.EscaparJson(_codbar) & """," _
                & """codAlt"":""" & ClsSyncMaestros.EscaparJson(_codalt) & """," _
                & """coment"":""" & ClsSyncMaestros.EscaparJson(_coment) & """," _
                & """codUni"":" & NumeroSync(_coduni) & "," _
                & """medAlt"":" & NumeroSync(_medalt) & "," _
                & """activo"":" & NumeroSync(_activo) & "," _
                & """exentoArt"":" & NumeroSync(_exentoArt.ToString()) & "," _
                & """impAdi"":" & NumeroSync(_imp_adi) & "," _
                & """impBase"":" & NumeroSync(_impbase) & "," _
                & """impVariable"":" & NumeroSync(_impvariable) & "," _
                & """precioVar"":" & NumeroSync(_preciovar) & "," _
                & """balanza"":" & NumeroSync(_balanza) & "," _
                & """operation"":""" & operacion & """}"
            ' The payload is tagged with the entity name "articulo". Any exception from building
            ' or sending it is caught below.
            ClsSyncMaestros.Notificar("articulo", json)
        Catch
            ' Falla silenciosa — mantenedor no se bloquea por errores de notificacion.
        End Try
    End Sub

    ''' <summary>
    ''' Converts Nothing to an empty string and commas to dots before handing the text to
    ''' NumeroJson. For example, "1,5" is passed on as "1.5".
    ''' </summary>
    Private Shared Function NumeroSync(ByVal valor As String) As String
        Return ClsSyncMaestros.NumeroJson(If(valor, "").Replace(",", "."))
    End Function

    ''' <summary>
    ''' Converts Nothing to an empty string and doubles every single quote so the value stays inside
    ''' one SQL literal. For example, it's becomes it''s.
    ''' </summary>
    Private Shared Function TextoSql(ByVal valor As String) As String
        Return If(valor, "").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Normalises numeric text for SQL. It trims the text, turns commas into dots, returns "0" for
    ''' empty or Nothing, and otherwise parses with the invariant culture and Float style. For
    ''' example, " 1,50 " becomes "1.50" and stays "1.50", because Decimal keeps its scale. Float
    ''' style allows no group separators, so "1.234,5" becomes "1.234.5" and throws a
    ''' FormatException.
    ''' </summary>
    Private Shared Function NumeroSql(ByVal valor As String) As String
        Dim texto As String = If(valor, "").Trim().Replace(",", ".")
        If texto = "" Then Return "0"
        Dim numero As Decimal
        If Not Decimal.TryParse(texto, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, numero) Then
            Throw New FormatException("Valor numérico no válido: " & valor)
        End If
        Return numero.ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Deletes the article only when it is marked as stored. It matches the three-part key when
    ''' codart is set, and otherwise the barcode. It sends a "delete" notification and always clears
    ''' the flag at the end, so a later Grabar on the same instance inserts.
    ''' </summary>
    Public Function Borrar() As Boolean
        Dim sql As String
        Borrar = False

        If _isondatabase Then

            sql = " DELETE InvArticulos WHERE "
            If _codart <> "" Then
                sql = sql + "     codart = '" + TextoSql(_codart) + "'"
                sql = sql + " and codfam = '" + TextoSql(_codfam) + "'"
                sql = sql + " and codsub = '" + TextoSql(_codsub) + "'"
            Else
                If _codbar <> "" Then
                    sql = sql + " codbar = '" + TextoSql(_codbar) + "'"
                End If
            End If
            _bd.EjecutarSQL(sql, False, True)
            NotificarSync("delete")
            Borrar = True
        End If

        _isondatabase = False
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Runs sp_InvArticulo_Uso for MdlVariables.codigobus, not for the instance's codbus. It
    ''' returns one line for each area whose count is above zero. An empty string means no usage was
    ''' reported.
    ''' </summary>
    Public Function Uso() As String
        Dim sql As String
        Dim sqlDr As SqlClient.SqlDataReader
        Uso = ""

        sql = "exec sp_InvArticulo_Uso '" + TextoSql(MdlVariables.codigobus) + "'"
        sqlDr = _bd.obtenerDatos(sql, Modulo.Inventarios)
        If sqlDr.HasRows Then
            If sqlDr.Read() Then

                ' Each total is converted with CInt and compared with 0. For example, TOTVEN 3
                ' with TOTCOT 0 yields only the sales line.
                If (CInt(sqlDr("TOTVEN"))) > 0 Then
                    Uso = Uso & "* Sistema de Ventas" & vbCrLf
                End If
                If (CInt(sqlDr("TOTCOT"))) > 0 Then
                    Uso = Uso & "* Cotizaciones" & vbCrLf
                End If
                If (CInt(sqlDr("TOTINV"))) > 0 Then
                    Uso = Uso & "* Sistema de Inventario" & vbCrLf
                End If
            End If
        End If
        sqlDr.Close()
        _bd.CerrarBD()

    End Function

    ''' <summary>
    ''' Reads the highest codart in the current family and subfamily. MAX over a text column
    ''' compares as text, so "9" outranks "10". An aggregate without GROUP BY always returns one
    ''' row, so this returns True and sets _isondatabase even for an empty group, and _codart then
    ''' keeps its earlier value.
    ''' </summary>
    Public Function Leer_Max_Articulo() As Boolean
        Dim sql As String
        Dim sqlDR As SqlDataReader

        sql = " SELECT max(codart) as codart FROM InvArticulos WHERE "
        sql = sql + "    codfam = '" + TextoSql(codfam) + "'"
        sql = sql + "AND codsub= '" + TextoSql(codsub) + "'"
        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)
        If sqlDR.Read() Then
            If Not IsDBNull(sqlDR("codart")) Then
                _codart = sqlDR("codart")
            End If

            _isondatabase = True
            Leer_Max_Articulo = True
        Else
            _isondatabase = False
            Leer_Max_Articulo = False
        End If
        sqlDR.Close()
        _bd.CerrarBD()
    End Function
#End Region

#Region "Toma de Inventario"
    ''' <summary>
    ''' Looks for a stock-count row for this codbus, warehouse and date, and stores the outcome in
    ''' the shared _isondatabase flag. Grabar_Toma reads that flag, so this call should come right
    ''' before it.
    ''' </summary>
    Public Function LeerToma() As Boolean
        Dim sql As String
        Dim sqlDR As SqlDataReader

        sql = " SELECT * FROM InvToma WHERE "
        sql = sql + "     codbus = '" + TextoSql(_codbus) + "'"
        sql = sql + "    AND bodega = '" + TextoSql(_bod_toma) + "'"
        sql = sql + "    AND CONVERT(DATE,fecha_toma) = '" + TextoSql(_fec_toma) + "'"

        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)

        If sqlDR.Read() Then
            _isondatabase = True
            LeerToma = True
        Else
            _isondatabase = False
            LeerToma = False
        End If
        sqlDR.Close()
    End Function

    ''' <summary>
    ''' Updates the logical and physical stock of an existing count row, or inserts a new one,
    ''' depending on the flag LeerToma set. Both stock values are sent as quoted text with commas
    ''' turned into dots. It always returns True and leaves the flag set.
    ''' </summary>
    Public Function Grabar_Toma() As Boolean

        Dim sql As String

        If _isondatabase Then
            sql = " UPDATE InvToma "
            sql = sql + " SET    stock_logico  = '" + TextoSql(_stock_logico.Replace(",", ".")) + "'"
            sql = sql + "       ,stock_fisico  = '" + TextoSql(_stock_fisico.Replace(",", ".")) + "'"
            sql = sql + " WHERE "
            sql = sql + "     codbus = '" + TextoSql(_codbus) + "'"
            sql = sql + "     AND bodega= '" + TextoSql(_bod_toma) + "'"
            sql = sql + "     AND CONVERT(DATE,fecha_toma) = '" + TextoSql(_fec_toma) + "'"

        Else
            sql = " INSERT INTO InvToma ("
            sql = sql + "fecha_toma"
            sql = sql + ",codbus"
            sql = sql + ",stock_logico"
            sql = sql + ",stock_fisico"
            sql = sql + ",bodega"
            sql = sql + ")"
            sql = sql + " VALUES ( "
            sql = sql + " '" + TextoSql(_fec_toma) + "'"
            sql = sql + ",'" + TextoSql(_codbus) + "'"
            sql = sql + ",'" + TextoSql(_stock_logico.Replace(",", ".")) + "'"
            sql = sql + ",'" + TextoSql(_stock_fisico.Replace(",", ".")) + "'"
            sql = sql + ",'" + TextoSql(_bod_toma) + "'"
            sql = sql + ")"
        End If

        _bd.EjecutarSQL(sql, False, True)
        _isondatabase = True
        Return True

    End Function

    ''' <summary>
    ''' Stamps a document number on this article's count rows that are still at documento 0 for the
    ''' warehouse and date. folio_con is applied first; if both folios are given, the folio_dev
    ''' update only finds rows that the first update did not stamp.
    ''' </summary>
    Public Function Actualiza_Toma(ByVal folio_con As String, ByVal folio_dev As String) As Boolean


        Dim sql As String

        If folio_con <> "" Then
            sql = " UPDATE InvToma "
            sql = sql + " SET  Documento  = '" + TextoSql(folio_con) + "'"
            sql = sql + "    WHERE "
            sql = sql + "    bodega= '" + TextoSql(_bod_toma) + "'"
            sql = sql + "    AND documento = 0 "
            sql = sql + "    AND codbus = '" + TextoSql(_codbus) + "'"
            sql = sql + "    AND CONVERT(DATE,fecha_toma) = '" + TextoSql(_fec_toma) + "'"
            _bd.EjecutarSQL(sql, False, True)

        End If

        If folio_dev <> "" Then
            sql = " UPDATE InvToma "
            sql = sql + " SET  Documento  = '" + TextoSql(folio_dev) + "'"
            sql = sql + "    WHERE "
            sql = sql + "    bodega= '" + TextoSql(_bod_toma) + "'"
            sql = sql + "    AND documento = 0 "
            sql = sql + "    AND codbus = '" + TextoSql(_codbus) + "'"
            sql = sql + "    AND CONVERT(DATE,fecha_toma) = '" + TextoSql(_fec_toma) + "'"

            _bd.EjecutarSQL(sql, False, True)

        End If

    End Function

    ''' <summary>
    ''' Deletes every count row with no document (documento 0) for the warehouse and date, for all
    ''' articles, since there is no codbus filter.
    ''' </summary>
    Public Function Limpiar_Toma() As Boolean

        Dim sql As String

        sql = " DELETE FROM InvToma"
        sql = sql + " WHERE "
        sql = sql + " bodega= '" + TextoSql(_bod_toma) + "'"
        sql = sql + " AND documento = 0 "
        sql = sql + " AND CONVERT(DATE,fecha_toma) = '" + TextoSql(_fec_toma) + "'"


        _bd.EjecutarSQL(sql, False, True)
        _isondatabase = True
        Return True
    End Function

#End Region

#Region "Codigos Alternativos"
    ''' <summary>
    ''' Finds the first article whose alternative code matches codalt. It copies key, name, unit and
    ''' cost, and does not change _isondatabase.
    ''' </summary>
    Public Function LeerAlternativo() As Boolean
        Dim sql As String
        Dim sqlDR As SqlDataReader

        sql = " SELECT TOP 1 * FROM InvArticulos WHERE "
        sql = sql + "  codalt = '" + TextoSql(_codalt) + "'"
        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)
        If sqlDR.Read() Then
            If Not IsDBNull(sqlDR("codfam")) Then
                _codfam = sqlDR("codfam")
            End If
            If Not IsDBNull(sqlDR("codsub")) Then
                _codsub = sqlDR("codsub")
            End If
            If Not IsDBNull(sqlDR("codart")) Then
                _codart = sqlDR("codart")
            End If
            If Not IsDBNull(sqlDR("codbus")) Then
                _codbus = sqlDR("codbus")
            End If

            If Not IsDBNull(sqlDR("nomart")) Then
                _nomart = sqlDR("nomart")
            End If

            If Not IsDBNull(sqlDR("coduni")) Then
                _coduni = sqlDR("coduni")
            End If

            If Not IsDBNull(sqlDR("costo")) Then
                _costo = sqlDR("costo")
            End If

            LeerAlternativo = True
        Else
            LeerAlternativo = False
        End If
        sqlDR.Close()
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Reports whether the alternative code already belongs to a different codbus in
    ''' invArticulosAlt. On a hit it overwrites _codbus with that other article's code, so callers
    ''' must read their own codbus before calling.
    ''' </summary>
    Public Function CodigoAlternativoenUso() As Boolean
        Dim sql As String
        Dim sqlDR As SqlDataReader

        sql = " SELECT top 1 codbus,codalt FROM invArticulosAlt WHERE codalt = '" + TextoSql(_codalt) + "'"
        sql = sql + " AND codbus <> '" + TextoSql(_codbus) + "'"

        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)
        If sqlDR.Read() Then
            If Not IsDBNull(sqlDR("codbus")) Then
                _codbus = sqlDR("codbus")
            End If
            CodigoAlternativoenUso = True
        Else
            CodigoAlternativoenUso = False
        End If
        sqlDR.Close()
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Reports whether another article already uses this barcode. Like the alternative-code check,
    ''' a hit replaces _codbus with the owner's code.
    ''' </summary>
    Public Function CodigoBarraenUso() As Boolean
        Dim sql As String
        Dim sqlDR As SqlDataReader
        CodigoBarraenUso = False

        sql = " SELECT top 1 codbar,codbus FROM invArticulos WHERE codbar = '" + TextoSql(_codbar) + "'"
        sql = sql + " AND codbus <> '" + TextoSql(_codbus) + "'"

        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)
        If sqlDR.Read() Then
            If Not IsDBNull(sqlDR("codbus")) Then
                _codbus = sqlDR("codbus")
            End If
            CodigoBarraenUso = True
        Else
            CodigoBarraenUso = False
        End If
        sqlDR.Close()
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Reports whether the text held in codalt is already some other article's codbus. On a hit,
    ''' _codbus is replaced with that article's code.
    ''' </summary>
    Public Function CodigoBusEnUso() As Boolean
        Dim sql As String
        Dim sqlDR As SqlDataReader
        CodigoBusEnUso = False

        sql = " SELECT top 1 codbar,codbus FROM invArticulos WHERE codbus = '" + TextoSql(_codalt) + "'"
        sql = sql + " AND codbus <> '" + TextoSql(_codbus) + "'"

        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)
        If sqlDR.Read() Then
            If Not IsDBNull(sqlDR("codbus")) Then
                _codbus = sqlDR("codbus")
            End If

            CodigoBusEnUso = True
        Else
            CodigoBusEnUso = False
        End If
        sqlDR.Close()
        _bd.CerrarBD()
    End Function
#End Region

#Region "Critico"

    ''' <summary>
    ''' Reads the warehouse-specific minimum and maximum stock from invCritico into stomin and
    ''' stomax. These replace any article-level values loaded earlier. Returns False and leaves both
    ''' fields unchanged when the warehouse has no entry.
    ''' </summary>
    Public Function StockCritico(bodega As Integer) As Boolean
        Dim sql As String
        Dim sqlDR As SqlDataReader
        StockCritico = False

        sql = " SELECT * from invCritico WHERE codbus = '" + TextoSql(_codbus) + "'"
        sql = sql + " AND codbod = " & bodega

        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)

        If sqlDR.Read Then
            If Not IsDBNull(sqlDR("minimo")) Then
                _stomin = sqlDR("minimo")
            End If
            If Not IsDBNull(sqlDR("maximo")) Then
                _stomax = sqlDR("maximo")
            End If
            StockCritico = True
        Else
            StockCritico = False
        End If

        sqlDR.Close()
        _bd.CerrarBD()

    End Function
#End Region

#Region "Grupo de Articulo"
    ''' <summary>
    ''' Returns the group code of the article's subfamily, found by joining the article to
    ''' invSubFamilia on family and subfamily. Returns 0 when there is no match or the code is NULL.
    ''' Only a miss changes the flag, setting it to False.
    ''' </summary>
    Public Function Grupo() As Integer
        Dim sql As String
        Dim sqlDR As SqlDataReader
        Grupo = 0

        sql = " SELECT  invSubFamilia.codgrupo"
        sql = sql + " FROM   invArticulos INNER JOIN  invSubFamilia ON invArticulos.codfam = invSubFamilia.codfam AND invArticulos.codsub = invSubFamilia.codsub"
        sql = sql + " WHERE codbus='" & TextoSql(_codbus) & "'"


        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)
        If sqlDR.Read Then

            If Not IsDBNull(sqlDR("codgrupo")) Then
                Grupo = sqlDR("codgrupo")
            End If

        Else
            _isondatabase = False

        End If
        sqlDR.Close()
        _bd.CerrarBD()

    End Function
#End Region

#Region "Stock poor bodega"
    ''' <summary>
    ''' Sums saltot for the article across all warehouses, or for one warehouse when bodega is above
    ''' 0. For example, with bodega 0 and rows of 5 and 3 the result is 8. SUM always returns one
    ''' row, so the function returns True even with no stock rows, and _stogen then stays "0".
    ''' </summary>
    Public Function StockGeneral(bodega As Integer) As Boolean
        Dim sql As String
        Dim sqlDR As SqlDataReader
        _stogen = 0
        sql = " SELECT sum([saltot]) AS SALTOT from [invStock] WHERE codbus = '" + TextoSql(_codbus) + "'"
        If bodega > 0 Then
            sql = sql + " AND codbod = " & bodega
        End If
        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)

        If sqlDR.Read Then
            If Not IsDBNull(sqlDR("saltot")) Then
                _stogen = sqlDR("saltot")
            End If
            StockGeneral = True
        Else
            StockGeneral = False
        End If

        sqlDR.Close()
        _bd.CerrarBD()

    End Function
#End Region

#Region "Ultimo Precio"
    ''' <summary>
    ''' Returns the unit price from the newest invDetalle line with coddoc 1 that is not an APERTURA
    ''' line, ordering by document date and then by number, newest first. The price is also stored
    ''' in _precio, so a later INSERT through Grabar saves it. Returns 0 when no line exists.
    ''' </summary>
    Public Function UltimoPrecio(codbus As String) As Decimal
        Dim sql As String
        Dim sqlDR As SqlDataReader
        UltimoPrecio = 0

        sql = "SELECT TOP 1 preuni FROM invDetalle I WHERE I.codbus = '" & TextoSql(codbus) & "' AND coddoc=1 AND glolin <> 'APERTURA' ORDER BY fecdoc DESC, numinv DESC"

        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)

        ' Guards against the data layer returning Nothing, both here and when closing the reader.
        If Not IsNothing(sqlDR) AndAlso sqlDR.Read Then
            If Not IsDBNull(sqlDR("preuni")) Then
                _precio = sqlDR("preuni")
            End If

            ' When the row's preuni is NULL, the function returns whatever _precio already held.
            UltimoPrecio = _precio

            _isondatabase = True

        Else
            _isondatabase = False
        End If

        If Not IsNothing(sqlDR) Then
            sqlDR.Close()
        End If

        _bd.CerrarBD()
    End Function

#End Region

#Region "Color"
    ''' <summary>
    ''' Loads a colour by its code, compared as quoted text. It sets the shared _isondatabase flag,
    ''' so colour lookups between an article read and Grabar change whether Grabar updates or
    ''' inserts.
    ''' </summary>
    Public Function LeerColor() As Boolean
        Dim sql As String
        Dim sqlDR As SqlDataReader

        sql = "SELECT * FROM invColores WHERE codigo= '" & TextoSql(_codColor) & "'"

        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)
        If sqlDR.Read Then

            If Not IsDBNull(sqlDR("codigo")) Then
                _codColor = sqlDR("codigo")
            End If

            If Not IsDBNull(sqlDR("descripcion")) Then
                _descripcionColor = sqlDR("descripcion")
            End If

            _isondatabase = True
            LeerColor = True

        Else
            _isondatabase = False
            LeerColor = False

        End If
        sqlDR.Close()
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Returns every colour's code and description as a DataSet. SetSentencia and ObtenerDataset
    ''' are used here in place of a reader.
    ''' </summary>
    Public Function grillaColoresArt() As System.Data.DataSet

        Dim SQL As String

        SQL = "SELECT codigo,descripcion FROM invColores"
        _bd.SetSentencia(SQL)
        Return _bd.ObtenerDataset()

    End Function

    ''' <summary>
    ''' Reads the highest colour code into codColor. It has no return type, so it returns an Object
    ''' holding True or False, and an empty table leaves codColor unchanged.
    ''' </summary>
    Public Function ultimoColor()
        Dim sql As String
        Dim sqlDR As SqlDataReader

        sql = "SELECT MAX(codigo) as codigo"
        sql = sql & " FROM invColores "

        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)
        If sqlDR.Read Then

            If Not IsDBNull(sqlDR("codigo")) Then
                _codColor = sqlDR("codigo")
            End If

            ultimoColor = True
        Else
            ultimoColor = False
        End If


        sqlDR.Close()
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Calls sp_invColor_Ins with the trimmed code, the trimmed description and the colornuevo
    ''' flag. Any exception is caught and reported as False, so callers see no error details.
    ''' </summary>
    Public Function guardarColor() As Boolean
        Dim sql As String
        guardarColor = False

        Try

            sql = "sp_invColor_Ins "
            sql = sql & "'" & TextoSql(Trim(_codColor)) & "'"
            sql = sql & ", '" & TextoSql(Trim(_descripcionColor)) & "'"
            sql = sql & ", " & Trim(CStr(_colornuevo))

            _bd.EjecutarSQL(sql, False, True)
            _isondatabase = True
            guardarColor = True
        Catch ex As Exception
            guardarColor = False
        End Try

    End Function
#End Region

#Region "Talla"
    ''' <summary>
    ''' Size lookup by code, following the colour pattern, including the update of the shared flag.
    ''' </summary>
    Public Function LeerTalla() As Boolean
        Dim sql As String
        Dim sqlDR As SqlDataReader

        sql = "SELECT * FROM invTallas WHERE codigo= '" & TextoSql(_codTalla) & "'"

        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)
        If sqlDR.Read Then

            If Not IsDBNull(sqlDR("codigo")) Then
                _codTalla = sqlDR("codigo")
            End If

            If Not IsDBNull(sqlDR("descripcion")) Then
                _descripcionTalla = sqlDR("descripcion")
            End If

            _isondatabase = True
            LeerTalla = True

        Else
            _isondatabase = False
            LeerTalla = False

        End If
        sqlDR.Close()
        _bd.CerrarBD()

    End Function

    ''' <summary>
    ''' Returns every size's code and description as a DataSet.
    ''' </summary>
    Public Function grillaTallasArt() As System.Data.DataSet

        Dim SQL As String

        SQL = "SELECT codigo,descripcion FROM invTallas"
        _bd.SetSentencia(SQL)
        Return _bd.ObtenerDataset()

    End Function

    ''' <summary>
    ''' Reads the highest size code into codTalla. It returns an Object holding True or False, and
    ''' codTalla is unchanged when the MAX is NULL.
    ''' </summary>
    Public Function ultimaTalla()
        Dim sql As String
        Dim sqlDR As SqlDataReader

        sql = "SELECT MAX(codigo) as codigo"
        sql = sql & " FROM invTallas "

        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)
        If sqlDR.Read Then

            If Not IsDBNull(sqlDR("codigo")) Then
                _codTalla = sqlDR("codigo")
            End If

            ultimaTalla = True
        Else
            ultimaTalla = False
        End If


        sqlDR.Close()
        _bd.CerrarBD()

    End Function

    ''' <summary>
    ''' Calls sp_invTalla_Ins with the trimmed code, the description and the tallanuevo flag, and
    ''' turns any exception into False.
    ''' </summary>
    Public Function guardarTalla() As Boolean
        Dim sql As String
        guardarTalla = False

        Try
            sql = "sp_invTalla_Ins "
            sql = sql & "'" & TextoSql(Trim(_codTalla)) & "'"
            sql = sql & ", '" & TextoSql(Trim(_descripcionTalla)) & "'"
            sql = sql & ", " & Trim(CStr(_tallanuevo))

            _bd.EjecutarSQL(sql, False, True)
            _isondatabase = True
            guardarTalla = True
        Catch ex As Exception
            guardarTalla = False
        End Try

    End Function

#End Region

#Region "Características heredadas"

    ''' <summary>
    ''' A NULL in a column that is present counts as a known 0. Only a missing column leaves the
    ''' value unknown, and that is what triggers the fallback query.
    ''' </summary>
    Private Sub LeerCaracteristicaArticulo(sqlDR As System.Data.SqlClient.SqlDataReader)
        If DataRecordExtensions.HasColumn(sqlDR, "caracteristica") Then
            _caracteristica = If(IsDBNull(sqlDR("caracteristica")), 0, CInt(sqlDR("caracteristica")))
            _caracteristicaConocida = True
        Else
            _caracteristica = 0
            _caracteristicaConocida = False
        End If
    End Sub

    ''' <summary>
    ''' Fallback that reads caracteristica straight from invArticulos by codbus. When no row is
    ''' found the value stays unknown; when the query throws, it is marked unknown, so Grabar then
    ''' leaves the stored column untouched.
    ''' </summary>
    Private Sub LeerCaracteristicaDesdeTabla()
        Try
            Dim sql As String = "SELECT caracteristica FROM invArticulos WHERE codbus = '" + _codbus.Replace("'", "''") + "'"
            Dim sqlDR As SqlDataReader = _bd.obtenerDatos(sql, Modulo.Inventarios)
            If sqlDR.Read() Then
                _caracteristica = If(IsDBNull(sqlDR("caracteristica")), 0, CInt(sqlDR("caracteristica")))
                _caracteristicaConocida = True
            End If
            sqlDR.Close()
            _bd.CerrarBD()
        Catch
            _caracteristicaConocida = False
        End Try
    End Sub

#End Region

#Region "Caracteristicas"
    ''' <summary>
    ''' Looks up a characteristic by numeric code. Val turns the text into a number, so "12abc"
    ''' searches 12 and "" searches 0.
    ''' </summary>
    Public Function LeerCaracteristica() As Boolean
        Dim sql As String
        Dim sqlDR As SqlDataReader

        sql = "SELECT * FROM invCaracteristicas WHERE codigo= " & Val(_codCaracteristica)

        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)
        If sqlDR.Read Then

            If Not IsDBNull(sqlDR("codigo")) Then
                _codCaracteristica = sqlDR("codigo")
            End If

            If Not IsDBNull(sqlDR("descripcion")) Then
                _descripcionCaracteristica = sqlDR("descripcion")
            End If

            LeerCaracteristica = True

        Else
            LeerCaracteristica = False

        End If
        sqlDR.Close()
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Returns every characteristic's code and description, sorted by code.
    ''' </summary>
    Public Function grillaCaracteristicasArt() As System.Data.DataSet

        Dim SQL As String

        SQL = "SELECT codigo,descripcion FROM invCaracteristicas ORDER BY codigo"
        _bd.SetSentencia(SQL)
        Return _bd.ObtenerDataset()

    End Function

    ''' <summary>
    ''' Sets codCaracteristica to "0" before reading the MAX, so an empty table still leaves a
    ''' numeric code.
    ''' </summary>
    Public Function ultimaCaracteristica() As Boolean
        Dim sql As String
        Dim sqlDR As SqlDataReader

        sql = "SELECT MAX(codigo) as codigo FROM invCaracteristicas "
        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)
        _codCaracteristica = "0"
        If sqlDR.Read Then

            If Not IsDBNull(sqlDR("codigo")) Then
                _codCaracteristica = sqlDR("codigo")
            End If
            ultimaCaracteristica = True
        Else
            ultimaCaracteristica = False
        End If


        sqlDR.Close()
        _bd.CerrarBD()

    End Function

    ''' <summary>
    ''' Calls sp_invCaracteristica_Ins with the trimmed code, the quote-escaped description and the
    ''' caracteristicanuevo flag. Any exception becomes False.
    ''' </summary>
    Public Function guardarCaracteristica() As Boolean
        Dim sql As String
        guardarCaracteristica = False

        Try

            sql = "sp_invCaracteristica_Ins "
            sql = sql & "'" & TextoSql(Trim(_codCaracteristica)) & "'"
            sql = sql & ", '" & Trim(_descripcionCaracteristica).Replace("'", "''") & "'"
            sql = sql & ", " & Trim(CStr(_caracteristicanuevo))

            _bd.EjecutarSQL(sql, False, True)
            guardarCaracteristica = True
        Catch ex As Exception
            guardarCaracteristica = False
        End Try

    End Function
#End Region

#Region "Costo Lista"
    ''' <summary>
    ''' Reads valor1 for this article from the price list codLista into costoLista. It also sets the
    ''' shared stored flag.
    ''' </summary>
    Public Function leerCostoLista() As Boolean
        Dim sql As String
        Dim sqlDR As SqlDataReader
        sql = "SELECT codbus,valor1 FROM venListaDetalleRango WHERE codlis = '" & TextoSql(_codLista) & "'"
        sql = sql & " AND codbus = '" & TextoSql(_codbus) & "'"

        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)
        If sqlDR.Read Then

            If Not IsDBNull(sqlDR("valor1")) Then
                _costoLista = sqlDR("valor1")
            End If

            _isondatabase = True
            leerCostoLista = True

        Else
            _isondatabase = False
            leerCostoLista = False

        End If
        sqlDR.Close()
        _bd.CerrarBD()
    End Function

#End Region

#Region "Equivalente"
    ''' <summary>
    ''' Reads the highest equivalence number. When the table is empty the MAX is NULL and
    ''' numeroequivalente keeps its previous value.
    ''' </summary>
    Public Function ultimoEquivalente() As Boolean
        Dim sql As String
        Dim sqlDR As SqlDataReader

        sql = "SELECT MAX(numero) as numero"
        sql = sql & " FROM invArticuloEquivalente "

        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)
        If sqlDR.Read Then

            If Not IsDBNull(sqlDR("numero")) Then
                _numeroequivalente = sqlDR("numero")
            End If

            ultimoEquivalente = True
        Else
            ultimoEquivalente = False
        End If

        sqlDR.Close()
        _bd.CerrarBD()

    End Function

    ''' <summary>
    ''' Sends the equivalence number, both codes, the current time, the key, the names, the cost and
    ''' the login to sp_invArticuloEquivalente_Ins. CStr(Now) formats the time with the current
    ''' culture. When costo is Nothing, Replace throws, and the Catch turns that into False.
    ''' </summary>
    Public Function guardarArticuloEquivalente() As Boolean
        Dim sql As String
        guardarArticuloEquivalente = False

        Try
            sql = "sp_invArticuloEquivalente_Ins "
            sql = sql & _numeroequivalente
            sql = sql & ", '" & TextoSql(Trim(_codbus)) & "'"
            sql = sql & ", '" & TextoSql(Trim(_codequivalente)) & "'"
            sql = sql & ", '" & CStr(Now) & "'"
            sql = sql & ", '" & TextoSql(Trim(_codfam)) & "'"
            sql = sql & ", '" & TextoSql(Trim(_codsub)) & "'"
            sql = sql & ", '" & TextoSql(Trim(_codart)) & "'"
            sql = sql & ", '" & TextoSql(Trim(_nomart)) & "'"
            sql = sql & ", '" & TextoSql(Trim(_nomart2)) & "'"
            sql = sql & ", '" & TextoSql(_costo.Replace(",", ".")) & "'"
            sql = sql & ", '" & TextoSql(login_id) & "'"

            _bd.EjecutarSQL(sql, False, True)
            _isondatabase = True
            guardarArticuloEquivalente = True
        Catch ex As Exception
            guardarArticuloEquivalente = False
        End Try

    End Function
#End Region

#Region "Lista Precio Ecom"
    ''' <summary>
    ''' Reads the article's valorBruto1 from the given price list, keeping only positive values. The
    ''' WHERE clause filters on columns of the detail table, so articles without a list row are left
    ''' out despite the outer join. When nothing matches, the result is False and
    ''' precioListaEcommerce keeps its previous value.
    ''' </summary>
    Public Function precioListaEcom(listaprecio As Integer) As Boolean
        Dim sql As String
        Dim sqlDR As SqlDataReader
        sql = " SELECT  venListaDetalleRango.valorBruto1 from venListaDetalleRango "
        sql += " INNER JOIN venListaEncabezadoRango ON venListaDetalleRango.codlis = venListaEncabezadoRango.codlis "
        sql += " RIGHT OUTER JOIN invArticulos ON venListaDetalleRango.codbus = invArticulos.codbus "
        sql = sql + " WHERE invArticulos.codbus = '" + TextoSql(_codbus) + "'"
        sql = sql + " AND venListaDetalleRango.codlis = " & listaprecio
        sql += " AND  venListaDetalleRango.valorBruto1 > 0 "

        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)

        If sqlDR.Read Then
            If Not IsDBNull(sqlDR("valorBruto1")) Then
                _precioListaEcommerce = sqlDR("valorBruto1")
            End If
            precioListaEcom = True
        Else
            precioListaEcom = False
        End If

        sqlDR.Close()
        _bd.CerrarBD()
    End Function

#End Region

#Region "ID Imagenes Ecommerce"
    ''' <summary>
    ''' Reads both stored e-commerce image ids for the image row with the given id. A NULL leaves
    ''' the matching field unchanged.
    ''' </summary>
    Public Function leerIdImagenesEcommerce(id As Integer) As Boolean

        Dim sql As String
        Dim sqlDR As SqlDataReader

        sql = "SELECT idWooCommerce,idJumpSeller"
        sql = sql & " FROM invArticulosIMG "
        sql = sql & " WHERE id= " & id

        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)

        If sqlDR.Read Then

            If Not IsDBNull(sqlDR("idWooCommerce")) Then
                _idImagenWooCommerce = sqlDR("idWooCommerce")
            End If

            If Not IsDBNull(sqlDR("idJumpSeller")) Then
                _idImagenJumpSeller = sqlDR("idJumpSeller")
            End If

            leerIdImagenesEcommerce = True

        Else
            leerIdImagenesEcommerce = False

        End If
        sqlDR.Close()
        _bd.CerrarBD()

    End Function

#End Region

#Region "Grilla"

    ''' <summary>
    ''' Passes twelve filter values, quoted and escaped, to sp_ven_grillaArticulos in a fixed
    ''' positional order. The dictionary must contain every key used here, or a KeyNotFoundException
    ''' is thrown before the query runs.
    ''' </summary>
    Public Function grilla_Articulos(filtro As Dictionary(Of String, String)) As DataSet
        Dim SqlStr As String

        SqlStr = "  sp_ven_grillaArticulos "
        SqlStr += " '" + TextoSql(filtro("bodega")) + "'"
        SqlStr += ", '" + TextoSql(filtro("listaprecio")) + "'"
        SqlStr += ", '" + TextoSql(filtro("caracteristica")) + "'"
        SqlStr += ", '" + TextoSql(filtro("familia")) + "'"
        SqlStr += ", '" + TextoSql(filtro("subfamilia")) + "'"
        SqlStr += ", '" + TextoSql(filtro("codbus")) + "'"
        SqlStr += ", '" + TextoSql(filtro("codbar")) + "'"
        SqlStr += ", '" + TextoSql(filtro("nomart")) + "'"
        SqlStr += ", '" + TextoSql(filtro("tipo")) + "'"
        SqlStr += ", '" + TextoSql(filtro("comercio")) + "'"
        SqlStr += ", '" + TextoSql(filtro("estado")) + "'"
        SqlStr += ", '" + TextoSql(filtro("codalt")) + "'"

        _bd.SetSentencia(SqlStr)
        Return _bd.ObtenerDataset()
    End Function

#End Region


#Region "Stock total por bodega"
    ''' <summary>
    ''' Returns saltot for one codbus in one warehouse without touching the instance's article
    ''' fields. When there is no row or the value is NULL, the local Decimal keeps its default of 0.
    ''' </summary>
    Public Function StockBodegaTotal(CODIGO As String, CODBOD As Integer) As Decimal
        Dim sql As String
        Dim sqlDR As SqlDataReader
        Dim SALTOT As Decimal
        sql = "  select saltot FROM InvStock "
        sql += "    WHERE "
        sql += "     codbod = " + CODBOD.ToString
        sql += "     AND  codbus = '" + TextoSql(CODIGO) + "'"

        sqlDR = _bd.obtenerDatos(sql, Modulo.Inventarios)
        If sqlDR.Read() Then
            If Not IsDBNull(sqlDR("saltot")) Then SALTOT = sqlDR("saltot")
        End If
        sqlDR.Close()
        _bd.CerrarBD()
        Return SALTOT
    End Function
#End Region
End Class
