''' <summary>
''' Holds the configuration row of VenParametros, the twelve month flags of one VenPeriodos year and
''' the codigo 1 value of VenFactores, and moves them between properties and the database with SQL
''' built by string concatenation. Leer fills the fields from the first row of a shared DataTable
''' cache that is guarded by a lock and refreshed from the database once it is 60 seconds old.
''' Grabar writes every field back as one UPDATE or INSERT and clears that cache when the write
''' succeeds. A single instance flag, _isondatabase, is set by each reader method (Leer,
''' Leer_Periodo, Utm) and consulted by the matching writer (Grabar, Grabar_Periodo, Grabar_UTM), so
''' each write must follow the read of its own table with no other read in between. Many String
''' properties are pasted into the SQL without quotes and must already hold literal numeric or bit
''' text, while the others are quoted and passed through TextoSql.
''' </summary>
Public Class ParametrosVen
    ''' <summary>
    ''' The three lar fields are sent only by the INSERT branch of Grabar, and Leer never loads
    ''' them, so after an UPDATE they keep whatever the row already held and the properties keep
    ''' whatever the caller set.
    ''' </summary>
    Private _larfam As String
    Private _larsub As String
    Private _larart As String

    ''' <summary>
    ''' From here on, most String fields are concatenated into Grabar's SQL without quotes
    ''' (conpedido, fecha, coment and the three directorio fields are the quoted exceptions). They
    ''' must therefore hold text that is already a valid SQL literal, such as 1 or 0. An empty value
    ''' leaves nothing after the equals sign, and the statement cannot be parsed.
    ''' </summary>
    Private _conconta As String
    Private _coninven As String
    Private _conpedido As String
    Private _conventa As String
    Private _moniva As String
    Private _cenxdetalle As String
    Private _modfecha As String
    Private _validaoc As String
    ''' <summary>
    ''' Also keys Leer_Periodo and Grabar_Periodo through WHERE año = followed by this text, so it
    ''' must hold a number before either of those methods runs; Leer sets it from the parameters
    ''' row.
    ''' </summary>
    Private _año As String
    Private _fecha As String
    Private _coment As String
    Private _directorio1 As String
    Private _directorio2 As String
    Private _directorio3 As String
    Private _doctoelectronico As String
    ''' <summary>
    ''' Leer fills it from the version column, but neither Grabar statement writes it, so changing
    ''' the property has no effect on the database.
    ''' </summary>
    Private _version As String
    ''' <summary>
    ''' Of the account fields, ctaimpadic, ctaexento and ctaafecto appear only in the UPDATE list,
    ''' so a first INSERT leaves those three columns to whatever the table supplies for omitted
    ''' columns.
    ''' </summary>
    Private _ctaclientes As String
    Private _ctaiva As String
    Private _ctadescuentos As String
    Private _ctaimpadic As String
    Private _ctaexento As String
    Private _ctaafecto As String
    Private _default_docto As String
    Private _periodo As String
    Private _fechafija As String
    ''' <summary>
    ''' Month flags of the year held in _año; only Leer_Periodo loads them and only Grabar_Periodo
    ''' saves them, as 1 or 0, while Leer and Grabar never touch them.
    ''' </summary>
    Private _mes01 As Boolean
    Private _mes02 As Boolean
    Private _mes03 As Boolean
    Private _mes04 As Boolean
    Private _mes05 As Boolean
    Private _mes06 As Boolean
    Private _mes07 As Boolean
    Private _mes08 As Boolean
    Private _mes09 As Boolean
    Private _mes10 As Boolean
    Private _mes11 As Boolean
    Private _mes12 As Boolean
    Private _etiq_ref1 As String
    Private _etiq_ref2 As String
    Private _etiq_ref3 As String
    Private _referencia1 As String
    Private _referencia2 As String
    Private _referencia3 As String
    Private _default_sucursal As String
    Private _tolerancia As String
    Private _folio_Suc As String

    ''' <summary>
    ''' The five Acepta fields map to the columns a_servidor, a_puerto, a_tiempo, a_uso and
    ''' a_formato, and only a_servidor is quoted when written.
    ''' </summary>
    Private _Acepta_Servidor As String
    ''' <summary>
    ''' Kept as an Integer although its property is String, so every get and set goes through VB's
    ''' implicit conversion between text and number.
    ''' </summary>
    Private _Acepta_Puerto As Integer
    Private _Acepta_Tiempo As String
    Private _Acepta_Uso As String
    Private _Acepta_Formato As String
    Private _Max_desc_global As String
    Private _Max_desc_lineal As String
    ''' <summary>
    ''' These map to documento_bloqueado, cotizacion_bloqueado and NP_bloqueado; Leer reads all
    ''' three, but only the UPDATE branch of Grabar writes them.
    ''' </summary>
    Private _Cliente_Bloq_Doc As String
    Private _Cliente_Bloq_Cot As String
    Private _Cliente_Bloq_NP As String
    ''' <summary>
    ''' Created once in the constructor from strCon; every SQL statement in this class is run
    ''' through this one instance.
    ''' </summary>
    Private _bd As BD
    ''' <summary>
    ''' Shared switch between readers and writers: Leer, Leer_Periodo and Utm set it from whether
    ''' their row was found, and Grabar, Grabar_Periodo and Grabar_UTM emit an UPDATE when it is
    ''' True and an INSERT when it is False. Because all three pairs share it, calling Leer_Periodo
    ''' or Utm between Leer and Grabar makes Grabar decide on the period or factor row instead of
    ''' the parameters row.
    ''' </summary>
    Private _isondatabase As Boolean
    Private _despmayorsaldo As String
    ''' <summary>
    ''' Written quoted by the UPDATE only; the INSERT does not list codbusrango.
    ''' </summary>
    Private _codbusrango As String
    Private _ctaexentoExport As String
    Private _ctaclientesexport As String
    ''' <summary>
    ''' The column is named ctaivaretenido, both in Leer and in the UPDATE; the INSERT does not list
    ''' it.
    ''' </summary>
    Private _ctaivaret As String
    Private _ctaafectoBoleta As String
    Private _ctaclientesboleta As String
    Private _preciocosto As String
    Private _tipocentra As String
    Private _cuentaexistencia As String
    Private _cuentacosto As String
    Private _correoacepta As String
    ''' <summary>
    ''' Loaded by Leer from the foliosCaja column but absent from both Grabar statements, so the
    ''' property setter never reaches the database.
    ''' </summary>
    Private _foliosCaja As Integer
    Private _mensaje_restringido As String
    Private _digitosRut As Boolean
    Private _venderbajocosto As String
    Private _venderbajocostomargen As String
    Private _ApiKeySbif As String
    Private _articulorestringido As Integer
    ''' <summary>
    ''' The column is named rutBoletaDefecto, and the value is written unquoted as a number.
    ''' </summary>
    Private _rutboletadefault As Integer
    Private _detallada As Byte
    Private _artidefec As String
    Private _anularGuias As Boolean
    Private _posItem As Boolean
    Private _foliosDispAviso As Int32
    Private _estArticulo As String
    Private _ecomhabilitar As Boolean
    Private _ecomlogin As String
    Private _ecomclave As String
    Private _ecomdelay As Int32
    Private _ecomlistaprecios As Int32
    ''' <summary>
    ''' Starts with a fixed local directory path. Leer does not read it and Grabar does not write
    ''' it, so it keeps that path unless a caller sets DteURL_Documentos.
    ''' </summary>
    Private _dteURL_Documentos As String = "C:\PeldarexDTE\Documentos"
    Private _dtePro As Boolean
    Private _dteHab As Boolean
    Private _notiVenci As Byte
    Private _impresionRapida As Boolean
    ''' <summary>
    ''' The column is named correoDteGeneral in both Leer and Grabar.
    ''' </summary>
    Private _correoDte As String

    ''' <summary>
    ''' Leer reads the first three of these auto-properties only when their columns exist. It takes
    ''' AyuArticulosBusquedaCompleta through TryGetValueToString with the fallback text 0. Grabar
    ''' writes all four as quoted True or False.
    ''' </summary>
    Public Property PermitirDecimales As Boolean
    Public Property BloqueEmisionPagoElectronico As Boolean
    Public Property MostrarCostoEnVentas As Boolean
    Public Property AyuArticulosBusquedaCompleta As Boolean
    ''' <summary>
    ''' Declared here, but its NoValidLargoArt property appears further down; Leer and Grabar map it
    ''' to the noValidLargoArt column.
    ''' </summary>
    Private _noValidLargoArt As Boolean
    ''' <summary>
    ''' Both decimal counts start at 4, and Leer passes 4 again as the fallback to
    ''' TryGetValueToString, so they stay 4 unless the row holds another value.
    ''' </summary>
    Public Property DecPreUni As Byte = 4
    Public Property DecCantItem As Byte = 4

    ''' <summary>
    ''' The only constructor; it builds _bd but reads nothing, so every property holds its type
    ''' default or the initializer above until Leer runs.
    ''' </summary>
    Public Sub New(ByVal strCon As String)
        _bd = New BD(strCon)
    End Sub
    ''' <summary>
    ''' Written by Grabar with any comma replaced by a point, so 12,5 formatted under a
    ''' comma-decimal culture goes into the SQL as 12.5.
    ''' </summary>
    Private _margen As Decimal
    Public Property margen As Decimal
        Get
            Return _margen
        End Get
        Set(ByVal value As Decimal)
            _margen = value
        End Set
    End Property
    ''' <summary>
    ''' The woocom group maps to the columns woocomhabilitar, woocom_consumerKey,
    ''' woocom_consumerSecret, woocom_dominio, woocom_listaprecio and woocom_delay. The properties
    ''' spell comsumer and listaprecios, the columns do not.
    ''' </summary>
    Private _woocomhabilitar As Boolean
    Public Property woocomhabilitar As Boolean
        Get
            Return _woocomhabilitar
        End Get
        Set(ByVal value As Boolean)
            _woocomhabilitar = value
        End Set
    End Property
    Private _woocom_comsumerkey As String
    Public Property woocom_comsumerkey As String
        Get
            Return _woocom_comsumerkey
        End Get
        Set(ByVal value As String)
            _woocom_comsumerkey = value
        End Set
    End Property
    Private _woocom_comsumersecret As String
    Public Property woocom_comsumersecret As String
        Get
            Return _woocom_comsumersecret
        End Get
        Set(ByVal value As String)
            _woocom_comsumersecret = value
        End Set
    End Property
    Private _woocom_dominio As String
    Public Property woocom_dominio As String
        Get
            Return _woocom_dominio
        End Get
        Set(ByVal value As String)
            _woocom_dominio = value
        End Set
    End Property
    ''' <summary>
    ''' Although Integer, it is written inside quotes, so 2 becomes '2' in the SQL.
    ''' </summary>
    Private _woocom_listaprecios As Integer
    Public Property woocom_listaprecios As Integer
        Get
            Return _woocom_listaprecios
        End Get
        Set(ByVal value As Integer)
            _woocom_listaprecios = value
        End Set
    End Property
    Private _woocom_delay As Integer
    Public Property woocom_delay As Integer
        Get
            Return _woocom_delay
        End Get
        Set(ByVal value As Integer)
            _woocom_delay = value
        End Set
    End Property
    ''' <summary>
    ''' The Ecom values are all written as quoted text: the Boolean as 'True' or 'False', and the
    ''' Int32 values as their digits, for example '30'.
    ''' </summary>
    Public Property Ecomhabilitar As Boolean
        Get
            Return _ecomhabilitar
        End Get
        Set(ByVal value As Boolean)
            _ecomhabilitar = value
        End Set
    End Property
    Public Property Ecomlogin As String
        Get
            Return _ecomlogin
        End Get
        Set(ByVal value As String)
            _ecomlogin = value
        End Set
    End Property
    Public Property Ecomclave As String
        Get
            Return _ecomclave
        End Get
        Set(ByVal value As String)
            _ecomclave = value
        End Set
    End Property
    Public Property Ecomdelay As Int32
        Get
            Return _ecomdelay
        End Get
        Set(ByVal value As Int32)
            _ecomdelay = value
        End Set
    End Property
    Public Property Ecomlistaprecios As Int32
        Get
            Return _ecomlistaprecios
        End Get
        Set(ByVal value As Int32)
            _ecomlistaprecios = value
        End Set
    End Property
    Public Property preciocosto() As String
        Get
            Return _preciocosto
        End Get
        Set(ByVal vNewValue As String)
            _preciocosto = vNewValue
        End Set
    End Property
    Public Property tipocentra() As String
        Get
            Return _tipocentra
        End Get
        Set(ByVal vNewValue As String)
            _tipocentra = vNewValue
        End Set
    End Property
    Public Property larfam() As String
        Get
            Return _larfam
        End Get
        Set(ByVal vNewValue As String)
            _larfam = vNewValue
        End Set
    End Property
    Public Property larsub() As String
        Get
            Return _larsub
        End Get
        Set(ByVal vNewValue As String)
            _larsub = vNewValue
        End Set
    End Property
    Public Property larart() As String
        Get
            Return _larart
        End Get
        Set(ByVal vNewValue As String)
            _larart = vNewValue
        End Set
    End Property
    Public Property conconta() As String
        Get
            Return _conconta
        End Get
        Set(ByVal vNewValue As String)
            _conconta = vNewValue
        End Set
    End Property
    Public Property coninven() As String
        Get
            Return _coninven
        End Get
        Set(ByVal vNewValue As String)
            _coninven = vNewValue
        End Set
    End Property
    Public Property conventa() As String
        Get
            Return _conventa
        End Get
        Set(ByVal vNewValue As String)
            _conventa = vNewValue
        End Set
    End Property
    Public Property conpedido() As String
        Get
            Return _conpedido
        End Get
        Set(ByVal vNewValue As String)
            _conpedido = vNewValue
        End Set
    End Property
    Public Property moniva() As String
        Get
            Return _moniva
        End Get
        Set(ByVal vNewValue As String)
            _moniva = vNewValue
        End Set
    End Property
    Public Property cenxdetalle() As String
        Get
            Return _cenxdetalle
        End Get
        Set(ByVal vNewValue As String)
            _cenxdetalle = vNewValue
        End Set
    End Property
    Public Property modfecha() As String
        Get
            Return _modfecha
        End Get
        Set(ByVal vNewValue As String)
            _modfecha = vNewValue
        End Set
    End Property
    Public Property validaoc() As String
        Get
            Return _validaoc
        End Get
        Set(ByVal vNewValue As String)
            _validaoc = vNewValue
        End Set
    End Property
    Public Property año() As String
        Get
            Return _año
        End Get
        Set(ByVal vNewValue As String)
            _año = vNewValue
        End Set
    End Property
    Public Property fecha() As String
        Get
            Return _fecha
        End Get
        Set(ByVal vNewValue As String)
            _fecha = vNewValue
        End Set
    End Property
    Public Property coment() As String
        Get
            Return _coment
        End Get
        Set(ByVal vNewValue As String)
            _coment = vNewValue
        End Set
    End Property
    Public Property directorio1() As String
        Get
            Return _directorio1
        End Get
        Set(ByVal vNewValue As String)
            _directorio1 = vNewValue
        End Set
    End Property
    Public Property directorio2() As String
        Get
            Return _directorio2
        End Get
        Set(ByVal vNewValue As String)
            _directorio2 = vNewValue
        End Set
    End Property
    Public Property directorio3() As String
        Get
            Return _directorio3
        End Get
        Set(ByVal vNewValue As String)
            _directorio3 = vNewValue
        End Set
    End Property
    Public Property doctoelectronico() As String
        Get
            Return _doctoelectronico
        End Get
        Set(ByVal vNewValue As String)
            _doctoelectronico = vNewValue
        End Set
    End Property
    Public Property version() As String
        Get
            Return _version
        End Get
        Set(ByVal vNewValue As String)
            _version = vNewValue
        End Set
    End Property
    Public Property ctaclientes() As String
        Get
            Return _ctaclientes
        End Get
        Set(ByVal vNewValue As String)
            _ctaclientes = vNewValue
        End Set
    End Property
    Public Property ctaclientesexport() As String
        Get
            Return _ctaclientesexport
        End Get
        Set(ByVal vNewValue As String)
            _ctaclientesexport = vNewValue
        End Set
    End Property
    Public Property ctaiva() As String
        Get
            Return _ctaiva
        End Get
        Set(ByVal vNewValue As String)
            _ctaiva = vNewValue
        End Set
    End Property
    Public Property ctadescuentos() As String
        Get
            Return _ctadescuentos
        End Get
        Set(ByVal vNewValue As String)
            _ctadescuentos = vNewValue
        End Set
    End Property
    Public Property ctaimpadic() As String
        Get
            Return _ctaimpadic
        End Get
        Set(ByVal vNewValue As String)
            _ctaimpadic = vNewValue
        End Set
    End Property
    Public Property ctaexentoExport() As String
        Get
            Return _ctaexentoExport
        End Get
        Set(ByVal vNewValue As String)
            _ctaexentoExport = vNewValue
        End Set
    End Property
    Public Property ctaexento() As String
        Get
            Return _ctaexento
        End Get
        Set(ByVal vNewValue As String)
            _ctaexento = vNewValue
        End Set
    End Property
    Public Property ctaivaret() As String
        Get
            Return _ctaivaret
        End Get
        Set(ByVal vNewValue As String)
            _ctaivaret = vNewValue
        End Set
    End Property
    Public Property ctaafecto() As String
        Get
            Return _ctaafecto
        End Get
        Set(ByVal vNewValue As String)
            _ctaafecto = vNewValue
        End Set
    End Property
    Public Property ctaafectoBoleta() As String
        Get
            Return _ctaafectoBoleta
        End Get
        Set(ByVal vNewValue As String)
            _ctaafectoBoleta = vNewValue
        End Set
    End Property
    Public Property ctaclientesboleta() As String
        Get
            Return _ctaclientesboleta
        End Get
        Set(ByVal vNewValue As String)
            _ctaclientesboleta = vNewValue
        End Set
    End Property
    Public Property default_docto() As String
        Get
            Return _default_docto
        End Get
        Set(ByVal vNewValue As String)
            _default_docto = vNewValue
        End Set
    End Property
    Public Property periodo() As String
        Get
            Return _periodo
        End Get
        Set(ByVal vNewValue As String)
            _periodo = vNewValue
        End Set
    End Property
    Public Property fechafija() As String
        Get
            Return _fechafija
        End Get
        Set(ByVal vNewValue As String)
            _fechafija = vNewValue
        End Set
    End Property
    Public Property mes01() As Boolean
        Get
            Return _mes01
        End Get
        Set(ByVal vNewValue As Boolean)
            _mes01 = vNewValue
        End Set
    End Property
    Public Property mes02() As Boolean
        Get
            Return _mes02
        End Get
        Set(ByVal vNewValue As Boolean)
            _mes02 = vNewValue
        End Set
    End Property
    Public Property mes03() As Boolean
        Get
            Return _mes03
        End Get
        Set(ByVal vNewValue As Boolean)
            _mes03 = vNewValue
        End Set
    End Property
    Public Property mes04() As Boolean
        Get
            Return _mes04
        End Get
        Set(ByVal vNewValue As Boolean)
            _mes04 = vNewValue
        End Set
    End Property
    Public Property mes05() As Boolean
        Get
            Return _mes05
        End Get
        Set(ByVal vNewValue As Boolean)
            _mes05 = vNewValue
        End Set
    End Property
    Public Property mes06() As Boolean
        Get
            Return _mes06
        End Get
        Set(ByVal vNewValue As Boolean)
            _mes06 = vNewValue
        End Set
    End Property
    Public Property mes07() As Boolean
        Get
            Return _mes07
        End Get
        Set(ByVal vNewValue As Boolean)
            _mes07 = vNewValue
        End Set
    End Property
    Public Property mes08() As Boolean
        Get
            Return _mes08
        End Get
        Set(ByVal vNewValue As Boolean)
            _mes08 = vNewValue
        End Set
    End Property
    Public Property mes09() As Boolean
        Get
            Return _mes09
        End Get
        Set(ByVal vNewValue As Boolean)
            _mes09 = vNewValue
        End Set
    End Property
    Public Property mes10() As Boolean
        Get
            Return _mes10
        End Get
        Set(ByVal vNewValue As Boolean)
            _mes10 = vNewValue
        End Set
    End Property
    Public Property mes11() As Boolean
        Get
            Return _mes11
        End Get
        Set(ByVal vNewValue As Boolean)
            _mes11 = vNewValue
        End Set
    End Property
    Public Property mes12() As Boolean
        Get
            Return _mes12
        End Get
        Set(ByVal vNewValue As Boolean)
            _mes12 = vNewValue
        End Set
    End Property
    Public Property etiq_ref1() As String
        Get
            Return _etiq_ref1
        End Get
        Set(ByVal vNewValue As String)
            _etiq_ref1 = vNewValue
        End Set
    End Property
    Public Property etiq_ref2() As String
        Get
            Return _etiq_ref2
        End Get
        Set(ByVal vNewValue As String)
            _etiq_ref2 = vNewValue
        End Set
    End Property
    Public Property etiq_ref3() As String
        Get
            Return _etiq_ref3
        End Get
        Set(ByVal vNewValue As String)
            _etiq_ref3 = vNewValue
        End Set
    End Property
    Public Property referencia1() As String
        Get
            Return _referencia1
        End Get
        Set(ByVal vNewValue As String)
            _referencia1 = vNewValue
        End Set
    End Property
    Public Property referencia2() As String
        Get
            Return _referencia2
        End Get
        Set(ByVal vNewValue As String)
            _referencia2 = vNewValue
        End Set
    End Property
    Public Property referencia3() As String
        Get
            Return _referencia3
        End Get
        Set(ByVal vNewValue As String)
            _referencia3 = vNewValue
        End Set
    End Property
    Public Property folio_suc() As String
        Get
            Return _folio_Suc
        End Get
        Set(ByVal vNewValue As String)
            _folio_Suc = vNewValue
        End Set
    End Property
    Public Property tolerancia() As String
        Get
            Return _tolerancia
        End Get
        Set(ByVal vNewValue As String)
            _tolerancia = vNewValue
        End Set
    End Property
    Public Property default_sucursal() As String
        Get
            Return _default_sucursal
        End Get
        Set(ByVal vNewValue As String)
            _default_sucursal = vNewValue
        End Set
    End Property

    Public Property Acepta_Servidor() As String
        Get
            Return _Acepta_Servidor
        End Get
        Set(ByVal vNewValue As String)
            _Acepta_Servidor = vNewValue
        End Set
    End Property
    ''' <summary>
    ''' Reading returns the Integer port as text, so 8080 comes back as "8080". Assigning text that
    ''' is not a whole number, such as "abc", fails the conversion to Integer and throws.
    ''' </summary>
    Public Property Acepta_Puerto() As String
        Get
            Return _Acepta_Puerto
        End Get
        Set(ByVal vNewValue As String)
            _Acepta_Puerto = vNewValue
        End Set
    End Property
    Public Property Acepta_Tiempo() As String
        Get
            Return _Acepta_Tiempo
        End Get
        Set(ByVal vNewValue As String)
            _Acepta_Tiempo = vNewValue
        End Set
    End Property
    Public Property Acepta_Uso() As String
        Get
            Return _Acepta_Uso
        End Get
        Set(ByVal vNewValue As String)
            _Acepta_Uso = vNewValue
        End Set
    End Property
    Public Property Acepta_Formato() As String
        Get
            Return _Acepta_Formato
        End Get
        Set(ByVal vNewValue As String)
            _Acepta_Formato = vNewValue
        End Set
    End Property
    ''' <summary>
    ''' The two discount limits are quoted text in the database, and Grabar prefixes a 0 before
    ''' writing them.
    ''' </summary>
    Public Property Max_desc_global() As String
        Get
            Return _Max_desc_global
        End Get
        Set(ByVal vNewValue As String)
            _Max_desc_global = vNewValue
        End Set
    End Property
    Public Property Cliente_Bloq_Cot() As String
        Get
            Return _Cliente_Bloq_Cot
        End Get
        Set(ByVal vNewValue As String)
            _Cliente_Bloq_Cot = vNewValue
        End Set
    End Property
    Public Property Cliente_Bloq_Doc() As String
        Get
            Return _Cliente_Bloq_Doc
        End Get
        Set(ByVal vNewValue As String)
            _Cliente_Bloq_Doc = vNewValue
        End Set
    End Property
    Public Property Cliente_Bloq_NP() As String
        Get
            Return _Cliente_Bloq_NP
        End Get
        Set(ByVal vNewValue As String)
            _Cliente_Bloq_NP = vNewValue
        End Set
    End Property
    Public Property Max_desc_lineal() As String
        Get
            Return _Max_desc_lineal
        End Get
        Set(ByVal vNewValue As String)
            _Max_desc_lineal = vNewValue
        End Set
    End Property
    Public Property despmayorsaldo() As String
        Get
            Return _despmayorsaldo
        End Get
        Set(ByVal vNewValue As String)
            _despmayorsaldo = vNewValue
        End Set
    End Property
    Public Property codbusrango() As String
        Get
            Return _codbusrango
        End Get
        Set(ByVal vNewValue As String)
            _codbusrango = vNewValue
        End Set
    End Property
    Public Property cuentacosto() As String
        Get
            Return _cuentacosto
        End Get
        Set(ByVal vNewValue As String)
            _cuentacosto = vNewValue
        End Set
    End Property
    Public Property cuentaexistencia() As String
        Get
            Return _cuentaexistencia
        End Get
        Set(ByVal vNewValue As String)
            _cuentaexistencia = vNewValue
        End Set
    End Property
    Public Property venderbajocosto() As String
        Get
            Return _venderbajocosto
        End Get
        Set(ByVal vNewValue As String)
            _venderbajocosto = vNewValue
        End Set
    End Property
    Public Property venderbajocostomargen() As String
        Get
            Return _venderbajocostomargen
        End Get
        Set(ByVal vNewValue As String)
            _venderbajocostomargen = vNewValue
        End Set
    End Property
    Public Property ApiKeySbif() As String
        Get
            Return _ApiKeySbif
        End Get
        Set(ByVal vNewValue As String)
            _ApiKeySbif = vNewValue
        End Set
    End Property

    Public Property correoacepta() As String
        Get
            Return _correoacepta
        End Get
        Set(ByVal vNewValue As String)
            _correoacepta = vNewValue
        End Set
    End Property
    ''' <summary>
    ''' A Byte that Grabar writes in quotes, so 1 becomes '1'.
    ''' </summary>
    Public Property detallada As Byte
        Get
            Return _detallada
        End Get
        Set(ByVal vNewValue As Byte)
            _detallada = vNewValue
        End Set
    End Property
    Public Property artidefec As String
        Get
            Return _artidefec
        End Get
        Set(ByVal vNewValue As String)
            _artidefec = vNewValue
        End Set
    End Property
    Public Property AnularGuias As Boolean
        Get
            Return _anularGuias
        End Get
        Set(ByVal vNewValue As Boolean)
            _anularGuias = vNewValue
        End Set
    End Property
    Public Property FoliosDispAviso As Int32
        Get
            Return _foliosDispAviso
        End Get
        Set(ByVal vNewValue As Int32)
            _foliosDispAviso = vNewValue
        End Set
    End Property
    Public Property EstArticulo As String
        Get
            Return _estArticulo
        End Get
        Set(ByVal vNewValue As String)
            _estArticulo = vNewValue
        End Set
    End Property
    Public Property DteURL_Documentos As String
        Get
            Return _dteURL_Documentos
        End Get
        Set(ByVal vNewValue As String)
            _dteURL_Documentos = vNewValue
        End Set
    End Property
    Public Property DtePro As Boolean
        Get
            Return _dtePro
        End Get
        Set(ByVal vNewValue As Boolean)
            _dtePro = vNewValue
        End Set
    End Property
    Public Property DteHab As Boolean
        Get
            Return _dteHab
        End Get
        Set(ByVal vNewValue As Boolean)
            _dteHab = vNewValue
        End Set
    End Property
    Public Property PosItem As Boolean
        Get
            Return _posItem
        End Get
        Set(ByVal vNewValue As Boolean)
            _posItem = vNewValue
        End Set
    End Property
    Public Property NotiVenci As Byte
        Get
            Return _notiVenci
        End Get
        Set(ByVal vNewValue As Byte)
            _notiVenci = vNewValue
        End Set
    End Property
    Public Property ImpresionRapida As Boolean
        Get
            Return _impresionRapida
        End Get
        Set(ByVal vNewValue As Boolean)
            _impresionRapida = vNewValue
        End Set
    End Property
    Public Property articulorestringido As Integer
        Get
            Return _articulorestringido
        End Get
        Set(ByVal vNewValue As Integer)
            _articulorestringido = vNewValue
        End Set
    End Property
    Public Property rutboletadefault As Integer
        Get
            Return _rutboletadefault
        End Get
        Set(ByVal vNewValue As Integer)
            _rutboletadefault = vNewValue
        End Set
    End Property
    Public Property mensaje_restringido As String
        Get
            Return _mensaje_restringido
        End Get
        Set(ByVal vNewValue As String)
            _mensaje_restringido = vNewValue
        End Set
    End Property


    Private _bodegaReserva As Boolean
    Public Property bodegaReserva As Boolean
        Get
            Return _bodegaReserva
        End Get
        Set(ByVal vNewValue As Boolean)
            _bodegaReserva = vNewValue
        End Set
    End Property
    ''' <summary>
    ''' Both centralizacion values are written unquoted as whole numbers.
    ''' </summary>
    Private _centralizacionCondicionPago As Integer
    Public Property centralizacionCondicionPago As Integer
        Get
            Return _centralizacionCondicionPago
        End Get
        Set(ByVal vNewValue As Integer)
            _centralizacionCondicionPago = vNewValue
        End Set
    End Property
    Private _centralizacionUnidadNegocio As Integer
    Public Property centralizacionUnidadNegocio As Integer
        Get
            Return _centralizacionUnidadNegocio
        End Get
        Set(ByVal vNewValue As Integer)
            _centralizacionUnidadNegocio = vNewValue
        End Set
    End Property
    Private _contabilizaAuto As Boolean
    Public Property contabilizaAuto As Boolean
        Get
            Return _contabilizaAuto
        End Get
        Set(ByVal vNewValue As Boolean)
            _contabilizaAuto = vNewValue
        End Set
    End Property

    Private _mostrarFacturaCompra As Boolean
    Public Property mostrarFacturaCompra As Boolean
        Get
            Return _mostrarFacturaCompra
        End Get
        Set(ByVal vNewValue As Boolean)
            _mostrarFacturaCompra = vNewValue
        End Set
    End Property

    ''' <summary>
    ''' Integer switches written unquoted by Grabar. Leer reads activaComandas, origenComandas,
    ''' topListaPrecio and validaVendedorUsuario only when the column exists, and the others only
    ''' when they are not NULL.
    ''' </summary>
    Private _sendMessage As Integer
    Private _printOnPos As Integer
    Private _activa_comandas As Integer
    Private _origen_comandas As Integer
    Private _top_ListaPrecio As Integer
    Private _validaVendedorUsuario As Integer
    Private _activoEmail As Integer
    Private _autoServicio As Integer
    Private _avaluoFiscal As Integer
    Private _permiteContado As Integer
    Private _facturaCodalt As Integer
    Private _mostrarStock As Integer
    Private _enviarJson As Boolean
    ''' <summary>
    ''' The Boolean fields here are written as quoted True or False; EnviarJson maps to the
    ''' envioJson column.
    ''' </summary>
    Private _permiteFacturaParidadDis As Boolean
    Public Property activa_comandas As Integer
        Get
            Return _activa_comandas
        End Get
        Set(ByVal vNewValue As Integer)
            _activa_comandas = vNewValue
        End Set
    End Property
    Public Property origen_comandas As Integer
        Get
            Return _origen_comandas
        End Get
        Set(ByVal vNewValue As Integer)
            _origen_comandas = vNewValue
        End Set
    End Property
    Public Property top_ListaPrecio As Integer
        Get
            Return _top_ListaPrecio
        End Get
        Set(ByVal vNewValue As Integer)
            _top_ListaPrecio = vNewValue
        End Set
    End Property
    Public Property validaVendedorUsuario As Integer
        Get
            Return _validaVendedorUsuario
        End Get
        Set(ByVal vNewValue As Integer)
            _validaVendedorUsuario = vNewValue
        End Set
    End Property
    Public Property digitosRut As Boolean
        Get
            Return _digitosRut
        End Get
        Set(ByVal vNewValue As Boolean)
            _digitosRut = vNewValue
        End Set
    End Property
    Public Property correoDte As String
        Get
            Return _correoDte
        End Get
        Set(ByVal vNewValue As String)
            _correoDte = vNewValue
        End Set
    End Property
    Public Property SendMessage As Integer
        Get
            Return _sendMessage
        End Get
        Set(ByVal vNewValue As Integer)
            _sendMessage = vNewValue
        End Set
    End Property
    Public Property PrintOnPos As Integer
        Get
            Return _printOnPos
        End Get
        Set(ByVal vNewValue As Integer)
            _printOnPos = vNewValue
        End Set
    End Property
    Public Property avaluoFiscal As Integer
        Get
            Return _avaluoFiscal
        End Get
        Set(ByVal vNewValue As Integer)
            _avaluoFiscal = vNewValue
        End Set
    End Property

    Public Property AutoServicio As Integer
        Get
            Return _autoServicio
        End Get
        Set(ByVal vNewValue As Integer)
            _autoServicio = vNewValue
        End Set
    End Property
    Public Property ActivoEmail As Integer
        Get
            Return _activoEmail
        End Get
        Set(ByVal vNewValue As Integer)
            _activoEmail = vNewValue
        End Set
    End Property
    Public Property PermiteContado As Integer
        Get
            Return _permiteContado
        End Get
        Set(ByVal vNewValue As Integer)
            _permiteContado = vNewValue
        End Set
    End Property
    Public Property FacturaCodalt As Integer
        Get
            Return _facturaCodalt
        End Get
        Set(ByVal vNewValue As Integer)
            _facturaCodalt = vNewValue
        End Set
    End Property
    Public Property FoliosCaja As Integer
        Get
            Return _foliosCaja
        End Get
        Set(ByVal vNewValue As Integer)
            _foliosCaja = vNewValue
        End Set
    End Property

    Public Property MostrarStock As Integer
        Get
            Return _mostrarStock
        End Get
        Set(ByVal value As Integer)
            _mostrarStock = value
        End Set
    End Property

    Public Property EnviarJson As Boolean
        Get
            Return _enviarJson
        End Get
        Set(ByVal value As Boolean)
            _enviarJson = value
        End Set
    End Property

    Public Property PermiteFacturaParidadDis As Boolean
        Get
            Return _permiteFacturaParidadDis
        End Get
        Set(ByVal value As Boolean)
            _permiteFacturaParidadDis = value
        End Set
    End Property

    Public Property NoValidLargoArt As Boolean
        Get
            Return _noValidLargoArt
        End Get
        Set(ByVal vNewValue As Boolean)
            _noValidLargoArt = vNewValue
        End Set
    End Property
    ''' <summary>
    ''' CorreoCesion and the four Integer properties that follow keep their backing fields just
    ''' after each property; all of them are read by Leer when not NULL and written by both Grabar
    ''' branches.
    ''' </summary>
    Public Property CorreoCesion As String
        Get
            Return _correoCesion
        End Get
        Set(ByVal vNewValue As String)
            _correoCesion = vNewValue
        End Set
    End Property
    Private _correoCesion As String
    Public Property ActivoCorreoCesion As Integer
        Get
            Return _activoCorreoCesion
        End Get
        Set(ByVal vNewValue As Integer)
            _activoCorreoCesion = vNewValue
        End Set
    End Property
    Private _activoCorreoCesion As Integer
    Public Property MargenSobreGanancia As Integer
        Get
            Return _margenSobreGanancia
        End Get
        Set(ByVal vNewValue As Integer)
            _margenSobreGanancia = vNewValue
        End Set
    End Property
    Private _margenSobreGanancia As Integer
    Public Property ActualizaPrecioAuto As Integer
        Get
            Return _actualizaPrecioAuto
        End Get
        Set(ByVal vNewValue As Integer)
            _actualizaPrecioAuto = vNewValue
        End Set
    End Property
    Private _actualizaPrecioAuto As Integer
    Public Property GrabarCotExedeCredito As Integer
        Get
            Return _grabarCotExedeCredito
        End Get
        Set(ByVal vNewValue As Integer)
            _grabarCotExedeCredito = vNewValue
        End Set
    End Property
    Private _grabarCotExedeCredito As Integer
    Public Property PermiteCorrMonto As Integer
        Get
            Return _permiteCorrMonto
        End Get
        Set(ByVal vNewValue As Integer)
            _permiteCorrMonto = vNewValue
        End Set
    End Property
    Private _permiteCorrMonto As Integer
    ' ── Cache estático para Parametros (TTL 60 s) ──────────────────────────
    Private Const CACHE_TTL_SEG As Integer = 60
    ''' <summary>
    ''' _cacheTabla and _cacheTime are Shared, so every instance in the process sees one cached copy
    ''' of VenParametros. _cacheLock guards both together, so a reader never pairs a new table with
    ''' an old time. Nothing and MinValue make the first lookup always miss.
    ''' </summary>
    Private Shared _cacheTabla As DataTable = Nothing
    Private Shared _cacheTime As Date = Date.MinValue
    Private Shared ReadOnly _cacheLock As New Object()
    Public Property ObtenerChilePYMES As Integer
        Get
            Return _obtenerChilePYMES
        End Get
        Set(ByVal vNewValue As Integer)
            _obtenerChilePYMES = vNewValue
        End Set
    End Property
    Private _obtenerChilePYMES As Integer


#Region "PARAMETROS VEN"

    ''' <summary>
    ''' Prepares text for a quoted SQL literal: Nothing becomes an empty string and each single
    ''' quote is doubled, so it's becomes it''s. Callers still add the surrounding quotes
    ''' themselves.
    ''' </summary>
    Private Shared Function TextoSql(ByVal valor As String) As String
        Return If(valor, "").Replace("'", "''")
    End Function

    ''' <summary>
    ''' Builds one UPDATE or INSERT for VenParametros from the current fields, chosen by
    ''' _isondatabase. The Boolean from EjecutarSQL becomes both the return value and the new
    ''' _isondatabase, so after a failed UPDATE the next call tries an INSERT. On success, the
    ''' shared cache is cleared so the next Leer in any instance queries the table again.
    ''' </summary>
    Public Function Grabar() As Boolean
        Dim resp As Boolean
        Dim strSql As String
        If _isondatabase Then
            ' The UPDATE has no WHERE clause, so it writes every row of VenParametros; Leer only
            ' ever reads the first row it gets back.
            strSql = " UPDATE VenParametros "
            ' Unquoted fields are pasted exactly as they stand, so conconta holding 1 yields
            ' conconta = 1, while quoted fields pass through TextoSql inside single quotes.
            strSql = strSql & "SET     conconta = " & _conconta
            strSql = strSql & "       ,coninven = " & _coninven
            strSql = strSql & "       ,conpedido = '" & TextoSql(_conpedido) & "'"
            strSql = strSql & "       ,conventa = " & _conventa
            strSql = strSql & "       ,moniva = " & _moniva
            strSql = strSql & "       ,cenxdetalle = " & _cenxdetalle
            strSql = strSql & "       ,modfecha = " & _modfecha
            strSql = strSql & "       ,validaoc = " & _validaoc
            strSql = strSql & "       ,año = " & _año
            strSql = strSql & "       ,fecha = '" & TextoSql(_fecha) & "'"
            strSql = strSql & "       ,coment = '" & TextoSql(_coment) & "'"
            strSql = strSql & "       ,directorio1 = '" & TextoSql(_directorio1) & "'"
            strSql = strSql & "       ,directorio2 = '" & TextoSql(_directorio2) & "'"
            strSql = strSql & "       ,directorio3 = '" & TextoSql(_directorio3) & "'"
            strSql = strSql & "       ,doctoelectronico = " & _doctoelectronico
            strSql = strSql & "       ,ctaclientes = " & _ctaclientes
            strSql = strSql & "       ,ctaiva = " & _ctaiva
            strSql = strSql & "       ,ctadescuentos = " & _ctadescuentos
            strSql = strSql & "       ,ctaimpadic = " & _ctaimpadic
            strSql = strSql & "       ,ctaexento = " & _ctaexento
            strSql = strSql & "       ,ctaafecto = " & _ctaafecto
            strSql = strSql & "       ,default_docto = " & _default_docto
            strSql = strSql & "       ,periodo = " & _periodo
            strSql = strSql & "       ,fechafija = " & _fechafija
            strSql = strSql & "       ,etiq_ref1 = '" & TextoSql(_etiq_ref1) & "'"
            strSql = strSql & "       ,etiq_ref2 = '" & TextoSql(_etiq_ref2) & "'"
            strSql = strSql & "       ,etiq_ref3 = '" & TextoSql(_etiq_ref3) & "'"
            strSql = strSql & "       ,referencia1 = '" & TextoSql(_referencia1) & "'"
            strSql = strSql & "       ,referencia2 = '" & TextoSql(_referencia2) & "'"
            strSql = strSql & "       ,referencia3 = '" & TextoSql(_referencia3) & "'"
            strSql = strSql & "       ,default_sucursal = '" & TextoSql(_default_sucursal) & "'"
            ' The literal 0 in front of the value turns an empty tolerancia into 0 and 5 into 05,
            ' which still parses as a number.
            strSql = strSql & "       ,tolerancia = 0" & _tolerancia
            strSql = strSql & "       ,folio_suc = " & _folio_Suc
            strSql = strSql & "       ,a_servidor = '" & TextoSql(_Acepta_Servidor) & "'"
            ' The Integer field is concatenated directly, so a fresh instance that never ran Leer
            ' writes a_puerto = 0.
            strSql = strSql & "       ,a_puerto = " & _Acepta_Puerto
            strSql = strSql & "       ,a_tiempo = " & _Acepta_Tiempo
            strSql = strSql & "       ,a_uso  = " & _Acepta_Uso
            strSql = strSql & "       ,a_formato  = " & _Acepta_Formato
            ' Both discount limits get a leading 0 inside the quotes, so 15 is stored as '015',
            ' and an empty or Nothing value is stored as '0'.
            strSql = strSql & "       ,max_desc_global  = '0" & TextoSql(_Max_desc_global) & "'"
            strSql = strSql & "       ,max_desc_lineal  = '0" & TextoSql(_Max_desc_lineal) & "'"
            strSql = strSql & "       ,cotizacion_bloqueado  = '" & TextoSql(_Cliente_Bloq_Cot) & "'"
            strSql = strSql & "       ,documento_bloqueado  = '" & TextoSql(_Cliente_Bloq_Doc) & "'"
            strSql = strSql & "       ,NP_bloqueado  = '" & TextoSql(_Cliente_Bloq_NP) & "'"
            strSql = strSql & "       ,despmayorsaldo  = " & _despmayorsaldo
            strSql = strSql & "       ,codbusrango  = '" & TextoSql(_codbusrango) & "'"
            strSql = strSql & "       ,ctaclientesexport = " & _ctaclientesexport
            strSql = strSql & "       ,ctaexentoExport = " & _ctaexentoExport
            strSql = strSql & "       ,ctaivaretenido = " & _ctaivaret
            strSql = strSql & "       ,ctaafectoBoleta = " & _ctaafectoBoleta
            strSql = strSql & "       ,ctaClientesBoleta = " & _ctaclientesboleta
            strSql = strSql & "       ,preciocosto = " & _preciocosto
            strSql = strSql & "       ,cuentacosto = " & _cuentacosto
            strSql = strSql & "       ,cuentaexistencia = " & _cuentaexistencia
            strSql = strSql & "       ,venderbajocosto = " & _venderbajocosto
            strSql = strSql & "       ,apikeysbif = '" & TextoSql(_ApiKeySbif) & "'"
            strSql = strSql & "       ,correoacepta = '" & TextoSql(_correoacepta) & "'"
            ' From here, Byte, Integer and Boolean values are wrapped in quotes. A Boolean
            ' concatenates as 'True' or 'False', which SQL Server converts when the column is bit.
            strSql = strSql & "       ,detallada = '" & detallada & "'"
            strSql = strSql & "       ,artidefec = '" & TextoSql(artidefec) & "'"
            strSql = strSql & "       ,anularGuias = '" & AnularGuias & "'"
            strSql = strSql & "       ,posItem = '" & PosItem & "'"
            strSql = strSql & "       ,foliosDispAviso = '" & FoliosDispAviso & "'"
            strSql = strSql & "       ,estArticulo = '" & TextoSql(EstArticulo) & "'"
            strSql = strSql & "       ,ecomhabilitar = '" & Ecomhabilitar & "'"
            strSql = strSql & "       ,ecomlogin = '" & TextoSql(Ecomlogin) & "'"
            strSql = strSql & "       ,ecomclave = '" & TextoSql(Ecomclave) & "'"
            strSql = strSql & "       ,ecomdelay = '" & Ecomdelay & "'"
            strSql = strSql & "       ,ecomlistaprecios = '" & _ecomlistaprecios & "'"
            strSql = strSql & "       ,dtePro = '" & _dtePro & "'"
            strSql = strSql & "       ,dteHab = '" & _dteHab & "'"
            strSql = strSql & "       ,notivenci = '" & _notiVenci & "'"
            strSql = strSql & "       ,impresionRapida = '" & _impresionRapida & "'"
            strSql = strSql & "       ,venderbajocostomargen = '" & TextoSql(_venderbajocostomargen) & "'"
            ' articulorestringido is an Integer and goes in unquoted; the same holds for
            ' rutBoletaDefecto below.
            strSql = strSql & "       ,articulorestringido =" & _articulorestringido
            strSql = strSql & "       ,mensaje_restringido = '" & TextoSql(_mensaje_restringido) & "'"
            strSql = strSql & "       ,permitirDecimales = '" & PermitirDecimales & "'"
            strSql = strSql & "       ,bloqueo_emision_pago_electronico = '" & BloqueEmisionPagoElectronico & "'"
            strSql = strSql & "       ,mostrar_costos_ventas = '" & MostrarCostoEnVentas & "'"
            strSql = strSql & "       ,ayuarticulos_busqueda_completa = '" & AyuArticulosBusquedaCompleta & "'"
            strSql = strSql & "       ,decCantItem = '" & DecCantItem & "'"
            strSql = strSql & "       ,decPreUni = '" & DecPreUni & "'"
            strSql = strSql & "       ,rutBoletaDefecto = " & rutboletadefault
            strSql = strSql & "       ,woocomhabilitar = '" & _woocomhabilitar & "'"
            strSql = strSql & "       ,woocom_consumerKey = '" & TextoSql(_woocom_comsumerkey) & "'"
            strSql = strSql & "       ,woocom_consumerSecret = '" & TextoSql(_woocom_comsumersecret) & "'"
            strSql = strSql & "       ,woocom_dominio = '" & TextoSql(_woocom_dominio) & "'"
            strSql = strSql & "       ,woocom_listaprecio = '" & _woocom_listaprecios & "'"
            strSql = strSql & "       ,woocom_delay = '" & _woocom_delay & "'"
            ' Decimal to text follows the current culture, so the comma is swapped for a point to
            ' keep the SQL decimal separator; with no fraction the value stays a plain integer
            ' such as 12.
            strSql = strSql & "       ,margen = " & _margen.ToString().Replace(",", ".")
            strSql = strSql & "       ,bodegaReserva = '" & _bodegaReserva & "'"
            strSql = strSql & "       ,centralizacionCondicionPago = " & _centralizacionCondicionPago
            strSql = strSql & "       ,centralizacionUnidadNegocio = " & _centralizacionUnidadNegocio
            strSql = strSql & "       ,contabilizaAuto = '" & _contabilizaAuto & "'"
            ' -- nuevo parámetro..
            strSql = strSql & "       ,mostrarFacturaCompra = '" & _mostrarFacturaCompra & "'"
            ' The comandas, lista de precio and vendedor switches are Integer fields written
            ' unquoted, so a fresh instance writes 0 for each.
            strSql = strSql & "       ,activaComandas = " & _activa_comandas
            strSql = strSql & "       ,origenComandas = " & _origen_comandas
            strSql = strSql & "       ,topListaPrecio = " & _top_ListaPrecio
            strSql = strSql & "       ,validaVendedorUsuario = " & _validaVendedorUsuario
            strSql = strSql & "       ,correoDteGeneral = '" & TextoSql(_correoDte) & "'"
            strSql = strSql & "       ,digitosRut = '" & _digitosRut & "'"
            strSql = strSql & "       ,sendMessage = " & _sendMessage
            strSql = strSql & "       ,printOnPos = " & _printOnPos
            strSql = strSql & "       ,activoEmail = " & ActivoEmail
            strSql = strSql & "       ,autoServicio = " & _autoServicio
            strSql = strSql & "       ,avaluoFiscal = " & _avaluoFiscal
            strSql = strSql & "       ,permiteContado = " & _permiteContado
            strSql = strSql & "       ,facturaCodalt = " & _facturaCodalt
            strSql = strSql & "       ,mostrarStock = " & _mostrarStock
            strSql = strSql & "       ,envioJson = '" & _enviarJson & "'"


            strSql = strSql & "       ,permiteFacturaParidadDis = '" & _permiteFacturaParidadDis & "'"
            strSql = strSql & "       ,noValidLargoArt = '" & _noValidLargoArt & "'"
            strSql = strSql & "       ,correoCesion = '" & TextoSql(_correoCesion) & "'"
            strSql = strSql & "       ,activoCorreoCesion = " & _activoCorreoCesion
            strSql = strSql & "       ,margenSobreGanancia = " & _margenSobreGanancia
            strSql = strSql & "       ,actualizaPrecioAuto = " & _actualizaPrecioAuto
            strSql = strSql & "       ,grabarCotExedeCredito = " & _grabarCotExedeCredito
            strSql = strSql & "       ,permiteCorrMonto = " & _permiteCorrMonto
            ' The last SET item has no trailing comma, and every item starts with its own comma,
            ' so a new column must be added with a leading comma before or after this line.
            strSql = strSql & "       ,obtenerChilePYMES = " & _obtenerChilePYMES
        Else
            ' The column list and the VALUES list are matched by position only, so a column added
            ' here needs its value at the same position below. seleccionListPrecEst has no field
            ' and receives DEFAULT.
            strSql = " INSERT INTO VenParametros (larfam "
            strSql = strSql & "       ,larsub "
            strSql = strSql & "       ,larart "
            strSql = strSql & "       ,conconta "
            strSql = strSql & "       ,coninven "
            strSql = strSql & "       ,conpedido "
            strSql = strSql & "       ,conventa "
            strSql = strSql & "       ,moniva "
            strSql = strSql & "       ,cenxdetalle "
            strSql = strSql & "       ,modfecha "
            strSql = strSql & "       ,validaoc "
            strSql = strSql & "       ,año "
            strSql = strSql & "       ,fecha "
            strSql = strSql & "       ,coment "
            strSql = strSql & "       ,directorio1 "
            strSql = strSql & "       ,directorio2 "
            strSql = strSql & "       ,directorio3 "
            strSql = strSql & "       ,doctoelectronico "
            strSql = strSql & "       ,ctaclientes "
            strSql = strSql & "       ,ctaiva "
            strSql = strSql & "       ,ctadescuentos "
            strSql = strSql & "       ,default_docto "
            strSql = strSql & "       ,periodo "
            strSql = strSql & "       ,fechafija "
            strSql = strSql & "       ,etiq_ref1 "
            strSql = strSql & "       ,etiq_ref2 "
            strSql = strSql & "       ,etiq_ref3 "
            strSql = strSql & "       ,referencia1 "
            strSql = strSql & "       ,referencia2 "
            strSql = strSql & "       ,referencia3 "
            strSql = strSql & "       ,default_sucursal "
            strSql = strSql & "       ,tolerancia "
            strSql = strSql & "       ,folio_suc "
            strSql = strSql & "       ,a_servidor "
            strSql = strSql & "       ,a_puerto "
            strSql = strSql & "       ,a_tiempo "
            strSql = strSql & "       ,a_uso "
            strSql = strSql & "       ,a_formato "
            strSql = strSql & "       ,max_desc_global "
            strSql = strSql & "       ,max_desc_lineal "
            strSql = strSql & "       ,despmayorsaldo "
            strSql = strSql & "       ,detallada "
            strSql = strSql & "       ,artidefec "
            strSql = strSql & "       ,anularGuias "
            strSql = strSql & "       ,foliosDispAviso"
            strSql = strSql & "       ,estArticulo"
            strSql = strSql & "       ,ecomhabilitar"
            strSql = strSql & "       ,ecomlogin"
            strSql = strSql & "       ,ecomclave"
            strSql = strSql & "       ,ecomdelay"
            strSql = strSql & "       ,ecomlistaprecios"
            strSql = strSql & "       ,dtePro"
            strSql = strSql & "       ,dteHab"
            strSql = strSql & "       ,notiVenci"
            strSql = strSql & "       ,impresionRapida"
            strSql = strSql & "       ,venderbajocostomargen"
            strSql = strSql & "       ,posItem"
            strSql = strSql & "       ,articulorestringido"
            strSql = strSql & "       ,mensaje_restringido"
            strSql = strSql & "       ,permitirDecimales"
            strSql = strSql & "       ,bloqueo_emision_pago_electronico"
            strSql = strSql & "       ,mostrar_costos_ventas"
            strSql = strSql & "       ,ayuarticulos_busqueda_completa"
            strSql = strSql & "       ,decCantItem"
            strSql = strSql & "       ,decPreUni"
            strSql = strSql & "       ,rutBoletaDefecto"
            strSql = strSql & "       ,woocomhabilitar"
            strSql = strSql & "       ,woocom_consumerKey"
            strSql = strSql & "       ,woocom_consumerSecret"
            strSql = strSql & "       ,woocom_dominio"
            strSql = strSql & "       ,woocom_listaprecio"
            strSql = strSql & "       ,woocom_delay"
            strSql = strSql & "       ,margen"
            strSql = strSql & "       ,bodegaReserva"
            strSql = strSql & "       ,centralizacionCondicionPago"
            strSql = strSql & "       ,centralizacionUnidadNegocio"
            strSql = strSql & "       ,contabilizaAuto"
            strSql = strSql & "       ,mostrarFacturaCompra" ' -- nuevo
            strSql = strSql & "       ,activaComandas"
            strSql = strSql & "       ,origenComandas"
            strSql = strSql & "       ,topListaPrecio"
            strSql = strSql & "       ,validaVendedorUsuario"
            strSql = strSql & "       ,correoDteGeneral"
            strSql = strSql & "       ,digitosRut"
            strSql = strSql & "       ,sendMessage"
            strSql = strSql & "       ,printOnPos"
            strSql = strSql & "       ,activoEmail"
            strSql = strSql & "       ,autoServicio"
            strSql = strSql & "       ,avaluoFiscal"
            strSql = strSql & "       ,permiteContado"
            strSql = strSql & "       ,facturaCodalt"
            strSql = strSql & "       ,mostrarStock"
            strSql = strSql & "       ,envioJson"
            strSql = strSql & "       ,permiteFacturaParidadDis"
            strSql = strSql & "       ,noValidLargoArt"
            strSql = strSql & "       ,correoCesion"
            strSql = strSql & "       ,activoCorreoCesion"
            strSql = strSql & "       ,margenSobreGanancia"
            strSql = strSql & "       ,actualizaPrecioAuto"
            strSql = strSql & "       ,grabarCotExedeCredito"
            strSql = strSql & "       ,permiteCorrMonto"
            strSql = strSql & "       ,seleccionListPrecEst"
            strSql = strSql & "       ,obtenerChilePYMES"
            strSql = strSql & ")"
            ' larfam, larsub and larart are sent only from here, quoted through TextoSql.
            strSql = strSql & " VALUES ( '" & TextoSql(_larfam) & "'"
            strSql = strSql & "         ,'" & TextoSql(_larsub) & "'"
            strSql = strSql & "         ,'" & TextoSql(_larart) & "'"
            strSql = strSql & "         ," & _conconta
            strSql = strSql & "         ," & _coninven
            strSql = strSql & "         ,'" & TextoSql(_conpedido) & "'"
            strSql = strSql & "         ," & _conventa
            strSql = strSql & "         ," & _moniva
            strSql = strSql & "         ," & _cenxdetalle
            strSql = strSql & "         ," & _modfecha
            strSql = strSql & "         ," & _validaoc
            strSql = strSql & "         ," & _año
            strSql = strSql & "         ,'" & TextoSql(_fecha) & "'"
            strSql = strSql & "         ,'" & TextoSql(_coment) & "'"
            strSql = strSql & "         ,'" & TextoSql(_directorio1) & "'"
            strSql = strSql & "         ,'" & TextoSql(_directorio2) & "'"
            strSql = strSql & "         ,'" & TextoSql(_directorio3) & "'"
            strSql = strSql & "         ," & _doctoelectronico
            strSql = strSql & "         ," & _ctaclientes
            strSql = strSql & "         ," & _ctaiva
            strSql = strSql & "         ," & _ctadescuentos
            strSql = strSql & "         ," & _default_docto
            strSql = strSql & "         ," & _periodo
            strSql = strSql & "         ," & _fechafija
            strSql = strSql & "       ,'" & TextoSql(_etiq_ref1) & "'"
            strSql = strSql & "       ,'" & TextoSql(_etiq_ref2) & "'"
            strSql = strSql & "       ,'" & TextoSql(_etiq_ref3) & "'"
            strSql = strSql & "       ,'" & TextoSql(_referencia1) & "'"
            strSql = strSql & "       ,'" & TextoSql(_referencia2) & "'"
            strSql = strSql & "       ,'" & TextoSql(_referencia3) & "'"
            strSql = strSql & "       ,'" & TextoSql(_default_sucursal) & "'"
            ' Unlike the UPDATE, no leading 0 is added here, so tolerancia must already hold a
            ' number.
            strSql = strSql & "       ," & _tolerancia
            strSql = strSql & "       ," & _folio_Suc
            strSql = strSql & "       ,'" & TextoSql(_Acepta_Servidor) & "'"
            strSql = strSql & "       ," & _Acepta_Puerto
            strSql = strSql & "       ," & _Acepta_Tiempo
            strSql = strSql & "       ," & _Acepta_Uso
            strSql = strSql & "       ," & _Acepta_Formato
            ' Same leading-0 rule as the UPDATE: 15 becomes '015', and empty becomes '0'.
            strSql = strSql & "       ,'0" & TextoSql(_Max_desc_global) & "'"
            strSql = strSql & "       ,'0" & TextoSql(_Max_desc_lineal) & "'"
            strSql = strSql & "       ," & _despmayorsaldo
            strSql = strSql & "       ,'" & _detallada & "'"
            strSql = strSql & "       ,'" & TextoSql(_artidefec) & "'"
            strSql = strSql & "       ,'" & AnularGuias & "'"
            strSql = strSql & "       ,'" & FoliosDispAviso & "'"
            strSql = strSql & "       ,'" & TextoSql(EstArticulo) & "'"
            strSql = strSql & "       ,'" & Ecomhabilitar & "'"
            strSql = strSql & "       ,'" & TextoSql(Ecomlogin) & "'"
            strSql = strSql & "       ,'" & TextoSql(Ecomclave) & "'"
            strSql = strSql & "       ,'" & Ecomdelay & "'"
            strSql = strSql & "       ,'" & _ecomlistaprecios & "'"
            strSql = strSql & "       ,'" & _dtePro & "'"
            strSql = strSql & "       ,'" & _dteHab & "'"
            strSql = strSql & "       ,'" & _notiVenci & "'"
            strSql = strSql & "       ,'" & _impresionRapida & "'"
            strSql = strSql & "       ,'" & TextoSql(_venderbajocostomargen) & "'"
            strSql = strSql & "       ,'" & PosItem & "'"
            strSql = strSql & "       ," & _articulorestringido
            strSql = strSql & "       ,'" & TextoSql(_mensaje_restringido) & "'"
            strSql = strSql & "       ,'" & PermitirDecimales & "'"
            strSql = strSql & "       ,'" & BloqueEmisionPagoElectronico & "'"
            strSql = strSql & "       ,'" & MostrarCostoEnVentas & "'"
            strSql = strSql & "       ,'" & AyuArticulosBusquedaCompleta & "'"
            strSql = strSql & "       ,'" & DecCantItem & "'"
            strSql = strSql & "       ,'" & DecPreUni & "'"
            ' rutboletadefault is read through its property and written unquoted as a number.
            strSql = strSql & "       ," & rutboletadefault
            strSql = strSql & "       ,'" & _woocomhabilitar & "'"
            strSql = strSql & "       ,'" & TextoSql(_woocom_comsumerkey) & "'"
            strSql = strSql & "       ,'" & TextoSql(_woocom_comsumersecret) & "'"
            strSql = strSql & "       ,'" & TextoSql(_woocom_dominio) & "'"
            strSql = strSql & "       ,'" & _woocom_listaprecios & "'"
            strSql = strSql & "       ,'" & _woocom_delay & "'"
            ' Same comma-to-point swap as the UPDATE, keeping the value a valid SQL number under
            ' comma-decimal cultures.
            strSql = strSql & "       ," & _margen.ToString().Replace(",", ".")
            strSql = strSql & "       ,'" & _bodegaReserva & "'"
            strSql = strSql & "       ," & _centralizacionCondicionPago
            strSql = strSql & "       ," & _centralizacionUnidadNegocio
            strSql = strSql & "       ,'" & _contabilizaAuto & "'"
            strSql = strSql & "       ,'" & _mostrarFacturaCompra & "'"
            strSql = strSql & "         ," & _activa_comandas
            strSql = strSql & "         ," & _origen_comandas
            strSql = strSql & "         ," & _top_ListaPrecio
            strSql = strSql & "         ," & _validaVendedorUsuario
            strSql = strSql & "         ,'" & TextoSql(_correoDte) & "'"
            strSql = strSql & "         ,'" & _digitosRut & "'"
            strSql = strSql & "         ," & _sendMessage
            strSql = strSql & "         ," & _printOnPos
            strSql = strSql & "         ," & _activoEmail
            strSql = strSql & "         ," & _autoServicio
            strSql = strSql & "         ," & _avaluoFiscal
            strSql = strSql & "         ," & _permiteContado
            strSql = strSql & "         ," & _facturaCodalt
            strSql = strSql & "         ," & _mostrarStock
            ' EnviarJson maps to the envioJson column, in the same position as in the column list
            ' above.
            strSql = strSql & "         ,'" & EnviarJson & "'"
            strSql = strSql & "         ,'" & _permiteFacturaParidadDis & "'"
            strSql = strSql & "         ,'" & _noValidLargoArt & "'"
            strSql = strSql & "         ,'" & TextoSql(_correoCesion) & "'"
            strSql = strSql & "         ," & _activoCorreoCesion
            strSql = strSql & "         ," & _margenSobreGanancia
            strSql = strSql & "         ," & _actualizaPrecioAuto
            strSql = strSql & "         ," & _grabarCotExedeCredito
            strSql = strSql & "         ," & _permiteCorrMonto
            ' The DEFAULT keyword lets the database fill seleccionListPrecEst, the only column in
            ' the list with no matching field.
            strSql = strSql & "         ,DEFAULT"
            strSql = strSql & "         ," & _obtenerChilePYMES
            strSql = strSql & " )"
        End If
        ' Both branches end here, and whichever statement was built runs through the same call.
        resp = _bd.EjecutarSQL(strSql, False, True)
        ' The flag follows the outcome: after a successful INSERT, later calls update; after any
        ' failure, the next call inserts.
        _isondatabase = resp
        ' Only a successful write clears the Shared cache; a failed one leaves the cached table
        ' valid for the rest of its 60 seconds.
        If resp Then InvalidarCacheParametros()
        Return resp
    End Function

    ''' <summary>
    ''' Loads the first row of VenParametros into the fields, taking it from the shared cache
    ''' through ObtenerTablaParametros. It returns True and sets _isondatabase only when a row
    ''' exists; an empty table returns False so that the next Grabar inserts. Columns that are NULL
    ''' leave their field as it was, so constructor defaults or values from an earlier Leer survive.
    ''' </summary>
    Public Function Leer() As Boolean
        Dim resp As Boolean
        Dim reader As Data.IDataReader = Nothing
        Try
            Dim dtParam As DataTable
            ' The method works on a copy of the cached table, so nothing assigned here can alter
            ' the cache.
            dtParam = ObtenerTablaParametros()
            ' Nothing comes back when obtenerDatos gave no reader. That case counts as no row, and
            ' the Finally block still runs on this early Return.
            If dtParam Is Nothing Then
                _isondatabase = False
                Return False
            End If
            ' The reader runs over the in-memory copy, so no database connection is held while the
            ' columns are mapped.
            reader = dtParam.CreateDataReader()
            ' Only the first row is consulted, even if the table holds more.
            If reader.Read Then
                ' Each assignment relies on VB's late conversion from the column's Object value to
                ' the field type, so a numeric column stored into a String field becomes its text,
                ' for example 2 becomes "2".
                If Not IsDBNull(reader("año")) Then _año = reader("año")
                If Not IsDBNull(reader("fecha")) Then _fecha = reader("fecha")
                If Not IsDBNull(reader("moniva")) Then _moniva = reader("moniva")
                If Not IsDBNull(reader("coment")) Then _coment = reader("coment")
                If Not IsDBNull(reader("conconta")) Then _conconta = reader("conconta")
                If Not IsDBNull(reader("coninven")) Then _coninven = reader("coninven")
                If Not IsDBNull(reader("conventa")) Then _conventa = reader("conventa")
                If Not IsDBNull(reader("modfecha")) Then _modfecha = reader("modfecha")
                If Not IsDBNull(reader("validaoc")) Then _validaoc = reader("validaoc")
                If Not IsDBNull(reader("conpedido")) Then _conpedido = reader("conpedido")
                If Not IsDBNull(reader("cenxdetalle")) Then _cenxdetalle = reader("cenxdetalle")
                If Not IsDBNull(reader("directorio1")) Then _directorio1 = reader("directorio1")
                If Not IsDBNull(reader("directorio2")) Then _directorio2 = reader("directorio2")
                If Not IsDBNull(reader("directorio3")) Then _directorio3 = reader("directorio3")
                If Not IsDBNull(reader("doctoelectronico")) Then _doctoelectronico = reader("doctoelectronico")
                If Not IsDBNull(reader("version")) Then _version = reader("version")
                If Not IsDBNull(reader("ctaclientes")) Then _ctaclientes = reader("ctaclientes")
                If Not IsDBNull(reader("ctaiva")) Then _ctaiva = reader("ctaiva")
                If Not IsDBNull(reader("ctadescuentos")) Then _ctadescuentos = reader("ctadescuentos")
                If Not IsDBNull(reader("ctaimpadic")) Then _ctaimpadic = reader("ctaimpadic")
                If Not IsDBNull(reader("ctaexento")) Then _ctaexento = reader("ctaexento")
                If Not IsDBNull(reader("ctaafecto")) Then _ctaafecto = reader("ctaafecto")
                ' Mapped from ctaivaretenido into _ctaivaret, the same pair the UPDATE uses.
                If Not IsDBNull(reader("ctaivaretenido")) Then _ctaivaret = reader("ctaivaretenido")
                If Not IsDBNull(reader("default_docto")) Then _default_docto = reader("default_docto")
                If Not IsDBNull(reader("periodo")) Then _periodo = reader("periodo")
                If Not IsDBNull(reader("fechafija")) Then _fechafija = reader("fechafija")
                If Not IsDBNull(reader("etiq_ref1")) Then _etiq_ref1 = reader("etiq_ref1")
                If Not IsDBNull(reader("etiq_ref2")) Then _etiq_ref2 = reader("etiq_ref2")
                If Not IsDBNull(reader("etiq_ref3")) Then _etiq_ref3 = reader("etiq_ref3")
                If Not IsDBNull(reader("referencia1")) Then _referencia1 = reader("referencia1")
                If Not IsDBNull(reader("referencia2")) Then _referencia2 = reader("referencia2")
                If Not IsDBNull(reader("referencia3")) Then _referencia3 = reader("referencia3")
                If Not IsDBNull(reader("default_sucursal")) Then _default_sucursal = reader("default_sucursal")
                If Not IsDBNull(reader("tolerancia")) Then _tolerancia = reader("tolerancia")
                If Not IsDBNull(reader("folio_suc")) Then _folio_Suc = reader("folio_suc")
                If Not IsDBNull(reader("a_servidor")) Then _Acepta_Servidor = reader("a_servidor")
                If Not IsDBNull(reader("a_puerto")) Then _Acepta_Puerto = reader("a_puerto")
                If Not IsDBNull(reader("a_tiempo")) Then _Acepta_Tiempo = reader("a_tiempo")
                If Not IsDBNull(reader("a_uso")) Then _Acepta_Uso = reader("a_uso")
                If Not IsDBNull(reader("a_formato")) Then _Acepta_Formato = reader("a_formato")
                If Not IsDBNull(reader("max_desc_global")) Then _Max_desc_global = reader("max_desc_global")
                If Not IsDBNull(reader("max_desc_lineal")) Then _Max_desc_lineal = reader("max_desc_lineal")
                If Not IsDBNull(reader("cotizacion_bloqueado")) Then _Cliente_Bloq_Cot = reader("cotizacion_bloqueado")
                If Not IsDBNull(reader("documento_bloqueado")) Then _Cliente_Bloq_Doc = reader("documento_bloqueado")
                If Not IsDBNull(reader("NP_bloqueado")) Then _Cliente_Bloq_NP = reader("NP_bloqueado")
                If Not IsDBNull(reader("despmayorsaldo")) Then _despmayorsaldo = reader("despmayorsaldo")
                If Not IsDBNull(reader("codbusrango")) Then _codbusrango = reader("codbusrango")
                If Not IsDBNull(reader("ctaclientesexport")) Then _ctaclientesexport = reader("ctaclientesexport")
                If Not IsDBNull(reader("ctaexentoexport")) Then _ctaexentoExport = reader("ctaexentoExport")
                If Not IsDBNull(reader("ctaafectoBoleta")) Then _ctaafectoBoleta = reader("ctaafectoBoleta")
                If Not IsDBNull(reader("ctaClientesBoleta")) Then _ctaclientesboleta = reader("ctaclientesboleta")
                If Not IsDBNull(reader("preciocosto")) Then _preciocosto = reader("preciocosto")
                If Not IsDBNull(reader("cuentacosto")) Then _cuentacosto = reader("cuentacosto")
                If Not IsDBNull(reader("cuentaexistencia")) Then _cuentaexistencia = reader("cuentaexistencia")
                If Not IsDBNull(reader("venderbajocosto")) Then _venderbajocosto = reader("venderbajocosto")
                If Not IsDBNull(reader("ApiKeySbif")) Then _ApiKeySbif = reader("ApiKeySbif")
                If Not IsDBNull(reader("correoacepta")) Then _correoacepta = reader("correoacepta")
                ' The Byte field takes the column value through implicit conversion, so a value
                ' above 255 throws and is handled by the general catch below.
                If Not IsDBNull(reader("detallada")) Then _detallada = reader("detallada")
                If Not IsDBNull(reader("artidefec")) Then _artidefec = reader("artidefec")
                ' A few lines here assign through the property instead of the field; the setters
                ' only store the value, so the effect is the same.
                If Not IsDBNull(reader("anularGuias")) Then AnularGuias = reader("anularGuias")
                If Not IsDBNull(reader("foliosDispAviso")) Then FoliosDispAviso = reader("FoliosDispAviso")
                If Not IsDBNull(reader("estArticulo")) Then EstArticulo = reader("estArticulo").ToString
                If Not IsDBNull(reader("ecomhabilitar")) Then Ecomhabilitar = reader("ecomhabilitar")
                If Not IsDBNull(reader("ecomlogin")) Then Ecomlogin = reader("ecomlogin").ToString
                If Not IsDBNull(reader("ecomclave")) Then Ecomclave = reader("ecomclave").ToString
                If Not IsDBNull(reader("ecomdelay")) Then Ecomdelay = reader("ecomdelay")
                If Not IsDBNull(reader("ecomlistaprecios")) Then _ecomlistaprecios = reader("ecomlistaprecios")
                If Not IsDBNull(reader("dtePro")) Then _dtePro = reader("dtePro")
                If Not IsDBNull(reader("dteHab")) Then _dteHab = reader("dteHab")
                If Not IsDBNull(reader("impresionRapida")) Then _impresionRapida = reader("impresionRapida")
                If Not IsDBNull(reader("notiVenci")) Then _notiVenci = reader("notiVenci")
                If Not IsDBNull(reader("venderbajocostomargen")) Then _venderbajocostomargen = reader("venderbajocostomargen")
                If Not IsDBNull(reader("posItem")) Then PosItem = reader("posItem")
                If Not IsDBNull(reader("articulorestringido")) Then _articulorestringido = reader("articulorestringido")
                If Not IsDBNull(reader("rutBoletaDefecto")) Then _rutboletadefault = reader("rutBoletaDefecto")

                If Not IsDBNull(reader("mensaje_restringido")) Then _mensaje_restringido = reader("mensaje_restringido")
                ' These columns are read only when HasColumn reports them, with no DBNull check. A
                ' NULL here reaches the Boolean conversion, which throws, and the general catch
                ' then makes Leer return False.
                If reader.HasColumn("permitirDecimales") Then
                    PermitirDecimales = reader("permitirDecimales")
                End If
                If reader.HasColumn("bloqueo_emision_pago_electronico") Then
                    BloqueEmisionPagoElectronico = reader("bloqueo_emision_pago_electronico")
                End If

                If reader.HasColumn("mostrar_costos_ventas") Then
                    MostrarCostoEnVentas = reader("mostrar_costos_ventas")
                End If


                ' TryGetValueToString returns text that VB converts on assignment: "0" becomes
                ' False, and "4" becomes the Byte 4.
                AyuArticulosBusquedaCompleta = reader.TryGetValueToString("ayuarticulos_busqueda_completa", "0")
                DecCantItem = reader.TryGetValueToString("decCantItem", "4")
                DecPreUni = reader.TryGetValueToString("decPreUni", "4")


                If Not IsDBNull(reader("woocomhabilitar")) Then _woocomhabilitar = reader("woocomhabilitar")
                If Not IsDBNull(reader("woocom_consumerKey")) Then _woocom_comsumerkey = reader("woocom_consumerKey").ToString
                If Not IsDBNull(reader("woocom_consumerSecret")) Then _woocom_comsumersecret = reader("woocom_consumerSecret").ToString
                If Not IsDBNull(reader("woocom_dominio")) Then _woocom_dominio = reader("woocom_dominio").ToString
                If Not IsDBNull(reader("woocom_listaprecio")) Then _woocom_listaprecios = reader("woocom_listaprecio")
                If Not IsDBNull(reader("woocom_delay")) Then _woocom_delay = reader("woocom_delay")
                If Not IsDBNull(reader("margen")) Then _margen = reader("margen")
                If Not IsDBNull(reader("bodegaReserva")) Then bodegaReserva = reader("bodegaReserva")
                If Not IsDBNull(reader("centralizacionCondicionPago")) Then _centralizacionCondicionPago = reader("centralizacionCondicionPago")
                If Not IsDBNull(reader("centralizacionUnidadNegocio")) Then _centralizacionUnidadNegocio = reader("centralizacionUnidadNegocio")
                If Not IsDBNull(reader("contabilizaAuto")) Then contabilizaAuto = reader("contabilizaAuto")
                If Not IsDBNull(reader("mostrarFacturaCompra")) Then _mostrarFacturaCompra = reader("mostrarFacturaCompra")
                'activaComandas origenComandas topListaPrecio validaVendedorUsuario
                If reader.HasColumn("activaComandas") Then _activa_comandas = reader("activaComandas")
                If reader.HasColumn("origenComandas") Then _origen_comandas = reader("origenComandas")
                If reader.HasColumn("topListaPrecio") Then _top_ListaPrecio = reader("topListaPrecio")
                If reader.HasColumn("validaVendedorUsuario") Then _validaVendedorUsuario = reader("validaVendedorUsuario")
                If Not IsDBNull(reader("correoDteGeneral")) Then _correoDte = reader("correoDteGeneral")
                If reader.HasColumn("digitosRut") Then _digitosRut = reader("digitosRut")
                If Not IsDBNull(reader("sendMessage")) Then _sendMessage = reader("sendMessage")
                If Not IsDBNull(reader("printOnPos")) Then _printOnPos = reader("printOnPos")
                If Not IsDBNull(reader("activoEmail")) Then _activoEmail = reader("activoEmail")
                If Not IsDBNull(reader("autoServicio")) Then _autoServicio = reader("autoServicio")
                If Not IsDBNull(reader("avaluoFiscal")) Then _avaluoFiscal = reader("avaluoFiscal")
                If Not IsDBNull(reader("permiteContado")) Then _permiteContado = reader("permiteContado")
                If Not IsDBNull(reader("facturaCodalt")) Then _facturaCodalt = reader("facturaCodalt")
                If Not IsDBNull(reader("foliosCaja")) Then _foliosCaja = reader("foliosCaja")
                If Not IsDBNull(reader("mostrarStock")) Then _mostrarStock = reader("mostrarStock")
                If Not IsDBNull(reader("envioJson")) Then _enviarJson = reader("envioJson")
                If Not IsDBNull(reader("permiteFacturaParidadDis")) Then _permiteFacturaParidadDis = reader("permiteFacturaParidadDis")
                If Not IsDBNull(reader("noValidLargoArt")) Then _noValidLargoArt = reader("noValidLargoArt")
                If Not IsDBNull(reader("correoCesion")) Then _correoCesion = reader("correoCesion")
                If Not IsDBNull(reader("activoCorreoCesion")) Then _activoCorreoCesion = reader("activoCorreoCesion")
                If Not IsDBNull(reader("margenSobreGanancia")) Then _margenSobreGanancia = reader("margenSobreGanancia")
                If Not IsDBNull(reader("actualizaPrecioAuto")) Then _actualizaPrecioAuto = reader("actualizaPrecioAuto")
                If Not IsDBNull(reader("grabarCotExedeCredito")) Then _grabarCotExedeCredito = reader("grabarCotExedeCredito")
                If Not IsDBNull(reader("permiteCorrMonto")) Then _permiteCorrMonto = reader("permiteCorrMonto")
                If Not IsDBNull(reader("obtenerChilePYMES")) Then _obtenerChilePYMES = reader("obtenerChilePYMES")

                ' Applied after the row is read, so a non-empty global wins over the database for
                ' server, port, format and directorio1, and an empty global leaves the row's
                ' value. G_Acepta_Puerto goes into the Integer field, so it must be numeric text.
                If G_Acepta_Servidor <> "" Then _Acepta_Servidor = G_Acepta_Servidor
                If G_Acepta_Puerto <> "" Then _Acepta_Puerto = G_Acepta_Puerto
                If G_Acepta_Formato <> "" Then _Acepta_Formato = G_Acepta_Formato
                If G_Acepta_Directorio <> "" Then _directorio1 = G_Acepta_Directorio


                ' The flag becomes True only after every column above was mapped. An exception
                ' partway leaves the earlier fields changed while this line never runs.
                _isondatabase = True
                resp = True
            Else
                _isondatabase = False
                resp = False
            End If
        Catch ex As IndexOutOfRangeException
            ' For an IndexOutOfRangeException, the message gets a hint naming the Parametros
            ' table. resp stays False, and unlike the general handler _isondatabase keeps its
            ' earlier value.
            mensaje_ex = "Verificar Campo : " & ex.Message & " en tabla Parametros"
        Catch ex As Exception
            ' Any other failure, including a conversion error on a single column, records its
            ' message and marks the row as not in the database, so a later Grabar would INSERT.
            mensaje_ex = ex.Message
            _isondatabase = False
            resp = False
        Finally
            ' Runs on every path, including the early Return when the table is Nothing, so the
            ' reader is closed and CerrarBD is called each time.
            If reader IsNot Nothing Then reader.Close()
            _bd.CerrarBD()
        End Try
        Return resp
    End Function

    ''' <summary>Devuelve una copia del DataTable de Parametros desde caché (TTL 60 s).</summary>
    Private Function ObtenerTablaParametros() As DataTable
        ' Serves a copy while the cached table is younger than 60 seconds: loaded at second 0, a
        ' call at second 59 gets the copy, and one at second 60 goes to the database.
        SyncLock _cacheLock
            If _cacheTabla IsNot Nothing AndAlso Now.Subtract(_cacheTime).TotalSeconds < CACHE_TTL_SEG Then
                Return _cacheTabla.Copy()
            End If
        End SyncLock

        ' The query runs outside the lock, so two callers that miss at once both query, and the
        ' last one to store wins; no caller waits on another's query.
        Dim rd As Data.SqlClient.SqlDataReader = _bd.obtenerDatos(" Select * FROM VenParametros ", 180)
        ' A missing reader is not cached, so the next call tries the database again instead of
        ' remembering the failure.
        If rd Is Nothing Then Return Nothing

        Dim dt As New DataTable()
        ' Load pulls every row into memory before the reader is closed; an error while closing is
        ' ignored because the data is already loaded.
        dt.Load(rd)
        Try : rd.Close() : Catch : End Try

        ' The table is stored and its time stamped together under the lock, and the caller gets a
        ' copy so it can never change what other instances will read.
        SyncLock _cacheLock
            _cacheTabla = dt
            _cacheTime = Now
        End SyncLock
        Return dt.Copy()
    End Function

    ''' <summary>Invalida el caché de Parametros. Llamar cuando se modifique la tabla.</summary>
    Public Shared Sub InvalidarCacheParametros()
        ' Shared, so clearing it affects every instance; resetting the time to MinValue as well
        ' makes the next ObtenerTablaParametros query the database. Grabar calls this after each
        ' successful write.
        SyncLock _cacheLock
            _cacheTabla = Nothing
            _cacheTime = Date.MinValue
        End SyncLock
    End Sub
    ''' <summary>
    ''' Returns the database server's current date and time as text produced by CONVERT with style
    ''' 22. When no row comes back, the value is empty, or any exception occurs (including
    ''' obtenerDatos giving no reader, which makes reader.Read throw), it falls back to the local
    ''' DateTime.Now.
    ''' </summary>
    Public Function DateTime_Server() As String
        Dim fecha_server As String = ""
        Dim reader As Data.SqlClient.SqlDataReader
        Try
            Dim sql_periodo As String = "SELECT     CONVERT(varchar, GETDATE(), 22) AS fecha_servidor"
            reader = _bd.obtenerDatos(sql_periodo, 180)
            If reader.Read Then
                If Not IsDBNull(reader("fecha_servidor")) Then fecha_server = reader("fecha_servidor")
            Else
                ' Assigning DateTime.Now to the String converts it with the local culture's
                ' format, which can differ from the server's CONVERT output.
                fecha_server = DateTime.Now
            End If
            reader.Close()
        Catch ex As Exception
            fecha_server = DateTime.Now
            Return fecha_server
        End Try
        If fecha_server = "" Then fecha_server = DateTime.Now
        Return fecha_server
    End Function
    ''' <summary>
    ''' Loads the twelve month flags of the VenPeriodos row whose año equals _año, so Leer or the
    ''' año property must have set _año first. It overwrites _isondatabase with whether that row
    ''' exists, which Grabar_Periodo then relies on, and NULL columns keep the previous flag.
    ''' </summary>
    Public Function Leer_Periodo() As Boolean
        Dim resp As Boolean
        Dim reader As Data.SqlClient.SqlDataReader
        Dim strSql As String
        strSql = " SELECT * FROM VenPeriodos WHERE año = " & _año
        reader = _bd.obtenerDatos(strSql, 180)
        ' With no reader, the method closes the connection and returns False without touching
        ' _isondatabase or the month flags.
        If reader Is Nothing Then
            _bd.CerrarBD()
            Return False
        End If

        ' Only the first matching row is read, and each mes column converts straight to Boolean.
        If reader.Read Then
            If Not IsDBNull(reader("mes01")) Then _mes01 = reader("mes01")
            If Not IsDBNull(reader("mes02")) Then _mes02 = reader("mes02")
            If Not IsDBNull(reader("mes03")) Then _mes03 = reader("mes03")
            If Not IsDBNull(reader("mes04")) Then _mes04 = reader("mes04")
            If Not IsDBNull(reader("mes05")) Then _mes05 = reader("mes05")
            If Not IsDBNull(reader("mes06")) Then _mes06 = reader("mes06")
            If Not IsDBNull(reader("mes07")) Then _mes07 = reader("mes07")
            If Not IsDBNull(reader("mes08")) Then _mes08 = reader("mes08")
            If Not IsDBNull(reader("mes09")) Then _mes09 = reader("mes09")
            If Not IsDBNull(reader("mes10")) Then _mes10 = reader("mes10")
            If Not IsDBNull(reader("mes11")) Then _mes11 = reader("mes11")
            If Not IsDBNull(reader("mes12")) Then _mes12 = reader("mes12")
            _isondatabase = True
            resp = True
        Else
            _isondatabase = False
            resp = False
        End If
        reader.Close()
        _bd.CerrarBD()
        Return resp
    End Function
    ''' <summary>
    ''' Writes the month flags for _año as 1 or 0, updating when the last Leer_Periodo found the row
    ''' and inserting otherwise. login_id and today's short date fill the audit columns, and the
    ''' INSERT puts the same pair into both the creation and modification columns. Only a successful
    ''' write sets _isondatabase, so a failure leaves it as it was.
    ''' </summary>
    Public Function Grabar_Periodo() As Boolean
        Dim strSql As String
        If _isondatabase Then
            strSql = " UPDATE VenPeriodos "
            ' IIf returns the text 1 or 0, which is concatenated unquoted into the SET list.
            strSql = strSql & " SET    mes01 = " & IIf(_mes01, "1", "0")
            strSql = strSql & ",          mes02 = " & IIf(_mes02, "1", "0")
            strSql = strSql & ",          mes03 = " & IIf(_mes03, "1", "0")
            strSql = strSql & ",          mes04 = " & IIf(_mes04, "1", "0")
            strSql = strSql & ",          mes05 = " & IIf(_mes05, "1", "0")
            strSql = strSql & ",          mes06 = " & IIf(_mes06, "1", "0")
            strSql = strSql & ",          mes07 = " & IIf(_mes07, "1", "0")
            strSql = strSql & ",          mes08 = " & IIf(_mes08, "1", "0")
            strSql = strSql & ",          mes09 = " & IIf(_mes09, "1", "0")
            strSql = strSql & ",          mes10 = " & IIf(_mes10, "1", "0")
            strSql = strSql & ",          mes11 = " & IIf(_mes11, "1", "0")
            strSql = strSql & ",          mes12 = " & IIf(_mes12, "1", "0")
            strSql = strSql & ",          logmod = '" & TextoSql(login_id) & "'"
            ' ToShortDateString follows the local culture, so the date text stored in fecmod
            ' depends on the client's regional settings.
            strSql = strSql & ",          fecmod = '" & DateAndTime.Now.ToShortDateString & "'"
            ' The WHERE uses the unquoted _año, the same key Leer_Periodo used to find the row.
            strSql = strSql & " WHERE año = " & _año
        Else
            strSql = " INSERT INTO VenPeriodos ( "
            strSql = strSql & "        año "
            strSql = strSql & "       ,mes01 "
            strSql = strSql & "       ,mes02 "
            strSql = strSql & "       ,mes03 "
            strSql = strSql & "       ,mes04 "
            strSql = strSql & "       ,mes05 "
            strSql = strSql & "       ,mes06 "
            strSql = strSql & "       ,mes07 "
            strSql = strSql & "       ,mes08 "
            strSql = strSql & "       ,mes09 "
            strSql = strSql & "       ,mes10 "
            strSql = strSql & "       ,mes11 "
            strSql = strSql & "       ,mes12 "
            strSql = strSql & ",          loging "
            strSql = strSql & ",          fecing "
            strSql = strSql & ",          logmod "
            strSql = strSql & ",          fecmod "
            strSql = strSql & ")"
            strSql = strSql & " VALUES ( "
            strSql = strSql & "          " & _año
            strSql = strSql & "         ," & IIf(_mes01, "1", "0")
            strSql = strSql & "         ," & IIf(_mes02, "1", "0")
            strSql = strSql & "         ," & IIf(_mes03, "1", "0")
            strSql = strSql & "         ," & IIf(_mes04, "1", "0")
            strSql = strSql & "         ," & IIf(_mes05, "1", "0")
            strSql = strSql & "         ," & IIf(_mes06, "1", "0")
            strSql = strSql & "         ," & IIf(_mes07, "1", "0")
            strSql = strSql & "         ," & IIf(_mes08, "1", "0")
            strSql = strSql & "         ," & IIf(_mes09, "1", "0")
            strSql = strSql & "         ," & IIf(_mes10, "1", "0")
            strSql = strSql & "         ," & IIf(_mes11, "1", "0")
            strSql = strSql & "         ," & IIf(_mes12, "1", "0")
            strSql = strSql & ",          '" & TextoSql(login_id) & "'"
            strSql = strSql & ",          '" & DateAndTime.Now.ToShortDateString & "'"
            strSql = strSql & ",          '" & TextoSql(login_id) & "'"
            strSql = strSql & ",          '" & DateAndTime.Now.ToShortDateString & "'"
            strSql = strSql & " )"
        End If
        ' Unlike Grabar, a failed write does not clear the flag, so a retry repeats the same
        ' UPDATE or INSERT choice.
        Dim resp As Boolean = _bd.EjecutarSQL(strSql, False, True)
        If resp Then _isondatabase = True
        Return resp
    End Function
    ''' <summary>
    ''' Filters the schema table's default view to rows whose ColumnName equals nombreColumna, which
    ''' is placed between single quotes in the filter expression. It returns True when that view
    ''' counts at least one row.
    ''' </summary>
    Public Function ValidarColumna(reader As Common.DbDataReader, nombreColumna As String) As Boolean
        reader.GetSchemaTable().DefaultView.RowFilter = "ColumnName= '" & nombreColumna & "'"
        Return (reader.GetSchemaTable().DefaultView.Count > 0)
    End Function
    ''' <summary>
    ''' Returns the VenFactores value with codigo 1 for the given periodo and mes, or 0 when no row
    ''' exists or obtenerDatos returns Nothing; a NULL value also yields 0 through COALESCE. It sets
    ''' _isondatabase to False first and to True only on a hit, preparing Grabar_UTM for the same
    ''' periodo and mes.
    ''' </summary>
    Public Function Utm(periodo As Object, mes As Object) As Decimal
        _isondatabase = False
        Dim valor As Decimal = 0
        Dim dt As New DataTable
        Dim strSql As String
        strSql = " SELECT COALESCE(valor,0) AS VALOR from VenFactores "
        strSql = strSql & " WHERE "
        ' periodo and mes are Object values pasted unquoted, so periodo 5 and mes 3 give PERIODO=
        ' 5 AND MES = 3.
        strSql = strSql & "  codigo=1 AND PERIODO= " & periodo
        strSql = strSql & " AND MES = " & mes
        Dim reader As Data.SqlClient.SqlDataReader = _bd.obtenerDatos(strSql, 180)

        If Not IsNothing(reader) Then
            If reader.Read Then
                _isondatabase = True
                ' The column is aliased VALOR but read as valor; the SqlDataReader name lookup
                ' falls back to a case-insensitive match, so both names find it.
                valor = reader("valor")
            End If
            reader.Close()
        End If
        Return valor
    End Function
    ''' <summary>
    ''' Saves valor for codigo 1 at the given periodo and mes, updating when the last Utm call found
    ''' a row and inserting otherwise. It does not change _isondatabase, so two calls without Utm in
    ''' between make the same choice.
    ''' </summary>
    Public Function Grabar_UTM(periodo As Long, mes As Long, valor As Decimal) As Boolean
        Dim strSql As String
        If _isondatabase Then
            strSql = " UPDATE VenFactores "
            ' The decimal comma is replaced by a point, so 950,75 under a comma-decimal culture
            ' becomes 950.75 in the SQL.
            strSql = strSql & " SET    valor = " & valor.ToString.Replace(",", ".")
            strSql = strSql & " , logmod = '" & TextoSql(login_id) & "'"
            ' The UPDATE stamps fecmod with the server's getdate(), while the INSERT below writes
            ' the client's short date text.
            strSql = strSql & " , fecmod=getdate()"
            strSql = strSql & " WHERE periodo = " & periodo
            strSql = strSql & " AND mes = " & mes
            strSql = strSql & " AND codigo=1"
        Else
            strSql = " INSERT INTO VenFactores ( "
            strSql = strSql & "           periodo,mes,VALOR,codigo,descripcion,tipodato"
            strSql = strSql & ",          loging "
            strSql = strSql & ",          fecing "
            strSql = strSql & ",          logmod "
            strSql = strSql & ",          fecmod "
            strSql = strSql & ")"
            strSql = strSql & " VALUES ( "
            strSql = strSql & "          " & periodo
            strSql = strSql & "         ," & mes
            strSql = strSql & "         ," & valor.ToString.Replace(",", ".")
            ' Writes codigo 1, the same code Utm filters on, so the new row is found by the next
            ' Utm call for this periodo and mes.
            strSql = strSql & "         ," & 1
            strSql = strSql & "         ,'UTM'"
            strSql = strSql & "         ," & 1
            strSql = strSql & ",          '" & TextoSql(login_id) & "'"
            strSql = strSql & ",          '" & DateAndTime.Now.ToShortDateString & "'"
            strSql = strSql & ",          '" & TextoSql(login_id) & "'"
            strSql = strSql & ",          '" & DateAndTime.Now.ToShortDateString & "'"
            strSql = strSql & " )"
        End If
        Return _bd.EjecutarSQL(strSql, False, True)
    End Function
#End Region

End Class
