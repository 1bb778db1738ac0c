' Loads, saves and deletes one bank record of cobMisBancos through the BD helper, and LeerBanco
' also pulls a bank's name and account from conBancos. Callers set codban (or id_misbancos) and
' call Leer or LeerBanco first. Those reads set the private _isondatabase flag, which Grabar uses
' to choose UPDATE or INSERT and Borrar uses to decide whether to issue a DELETE. Every statement
' is built as SQL text, with string values quoted through SqlTexto. Each read closes its reader
' and the BD connection before returning.
Option Explicit On
Imports System.Data.SqlClient
Public Class Bancos
    Private _codban As String
    Private _nomban As String
    Private _codsbif As String
    Private _unineg As Integer
    Private _id_misbancos As String
    Private _cuenta As String
    Private _ndepositos As Integer
    Private _ctacorriente As String
    Private _nomejecutivo As String
    Private _fonoejecutivo As String
    Private _saldoInicial As Decimal
    Private _mes As String
    Private _agno As String
    Private _cuentaafecha As String
    Private _itemgasto As String
    Private _tipodocto As String
    Private _bd As BD
    ''' <summary>
    ''' _isondatabase is True once a read found the row or Grabar ran; it makes Grabar choose UPDATE
    ''' over INSERT and lets Borrar issue its DELETE.
    ''' </summary>
    Private _isondatabase As Boolean

#Region "Constructor"

    ''' <summary>
    ''' All queries go through the BD instance built from this connection string; the record fields
    ''' keep their defaults until a read fills them.
    ''' </summary>
    Public Sub New(strCon As String)
        _bd = New BD(strCon)
    End Sub

#End Region

#Region "Propiedades"

    Public Property codban() As String
        Get
            Return _codban
        End Get
        Set(value As String)
            _codban = value
        End Set
    End Property

    Public Property codsbif() As String
        Get
            Return _codsbif
        End Get
        Set(value As String)
            _codsbif = value
        End Set
    End Property

    Public Property nomban() As String
        Get
            Return _nomban
        End Get
        Set(value As String)
            _nomban = value
        End Set
    End Property

    Public Property id_misbancos() As String
        Get
            Return _id_misbancos
        End Get
        Set(value As String)
            _id_misbancos = value
        End Set
    End Property

    Public Property unineg() As Integer
        Get
            Return _unineg
        End Get
        Set(value As Integer)
            _unineg = value
        End Set
    End Property

    Public Property ctacorriente() As String
        Get
            Return _ctacorriente
        End Get
        Set(value As String)
            _ctacorriente = value
        End Set
    End Property

    Public Property nomejecutivo() As String
        Get
            Return _nomejecutivo
        End Get
        Set(value As String)
            _nomejecutivo = value
        End Set
    End Property

    Public Property fonoejecutivo() As String
        Get
            Return _fonoejecutivo
        End Get
        Set(value As String)
            _fonoejecutivo = value
        End Set
    End Property

    Public Property cuenta() As String
        Get
            Return _cuenta
        End Get
        Set(value As String)
            _cuenta = value
        End Set
    End Property

    Public Property cuentaafecha() As String
        Get
            Return _cuentaafecha
        End Get
        Set(value As String)
            _cuentaafecha = value
        End Set
    End Property

    Public Property ndepositos() As Integer
        Get
            Return _ndepositos
        End Get
        Set(value As Integer)
            _ndepositos = value
        End Set
    End Property

    Public Property mes() As String
        Get
            Return _mes
        End Get
        Set(value As String)
            _mes = value
        End Set
    End Property

    Public Property agno() As String
        Get
            Return _agno
        End Get
        Set(value As String)
            _agno = value
        End Set
    End Property

    Public Property itemgasto() As String
        Get
            Return _itemgasto
        End Get
        Set(value As String)
            _itemgasto = value
        End Set
    End Property

    Public Property tipodocto() As String
        Get
            Return _tipodocto
        End Get
        Set(value As String)
            _tipodocto = value
        End Set
    End Property

    Public Property SaldoInicial() As Decimal
        Get
            Return _saldoInicial
        End Get
        Set(value As Decimal)
            _saldoInicial = value
        End Set
    End Property

#End Region

#Region " Metodos Publicos  "

    ''' <summary>
    ''' Looks up the row by id_misbancos when porid is True, otherwise by codban, and copies its
    ''' columns into the fields. A NULL column leaves its field holding whatever it held before.
    ''' When no row matches, no field is touched and values from an earlier read remain, so only the
    ''' return value and _isondatabase tell the caller which case happened.
    ''' </summary>
    Public Function Leer(Optional ByVal porid As Boolean = False) As Boolean
        Dim strSQL As String
        Dim rdr As SqlDataReader
        strSQL = " SELECT * FROM cobMisBancos "
        If porid Then
            strSQL += " WHERE id_MisBancos = " & SqlTexto(_id_misbancos)
        Else
            strSQL += " WHERE codban = " & SqlTexto(_codban)
        End If
        ' Only the first row is read; if the key matches several rows, the others are ignored.
        rdr = _bd.obtenerDatos(strSQL, 180)
        If rdr.Read() Then
            If Not IsDBNull(rdr("id_misbancos")) Then _id_misbancos = rdr("id_misbancos")
            If Not IsDBNull(rdr("nomban")) Then _nomban = rdr("nomban")
            If Not IsDBNull(rdr("codsbif")) Then _codsbif = rdr("codsbif")
            If Not IsDBNull(rdr("ndepositos")) Then _ndepositos = rdr("ndepositos")
            ' The ctacontable column feeds the cuenta property.
            If Not IsDBNull(rdr("ctacontable")) Then _cuenta = rdr("ctacontable")
            If Not IsDBNull(rdr("nomejecutivo")) Then _nomejecutivo = rdr("nomejecutivo")
            If Not IsDBNull(rdr("fonoejecutivo")) Then _fonoejecutivo = rdr("fonoejecutivo")
            If Not IsDBNull(rdr("saldoInicial")) Then _saldoInicial = rdr("saldoInicial")
            If Not IsDBNull(rdr("mes")) Then _mes = rdr("mes")
            If Not IsDBNull(rdr("agno")) Then _agno = rdr("agno")
            If Not IsDBNull(rdr("cuentaafecha")) Then _cuentaafecha = rdr("cuentaafecha")
            If Not IsDBNull(rdr("unineg")) Then _unineg = rdr("unineg")
            If Not IsDBNull(rdr("itemgasto")) Then _itemgasto = rdr("itemgasto")
            If Not IsDBNull(rdr("tipodocto")) Then _tipodocto = rdr("tipodocto")

            _isondatabase = True
            Leer = True
        Else
            _isondatabase = False
            Leer = False
        End If
        ' Reader and connection are closed on both paths, so the same BD object can serve the next
        ' call.
        rdr.Close()
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Writes only nomban and codsbif, plus codban on insert; the other properties are not saved
    ''' here. The UPDATE is keyed by codban even when the record was loaded with Leer(True). The
    ''' function returns True whenever EjecutarSQL comes back without throwing.
    ''' </summary>
    Public Function Grabar() As Boolean
        Dim strSQL As String
        If _isondatabase Then
            strSQL = " UPDATE cobMisBancos "
            strSQL += " SET    nomban = " & SqlTexto(_nomban)
            strSQL += "       ,codsbif = " & SqlTexto(_codsbif)
            strSQL += " WHERE  codban = " & SqlTexto(_codban)
        Else
            strSQL = " INSERT INTO cobMisBancos (codban "
            strSQL += "                   ,nomban "
            strSQL += "                   ,codsbif "
            strSQL += ")"
            strSQL += " VALUES ( " & SqlTexto(_codban)
            strSQL += "         ," & SqlTexto(_nomban)
            strSQL += "         ," & SqlTexto(_codsbif)
            strSQL += " )"
        End If
        _bd.EjecutarSQL(strSQL, False, True)
        ' After a first INSERT the flag flips, so a second Grabar on the same object issues an
        ' UPDATE instead of inserting again.
        _isondatabase = True
        Grabar = True
    End Function

    ''' <summary>
    ''' Deletes by codban only when the record is known to exist; otherwise nothing runs and the
    ''' function returns its default False. The flag is cleared in both cases, so a later Grabar
    ''' would INSERT.
    ''' </summary>
    Public Function Borrar() As Boolean
        If _isondatabase Then
            Dim strSQL As String
            strSQL = " DELETE cobMisBancos "
            strSQL += " WHERE  codban = " & SqlTexto(_codban)
            _bd.EjecutarSQL(strSQL, False, True)
            Borrar = True
        End If
        _isondatabase = False
    End Function

    ''' <summary>
    ''' Reads the bank's name and ctacontable from conBancos, matching idBanco against codban. When
    ''' that succeeds, a second query resets _isondatabase from whether codban already exists in
    ''' cobMisBancos, so a following Grabar updates an existing row or inserts a new one.
    ''' </summary>
    Public Function LeerBanco() As Boolean
        Dim strSQL As String
        Dim rdr As SqlDataReader
        strSQL = " SELECT * FROM conBancos "
        strSQL += " WHERE idBanco = " & SqlTexto(_codban)
        rdr = _bd.obtenerDatos(strSQL, 180)
        If rdr.Read() Then
            If Not IsDBNull(rdr("nombre")) Then _nomban = rdr("nombre")
            If Not IsDBNull(rdr("ctacontable")) Then _cuenta = rdr("ctacontable")

            _isondatabase = True
            LeerBanco = True
        Else
            _isondatabase = False
            LeerBanco = False
        End If
        rdr.Close()
        _bd.CerrarBD()
        ' Skipped when conBancos had no row, which leaves both _isondatabase and the result False.
        If LeerBanco Then
            rdr = _bd.obtenerDatos(" SELECT codban FROM cobMisBancos WHERE codban = " & SqlTexto(_codban), 180)
            _isondatabase = rdr.Read()
            rdr.Close()
            _bd.CerrarBD()
        End If
    End Function

#End Region

#Region " Metodos Privados "

    ''' <summary>
    ''' Wraps a value in single quotes and doubles any embedded quote: O'Neil becomes 'O''Neil', and
    ''' Nothing becomes ''.
    ''' </summary>
    Private Shared Function SqlTexto(ByVal valor As String) As String
        Return "'" & If(valor, "").Replace("'", "''") & "'"
    End Function

#End Region

End Class
