' Maps one row of the Descuentos table, keyed by coddesc, and tracks in _isondatabase whether that
' row is known to exist. Leer sets the flag from its lookup; Grabar uses it to choose between
' UPDATE and INSERT and then sets it; Borrar deletes only when it is set and then clears it. A new
' object should therefore call Leer before Grabar, otherwise an existing code would be inserted
' again.
Imports System.Data.SqlClient


Public Class Descuentos

    Private _coddesc As String
    Private _nomdesc As String
    Private _mondesc As String
    Private _bd As BD
    Private _isondatabase As Boolean

    Public Sub New(strCon As String)
        _bd = New BD(strCon)
    End Sub

    Public Property coddesc() As String
        Get
            Return _coddesc
        End Get
        Set(ByVal Value As String)
            _coddesc = Value
        End Set
    End Property

    Public Property nomdesc() As String
        Get
            Return _nomdesc
        End Get
        Set(ByVal Value As String)
            _nomdesc = Value
        End Set
    End Property

    Public Property mondesc() As String
        Get
            Return _mondesc
        End Get
        Set(ByVal Value As String)
            _mondesc = Value
        End Set
    End Property

    Public Function Leer() As Boolean
        'Rutina que lee los datos de los descuentos

        Dim _lee As Boolean
        Dim _sql As String

        _sql = " SELECT * FROM Descuentos "
        _sql = _sql & "WHERE coddesc = '" & Replace(_coddesc, "'", "''") & "'"
        ' An empty or Nothing coddesc skips the query entirely: the flag stays as it was and _lee
        ' keeps its default False.
        If _coddesc <> "" Then
            Dim _dr As SqlDataReader

            _dr = _bd.obtenerDatos(_sql, 180)

            If (_dr.Read()) Then

                _nomdesc = _dr("nomdesc")
                _mondesc = _dr("mondesc")
                _isondatabase = True
                _lee = True

            Else
                _isondatabase = False
                _lee = False
            End If

            _dr.Close()
            _bd.CerrarBD()

        End If
        Return _lee

    End Function

    Public Function Grabar() As Boolean
        Dim _sql As String


        ' UPDATE when Leer found the row or an earlier Grabar ran; otherwise INSERT with the same
        ' three values.
        If _isondatabase Then

            _sql = " UPDATE Descuentos "
            _sql = _sql & " SET    nomdesc = '" & Replace(_nomdesc, "'", "''") & "'"
            _sql = _sql & "       ,mondesc  = '" & Replace(_mondesc, "'", "''") & "'"
            _sql = _sql & " WHERE  coddesc = '" & Replace(_coddesc, "'", "''") & "'"

        Else

            _sql = " INSERT INTO Descuentos (coddesc "
            _sql = _sql & "                   ,nomdesc "
            _sql = _sql & "                   ,mondesc "
            _sql = _sql & ")"
            _sql = _sql & " VALUES ( '" & Replace(_coddesc, "'", "''") & "'"
            _sql = _sql & "         ,'" & Replace(_nomdesc, "'", "''") & "'"
            _sql = _sql & "         ,'" & Replace(_mondesc, "'", "''") & "'"
            _sql = _sql & " )"
        End If

        'escribir sql

        _bd.EjecutarSQL(_sql, False, True)

        _isondatabase = True

        Grabar = True

    End Function

    ''' <summary>
    ''' Deletes only when the row is known to exist, and returns True only in that case; otherwise
    ''' the default False is returned. The flag always ends False, so a later Grabar inserts.
    ''' </summary>
    Public Function Borrar() As Boolean

        Dim _sql As String
        If _isondatabase Then

            _sql = " DELETE Descuentos "
            _sql = _sql & " WHERE  coddesc = '" & Replace(_coddesc, "'", "''") & "'"

            _bd.EjecutarSQL(_sql, False, True)

            Borrar = True
        End If

        _isondatabase = False

    End Function

End Class
