#Region "Imports"

Imports System.Collections.Generic
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Globalization
Imports Impresion.Utilitarios
Imports PrixusUtiles.Extensiones.DefaultValues
Imports PrixusUtiles.Extensiones.DBRead
#End Region
''' <summary>
''' Holds one sales-document header in mostly string-typed fields and moves it to and from SQL
''' Server. The read methods (Leer, LeerSignature, Buscar_Boletas and others) copy the first
''' returned row into the fields. The write methods (Grabar, Grabar_Registro_Boletas, the
''' actualiza_* and Marca* methods) build statements from the current field values. Most statements
''' key the document on grudoc, codigodoc and numinv, so those must be set before any call. The
''' _isondatabase flag links the read and save methods to the delete and reference-update methods,
''' which only run while it is True.
''' </summary>
Public Class ClsEncabezado

#Region "Propiedades"

    ''' <summary>
    ''' Group key used by nearly every statement in the class. Several methods append it with no
    ''' quotes and no 0 prefix, and MarcaImpreso passes it through CInt, so it must hold numeric
    ''' text before those calls.
    ''' </summary>
    Private _grudoc As String
    ''' <summary>
    ''' Leer and the boleta searches fill this field from the row. The main read and save methods
    ''' key on codigodoc instead. GrabaURL, AnularGuia, Borrar_Vale, Ds_Plantilla,
    ''' ActualizaReferencias, the VenActualizaGuias* calls and the guia update methods key on this
    ''' field. Both values must name the same document before mixing these two groups of calls on
    ''' one instance.
    ''' </summary>
    Private _coddoc As String
    Private _codsii As String
    Private _numinv As String
    Private _numleg As String
    ''' <summary>
    ''' This is the only field typed as Date. Grabar formats it twice: once with an explicit pattern
    ''' and once through VB's default conversion. FechaDocto, FechaNP, Leer, LeerSignature and both
    ''' boleta searches overwrite it only when their column is not NULL.
    ''' </summary>
    Private _fecdoc As Date
    ''' <summary>
    ''' Grabar and Grabar_Registro_Boletas append this value with no quotes and no prefix, and
    ''' GrabaURL's second branch uses it as the rut key. It must therefore hold numeric text before
    ''' any of those calls.
    ''' </summary>
    Private _rutcte As String
    Private _tipref1 As String
    Private _docref1 As String
    Private _tipref2 As String
    Private _docref2 As String
    Private _tipref3 As String
    Private _docref3 As String
    Private _tipref4 As String
    Private _docref4 As String
    Private _tipref5 As String
    Private _docref5 As String
    Private _codmon As String
    Private _monpar As String
    Private _codbod As String
    Private _boddes As String
    Private _glosa As String
    Private _fecven As String
    Private _codcen As String
	''' <summary>
	''' GrabaURL sets the stored column to 'S' directly. MarcaImpreso and DesMarcaImpreso change the
	''' stored mark through a procedure and leave this field as it was.
	''' </summary>
	Private _flgimp As String
	Private _subtotal As String
    Private _descuentos As String
    Private _recargos As String
    Private _neto As String
    Private _iva As String
    Private _total As String
    Private _subtotaladi As String
    Private _descuentosadi As String
    Private _recargosadi As String
    Private _netoadi As String
    Private _ivaadi As String
    Private _totaladi As String
    Private _codpag As String
    Private _plapag As String
    Private _codlis As String
    Private _codloc As String
    Private _tc As String
    Private _tipcom As String
    Private _numcom As String
    Private _feccom As String
    ''' <summary>
    ''' Starts as empty text, and no read method in this class refills it. It keeps whatever the
    ''' caller last assigned, and Grabar sends that value quoted through TextoSQL.
    ''' </summary>
    Private _gloser As String = ""
    Private _coment As String
    Private _codsuc As String
    ''' <summary>
    ''' The Integer literal is stored as the text "0". This lets CInt(_codcon) in Grabar succeed on
    ''' a fresh instance that never had codcon set.
    ''' </summary>
    Private _codcon As String = 0
    Private _conpro As String
    Private _exento As String
    Private _codven As String
    Private _loging As String
    Private _fecing As String
    Private _logmod As String
    Private _fecmod As String
    Private _Operatoria As String
    Private _estado As String
    Private _pattra As String
    Private _ruttra As String
    Private _digtra As String
    Private _nomtra As String
    Private _dirdes As String
    Private _regdes As String
    Private _ciudes As String
    Private _comdes As String
    Private _motivo As String
    Private _codana As String
    ''' <summary>
    ''' fecref1 and fecref2 start as empty text while fecref3 to fecref5 start as Nothing. TextoSQL
    ''' in Grabar and String.IsNullOrEmpty in JsonEncabezadoOffline treat both states the same, so
    ''' each goes out as empty text.
    ''' </summary>
    Private _fecref1 As String = ""
    Private _fecref2 As String = ""
    Private _fecref3 As String
    Private _fecref4 As String
    Private _fecref5 As String
    Private _region As String
    Private _ciudad As String
    Private _comuna As String
    Private _digcte As String
    Private _nomcte As String
    Private _gircte As String
    Private _dirsuc As String
    Private _maniva As String
    Private _numinvfin As String
    ''' <summary>
    ''' Only LeerTimeStamp fills this field. That method reads the column for grudoc 10 rows.
    ''' </summary>
    Private _timestamp As String
    Private _url As String
    Private _totimpadi As String
    Private _tipret As String
    Private _ivaret As String
    Private _seguro As String
    Private _caja As String
    Private _cajero As String
    Private _pordescuento As String
    ''' <summary>
    ''' New creates this from the connection string. The query and update methods in this class go
    ''' through it. The exception is Ds_Plantilla, which opens its own SqlConnection from StrCon.
    ''' </summary>
    Private _bd As BD

    ''' <summary>
    ''' Set by the result of Leer, LeerSignature and Grabar. Borrar, Borrar_Registro_Boletas,
    ''' Borrar_Vale, ActualizaReferencias and the VenActualiza* methods issue their statement only
    ''' while it is True. Existe never sets it True, so a positive Existe alone does not allow a
    ''' delete.
    ''' </summary>
    Private _isondatabase As Boolean
    ''' <summary>
    ''' Grabar resets this to False at its start. It is copied from _bd.pkregistro only when Grabar
    ''' runs with nuevo = True.
    ''' </summary>
    Private _pkregistro As Boolean
    ''' <summary>
    ''' Grabar appends this value without the usual 0 prefix, which works because an Integer is
    ''' never empty. Listado_reader, Leer_NP, EstadoKit and reftienepedido reset it to 0. Calling
    ''' any of them between setting saltarstock and calling Grabar changes what gets saved.
    ''' </summary>
    Private _saltarstock As Integer

    ''' <summary>
    ''' Leer stores "0" here when the column is NULL. Grabar and JsonEncabezadoOffline both accept a
    ''' comma as the decimal separator in this value.
    ''' </summary>
    Private _poriva As String
    ''' <summary>
    ''' New initializes this to "". Grabar sends it as ", 0" followed by the value, so "" becomes 0
    ''' and "3" becomes 03. Grabar_saldo_documentos appends it bare, so it needs a number there.
    ''' </summary>
    Private _origen As String  'campo origen
    Private _tipopago As Integer
    ''' <summary>
    ''' New stores the text "0" here, and Leer stores "" when the column is NULL. Grabar's 0 prefix
    ''' turns either value into a number, and a comma decimal is converted to a period first.
    ''' </summary>
    Private _utm As String
    Private _tip_con As String
    Private _doc_con As String
    Private _desdeguia As String
    ''' <summary>
    ''' Declared without a type, so this field is Object, as are the two fields below. Leer can
    ''' store either the database value or the Integer 0 here. The property converts the value with
    ''' CStr on the way out.
    ''' </summary>
    Private _IndicadorServicio
    Private _FormaPagoExportacion
    Private _IdentificadorExportacion
    ''' <summary>
    ''' Grabar replaces any non-numeric value with "0" before appending this field. It is appended
    ''' with neither quotes nor a prefix, so that normalization is what keeps its argument slot from
    ''' being empty.
    ''' </summary>
    Private _redondeo As String

    Private _tipoReferencia As String
    Private _numReferencia As String
    Private _stringCajero As String
    Private _stringFormaPago As String
    Private _saldodocumento As String
    Private _numdocref As String
    Private _tipdocref As String
    ''' <summary>
    ''' Unlike the other saldo fields, this one is an Integer. Grabar_saldo_documentos appends it
    ''' unchanged in both of its culture branches.
    ''' </summary>
    Private _nuevosaldodocumento As Integer
    ''' <summary>
    ''' Leer fills this from the saldo column. Grabar_saldo_documentos sends it as its third
    ''' argument, formatted or raw depending on the current culture.
    ''' </summary>
    Private _saldodoc As String
    ''' <summary>
    ''' Stored as Integer even though its property is String. Leer converts the column with CInt,
    ''' and setting the property needs numeric text, otherwise VB's implicit conversion throws
    ''' InvalidCastException.
    ''' </summary>
    Private _facturaanticipada As Integer
    ''' <summary>
    ''' An auto-implemented property whose hidden backing field is _CodItem. Grabar and
    ''' JsonEncabezadoOffline read that backing field directly. Leer and both boleta searches set
    ''' the property from the coditem column.
    ''' </summary>
    Property CodItem As Integer
    ''' <summary>
    ''' Grabar sends this value only when _codsii is exactly the string "46". For any other code, a
    ''' literal 0 takes its place in the argument list.
    ''' </summary>
    Private _esCompra As Integer
    Private _avaluoFiscal As String
#End Region
#Region "Property"
    ''' <summary>
    ''' JsonEncabezadoOffline replaces this only after building a complete object. If a conversion
    ''' in that method throws, this property keeps its previous value.
    ''' </summary>
    Public Property encabezado As EncabezadoOffline

#End Region
#Region "Property"

    ''' <summary>
    ''' Buscar_Origen_referencia fills this from numrefOrigen, and tipdocref below from
    ''' tiprefOrigen. A NULL column leaves the earlier value in place.
    ''' </summary>
    Public Property numdocref() As String
        Get
            Return _numdocref
        End Get
        Set(ByVal Value As String)
            _numdocref = Value
        End Set
    End Property

    Public Property tipdocref() As String
        Get
            Return _tipdocref
        End Get
        Set(ByVal Value As String)
            _tipdocref = Value
        End Set
    End Property

    ''' <summary>
    ''' VenActualizaGuiasFacturadasNotaCredito reads this and numReferencia. It sends numReferencia
    ''' first and tipoReferencia second, both unquoted, so both must be numeric text.
    ''' </summary>
    Public Property tipoReferencia() As String
        Get
            Return _tipoReferencia
        End Get
        Set(ByVal value As String)
            _tipoReferencia = value
        End Set
    End Property

    Public Property numReferencia() As String
        Get
            Return _numReferencia
        End Get
        Set(ByVal value As String)
            _numReferencia = value
        End Set
    End Property

    ''' <summary>
    ''' Para Saber Desde Donde Se Ingresa Un Doc(Guia)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property desdeguia() As String
        Get
            Return _desdeguia
        End Get
        Set(ByVal Value As String)
            _desdeguia = Value
        End Set
    End Property
    ''' <summary>
    ''' PARA SABER CUAL ES EL DOCUMENTO DEL CUAL SE CONSOLIDO LA GUIA
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property tip_con() As String
        Get
            Return _tip_con
        End Get
        Set(ByVal Value As String)
            _tip_con = Value
        End Set
    End Property
    ''' <summary>
    ''' actualiza_num_con_tip_con writes tip_con and doc_con into the database unquoted. Leer sets
    ''' both to 0 when their columns are NULL, which keeps that update valid after a read.
    ''' </summary>
    Public Property doc_con() As String
        Get
            Return _doc_con
        End Get
        Set(ByVal Value As String)
            _doc_con = Value
        End Set
    End Property
    Public Property origen() As String
        Get
            Return _origen
        End Get
        Set(ByVal Value As String)
            _origen = Value
        End Set
    End Property

    ''' <summary>
    ''' New sets this Integer to 0. Grabar_saldo_documentos sends it as its last argument.
    ''' </summary>
    Public Property tipopago() As Integer
        Get
            Return _tipopago
        End Get
        Set(ByVal Value As Integer)
            _tipopago = Value
        End Set
    End Property


    Public Property pkregistro() As Boolean
        Get
            Return _pkregistro
        End Get
        Set(ByVal Value As Boolean)
            _pkregistro = Value
        End Set
    End Property

    Public Property tipref1() As String
        Get
            Return _tipref1
        End Get
        Set(ByVal Value As String)
            _tipref1 = Value
        End Set
    End Property

    ''' <summary>
    ''' Chooses the procedure family for Grabar ("=", "+", or anything else) and for Borrar ("=",
    ''' "+", "-", or anything else). None of the read methods fill it, so the caller must set it
    ''' before saving or deleting.
    ''' </summary>
    Public Property Operatoria() As String
        Get
            Return _Operatoria
        End Get
        Set(ByVal Value As String)
            _Operatoria = Value
        End Set
    End Property

    Public Property docref1() As String
        Get
            Return _docref1
        End Get
        Set(ByVal Value As String)
            _docref1 = Value
        End Set
    End Property

    Public Property tipref2() As String
        Get
            Return _tipref2
        End Get
        Set(ByVal Value As String)
            _tipref2 = Value
        End Set
    End Property

    Public Property docref2() As String
        Get
            Return _docref2
        End Get
        Set(ByVal Value As String)
            _docref2 = Value
        End Set
    End Property

    Public Property tipref3() As String
        Get
            Return _tipref3
        End Get
        Set(ByVal Value As String)
            _tipref3 = Value
        End Set
    End Property

    Public Property docref3() As String
        Get
            Return _docref3
        End Get
        Set(ByVal Value As String)
            _docref3 = Value
        End Set
    End Property

    Public Property tipref4() As String
        Get
            Return _tipref4
        End Get
        Set(ByVal Value As String)
            _tipref4 = Value
        End Set
    End Property
    Public Property docref4() As String
        Get
            Return _docref4
        End Get
        Set(ByVal Value As String)
            _docref4 = Value
        End Set
    End Property


    Public Property tipref5() As String
        Get
            Return _tipref5
        End Get
        Set(ByVal Value As String)
            _tipref5 = Value
        End Set
    End Property

    Public Property docref5() As String
        Get
            Return _docref5
        End Get
        Set(ByVal Value As String)
            _docref5 = Value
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

    Public Property flgimp() As String
        Get
            Return _flgimp
        End Get
        Set(ByVal Value As String)
            _flgimp = Value
        End Set
    End Property

    Public Property tc() As String
        Get
            Return _tc
        End Get
        Set(ByVal Value As String)
            _tc = Value
        End Set
    End Property

    Public Property tipcom() As String
        Get
            Return _tipcom
        End Get
        Set(ByVal Value As String)
            _tipcom = Value
        End Set
    End Property

    Public Property numcom() As String
        Get
            Return _numcom
        End Get
        Set(ByVal Value As String)
            _numcom = Value
        End Set
    End Property

    Public Property feccom() As String
        Get
            Return _feccom
        End Get
        Set(ByVal Value As String)
            _feccom = Value
        End Set
    End Property

    Public Property gloser() As String
        Get
            Return _gloser
        End Get
        Set(ByVal Value As String)
            _gloser = Value
        End Set
    End Property

    Public Property loging() As String
        Get
            Return _loging
        End Get
        Set(ByVal Value As String)
            _loging = Value
        End Set
    End Property

    Public Property fecing() As String
        Get
            Return _fecing
        End Get
        Set(ByVal Value As String)
            _fecing = Value
        End Set
    End Property

    Public Property logmod() As String
        Get
            Return _logmod
        End Get
        Set(ByVal Value As String)
            _logmod = Value
        End Set
    End Property

    Public Property fecmod() As String
        Get
            Return _fecmod
        End Get
        Set(ByVal Value As String)
            _fecmod = Value
        End Set
    End Property

    Public Property fecven() As String
        Get
            Return _fecven
        End Get
        Set(ByVal Value As String)
            _fecven = Value
        End Set
    End Property

    Public Property numleg() As String
        Get
            Return _numleg
        End Get
        Set(ByVal Value As String)
            _numleg = Value
        End Set
    End Property

    Public Property grudoc() As String
        Get
            Return _grudoc
        End Get
        Set(ByVal Value As String)
            _grudoc = Value
        End Set
    End Property

    Public Property coddoc() As String
        Get
            Return _coddoc
        End Get
        Set(ByVal Value As String)
            _coddoc = Value
        End Set
    End Property

    Public Property codsii() As String
        Get
            Return _codsii
        End Get
        Set(ByVal Value As String)
            _codsii = Value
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

    Public Property numinv() As String
        Get
            Return _numinv
        End Get
        Set(ByVal Value As String)
            _numinv = Value
        End Set
    End Property

    ''' <summary>
    ''' Holds the end of a number range on grudoc 10 rows. Buscar_Boletas, Buscar_BoletaAFinal,
    ''' Grabar_Registro_Boletas and ActualizaCorrelativoFinal use it. Leer stores 0 here when the
    ''' column is NULL.
    ''' </summary>
    Public Property numinvfin() As String
        Get
            Return _numinvfin
        End Get
        Set(ByVal Value As String)
            _numinvfin = Value
        End Set
    End Property


    Public Property fecdoc() As Date
        Get
            Return _fecdoc
        End Get
        Set(ByVal Value As Date)
            _fecdoc = Value
        End Set
    End Property

    Public Property rutcte() As String
        Get
            Return _rutcte
        End Get
        Set(ByVal Value As String)
            _rutcte = Value
        End Set
    End Property

    Public Property codmon() As String
        Get
            Return _codmon
        End Get
        Set(ByVal Value As String)
            _codmon = Value
        End Set
    End Property

    Public Property monpar() As String
        Get
            Return _monpar
        End Get
        Set(ByVal Value As String)
            _monpar = Value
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

    Public Property descuentos() As String
        Get
            Return _descuentos
        End Get
        Set(ByVal Value As String)
            _descuentos = Value
        End Set
    End Property

    Public Property recargos() As String
        Get
            Return _recargos
        End Get
        Set(ByVal Value As String)
            _recargos = Value
        End Set
    End Property

    Public Property neto() As String
        Get
            Return _neto
        End Get
        Set(ByVal Value As String)
            _neto = Value
        End Set
    End Property

    Public Property iva() As String
        Get
            Return _iva
        End Get
        Set(ByVal Value As String)
            _iva = Value
        End Set
    End Property

    Public Property total() As String
        Get
            Return _total
        End Get
        Set(ByVal Value As String)
            _total = Value
        End Set
    End Property

    Public Property subtotaladi() As String
        Get
            Return _subtotaladi
        End Get
        Set(ByVal Value As String)
            _subtotaladi = Value
        End Set
    End Property
    Public Property descuentosadi() As String
        Get
            Return _descuentosadi
        End Get
        Set(ByVal Value As String)
            _descuentosadi = Value
        End Set
    End Property
    Public Property recargosadi() As String
        Get
            Return _recargosadi
        End Get
        Set(ByVal Value As String)
            _recargosadi = Value
        End Set
    End Property
    Public Property netoadi() As String
        Get
            Return _netoadi
        End Get
        Set(ByVal Value As String)
            _netoadi = Value
        End Set
    End Property
    Public Property ivaadi() As String
        Get
            Return _ivaadi
        End Get
        Set(ByVal Value As String)
            _ivaadi = Value
        End Set
    End Property


    Public Property totaladi() As String
        Get
            Return _totaladi
        End Get
        Set(ByVal Value As String)
            _totaladi = Value
        End Set
    End Property

    Public Property codpag() As String
        Get
            Return _codpag
        End Get
        Set(ByVal Value As String)
            _codpag = Value
        End Set
    End Property

    Public Property plapag() As String
        Get
            Return _plapag
        End Get
        Set(ByVal Value As String)
            _plapag = Value
        End Set
    End Property

    Public Property codlis() As String
        Get
            Return _codlis
        End Get
        Set(ByVal Value As String)
            _codlis = Value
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

    Public Property boddes() As String
        Get
            Return _boddes
        End Get
        Set(ByVal Value As String)
            _boddes = Value
        End Set
    End Property

    Public Property glosa() As String
        Get
            Return _glosa
        End Get
        Set(ByVal Value As String)
            _glosa = Value
        End Set
    End Property

    Public Property coment() As String
        Get
            Return _coment
        End Get
        Set(ByVal Value As String)
            _coment = Value
        End Set
    End Property

    Public Property codsuc() As String
        Get
            Return _codsuc
        End Get
        Set(ByVal Value As String)
            _codsuc = Value
        End Set
    End Property

    Public Property codcon() As String
        Get
            Return _codcon
        End Get
        Set(ByVal Value As String)
            _codcon = Value
        End Set
    End Property

    Public Property conpro() As String
        Get
            Return _conpro
        End Get
        Set(ByVal Value As String)
            _conpro = Value
        End Set
    End Property

    Public Property exento() As String
        Get
            Return _exento
        End Get
        Set(ByVal Value As String)
            _exento = Value
        End Set
    End Property

    Public Property codven() As String
        Get
            Return _codven
        End Get
        Set(ByVal Value As String)
            _codven = Value
        End Set
    End Property


    Public Property pattra() As String
        Get
            Return _pattra
        End Get
        Set(ByVal Value As String)
            _pattra = Value
        End Set
    End Property

    Public Property ruttra() As String
        Get
            Return _ruttra
        End Get
        Set(ByVal Value As String)
            _ruttra = Value
        End Set
    End Property

    Public Property digtra() As String
        Get
            Return _digtra
        End Get
        Set(ByVal Value As String)
            _digtra = Value
        End Set
    End Property

    Public Property nomtra() As String
        Get
            Return _nomtra
        End Get
        Set(ByVal Value As String)
            _nomtra = Value
        End Set
    End Property

    Public Property dirdes() As String
        Get
            Return _dirdes
        End Get
        Set(ByVal Value As String)
            _dirdes = Value
        End Set
    End Property

    Public Property regdes() As String
        Get
            Return _regdes
        End Get
        Set(ByVal Value As String)
            _regdes = Value
        End Set
    End Property

    Public Property ciudes() As String
        Get
            Return _ciudes
        End Get
        Set(ByVal Value As String)
            _ciudes = Value
        End Set
    End Property

    Public Property comdes() As String
        Get
            Return _comdes
        End Get
        Set(ByVal Value As String)
            _comdes = Value
        End Set
    End Property

    Public Property estado() As String
        Get
            Return _estado
        End Get
        Set(ByVal Value As String)
            _estado = Value
        End Set
    End Property

    Public Property motivo() As String
        Get
            Return _motivo
        End Get
        Set(ByVal Value As String)
            _motivo = Value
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

    Public Property fecref1() As String
        Get
            Return _fecref1
        End Get
        Set(ByVal Value As String)
            _fecref1 = Value
        End Set
    End Property

    Public Property fecref2() As String
        Get
            Return _fecref2
        End Get
        Set(ByVal Value As String)
            _fecref2 = Value
        End Set
    End Property

    Public Property fecref3() As String
        Get
            Return _fecref3
        End Get
        Set(ByVal Value As String)
            _fecref3 = Value
        End Set
    End Property

    Public Property fecref4() As String
        Get
            Return _fecref4
        End Get
        Set(ByVal Value As String)
            _fecref4 = Value
        End Set
    End Property

    Public Property fecref5() As String
        Get
            Return _fecref5
        End Get
        Set(ByVal Value As String)
            _fecref5 = Value
        End Set
    End Property

    Public Property region() As String
        Get
            Return _region
        End Get
        Set(ByVal Value As String)
            _region = Value
        End Set
    End Property

    Public Property ciudad() As String
        Get
            Return _ciudad
        End Get
        Set(ByVal Value As String)
            _ciudad = Value
        End Set
    End Property

    Public Property comuna() As String
        Get
            Return _comuna
        End Get
        Set(ByVal Value As String)
            _comuna = Value
        End Set
    End Property

    Public Property digcte() As String
        Get
            Return _digcte
        End Get
        Set(ByVal Value As String)
            _digcte = Value
        End Set
    End Property

    Public Property nomcte() As String
        Get
            Return _nomcte
        End Get
        Set(ByVal Value As String)
            _nomcte = Value
        End Set
    End Property

    Public Property gircte() As String
        Get
            Return _gircte
        End Get
        Set(ByVal Value As String)
            _gircte = Value
        End Set
    End Property

    Public Property dirsuc() As String
        Get
            Return _dirsuc
        End Get
        Set(ByVal Value As String)
            _dirsuc = Value
        End Set
    End Property

    Public Property maniva() As String
        Get
            Return _maniva
        End Get
        Set(ByVal Value As String)
            _maniva = Value
        End Set
    End Property

    Public Property timestamp() As String
        Get
            Return _timestamp
        End Get
        Set(ByVal Value As String)
            _timestamp = Value
        End Set
    End Property

    Public Property url() As String
        Get
            Return _url
        End Get
        Set(ByVal Value As String)
            _url = Value
        End Set
    End Property


    Public Property totimpadi() As String
        Get
            Return _totimpadi
        End Get
        Set(ByVal Value As String)
            _totimpadi = Value
        End Set
    End Property

    Public Property ivaret() As String
        Get
            Return _ivaret
        End Get
        Set(ByVal Value As String)
            _ivaret = Value
        End Set
    End Property

    Public Property tipret() As String
        Get
            Return _tipret
        End Get
        Set(ByVal Value As String)
            _tipret = Value
        End Set
    End Property

    Public Property seguro() As String
        Get
            Return _seguro
        End Get
        Set(ByVal Value As String)
            _seguro = Value
        End Set
    End Property

    Public Property caja() As String
        Get
            Return _caja
        End Get
        Set(ByVal Value As String)
            _caja = Value
        End Set
    End Property

    Public Property cajero() As String
        Get
            Return _cajero
        End Get
        Set(ByVal Value As String)
            _cajero = Value
        End Set
    End Property

    Public Property poriva() As String
        Get
            Return _poriva
        End Get
        Set(ByVal Value As String)
            _poriva = Value
        End Set
    End Property

    Public Property pordescuento() As String
        Get
            Return _pordescuento
        End Get
        Set(ByVal Value As String)
            _pordescuento = Value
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

    Public Property utm() As String
        Get
            Return _utm
        End Get
        Set(ByVal Value As String)
            _utm = Value
        End Set
    End Property

    ''' <summary>
    ''' CStr converts the Object field to text on the way out. If the field is still Nothing, CStr
    ''' returns an empty string, so callers never receive Nothing from this property.
    ''' </summary>
    Public Property IndicadorServicio As String
        Get
            Return CStr(_IndicadorServicio)
        End Get
        Set(ByVal value As String)
            _IndicadorServicio = value
        End Set
    End Property
    Public Property FormaPagoExportacion As String
        Get
            Return _FormaPagoExportacion
        End Get
        Set(ByVal value As String)
            _FormaPagoExportacion = value
        End Set
    End Property
    Public Property IdentificadorExportacion As String
        Get
            Return _IdentificadorExportacion
        End Get
        Set(ByVal value As String)
            _IdentificadorExportacion = value
        End Set
    End Property
    Public Property redondeo As String
        Get
            Return _redondeo
        End Get
        Set(ByVal value As String)
            _redondeo = value
        End Set
    End Property


    Public Property StringCajero() As String
        Get
            Return _stringCajero
        End Get
        Set(ByVal Value As String)
            _stringCajero = Value
        End Set
    End Property
    Public Property StringFormaPago() As String
        Get
            Return _stringFormaPago
        End Get
        Set(ByVal Value As String)
            _stringFormaPago = Value
        End Set
    End Property


    Public Property saldodocumento() As String
        Get
            Return _saldodocumento
        End Get
        Set(ByVal value As String)
            _saldodocumento = value
        End Set
    End Property

    Public Property nuevosaldodocumento() As Integer
        Get
            Return _nuevosaldodocumento
        End Get
        Set(ByVal value As Integer)
            _nuevosaldodocumento = value
        End Set
    End Property

    Public Property saldodoc() As String
        Get
            Return _saldodoc
        End Get
        Set(ByVal value As String)
            _saldodoc = value
        End Set
    End Property


    Public Property facturaanticipada() As String
        Get
            Return _facturaanticipada
        End Get
        Set(ByVal value As String)
            _facturaanticipada = value
        End Set
    End Property

    Public Property esCompra() As Integer
        Get
            Return _esCompra
        End Get
        Set(ByVal value As Integer)
            _esCompra = value
        End Set
    End Property

    Public Property avaluoFiscal() As String
        Get
            Return _avaluoFiscal
        End Get
        Set(ByVal value As String)
            _avaluoFiscal = value
        End Set
    End Property

#End Region
    ''' <summary>
    ''' Fields that New does not set stay Nothing. Grabar calls Trim or Replace on the tipref1 to 5,
    ''' docref1 to 5, amount, plapag, exento, ruttra, monpar, utm and poriva fields, so those must
    ''' be given values (or loaded by Leer) before saving. utm = 0 stores the text "0".
    ''' </summary>
    Public Sub New(strCon As String)
        _bd = New BD(strCon)
        origen = ""
        tipopago = 0
        saltarstock = 0
        utm = 0
    End Sub

    ''' <summary>
    ''' Runs sp_VenUltimo_Docto for codigodoc, grudoc, _codloc and _caja, and copies the numinv
    ''' column of the first row into _numinv. The statement is built before the empty-key check, so
    ''' _codloc and _caja must already be numeric text; CInt throws on "" or letters. It returns
    ''' True whenever a row comes back. If that row's numinv is NULL, _numinv keeps its old value.
    ''' </summary>
    Public Function UltimoDocto() As Boolean
        Dim myBool As Boolean = False
        Dim SQL As String
        SQL = "exec sp_VenUltimo_Docto "
        SQL = SQL & codigodoc
        SQL = SQL & ", " & _grudoc
        SQL = SQL & ", " & CInt(_codloc)
        SQL = SQL & ", " & CInt(_caja)

        ' Both keys must be non-empty. Otherwise no query runs and the method returns False with
        ' _numinv unchanged.
        If codigodoc <> "" And _grudoc <> "" Then
            ' Abre data reader
            Dim MyDataReader As SqlClient.SqlDataReader
            MyDataReader = _bd.obtenerDatos(SQL, 180)
            If MyDataReader.Read Then
                'En esta versión, lee los siguientes valores
                If Not IsDBNull(MyDataReader("numinv")) Then
                    _numinv = MyDataReader("numinv")
                End If

                myBool = True
            Else
                myBool = False
            End If
            MyDataReader.Close()
            _bd.CerrarBD()
        End If
        Return myBool
    End Function

    ''' <summary>
    ''' Follows the same pattern as UltimoDocto but passes codigosuc instead of location and
    ''' register. No CInt conversion runs here, so only codigodoc and grudoc have to be set. A row
    ''' with a NULL numinv still returns True.
    ''' </summary>
    Public Function UltimoDocto_suc() As Boolean
        Dim myBool As Boolean = False
        Dim SQL As String
        SQL = "exec sp_VenUltimo_Docto_Local "
        SQL = SQL & codigodoc
        SQL = SQL & ", " & _grudoc
        SQL = SQL & ", " & codigosuc

        If codigodoc <> "" And _grudoc <> "" Then
            ' Abre data reader
            Dim MyDataReader As SqlClient.SqlDataReader
            MyDataReader = _bd.obtenerDatos(SQL, 180)
            If MyDataReader.Read Then
                'En esta versión, lee los siguientes valores
                If Not IsDBNull(MyDataReader("numinv")) Then
                    _numinv = MyDataReader("numinv")
                End If

                myBool = True
            Else
                myBool = False
            End If
            MyDataReader.Close()
            _bd.CerrarBD()
        End If
        Return myBool
    End Function

    ''' <summary>
    ''' Sets the printed mark to "S" through a parameterized call to sp_venMarca_Impreso, then runs
    ''' AnularGuia. Empty codigodoc, grudoc or numinv return False before any call. Non-empty but
    ''' non-numeric text makes CInt or CLng throw. The result of EjecutarProcedimiento is not
    ''' inspected, so reaching the assignment returns True.
    ''' </summary>
    Public Function MarcaImpreso() As Boolean
        Dim _par As List(Of SqlParameter)

        If codigodoc = "" Or _grudoc = "" Or _numinv = "" Then Return False

        _par = New List(Of SqlParameter)
        _par.Add(New SqlParameter("@enc_coddoc", CInt(codigodoc)))
        _par.Add(New SqlParameter("@enc_grudoc", CInt(_grudoc)))
        _par.Add(New SqlParameter("@enc_numinv", CLng(_numinv)))
        _par.Add(New SqlParameter("@enc_marca", "S"))


        _bd.EjecutarProcedimiento("sp_venMarca_Impreso", _par)

        MarcaImpreso = True

        ' AnularGuia identifies the document by _coddoc, not codigodoc, and shows its message
        ' before CerrarBD runs.
        AnularGuia()
        _bd.CerrarBD()
    End Function
    ''' <summary>
    ''' Reads the date range straight from the pickers on FrmCentralizacion, so that form's pickers
    ''' must hold the wanted range when this runs. ToShortDateString renders each date in the
    ''' current culture's short pattern inside quotes. The EjecutarSQL result is discarded and True
    ''' is returned.
    ''' </summary>
    Public Function MarcaCentralizacion() As Boolean
        Dim SQL As String
        SQL = "exec sp_VenMarca_Centralizacion "
        SQL = SQL & "'" & FrmCentralizacion.DTInicial.Value.ToShortDateString
        SQL = SQL & "', '" & FrmCentralizacion.DTFinal.Value.ToShortDateString & "'"
        _bd.EjecutarSQL(SQL, False, True)

        MarcaCentralizacion = True
    End Function

    ''' <summary>
    ''' Mirrors MarcaCentralizacion for sp_VenDesMarca_Centralizacion, taking its range from
    ''' FrmDescentralizacion's pickers. The same culture-dependent short date format applies.
    ''' </summary>
    Public Function MarcaDesCentralizacion() As Boolean
        Dim SQL As String
        SQL = "exec sp_VenDesMarca_Centralizacion "
        SQL = SQL & "'" & FrmDescentralizacion.DTInicial.Value.ToShortDateString & "'"
        SQL = SQL & ",'" & FrmDescentralizacion.DTFinal.Value.ToShortDateString & "'"
        _bd.EjecutarSQL(SQL, False, True)

        MarcaDesCentralizacion = True
    End Function

    ''' <summary>
    ''' Makes the same parameterized call as MarcaImpreso with the mark "N". Unlike MarcaImpreso, it
    ''' runs neither AnularGuia nor CerrarBD afterwards.
    ''' </summary>
    Public Function DesMarcaImpreso() As Boolean
        Dim _par As List(Of SqlParameter)

        If codigodoc = "" Or _grudoc = "" Or _numinv = "" Then Return False

        _par = New List(Of SqlParameter)
        _par.Add(New SqlParameter("@enc_coddoc", CInt(codigodoc)))
        _par.Add(New SqlParameter("@enc_grudoc", CInt(_grudoc)))
        _par.Add(New SqlParameter("@enc_numinv", CLng(_numinv)))
        _par.Add(New SqlParameter("@enc_marca", "N"))

        _bd.EjecutarProcedimiento("sp_venMarca_Impreso", _par)

        DesMarcaImpreso = True

    End Function

    ''' <summary>
    ''' Keys on grudoc, codsii and numinv rather than codigodoc. Each key is prefixed with "0", so
    ''' an empty field becomes 0 and "25" becomes 025, which SQL Server still reads as 25. The first
    ''' row's fecdoc replaces _fecdoc only when that column is not NULL.
    ''' </summary>
    Public Function FechaDocto() As Boolean
        Dim myBool As Boolean
        Dim SQL As String

        SQL = "exec sp_VenDocumento_SII "
        SQL = SQL & "0" & _grudoc
        SQL = SQL & ", 0" & _codsii
        SQL = SQL & ", 0" & _numinv
        Dim MyDataReader As SqlClient.SqlDataReader
        MyDataReader = _bd.obtenerDatos(SQL, 180)
        If MyDataReader.Read Then
            If Not IsDBNull(MyDataReader("fecdoc")) Then
                _fecdoc = MyDataReader("fecdoc")
            End If
            myBool = True
        Else
            myBool = False
        End If
        MyDataReader.Close()
        FechaDocto = myBool
    End Function

    ''' <summary>
    ''' Reads fecha_ingreso from the cotNotaPedido row with the fixed coddoc 2 and numdoc NP into
    ''' _fecdoc. NP is 0-prefixed, so an empty NP queries numdoc 0. Only the first returned row is
    ''' used.
    ''' </summary>
    Public Function FechaNP(NP As String) As Boolean
        Dim myBool As Boolean
        Dim SQL As String

        SQL = "select fecha_ingreso from cotNotaPedido"
        SQL = SQL & " WHERE coddoc = 2"
        SQL = SQL & " AND numdoc = 0" & NP
        Dim MyDataReader As SqlClient.SqlDataReader
        MyDataReader = _bd.obtenerDatos(SQL, 180)
        If MyDataReader.Read Then
            If Not IsDBNull(MyDataReader("fecha_ingreso")) Then
                _fecdoc = MyDataReader("fecha_ingreso")
            End If
            myBool = True
        Else
            myBool = False
        End If
        MyDataReader.Close()
        FechaNP = myBool
    End Function


    ''' <summary>
    ''' Loads the full header from sp_VenEncabezado_Sel for codigodoc, grudoc and numinv. With an
    ''' empty _numinv nothing runs and it returns False without touching _isondatabase. NULL columns
    ''' leave most fields as they were. numinvfin, codsii, seguro, caja, cajero, pordescuento,
    ''' poriva, tip_con, doc_con, desdeguia and the two export codes get 0, and coddoc, the audit
    ''' fields, origen, utm and identificadorexportacion get "". A found row sets _isondatabase
    ''' True.
    ''' </summary>
    Public Function Leer() As Boolean

        Leer = False

        Dim SQL As String

        SQL = "exec sp_VenEncabezado_Sel "
        SQL = SQL & codigodoc
        SQL = SQL & ", " & _grudoc
        SQL = SQL & ", " & _numinv
        ' desdeguia is set to "0" before the query, so it holds a value even when no row is found
        ' or _numinv is empty.
        desdeguia = 0

        If _numinv <> "" Then
            ' Abre data reader
            Dim dataReader As SqlDataReader = _bd.obtenerDatos(SQL, 180)

            ' A Nothing reader is treated like a missing document: _isondatabase is cleared and
            ' False is returned before any field changes.
            If IsNothing(dataReader) Then
                _isondatabase = False
                Return False
            End If
            If dataReader.Read Then

                If Not IsDBNull(dataReader("numinvfin")) Then
                    Me._numinvfin = dataReader("numinvfin")
                Else
                    ' The Integer 0 assigned to a String field is stored as the text "0".
                    ' Grabar_Registro_Boletas later sends that value as 00.
                    Me._numinvfin = 0
                End If


                If Not IsDBNull(dataReader("coddoc")) Then
                    Me._coddoc = dataReader("coddoc")
                Else
                    Me._coddoc = ""
                End If

                If Not IsDBNull(dataReader("codsii")) Then
                    Me._codsii = dataReader("codsii")
                Else
                    Me._codsii = 0
                End If
                If Not IsDBNull(dataReader("fecdoc")) Then
                    Me._fecdoc = dataReader("fecdoc")
                End If
                If Not IsDBNull(dataReader("rutcte")) Then
                    Me._rutcte = dataReader("rutcte")
                End If
                If Not IsDBNull(dataReader("tipref1")) Then
                    Me._tipref1 = dataReader("tipref1")
                End If
                If Not IsDBNull(dataReader("docref1")) Then
                    Me._docref1 = dataReader("docref1")
                End If
                If Not IsDBNull(dataReader("tipref2")) Then
                    Me._tipref2 = dataReader("tipref2")
                End If
                If Not IsDBNull(dataReader("docref2")) Then
                    Me._docref2 = dataReader("docref2")
                End If
                If Not IsDBNull(dataReader("tipref3")) Then
                    Me._tipref3 = dataReader("tipref3")
                End If
                If Not IsDBNull(dataReader("docref3")) Then
                    Me._docref3 = dataReader("docref3")
                End If
                If Not IsDBNull(dataReader("tipref4")) Then
                    Me._tipref4 = dataReader("tipref4")
                End If
                If Not IsDBNull(dataReader("docref4")) Then
                    Me._docref4 = dataReader("docref4")
                End If
                If Not IsDBNull(dataReader("tipref5")) Then
                    Me._tipref5 = dataReader("tipref5")
                End If
                If Not IsDBNull(dataReader("docref5")) Then
                    Me._docref5 = dataReader("docref5")
                End If
                If Not IsDBNull(dataReader("fecven")) Then
                    Me._fecven = dataReader("fecven")
                End If
                If Not IsDBNull(dataReader("codmon")) Then
                    Me._codmon = dataReader("codmon")
                End If

                If Not IsDBNull(dataReader("codcen")) Then
                    Me._codcen = dataReader("codcen")
                End If

                If Not IsDBNull(dataReader("boddes")) Then
                    Me._boddes = dataReader("boddes")
                End If

                If Not IsDBNull(dataReader("monpar")) Then
                    Me._monpar = dataReader("monpar")
                End If
                If Not IsDBNull(dataReader("codbod")) Then
                    Me._codbod = dataReader("codbod")
                End If
                If Not IsDBNull(dataReader("glosa")) Then
                    Me._glosa = dataReader("glosa")
                End If

                If Not IsDBNull(dataReader("subtotal")) Then
                    Me._subtotal = dataReader("subtotal")
                End If
                If Not IsDBNull(dataReader("descuentos")) Then
                    Me._descuentos = dataReader("descuentos")
                End If
                If Not IsDBNull(dataReader("recargos")) Then
                    Me._recargos = dataReader("recargos")
                End If
                If Not IsDBNull(dataReader("neto")) Then
                    Me._neto = dataReader("neto")
                End If
                If Not IsDBNull(dataReader("iva")) Then
                    Me._iva = dataReader("iva")
                End If
                If Not IsDBNull(dataReader("total")) Then
                    Me._total = dataReader("total")
                End If
                If Not IsDBNull(dataReader("subtotaladi")) Then
                    Me._subtotaladi = dataReader("subtotaladi")
                End If
                If Not IsDBNull(dataReader("descuentosadi")) Then
                    Me._descuentosadi = dataReader("descuentosadi")
                End If
                If Not IsDBNull(dataReader("recargosadi")) Then
                    Me._recargosadi = dataReader("recargosadi")
                End If
                If Not IsDBNull(dataReader("netoadi")) Then
                    Me._netoadi = dataReader("netoadi")
                End If
                If Not IsDBNull(dataReader("ivaadi")) Then
                    Me._ivaadi = dataReader("ivaadi")
                End If
                If Not IsDBNull(dataReader("totaladi")) Then
                    Me._totaladi = dataReader("totaladi")
                End If
                If Not IsDBNull(dataReader("codpag")) Then
                    Me._codpag = dataReader("codpag")
                End If
                If Not IsDBNull(dataReader("plapag")) Then
                    Me._plapag = dataReader("plapag")
                End If
                If Not IsDBNull(dataReader("coment")) Then
                    Me._coment = dataReader("coment")
                End If

                If Not IsDBNull(dataReader("codpag")) Then
                    Me._codpag = dataReader("codpag")
                End If

                If Not IsDBNull(dataReader("codlis")) Then
                    Me._codlis = dataReader("codlis")
                End If
                If Not IsDBNull(dataReader("codloc")) Then
                    Me._codloc = dataReader("codloc")
                End If
                If Not IsDBNull(dataReader("estado")) Then
                    Me._estado = dataReader("estado")
                End If
                If Not IsDBNull(dataReader("codcon")) Then
                    Me._codcon = dataReader("codcon")
                End If
                If Not IsDBNull(dataReader("codsuc")) Then
                    Me._codsuc = dataReader("codsuc")
                End If
                If Not IsDBNull(dataReader("exento")) Then
                    Me._exento = dataReader("exento")
                End If
                If Not IsDBNull(dataReader("codven")) Then
                    Me._codven = dataReader("codven")
                End If

                If Not IsDBNull(dataReader("monpar")) Then
                    Me._monpar = dataReader("monpar")
                End If
                If Not IsDBNull(dataReader("pattra")) Then
                    Me._pattra = dataReader("pattra")
                End If
                If Not IsDBNull(dataReader("ruttra")) Then
                    Me._ruttra = dataReader("ruttra")
                End If
                If Not IsDBNull(dataReader("digtra")) Then
                    Me._digtra = dataReader("digtra")
                End If
                If Not IsDBNull(dataReader("nomtra")) Then
                    Me._nomtra = dataReader("nomtra")
                End If
                If Not IsDBNull(dataReader("dirdes")) Then
                    Me._dirdes = dataReader("dirdes")
                End If
                If Not IsDBNull(dataReader("regdes")) Then
                    Me._regdes = dataReader("regdes")
                End If
                If Not IsDBNull(dataReader("ciudes")) Then
                    Me._ciudes = dataReader("ciudes")
                End If
                If Not IsDBNull(dataReader("comdes")) Then
                    Me._comdes = dataReader("comdes")
                End If


                If Not IsDBNull(dataReader("motivo")) Then
                    Me._motivo = dataReader("motivo")
                End If
                If Not IsDBNull(dataReader("codana")) Then
                    Me._codana = dataReader("codana")
                End If

                If Not IsDBNull(dataReader("flgimp")) Then
                    Me._flgimp = dataReader("flgimp")
                End If

                If Not IsDBNull(dataReader("fecref1")) Then
                    Me._fecref1 = dataReader("fecref1")
                End If

                If Not IsDBNull(dataReader("fecref2")) Then
                    Me._fecref2 = dataReader("fecref2")
                End If

                If Not IsDBNull(dataReader("fecref3")) Then
                    Me._fecref3 = dataReader("fecref3")
                End If

                If Not IsDBNull(dataReader("fecref4")) Then
                    Me._fecref4 = dataReader("fecref4")
                End If

                If Not IsDBNull(dataReader("fecref5")) Then
                    Me._fecref5 = dataReader("fecref5")
                End If
                If Not IsDBNull(dataReader("url")) Then
                    Me._url = dataReader("url")
                End If
                If Not IsDBNull(dataReader("totimpadi")) Then
                    Me._totimpadi = dataReader("totimpadi")
                End If
                If Not IsDBNull(dataReader("tipret")) Then
                    Me._tipret = dataReader("tipret")
                End If
                If Not IsDBNull(dataReader("ivaret")) Then
                    Me._ivaret = dataReader("ivaret")
                End If
                If Not IsDBNull(dataReader("seguro")) Then
                    Me._seguro = dataReader("seguro")
                Else
                    Me._seguro = 0
                End If
                If Not IsDBNull(dataReader("caja")) Then
                    Me._caja = dataReader("caja")
                Else
                    Me._caja = 0
                End If
                If Not IsDBNull(dataReader("cajero")) Then
                    Me._cajero = dataReader("cajero")
                Else
                    Me._cajero = 0
                End If
                If Not IsDBNull(dataReader("pordescuento")) Then
                    Me._pordescuento = dataReader("pordescuento")
                Else
                    Me._pordescuento = 0
                End If
                If Not IsDBNull(dataReader("poriva")) Then
                    Me._poriva = dataReader("poriva")
                Else
                    Me._poriva = 0
                End If
                If Not IsDBNull(dataReader("loging")) Then
                    Me._loging = dataReader("loging")
                Else
                    Me._loging = ""
                End If
                If Not IsDBNull(dataReader("fecing")) Then
                    Me._fecing = dataReader("fecing")
                Else
                    Me._fecing = ""
                End If
                If Not IsDBNull(dataReader("logmod")) Then
                    Me._logmod = dataReader("logmod")
                Else
                    Me._logmod = ""
                End If
                If Not IsDBNull(dataReader("fecmod")) Then
                    Me._fecmod = dataReader("fecmod")
                Else
                    Me._fecmod = ""
                End If
                If Not IsDBNull(dataReader("origen")) Then
                    Me._origen = dataReader("origen")
                Else
                    Me._origen = ""
                End If
                If Not IsDBNull(dataReader("utm")) Then
                    Me._utm = dataReader("utm")
                Else
                    Me._utm = ""
                End If
                If Not IsDBNull(dataReader("tip_con")) Then
                    Me._tip_con = dataReader("tip_con")
                Else
                    Me._tip_con = 0
                End If
                If Not IsDBNull(dataReader("doc_con")) Then
                    Me._doc_con = dataReader("doc_con")
                Else
                    Me._doc_con = 0
                End If
                If Not IsDBNull(dataReader("desdeguia")) Then
                    Me._desdeguia = dataReader("desdeguia")
                Else
                    Me._desdeguia = 0
                End If

                If Not IsDBNull(dataReader("indicadorServicio")) Then
                    Me._IndicadorServicio = dataReader("indicadorServicio")
                Else
                    Me._IndicadorServicio = 0
                End If

                If Not IsDBNull(dataReader("formapagoexportacion")) Then
                    Me._FormaPagoExportacion = dataReader("formapagoexportacion")
                Else
                    Me._FormaPagoExportacion = 0
                End If
                If Not IsDBNull(dataReader("identificadorexportacion")) Then
                    Me._IdentificadorExportacion = dataReader("identificadorexportacion")
                Else
                    Me._IdentificadorExportacion = ""
                End If

                ' numero artículo 
                Me.CodItem = CInt(DataRecordExtensions.TryGetValueToString(dataReader, "coditem", "0"))

                'facturaAnticipada 
                If Not IsDBNull(dataReader("facturaAnticipada")) Then
                    ' CInt requires the column to hold a numeric value. A NULL column leaves the
                    ' previous _facturaanticipada in place.
                    Me._facturaanticipada = CInt(dataReader("facturaAnticipada"))
                End If

                If Not IsDBNull(dataReader("saldo")) Then
                    Me._saldodoc = CStr(dataReader("saldo"))
                End If

                If Not IsDBNull(dataReader("tipcom")) Then
                    _tipcom = CStr(dataReader("tipcom"))
                End If

                If Not IsDBNull(dataReader("numcom")) Then
                    _numcom = CStr(dataReader("numcom"))
                End If
                If Not IsDBNull(dataReader("avaluofiscal")) Then
                    _avaluoFiscal = CStr(dataReader("avaluofiscal"))
                End If
                Me._isondatabase = True
                'Retorna Valor
                Leer = True
            Else
                _isondatabase = False
                Leer = False
            End If

            ' The reader is closed before CerrarBD, and both run only on the path where a query
            ' was actually issued.
            dataReader.Close()
            _bd.CerrarBD()

        End If
    End Function

    ''' <summary>
    ''' Checks whether a venEncabezado row exists for grudoc, codigodoc and numinv, all appended
    ''' unquoted. Existe only ever clears _isondatabase, when the reader is Nothing. A found row
    ''' returns True but leaves the flag as it was, so Leer is still needed before Borrar. CerrarBD
    ''' runs even when _numinv is empty and no query was made.
    ''' </summary>
    Public Function Existe() As Boolean
        Existe = False

        Dim lector As SqlDataReader

        'Construye SQL
        Dim sql As String = "SELECT numinv FROM venEncabezado "
        sql += " WHERE grudoc = " & _grudoc
        sql += " AND coddoc=" & codigodoc
        sql += " AND numinv=" & _numinv

        If _numinv <> "" Then
            'Abre Conexión
            lector = _bd.obtenerDatos(sql, 180)
            If IsNothing(lector) Then
                _isondatabase = False
                Return False
            End If

            'Lee 1 Registro si hay 
            If lector.Read Then
                Existe = True
            End If
            'Termina lectura
            lector.Close()
        End If

        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Looks up the timestamp column for a grudoc 10 row by codigodoc, codsii and numinv; grudoc is
    ''' fixed here rather than taken from _grudoc. A found row with a NULL timestamp still returns
    ''' True but leaves _timestamp unchanged.
    ''' </summary>
    Public Function LeerTimeStamp() As Boolean
        LeerTimeStamp = False
        Dim sql As String = "   SELECT timestamp FROM dbo.venEncabezado WHERE grudoc=10 AND coddoc=" & codigodoc
        sql += " AND codsii= " & _codsii
        sql += " AND numinv= " & _numinv
        Dim lector As SqlDataReader

        'Si hay un Valor Guardado
        If _numinv <> "" Then

            'Abre Conexión
            lector = _bd.obtenerDatos(sql, 180)

            'Lee 1 Registro si hay
            If lector.Read Then
                'SI ENCONTRO UN REGISTRO
                If Not IsDBNull(lector("timestamp")) Then
                    Me._timestamp = lector("timestamp")
                End If

                LeerTimeStamp = True
            End If

            'Termina lectura
            lector.Close()
        End If

        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Doubles each single quote so the value can sit between quotes in a T-SQL literal, turning
    ''' "it's" into "it''s". It maps Nothing to "", which lets callers pass fields that were never
    ''' set.
    ''' </summary>
    Private Shared Function TextoSQL(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.Replace("'", "''")
    End Function

    ''' <summary>
    ''' Treats a comma as the decimal separator and parses with the invariant culture, so "12,5" and
    ''' "12.5" both give 12.5. Text with both separators, such as "1.234,5", becomes "1.234.5" and
    ''' throws FormatException. Nothing throws because Replace is called on it, which is why callers
    ''' test IsNumeric first.
    ''' </summary>
    Private Shared Function DecimalTexto(ByVal valor As String) As Decimal
        Return Convert.ToDecimal(valor.Replace(",", "."), CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Saves the header by concatenating positional arguments into an exec of one of three
    ''' procedures chosen by Operatoria. The order of the appends below must match that procedure's
    ''' parameter list exactly; adding or removing one shifts every later argument. It returns the
    ''' EjecutarSQL result, which also becomes _isondatabase. nuevo decides whether the caller's
    ''' mostrarmsg is passed on and whether pkregistro is captured.
    ''' </summary>
    Public Function Grabar(Optional ByVal bodori As Integer = 0, Optional ByVal nuevo As Boolean = False, Optional mostrarmsg As Boolean = True) As Boolean

        pkregistro = False
        ' These fields are appended raw or behind a 0 prefix. Replacing non-numeric text here
        ' keeps the generated statement valid: an empty cajero becomes "0" and goes out as 00, and
        ' an empty redondeo becomes "0" instead of leaving a bare comma.
        If Not IsNumeric(_redondeo) Then _redondeo = CStr(0)
        If Not IsNumeric(_caja) Then Me._caja = 0
        If Not IsNumeric(_cajero) Then Me._cajero = 0
        If Not IsNumeric(_pordescuento) Then Me._pordescuento = 0

        If Not IsNumeric(_ivaret) Then _ivaret = "0"

        Dim SQL As String
        Dim infoRegional = CultureInfo.CurrentCulture
        Dim var As String
        ' "=" selects the _N procedure and "+" the _A procedure. Any other value, including
        ' Nothing or "-", selects the _R procedure.
        Select Case (_Operatoria)
            Case "="
                SQL = "exec sp_VenGrabar_Encabezado_N "
            Case "+"
                SQL = "exec sp_VenGrabar_Encabezado_A "
            Case Else
                SQL = "exec sp_VenGrabar_Encabezado_R "
        End Select
        SQL = SQL & _grudoc
        SQL = SQL & ", " & codigodoc
        SQL = SQL & ", " & _codsii
        SQL = SQL & ", " & _numinv
        ' This ", 0" prefix idiom is used throughout the method. An empty or Nothing field becomes
        ' 0, and "15" becomes 015, which SQL Server reads as 15. It only protects against empty
        ' values; text with letters still produces an invalid argument.
        SQL = SQL & ", 0" & _numleg

        ' Culture names containing "pa" after lower-casing, such as es-PA, get a day-month-year
        ' date with dashes. Other cultures get day/month/year with time down to milliseconds. In
        ' .NET custom formats "/" and ":" are replaced by the current culture's separators, so the
        ' second pattern may also come out with other separators.
        If infoRegional.Name.ToLower.Contains("pa") Then
            var = _fecdoc.ToString("dd-MM-yyyy")
        Else
            var = _fecdoc.ToString("dd/MM/yyyy HH:mm:ss.fff")
        End If

        SQL = SQL & ", '" & var & "'"

        ' fecven is sent as quoted text exactly as stored, with its quotes doubled; no date
        ' formatting is applied to it.
        SQL = SQL & ", '" & TextoSQL(_fecven) & "'"
        SQL = SQL & ", " & _rutcte
        ' Reference types are trimmed and sent as 0-prefixed numbers, while document references
        ' are sent as quoted text. A docref value may therefore contain letters, but a tipref
        ' value must be numeric or empty.
        SQL = SQL & ", 0" & _tipref1.Trim
        SQL = SQL & ", '" & TextoSQL(_docref1.Trim) & "'"
        SQL = SQL & ", 0" & _tipref2.ToString.Trim
        SQL = SQL & ", '" & TextoSQL(_docref2.Trim) & "'"
        SQL = SQL & ", 0" & _tipref3.Trim
        SQL = SQL & ", '" & TextoSQL(_docref3.Trim) & "'"
        SQL = SQL & ", 0" & _tipref4.Trim
        SQL = SQL & ", '" & TextoSQL(_docref4.Trim) & "'"
        SQL = SQL & ", 0" & _tipref5.Trim
        SQL = SQL & ", '" & TextoSQL(_docref5.Trim) & "'"
        ' CInt(...).ToString throws InvalidCastException on empty or non-numeric text. codmon,
        ' codbod, boddes, codcen, codpag, codlis, codloc, codcon, codsuc, codven and codana must
        ' all hold numbers before saving. A code of "3" is sent as 03.
        SQL = SQL & ", 0" & CInt(_codmon).ToString.Trim
        ' A comma decimal is turned into a period before the 0 prefix is added, so a monpar of
        ' "1,25" is sent as 01.25.
        SQL = SQL & ", 0" & _monpar.Replace(",", ".").Trim
        SQL = SQL & ", 0" & CInt(_codbod).ToString
        SQL = SQL & ", 0" & CInt(_boddes).ToString
        SQL = SQL & ", 0" & CInt(_codcen).ToString
        SQL = SQL & ", '" & TextoSQL(_flgimp) & "'"
        SQL = SQL & ", '" & TextoSQL(_glosa) & "'"
        SQL = SQL & ", '" & TextoSQL(_gloser) & "'"
        SQL = SQL & ", 0" & _subtotal.Trim
        SQL = SQL & ", 0" & _descuentos.Trim
        SQL = SQL & ", 0" & _recargos.Trim
        SQL = SQL & ", 0" & _neto.Trim
        SQL = SQL & ", 0" & _iva.Trim
        SQL = SQL & ", 0" & _total.Trim
        SQL = SQL & ", 0" & CInt(_codpag).ToString
        SQL = SQL & ", 0" & _plapag.Trim
        SQL = SQL & ", 0" & CInt(_codlis).ToString
        SQL = SQL & ", 0" & CInt(_codloc).ToString
        SQL = SQL & ", 0" & CInt(_codcon).ToString
        SQL = SQL & ", 0" & CInt(_codsuc).ToString
        SQL = SQL & ", 0" & _exento.Trim
        SQL = SQL & ", 0" & CInt(_codven).ToString
        SQL = SQL & ", '" & TextoSQL(_pattra) & "'"
        SQL = SQL & ", 0" & _ruttra.Trim
        SQL = SQL & ", '" & TextoSQL(_digtra) & "'"
        SQL = SQL & ", '" & TextoSQL(_nomtra) & "'"
        SQL = SQL & ", '" & TextoSQL(_dirdes) & "'"
        SQL = SQL & ", '" & TextoSQL(_regdes) & "'"
        SQL = SQL & ", '" & TextoSQL(_ciudes) & "'"
        SQL = SQL & ", '" & TextoSQL(_comdes) & "'"
        SQL = SQL & ", '" & TextoSQL(_coment) & "'"
        SQL = SQL & ", 0" & _motivo
        SQL = SQL & ", 0" & CInt(_codana).ToString
        ' The creation pair and the modification pair both receive login_id and FechaSrv. Every
        ' save therefore passes the same user and time in both pairs.
        SQL = SQL & ", '" & login_id & "'"
        SQL = SQL & ", '" & FechaSrv & "'"
        SQL = SQL & ", '" & login_id & "'"
        SQL = SQL & ", '" & FechaSrv & "'"
        SQL = SQL & ", '" & TextoSQL(_fecref1) & "'"
        SQL = SQL & ", '" & TextoSQL(_fecref2) & "'"
        SQL = SQL & ", '" & TextoSQL(_fecref3) & "'"
        SQL = SQL & ", '" & TextoSQL(_fecref4) & "'"
        SQL = SQL & ", '" & TextoSQL(_fecref5) & "'"
        ' bodori defaults to 0, which the prefix sends as 00.
        SQL = SQL & ",0" & bodori.ToString
        ' VB compares the string _totimpadi with 0 numerically. A zero value gets the 0 prefix, so
        ' "0" is sent as 00. Any other value is sent with only its comma turned into a period, so
        ' "12,5" goes in as 12.5.
        If _totimpadi = 0 Then
            SQL = SQL & ", 0" & _totimpadi.ToString.Replace(",", ".")
        Else
            SQL = SQL & ", " & _totimpadi.ToString.Replace(",", ".")
        End If
        SQL = SQL & ", " & _saltarstock
        'Actualización de datos
        SQL = SQL & ", 0" & _tipret
        SQL = SQL & ", 0" & _ivaret.Replace(",", ".")
        SQL = SQL & ", 0" & _seguro
        SQL = SQL & ", 0" & _caja
        SQL = SQL & ", 0" & _cajero
        SQL = SQL & ", 0" & _pordescuento.ToString.Replace(",", ".")
        ' nuevo is sent as 01 for True and 00 for False.
        SQL = SQL & ", 0" & If(nuevo, 1, 0)
        ' This second copy of fecdoc uses VB's default Date-to-String conversion in the current
        ' culture, not the explicit pattern chosen above.
        SQL = SQL & ",'" & _fecdoc & "'"
        SQL = SQL & ", 0" & _origen
        SQL = SQL & ", 0" & _utm.ToString.Replace(",", ".")
        SQL = SQL & ", 0" & _poriva.ToString.Replace(",", ".")

        ' These Object fields are joined through late-bound concatenation. Nothing concatenates as
        ' "", so an unset field still sends the bare 0 prefix.
        SQL += ", 0" & _IndicadorServicio
        SQL += ", 0" & _FormaPagoExportacion
        SQL += ", '" & TextoSQL(CStr(_IdentificadorExportacion)) & "'"

        ' Depends on the normalization at the top of this method, because redondeo is sent with
        ' neither prefix nor quotes, just like the key fields and rutcte.
        SQL += ", " & _redondeo

        SQL = SQL + ",0" & _CodItem

        ' This is a string comparison, so only "46" itself matches; "046" or " 46" send the
        ' constant 0 instead.
        If _codsii = "46" Then
            SQL = SQL + ", " & _esCompra
        Else
            SQL = SQL + ",0"
        End If

        SQL += ",0"

        ' Ejecuta SQL
        If nuevo Then
            Grabar = _bd.EjecutarSQL(SQL, nuevo, mostrarmsg)
            pkregistro = _bd.pkregistro
        Else
            Grabar = _bd.EjecutarSQL(SQL, False, True)
        End If

        'Está en la base
        _isondatabase = Grabar

        _bd.CerrarBD()

    End Function

    ''' <summary>
    ''' Deletes only while _isondatabase is True, choosing _N, _A, _R or _T by Operatoria. Unlike
    ''' Grabar, "-" maps to _R and any other value to _T. It returns True once the delete has been
    ''' issued, without inspecting the EjecutarSQL result. _isondatabase is cleared afterwards in
    ''' every case.
    ''' </summary>
    Public Function Borrar() As Boolean

        Borrar = False

        If _isondatabase Then

            Dim SQL As String

            Select Case (_Operatoria)
                Case "="
                    SQL = "exec sp_VenBorrar_Documento_N "
                Case "+"
                    SQL = "exec sp_VenBorrar_Documento_A "
                Case "-"
                    SQL = "exec sp_VenBorrar_Documento_R "
                Case Else
                    SQL = "exec sp_VenBorrar_Documento_T "
            End Select

            SQL = SQL & _grudoc
            SQL = SQL & "," & codigodoc
            SQL = SQL & "," & _numinv
            ' The stock locations are 0-prefixed, so an unset codbod or boddes is sent as 0.
            SQL = SQL & ",0" & _codbod
            SQL = SQL & ",0" & _boddes

            _bd.EjecutarSQL(SQL, False, True)

            Borrar = True
        End If

        'No está en la base
        _isondatabase = False
    End Function
    ''' <summary>
    ''' Reads the subset of columns returned by sp_Vendocumento_signature_enc. This includes the
    ''' client fields digcte, nomcte, gircte, dirsuc and maniva, which Leer does not fill. NULL
    ''' columns leave their fields unchanged. _isondatabase follows whether a row was found, and an
    ''' empty _numinv skips the query and returns False.
    ''' </summary>
    Public Function LeerSignature() As Boolean
        LeerSignature = False
        Dim SQL As String

        SQL = "exec sp_Vendocumento_signature_enc "
        SQL = SQL & codigodoc
        SQL = SQL & ", " & _grudoc
        SQL = SQL & ", " & _numinv
        If _numinv <> "" Then

            ' Abre data reader
            Dim dataReader As SqlDataReader

            dataReader = _bd.obtenerDatos(SQL, 180)

            If dataReader.Read Then
                If Not IsDBNull(dataReader("codsii")) Then
                    Me._codsii = dataReader("codsii")
                End If

                If Not IsDBNull(dataReader("fecdoc")) Then
                    Me._fecdoc = dataReader("fecdoc")
                End If

                If Not IsDBNull(dataReader("codpag")) Then
                    Me._codpag = dataReader("codpag")
                End If

                If Not IsDBNull(dataReader("fecven")) Then
                    Me._fecven = dataReader("fecven")
                End If

                If Not IsDBNull(dataReader("rutcte")) Then
                    Me._rutcte = dataReader("rutcte")
                End If

                If Not IsDBNull(dataReader("digcte")) Then
                    Me._digcte = dataReader("digcte")
                End If

                If Not IsDBNull(dataReader("nomcte")) Then
                    Me._nomcte = dataReader("nomcte")
                End If

                If Not IsDBNull(dataReader("gircte")) Then
                    Me._gircte = dataReader("gircte")
                End If

                If Not IsDBNull(dataReader("dirsuc")) Then
                    Me._dirsuc = dataReader("dirsuc")
                End If

                If Not IsDBNull(dataReader("subtotal")) Then
                    Me._subtotal = dataReader("subtotal")
                End If

                If Not IsDBNull(dataReader("exento")) Then
                    Me._exento = dataReader("exento")
                End If

                If Not IsDBNull(dataReader("descuentos")) Then
                    Me._descuentos = dataReader("descuentos")
                End If

                If Not IsDBNull(dataReader("total")) Then
                    Me._total = dataReader("total")
                End If

                If Not IsDBNull(dataReader("iva")) Then
                    Me._iva = dataReader("iva")
                End If

                If Not IsDBNull(dataReader("coment")) Then
                    Me._coment = dataReader("coment")
                End If

                If Not IsDBNull(dataReader("tipref1")) Then
                    Me._tipref1 = dataReader("tipref1")
                End If

                If Not IsDBNull(dataReader("docref1")) Then
                    Me._docref1 = dataReader("docref1")
                End If

                If Not IsDBNull(dataReader("fecref1")) Then
                    Me._fecref1 = dataReader("fecref1")
                End If

                If Not IsDBNull(dataReader("tipref2")) Then
                    Me._tipref2 = dataReader("tipref2")
                End If

                If Not IsDBNull(dataReader("docref2")) Then
                    Me._docref2 = dataReader("docref2")
                End If

                If Not IsDBNull(dataReader("fecref2")) Then
                    Me._fecref2 = dataReader("fecref2")
                End If

                If Not IsDBNull(dataReader("tipref3")) Then
                    Me._tipref3 = dataReader("tipref3")
                End If

                If Not IsDBNull(dataReader("docref3")) Then
                    Me._docref3 = dataReader("docref3")
                End If

                If Not IsDBNull(dataReader("fecref3")) Then
                    Me._fecref3 = dataReader("fecref3")
                End If

                If Not IsDBNull(dataReader("motivo")) Then
                    Me._motivo = dataReader("motivo")
                End If

                If Not IsDBNull(dataReader("maniva")) Then
                    Me._maniva = dataReader("maniva")
                End If
                If Not IsDBNull(dataReader("neto")) Then
                    Me._neto = dataReader("neto")
                End If
                Me._isondatabase = True

                LeerSignature = True
            Else
                _isondatabase = False
            End If

            dataReader.Close()

        End If

    End Function

    ''' <summary>
    ''' Runs sp_VenExportacion_DoctosD and copies the output column of each returned row into
    ''' mensajes_exp. When cual equals 0 the range bounds are quoted; any other cual sends them
    ''' bare, so they must then be numeric. For example, cual "0" and inicial "A" give 'A', while
    ''' cual "1" and inicial "100" give 100.
    ''' </summary>
    Public Function Exportar_DocumentosD(ByVal hora As String, ByVal inicial As String, ByVal final As String, ByVal cual As String, Optional ByVal unidad_exportacion As String = "c") As Boolean
        Dim myBool As Boolean = False
        Dim SQL As String
        Dim MyDataReader As SqlClient.SqlDataReader
        Dim i As Integer = 0
        Dim arrayReader As New ArrayList

        SQL = "exec sp_VenExportacion_DoctosD "

        SQL = SQL & "'" & hora & "'"
        ' VB compares the string cual with 0 numerically, so both "0" and "00" quote the bounds. A
        ' non-numeric cual makes the comparison throw InvalidCastException.
        SQL = SQL & ", " & IIf(cual = 0, "'", "") & inicial & IIf(cual = 0, "'", "")
        SQL = SQL & ", " & IIf(cual = 0, "'", "") & final & IIf(cual = 0, "'", "")
        SQL = SQL & ", " & cual
        SQL = SQL & ",'" & unidad_exportacion & "'"
        SQL = SQL & ", '" & mi_Servidor & "'"

        MyDataReader = _bd.obtenerDatos(SQL, 180)

        If IsNothing(MyDataReader) Then
            Exportar_DocumentosD = False
            Exit Function
        End If

        ' myBool becomes True on the first row even if every output value is NULL. True therefore
        ' means rows came back, not that any messages were collected.
        While MyDataReader.Read
            If Not IsDBNull(MyDataReader("output")) Then
                arrayReader.Add(MyDataReader("output"))

            End If
            myBool = True
        End While
        ' With nothing collected, Count - 1 is -1, and VB's array syntax then creates an empty
        ' array rather than failing. Otherwise the array holds the collected outputs in row order.
        mensajes_exp = New String(arrayReader.Count - 1) {}
        arrayReader.CopyTo(mensajes_exp)
        MyDataReader.Close()
        Exportar_DocumentosD = myBool

    End Function

    ''' <summary>
    ''' Follows the same flow as Exportar_DocumentosD against sp_VenExportacion_DoctosE. Both
    ''' methods overwrite mensajes_exp, so read the messages from one call before making the other.
    ''' </summary>
    Public Function Exportar_DocumentosE(ByVal hora As String, ByVal inicial As String, ByVal final As String, ByVal cual As String, Optional ByVal unidad_exportacion As String = "c") As Boolean
        Dim myBool As Boolean = False
        Dim SQL As String
        Dim MyDataReader As SqlClient.SqlDataReader
        Dim i As Integer = 0
        Dim arrayReader As New ArrayList

        SQL = "exec sp_VenExportacion_DoctosE "

        SQL = SQL & "'" & hora & "'"
        SQL = SQL & ", " & IIf(cual = 0, "'", "") & inicial & IIf(cual = 0, "'", "")
        SQL = SQL & ", " & IIf(cual = 0, "'", "") & final & IIf(cual = 0, "'", "")
        SQL = SQL & ", " & cual
        SQL = SQL & ",'" & unidad_exportacion & "'"
        SQL = SQL & ", '" & mi_Servidor & "'"

        MyDataReader = _bd.obtenerDatos(SQL, 180)

        If IsNothing(MyDataReader) Then
            Exportar_DocumentosE = False
            Exit Function
        End If

        While MyDataReader.Read
            If Not IsDBNull(MyDataReader("output")) Then
                arrayReader.Add(MyDataReader("output"))
            End If
            myBool = True
        End While

        mensajes_exp = New String(arrayReader.Count - 1) {}
        arrayReader.CopyTo(mensajes_exp)

        MyDataReader.Close()
        Exportar_DocumentosE = myBool
    End Function


    ''' <summary>
    ''' Passes the file name, type, import unit and mi_Servidor to sp_VenImportacion_Doctos. It
    ''' collects the non-NULL output values into mensajes_exp as the export methods do. True means
    ''' at least one row came back.
    ''' </summary>
    Public Function Importar_Documentos(ByVal archivo As String, ByVal tipo As Integer, ByVal unidad_importacion As String) As Boolean

        Dim myBool As Boolean = False
        Dim SQL As String
        Dim MyDataReader As SqlClient.SqlDataReader
        Dim i As Integer = 0
        Dim arrayReader As New ArrayList

        SQL = "exec sp_VenImportacion_Doctos "
        SQL = SQL & "'" & archivo & "'"
        SQL = SQL & ", " & tipo
        SQL = SQL & ",'" & unidad_importacion & "'"
        SQL = SQL & ", '" & mi_Servidor & "'"

        MyDataReader = _bd.obtenerDatos(SQL, 180)

        While MyDataReader.Read
            If Not IsDBNull(MyDataReader("output")) Then
                arrayReader.Add(MyDataReader("output"))
            End If
            myBool = True
        End While

        mensajes_exp = New String(arrayReader.Count - 1) {}
        arrayReader.CopyTo(mensajes_exp)

        MyDataReader.Close()
        Importar_Documentos = myBool
    End Function

    ''' <summary>
    ''' With origen 1, stores the URL on the venencabezado row keyed by _coddoc, codsii, grudoc and
    ''' numinv, and sets flgimp to 'S'. Any other origen updates cyvencabezado for tipo_ingreso 1
    ''' keyed by codsii, numinv and rutcte. The url and origen parameters shadow the properties of
    ''' the same names inside this method.
    ''' </summary>
    Public Function GrabaURL(ByVal url As String, ByVal origen As Integer) As Boolean
        Dim SQL As String
        If origen = 1 Then
            SQL = "  UPDATE  venencabezado"
            SQL &= " SET 	url	= '" & url & "'"
            SQL &= " ,	flgimp= 'S'"
            SQL = SQL & " WHERE coddoc = " & _coddoc
            SQL = SQL & " AND  codsii = " & _codsii
            SQL = SQL & " AND   grudoc = " & _grudoc
            SQL = SQL & " AND   numinv = " & _numinv
            'Ejecuta sentencia
            If _bd.EjecutarSQL(SQL, False, True) Then
                GrabaURL = True
                ' sp_venAnularGuia is executed here through EjecutarSQL. AnularGuia below runs it
                ' again through obtenerDatos to read and report the guias it returns, and it runs
                ' whether or not the update succeeded.
                _bd.EjecutarSQL("Exec sp_venAnularGuia " & _coddoc & "," & _grudoc & "," & _numinv, False, True)
            Else
                GrabaURL = False
            End If
            _bd.CerrarBD()
            AnularGuia()
        Else
            SQL = "  UPDATE  cyvencabezado"
            SQL &= " SET 	url	= '" & url & "'"
            SQL = SQL & " WHERE tipo_ingreso=1  AND tipo_documento = " & _codsii
            SQL = SQL & " AND   num_documento = " & _numinv
            SQL = SQL & " AND   rut = " & _rutcte
            'Ejecuta sentencia
            If _bd.EjecutarSQL(SQL, False, True) Then
                GrabaURL = True
            Else
                GrabaURL = False
            End If
            _bd.CerrarBD()
        End If


    End Function

    ''' <summary>
    ''' Loads every row sp_venAnularGuia returns for _coddoc, grudoc and numinv into a DataTable. If
    ''' there is at least one row, Info_Msgbox is called once with the first column of each row in
    ''' parentheses. For rows 101 and 102 the text ends in "(101) (102) ". No rows means no message.
    ''' </summary>
    Public Sub AnularGuia()

        Dim dt As New DataTable
        ' _coddoc, grudoc and numinv are appended unquoted, so all three must hold numbers.
        dt.Load(_bd.obtenerDatos("Exec sp_venAnularGuia " & _coddoc & "," & _grudoc & "," & _numinv, 180))

        Dim mensaje As String = "Se anula(ron) la(s) siguiente(s) guia(s): "
        If dt.Rows.Count > 0 Then
            For Each row As DataRow In dt.Rows
                mensaje &= "(" & row(0).ToString & ") "
            Next
            Info_Msgbox(mensaje, "Importante")
        End If

    End Sub

    ''' <summary>
    ''' Finds the grudoc 10 row whose numinv to numinvfin range contains _numinv and copies its
    ''' fields, replacing _numinv with the start of that range. With a stored range of 100 to 150
    ''' and _numinv 120, _numinv becomes 100 and _numinvfin 150. _numinv is written unquoted on the
    ''' left of BETWEEN, so it must be numeric text. Only the first row read is used.
    ''' </summary>
    Public Function Buscar_Boletas() As Boolean
        Dim myBool As Boolean
        Dim SQL As String

        SQL = "select * from VenEncabezado where "
        SQL = SQL & _numinv
        SQL = SQL & " BETWEEN numinv and numinvfin "
        SQL = SQL & "and coddoc = "
        SQL = SQL & codigodoc
        SQL = SQL & " and grudoc= 10 "

        Dim MyDataReader As SqlClient.SqlDataReader
        MyDataReader = _bd.obtenerDatos(SQL, 180)
        If Not IsNothing(MyDataReader) Then
            If MyDataReader.Read Then
                If Not IsDBNull(MyDataReader("coddoc")) Then
                    _coddoc = MyDataReader("coddoc")
                End If

                If Not IsDBNull(MyDataReader("numinv")) Then
                    _numinv = MyDataReader("numinv")
                End If

                If Not IsDBNull(MyDataReader("numinvfin")) Then
                    _numinvfin = MyDataReader("numinvfin")
                End If

                If Not IsDBNull(MyDataReader("codloc")) Then
                    _codloc = MyDataReader("codloc")
                End If


                If Not IsDBNull(MyDataReader("codcen")) Then
                    _codcen = MyDataReader("codcen")
                End If


                If Not IsDBNull(MyDataReader("fecdoc")) Then
                    _fecdoc = MyDataReader("fecdoc")
                End If

                If Not IsDBNull(MyDataReader("exento")) Then
                    _exento = MyDataReader("exento")
                End If
                If Not IsDBNull(MyDataReader("neto")) Then
                    _neto = MyDataReader("neto")
                End If
                If Not IsDBNull(MyDataReader("iva")) Then
                    _iva = MyDataReader("iva")
                End If
                If Not IsDBNull(MyDataReader("total")) Then
                    _total = MyDataReader("total")
                End If
                Me.CodItem = CInt(DataRecordExtensions.TryGetValueToString(MyDataReader, "coditem", "0"))
                myBool = True
            Else
                myBool = False
            End If
        Else
            ' A Nothing reader returns False directly. The other paths reach the Close below.
            Return False
        End If


        MyDataReader.Close()
        Buscar_Boletas = myBool
    End Function

    ''' <summary>
    ''' Checks whether _numinvfin falls inside another grudoc 10 range of the same codigodoc,
    ''' excluding the row whose numinv equals the current numinv. With this range at 100 to 150 and
    ''' another stored range at 140 to 200, 150 lies in 140 to 200, so the method returns True and
    ''' overwrites numinv with 140, numinvfin with 200 and the other copied fields. Save your own
    ''' range before calling.
    ''' </summary>
    Public Function Buscar_BoletaAFinal() As Boolean
        Dim myBool As Boolean
        Dim SQL As String

        SQL = "select * from VenEncabezado where "
        SQL = SQL & _numinvfin
        SQL = SQL & " BETWEEN numinv and numinvfin "
        SQL = SQL & "and coddoc = "
        SQL = SQL & codigodoc
        SQL = SQL & " and grudoc= 10 "
        ' Uses the numinv property as it stands before the read; the read below may then replace
        ' it.
        SQL = SQL & " and numinv <> " & numinv

        Dim MyDataReader As SqlClient.SqlDataReader
        MyDataReader = _bd.obtenerDatos(SQL, 180)
        If Not IsNothing(MyDataReader) Then
            If MyDataReader.Read Then
                If Not IsDBNull(MyDataReader("coddoc")) Then
                    _coddoc = MyDataReader("coddoc")
                End If

                If Not IsDBNull(MyDataReader("numinv")) Then
                    _numinv = MyDataReader("numinv")
                End If

                If Not IsDBNull(MyDataReader("numinvfin")) Then
                    _numinvfin = MyDataReader("numinvfin")
                End If

                If Not IsDBNull(MyDataReader("codloc")) Then
                    _codloc = MyDataReader("codloc")
                End If


                If Not IsDBNull(MyDataReader("fecdoc")) Then
                    _fecdoc = MyDataReader("fecdoc")
                End If

                If Not IsDBNull(MyDataReader("exento")) Then
                    _exento = MyDataReader("exento")
                End If
                If Not IsDBNull(MyDataReader("neto")) Then
                    _neto = MyDataReader("neto")
                End If
                If Not IsDBNull(MyDataReader("iva")) Then
                    _iva = MyDataReader("iva")
                End If
                If Not IsDBNull(MyDataReader("total")) Then
                    _total = MyDataReader("total")
                End If
                Me.CodItem = CInt(DataRecordExtensions.TryGetValueToString(MyDataReader, "coditem", "0"))
                myBool = True
            Else
                myBool = False
            End If
        Else
            Return False
        End If


        MyDataReader.Close()
        Buscar_BoletaAFinal = myBool
    End Function
    ''' <summary>
    ''' Sends a shorter positional list than Grabar to sp_VenGrabar_Registro_Boletas. It has only
    ''' three references, the docref values go in as 0-prefixed numbers, codes are appended without
    ''' CInt, and fecdoc uses VB's default Date conversion. The order of the appends must match the
    ''' procedure's parameters. It returns the EjecutarSQL result and leaves _isondatabase alone.
    ''' </summary>
    Public Function Grabar_Registro_Boletas() As Boolean
        Dim SQL As String

        SQL = "exec sp_VenGrabar_Registro_Boletas "
        SQL = SQL & _grudoc
        SQL = SQL & ", " & codigodoc
        SQL = SQL & ", " & _codsii
        SQL = SQL & ", " & _numinv
        SQL = SQL & ", 0" & _numleg
        SQL = SQL & ", '" & _fecdoc & "'"
        SQL = SQL & ", '" & TextoSQL(_fecven) & "'"
        SQL = SQL & ", " & _rutcte
        SQL = SQL & ", 0" & _tipref1
        ' docref1 to docref3 must be numeric text here, since each is appended unquoted after a 0.
        SQL = SQL & ", 0" & _docref1
        SQL = SQL & ", 0" & _tipref2
        SQL = SQL & ", 0" & _docref2
        SQL = SQL & ", 0" & _tipref3
        SQL = SQL & ", 0" & _docref3
        SQL = SQL & ", 0" & _codmon
        SQL = SQL & ", 0" & _monpar.Replace(",", ".")
        SQL = SQL & ", 0" & _codbod
        SQL = SQL & ", 0" & _boddes
        SQL = SQL & ", 0" & _codcen
        SQL = SQL & ", '" & TextoSQL(_flgimp) & "'"
        SQL = SQL & ", '" & TextoSQL(_glosa) & "'"
        SQL = SQL & ", '" & TextoSQL(_gloser) & "'"
        SQL = SQL & ", 0" & _subtotal
        SQL = SQL & ", 0" & _descuentos
        SQL = SQL & ", 0" & _recargos
        SQL = SQL & ", 0" & _neto
        SQL = SQL & ", 0" & _iva
        SQL = SQL & ", 0" & _total
        SQL = SQL & ", 0" & _codpag
        SQL = SQL & ", 0" & _plapag
        SQL = SQL & ", 0" & _codlis
        SQL = SQL & ", 0" & _codloc
        SQL = SQL & ", 0" & _codcon
        SQL = SQL & ", 0" & _codsuc
        SQL = SQL & ", 0" & _exento
        SQL = SQL & ", 0" & _codven
        SQL = SQL & ", '" & TextoSQL(_pattra) & "'"
        SQL = SQL & ", 0" & _ruttra
        SQL = SQL & ", '" & TextoSQL(_digtra) & "'"
        SQL = SQL & ", '" & TextoSQL(_nomtra) & "'"
        SQL = SQL & ", '" & TextoSQL(_dirdes) & "'"
        SQL = SQL & ", '" & TextoSQL(_regdes) & "'"
        SQL = SQL & ", '" & TextoSQL(_ciudes) & "'"
        SQL = SQL & ", '" & TextoSQL(_comdes) & "'"
        SQL = SQL & ", '" & TextoSQL(_coment) & "'"
        SQL = SQL & ", 0" & _motivo
        SQL = SQL & ", 0" & _codana
        SQL = SQL & ", '" & login_id & "'"
        SQL = SQL & ", '" & FechaSrv & "'"
        SQL = SQL & ", '" & login_id & "'"
        SQL = SQL & ", '" & FechaSrv & "'"
        SQL = SQL & ", '" & TextoSQL(_fecref1) & "'"
        SQL = SQL & ", '" & TextoSQL(_fecref2) & "'"
        SQL = SQL & ", '" & TextoSQL(_fecref3) & "'"
        ' The literal produces ",00", a constant zero argument that comes before numinvfin.
        SQL = SQL & ",0" & 0
        SQL = SQL & ",0" & _numinvfin

        'Ejecuta sentencia

        If _bd.EjecutarSQL(SQL, False, True) Then
            Grabar_Registro_Boletas = True

        Else
            Grabar_Registro_Boletas = False
        End If

    End Function

    ''' <summary>
    ''' Sets numinvfin on the grudoc 10 row that starts at numinv, using the coddoc property rather
    ''' than codigodoc. numinvfin is appended without a prefix, so it must not be empty. numinv and
    ''' coddoc are 0-prefixed.
    ''' </summary>
    Function ActualizaCorrelativoFinal() As Boolean
        Dim contenidoSQL As String

        contenidoSQL = " UPDATE venencabezado "
        contenidoSQL &= "SET numinvfin =  " & numinvfin
        contenidoSQL &= " WHERE numinv = 0" & numinv
        contenidoSQL &= " AND coddoc = 0" & coddoc
        contenidoSQL &= " AND grudoc = 10"

        Return _bd.EjecutarSQL(contenidoSQL, False, True)

    End Function


    ''' <summary>
    ''' Runs sp_VenBorrar_Registro_Boletas for grudoc, codigodoc and numinv only while _isondatabase
    ''' is True. It returns whether the call was issued, without inspecting its result.
    ''' </summary>
    Public Function Borrar_Registro_Boletas() As Boolean

        Borrar_Registro_Boletas = False

        If _isondatabase Then

            Dim SQL As String
            SQL = "exec sp_VenBorrar_Registro_Boletas "

            SQL = SQL & _grudoc
            SQL = SQL & "," & codigodoc
            SQL = SQL & "," & _numinv
            _bd.EjecutarSQL(SQL, False, True)

            Borrar_Registro_Boletas = True
        End If

        'Está en la base
        _isondatabase = True
    End Function

    ''' <summary>
    ''' Sets ESTADO to 5 on the grudoc 50 row identified by numinv and coddoc. Both keys are
    ''' 0-prefixed, so an empty one targets number 0.
    ''' </summary>
    Public Function MarcaCentralizacion_Guia() As Boolean
        Dim contenidoSQL As String

        contenidoSQL = "UPDATE venencabezado "
        contenidoSQL &= "SET ESTADO = 5 "
        contenidoSQL &= "WHERE numinv = 0" & numinv
        contenidoSQL &= " AND coddoc = 0" & coddoc
        contenidoSQL &= " AND grudoc = 50"

        Return _bd.EjecutarSQL(contenidoSQL, False, True)

    End Function

    ''' <summary>
    ''' Links a grudoc 50 row to another document by writing codfac into tip_con and numfac into
    ''' doc_con. The parameters come number first and code second, while the columns are set code
    ''' first.
    ''' </summary>
    Public Function MarcaCentralizacion2_Guia(ByVal numfac As String, ByVal codfac As String) As Boolean
        Dim contenidoSQL As String

        contenidoSQL = "UPDATE venencabezado "
        contenidoSQL &= "SET tip_con = 0" & codfac
        contenidoSQL &= ",doc_con = 0" & numfac
        contenidoSQL &= " WHERE numinv = 0" & numinv
        contenidoSQL &= " AND coddoc = 0" & coddoc
        contenidoSQL &= " AND grudoc = 50"

        Return _bd.EjecutarSQL(contenidoSQL, False, True)

    End Function

    ''' <summary>
    ''' Clears tip_con and doc_con on every venEncabezado row linked to numfac and codfac,
    ''' regardless of grudoc. numfac is appended unquoted and without a prefix, so it must be
    ''' numeric.
    ''' </summary>
    Public Function elimina_consolidaguias(ByVal numfac As String, ByVal codfac As String) As Boolean
        Dim contenidoSQL As String

        contenidoSQL = "UPDATE venEncabezado  SET tip_con=0 ,doc_con=0  WHERE venEncabezado.doc_con = " & numfac
        contenidoSQL &= " AND tip_con = 0" & codfac


        Return _bd.EjecutarSQL(contenidoSQL, False, True)

    End Function
    ''' <summary>
    ''' Runs the same UPDATE as elimina_consolidaguias, clearing the links of every row tied to
    ''' numfac and codfac.
    ''' </summary>
    Public Function devolver_saldos(ByVal numfac As String, ByVal codfac As String) As Boolean
        Dim contenidoSQL As String

        contenidoSQL = "UPDATE venencabezado  SET tip_con=0 ,doc_con=0  WHERE venEncabezado.doc_con = " & numfac
        contenidoSQL &= " AND tip_con = 0" & codfac


        Return _bd.EjecutarSQL(contenidoSQL, False, True)

    End Function
    ''' <summary>
    ''' Adds defaults for login, unineg, numdoc and origen, which also writes those keys into the
    ''' caller's dictionary. Every other key read below must be present, or the Dictionary indexer
    ''' throws KeyNotFoundException. The call has no EXEC, which T-SQL allows because it is the
    ''' first statement of the batch. origen and muestraCompra are appended unquoted, so they must
    ''' be numeric.
    ''' </summary>
    Public Function Lista_DocumentoS(filtro As Dictionary(Of String, String)) As DataSet

        'tipo log 
        If Not filtro.ContainsKey("login") Then filtro("login") = "*"
        ' The Integer 0 is stored as the text "0", because the dictionary holds strings.
        If Not filtro.ContainsKey("unineg") Then filtro("unineg") = 0
        If Not filtro.ContainsKey("numdoc") Then filtro("numdoc") = 0
        If Not filtro.ContainsKey("origen") Then filtro("origen") = "-1"

        Dim strSQL As String


        'Prepara select
        strSQL = "  sp_venListadoDocumentos "
        strSQL += " '" & TextoSQL(filtro("GruDoc")) & "'"
        strSQL += ", '" & TextoSQL(filtro("CodDoc")) & "'"
        strSQL += ", '" & TextoSQL(filtro("FecIni")) & "'"
        strSQL += ", '" & TextoSQL(filtro("FecFin")) & "'"
        strSQL += ", '" & TextoSQL(filtro("Rut")) & "'"
        strSQL += ", '" & TextoSQL(filtro("FlgImp")) & "'"
        strSQL += ", '" & TextoSQL(filtro("codloc")) & "'"
        strSQL += ", '" & TextoSQL(filtro("contab")) & "'"
        strSQL += ", '" & TextoSQL(filtro("puntoventa")) & "'"
        strSQL += ", '" & TextoSQL(filtro("codpag")) & "'"
        strSQL += ", '" & login_id & "'"

        strSQL += ", '" & TextoSQL(filtro("login")) & "'"
        strSQL += ", '" & TextoSQL(filtro("vendedor")) & "'"
        strSQL += ", '" & TextoSQL(filtro("cajero")) & "'"
        strSQL += ", '" & TextoSQL(filtro("unineg")) & "'"
        strSQL += ", '" & TextoSQL(filtro("numdoc")) & "'"
        strSQL += ", " & filtro("origen")
        strSQL += ", " & filtro("muestraCompra")

        'asigna sql
        _bd.SetSentencia(strSQL)

        Return _bd.ObtenerDataset
    End Function

    ''' <summary>
    ''' Uses the same argument list and defaults as Lista_DocumentoS, sent to
    ''' sp_venListadoDocumentosPV. The values are placed between quotes exactly as given, without
    ''' TextoSQL.
    ''' </summary>
    Public Function Lista_DocumentosPV(filtro As Dictionary(Of String, String)) As DataSet

        'tipo log 
        If Not filtro.ContainsKey("login") Then filtro("login") = "*"
        If Not filtro.ContainsKey("unineg") Then filtro("unineg") = 0
        If Not filtro.ContainsKey("numdoc") Then filtro("numdoc") = 0
        If Not filtro.ContainsKey("origen") Then filtro("origen") = "-1"

        Dim strSQL As String

        'Prepara select
        strSQL = "  sp_venListadoDocumentosPV "
        strSQL += " '" & filtro("GruDoc") & "'"
        strSQL += ", '" & filtro("CodDoc") & "'"
        strSQL += ", '" & filtro("FecIni") & "'"
        strSQL += ", '" & filtro("FecFin") & "'"
        strSQL += ", '" & filtro("Rut") & "'"
        strSQL += ", '" & filtro("FlgImp") & "'"
        strSQL += ", '" & filtro("codloc") & "'"
        strSQL += ", '" & filtro("contab") & "'"
        strSQL += ", '" & filtro("puntoventa") & "'"
        strSQL += ", '" & filtro("codpag") & "'"
        strSQL += ", '" & login_id & "'"

        strSQL += ", '" & filtro("login") & "'"
        strSQL += ", '" & filtro("vendedor") & "'"
        strSQL += ", '" & filtro("cajero") & "'"
        strSQL += ", '" & filtro("unineg") & "'"
        strSQL += ", '" & filtro("numdoc") & "'"
        strSQL += ", " & filtro("origen")
        strSQL += ", " & filtro("muestraCompra")

        'asigna sql
        _bd.SetSentencia(strSQL)

        Return _bd.ObtenerDataset
    End Function

    ''' <summary>
    ''' Lista las guias de salida de facturación
    ''' </summary>
    ''' <param name="filtro"></param>
    ''' <returns></returns>
    Public Function Lista_Guias(filtro As Dictionary(Of String, String)) As DataSet

        Dim strSQL As String
        'Prepara select
        strSQL = "  sp_venListadoGuias "
        ' Every key from GruDoc to numguia must exist in filtro. Unlike the document lists, this
        ' method adds no defaults.
        strSQL += " '" & filtro("GruDoc") & "'"
        strSQL += ", '" & filtro("CodDoc") & "'"
        strSQL += ", '" & filtro("FecIni") & "'"
        strSQL += ", '" & filtro("FecFin") & "'"
        strSQL += ", '" & filtro("Rut") & "'"
        strSQL += ", '" & filtro("Filtro") & "'"
        strSQL += ", '" & filtro("codloc") & "'"
        strSQL += ", '" & filtro("solotraslado") & "'"
        strSQL += ", '" & filtro("numguia") & "'"

        'asigna sql
        _bd.SetSentencia(strSQL)

        Return _bd.ObtenerDataset
    End Function

    ''' <summary>
    ''' Extends Lista_Guias' argument list with unineg and item. All eleven keys are required, and
    ''' each is sent as quoted text.
    ''' </summary>
    Public Function Lista_Guias_Detallada(filtro As Dictionary(Of String, String)) As DataSet

        Dim strSQL As String
        'Prepara select
        strSQL = "  sp_venListadoGuiasDetallada "
        strSQL += " '" & filtro("GruDoc") & "'"
        strSQL += ", '" & filtro("CodDoc") & "'"
        strSQL += ", '" & filtro("FecIni") & "'"
        strSQL += ", '" & filtro("FecFin") & "'"
        strSQL += ", '" & filtro("Rut") & "'"
        strSQL += ", '" & filtro("Filtro") & "'"
        strSQL += ", '" & filtro("codloc") & "'"
        strSQL += ", '" & filtro("solotraslado") & "'"
        strSQL += ", '" & filtro("numguia") & "'"
        strSQL += ", '" & filtro("unineg") & "'"
        strSQL += ", '" & filtro("item") & "'"

        'asigna sql
        _bd.SetSentencia(strSQL)

        Return _bd.ObtenerDataset
    End Function


    ''' <summary>
    ''' Keys on codsii instead of CodDoc. All nine keys are required: GruDoc, codsii, FecIni,
    ''' FecFin, Rut, codloc, numdoc, unineg and item.
    ''' </summary>
    Public Function Lista_Documentos_Detallados(filtro As Dictionary(Of String, String)) As DataSet

        Dim strSQL As String
        'Prepara select
        strSQL = "  sp_venListadoDocumentosDetallados "
        strSQL += " '" & filtro("GruDoc") & "'"
        strSQL += ", '" & filtro("codsii") & "'"
        strSQL += ", '" & filtro("FecIni") & "'"
        strSQL += ", '" & filtro("FecFin") & "'"
        strSQL += ", '" & filtro("Rut") & "'"
        strSQL += ", '" & filtro("codloc") & "'"
        strSQL += ", '" & filtro("numdoc") & "'"
        strSQL += ", '" & filtro("unineg") & "'"
        strSQL += ", '" & filtro("item") & "'"

        'asigna sql
        _bd.SetSentencia(strSQL)

        Return _bd.ObtenerDataset
    End Function

    ''' <summary>
    ''' Passes Tipo, FecIni, FecFin, estado, caja, codloc and cajero as quoted text to
    ''' Sp_pvtListadoMovimientos. All seven keys must be present in filtro.
    ''' </summary>
    Public Function ListaMovimientosCaja(filtro As Dictionary(Of String, String)) As DataSet

        Dim strSQL As String

        strSQL = "  Sp_pvtListadoMovimientos "
        strSQL += " '" & filtro("Tipo") & "'"
        strSQL += ", '" & filtro("FecIni") & "'"
        strSQL += ", '" & filtro("FecFin") & "'"
        strSQL += ", '" & filtro("estado") & "'"
        strSQL += ", '" & filtro("caja") & "'"
        strSQL += ", '" & filtro("codloc") & "'"
        strSQL += ", '" & filtro("cajero") & "'"


        'asigna sql
        _bd.SetSentencia(strSQL)

        Return _bd.ObtenerDataset
    End Function

    ''' <summary>
    ''' Calls sp_venListadoDocumentos with only its first six arguments, so the procedure's
    ''' remaining parameters need defaults for the call to run. It loads the reader into a DataTable
    ''' and also resets saltarstock to 0.
    ''' </summary>
    Public Function Listado_reader(filtro As Dictionary(Of String, String)) As DataTable

        Dim dt As New DataTable

        Dim strSQL As String
        saltarstock = 0

        'Prepara select
        strSQL = "  sp_venListadoDocumentos "
        strSQL += " '" & filtro("GruDoc") & "'"
        strSQL += ", '" & filtro("CodDoc") & "'"
        strSQL += ", '" & filtro("FecIni") & "'"
        strSQL += ", '" & filtro("FecFin") & "'"
        strSQL += ", '" & filtro("Rut") & "'"
        strSQL += ", '" & filtro("FlgImp") & "'"


        Dim Dr As SqlDataReader = _bd.obtenerDatos(strSQL, 180)
        dt.Load(Dr)
        Dr.Close()

        Return dt

    End Function

    ''' <summary>
    ''' Finds the venEncabezado row with the given codsii and numinv that has 802 in any of its five
    ''' reference types, and copies its tipref and docref pairs. The pairs are zeroed first, so a
    ''' miss leaves 0 rather than values from an earlier document. The parameters shadow the codsii
    ''' and numinv properties. It returns True only when a row was read.
    ''' </summary>
    Public Function Leer_NP(ByVal codsii As String, ByVal numinv As String) As Boolean
        Leer_NP = False
        Dim dt As New DataTable
        Dim strSQL As String
        saltarstock = 0

        'Prepara select
        strSQL = " SELECT grudoc,coddoc,numinv"
        strSQL += "   ,[tipref1]"
        strSQL += " ,[docref1]"
        strSQL += " ,[fecref1]"
        strSQL += " ,[tipref2]"
        strSQL += " ,[docref2]"
        strSQL += " ,[fecref2]"
        strSQL += " ,[tipref3]"
        strSQL += " ,[docref3]"
        strSQL += " ,[fecref3]"
        strSQL += " ,[tipref4]"
        strSQL += " ,[docref4]"
        strSQL += " ,[fecref4]"
        strSQL += " ,[tipref5]"
        strSQL += " ,[docref5]"
        strSQL += " ,[fecref5]"
        strSQL += " FROM [venEncabezado]"
        strSQL += " WHERE 802 in (tipref1,tipref2,tipref3,tipref4,tipref5)"
        strSQL += " AND numinv = '" & numinv & "'"
        strSQL += " AND codsii = '" & codsii & "'"

        _tipref1 = 0
        _tipref2 = 0
        _tipref3 = 0
        _tipref4 = 0
        _tipref5 = 0

        _docref1 = 0
        _docref2 = 0
        _docref3 = 0
        _docref4 = 0
        _docref5 = 0

        'Lectura de datos '
        Dim dataReader As SqlDataReader = _bd.obtenerDatos(strSQL, 180)
        If Not IsNothing(dataReader) Then
            If dataReader.Read Then
                If Not IsDBNull(dataReader("tipref1")) Then
                    Me._tipref1 = dataReader("tipref1")
                End If
                If Not IsDBNull(dataReader("docref1")) Then
                    Me._docref1 = dataReader("docref1")
                End If
                If Not IsDBNull(dataReader("tipref2")) Then
                    Me._tipref2 = dataReader("tipref2")
                End If
                If Not IsDBNull(dataReader("docref2")) Then
                    Me._docref2 = dataReader("docref2")
                End If
                If Not IsDBNull(dataReader("tipref3")) Then
                    Me._tipref3 = dataReader("tipref3")
                End If
                If Not IsDBNull(dataReader("docref3")) Then
                    Me._docref3 = dataReader("docref3")
                End If
                If Not IsDBNull(dataReader("tipref4")) Then
                    Me._tipref4 = dataReader("tipref4")
                End If
                If Not IsDBNull(dataReader("docref4")) Then
                    Me._docref4 = dataReader("docref4")
                End If

                If Not IsDBNull(dataReader("tipref5")) Then
                    Me._tipref5 = dataReader("tipref5")
                End If
                If Not IsDBNull(dataReader("docref5")) Then
                    Me._docref5 = dataReader("docref5")
                End If

                Leer_NP = True

            End If
        End If
        dataReader.Close()

        Return Leer_NP

    End Function

    ''' <summary>
    ''' Runs sp_venBorrarVale with _coddoc, numinv, codloc, codbod and a constant 1, only while
    ''' _isondatabase is True. These values are appended without prefixes, so codloc and codbod must
    ''' be set to numbers.
    ''' </summary>
    Public Function Borrar_Vale() As Boolean

        Borrar_Vale = False

        If _isondatabase Then

            Dim SQL As String
            SQL = "exec sp_venBorrarVale "

            SQL = SQL & _grudoc
            SQL = SQL & ", " & _coddoc
            SQL = SQL & ", " & _numinv
            SQL = SQL & ", " & _codloc
            SQL = SQL & ", " & _codbod
            SQL = SQL & ", 1"
            _bd.EjecutarSQL(SQL, False, True)

            Borrar_Vale = True
        End If

        'Está en la base
        _isondatabase = True
    End Function

    ''' <summary>
    ''' Loads the rows that sp_vendocumentos_usoREF returns for codsii and numero into a DataTable,
    ''' then calls CerrarBD before returning.
    ''' </summary>
    Public Function ReferenciasDocumento(ByVal codsii As Long, ByVal numero As Long, ByVal notacredito As Boolean) As DataTable
        Dim dt As New DataTable

        'Prepara select
        Dim strSQL As String = " exec [dbo].[sp_vendocumentos_usoREF] " & codsii
        strSQL &= ", " & numero

        'Lectura de datos '
        Dim dr As SqlDataReader = _bd.obtenerDatos(strSQL, 180)
        dt.Load(dr)
        dr.Close()

        _bd.CerrarBD()
        Return dt
    End Function

    ''' <summary>
    ''' Retorna el saldo necesario para saber si se devuelve producto por NC
    ''' </summary>
    ''' <param name="codsiiref"></param>
    ''' <param name="numinvref"></param>
    ''' <returns></returns>
    Public Function SaldosReferenciaNC(codsiiref As Long, numinvref As String) As DataSet
        ' numinvref is quoted with its single quotes doubled, the same escaping TextoSQL applies.
        ' codsiiref is a Long, so it is appended directly.
        Dim strSQL As String = " exec [dbo].[sp_venSaldoReferenciaNC] " & codsiiref
        strSQL &= ", '" & numinvref.Replace("'", "''") & "'"

        'asigna sql
        _bd.SetSentencia(strSQL)

        Return _bd.ObtenerDataset
    End Function
''' <summary>
''' Subtracts the balances in acreditado from parallel per-line arrays and changes cantidades and
''' precios in place. Element i of every array must describe the same line as idLineas(i) and
''' codigos(i). Each row is matched to lines by idlinearef when it has one, otherwise by codbus,
''' trimming and upper-casing both sides. The row's quantity and price balances are then spent
''' across the matched lines in index order.
''' </summary>
Public Shared Sub CalcularSaldosLineasNC(acreditado As DataTable,
                                         idLineas() As String,
                                         codigos() As String,
                                         cantidades() As Decimal,
                                         precios() As Decimal,
                                         Optional columnaPrecio As String = "precioNC")
    ' A Nothing table is a no-op. An empty table also leaves the arrays untouched, because the
    ' loop body never runs.
    If acreditado Is Nothing Then Exit Sub

    ' Falls back to precioNC when the requested column is absent. The table must still contain
    ' idlinearef, codbus, cantidadNC and precioNC.
    If Not acreditado.Columns.Contains(columnaPrecio) Then
        columnaPrecio = "precioNC"
    End If

    For Each row As DataRow In acreditado.Rows
        ' ToString turns a DBNull idlinearef into "", which sends the row straight to the code
        ' match.
        Dim idlinearef As String = row("idlinearef").ToString.Trim.ToUpper
        Dim codigoBarra As String = row("codbus").ToString.Trim.ToUpper

        Dim saldoCant As Decimal = If(IsDBNull(row("cantidadNC")), 0D, CDec(row("cantidadNC")))
        Dim saldoPrecio As Decimal = If(IsDBNull(row(columnaPrecio)), 0D, CDec(row(columnaPrecio)))

        Dim indicesDestino As New List(Of Integer)

        ' 1) preferir match por idlinearef si existe
        If idlinearef <> "" Then
            For i As Integer = 0 To idLineas.Length - 1
                If (idLineas(i) Is Nothing) Then Continue For
                If idLineas(i).Trim.ToUpper = idlinearef Then
                    indicesDestino.Add(i)
                End If
            Next
        End If

        ' 2) fallback por codigo si aún no encontró
        If indicesDestino.Count = 0 Then
            For i As Integer = 0 To codigos.Length - 1
                If (codigos(i) Is Nothing) Then Continue For
                If codigos(i).Trim.ToUpper = codigoBarra Then
                    indicesDestino.Add(i)
                End If
            Next
        End If

        ' aplicar saldos en las líneas destino
        For Each idx In indicesDestino
            ' Example with a balance of quantity 3 and price 100 against two lines of quantity 2
            ' and 5, price 60 and 80. The first line gives up 2 and 60, leaving 0 and 0 with
            ' balances of 1 and 40. The second gives up 1 and 40, leaving 4 and 40. Math.Max
            ' clamps a negative line value to 0, so that line gives nothing.
            Dim usoCant As Decimal = Math.Min(saldoCant, Math.Max(cantidades(idx), 0D))
            cantidades(idx) -= usoCant
            saldoCant -= usoCant

            Dim usoPrecio As Decimal = Math.Min(saldoPrecio, Math.Max(precios(idx), 0D))
            precios(idx) -= usoPrecio
            saldoPrecio -= usoPrecio
        Next
    Next
    End Sub


    ''' <summary>
    ''' Groups the pvtPagos rows with tipopago 2 by fecing and returns the largest glosa of each
    ''' group, newest fecing first, so row 0 belongs to the latest fecing. CerrarBD runs before
    ''' returning.
    ''' </summary>
    Public Function UltimaOperacion(ByVal codsii As Long, ByVal numero As Long) As DataTable
        Dim dt As New DataTable

        'Prepara select
        Dim strSQL As String = "  SELECT max([glosa]) FROM [pvtPagos] where tipopago=2"
        strSQL &= " GROUP BY fecing"
        strSQL &= " ORDER BY fecing DESC"
        'Lectura de datos '
        Dim dr As SqlDataReader = _bd.obtenerDatos(strSQL, 180)
        dt.Load(dr)
        dr.Close()

        _bd.CerrarBD()
        Return dt
    End Function
    ''' <summary>
    ''' Returns True when InvReferenciasKit has at least one row with tipodoc codsii and numdoc
    ''' numinv, both appended unquoted. It resets saltarstock to 0 as a side effect and calls
    ''' CerrarBD before returning.
    ''' </summary>
    Public Function EstadoKit(ByVal codsii As String, ByVal numinv As String) As Boolean
        Dim estado As Boolean = False
        'Prepara select
        Dim dt As New DataTable
        Dim strSQL As String
        saltarstock = 0

        'Prepara select
        strSQL = " SELECT consumo, entrada FROM InvReferenciasKit"
        strSQL &= " WHERE "
        strSQL &= "  tipodoc = " & codsii
        strSQL &= " AND numdoc = " & numinv

        'Lectura de datos '
        Dim dataReader As SqlDataReader = _bd.obtenerDatos(strSQL, 180)
        If Not IsNothing(dataReader) Then
            If dataReader.Read Then
                estado = True
            End If
        End If
        If Not IsNothing(dataReader) Then dataReader.Close()
        _bd.CerrarBD()

        Return estado

    End Function

    ''' <summary>
    ''' Builds the print dataset on its own SqlConnection by reusing one adapter with a new
    ''' CommandText for company data, the document, export data and payments. The renaming below
    ''' assumes sp_Registro_Sel returns one result set and sp_VenPlantillaDocumentos exactly five,
    ''' placing tables at 0, 1 to 5, 6 and 7. Any other count shifts the names or makes Tables(7)
    ''' throw.
    ''' </summary>
    Public Function Ds_Plantilla(ByVal diseno As Integer) As DataSet
        Dim myDs As DataSet = New DataSet
        Dim mydta As SqlDataAdapter
        Dim str As String = ""


        Using mycnn As SqlConnection = New SqlConnection(StrCon)

            ' The connection is opened once, so the four Fill calls share it instead of each
            ' opening and closing its own.
            mycnn.Open()

            'Datos de la empresa 
            mydta = New SqlDataAdapter(str, mycnn)
            myDs.DataSetName = "Datos"

            'Prepara select
            Dim dtRegistro As DataTable = New DataTable
            mydta.SelectCommand.CommandText = "sp_Registro_Sel " & "0" & rutempresa
            mydta.Fill(myDs, "empresa")

            'Documento Principal
            str = "sp_VenPlantillaDocumentos " & diseno
            str &= ", " & _grudoc
            str &= ", " & _coddoc
            str &= ", " & _codsii
            str &= ", " & _numinv
            mydta.SelectCommand.CommandText = str
            ' When a procedure returns several result sets, Fill names the tables Datos, Datos1,
            ' Datos2 and so on. That is why the tables are renamed by index below.
            mydta.Fill(myDs, "Datos")

            'exportacion
            str = "sp_venExportacionPlantilla " & _codsii
            str &= ", " & _numinv
            mydta.SelectCommand.CommandText = str
            mydta.Fill(myDs, "Datos Exportacion")

            'Pagos
            str = "sp_venPagosPvtPlanilla " & _codsii
            str &= ", " & _numinv
            mydta.SelectCommand.CommandText = str
            mydta.Fill(myDs, "Pagos")


            'Indica el nombre mnemónico para cada tabla
            myDs.Tables(0).TableName = "Datos Empresa"
            myDs.Tables(1).TableName = "Encabezado"
            myDs.Tables(2).TableName = "Detalle"
            myDs.Tables(3).TableName = "Datos Cliente"
            myDs.Tables(4).TableName = "Documentos Referencia"
            myDs.Tables(5).TableName = "Impuestos Adicionales"
            myDs.Tables(6).TableName = "Datos Exportacion"
            myDs.Tables(7).TableName = "Pagos"


            mycnn.Close()
        End Using

        Ds_Plantilla = myDs

    End Function

    ''' <summary>
    ''' Calls sp_venActualiza_Referencias without EXEC, which works because it is the first
    ''' statement of the batch. It passes grudoc, _coddoc, codsii, numinv, two constant zeros and
    ''' login_id. Unlike the other updates it passes True and False to EjecutarSQL. It runs only
    ''' while _isondatabase is True.
    ''' </summary>
    Public Function ActualizaReferencias() As Boolean
        ActualizaReferencias = False

        If _isondatabase Then
            Dim sql As String
            sql = " sp_venActualiza_Referencias   "
            sql += _grudoc
            sql += ", " & _coddoc
            sql += ", " & _codsii
            sql += ", " & _numinv
            sql += ",0"
            sql += ",0"
            sql += ", '" & login_id & "'"
            _bd.EjecutarSQL(sql, True, False)

            'Retorna Valor
            ActualizaReferencias = True
        End If
        'Está en la base
        _isondatabase = True
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Runs sp_venActualizaGuiasRef with _coddoc and a 0-prefixed codsii, only while _isondatabase
    ''' is True. The return value shows whether the call was issued, not its outcome.
    ''' </summary>
    Public Function VenActualizaGuiasRef() As Boolean
        VenActualizaGuiasRef = False

        If _isondatabase Then

            Dim SQL As String
            SQL = "exec sp_venActualizaGuiasRef "
            SQL = SQL & _grudoc
            SQL = SQL & "," & _coddoc
            SQL = SQL & ",0" & _codsii
            SQL = SQL & "," & _numinv
            _bd.EjecutarSQL(SQL, False, True)

            VenActualizaGuiasRef = True
        End If

        'Está en la base
        _isondatabase = True
    End Function

    ''' <summary>
    ''' Sends the same call as VenActualizaGuiasRef with an extra trailing argument of 1.
    ''' </summary>
    Public Function VenActualizaGuiasFacturadasConNC() As Boolean
        VenActualizaGuiasFacturadasConNC = False

        If _isondatabase Then

            Dim SQL As String
            SQL = "exec sp_venActualizaGuiasRef "
            SQL = SQL & _grudoc
            SQL = SQL & "," & _coddoc
            SQL = SQL & ",0" & _codsii
            SQL = SQL & "," & _numinv
            SQL += ",1"
            _bd.EjecutarSQL(SQL, False, True)

            VenActualizaGuiasFacturadasConNC = True
        End If

        'Está en la base
        _isondatabase = True
    End Function
    ''' <summary>
    ''' Returns True when a document exists whose codsii equals tipref1 and numinv equals docref1,
    ''' and whose own first reference type is 802. That document must also join venDocumentos on
    ''' grudoc, coddoc and codsii. Starting from an unassigned strSQL works because VB concatenation
    ''' treats Nothing as "". It resets saltarstock to 0.
    ''' </summary>
    Public Function reftienepedido() As Boolean

        reftienepedido = False

        'Prepara select
        Dim dt As New DataTable
        Dim strSQL As String
        saltarstock = 0

        'Prepara select

        strSQL += "  SELECT tipref1 "
        strSQL += "  FROM            venDocumentos INNER JOIN"
        strSQL += "                  venEncabezado E ON venDocumentos.grudoc = e.grudoc AND venDocumentos.coddoc = e.coddoc AND "
        strSQL += "  venDocumentos.codsii = e.codsii"
        strSQL += " where"
        strSQL += " tipref1=802 AND E.CODSII= " & tipref1
        strSQL += " AND numinv= " & docref1


        'Lectura de datos '
        Dim dataReader As SqlDataReader = _bd.obtenerDatos(strSQL, 180)
        If Not IsNothing(dataReader) Then
            If dataReader.Read Then
                reftienepedido = True

            End If
        End If
        dataReader.Close()

    End Function

    ''' <summary>
    ''' Looks for a venreferencias row pointing at reference tipref and numinvref. When codsii or
    ''' numinv is 0, any referencing document counts; otherwise the document itself is excluded. For
    ''' example, checking document (1, 500) for reference (2, 77) skips its own row; if (1, 510)
    ''' also refers to (2, 77), it returns True with rcodsii 1 and rnuminv 510.
    ''' </summary>
    Function ReferenciaEnUso(ByVal codsii As Long,
                           ByVal numinv As Long,
                           ByVal tipref As Long,
                           ByVal numinvref As Long,
                           ByRef rcodsii As Long,
                           ByRef rnuminv As Long) As Boolean

        Dim myBool As Boolean = False

        If Not IsNumeric(codsii) Then codsii = 0
        If Not IsNumeric(numinv) Then numinv = 0


        Dim sql As String = "   SELECT codsii,numinv FROM venreferencias WHERE 1=1 "
        If numinv = 0 Or codsii = 0 Then
            'buscando una guia referenciada
            sql &= "  AND    (codsiiref = " & tipref & " AND numinvref = '" & numinvref & "')"
        Else
            '--buscando si la referencia en el doc actual ya esta al menos en un doc en uso
            sql &= "  AND    NOT (codsii = " & codsii & " AND numinv = " & numinv & ")"
            sql &= "  AND    (codsiiref = " & tipref & " AND numinvref = '" & numinvref & "')"
        End If

        ' Abre data reader
        Dim MyDataReader As SqlClient.SqlDataReader
        MyDataReader = _bd.obtenerDatos(sql, 180)
        If Not IsNothing(MyDataReader) Then
            If MyDataReader.Read Then
                'En esta versión, lee los siguientes valores
                If Not IsDBNull(MyDataReader("numinv")) Then
                    rnuminv = CLng(MyDataReader("numinv").ToString)
                Else
                    rnuminv = CLng("0")
                End If

                If Not IsDBNull(MyDataReader("codsii")) Then
                    rcodsii = CLng(MyDataReader("codsii"))
                Else
                    rcodsii = 0
                End If

                myBool = True

            End If
        End If


        MyDataReader.Close()
        _bd.CerrarBD()
        Return myBool

    End Function
    ''' <summary>
    ''' Only while _isondatabase is True, calls sp_venLimpiaGuiaFacturaAnulada with numReferencia
    ''' and then tipoReferencia, both unquoted. When nothing runs, the function returns the Boolean
    ''' default of False.
    ''' </summary>
    Public Function VenActualizaGuiasFacturadasNotaCredito() As Boolean


        If _isondatabase Then

            Dim SQL As String

            SQL = "exec sp_venLimpiaGuiaFacturaAnulada "
            SQL = SQL & _numReferencia
            SQL = SQL & "," & _tipoReferencia
            _bd.EjecutarSQL(SQL, False, True)

            VenActualizaGuiasFacturadasNotaCredito = True
            _bd.CerrarBD()
        End If
        _isondatabase = True


    End Function

    ''' <summary>
    ''' Reads numrefOrigen and tiprefOrigen from the first VenReferencias row for codsii and numinv
    ''' into numdocref and tipdocref. NULL columns leave those fields unchanged. It returns False
    ''' when the reader is Nothing or no row matches.
    ''' </summary>
    Public Function Buscar_Origen_referencia(Optional puntoventa As Boolean = False) As Boolean
        'Prepara select
        Dim strSQL As String = ""
        strSQL = "SELECT numrefOrigen, tiprefOrigen "
        strSQL += " FROM VenReferencias  "
        strSQL += " WHERE codsii =  " & _codsii
        strSQL += " AND numinv =  " & _numinv

        'Ejecuta sentencia
        Dim dataReader As SqlDataReader = _bd.obtenerDatos(strSQL, 180)
        'No encontró valores

        If IsNothing(dataReader) Then
            Return False
        End If
        If dataReader.Read Then

            If Not IsDBNull(dataReader("numrefOrigen")) Then
                Me._numdocref = dataReader("numrefOrigen")
            End If
            If Not IsDBNull(dataReader("tiprefOrigen")) Then
                Me._tipdocref = dataReader("tiprefOrigen")
            End If
            Buscar_Origen_referencia = True
        Else
            Buscar_Origen_referencia = False
        End If
        dataReader.Close()
    End Function

    ''' <summary>
    ''' Adds monto to saldodocumento on the venEncabezado row with codsii tipdoc and numinv numdoc.
    ''' The amount passes through F2_FormattedValue before being appended, and a negative monto
    ''' lowers the balance.
    ''' </summary>
    Public Function actualiza_monto_docOriginal(ByVal monto As Decimal, ByVal tipdoc As Integer, ByVal numdoc As Integer) As Boolean
        Dim contenidoSQL As String

        contenidoSQL = "UPDATE venEncabezado "

        contenidoSQL &= " SET saldodocumento = saldodocumento + " & PrixusUtiles.DefaultValuesExtensions.F2_FormattedValue(monto)
        contenidoSQL &= " WHERE codsii = " & tipdoc
        contenidoSQL &= " AND numinv = " & numdoc


        Return _bd.EjecutarSQL(contenidoSQL, False, True)

    End Function

    ''' <summary>
    ''' Calls sp_venSaldoDocumentos_ins with codsii, numinv, saldodoc, nuevosaldodocumento, origen
    ''' and tipopago. When the current culture's English name contains "Panama", as with es-PA
    ''' ("Spanish (Panama)"), saldodoc passes through F2_FormattedValue. Otherwise the stored text
    ''' is appended unchanged, so it must already be a valid SQL number.
    ''' </summary>
    Public Function Grabar_saldo_documentos() As Boolean
        'Ejecuta sentencia
        Dim Cultura As CultureInfo = CultureInfo.CurrentCulture
        Dim pais As String = Cultura.EnglishName

        Dim sql As String

        If pais.Contains("Panama") Then
            sql = "exec sp_venSaldoDocumentos_ins "

            sql &= _codsii
            sql &= ", " & _numinv
            sql &= ", " & PrixusUtiles.DefaultValuesExtensions.F2_FormattedValue(_saldodoc)
            sql &= ", " & _nuevosaldodocumento
            ' origen and the other arguments are appended with neither quotes nor prefix, so each
            ' must hold a number when this method runs.
            sql &= ", " & _origen
            sql &= ", " & _tipopago
        Else
            sql = "exec sp_venSaldoDocumentos_ins "

            sql &= _codsii
            sql &= ", " & _numinv
            sql &= ", " & _saldodoc
            sql &= ", " & _nuevosaldodocumento
            sql &= ", " & _origen
            sql &= ", " & _tipopago
        End If

        If _bd.EjecutarSQL(sql, False, True) Then
            Grabar_saldo_documentos = True
        Else
            Grabar_saldo_documentos = False
        End If
        _bd.CerrarBD()

    End Function

    ''' <summary>
    ''' Runs sp_venSaldoDocumentos_Del for codsii and numinv and returns True once the call has been
    ''' issued. It clears _isondatabase afterwards.
    ''' </summary>
    Public Function Elimina_saldoDocumento() As Boolean

        Elimina_saldoDocumento = False

        Dim sql As String

        sql = "exec sp_venSaldoDocumentos_Del "
        sql = sql & _codsii
        sql = sql & "," & _numinv
        _bd.EjecutarSQL(sql, False, True)

        Elimina_saldoDocumento = True
        _isondatabase = False
    End Function

    ''' <summary>
    ''' Writes activo into desdeguia for the row with codsii tipdoc and numinv numdoc.
    ''' actualiza_facturaAnticipada below follows the same shape for the facturaAnticipada column.
    ''' </summary>
    Public Function actualiza_campo_desdeGuia(ByVal tipdoc As Integer, ByVal numdoc As Integer, ByVal activo As Integer) As Boolean
        Dim contenidoSQL As String

        contenidoSQL = "UPDATE venEncabezado "
        contenidoSQL &= " SET desdeguia =" & activo
        contenidoSQL &= " WHERE codsii = " & tipdoc
        contenidoSQL &= " AND numinv = " & numdoc

        Return _bd.EjecutarSQL(contenidoSQL, False, True)

    End Function

    Public Function actualiza_facturaAnticipada(ByVal tipdoc As Integer, ByVal numdoc As Integer, ByVal activo As Integer) As Boolean
        Dim contenidoSQL As String

        contenidoSQL = "UPDATE venEncabezado "
        contenidoSQL &= " SET facturaAnticipada =  " & activo
        contenidoSQL &= " WHERE codsii = " & tipdoc
        contenidoSQL &= " AND numinv = " & numdoc

        Return _bd.EjecutarSQL(contenidoSQL, False, True)

    End Function

    ''' <summary>
    ''' Copies the current tip_con and doc_con fields onto the row identified by tipdoc and numdoc.
    ''' Both are appended unquoted, so they must hold numbers; Leer supplies 0 for NULL.
    ''' </summary>
    Public Function actualiza_num_con_tip_con(ByVal tipdoc As Integer, ByVal numdoc As Integer) As Boolean
        Dim contenidoSQL As String

        contenidoSQL = "UPDATE venEncabezado "
        contenidoSQL &= " SET tip_con =  " & _tip_con
        contenidoSQL &= " ,doc_con = " & _doc_con
        contenidoSQL &= " WHERE codsii = " & tipdoc
        contenidoSQL &= " AND numinv = " & numdoc

        Return _bd.EjecutarSQL(contenidoSQL, False, True)

    End Function

    ''' <summary>
    ''' Deletes every venReferencias row that points at codsii and numinv as its referenced
    ''' document. Rows owned by that document itself are not affected.
    ''' </summary>
    Public Function EliminaVenReferenciaGuia(ByVal codsii As Integer, ByVal numinv As Integer) As Boolean
        Dim contenidoSQL As String

        contenidoSQL = "  DELETE FROM venReferencias"
        contenidoSQL &= " WHERE "
        contenidoSQL &= " codsiiref = " & codsii
        contenidoSQL &= " AND numinvref = " & numinv

        Return _bd.EjecutarSQL(contenidoSQL, False, True)

    End Function

    ''' <summary>
    ''' Calls sp_venCargaTiposDePagos with no arguments and returns the resulting dataset.
    ''' </summary>
    Public Function ListaTiposDePago() As DataSet

        'Prepara select
        Dim strSQL As String = "sp_venCargaTiposDePagos"
        'asigna sql
        _bd.SetSentencia(strSQL)

        Return _bd.ObtenerDataset
    End Function
    ''' <summary>
    ''' Requires the lowercase keys rut, tipodoc, codpag, fecini, fecfin and condicion, each passed
    ''' as quoted text.
    ''' </summary>
    Public Function Lista_FacturasPagadas(filtro As Dictionary(Of String, String)) As DataSet

        'Prepara select
        Dim strSQL As String


        strSQL = "  sp_venListadoFacturasPagadas "
        strSQL += " '" & filtro("rut") & "'"
        strSQL += ", '" & filtro("tipodoc") & "'"
        strSQL += ", '" & filtro("codpag") & "'"
        strSQL += ", '" & filtro("fecini") & "'"
        strSQL += ", '" & filtro("fecfin") & "'"
        strSQL += ", '" & filtro("condicion") & "'"

        'asigna sql
        _bd.SetSentencia(strSQL)

        Return _bd.ObtenerDataset
    End Function

    ''' <summary>
    ''' En esta funcion se lleba los datos a un json
    ''' <param name="nuevo">
    ''' Este parametro que se recibe, especifica si hay un item nuevo en el documento
    ''' </param>
    ''' </summary>
    Public Function JsonEncabezadoOffline(ByVal nuevo As Integer, ByVal idContrato As Integer, ByVal idEmpresa As Integer, ByVal bodori As Integer, ByVal folio As Long) As Boolean
        Dim Result As Boolean = False
        Try

            ' Builds a new EncabezadoOffline and assigns it to encabezado only after every
            ' conversion succeeds; IsNumeric guards turn blanks into 0. Amounts go through
            ' DecimalTexto, then CInt, which rounds half to even: "12,5" gives 12 and "13,5" gives
            ' 14. Values outside Int32, or text like "1.234,5", throw, and the Catch returns
            ' False. nuevo maps any non-zero value to 1.
            encabezado = New EncabezadoOffline With {
                .idContrato = idContrato,
                .idEmpresa = idEmpresa,
                .folio = folio,
                .codsii = If(IsNumeric(_codsii), CInt(_codsii), 0),
                .numleg = If(IsNumeric(_numleg), CInt(_numleg), 0),
                .fecdoc = If(Not String.IsNullOrEmpty(_fecdoc), _fecdoc.ToString("dd/MM/yyyy HH:mm:ss.fff"), String.Empty),
                .fecven = If(Not String.IsNullOrEmpty(_fecven), _fecven, String.Empty),
                .rutcte = If(IsNumeric(_rutcte), CInt(_rutcte), 0),
                .tipref1 = If(IsNumeric(_tipref1), CInt(_tipref1), 0),
                .docref1 = If(Not String.IsNullOrEmpty(_docref1), _docref1, String.Empty),
                .tipref2 = If(IsNumeric(_tipref2), CInt(_tipref2), 0),
                .docref2 = If(Not String.IsNullOrEmpty(_docref2), _docref2, String.Empty),
                .tipref3 = If(IsNumeric(_tipref3), CInt(_tipref3), 0),
                .docref3 = If(Not String.IsNullOrEmpty(_docref3), _docref3, String.Empty),
                .tipref4 = If(IsNumeric(_tipref4), CInt(_tipref4), 0),
                .docref4 = If(Not String.IsNullOrEmpty(_docref4), _docref4, String.Empty),
                .tipref5 = If(IsNumeric(_tipref5), CInt(_tipref5), 0),
                .docref5 = If(Not String.IsNullOrEmpty(_docref5), _docref5, String.Empty),
                .codmon = If(IsNumeric(_codmon), CInt(_codmon), 0),
                .monpar = CInt(If(IsNumeric(_monpar), DecimalTexto(_monpar.ToString), 0D)),
                .codbod = If(IsNumeric(_codbod), CInt(_codbod), 0),
                .boddes = If(IsNumeric(_boddes), CInt(_boddes), 0),
                .codcen = If(IsNumeric(_codcen), CInt(_codcen), 0),
                .flgimp = If(Not String.IsNullOrEmpty(_flgimp), _flgimp, String.Empty),
                .glosa = If(Not String.IsNullOrEmpty(_glosa), _glosa, String.Empty),
                .gloser = If(Not String.IsNullOrEmpty(_gloser), _gloser, String.Empty),
                .subtotal = CInt(If(IsNumeric(_subtotal), DecimalTexto(_subtotal.ToString), 0D)),
                .descuentos = CInt(If(IsNumeric(_descuentos), DecimalTexto(_descuentos.ToString), 0D)),
                .recargos = CInt(If(IsNumeric(_recargos), DecimalTexto(_recargos.ToString), 0D)),
                .neto = CInt(If(IsNumeric(_neto), DecimalTexto(_neto.ToString), 0D)),
                .iva = CInt(If(IsNumeric(_iva), DecimalTexto(_iva.ToString), 0D)),
                .total = CInt(If(IsNumeric(_total), DecimalTexto(_total.ToString), 0D)),
                .codpag = If(IsNumeric(_codpag), CInt(_codpag), 0),
                .plapag = If(IsNumeric(_plapag), CInt(_plapag), 0),
                .codlis = If(IsNumeric(_codlis), CInt(_codlis), 0),
                .codloc = If(IsNumeric(_codloc), CInt(_codloc), 0),
                .codcon = If(IsNumeric(_codcon), CInt(_codcon), 0),
                .codsuc = If(IsNumeric(_codsuc), CInt(_codsuc), 0),
                .exento = CInt(If(IsNumeric(_exento), DecimalTexto(_exento.ToString), 0D)),
                .codven = If(IsNumeric(_codven), CInt(_codven), 0),
                .pattra = If(Not String.IsNullOrEmpty(_pattra), _pattra, String.Empty),
                .ruttra = If(IsNumeric(_ruttra), CInt(_ruttra), 0),
                .digtra = If(Not String.IsNullOrEmpty(_digtra), _digtra, String.Empty),
                .dirdes = If(Not String.IsNullOrEmpty(_dirdes), _dirdes, String.Empty),
                .regdes = If(Not String.IsNullOrEmpty(_regdes), _regdes, String.Empty),
                .ciudes = If(Not String.IsNullOrEmpty(_ciudes), _ciudes, String.Empty),
                .comdes = If(Not String.IsNullOrEmpty(_comdes), _comdes, String.Empty),
                .coment = If(Not String.IsNullOrEmpty(_coment), _coment, String.Empty),
                .motivo = If(IsNumeric(_motivo), CInt(_motivo), 0),
                .codana = If(IsNumeric(_codana), CInt(_codana), 0),
                .fecref1 = If(Not String.IsNullOrEmpty(_fecref1), _fecref1, String.Empty),
                .fecref2 = If(Not String.IsNullOrEmpty(_fecref2), _fecref2, String.Empty),
                .fecref3 = If(Not String.IsNullOrEmpty(_fecref3), _fecref3, String.Empty),
                .fecref4 = If(Not String.IsNullOrEmpty(_fecref4), _fecref4, String.Empty),
                .fecref5 = If(Not String.IsNullOrEmpty(_fecref5), _fecref5, String.Empty),
                .bodori = bodori,
                .totimpadi = CInt(If(IsNumeric(_totimpadi), DecimalTexto(_totimpadi.ToString), 0D)),
                .saltarinvStock = If(IsNumeric(_saltarstock), _saltarstock, 0),
                .tipret = If(IsNumeric(_tipret), CInt(_tipret), 0),
                .ivaret = CInt(If(IsNumeric(_ivaret), DecimalTexto(_ivaret.ToString), 0D)),
                .seguro = If(IsNumeric(_seguro), CInt(_seguro), 0),
                .caja = If(IsNumeric(_caja), CInt(_caja), 0),
                .cajero = If(IsNumeric(_cajero), CInt(_cajero), 0),
                .pordescuento = CInt(If(IsNumeric(_pordescuento), DecimalTexto(_pordescuento.ToString), 0D)),
                .nuevo = CInt(IIf(nuevo, 1, 0)),
                .hordoc = If(Not String.IsNullOrEmpty(_fecdoc), _fecdoc.ToString("dd/MM/yyyy HH:mm:ss"), String.Empty),
                .origen = If(IsNumeric(_origen), CInt(_origen), 0),
                .utm = CInt(If(IsNumeric(_utm), DecimalTexto(_utm.ToString), 0D)),
                .poriva = CInt(If(IsNumeric(_poriva), DecimalTexto(_poriva.ToString), 0D)),
                .indicadorservicio = If(IsNumeric(_IndicadorServicio), CInt(_IndicadorServicio), 0),
                .formapagoexportacion = If(IsNumeric(_FormaPagoExportacion), CInt(_FormaPagoExportacion), 0),
                .identificadorexportacion = If(Not String.IsNullOrEmpty(_IdentificadorExportacion), _IdentificadorExportacion, String.Empty),
                .redondeo = If(IsNumeric(_redondeo), CInt(_redondeo), 0),
                .coditem = If(IsNumeric(_CodItem), _CodItem, 0),
                .esCompra = If(IsNumeric(_esCompra), _esCompra, 0)
                   }
            Result = True
        Catch ex As Exception
            Result = False
        End Try
        Return Result
    End Function
End Class
