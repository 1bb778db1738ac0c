' Holds one payment form record in fields and moves it to and from SQL Server through _bd. The SQL
' text is built by concatenation, with single quotes doubled inside each quoted value.
' _isondatabase is the shared state: each read sets it according to whether a row came back,
' Grabar uses it to choose UPDATE or INSERT and then sets it, and Borrar clears it. Callers set
' codpag first, then call Leer or LeeCondicionPago, change properties and call Grabar. Leer,
' Grabar and Borrar work on CobFormasPago, LeeCondicionPago reads venCondicionPago, and all five
' methods return False when they catch an exception.
Imports System.Data.SqlClient

Public Class ClsFormaPago

#Region "Declaraciones"
    Dim _codpag As String
    Dim _nompag As String
    Dim _candia As String
    Dim _tippag As String
    Dim _coment As String
    Dim _loging As String
    Dim _fecing As String
    Dim _logmod As String
    Dim _fecmod As String
    Dim _cuentacontable As String
    Dim _depositable As String
    Dim _tipo As Integer
    Dim _dctoaFecha As String
    Dim _cuentagastosfactoring As String
    Dim _cuentacomisionbancaria As String
    Dim _conceptoCartola As String
    ''' <summary>
    ''' Every query and command in this class goes through _bd, which is built once in the
    ''' constructor.
    ''' </summary>
    Dim _bd As BD
    ''' <summary>
    ''' True means codpag is taken to match a stored row. It decides whether Grabar updates or
    ''' inserts and whether Borrar deletes anything.
    ''' </summary>
    Dim _isondatabase As Boolean
    Dim _activo As Integer
    Dim _notaCredito As Integer


#End Region
    ''' <summary>
    ''' The connection string is passed to _bd and not kept in this class.
    ''' </summary>
    Public Sub New(strCon As String)
        _bd = New BD(strCon)
    End Sub

#Region "Propiedades"

    Public Property codpag() As String
        Get
            Return _codpag
        End Get
        Set(ByVal Value As String)
            _codpag = Value
        End Set
    End Property

    Public Property nompag() As String
        Get
            Return _nompag
        End Get
        Set(ByVal Value As String)
            _nompag = Value
        End Set
    End Property

    Public Property candia() As String
        Get
            Return _candia
        End Get
        Set(ByVal Value As String)
            _candia = Value
        End Set
    End Property

    Public Property tippag() As String
        Get
            Return _tippag
        End Get
        Set(ByVal Value As String)
            _tippag = Value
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

    Public Property cuentacontable() As String
        Get
            Return _cuentacontable
        End Get
        Set(ByVal Value As String)
            _cuentacontable = Value
        End Set
    End Property

    Public Property depositable() As String
        Get
            Return _depositable
        End Get
        Set(ByVal Value As String)
            _depositable = Value
        End Set
    End Property

    Public Property cuentacomisionbancaria() As String
        Get
            Return _cuentacomisionbancaria
        End Get
        Set(ByVal Value As String)
            _cuentacomisionbancaria = Value
        End Set
    End Property

    Public Property cuentagastosfactoring() As String
        Get
            Return _cuentagastosfactoring
        End Get
        Set(ByVal Value As String)
            _cuentagastosfactoring = Value
        End Set
    End Property
    Public Property DctoaFecha() As String
        Get
            Return _dctoaFecha
        End Get
        Set(ByVal Value As String)
            _dctoaFecha = Value
        End Set
    End Property

    Public Property ConceptoCartola() As String
        Get
            Return _conceptoCartola
        End Get
        Set(ByVal Value As String)
            _conceptoCartola = Value
        End Set
    End Property
    ''' <summary>
    ''' activo, notaCredito and Tipo are Integers, so Grabar writes activo and notaCredito into the
    ''' SQL as bare, unquoted numbers.
    ''' </summary>
    Public Property activo() As Integer
        Get
            Return _activo
        End Get
        Set(ByVal Value As Integer)
            _activo = Value
        End Set
    End Property
    Public Property notaCredito() As Integer
        Get
            Return _notaCredito
        End Get
        Set(ByVal Value As Integer)
            _notaCredito = Value
        End Set
    End Property

    Public Property Tipo() As Integer
        Get
            Return _tipo
        End Get
        Set(Value As Integer)
            _tipo = Value
        End Set
    End Property
#End Region

#Region "Metodos y Funciones"

    ''' <summary>
    ''' Returns True only when a row for codpag is found. With an empty codpag no query runs, the
    ''' Boolean result keeps its default False, and _isondatabase stays as it was.
    ''' </summary>
    Public Function Leer() As Boolean
        Try


            ' The alias gives ctacontable the name cuentacontable, which is the column name
            ' LeeCondicionPago also reads.
            Dim strCons As String = " SELECT *,ctacontable as cuentacontable FROM CobFormasPago "
            strCons &= "WHERE codpag = '" & Replace(_codpag, "'", "''") & "'"
            If _codpag <> "" Then
                Dim dr As SqlDataReader
                dr = _bd.obtenerDatos(strCons, 180)
                ' A NULL column leaves its field unchanged, so a value from an earlier read or
                ' property set survives. For example, reading code A after code B, when A's tippag
                ' is NULL, keeps B's tippag.
                If dr.Read Then
                    If Not IsDBNull(dr("nompag")) Then _nompag = dr("nompag")
                    If Not IsDBNull(dr("tippag")) Then _tippag = dr("tippag")
                    If Not IsDBNull(dr("loging")) Then _loging = dr("loging")
                    If Not IsDBNull(dr("fecing")) Then _fecing = dr("fecing")
                    If Not IsDBNull(dr("logmod")) Then _logmod = dr("logmod")
                    If Not IsDBNull(dr("fecmod")) Then _fecmod = dr("fecmod")
                    If Not IsDBNull(dr("cuentacontable")) Then _cuentacontable = dr("cuentacontable")
                    If Not IsDBNull(dr("tipo")) Then _tipo = dr("tipo")
                    If Not IsDBNull(dr("activo")) Then _activo = dr("activo")
                    If Not IsDBNull(dr("notaCredito")) Then _notaCredito = dr("notaCredito")
                    _isondatabase = True
                    Leer = True
                Else
                    _isondatabase = False
                    Leer = False
                End If
                dr.Close()
            End If
            ' Runs on both the empty and the non-empty codpag paths, but not when an exception
            ' jumps to the Catch.
            _bd.CerrarBD()
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Loads into codpag the highest existing code other than 9999, 9998 and 9997. It does not add
    ''' one to that code.
    ''' </summary>
    Public Function Leecodigo() As Boolean
        Try
            Dim strCons As String = " SELECT MAX(codpag) as 'codpag' FROM CobFormasPago WHERE codpag <> 9999 AND codpag <> 9998 AND codpag <> 9997"
            Dim dr As SqlDataReader
            dr = _bd.obtenerDatos(strCons, 180)
            ' MAX without GROUP BY returns one row even from an empty table, so this branch is
            ' taken then too. In that case codpag keeps its old value, the method returns True,
            ' and _isondatabase becomes True, so a following Grabar issues an UPDATE.
            If dr.Read Then
                If Not IsDBNull(dr("codpag")) Then _codpag = dr("codpag")

                _isondatabase = True
                Leecodigo = True
            Else
                _isondatabase = False
                Leecodigo = False
            End If
            dr.Close()
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Writes only codpag, nompag, tippag, loging, fecing, logmod, fecmod, the account, activo and
    ''' notaCredito. Fields such as candia, coment, depositable and Tipo are not saved.
    ''' </summary>
    Public Function Grabar() As Boolean
        Try
            Dim strCons As String
            ' The UPDATE rewrites every listed column, fecing included, on the row whose codpag
            ' matches.
            If _isondatabase Then
                strCons = " UPDATE CobFormasPago "
                strCons &= " SET    nompag = '" & Replace(_nompag, "'", "''") & "'"
                strCons &= "       ,tippag = '" & Replace(_tippag, "'", "''") & "'"
                strCons &= "       ,loging = '" & Replace(_loging, "'", "''") & "'"
                strCons &= "       ,fecing = '" & Replace(_fecing, "'", "''") & "'"
                strCons &= "       ,logmod = '" & Replace(_logmod, "'", "''") & "'"
                strCons &= "       ,fecmod = '" & Replace(_fecmod, "'", "''") & "'"
                strCons &= "       ,ctacontable = '" & Replace(_cuentacontable, "'", "''") & "'"
                strCons &= "       ,activo = " & _activo
                strCons &= "       ,notaCredito = " & _notaCredito
                strCons &= " WHERE  codpag = '" & Replace(_codpag, "'", "''") & "'"
            Else
                strCons = " INSERT INTO CobFormasPago (codpag "
                strCons &= "                   ,nompag "
                strCons &= "                   ,tippag "
                strCons &= "                   ,loging "
                strCons &= "                   ,fecing "
                strCons &= "                   ,logmod "
                strCons &= "                   ,fecmod "
                strCons &= "                   ,ctacontable "
                strCons &= "                   ,activo "
                strCons &= "                   ,notaCredito "
                strCons &= ")"
                strCons &= " VALUES ( '" & Replace(_codpag, "'", "''") & "'"
                strCons &= "        ,'" & Replace(_nompag, "'", "''") & "'"
                strCons &= "        ,'" & Replace(_tippag, "'", "''") & "'"
                strCons &= "        ,'" & Replace(_loging, "'", "''") & "'"
                strCons &= "        ,'" & Replace(_fecing, "'", "''") & "'"
                strCons &= "        ,'" & Replace(_logmod, "'", "''") & "'"
                strCons &= "        ,'" & Replace(_fecmod, "'", "''") & "'"
                ' The INSERT writes the account exactly as given, as the UPDATE does.
                strCons &= "        ,'" & Replace(_cuentacontable, "'", "''") & "'"
                ' A literal 0 is put in front of the number: activo 1 becomes 01 and activo 0
                ' becomes 00, and SQL Server reads both as plain integers.
                strCons &= "        ,0" & _activo
                strCons &= "        ," & _notaCredito
                strCons &= " )"
            End If
            _bd.EjecutarSQL(strCons, False, True)
            ' Setting the flag after a successful INSERT makes the next Grabar on this object an
            ' UPDATE.
            _isondatabase = True
            Grabar = True
        Catch ex As Exception
            Return False
        End Try

    End Function

    Public Function Borrar() As Boolean
        Try
            ' When _isondatabase is False nothing is deleted and the result stays False.
            If _isondatabase Then
                Dim strCons As String
                strCons = " DELETE CobFormasPago "
                strCons &= " WHERE  codpag = '" & Replace(_codpag, "'", "''") & "'"
                _bd.EjecutarSQL(strCons, False, True)
                Borrar = True
            End If
            ' The flag is cleared on both paths, so a Grabar after Borrar inserts the row again.
            _isondatabase = False
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Fills the fields Leer does not touch from venCondicionPago: candia, coment, depositable,
    ''' dctoaFecha, the commission and factoring accounts and conceptoCartola. It also fills the
    ''' fields the two methods share. An empty codpag and NULL columns behave as they do in Leer.
    ''' The _isondatabase flag it sets is the same one Grabar checks before writing to
    ''' CobFormasPago.
    ''' </summary>
    Public Function LeeCondicionPago() As Boolean
        Try


            Dim strCons As String = " SELECT nompag, candia, tippag, candia, tippag, coment, loging, fecing, logmod, fecmod,"
            strCons &= " cuentacontable, depositable, ctacomisionbancaria, ctagastosfactoring, dctoaFecha, conceptoCartola "
            strCons &= " FROM venCondicionPago "
            strCons &= " WHERE codpag = '" & Replace(_codpag, "'", "''") & "'"
            If _codpag <> "" Then
                Dim dr As SqlDataReader
                dr = _bd.obtenerDatos(strCons, 180)
                If dr.Read Then
                    If Not IsDBNull(dr("nompag")) Then _nompag = dr("nompag")
                    If Not IsDBNull(dr("candia")) Then _candia = dr("candia")
                    If Not IsDBNull(dr("tippag")) Then _tippag = dr("tippag")
                    If Not IsDBNull(dr("candia")) Then _candia = dr("candia")
                    If Not IsDBNull(dr("tippag")) Then _tippag = dr("tippag")
                    If Not IsDBNull(dr("coment")) Then _coment = dr("coment")
                    If Not IsDBNull(dr("loging")) Then _loging = dr("loging")
                    If Not IsDBNull(dr("fecing")) Then _fecing = dr("fecing")
                    If Not IsDBNull(dr("logmod")) Then _logmod = dr("logmod")
                    If Not IsDBNull(dr("fecmod")) Then _fecmod = dr("fecmod")
                    If Not IsDBNull(dr("cuentacontable")) Then _cuentacontable = dr("cuentacontable")
                    If Not IsDBNull(dr("depositable")) Then _depositable = dr("depositable")
                    If Not IsDBNull(dr("dctoaFecha")) Then _dctoaFecha = dr("dctoaFecha")
                    ' The column names differ from the field names here: ctacomisionbancaria and
                    ' ctagastosfactoring fill _cuentacomisionbancaria and _cuentagastosfactoring.
                    If Not IsDBNull(dr("ctacomisionbancaria")) Then _cuentacomisionbancaria = dr("ctacomisionbancaria")
                    If Not IsDBNull(dr("ctagastosfactoring")) Then _cuentagastosfactoring = dr("ctagastosfactoring")
                    If Not IsDBNull(dr("conceptoCartola")) Then _conceptoCartola = dr("conceptoCartola")
                    _isondatabase = True
                    LeeCondicionPago = True
                Else
                    _isondatabase = False
                    LeeCondicionPago = False
                End If
                dr.Close()
            End If
        Catch ex As Exception
            Return False
        End Try

    End Function

#End Region

End Class
