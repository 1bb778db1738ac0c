Imports PrixusUtiles

''' <summary>
''' Holds one inventory document header as mostly String fields and moves it between those fields
''' and the database through _bd. Callers set the key fields first (numinv, plus coddoc or the
''' codigodoc value, depending on the method), then call a Leer variant to fill the rest, edit
''' properties, and call Grabar or GrabarOC to write it back. Every statement is built as literal
''' SQL text. Free-text values such as glosa and coment are quoted with single quotes doubled. Most
''' numeric values get a leading 0, so an empty field still yields a number.
''' </summary>
Public Class EncabezadoInventario
    ''' <summary>
    ''' Only MarcaImpreso sends _grudoc, and no read method fills it. Callers must set it through
    ''' the grudoc property before marking a document.
    ''' </summary>
    Dim _grudoc As String
    ''' <summary>
    ''' Read only by Leer, Ds_Plantilla, ConsultaEstadoSolicitud and ActualizaEstadoSolicitud.
    ''' Grabar, GrabarOC, Borrar, LeerKit, LeerSignature, UltimoDocto and MarcaImpreso take the
    ''' document code from codigodoc instead, so setting coddoc alone does not steer them.
    ''' </summary>
    Dim _coddoc As String
    Dim _codsii As String
    ''' <summary>
    ''' This is the document key in most reads and writes. Leer, LeerOden, LeerSignature and LeerKit
    ''' run no query when it is empty or Nothing, because Visual Basic compares Nothing as equal to
    ''' an empty string. UltimoDocto and BuscaSolicitud overwrite it with the number they find.
    ''' </summary>
    Dim _numinv As String
    Dim _numleg As String
    ''' <summary>
    ''' This is the only Date field. The read methods convert the column into it implicitly. Grabar
    ''' formats it with an explicit pattern, while GrabarOC relies on the default Date-to-String
    ''' conversion.
    ''' </summary>
    Dim _fecdoc As Date
    ''' <summary>
    ''' Grabar and GrabarOC append _rutcte with no quotes and no leading 0, so it must hold
    ''' non-empty numeric text there; an empty value would leave two adjacent commas in the argument
    ''' list. LeerOden prefixes it with 0 instead.
    ''' </summary>
    Dim _rutcte As String
    'referencia 1
    Dim _tipref1 As String
    ''' <summary>
    ''' Reference pairs 1 to 3 are loaded by Leer, LeerKit and LeerSignature and written by Grabar
    ''' and GrabarOC. Pairs 4 and 5 are only reachable through their properties; no method here
    ''' reads or sends them.
    ''' </summary>
    Dim _docref1 As String

    'referencia 2
    Dim _tipref2 As String
    Dim _docref2 As String

    'referencia 3
    Dim _tipref3 As String
    Dim _docref3 As String

    'referencia 4
    Dim _tipref4 As String
    Dim _docref4 As String

    'referencia 5
    Dim _tipref5 As String
    Dim _docref5 As String

    Dim _codmon As String
    Dim _monpar As String
    Dim _codbod As String
    Dim _boddes As String
    Dim _glosa As String
    Dim _fecven As String
    Dim _codcen As String
    Dim _flgimp As String
    ''' <summary>
    ''' The amounts are kept as text. When filled by Leer or LeerKit, a numeric column is converted
    ''' with the current culture, so a decimal can arrive as "1234,5". That is why Grabar swaps
    ''' commas for dots in several amounts before sending them, giving ",01234.5".
    ''' </summary>
    Dim _subtotal As String
    Dim _descuentos As String
    Dim _recargos As String
    Dim _neto As String
    Dim _iva As String
    Dim _total As String
    'adicionales
    Dim _subtotaladi As String
    ''' <summary>
    ''' The six adi amounts are sent by Grabar only when codigodoc is 6 to 8, and always by
    ''' GrabarOC. Leer and LeerKit fill them; LeerSignature does not.
    ''' </summary>
    Dim _descuentosadi As String
    Dim _recargosadi As String
    Dim _netoadi As String
    Dim _ivaadi As String
    Dim _totaladi As String
    Dim _codpag As String
    Dim _plapag As String
    Dim _codlis As String
    Dim _codloc As String
    Dim _tc As String
    Dim _tipcom As String
    Dim _numcom As String
    Dim _feccom As String
    ''' <summary>
    ''' Starts as an empty string and no read method loads it. Grabar and GrabarOC therefore send ''
    ''' for it unless a caller sets gloser.
    ''' </summary>
    Dim _gloser As String = ""
    Dim _coment As String
    Dim _codsuc As String
    ''' <summary>
    ''' The Integer 0 is converted implicitly to the String "0". A header that is never read or set
    ''' still sends ",00" for codcon, which the server reads as zero.
    ''' </summary>
    Dim _codcon As String = 0
    Dim _conpro As String
    Dim _exento As String
    Dim _codven As String
    Dim _loging As String
    Dim _fecing As String
    Dim _logmod As String
    Dim _fecmod As String

    Dim _Operatoria As String

    ''' <summary>
    ''' Leer and LeerKit load _estado, and Grabar sends it with a leading 0.
    ''' ActualizaEstadoSolicitud writes the estado column directly and does not update this field.
    ''' </summary>
    Dim _estado As String
    Dim _pattra As String
    Dim _ruttra As String
    Dim _digtra As String
    Dim _dirdes As String
    Dim _regdes As String
    Dim _ciudes As String
    Dim _comdes As String
    Dim _motivo As String

    Dim _codana As String

    ''' <summary>
    ''' fecref1 and fecref2 start as empty strings, while fecref3 to fecref5 start as Nothing. Only
    ''' LeerSignature fills references 1 to 3, and neither Grabar nor GrabarOC sends any of them.
    ''' </summary>
    Dim _fecref1 As String = ""
    Dim _fecref2 As String = ""
    Dim _fecref3 As String
    Dim _fecref4 As String
    Dim _fecref5 As String

    Dim _region As String
    Dim _ciudad As String
    Dim _comuna As String
    Dim _digcte As String
    Dim _nomcte As String
    Dim _gircte As String
    Dim _dirsuc As String
    Dim _maniva As String
    Dim _numinvfin As String

    Dim _timestamp As String

    Dim _url As String
    Dim _totimpadi As String
    Dim _tipret As String
    Dim _ivaret As String
    Dim _cantidad_total As String
    ''' <summary>
    ''' Grabar sends _tipo for codigodoc 6 to 8 and for 1, 4 and 111. It sends _item for 6 to 8 and
    ''' for any code outside the listed cases. Code 3 sends neither.
    ''' </summary>
    Dim _tipo As String
    Dim _numsol As String
    Dim _item As String
    ''' <summary>
    ''' Set from the cerrado column by Leer and LeerKit, and by CerrarAbrir after its update, where
    ''' an Integer such as 1 becomes "1".
    ''' </summary>
    Dim _cerrado As String
    Dim _motivoCierre As String

    ''' <summary>
    ''' These three fields, together with _codbod and _codven, are used only by GrabarQuiebreStock.
    ''' No read method fills them.
    ''' </summary>
    Dim _codbus As String
    Dim _codbar As String
    Dim _cantidadQuiebre As String

    ''' <summary>
    ''' Created in the constructor. Every method here except Ds_Plantilla goes through it, so one
    ''' instance shares this object across all its calls.
    ''' </summary>
    Dim _bd As BD
    ''' <summary>
    ''' Set to True after a read finds a row or after Grabar, GrabarOC or GrabarQuiebreStock report
    ''' success. Set to False when a read finds no row. No property exposes it.
    ''' </summary>
    Dim _isondatabase As Boolean
    ''' <summary>
    ''' Leer and LeerKit load it, and Grabar sends it only for codigodoc 6 to 8.
    ''' </summary>
    Dim _marcaexento As String

    ''' <summary>
    ''' Each instance builds its own _bd from strCon. Ds_Plantilla does not reuse it and opens a
    ''' separate connection from StrCon.
    ''' </summary>
    Public Sub New(ByVal strCon As String)
        _bd = New BD(strCon)
    End Sub

    Public Property tipref1() As String
        Get
            Return _tipref1
        End Get
        Set(ByVal value As String)
            _tipref1 = value
        End Set
    End Property
    Public Property Operatoria() As String
        Get
            Return _Operatoria
        End Get
        Set(ByVal value As String)
            _Operatoria = value
        End Set
    End Property


    Public Property docref1() As String
        Get
            Return _docref1
        End Get
        Set(ByVal value As String)
            _docref1 = value
        End Set
    End Property

    Public Property tipref2() As String
        Get
            Return _tipref2
        End Get
        Set(ByVal value As String)
            _tipref2 = value
        End Set
    End Property


    Public Property docref2() As String
        Get
            Return _docref2
        End Get
        Set(ByVal value As String)
            _docref2 = value
        End Set
    End Property

    Public Property tipref3() As String
        Get
            Return _tipref3
        End Get
        Set(ByVal value As String)
            _tipref3 = value
        End Set
    End Property


    Public Property docref3() As String
        Get
            Return _docref3
        End Get
        Set(ByVal value As String)
            _docref3 = value
        End Set
    End Property

    Public Property tipref4() As String
        Get
            Return _tipref4
        End Get
        Set(ByVal value As String)
            _tipref4 = value
        End Set
    End Property


    Public Property docref4() As String
        Get
            Return _docref4
        End Get
        Set(ByVal value As String)
            _docref4 = value
        End Set
    End Property

    Public Property tipref5() As String
        Get
            Return _tipref5
        End Get
        Set(ByVal value As String)
            _tipref5 = value
        End Set
    End Property

    Public Property docref5() As String
        Get
            Return _docref5
        End Get
        Set(ByVal value As String)
            _docref5 = value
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

    Public Property flgimp() As String
        Get
            Return _flgimp
        End Get
        Set(ByVal value As String)
            _flgimp = value
        End Set
    End Property

    Public Property tc() As String
        Get
            Return _tc
        End Get
        Set(ByVal value As String)
            _tc = value
        End Set
    End Property

    Public Property tipcom() As String
        Get
            Return _tipcom
        End Get
        Set(ByVal value As String)
            _tipcom = value
        End Set
    End Property

    Public Property numcom() As String
        Get
            Return _numcom
        End Get
        Set(ByVal value As String)
            _numcom = value
        End Set
    End Property

    Public Property feccom() As String
        Get
            Return _feccom
        End Get
        Set(ByVal value As String)
            _feccom = value
        End Set
    End Property

    Public Property gloser() As String
        Get
            Return _gloser
        End Get
        Set(ByVal value As String)
            _gloser = value
        End Set
    End Property

    Public Property loging() As String
        Get
            Return _loging
        End Get
        Set(ByVal value As String)
            _loging = value
        End Set
    End Property

    Public Property fecing() As String
        Get
            Return _fecing
        End Get
        Set(ByVal value As String)
            _fecing = value
        End Set
    End Property

    Public Property logmod() As String
        Get
            Return _logmod
        End Get
        Set(ByVal value As String)
            _logmod = value
        End Set
    End Property

    Public Property fecmod() As String
        Get
            Return _fecmod
        End Get
        Set(ByVal value As String)
            _fecmod = value
        End Set
    End Property


    Public Property fecven() As String
        Get
            Return _fecven
        End Get
        Set(ByVal value As String)
            _fecven = value
        End Set
    End Property

    Public Property numleg() As String
        Get
            Return _numleg
        End Get
        Set(ByVal value As String)
            _numleg = value
        End Set
    End Property

    Public Property grudoc() As String
        Get
            Return _grudoc
        End Get
        Set(ByVal value As String)
            _grudoc = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this changes only the methods that read _coddoc. See the field for which methods use
    ''' codigodoc instead.
    ''' </summary>
    Public Property coddoc() As String
        Get
            Return _coddoc
        End Get
        Set(ByVal value As String)
            _coddoc = value
        End Set
    End Property

    Public Property codsii() As String
        Get
            Return _codsii
        End Get
        Set(ByVal value As String)
            _codsii = value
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

    ''' <summary>
    ''' Must hold numeric text before any read or write. Grabar, Borrar, CerrarAbrir's callers and
    ''' the SQL texts all put it into the statement unquoted.
    ''' </summary>
    Public Property numinv() As String
        Get
            Return _numinv
        End Get
        Set(ByVal value As String)
            _numinv = value
        End Set
    End Property

    Public Property numinvfin() As String
        Get
            Return _numinvfin
        End Get
        Set(ByVal value As String)
            _numinvfin = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as a real Date, unlike the other date-like fields (fecven, feccom, fecing, fecmod),
    ''' which stay plain strings and are sent as they stand.
    ''' </summary>
    Public Property fecdoc() As Date
        Get
            Return _fecdoc
        End Get
        Set(ByVal value As Date)
            _fecdoc = value
        End Set
    End Property

    Public Property rutcte() As String
        Get
            Return _rutcte
        End Get
        Set(ByVal value As String)
            _rutcte = value
        End Set
    End Property

    Public Property codmon() As String
        Get
            Return _codmon
        End Get
        Set(ByVal value As String)
            _codmon = value
        End Set
    End Property

    Public Property monpar() As String
        Get
            Return _monpar
        End Get
        Set(ByVal value As String)
            _monpar = value
        End Set
    End Property


    Public Property subtotal() As String
        Get
            Return _subtotal
        End Get
        Set(ByVal value As String)
            _subtotal = value
        End Set
    End Property

    Public Property descuentos() As String
        Get
            Return _descuentos
        End Get
        Set(ByVal value As String)
            _descuentos = value
        End Set
    End Property

    Public Property recargos() As String
        Get
            Return _recargos
        End Get
        Set(ByVal value As String)
            _recargos = value
        End Set
    End Property

    Public Property neto() As String
        Get
            Return _neto
        End Get
        Set(ByVal value As String)
            _neto = value
        End Set
    End Property

    Public Property iva() As String
        Get
            Return _iva
        End Get
        Set(ByVal value As String)
            _iva = value
        End Set
    End Property

    Public Property total() As String
        Get
            Return _total
        End Get
        Set(ByVal value As String)
            _total = value
        End Set
    End Property

    Public Property subtotaladi() As String
        Get
            Return _subtotaladi
        End Get
        Set(ByVal value As String)
            _subtotaladi = value
        End Set
    End Property

    Public Property descuentosadi() As String
        Get
            Return _descuentosadi
        End Get
        Set(ByVal value As String)
            _descuentosadi = value
        End Set
    End Property

    Public Property recargosadi() As String
        Get
            Return _recargosadi
        End Get
        Set(ByVal value As String)
            _recargosadi = value
        End Set
    End Property

    Public Property netoadi() As String
        Get
            Return _netoadi
        End Get
        Set(ByVal value As String)
            _netoadi = value
        End Set
    End Property

    Public Property ivaadi() As String
        Get
            Return _ivaadi
        End Get
        Set(ByVal value As String)
            _ivaadi = value
        End Set
    End Property

    Public Property totaladi() As String
        Get
            Return _totaladi
        End Get
        Set(ByVal value As String)
            _totaladi = value
        End Set
    End Property

    Public Property codpag() As String
        Get
            Return _codpag
        End Get
        Set(ByVal value As String)
            _codpag = value
        End Set
    End Property

    Public Property plapag() As String
        Get
            Return _plapag
        End Get
        Set(ByVal value As String)
            _plapag = value
        End Set
    End Property


    Public Property codlis() As String
        Get
            Return _codlis
        End Get
        Set(ByVal value As String)
            _codlis = value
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

    Public Property boddes() As String
        Get
            Return _boddes
        End Get
        Set(ByVal value As String)
            _boddes = value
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

    Public Property coment() As String
        Get
            Return _coment
        End Get
        Set(ByVal value As String)
            _coment = value
        End Set
    End Property

    Public Property codsuc() As String
        Get
            Return _codsuc
        End Get
        Set(ByVal value As String)
            _codsuc = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to "0" from the field initializer. Leer and LeerKit replace it only when the column
    ''' is not null.
    ''' </summary>
    Public Property codcon() As String
        Get
            Return _codcon
        End Get
        Set(ByVal value As String)
            _codcon = value
        End Set
    End Property

    Public Property conpro() As String
        Get
            Return _conpro
        End Get
        Set(ByVal value As String)
            _conpro = value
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

    Public Property codven() As String
        Get
            Return _codven
        End Get
        Set(ByVal value As String)
            _codven = value
        End Set
    End Property

    Public Property pattra() As String
        Get
            Return _pattra
        End Get
        Set(ByVal value As String)
            _pattra = value
        End Set
    End Property

    Public Property ruttra() As String
        Get
            Return _ruttra
        End Get
        Set(ByVal value As String)
            _ruttra = value
        End Set
    End Property

    Public Property digtra() As String
        Get
            Return _digtra
        End Get
        Set(ByVal value As String)
            _digtra = value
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

    Public Property regdes() As String
        Get
            Return _regdes
        End Get
        Set(ByVal value As String)
            _regdes = value
        End Set
    End Property

    Public Property ciudes() As String
        Get
            Return _ciudes
        End Get
        Set(ByVal value As String)
            _ciudes = value
        End Set
    End Property
    Public Property comdes() As String
        Get
            Return _comdes
        End Get
        Set(ByVal value As String)
            _comdes = value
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

    Public Property motivo() As String
        Get
            Return _motivo
        End Get
        Set(ByVal value As String)
            _motivo = value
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

    Public Property fecref1() As String
        Get
            Return _fecref1
        End Get
        Set(ByVal value As String)
            _fecref1 = value
        End Set
    End Property

    Public Property fecref2() As String
        Get
            Return _fecref2
        End Get
        Set(ByVal value As String)
            _fecref2 = value
        End Set
    End Property

    Public Property fecref3() As String
        Get
            Return _fecref3
        End Get
        Set(ByVal value As String)
            _fecref3 = value
        End Set
    End Property

    Public Property fecref4() As String
        Get
            Return _fecref4
        End Get
        Set(ByVal value As String)
            _fecref4 = value
        End Set
    End Property

    Public Property fecref5() As String
        Get
            Return _fecref5
        End Get
        Set(ByVal value As String)
            _fecref5 = value
        End Set
    End Property

    Public Property region() As String
        Get
            Return _region
        End Get
        Set(ByVal value As String)
            _region = value
        End Set
    End Property

    Public Property ciudad() As String
        Get
            Return _ciudad
        End Get
        Set(ByVal value As String)
            _ciudad = value
        End Set
    End Property

    Public Property comuna() As String
        Get
            Return _comuna
        End Get
        Set(ByVal value As String)
            _comuna = value
        End Set
    End Property

    Public Property digcte() As String
        Get
            Return _digcte
        End Get
        Set(ByVal value As String)
            _digcte = value
        End Set
    End Property

    Public Property nomcte() As String
        Get
            Return _nomcte
        End Get
        Set(ByVal value As String)
            _nomcte = value
        End Set
    End Property

    Public Property gircte() As String
        Get
            Return _gircte
        End Get
        Set(ByVal value As String)
            _gircte = value
        End Set
    End Property

    Public Property dirsuc() As String
        Get
            Return _dirsuc
        End Get
        Set(ByVal value As String)
            _dirsuc = value
        End Set
    End Property
    Public Property maniva() As String
        Get
            Return _maniva
        End Get
        Set(ByVal value As String)
            _maniva = value
        End Set
    End Property

    Public Property timestamp() As String
        Get
            Return _timestamp
        End Get
        Set(ByVal value As String)
            _timestamp = value
        End Set
    End Property

    Public Property url() As String
        Get
            Return _url
        End Get
        Set(ByVal value As String)
            _url = value
        End Set
    End Property
    Public Property ivaret() As String
        Get
            Return _ivaret
        End Get
        Set(ByVal value As String)
            _ivaret = value
        End Set
    End Property
    Public Property tipret() As String
        Get
            Return _tipret
        End Get
        Set(ByVal value As String)
            _tipret = value
        End Set
    End Property
    Public Property cantidad_total() As String
        Get
            Return _cantidad_total
        End Get
        Set(ByVal value As String)
            _cantidad_total = value
        End Set
    End Property
    Public Property tipo() As String
        Get
            Return _tipo
        End Get
        Set(ByVal value As String)
            _tipo = value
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
    Public Property item() As String
        Get
            Return _item
        End Get
        Set(ByVal value As String)
            _item = value
        End Set
    End Property
    Public Property cerrado() As String
        Get
            Return _cerrado
        End Get
        Set(ByVal value As String)
            _cerrado = value
        End Set
    End Property
    ''' <summary>
    ''' CerrarAbrir writes this text into the MotivoCierre column with single quotes doubled, so set
    ''' it before closing or reopening a document.
    ''' </summary>
    Public Property motivoCierre() As String
        Get
            Return _motivoCierre
        End Get
        Set(ByVal value As String)
            _motivoCierre = value
        End Set
    End Property
    Public Property marcaexento() As String
        Get
            Return _marcaexento
        End Get
        Set(ByVal value As String)
            _marcaexento = value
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
    Public Property codbus() As String
        Get
            Return _codbus
        End Get
        Set(ByVal value As String)
            _codbus = value
        End Set
    End Property
    Public Property codbar() As String
        Get
            Return _codbar
        End Get
        Set(ByVal value As String)
            _codbar = value
        End Set
    End Property
    ''' <summary>
    ''' GrabarQuiebreStock sends this through F2_FormattedValue with a leading 0. It is not read
    ''' back from the database anywhere here.
    ''' </summary>
    Public Property cantidadQuiebre() As String
        Get
            Return _cantidadQuiebre
        End Get
        Set(ByVal value As String)
            _cantidadQuiebre = value
        End Set
    End Property

    ''' <summary>
    ''' Checks whether sp_InvEncabezado_SelOrden returns a row for the current numinv and customer,
    ''' with document code 6 fixed in the text. Only _isondatabase and the result change; no columns
    ''' are copied into fields. With an empty numinv no query runs and the function returns False,
    ''' the default value of a Boolean function result that is never assigned.
    ''' </summary>
    Public Function LeerOden() As Boolean
        Dim sentencia As String = "exec sp_InvEncabezado_SelOrden "
        sentencia &= 6
        sentencia += ", " & _numinv
        ' An unset customer becomes 0 here. For example, "12345" becomes "012345", which the
        ' server still reads as 12345.
        sentencia += ", 0" & _rutcte

        If _numinv <> "" Then
            Dim dr As SqlClient.SqlDataReader
            dr = _bd.obtenerDatos(sentencia, 180)
            If dr.Read Then
                _isondatabase = True
                LeerOden = True
            Else
                _isondatabase = False
                LeerOden = False
            End If
            dr.Close()
            _bd.CerrarBD()
        End If
    End Function
    ''' <summary>
    ''' Loads the header identified by _coddoc and _numinv from sp_InvEncabezado_Sel into the
    ''' fields. Each column is copied only when it is not DBNull, so a null column keeps the field's
    ''' previous value, and reusing one instance for a second document can carry values over from
    ''' the first. It does not touch numleg, codlis, flgimp, gloser, the reference dates, or
    ''' references 4 and 5. Returns True only when a row is found.
    ''' </summary>
    Public Function Leer() As Boolean
        Dim sentencia As String = "exec sp_InvEncabezado_Sel "
        ' _coddoc and _numinv go in unquoted, so both must be numeric text for the statement to
        ' parse.
        sentencia += _coddoc
        sentencia += ", " & _numinv


        If _numinv <> "" Then

            Dim dr As SqlClient.SqlDataReader
            dr = _bd.obtenerDatos(sentencia, 180)
            ' Only the first row is used. If the procedure returned more rows, the rest would be
            ' ignored.
            If dr.Read Then
                ' Every name read below must exist in the result set, because the SqlDataReader
                ' indexer throws IndexOutOfRangeException for an unknown column. Adding a name
                ' here needs the procedure to return it too.
                If Not IsDBNull(dr("fecdoc")) Then
                    ' The column is converted implicitly to Date. Columns read into String fields
                    ' are converted with the current culture, which is where comma decimals in the
                    ' amounts come from.
                    _fecdoc = dr("fecdoc")
                End If
                If Not IsDBNull(dr("rutcte")) Then
                    _rutcte = dr("rutcte")
                End If
                If Not IsDBNull(dr("tipref1")) Then
                    _tipref1 = dr("tipref1")
                End If
                If Not IsDBNull(dr("docref1")) Then
                    _docref1 = dr("docref1")
                End If
                If Not IsDBNull(dr("tipref2")) Then
                    _tipref2 = dr("tipref2")
                End If
                If Not IsDBNull(dr("docref2")) Then
                    _docref2 = dr("docref2")
                End If
                If Not IsDBNull(dr("tipref3")) Then
                    _tipref3 = dr("tipref3")
                End If
                If Not IsDBNull(dr("docref3")) Then
                    _docref3 = dr("docref3")
                End If
                If Not IsDBNull(dr("fecven")) Then
                    _fecven = dr("fecven")
                End If
                If Not IsDBNull(dr("codmon")) Then
                    _codmon = dr("codmon")
                End If
                If Not IsDBNull(dr("codcen")) Then
                    _codcen = dr("codcen")
                End If
                If Not IsDBNull(dr("boddes")) Then
                    _boddes = dr("boddes")
                End If
                If Not IsDBNull(dr("monpar")) Then
                    _monpar = dr("monpar")
                End If
                If Not IsDBNull(dr("codbod")) Then
                    _codbod = dr("codbod")
                End If
                If Not IsDBNull(dr("glosa")) Then
                    _glosa = dr("glosa")
                End If
                If Not IsDBNull(dr("estado")) Then
                    _estado = dr("estado")
                End If
                If Not IsDBNull(dr("subtotal")) Then
                    _subtotal = dr("subtotal")
                End If
                If Not IsDBNull(dr("descuentos")) Then
                    _descuentos = dr("descuentos")
                End If
                If Not IsDBNull(dr("recargos")) Then
                    _recargos = dr("recargos")
                End If
                If Not IsDBNull(dr("neto")) Then
                    _neto = dr("neto")
                End If
                If Not IsDBNull(dr("iva")) Then
                    _iva = dr("iva")
                End If
                If Not IsDBNull(dr("total")) Then
                    _total = dr("total")
                End If
                If Not IsDBNull(dr("cantidad_total")) Then
                    _cantidad_total = dr("cantidad_total")
                End If
                If Not IsDBNull(dr("subtotaladi")) Then
                    _subtotaladi = dr("subtotaladi")
                End If
                If Not IsDBNull(dr("descuentosadi")) Then
                    _descuentosadi = dr("descuentosadi")
                End If
                If Not IsDBNull(dr("recargosadi")) Then
                    _recargosadi = dr("recargosadi")
                End If
                If Not IsDBNull(dr("netoadi")) Then
                    _netoadi = dr("netoadi")
                End If
                If Not IsDBNull(dr("ivaadi")) Then
                    _ivaadi = dr("ivaadi")
                End If
                If Not IsDBNull(dr("totaladi")) Then
                    _totaladi = dr("totaladi")
                End If
                If Not IsDBNull(dr("codpag")) Then
                    _codpag = dr("codpag")
                End If
                If Not IsDBNull(dr("plapag")) Then
                    _plapag = dr("plapag")
                End If
                If Not IsDBNull(dr("coment")) Then
                    _coment = dr("coment")
                End If
                If Not IsDBNull(dr("codsuc")) Then
                    _codsuc = dr("codsuc")
                End If
                If Not IsDBNull(dr("codcon")) Then
                    _codcon = dr("codcon")
                End If
                If Not IsDBNull(dr("conpro")) Then
                    _conpro = dr("conpro")
                End If
                If Not IsDBNull(dr("exento")) Then
                    _exento = dr("exento")
                End If
                'agregado para eliminacion de encabezado cuando ya no quedan detalles
                If Not IsDBNull(dr("tipo")) Then
                    _tipo = dr("tipo")
                End If

                If Not IsDBNull(dr("item")) Then
                    _item = dr("item")
                End If

                If Not IsDBNull(dr("cerrado")) Then
                    _cerrado = dr("cerrado")
                End If
                If Not IsDBNull(dr("motivoCierre")) Then
                    _motivoCierre = dr("motivoCierre")
                End If
                If Not IsDBNull(dr("marcaexento")) Then
                    _marcaexento = dr("marcaexento")
                End If

                ' Reached whenever a row exists, however many of its columns were null.
                _isondatabase = True
                Leer = True
            Else
                _isondatabase = False
                Leer = False
            End If
            dr.Close()
            _bd.CerrarBD()
        End If

    End Function

    ''' <summary>
    ''' Loads a different set of fields from sp_Vendocumento_signature_enc, sending codigodoc, a
    ''' fixed 50 and _numinv. Besides dates, totals and references 1 to 3, it fills codsii, digcte,
    ''' nomcte, gircte, dirsuc, the reference dates, motivo and maniva, which Leer leaves alone. The
    ''' same rule holds: a null column keeps the field's old value. With an empty numinv it returns
    ''' False without querying.
    ''' </summary>
    Public Function LeerSignature() As Boolean
        'Para buscar las referencias de las facturas pertinentes a las nc y nd
        Dim resp As Boolean = False
        Dim sentencia As String = "exec sp_Vendocumento_signature_enc "
        sentencia += codigodoc
        sentencia += ", 50"
        sentencia += ", " & _numinv

        If _numinv <> "" Then

            Dim dr As SqlClient.SqlDataReader
            dr = _bd.obtenerDatos(sentencia, 180)
            If dr.Read Then
                If Not IsDBNull(dr("codsii")) Then
                    _codsii = dr("codsii")
                End If

                If Not IsDBNull(dr("fecdoc")) Then
                    _fecdoc = dr("fecdoc")
                End If
                If Not IsDBNull(dr("codpag")) Then
                    _codpag = dr("codpag")
                End If
                If Not IsDBNull(dr("fecven")) Then
                    _fecven = dr("fecven")
                End If


                If Not IsDBNull(dr("rutcte")) Then
                    _rutcte = dr("rutcte")
                End If
                If Not IsDBNull(dr("digcte")) Then
                    _digcte = dr("digcte")
                End If
                If Not IsDBNull(dr("nomcte")) Then
                    _nomcte = dr("nomcte")
                End If
                If Not IsDBNull(dr("gircte")) Then
                    _gircte = dr("gircte")
                End If
                If Not IsDBNull(dr("dirsuc")) Then
                    _dirsuc = dr("dirsuc")
                End If

                If Not IsDBNull(dr("subtotal")) Then
                    _subtotal = dr("subtotal")
                End If
                If Not IsDBNull(dr("exento")) Then
                    _exento = dr("exento")
                End If
                If Not IsDBNull(dr("descuentos")) Then
                    _descuentos = dr("descuentos")
                End If
                If Not IsDBNull(dr("total")) Then
                    _total = dr("total")
                End If
                If Not IsDBNull(dr("iva")) Then
                    _iva = dr("iva")
                End If

                If Not IsDBNull(dr("coment")) Then
                    _coment = dr("coment")
                End If
                If Not IsDBNull(dr("tipref1")) Then
                    _tipref1 = dr("tipref1")
                End If
                If Not IsDBNull(dr("docref1")) Then
                    _docref1 = dr("docref1")
                End If
                ' fecref1 to fecref3 are filled only here. Their starting values differ: "" for
                ' the first two and Nothing for the third.
                If Not IsDBNull(dr("fecref1")) Then
                    _fecref1 = dr("fecref1")
                End If
                If Not IsDBNull(dr("tipref2")) Then
                    _tipref2 = dr("tipref2")
                End If
                If Not IsDBNull(dr("docref2")) Then
                    _docref2 = dr("docref2")
                End If
                If Not IsDBNull(dr("fecref2")) Then
                    _fecref2 = dr("fecref2")
                End If
                If Not IsDBNull(dr("tipref3")) Then
                    _tipref3 = dr("tipref3")
                End If
                If Not IsDBNull(dr("docref3")) Then
                    _docref3 = dr("docref3")
                End If
                If Not IsDBNull(dr("fecref3")) Then
                    _fecref3 = dr("fecref3")
                End If

                If Not IsDBNull(dr("motivo")) Then
                    _motivo = dr("motivo")
                End If
                If Not IsDBNull(dr("maniva")) Then
                    _maniva = dr("maniva")
                End If
                If Not IsDBNull(dr("neto")) Then
                    _neto = dr("neto")
                End If
                _isondatabase = True
                resp = True
            Else
                _isondatabase = False
                resp = False
            End If
            dr.Close()

        End If
        Return resp
    End Function

    ''' <summary>
    ''' Writes quehago into cerrado and _motivoCierre into MotivoCierre for the row matching the
    ''' codigodoc and numero parameters, then mirrors quehago into _cerrado. Here codigodoc is a
    ''' parameter, so it shadows the codigodoc used by the other methods, and _coddoc and _numinv
    ''' play no part. Returns True in every case, whatever _bd.EjecutarSQL reports.
    ''' </summary>
    Public Function CerrarAbrir(ByVal codigodoc As Integer, ByVal numero As Integer, ByVal quehago As Integer) As Boolean
        Dim sentencia As String
        sentencia = "UPDATE invEncabezado "
        sentencia = sentencia & " SET  cerrado = " & quehago
        ' Doubling single quotes keeps the text inside one SQL literal. For example, a reason
        ' typed as ab'c is sent as 'ab''c'.
        sentencia = sentencia & " ,MotivoCierre = '" & Replace(_motivoCierre, "'", "''") & "' "
        sentencia = sentencia & " WHERE (coddoc = " & codigodoc & ") "
        sentencia = sentencia & " AND   (numinv = " & numero & ") "
        _bd.EjecutarSQL(sentencia, False, True)
        _cerrado = quehago
        Return True
    End Function

    ''' <summary>
    ''' Writes the header through one of four stored procedures chosen from codigodoc, passing the
    ''' fields as one positional argument list. Each procedure expects its own list, so the two
    ''' Select Case blocks and the adi If block must stay in step. Codes 6 to 8 add the six adi
    ''' amounts plus tipo, marcaexento and item. Code 3 adds none of these. Codes 1, 4 and 111 add
    ''' tipo, and any other code adds item. Returns True and marks _isondatabase only on reported
    ''' success.
    ''' </summary>
    Public Function Grabar(ByVal bodori As Integer, ByVal desori As Integer, ByVal nuevo As Boolean) As Boolean
        ' These three fields get "0" when Nothing, so the .Replace calls below do not throw on
        ' them. _total, _cantidad_total and, for codes 6 to 8, the adi amounts get no such default
        ' and must be set, by a property or a read, before calling Grabar.
        If IsNothing(_totimpadi) Then _totimpadi = 0
        If IsNothing(_recargos) Then _recargos = 0
        If IsNothing(_exento) Then _exento = 0

        Dim sentencia As String

        ' For example, codigodoc 7 selects the _N procedure, 3 selects _T, 111 selects _A, and 2
        ' falls through to _R.
        Select Case codigodoc
            Case 6 To 8
                sentencia = "exec sp_InvGrabar_Encabezado_N "
            Case 3
                sentencia = "exec sp_InvGrabar_Encabezado_T "
            Case 1, 4, 111
                sentencia = "exec sp_InvGrabar_Encabezado_A "
            Case Else
                sentencia = "exec sp_InvGrabar_Encabezado_R "
        End Select

        sentencia += codigodoc
        ' _numinv and _rutcte carry no 0 prefix, so they must be non-empty. The ",0" prefix used
        ' on the other numeric fields turns an empty field into 0 and "15" into "015", which is
        ' still read as 15.
        sentencia = sentencia & "," & _numinv
        sentencia = sentencia & ",0" & _numleg
        ' The pattern fixes the order as day, month, year with time to milliseconds. The '/' in a
        ' .NET custom pattern is replaced by the current culture's date separator, so the
        ' separator can still vary.
        sentencia += ",'" & _fecdoc.ToString("dd/MM/yyyy HH:mm:ss.fff") & "'"
        ' Sent as whatever text _fecven holds, including a value converted from the database by
        ' Leer in the current culture.
        sentencia = sentencia & ",'" & _fecven & "'"
        sentencia = sentencia & "," & _rutcte
        sentencia = sentencia & ",0" & _tipref1
        sentencia = sentencia & ",0" & _docref1
        sentencia = sentencia & ",0" & _tipref2
        sentencia = sentencia & ",0" & _docref2
        sentencia = sentencia & ",0" & _tipref3
        sentencia = sentencia & ",0" & _docref3
        sentencia = sentencia & ",0" & _codmon
        sentencia = sentencia & ",0" & _monpar
        sentencia = sentencia & ",0" & _codbod
        sentencia = sentencia & ",0" & _boddes
        sentencia = sentencia & ",0" & _codcen
        sentencia = sentencia & ",'" & _flgimp & "'"
        ' glosa, gloser and coment have single quotes doubled. _flgimp and _fecven are quoted as
        ' they stand.
        sentencia = sentencia & ",'" & Replace(_glosa, "'", "''") & "'"
        sentencia = sentencia & ",'" & Replace(_gloser, "'", "''") & "'"
        sentencia = sentencia & ",0" & _subtotal
        sentencia = sentencia & ",0" & _descuentos
        ' Only some amounts get the comma-to-dot swap. For example, "1234,5" becomes ",01234.5",
        ' so the decimal comma cannot split one argument into two.
        sentencia = sentencia & ",0" & _recargos.Replace(",", ".")
        sentencia = sentencia & ",0" & _neto
        sentencia = sentencia & ",0" & _iva
        sentencia = sentencia & ",0" & _total.Replace(",", ".")
        sentencia = sentencia & ",0" & _cantidad_total.Replace(",", ".")

        ' These six arguments appear only for the codes that use the _N procedure, matching its
        ' longer parameter list.
        If codigodoc >= 6 And codigodoc <= 8 Then
            sentencia = sentencia & ",0" & _subtotaladi.Replace(",", ".")
            sentencia = sentencia & ",0" & _descuentosadi.Replace(",", ".")
            sentencia = sentencia & ",0" & _recargosadi.Replace(",", ".")
            sentencia = sentencia & ",0" & _netoadi.Replace(",", ".")
            sentencia = sentencia & ",0" & _ivaadi.Replace(",", ".")
            sentencia = sentencia & ",0" & _totaladi.Replace(",", ".")
        End If

        sentencia = sentencia & ",0" & _estado
        sentencia = sentencia & ",0" & _codpag
        sentencia = sentencia & ",0" & _plapag
        sentencia = sentencia & ",0" & _codlis
        sentencia = sentencia & ",'" & Replace(_coment, "'", "''") & "'"
        sentencia = sentencia & ",0" & _codsuc
        sentencia = sentencia & ",0" & _codcon
        sentencia = sentencia & ",0" & _conpro
        sentencia = sentencia & ",0" & _exento.Replace(",", ".")
        ' The same login_id and today's short date are sent for both the creation and the
        ' modification pair on every save, new or not. The _loging, _fecing, _logmod and _fecmod
        ' fields are never sent. ToShortDateString follows the current culture's pattern.
        sentencia = sentencia & ",'" & login_id & "'"
        sentencia = sentencia & ",'" & Today.ToShortDateString.ToString.Trim & "'"
        sentencia = sentencia & ",'" & login_id & "'"
        sentencia = sentencia & ",'" & Today.ToShortDateString.ToString.Trim & "'"

        ' bodori and desori are Integers. With the 0 prefix, 5 becomes "05".
        sentencia = sentencia & ",0" & bodori
        sentencia = sentencia & ",0" & desori

        Select Case codigodoc
            Case 6 To 8
                sentencia = sentencia & ",0" & _tipo
                sentencia = sentencia & ",0" & _marcaexento
                sentencia = sentencia & ",0" & _item
            ' Code 3 adds no extra argument here, so its parameter list ends with the two
            ' warehouses, then totimpadi and the new flag.
            Case 3

            Case 1, 4, 111
                sentencia = sentencia & ",0" & _tipo
            Case Else
                sentencia = sentencia & ",0" & _item
        End Select
        sentencia = sentencia & ",0" & _totimpadi.Replace(",", ".")
        ' The flag goes out as ", 01" for a new header and ", 00" otherwise. Grabar also passes
        ' nuevo as the second argument of EjecutarSQL, whereas GrabarOC always passes False there.
        sentencia += ", 0" & IIf(nuevo, 1, 0)
        If _bd.EjecutarSQL(sentencia, nuevo, True) Then
            _isondatabase = True
            Return True
        Else

            Return False
        End If
    End Function

    ''' <summary>
    ''' Writes the header through sp_InvGrabar_Encabezado_OC whatever codigodoc is. It always sends
    ''' the six adi amounts and never tipo, marcaexento or item. Unlike Grabar, it gives no default
    ''' to Nothing fields and swaps commas only in totimpadi. So _totimpadi must be set, or its
    ''' Replace throws, and the other amounts must already use a dot or no decimal separator.
    ''' </summary>
    Public Function GrabarOC(ByVal bodori As Integer, ByVal desori As Integer, ByVal nuevo As Boolean) As Boolean
        Dim sentencia As String

        sentencia = "exec sp_InvGrabar_Encabezado_OC "
        sentencia += codigodoc
        sentencia = sentencia & "," & _numinv
        sentencia = sentencia & ",0" & _numleg
        ' The Date is turned into text by Visual Basic's default Date-to-String rules for the
        ' current culture, not by the fixed pattern that Grabar uses.
        sentencia = sentencia & ",'" & _fecdoc & "'"
        sentencia = sentencia & ",'" & _fecven & "'"
        sentencia = sentencia & "," & _rutcte
        sentencia = sentencia & ",0" & _tipref1
        sentencia = sentencia & ",0" & _docref1
        sentencia = sentencia & ",0" & _tipref2
        sentencia = sentencia & ",0" & _docref2
        sentencia = sentencia & ",0" & _tipref3
        sentencia = sentencia & ",0" & _docref3
        sentencia = sentencia & ",0" & _codmon
        sentencia = sentencia & ",0" & _monpar
        sentencia = sentencia & ",0" & _codbod
        sentencia = sentencia & ",0" & _boddes
        sentencia = sentencia & ",0" & _codcen
        sentencia = sentencia & ",'" & _flgimp & "'"
        sentencia = sentencia & ",'" & Replace(_glosa, "'", "''") & "'"
        sentencia = sentencia & ",'" & Replace(_gloser, "'", "''") & "'"
        sentencia = sentencia & ",0" & _subtotal
        sentencia = sentencia & ",0" & _descuentos
        sentencia = sentencia & ",0" & _recargos
        sentencia = sentencia & ",0" & _neto
        sentencia = sentencia & ",0" & _iva
        sentencia = sentencia & ",0" & _total
        sentencia = sentencia & ",0" & _cantidad_total
        sentencia = sentencia & ",0" & _subtotaladi
        sentencia = sentencia & ",0" & _descuentosadi
        sentencia = sentencia & ",0" & _recargosadi
        sentencia = sentencia & ",0" & _netoadi
        sentencia = sentencia & ",0" & _ivaadi
        sentencia = sentencia & ",0" & _totaladi
        sentencia = sentencia & ",0" & _estado
        sentencia = sentencia & ",0" & _codpag
        sentencia = sentencia & ",0" & _plapag
        sentencia = sentencia & ",0" & _codlis
        sentencia = sentencia & ",'" & Replace(_coment, "'", "''") & "'"
        sentencia = sentencia & ",0" & _codsuc
        sentencia = sentencia & ",0" & _codcon
        sentencia = sentencia & ",0" & _conpro
        sentencia = sentencia & ",0" & _exento
        sentencia = sentencia & ",'" & login_id & "'"
        sentencia = sentencia & ",'" & Today.ToShortDateString.ToString.Trim & "'"
        sentencia = sentencia & ",'" & login_id & "'"
        sentencia = sentencia & ",'" & Today.ToShortDateString.ToString.Trim & "'"
        sentencia = sentencia & ",0" & bodori
        sentencia = sentencia & ",0" & desori
        sentencia = sentencia & ",0" & _totimpadi.Replace(",", ".")
        sentencia += ", 0" & IIf(nuevo, 1, 0)
        ' Returns False as soon as the call reports failure, leaving _isondatabase unchanged.
        If Not _bd.EjecutarSQL(sentencia, False, True) Then Return False
        _isondatabase = True
        Return True
    End Function

    ''' <summary>
    ''' Deletes the document through a procedure chosen from codigodoc: 6 to 8 use _N, 3 uses _T, 1
    ''' and 4 use _R, and any other code, 111 included, uses _A. It sends codigodoc, _numinv and
    ''' both warehouses. The result of _bd.EjecutarSQL is returned directly.
    ''' </summary>
    Public Function Borrar() As Boolean
        Dim sentencia As String
        Select Case codigodoc
            Case 6 To 8
                sentencia = "exec sp_InvBorrar_Documento_N "
            Case 3
                sentencia = "exec sp_InvBorrar_Documento_T "
            Case 1, 4
                sentencia = "exec sp_InvBorrar_Documento_R "
            Case Else
                sentencia = "exec sp_InvBorrar_Documento_A "
        End Select
        sentencia += codigodoc
        sentencia = sentencia & "," & _numinv
        ' An unset warehouse goes out as 0 because of the prefix. For example, codbod "2" becomes
        ' "02".
        sentencia = sentencia & ",0" & _codbod
        sentencia = sentencia & ",0" & _boddes
        Return _bd.EjecutarSQL(sentencia, False, True)
    End Function


    ''' <summary>
    ''' Copies the numinv returned by sp_InvUltimo_Docto for codigodoc into _numinv. It returns True
    ''' whenever a row exists, even if that column is null and _numinv keeps its old value. With
    ''' codigodoc equal to "" no query runs and the result is False.
    ''' </summary>
    Public Function UltimoDocto() As Boolean
        Dim sentencia As String = "exec sp_InvUltimo_Docto "
        sentencia += codigodoc

        If codigodoc <> "" Then
            Dim dr As SqlClient.SqlDataReader
            dr = _bd.obtenerDatos(sentencia, 180)
            If dr.Read Then
                If Not IsDBNull(dr("numinv")) Then
                    _numinv = dr("numinv")
                End If
                UltimoDocto = True
            Else
                UltimoDocto = False
            End If
            dr.Close()
            _bd.CerrarBD()
        End If
    End Function

    ''' <summary>
    ''' Looks up the document number linked to _numsol and stores it in _numinv, returning True when
    ''' a row exists. An empty _numsol means no query and a False result. Unlike most reads here, it
    ''' does not call CerrarBD afterwards.
    ''' </summary>
    Public Function BuscaSolicitud() As Boolean
        Dim sentencia As String = "exec sp_InvBuscaSolicitudenConsumo "
        sentencia += _numsol

        If _numsol <> "" Then
            Dim dr As SqlClient.SqlDataReader
            dr = _bd.obtenerDatos(sentencia, 180)
            If dr.Read Then
                If Not IsDBNull(dr("numinv")) Then
                    _numinv = dr("numinv")
                End If
                BuscaSolicitud = True
            Else
                BuscaSolicitud = False
            End If
            dr.Close()
        End If
    End Function


    ''' <summary>
    ''' Returns the DataSet produced for sp_invListadoOrdenes with six quoted, quote-doubled filter
    ''' values. The dictionary must contain FecIni, FecFin, Rut, Estado, Sucursal and UniNeg, or the
    ''' indexer throws KeyNotFoundException. The text has no EXEC; SQL Server accepts a bare
    ''' procedure name when it is the first statement of a batch.
    ''' </summary>
    Public Function Listado_Ordenes(filtro As Dictionary(Of String, String)) As DataSet
        Dim sentencia As String = "  sp_invListadoOrdenes"
        sentencia = sentencia & " '" & Replace(filtro("FecIni"), "'", "''") & "'"
        sentencia = sentencia & ", '" & Replace(filtro("FecFin"), "'", "''") & "'"
        sentencia = sentencia & ", '" & Replace(filtro("Rut"), "'", "''") & "'"
        sentencia = sentencia & ", '" & Replace(filtro("Estado"), "'", "''") & "'"
        sentencia = sentencia & ", '" & Replace(filtro("Sucursal"), "'", "''") & "'"
        sentencia = sentencia & ", '" & Replace(filtro("UniNeg"), "'", "''") & "'"

        _bd.SetSentencia(sentencia)
        Return _bd.ObtenerDataset
    End Function

    ''' <summary>
    ''' Same pattern as Listado_Ordenes. The required keys are FecIni, FecFin, Rut, Estado, UniNeg
    ''' and Tipo, in that argument order.
    ''' </summary>
    Public Function Listado_Solicitudes(filtro As Dictionary(Of String, String)) As DataSet
        Dim sentencia As String = "  sp_invListadoSolicitudes"
        sentencia = sentencia & " '" & Replace(filtro("FecIni"), "'", "''") & "'"
        sentencia = sentencia & ", '" & Replace(filtro("FecFin"), "'", "''") & "'"
        sentencia = sentencia & ", '" & Replace(filtro("Rut"), "'", "''") & "'"
        sentencia = sentencia & ", '" & Replace(filtro("Estado"), "'", "''") & "'"
        sentencia = sentencia & ", '" & Replace(filtro("UniNeg"), "'", "''") & "'"
        sentencia = sentencia & ", '" & Replace(filtro("Tipo"), "'", "''") & "'"

        _bd.SetSentencia(sentencia)
        Return _bd.ObtenerDataset
    End Function

    ''' <summary>
    ''' Same pattern again, with CodDoc first and then the date range. All three keys must be
    ''' present, and each value is sent as a quoted string even when it holds a number.
    ''' </summary>
    Public Function Listado_Documentos(filtro As Dictionary(Of String, String)) As DataSet
        Dim sentencia As String = "  sp_invListadoDocumentos "
        sentencia += "'" & Replace(filtro("CodDoc"), "'", "''") & "'"
        sentencia = sentencia & ", '" & Replace(filtro("FecIni"), "'", "''") & "'"
        sentencia = sentencia & ", '" & Replace(filtro("FecFin"), "'", "''") & "'"

        _bd.SetSentencia(sentencia)
        Return _bd.ObtenerDataset
    End Function

    ''' <summary>
    ''' Sends the fixed flag 'S' for codigodoc, _grudoc and _numinv, but only when all three are
    ''' non-empty; otherwise it returns False without running anything. And evaluates all three
    ''' comparisons before deciding. When the keys are present it returns True whatever
    ''' _bd.EjecutarSQL reports.
    ''' </summary>
    Public Function MarcaImpreso() As Boolean
        Dim sentencia As String = "exec sp_VenMarca_Impreso "
        sentencia += codigodoc
        sentencia = sentencia & ", " & _grudoc
        sentencia = sentencia & ", " & _numinv
        sentencia = sentencia & ", 'S'"

        If codigodoc <> "" And _grudoc <> "" And _numinv <> "" Then
            _bd.EjecutarSQL(sentencia, False, True)
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Builds a DataSet for a document template on its own connection from StrCon. The template
    ''' procedure for the given diseño, _coddoc and _numinv must return exactly two result sets.
    ''' Fill names them Datos and Datos1, and the company query then becomes the third table. The
    ''' renaming at the end depends on that count.
    ''' </summary>
    Public Function Ds_Plantilla(diseño As Integer) As DataSet
        Dim DS As New DataSet
        Dim ssql As String = ""
        Using cn As New SqlClient.SqlConnection(StrCon)
            cn.Open()
            ' The adapter is created with empty command text. The real text is assigned to
            ' SelectCommand before each Fill, so the order of these steps matters.
            Dim da As New SqlClient.SqlDataAdapter(ssql, cn)
            DS.DataSetName = "Datos"

            ssql = "sp_InvPlantillaDocumentos " & diseño
            ssql = ssql & ", " & _coddoc
            ssql = ssql & ", " & _numinv

            da.SelectCommand.CommandText = ssql
            da.Fill(DS, "Datos")

            ' rutempresa is appended after a 0, so an empty value still sends 0.
            da.SelectCommand.CommandText = "sp_Registro_Sel 0" & rutempresa
            da.Fill(DS, "Sp")

            ' With one template result set, Tables(2) does not exist and this throws. With three,
            ' "Datos Empresa" would land on a template table instead of the company data.
            DS.Tables(0).TableName = "Encabezado"
            DS.Tables(1).TableName = "Detalle"
            DS.Tables(2).TableName = "Datos Empresa"
            cn.Close()
        End Using
        Return DS
    End Function

    ''' <summary>
    ''' Returns the guide listing from sp_invListadoGuias for nine quoted filter values. Dictionary
    ''' keys are case-sensitive by default, so callers must use exactly GruDoc, CodDoc, FecIni,
    ''' FecFin, Rut, Filtro, codloc, solotraslado and TipoTraslado.
    ''' </summary>
    Public Function Lista_Guias(filtro As Dictionary(Of String, String)) As DataSet
        Dim sentencia As String = "  sp_invListadoGuias "
        sentencia = sentencia & " '" & Replace(filtro("GruDoc"), "'", "''") & "'"
        sentencia = sentencia & ", '" & Replace(filtro("CodDoc"), "'", "''") & "'"
        sentencia = sentencia & ", '" & Replace(filtro("FecIni"), "'", "''") & "'"
        sentencia = sentencia & ", '" & Replace(filtro("FecFin"), "'", "''") & "'"
        sentencia = sentencia & ", '" & Replace(filtro("Rut"), "'", "''") & "'"
        sentencia = sentencia & ", '" & Replace(filtro("Filtro"), "'", "''") & "'"
        sentencia = sentencia & ", '" & Replace(filtro("codloc"), "'", "''") & "'"
        sentencia = sentencia & ", '" & Replace(filtro("solotraslado"), "'", "''") & "'"
        sentencia = sentencia & ", '" & Replace(filtro("TipoTraslado"), "'", "''") & "'"
        _bd.SetSentencia(sentencia)
        Return _bd.ObtenerDataset
    End Function

    ''' <summary>
    ''' Returns 1 when at least one invDetalle line of this document still has salcan above 0, and 0
    ''' otherwise. TOP(1) stops at the first match. For example, lines with salcan 0, 0 and 3 give
    ''' 1, and all zeros give 0. Only whether a row exists matters; the selected value is never
    ''' read.
    ''' </summary>
    Public Function ConsultaEstadoSolicitud() As Integer
        Dim resp As Integer = 0
        Dim sentencia As String

        sentencia = " SELECT  top(1) NUMINV FROM invDetalle "
        sentencia = sentencia & " WHERE coddoc = " & _coddoc
        sentencia = sentencia & " AND numinv=" & _numinv
        sentencia = sentencia & " AND invDetalle.salcan > 0"
        Dim dr As SqlClient.SqlDataReader
        dr = _bd.obtenerDatos(sentencia, 180)
        If dr.Read Then
            resp = 1
        End If
        dr.Close()
        Return resp
    End Function

    ''' <summary>
    ''' Writes valorestado straight into the estado column for _coddoc and _numinv, leaving the
    ''' _estado field unchanged, so a later Grabar would send the old value unless estado is also
    ''' set. Returns True in every case.
    ''' </summary>
    Public Function ActualizaEstadoSolicitud(valorestado As Integer) As Boolean
        Dim sentencia As String
        sentencia = "UPDATE invencabezado SET estado=" & valorestado
        sentencia = sentencia & " WHERE CODDOC= " & _coddoc
        sentencia = sentencia & " AND NUMINV=" & _numinv
        _bd.EjecutarSQL(sentencia, False, True)
        Return True
    End Function

    ''' <summary>
    ''' Works like Leer but reads the kit header table with SELECT *, keyed by codigodoc instead of
    ''' _coddoc. Null columns keep previous field values. Every column named below must exist in
    ''' invkitencabezado, or the reader's indexer throws.
    ''' </summary>
    Public Function LeerKit() As Boolean
        Dim sentencia As String = "select * from invkitencabezado "
        sentencia += " where coddoc = " & codigodoc
        sentencia = sentencia & " and numinv = " & _numinv

        If _numinv <> "" Then

            Dim dr As SqlClient.SqlDataReader
            dr = _bd.obtenerDatos(sentencia, 180)
            If dr.Read Then

                If Not IsDBNull(dr("fecdoc")) Then
                    _fecdoc = dr("fecdoc")
                End If
                If Not IsDBNull(dr("rutcte")) Then
                    _rutcte = dr("rutcte")
                End If
                If Not IsDBNull(dr("tipref1")) Then
                    _tipref1 = dr("tipref1")
                End If
                If Not IsDBNull(dr("docref1")) Then
                    _docref1 = dr("docref1")
                End If


                If Not IsDBNull(dr("tipref2")) Then
                    _tipref2 = dr("tipref2")
                End If
                If Not IsDBNull(dr("docref2")) Then
                    _docref2 = dr("docref2")
                End If
                If Not IsDBNull(dr("tipref3")) Then
                    _tipref3 = dr("tipref3")
                End If
                If Not IsDBNull(dr("docref3")) Then
                    _docref3 = dr("docref3")
                End If
                If Not IsDBNull(dr("fecven")) Then
                    _fecven = dr("fecven")
                End If

                If Not IsDBNull(dr("codmon")) Then
                    _codmon = dr("codmon")
                End If
                If Not IsDBNull(dr("codcen")) Then
                    _codcen = dr("codcen")
                End If

                If Not IsDBNull(dr("boddes")) Then
                    _boddes = dr("boddes")
                End If
                If Not IsDBNull(dr("monpar")) Then
                    _monpar = dr("monpar")
                End If
                If Not IsDBNull(dr("codbod")) Then
                    _codbod = dr("codbod")
                End If

                If Not IsDBNull(dr("glosa")) Then
                    _glosa = dr("glosa")
                End If

                If Not IsDBNull(dr("estado")) Then
                    _estado = dr("estado")
                End If
                If Not IsDBNull(dr("subtotal")) Then
                    _subtotal = dr("subtotal")
                End If
                If Not IsDBNull(dr("descuentos")) Then
                    _descuentos = dr("descuentos")
                End If
                If Not IsDBNull(dr("recargos")) Then
                    _recargos = dr("recargos")
                End If
                If Not IsDBNull(dr("neto")) Then
                    _neto = dr("neto")
                End If
                If Not IsDBNull(dr("iva")) Then
                    _iva = dr("iva")
                End If
                If Not IsDBNull(dr("total")) Then
                    _total = dr("total")
                End If
                If Not IsDBNull(dr("cantidad_total")) Then
                    _cantidad_total = dr("cantidad_total")
                End If

                If Not IsDBNull(dr("subtotaladi")) Then
                    _subtotaladi = dr("subtotaladi")
                End If
                If Not IsDBNull(dr("descuentosadi")) Then
                    _descuentosadi = dr("descuentosadi")
                End If
                If Not IsDBNull(dr("recargosadi")) Then
                    _recargosadi = dr("recargosadi")
                End If
                If Not IsDBNull(dr("netoadi")) Then
                    _netoadi = dr("netoadi")
                End If
                If Not IsDBNull(dr("ivaadi")) Then
                    _ivaadi = dr("ivaadi")
                End If
                If Not IsDBNull(dr("totaladi")) Then
                    _totaladi = dr("totaladi")
                End If
                If Not IsDBNull(dr("codpag")) Then
                    _codpag = dr("codpag")
                End If
                If Not IsDBNull(dr("plapag")) Then
                    _plapag = dr("plapag")
                End If

                If Not IsDBNull(dr("coment")) Then
                    _coment = dr("coment")
                End If

                If Not IsDBNull(dr("codsuc")) Then
                    _codsuc = dr("codsuc")
                End If
                If Not IsDBNull(dr("codcon")) Then
                    _codcon = dr("codcon")
                End If
                If Not IsDBNull(dr("conpro")) Then
                    _conpro = dr("conpro")
                End If
                If Not IsDBNull(dr("exento")) Then
                    _exento = dr("exento")
                End If
                'agregado para eliminacion de encabezado cuando ya no quedan detalles
                If Not IsDBNull(dr("tipo")) Then
                    _tipo = dr("tipo")
                End If

                If Not IsDBNull(dr("item")) Then
                    _item = dr("item")
                End If

                If Not IsDBNull(dr("cerrado")) Then
                    _cerrado = dr("cerrado")
                End If
                If Not IsDBNull(dr("motivoCierre")) Then
                    _motivoCierre = dr("motivoCierre")
                End If
                If Not IsDBNull(dr("marcaexento")) Then
                    _marcaexento = dr("marcaexento")
                End If

                _isondatabase = True
                LeerKit = True
            Else
                _isondatabase = False
                LeerKit = False
            End If
            dr.Close()
            _bd.CerrarBD()

        End If

    End Function

    ''' <summary>
    ''' The untyped parameters are Object and go into the SQL unquoted. The coddoc parameter hides
    ''' the coddoc property inside this method. Returns the codbus column of the matching invDetalle
    ''' lines, or Nothing when the DataSet has no table.
    ''' </summary>
    Public Function Detalle(ByVal coddoc, ByVal numdoc) As DataTable
        Dim resp As Integer = 0
        Dim sentencia As String
        sentencia = " SELECT  codbus FROM invDetalle "
        sentencia += " WHERE coddoc = " & coddoc
        sentencia += " AND numinv=" & numdoc
        _bd.SetSentencia(sentencia)
        Dim rs As New DataSet
        rs = _bd.ObtenerDataset()
        If rs.Tables.Count > 0 Then
            Return rs.Tables(0)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Deletes from InvReferenciasKit by the entrada column when coddoc is 1 and by consumo
    ''' otherwise. For example, coddoc 1 and numdoc 250 give "DELETE InvReferenciasKit WHERE entrada
    ''' = 250". The result of _bd.EjecutarSQL is returned as is.
    ''' </summary>
    Public Function EliminaRefKit(ByVal coddoc, ByVal numdoc) As Boolean

        Dim sentencia As String = "DELETE InvReferenciasKit"
        sentencia &= " WHERE "
        If coddoc = 1 Then
            sentencia += " entrada = " & numdoc
        Else
            sentencia += " consumo = " & numdoc
        End If

        Return _bd.EjecutarSQL(sentencia, False, True)
    End Function

    ''' <summary>
    ''' Records a stock-break line from _codbus, _codbar, _cantidadQuiebre, _codbod and _codven,
    ''' plus the current login and time. _codbod and _codven carry no 0 prefix, so both must be
    ''' non-empty numeric text. Returns True and sets _isondatabase only on reported success.
    ''' </summary>
    Public Function GrabarQuiebreStock() As Boolean
        Dim sentencia As String

        sentencia = "exec sp_invQuiebreStock_Ins "

        sentencia = sentencia & "'" & Replace(_codbus, "'", "''") & "'"
        sentencia = sentencia & ",'" & Replace(_codbar, "'", "''") & "'"
        sentencia = sentencia & ",0" & _cantidadQuiebre.F2_FormattedValue
        sentencia = sentencia & "," & _codbod
        sentencia = sentencia & "," & _codven
        sentencia = sentencia & ",'" & login_id & "'"
        ' Now is turned into text by the default Date-to-String rules for the current culture. The
        ' literal 0 after it is always sent as the last argument.
        sentencia = sentencia & ",'" & Now & "'"
        sentencia = sentencia & ",0"

        If _bd.EjecutarSQL(sentencia, False, True) Then
            _isondatabase = True
            Return True
        Else
            Return False
        End If


    End Function

End Class
