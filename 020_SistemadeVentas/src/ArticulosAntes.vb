''' <summary>
''' Holds one inventory article as text fields and moves it between its properties and the
''' InvArticulos table, with extra fields and methods for stock-count rows in InvToma. Reader
''' methods query through _bd, copy each non-NULL column into its field, and set _isondatabase.
''' Grabar and Grabar_Toma then issue an UPDATE when that flag is set and an INSERT otherwise, so a
''' matching read must come before a save on the same instance. The code-check methods ask whether a
''' barcode, alternate code or search code belongs to a different article, and they overwrite
''' _codbus with that article's code when it does. SQL is built by concatenation: EscaparTexto
''' doubles quotes in the values it wraps, and numeric text has commas turned into dots.
''' </summary>
Public Class ArticulosAntes
    Private _codfam As String
    Private _codsub As String
    Private _codart As String
    Private _codbar As String
    Private _nomart As String
    Private _nomart2 As String
    Private _coment As String
    Private _monori As String
    Private _coduni As String
    Private _precio As String
    Private _medalt As String
    Private _faccon As String
    Private _codalt As String
    Private _codbus As String
    Private _stomin As String
    Private _stomax As String
    Private _stogen As String
    Private _costo As String
    Private _salini As String
    Private _saldo As String
    Private _proced As String
    Private _ubiinv1 As String
    Private _ubiinv2 As String
    Private _ubiinv3 As String
    Private _imagen1 As String
    Private _imagen2 As String
    Private _imagen3 As String
    Private _imagen4 As String
    Private _imagen5 As String
    Private _imagen6 As String
    Private _imp_adi As String
    Private _bd As BD
    ''' <summary>
    ''' Shared by every article and stock-count method: the read methods set it from whether a row
    ''' was found, Grabar and Grabar_Toma use it to pick UPDATE or INSERT, and Borrar resets it to
    ''' False. Because the article methods and the InvToma methods share this one flag, reading one
    ''' table and then saving to the other follows whichever read ran last.
    ''' </summary>
    Private _isondatabase As Boolean
    Private _preciovar As String
    Private _balanza As String
    Private _controlstock As String
    Private _abruni As String
    Private _compuesto As String
    Private _codunipro As String
    Private _activo As String
    ''' <summary>
    ''' Stock-count fields, used only by the InvToma methods below and never filled from
    ''' InvArticulos; bod_toma and fec_toma together with _codbus identify a count row.
    ''' </summary>
    Private _stock_fisico As String
    Private _stock_logico As String
    Private _fec_toma As String
    Private _doc_toma As String
    Private _bod_toma As String

    ''' <summary>
    ''' The connection string goes only to the BD instance held in _bd, which every query and
    ''' command below goes through.
    ''' </summary>
    Public Sub New(strCon As String)
        _bd = New BD(strCon)
    End Sub
    ''' <summary>
    ''' Returns an empty string for Nothing, so text columns built with it never receive the literal
    ''' Nothing.
    ''' </summary>
    Private Function EscaparTexto(ByVal s As String) As String
        If s Is Nothing Then Return ""
        ' Doubling each single quote keeps the value inside its SQL string literal, so it's
        ' becomes it''s.
        Return s.Replace("'", "''")
    End Function
    Public Property codfam As String
        Get
            Return _codfam
        End Get
        Set(value As String)
            _codfam = value
        End Set
    End Property
    Public Property codsub As String
        Get
            Return _codsub
        End Get
        Set(value As String)
            _codsub = value
        End Set
    End Property
    Public Property codart As String
        Get
            Return _codart
        End Get
        Set(value As String)
            _codart = value
        End Set
    End Property
    Public Property codbar As String
        Get
            Return _codbar
        End Get
        Set(value As String)
            _codbar = value
        End Set
    End Property
    Public Property nomart As String
        Get
            Return _nomart
        End Get
        Set(value As String)
            _nomart = value
        End Set
    End Property
    Public Property nomart2 As String
        Get
            Return _nomart2
        End Get
        Set(value As String)
            _nomart2 = value
        End Set
    End Property
    Public Property coment As String
        Get
            Return _coment
        End Get
        Set(value As String)
            _coment = value
        End Set
    End Property
    ''' <summary>
    ''' This property and the other Long ones (coduni, medalt, proced, codunipro) are backed by
    ''' String fields, so Visual Basic converts on every get and set: setting 5 stores "5", and the
    ''' getter parses the stored text back into a Long.
    ''' </summary>
    Public Property monori As Long
        Get
            Return _monori
        End Get
        Set(value As Long)
            _monori = value
        End Set
    End Property


    Public Property coduni As Long
        Get
            Return _coduni
        End Get
        Set(value As Long)
            _coduni = value
        End Set
    End Property
    Public Property precio As String
        Get
            Return _precio
        End Get
        Set(value As String)
            _precio = value
        End Set
    End Property
    Public Property medalt As Long
        Get
            Return _medalt
        End Get
        Set(value As Long)
            _medalt = value
        End Set
    End Property
    Public Property faccon As String
        Get
            Return _faccon
        End Get
        Set(value As String)
            _faccon = value
        End Set
    End Property
    Public Property codalt As String
        Get
            Return _codalt
        End Get
        Set(value As String)
            _codalt = value
        End Set
    End Property
    Public Property codbus As String
        Get
            Return _codbus
        End Get
        Set(value As String)
            _codbus = value
        End Set
    End Property
    Public Property stomin As String
        Get
            Return _stomin
        End Get
        Set(value As String)
            _stomin = value
        End Set
    End Property
    Public Property stomax As String
        Get
            Return _stomax
        End Get
        Set(value As String)
            _stomax = value
        End Set
    End Property
    Public Property stogen As String
        Get
            Return _stogen
        End Get
        Set(value As String)
            _stogen = value
        End Set
    End Property
    Public Property costo As String
        Get
            Return _costo
        End Get
        Set(value As String)
            _costo = value
        End Set
    End Property
    Public Property salini As String
        Get
            Return _salini
        End Get
        Set(value As String)
            _salini = value
        End Set
    End Property
    Public Property saldo As String
        Get
            Return _saldo
        End Get
        Set(value As String)
            _saldo = value
        End Set
    End Property
    Public Property proced As Long
        Get
            Return _proced
        End Get
        Set(value As Long)
            _proced = value
        End Set
    End Property
    Public Property ubiinv1 As String
        Get
            Return _ubiinv1
        End Get
        Set(value As String)
            _ubiinv1 = value
        End Set
    End Property
    Public Property ubiinv2 As String
        Get
            Return _ubiinv2
        End Get
        Set(value As String)
            _ubiinv2 = value
        End Set
    End Property
    Public Property ubiinv3 As String
        Get
            Return _ubiinv3
        End Get
        Set(value As String)
            _ubiinv3 = value
        End Set
    End Property
    Public Property imagen1 As String
        Get
            Return _imagen1
        End Get
        Set(value As String)
            _imagen1 = value
        End Set
    End Property
    Public Property imagen2 As String
        Get
            Return _imagen2
        End Get
        Set(value As String)
            _imagen2 = value
        End Set
    End Property
    Public Property imagen3 As String
        Get
            Return _imagen3
        End Get
        Set(value As String)
            _imagen3 = value
        End Set
    End Property
    Public Property imagen4 As String
        Get
            Return _imagen4
        End Get
        Set(value As String)
            _imagen4 = value
        End Set
    End Property
    Public Property imagen5 As String
        Get
            Return _imagen5
        End Get
        Set(value As String)
            _imagen5 = value
        End Set
    End Property
    Public Property imagen6 As String
        Get
            Return _imagen6
        End Get
        Set(value As String)
            _imagen6 = value
        End Set
    End Property
    Public Property imp_adi As String
        Get
            Return _imp_adi
        End Get
        Set(value As String)
            _imp_adi = value
        End Set
    End Property
    Public Property preciovar As String
        Get
            Return _preciovar
        End Get
        Set(value As String)
            _preciovar = value
        End Set
    End Property
    Public Property balanza As String
        Get
            Return _balanza
        End Get
        Set(value As String)
            _balanza = value
        End Set
    End Property
    Public Property abruni As String
        Get
            Return _abruni
        End Get
        Set(value As String)
            _abruni = value
        End Set
    End Property
    Public Property controlstock As String
        Get
            Return _controlstock
        End Get
        Set(value As String)
            _controlstock = value
        End Set
    End Property
    Public Property compuesto As String
        Get
            Return _compuesto
        End Get
        Set(value As String)
            _compuesto = value
        End Set
    End Property
    Public Property codunipro As Long
        Get
            Return _codunipro
        End Get
        Set(value As Long)
            _codunipro = value
        End Set
    End Property
    Public Property activo As String
        Get
            Return _activo
        End Get
        Set(value As String)
            _activo = value
        End Set
    End Property
    Public Property stock_fisico As String
        Get
            Return _stock_fisico
        End Get
        Set(value As String)
            _stock_fisico = value
        End Set
    End Property
    Public Property stock_logico As String
        Get
            Return _stock_logico
        End Get
        Set(value As String)
            _stock_logico = value
        End Set
    End Property
    Public Property fec_toma As String
        Get
            Return _fec_toma
        End Get
        Set(value As String)
            _fec_toma = value
        End Set
    End Property
    Public Property doc_toma As String
        Get
            Return _doc_toma
        End Get
        Set(value As String)
            _doc_toma = value
        End Set
    End Property
    Public Property bod_toma As String
        Get
            Return _bod_toma
        End Get
        Set(value As String)
            _bod_toma = value
        End Set
    End Property
    ''' <summary>
    ''' Returns True when InvArticulos holds at least one row; the top(1) means at most one row is
    ''' fetched.
    ''' </summary>
    Public Function ConArt() As Boolean
        Dim SQL As String = "SELECT top(1) * FROM InvArticulos "
        Dim rd As SqlClient.SqlDataReader = _bd.obtenerDatos(SQL, 180)
        ' This is the only reader that allows for a Nothing reader: it then returns False instead
        ' of calling Read.
        If Not IsNothing(rd) AndAlso rd.Read Then
            ConArt = True
        Else
            ConArt = False
        End If
        If Not IsNothing(rd) Then rd.Close()
    End Function
    ''' <summary>
    ''' Runs sp_invBusca_Articulo with _codbus and reports True when it returns any row. The reader
    ''' is closed, but CerrarBD is not called.
    ''' </summary>
    Public Function ArtEnUso() As Boolean
        Dim SQL As String = "exec sp_invBusca_Articulo "
        SQL += "'" & _codbus & "'"
        Dim rd As SqlClient.SqlDataReader = _bd.obtenerDatos(SQL, 180)

        If rd.Read Then
            ArtEnUso = True
        Else
            ArtEnUso = False
        End If
        rd.Close()
    End Function
    ''' <summary>
    ''' Looks up an article by exact barcode and, on a hit, fills only nomart and codbus. It neither
    ''' changes _isondatabase nor calls CerrarBD.
    ''' </summary>
    Public Function LeerBarra() As Boolean
        Dim SQL As String = " SELECT nomart,codbus FROM InvArticulos WHERE "
        SQL += "  codbar = '" & EscaparTexto(_codbar) & "'"
        Dim rd As SqlClient.SqlDataReader = _bd.obtenerDatos(SQL, 180)
        If rd.Read Then
            If Not IsDBNull(rd("nomart")) Then _nomart = rd("nomart")
            If Not IsDBNull(rd("codbus")) Then _codbus = rd("codbus")
            LeerBarra = True
        Else
            LeerBarra = False
        End If
        rd.Close()

    End Function
    ''' <summary>
    ''' Loads the full article for _codbus through sp_invArticulo_Leer with first argument 0. Only
    ''' the first row returned is used.
    ''' </summary>
    Public Function Leer() As Boolean
        Dim SQL As String = " sp_invArticulo_Leer 0,'" & EscaparTexto(_codbus) & "'"
        Dim rd As SqlClient.SqlDataReader = _bd.obtenerDatos(SQL, 180)
        If rd.Read Then
            ' A NULL column leaves its field holding whatever it held before, so reusing one
            ' instance for a second article can keep values from the first.
            If Not IsDBNull(rd("codfam")) Then _codfam = rd("codfam")
            If Not IsDBNull(rd("codsub")) Then _codsub = rd("codsub")
            If Not IsDBNull(rd("codart")) Then _codart = rd("codart")
            If Not IsDBNull(rd("codbar")) Then _codbar = rd("codbar")
            If Not IsDBNull(rd("nomart")) Then _nomart = rd("nomart")
            If Not IsDBNull(rd("nomart2")) Then _nomart2 = rd("nomart2")
            If Not IsDBNull(rd("coment")) Then _coment = rd("coment")
            If Not IsDBNull(rd("monori")) Then _monori = rd("monori")
            If Not IsDBNull(rd("precio")) Then _precio = rd("precio")
            If Not IsDBNull(rd("codalt")) Then _codalt = rd("codalt")
            If Not IsDBNull(rd("codbus")) Then _codbus = rd("codbus")
            If Not IsDBNull(rd("coduni")) Then _coduni = rd("coduni")
            If Not IsDBNull(rd("medalt")) Then _medalt = rd("medalt")
            If Not IsDBNull(rd("stomin")) Then _stomin = rd("stomin")
            If Not IsDBNull(rd("stomax")) Then _stomax = rd("stomax")
            If Not IsDBNull(rd("stogen")) Then _stogen = rd("stogen")
            If Not IsDBNull(rd("faccon")) Then _faccon = rd("faccon")
            If Not IsDBNull(rd("costo")) Then _costo = rd("costo")
            If Not IsDBNull(rd("salini")) Then _salini = rd("salini")
            If Not IsDBNull(rd("saldo")) Then _saldo = rd("saldo")
            If Not IsDBNull(rd("proced")) Then _proced = rd("proced")
            If Not IsDBNull(rd("ubiinv1")) Then _ubiinv1 = rd("ubiinv1")
            If Not IsDBNull(rd("ubiinv2")) Then _ubiinv2 = rd("ubiinv2")
            If Not IsDBNull(rd("ubiinv3")) Then _ubiinv3 = rd("ubiinv3")
            If Not IsDBNull(rd("imp_adi")) Then _imp_adi = rd("imp_adi")
            If Not IsDBNull(rd("activo")) Then _activo = rd("activo")
            If Not IsDBNull(rd("preciovar")) Then _preciovar = rd("preciovar")
            If Not IsDBNull(rd("balanza")) Then _balanza = rd("balanza")
            If Not IsDBNull(rd("compuesto")) Then _compuesto = rd("compuesto")
            ' Marks the record as existing so that a later Grabar takes the UPDATE branch.
            _isondatabase = True
            Leer = True
        Else
            _isondatabase = False
            Leer = False
        End If
        rd.Close()
        ' The reader is closed before CerrarBD; the same order is kept in the other methods that
        ' call it.
        _bd.CerrarBD()
    End Function
    ''' <summary>
    ''' Returns the codgrupo of the subfamily reached by joining the article's codfam and codsub to
    ''' invSubFamilia. It returns 0 when no row matches or the value is NULL.
    ''' </summary>
    Public Function Grupo() As Integer
        Grupo = 0
        Dim SQL As String = " SELECT        invSubFamilia.coddepartamento, invSubFamilia.codgrupo"
        SQL += " FROM   invArticulos INNER JOIN  invSubFamilia ON invArticulos.codfam = invSubFamilia.codfam AND invArticulos.codsub = invSubFamilia.codsub"
        SQL += " WHERE codbus='" & _codbus & "'"
        Dim rd As SqlClient.SqlDataReader = _bd.obtenerDatos(SQL, 180)
        ' coddepartamento is selected but not read. A miss clears _isondatabase, while a hit
        ' leaves the flag as it was.
        If rd.Read Then
            If Not IsDBNull(rd("codgrupo")) Then Grupo = rd("codgrupo")
        Else
            _isondatabase = False
        End If
        rd.Close()
        _bd.CerrarBD()
    End Function
    ''' <summary>
    ''' Like Leer, but calls the procedure with 1 and codigobus instead of 0 and _codbus. It also
    ''' reads codunipro, abruni and controlstock, which Leer does not.
    ''' </summary>
    Public Function LeerBus() As Boolean
        Dim SQL As String = " sp_invArticulo_Leer 1,'" & codigobus & "'"
        Dim rd As SqlClient.SqlDataReader = _bd.obtenerDatos(SQL, 180)
        If rd.Read Then
            If Not IsDBNull(rd("codfam")) Then _codfam = rd("codfam")
            If Not IsDBNull(rd("codsub")) Then _codsub = rd("codsub")
            If Not IsDBNull(rd("codart")) Then _codart = rd("codart")
            If Not IsDBNull(rd("codbar")) Then _codbar = rd("codbar")
            If Not IsDBNull(rd("nomart")) Then _nomart = rd("nomart")
            If Not IsDBNull(rd("nomart2")) Then _nomart2 = rd("nomart2")
            If Not IsDBNull(rd("coment")) Then _coment = rd("coment")
            If Not IsDBNull(rd("monori")) Then _monori = rd("monori")
            If Not IsDBNull(rd("precio")) Then _precio = rd("precio")
            If Not IsDBNull(rd("codalt")) Then _codalt = rd("codalt")
            If Not IsDBNull(rd("codbus")) Then _codbus = rd("codbus")
            If Not IsDBNull(rd("coduni")) Then _coduni = rd("coduni")
            If Not IsDBNull(rd("codunipro")) Then _codunipro = rd("codunipro")
            If Not IsDBNull(rd("medalt")) Then _medalt = rd("medalt")
            If Not IsDBNull(rd("stomin")) Then _stomin = rd("stomin")
            If Not IsDBNull(rd("stomax")) Then _stomax = rd("stomax")
            If Not IsDBNull(rd("stogen")) Then _stogen = rd("stogen")
            If Not IsDBNull(rd("faccon")) Then _faccon = rd("faccon")
            If Not IsDBNull(rd("costo")) Then _costo = rd("costo")
            If Not IsDBNull(rd("salini")) Then _salini = rd("salini")
            If Not IsDBNull(rd("saldo")) Then _saldo = rd("saldo")
            If Not IsDBNull(rd("proced")) Then _proced = rd("proced")
            If Not IsDBNull(rd("ubiinv1")) Then _ubiinv1 = rd("ubiinv1")
            If Not IsDBNull(rd("ubiinv2")) Then _ubiinv2 = rd("ubiinv2")
            If Not IsDBNull(rd("ubiinv3")) Then _ubiinv3 = rd("ubiinv3")
            If Not IsDBNull(rd("imp_adi")) Then _imp_adi = rd("imp_adi")
            If Not IsDBNull(rd("abruni")) Then _abruni = rd("abruni")
            If Not IsDBNull(rd("controlstock")) Then _controlstock = rd("controlstock")
            If Not IsDBNull(rd("preciovar")) Then _preciovar = rd("preciovar")
            If Not IsDBNull(rd("balanza")) Then _balanza = rd("balanza")
            If Not IsDBNull(rd("compuesto")) Then _compuesto = rd("compuesto")
            If Not IsDBNull(rd("activo")) Then _activo = rd("activo")
            _isondatabase = True
            LeerBus = True
        Else
            _isondatabase = False
            LeerBus = False
        End If
        rd.Close()
        _bd.CerrarBD()
    End Function
    ''' <summary>
    ''' Returns True when the document with coddoc 2 and number numNP has a detail line whose
    ''' cod_articulo equals _codbus. It sets _isondatabase from that result, which also steers the
    ''' next Grabar.
    ''' </summary>
    Public Function LeerBusNP(ByVal numNP As Long) As Boolean
        Dim SQL As String = "   SELECT [coddoc]"
        SQL += " ,[numdoc]"
        SQL += " ,[numlin]"
        SQL += " ,[cod_articulo]"
        SQL += " FROM [cotNotaPedidoDetalle]"
        ' _codbus is appended without quotes, so SQL Server compares cod_articulo as a number
        ' against it.
        SQL += " WHERE cod_articulo = " & _codbus
        SQL += " AND coddoc=2"
        SQL += " AND numdoc = " & numNP
        Dim rd As SqlClient.SqlDataReader = _bd.obtenerDatos(SQL, 180)
        If rd.Read Then
            _isondatabase = True
            LeerBusNP = True
        Else
            _isondatabase = False
            LeerBusNP = False
        End If
        rd.Close()
        _bd.CerrarBD()
    End Function
    ''' <summary>
    ''' Saves the current fields to InvArticulos. It updates when _isondatabase is set and inserts
    ''' otherwise, then always sets the flag and returns True.
    ''' </summary>
    Public Function Grabar() As Boolean
        Dim SQL As String

        ' The UPDATE finds the row by codfam, codsub and codart and writes neither codbus, stogen
        ' nor saldo. The numeric text fields must hold a value before this call, since Replace is
        ' called on each of them.
        If _isondatabase Then
            SQL = " UPDATE InvArticulos "
            SQL += " SET    codbar  = '" & EscaparTexto(_codbar) & "'"
            SQL += "       ,nomart  = '" & EscaparTexto(_nomart) & "'"
            SQL += "       ,nomart2  = '" & EscaparTexto(_nomart2) & "'"
            SQL += "       ,coment  = '" & EscaparTexto(_coment) & "'"
            SQL += "       ,monori  =  " & _monori
            SQL += "       ,coduni  =  " & _coduni
            SQL += "       ,codunipro  =  " & _codunipro
            ' Replacing the comma turns decimal text such as "12,5" into "12.5", which SQL Server
            ' reads as a numeric literal.
            SQL += "       ,precio  =  " & _precio.Replace(",", ".")
            SQL += "       ,medalt  =  " & _medalt
            SQL += "       ,faccon  =  " & _faccon.Replace(",", ".")
            SQL += "       ,codalt  = '" & EscaparTexto(_codalt) & "'"
            SQL += "       ,stomin  =  " & _stomin.Replace(",", ".")
            SQL += "       ,stomax  =  " & _stomax.Replace(",", ".")
            SQL += "       ,costo   =  " & _costo.Replace(",", ".")
            SQL += "       ,salini  =  " & _salini.Replace(",", ".")
            SQL += "       ,proced  =  " & _proced
            SQL += "       ,ubiinv1 = '" & EscaparTexto(_ubiinv1) & "'"
            SQL += "       ,ubiinv2 = '" & EscaparTexto(_ubiinv2) & "'"
            SQL += "       ,ubiinv3 = '" & EscaparTexto(_ubiinv3) & "'"
            SQL += "       ,imp_adi  =  " & _imp_adi.Replace(",", ".")
            SQL += "       ,preciovar  =  " & _preciovar
            SQL += "       ,balanza  =  " & _balanza
            SQL += "       ,compuesto  =  " & _compuesto
            SQL += "       ,activo  =  " & _activo
            ' The key columns appear only in the WHERE clause, so the UPDATE cannot change the
            ' article's codfam, codsub or codart.
            SQL += " WHERE "
            SQL += "     codfam = '" & EscaparTexto(_codfam) & "'"
            SQL += " AND codsub = '" & EscaparTexto(_codsub) & "'"
            SQL += " AND codart = '" & EscaparTexto(_codart) & "'"
        Else
            ' The INSERT also writes stogen and the audit columns loging, fecing, logmod and
            ' fecmod; both login columns get login_id and both dates get the server's GETDATE().
            SQL = " INSERT INTO InvArticulos ("
            SQL += "codfam"
            SQL += ",codsub"
            SQL += ",codart"
            SQL += ",codbar"
            SQL += ",nomart"
            SQL += ",nomart2"
            SQL += ",coment"
            SQL += ",monori"
            SQL += ",coduni"
            SQL += ",codunipro"
            SQL += ",precio"
            SQL += ",medalt"
            SQL += ",faccon"
            SQL += ",codalt"
            SQL += ",stomin"
            SQL += ",stomax"
            SQL += ",stogen"
            SQL += ",costo"
            SQL += ",salini"
            SQL += ",proced"
            SQL += ",ubiinv1"
            SQL += ",ubiinv2"
            SQL += ",ubiinv3"
            SQL += ", loging"
            SQL += ", fecing"
            SQL += ", logmod"
            SQL += ", fecmod"
            SQL += ", imp_adi"
            SQL += ", preciovar"
            SQL += ", balanza"
            SQL += ", compuesto"
            SQL += ", activo"
            SQL += ")"
            SQL += " VALUES ( "
            SQL += " '" & EscaparTexto(_codfam) & "'"
            SQL += ",'" & EscaparTexto(_codsub) & "'"
            SQL += ",'" & EscaparTexto(_codart) & "'"
            SQL += ",'" & EscaparTexto(_codbar) & "'"
            SQL += ",'" & EscaparTexto(_nomart) & "'"
            SQL += ",'" & EscaparTexto(_nomart2) & "'"
            SQL += ",'" & EscaparTexto(_coment) & "'"
            SQL += "," & _monori
            SQL += "," & _coduni
            SQL += "," & _codunipro
            ' The leading "0" keeps the literal valid when the text is empty: "" becomes 0, and
            ' "12,5" becomes 012.5, which SQL Server reads as 12.5.
            SQL += ",0" & _precio.Replace(",", ".")
            SQL += "," & _medalt
            SQL += ",0" & _faccon.Replace(",", ".")
            SQL += ",'" & EscaparTexto(_codalt) & "'"
            SQL += ",0" & _stomin.Replace(",", ".")
            SQL += ",0" & _stomax.Replace(",", ".")
            SQL += ",0" & _stogen.Replace(",", ".")
            SQL += ",0" & _costo.Replace(",", ".")
            SQL += ",0" & _salini.Replace(",", ".")
            SQL += ",0" & _proced
            SQL += ",'" & EscaparTexto(_ubiinv1) & "'"
            SQL += ",'" & EscaparTexto(_ubiinv2) & "'"
            SQL += ",'" & EscaparTexto(_ubiinv3) & "'"
            SQL += ",'" & login_id & "'"
            SQL += ", GETDATE()"
            SQL += ",'" & login_id & "'"
            SQL += ", GETDATE()"
            SQL += ",0" & _imp_adi.Replace(",", ".")
            ' Unlike the nearby numeric columns, preciovar, balanza and compuesto get no "0"
            ' prefix, so each must already be numeric text.
            SQL += "," & _preciovar
            SQL += "," & _balanza
            SQL += "," & _compuesto
            SQL += ",0" & _activo
            SQL += ")"

        End If
        ' The statement runs before the flag is set, so a repeat call on the same instance takes
        ' the UPDATE branch.
        _bd.EjecutarSQL(SQL, False, True)
        _isondatabase = True
        Grabar = True
        _bd.CerrarBD()
    End Function
    ''' <summary>
    ''' Deletes only when the record was read as existing. It returns True when a DELETE was sent,
    ''' and it clears the flag on every path.
    ''' </summary>
    Public Function Borrar() As Boolean
        Borrar = False
        If _isondatabase Then
            Dim SQL As String
            SQL = " DELETE InvArticulos WHERE "

            ' With codart filled, the row is deleted by the full codart, codfam and codsub key;
            ' otherwise the codbar value is used as the key.
            If _codart <> "" Then
                SQL += "     codart = '" & EscaparTexto(_codart) & "'"
                SQL += " and codfam = '" & EscaparTexto(_codfam) & "'"
                SQL += " and codsub = '" & EscaparTexto(_codsub) & "'"
            Else
                If _codbar <> "" Then
                    SQL += " codbar = '" & EscaparTexto(_codbar) & "'"
                End If

            End If
            _bd.EjecutarSQL(SQL, False, True)
            Borrar = True
        End If
        _isondatabase = False
        _bd.CerrarBD()
    End Function
    ''' <summary>
    ''' Builds a list, one line per module, of the areas where the article appears, from the TOTVEN,
    ''' TOTCOT and TOTINV counts returned by sp_InvArticulo_Uso. It returns an empty string when no
    ''' row comes back or all counts are zero.
    ''' </summary>
    Public Function Uso() As String
        Uso = ""
        Dim SQL As String = "exec sp_InvArticulo_Uso '" & codigobus & "'"
        Dim rd As SqlClient.SqlDataReader = _bd.obtenerDatos(SQL, 180)
        If rd.HasRows Then
            If rd.Read Then
                ' Each count is tested on its own, so when TOTVEN is 3 and TOTINV is 1 the result
                ' holds two lines, sales and inventory.
                If CInt(rd("TOTVEN")) > 0 Then
                    Uso &= "* Sistema de Ventas" & vbCrLf
                End If
                If CInt(rd("TOTCOT")) > 0 Then
                    Uso &= "* Cotizaciones" & vbCrLf
                End If
                If CInt(rd("TOTINV")) > 0 Then
                    Uso &= "* Sistema de Inventario" & vbCrLf
                End If
            End If
        End If
        rd.Close()
        _bd.CerrarBD()
    End Function
    ''' <summary>
    ''' Puts the highest codart within the current codfam and codsub into _codart.
    ''' </summary>
    Public Function Leer_Max_Articulo() As Boolean
        Dim SQL As String = " SELECT max(codart) as codart FROM InvArticulos WHERE "
        SQL += "    codfam = '" & codfam & "'"
        SQL += "AND codsub= '" & codsub & "'"
        Dim rd As SqlClient.SqlDataReader = _bd.obtenerDatos(SQL, 180)
        ' An aggregate without GROUP BY yields one row even when no article matches; codart is
        ' then NULL, _codart keeps its previous value, and the method still returns True.
        If rd.Read Then
            If Not IsDBNull(rd("codart")) Then _codart = rd("codart")
            _isondatabase = True
            Leer_Max_Articulo = True
        Else
            _isondatabase = False
            Leer_Max_Articulo = False
        End If
        rd.Close()
        _bd.CerrarBD()
    End Function
    ''' <summary>
    ''' Checks whether a stock-count row exists for _codbus, _bod_toma and the day in _fec_toma, and
    ''' sets _isondatabase for Grabar_Toma. It does not call CerrarBD.
    ''' </summary>
    Public Function LeerToma() As Boolean
        Dim SQL As String = " SELECT * FROM InvToma WHERE "
        SQL += "     codbus = '" & _codbus & "'"
        SQL += "    AND bodega = " & _bod_toma
        ' CONVERT to DATE drops the time of day, so a row stamped with any time on that day
        ' matches a date-only _fec_toma.
        SQL += "    AND CONVERT(DATE,fecha_toma) = '" & _fec_toma & "'"
        Dim rd As SqlClient.SqlDataReader = _bd.obtenerDatos(SQL, 180)
        If rd.Read Then
            _isondatabase = True
            LeerToma = True
        Else
            _isondatabase = False
            LeerToma = False
        End If
        rd.Close()
    End Function
    ''' <summary>
    ''' Writes the stock-count row, choosing UPDATE or INSERT from _isondatabase. LeerToma must be
    ''' called first so that the flag describes InvToma and not the last article read.
    ''' </summary>
    Public Function Grabar_Toma() As Boolean
        Dim SQL As String
        If _isondatabase Then
            SQL = " UPDATE InvToma "
            ' The counts are sent as quoted strings after the comma-to-dot change, so "7,5" is
            ' sent as '7.5'. _stock_logico and _stock_fisico must be set, since Replace is called
            ' on them.
            SQL += " SET    stock_logico  = '" & _stock_logico.Replace(",", ".") & "'"
            SQL += "       ,stock_fisico  = '" & _stock_fisico.Replace(",", ".") & "'"
            SQL += " WHERE "
            SQL += "     codbus = '" & _codbus & "'"
            SQL += "     AND bodega= '" & _bod_toma & "'"
            SQL += "     AND CONVERT(DATE,fecha_toma) = '" & _fec_toma & "'"
        Else
            SQL = " INSERT INTO InvToma ("
            SQL += "fecha_toma"
            SQL += ",codbus"
            SQL += ",stock_logico"
            SQL += ",stock_fisico"
            SQL += ",bodega"
            SQL += ")"
            SQL += " VALUES ( "
            SQL += " '" & _fec_toma & "'"
            SQL += ",'" & _codbus & "'"
            SQL += ",'" & _stock_logico.Replace(",", ".") & "'"
            SQL += ",'" & _stock_fisico.Replace(",", ".") & "'"
            SQL += "," & _bod_toma
            SQL += ")"
        End If
        _bd.EjecutarSQL(SQL, False, True)
        _isondatabase = True

        Return True
    End Function
    ''' <summary>
    ''' Stamps a document number on this article's stock-count rows for the bodega and day that
    ''' still have documento = 0. Either folio is skipped when it is an empty string.
    ''' </summary>
    Public Function Actualiza_Toma(ByVal folio_con As String, ByVal folio_dev As String) As Boolean
        Dim SQL As String

        ' The two updates use the same filter, including documento = 0, so when both folios are
        ' given the first one claims the matching rows and the second reaches only rows still at
        ' 0.
        If folio_con <> "" Then
            SQL = " UPDATE InvToma "
            SQL += " SET  Documento  = " & folio_con
            SQL += "    WHERE "
            SQL += "    bodega= '" & _bod_toma & "'"
            SQL += "    AND documento = 0 "
            SQL += "    AND codbus = '" & _codbus & "'"
            SQL += "    AND CONVERT(DATE,fecha_toma) = '" & _fec_toma & "'"
            _bd.EjecutarSQL(SQL, False, True)
        End If
        If folio_dev <> "" Then
            SQL = " UPDATE InvToma "
            SQL += " SET  Documento  = " & folio_dev
            SQL += "    WHERE "
            SQL += "    bodega= '" & _bod_toma & "'"
            SQL += "    AND documento = 0 "
            SQL += "    AND codbus = '" & _codbus & "'"
            SQL += "    AND CONVERT(DATE,fecha_toma) = '" & _fec_toma & "'"
            _bd.EjecutarSQL(SQL, False, True)
        End If
        Return True
    End Function
    ''' <summary>
    ''' Deletes every still-unstamped count row for the bodega and day; there is no codbus filter,
    ''' so it covers all articles, not only this one.
    ''' </summary>
    Public Function Limpiar_Toma() As Boolean
        Dim SQL As String
        SQL = " DELETE FROM InvToma"

        SQL += " WHERE "
        SQL += " bodega= '" & _bod_toma & "'"
        SQL += " AND documento = 0 "
        SQL += " AND CONVERT(DATE,fecha_toma) = '" & _fec_toma & "'"
        _bd.EjecutarSQL(SQL, False, True)
        _isondatabase = True
        Return True
    End Function
    ''' <summary>
    ''' Finds the first InvArticulos row whose codalt matches and fills only the key, codbus, name,
    ''' unit and cost fields. It leaves _isondatabase unchanged.
    ''' </summary>
    Public Function LeerAlternativo() As Boolean
        Dim SQL As String = " SELECT TOP 1 * FROM InvArticulos WHERE "
        SQL += "  codalt = '" & _codalt & "'"
        Dim rd As SqlClient.SqlDataReader = _bd.obtenerDatos(SQL, 180)
        If rd.Read Then
            If Not IsDBNull(rd("codfam")) Then _codfam = rd("codfam")
            If Not IsDBNull(rd("codsub")) Then _codsub = rd("codsub")
            If Not IsDBNull(rd("codart")) Then _codart = rd("codart")
            If Not IsDBNull(rd("codbus")) Then _codbus = rd("codbus")
            If Not IsDBNull(rd("nomart")) Then _nomart = rd("nomart")
            If Not IsDBNull(rd("coduni")) Then _coduni = rd("coduni")
            If Not IsDBNull(rd("costo")) Then _costo = rd("costo")
            LeerAlternativo = True
        Else
            LeerAlternativo = False
        End If
        rd.Close()
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Returns True when invArticulosAlt assigns _codalt to an article other than _codbus.
    ''' </summary>
    Public Function CodigoAlternativoenUso() As Boolean
        Dim SQL As String = " SELECT top 1 codbus,codalt FROM invArticulosAlt WHERE codalt = '" & _codalt & "'"
        SQL += " AND codbus <> '" & _codbus & "'"
        Dim rd As SqlClient.SqlDataReader = _bd.obtenerDatos(SQL, 180)
        If rd.Read Then
            ' On a hit this replaces _codbus with the other article's code, so the caller loses
            ' its own search code; read it back to report the conflict or reload before saving.
            If Not IsDBNull(rd("codbus")) Then _codbus = rd("codbus")
            CodigoAlternativoenUso = True
        Else
            CodigoAlternativoenUso = False
        End If
        rd.Close()
        _bd.CerrarBD()
    End Function
    ''' <summary>
    ''' Returns True when another article, one whose codbus differs from _codbus, already has this
    ''' barcode; like the alternate-code check, it then overwrites _codbus with that article's code.
    ''' </summary>
    Public Function CodigoBarraenUso() As Boolean
        CodigoBarraenUso = False
        Dim SQL As String = " SELECT top 1 codbar,codbus FROM invArticulos WHERE codbar = '" & _codbar & "'"
        SQL += " AND codbus <> '" & _codbus & "'"
        Dim rd As SqlClient.SqlDataReader = _bd.obtenerDatos(SQL, 180)
        If rd.Read Then
            If Not IsDBNull(rd("codbus")) Then _codbus = rd("codbus")
            CodigoBarraenUso = True
        Else
            CodigoBarraenUso = False
        End If
        rd.Close()
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Checks whether the text in _codalt is already the codbus of a different article. On a hit it
    ''' returns True and puts that article's code into _codbus.
    ''' </summary>
    Public Function CodigoBusEnUso() As Boolean
        CodigoBusEnUso = False
        Dim SQL As String = " SELECT top 1 codbar,codbus FROM invArticulos WHERE codbus = '" & _codalt & "'"
        SQL += " AND codbus <> '" & _codbus & "'"
        Dim rd As SqlClient.SqlDataReader = _bd.obtenerDatos(SQL, 180)
        If rd.Read Then
            If Not IsDBNull(rd("codbus")) Then _codbus = rd("codbus")
            CodigoBusEnUso = True
        Else
            CodigoBusEnUso = False
        End If
        rd.Close()
        _bd.CerrarBD()
    End Function

End Class
