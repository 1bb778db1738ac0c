' Loads and saves the point-of-sale parameters in pvtparametros, and answers two lookups about
' operation ids in pvtPagos. Leer reads the first returned row into private fields, filling null
' columns with defaults. Grabar writes most of those fields back, converting text values to
' invariant-culture numbers through NumeroSQL. Both depend on ExisteColumnaValidarIntervalo, which
' checks once per process whether the optional column validarIntervaloBalanza exists and caches
' the answer in a shared field. Every method that touches the database finishes by calling
' CerrarBD on the BD object created in New.
Imports System.Data.SqlClient
Imports System.Globalization
Imports PeldarexUtiles

''' <summary>
''' One instance wraps one connection string. The BD created in New is reused by every method.
''' </summary>
Public Class ParamPuntoVenta

    Private _detallevale1 As String
    Private _detallevale2 As String
    Private _version As String
    Private _claveadmin As String
    Private _logoticket As String
    Private _logoempresa As Array
    Private _conlogo As String
    Private _encabezado As String
    Private _maxdescuento As String
    Private _nombrelocal As String
    Private _pie As String
    Private _stock_real As String
    Private _apertura As String
    Private _tipoventa As String
    Private _autosuper As String
    Private _nobusquedaalt As String
    Private _preciosautomaticos As String
    Private _ocultarDescAdic As String
    Private _ocultarFamilias As Integer
    Private _cambiopreciopromo As Integer
    Private _ctadiferenciacaja As String
    Private _multiBodegas As Integer
    Private _documentosNVPVT As Integer
    Private _soloBodAutorizadas As Integer
    Private _maxDescuentoLineal As String
    Private _validaStockVale As Integer
    Private _permitirDevolucionDinero As Integer
    Private _validarIntervaloBalanza As Integer
    'Digitos que se validan para venta de productos.
    Private _digitosValidaCantidad As Integer=13
    Dim _bd As BD
    ''' <summary>
    ''' Reset to False at the start of each Leer, and set True only when a row is read or after
    ''' Grabar runs.
    ''' </summary>
    Private _isondatabase As Boolean

    'Propiedades agregadas para los msgs de alerta
    Private _alertaarticulo As String
    Private _alertaprecio As String

    Public Sub New(ByVal strCon As String)
        _bd = New BD(strCon)
        ' Assigning the Integer 0 to these String properties stores "0". NumeroSQL in Grabar can
        ' therefore parse them even if Leer never ran.
        Me.alertaarticulo = 0
        Me.alertaprecio = 0

    End Sub

    Public Property detallevale1() As String
        Get
            Return Me._detallevale1
        End Get
        Set(ByVal value As String)
            Me._detallevale1 = value
        End Set
    End Property


    Public Property detallevale2() As String
        Get
            Return Me._detallevale2
        End Get
        Set(ByVal value As String)
            Me._detallevale2 = value
        End Set
    End Property

    Public Property version() As String
        Get
            Return Me._version
        End Get
        Set(ByVal value As String)
            Me._version = value
        End Set
    End Property

    Public Property claveadmin() As String
        Get
            Return Me._claveadmin
        End Get
        Set(ByVal value As String)
            Me._claveadmin = value
        End Set
    End Property

    Public Property conlogo() As String
        Get
            Return Me._conlogo
        End Get
        Set(ByVal value As String)
            Me._conlogo = value
        End Set
    End Property


    Public Property encabezado() As String
        Get
            Return Me._encabezado
        End Get
        Set(ByVal value As String)
            Me._encabezado = value
        End Set
    End Property

    Public Property logoticket() As String
        Get
            Return Me._logoticket
        End Get
        Set(ByVal value As String)
            Me._logoticket = value
        End Set
    End Property

    Public Property maxdescuento() As String
        Get
            Return Me._maxdescuento
        End Get
        Set(ByVal value As String)
            Me._maxdescuento = value
        End Set
    End Property

    Public Property pie() As String
        Get
            Return Me._pie
        End Get
        Set(ByVal value As String)
            Me._pie = value
        End Set
    End Property


    Public Property nombrelocal() As String
        Get
            Return Me._nombrelocal
        End Get
        Set(ByVal value As String)
            Me._nombrelocal = value
        End Set
    End Property


    Public Property stockreal() As String
        Get
            Return Me._stock_real
        End Get
        Set(ByVal value As String)
            Me._stock_real = value
        End Set
    End Property


    Public Property apertura() As String
        Get
            Return Me._apertura
        End Get
        Set(ByVal value As String)
            Me._apertura = value
        End Set
    End Property


    Public Property tipoventa() As String
        Get
            Return Me._tipoventa
        End Get
        Set(ByVal value As String)
            Me._tipoventa = value
        End Set
    End Property

    Public Property autosuper() As String
        Get
            Return Me._autosuper
        End Get
        Set(ByVal value As String)
            Me._autosuper = value
        End Set
    End Property

    Public Property nobusquedaalt() As String
        Get
            Return Me._nobusquedaalt
        End Get
        Set(ByVal value As String)
            Me._nobusquedaalt = value
        End Set
    End Property

    Public Property preciosautomaticos() As String
        Get
            Return Me._preciosautomaticos
        End Get
        Set(ByVal value As String)
            Me._preciosautomaticos = value
        End Set
    End Property

    Public Property ocultarDescAdic() As String
        Get
            Return Me._ocultarDescAdic
        End Get
        Set(ByVal value As String)
            Me._ocultarDescAdic = value
        End Set
    End Property

    Public Property alertaprecio() As String
        Get
            Return Me._alertaprecio
        End Get
        Set(ByVal value As String)
            Me._alertaprecio = value
        End Set
    End Property

    Public Property alertaarticulo() As String
        Get
            Return Me._alertaarticulo
        End Get
        Set(ByVal value As String)
            Me._alertaarticulo = value
        End Set
    End Property

   
    Public Property cambiopreciopromo() As Integer
        Get
            Return Me._cambiopreciopromo
        End Get
        Set(ByVal intNewValue As Integer)
            Me._cambiopreciopromo = intNewValue
        End Set
    End Property


    Public Property ctadiferenciacaja() As String
        Get
            Return Me._ctadiferenciacaja
        End Get
        Set(ByVal value As String)
            Me._ctadiferenciacaja = value
        End Set
    End Property

    Public Property MultiBodegas() As Integer
        Get
            Return Me._multiBodegas
        End Get
        Set(ByVal intNewValue As Integer)
            Me._multiBodegas = intNewValue
        End Set
    End Property

    Public Property DocumentosNVPVT() As Integer
        Get
            Return Me._documentosNVPVT
        End Get
        Set(ByVal intNewValue As Integer)
            Me._documentosNVPVT = intNewValue
        End Set
    End Property

    'Propiedad agrgada para mostrar las bodegas a la que tiene acceso el vendedor.
    Public Property SoloBodAutorizadas() As Integer
        Get
            Return Me._soloBodAutorizadas
        End Get
        Set(ByVal intNewValue As Integer)
            Me._soloBodAutorizadas = intNewValue
        End Set
    End Property
    Public Property MaxDescuentoLineal() As String
        Get
            Return Me._maxDescuentoLineal
        End Get
        Set(ByVal value As String)
            Me._maxDescuentoLineal = value
        End Set
    End Property
    Public Property ValidaStockVale() As Integer
        Get
            Return Me._validaStockVale
        End Get
        Set(ByVal intNewValue As Integer)
            Me._validaStockVale = intNewValue
        End Set
    End Property
    Public Property PermitirDevolucionDinero() As Integer
        Get
            Return _permitirDevolucionDinero
        End Get
        Set(value As Integer)
            _permitirDevolucionDinero = value
        End Set
    End Property
    Public Property ValidarIntervaloBalanza() As Integer
        Get
            Return _validarIntervaloBalanza
        End Get
        Set(value As Integer)
            _validarIntervaloBalanza = value
        End Set
    End Property

    Public Property DigitosValidaCantidad() As Integer
        Get
            Return _digitosValidaCantidad
        End Get
        Set(value As Integer)
            _digitosValidaCantidad = value
        End Set
    End Property

    Public Property OcultarFamilias() As Integer
        Get
            Return _ocultarFamilias
        End Get
        Set(ByVal intNewValue As Integer)
            _ocultarFamilias = intNewValue
        End Set
    End Property

    ''' <summary>
    ''' Returns True only when a row was read. A missing reader, an empty result or any exception
    ''' returns False without a message. When no row is found, fields other than the three defaults
    ''' below keep their previous values.
    ''' </summary>
    Public Function Leer() As Boolean
        Dim retorno As Boolean = False
        Dim reader As SqlDataReader = Nothing
        ' Cleared first so that a failed or empty read reports False even after an earlier
        ' successful read.
        _isondatabase = False
        ' Valores por defecto para evitar Null cuando la consulta retorna 0
        _autosuper = 1
        _preciosautomaticos = 0
        _apertura = 1

        ' Datos modificados por el usuario
        Dim SQL As String = "SELECT detallevale1, detallevale2, claveadmin, logoticket, version, conlogo, encabezado, maxdescuento, pie, stock_real, apertura, tipoventa, autosuper, nobusquedaalt, preciosautomaticos, alertaprecio, alertaarticulo, busquedacompleta, cambioPrecioPromocion, ctadiferenciacaja, multiBodegas, documentosNVPVT, soloBodAutorizadas, maxDescuentoLineal, validaStockVale, ISNULL(permitirDevolucionDinero,0) AS permitirDevolucionDinero, ISNULL(ocultarFamilias,0) AS ocultarFamilias, ISNULL(digitosValidaCantidad,13) AS digitosValidaCantidad"

        ' The optional column is requested only where it exists, so the query also runs on
        ' databases without it.
        If ExisteColumnaValidarIntervalo() Then
            SQL += ", ISNULL(validarIntervaloBalanza,0) AS validarIntervaloBalanza"
        End If

        SQL += " FROM pvtparametros"

        Try
            reader = _bd.obtenerDatos(SQL,180)

            ' The Finally block still runs on this early return and calls CerrarBD.
            If reader Is Nothing Then
                Return False
            End If

            If reader.Read() Then
                ' los datos detalles de vale modificados por el usuario
                _detallevale1 =LeerCampo(reader,"detallevale1")
                _detallevale2 =LeerCampo(reader, "detallevale2")
                _version = LeerCampo(reader, "version")
                _claveadmin = LeerCampo(reader, "claveadmin")
                _logoticket = LeerCampo(reader, "logoticket")
                _conlogo = LeerCampo(reader, "conlogo")
                _encabezado = LeerCampo(reader, "encabezado")
                _maxdescuento = LeerCampo(reader, "maxdescuento")
                _pie = LeerCampo(reader, "pie")
                _stock_real = LeerCampo(reader, "stock_real")
                ' Null numeric flags get a default before being stored as text. For example, a
                ' null apertura stores "1" and a null preciosautomaticos stores "0".
                _apertura = IIf(IsDBNull(reader("apertura")), 1, reader("apertura"))
                _tipoventa = LeerCampo(reader, "tipoventa")
                _autosuper = IIf(IsDBNull(reader("autosuper")), 1, reader("autosuper"))
                _nobusquedaalt = LeerCampo(reader, "nobusquedaalt")
                _preciosautomaticos = IIf(IsDBNull(reader("preciosautomaticos")), 0, reader("preciosautomaticos"))
                _alertaprecio =LeerCampo(reader, "alertaprecio")
                _alertaarticulo = LeerCampo(reader, "alertaarticulo")
                ' The busquedacompleta column backs the ocultarDescAdic property, and Grabar
                ' writes it back to the same column.
                _ocultarDescAdic = LeerCampo(reader, "busquedacompleta")
                _cambiopreciopromo = IIf(IsDBNull(reader("cambioPrecioPromocion")), 0, reader("cambioPrecioPromocion"))
                _ctadiferenciacaja = LeerCampo(reader,"ctadiferenciacaja")
                _multiBodegas = IIf(IsDBNull(reader("multiBodegas")), 0, reader("multiBodegas"))
                _documentosNVPVT = IIf(IsDBNull(reader("documentosNVPVT")), 0, reader("documentosNVPVT"))
                _soloBodAutorizadas = IIf(IsDBNull(reader("soloBodAutorizadas")), 0, reader("soloBodAutorizadas"))
                _maxDescuentoLineal = LeerCampo(reader, "maxDescuentoLineal")
                _validaStockVale = IIf(IsDBNull(reader("validaStockVale")), 0, reader("validaStockVale"))
                _permitirDevolucionDinero = IIf(IsDBNull(reader("permitirDevolucionDinero")), 0, reader("permitirDevolucionDinero"))
                ' The string result is converted to Integer by assignment, so the defaults "0" and
                ' "13" become 0 and 13. This also covers validarIntervaloBalanza when the column
                ' was not selected.
                _validarIntervaloBalanza = reader.TryGetValueToString("validarIntervaloBalanza", "0")
                _ocultarFamilias = reader.TryGetValueToString("ocultarFamilias", "0")
                _digitosValidaCantidad = reader.TryGetValueToString("digitosValidaCantidad", "13")

                _isondatabase = True
                retorno = True        
            Else
                _isondatabase = False
            End If

        Catch ex As Exception
            _isondatabase = False
            retorno = False
        Finally
            If reader IsNot Nothing Then
                reader.Close()
                reader.Dispose()
            End If
            _bd.CerrarBD()
        End Try
        Return retorno
    End Function

    ''' <summary>
    ''' Returns the column as text. It returns an empty string when the value is null, the reader
    ''' has no rows, or reading the column raises any exception, such as a missing column name.
    ''' </summary>
    Private Function LeerCampo(reader As SqlDataReader, nombreCampo As String) As String
        Try
            If reader.HasRows AndAlso Not IsDBNull(reader(nombreCampo)) Then
                Return reader(nombreCampo).ToString()
            End If
        Catch ex As Exception
        End Try
        Return String.Empty
    End Function

    ''' <summary>
    ''' Shared by all instances: -1 means not yet checked, 0 means absent and 1 means present.
    ''' </summary>
    Private Shared _existeColumnaValidarIntervalo As Integer = -1

    Private Function ExisteColumnaValidarIntervalo() As Boolean
        If _existeColumnaValidarIntervalo >= 0 Then
            Return _existeColumnaValidarIntervalo = 1
        End If

        ' Set to 0 before querying, so a failed check is cached as absent and is not retried in
        ' this process.
        _existeColumnaValidarIntervalo = 0

        Try
            ' COUNT(1) on sys.columns returns 1 when dbo.pvtParametros has the column and 0 when
            ' it does not.
            Dim sql As String = "SELECT COUNT(1) FROM sys.columns WHERE object_id = OBJECT_ID('dbo.pvtParametros') AND name = 'validarIntervaloBalanza'"
            Dim value As String = _bd.obtenerValor(sql)
            If IsNumeric(value) AndAlso CInt(value) > 0 Then
                _existeColumnaValidarIntervalo = 1
            End If
        Catch ex As Exception
            _existeColumnaValidarIntervalo = 0
        End Try

        Return _existeColumnaValidarIntervalo = 1
    End Function

    ''' <summary>
    ''' The UPDATE has no WHERE clause, so it writes every row of PvtParametros. Text fields pass
    ''' through NumeroSQL, so an empty or non-numeric value throws before any SQL runs. Fields such
    ''' as encabezado, pie, claveadmin and detallevale2 are read by Leer but not written here.
    ''' </summary>
    Public Function Grabar() As Boolean
        Dim retorno As Boolean

        Dim SQL As String = " UPDATE PvtParametros "
        ' The "0" prefix turns an empty value into "0", and "5" becomes "05", which parses to 5.
        SQL &= " SET    detallevale1 = " & NumeroSQL("0" & _detallevale1)
        ' A comma decimal separator becomes a dot before invariant parsing, so "12,5" becomes
        ' "12.5" and is written as 12.5.
        SQL &= "       ,maxdescuento = " & NumeroSQL(_maxdescuento.Replace(",", "."))
        SQL &= "       ,tipoventa = " & NumeroSQL(_tipoventa)
        SQL &= "       ,autosuper = " & NumeroSQL(_autosuper)
        SQL &= "       ,preciosautomaticos = " & NumeroSQL(_preciosautomaticos)
        SQL &= "       ,alertaprecio = " & NumeroSQL(_alertaprecio)
        SQL &= "       ,alertaarticulo = " & NumeroSQL(_alertaarticulo)
        SQL &= "       ,busquedacompleta = " & NumeroSQL(_ocultarDescAdic)
        ' Integer fields are concatenated directly because they need no separator conversion.
        SQL &= "       ,cambioPrecioPromocion = " & _cambiopreciopromo
        SQL &= "       ,ctadiferenciacaja = " & NumeroSQL(_ctadiferenciacaja)
        SQL &= "       ,multiBodegas = " & _multiBodegas
        SQL &= "       ,documentosNVPVT = " & _documentosNVPVT
        SQL &= "       ,soloBodAutorizadas = " & _soloBodAutorizadas
        SQL &= "       ,maxDescuentoLineal = " & NumeroSQL(_maxDescuentoLineal.Replace(",", "."))
        SQL &= "       ,validaStockVale = " & _validaStockVale
        SQL &= "       ,permitirDevolucionDinero = " & _permitirDevolucionDinero
        SQL &= "       ,ocultarFamilias = " & _ocultarFamilias

        ' Uses the same cached check as Leer, so the column is set only where it exists.
        If ExisteColumnaValidarIntervalo() Then
            SQL &= "       ,validarIntervaloBalanza = " & _validarIntervaloBalanza
        End If

        SQL &= "       ,digitosValidaCantidad = " & _digitosValidaCantidad

        ' Grabar has no Try, so an exception from EjecutarSQL reaches the caller and the flag and
        ' CerrarBD lines below are skipped.
        _bd.EjecutarSQL(SQL, False, True)

        _isondatabase = True
        retorno = True

        _bd.CerrarBD()

        Return retorno
    End Function

    ''' <summary>
    ''' Trims the text, parses it with the invariant culture, and prints it back in invariant form,
    ''' so " 05" becomes "5". A comma used as a thousands separator, an empty string or text that is
    ''' not a number throws a FormatException.
    ''' </summary>
    Private Function NumeroSQL(ByVal valor As String) As String
        Dim numero As Decimal = Decimal.Parse(valor.Trim(), NumberStyles.Float, CultureInfo.InvariantCulture)
        Return numero.ToString(CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Returns the id column of the first row from sp_pvtUltimaOperacion as text. It returns "0"
    ''' when no row comes back or the id is null.
    ''' </summary>
    Public Function UltimaOperacion(ByVal Sucursal As Integer, ByVal tippago As Integer) As String


        Dim res As String = 0

        Dim strSQL As String = "   SELECT COALESCE(max(idoperacion),0) as id  FROM pvtPagos WHERE sucursal = '" & Sucursal & "'"
        strSQL &= "  AND tipopago=" & tippago

        strSQL = ""
        ' The arguments are appended unquoted, so branch 3 with payment type 2 sends
        ' "sp_pvtUltimaOperacion 3,2".
        strSQL &= "sp_pvtUltimaOperacion " & Sucursal & "," & tippago

        Dim rsopr As SqlDataReader = _bd.obtenerDatos(strSQL,180)

        If rsopr.Read() Then
            If Not IsDBNull(rsopr.Item("id")) Then
                res = rsopr.Item("id")
            End If
        Else

        End If
        rsopr.Close()

        _bd.CerrarBD()

        Return res

    End Function


    ''' <summary>
    ''' True when the branch already has a payment with this operation id for another document. A
    ''' row counts when tipdoc or numdoc differs. For example, with CODSII 33 and NUMDOC
    ''' 100, a row with tipdoc 39 and numdoc 100 is counted.
    ''' </summary>
    Public Function IdOperacionEnUso(ByVal CODSII As Integer, ByVal NUMDOC As Long,
                                     ByVal Sucursal As Integer,
                                     ByVal idoperacion As Long) As Boolean

        Dim res As Boolean = False

        ' The branch is compared as a quoted literal, for example sucursal = '3'. The NOT clause
        ' excludes only the exact document being checked.
        Dim strSQL As String = "SELECT top 1 tipdoc,numdoc FROM [pvtPagos] WHERE sucursal = '" & Sucursal & "'"
        strSQL &= " AND idoperacion=" & idoperacion
        strSQL &= " AND NOT (tipdoc =" & (CODSII)
        strSQL &= " AND numdoc =" & (NUMDOC) & ")"

        Dim rsopr As SqlDataReader = _bd.obtenerDatos(strSQL,180)
        ' Only the existence of a row matters here. The tipdoc and numdoc values read back are not
        ' inspected.
        If rsopr.Read() Then
            res = True
        Else

        End If
        ' The reader is closed before CerrarBD so the connection is free to close.
        rsopr.Close()
        _bd.CerrarBD()

        Return res

    End Function

End Class
