''' <summary>
''' Holds one collector record from CobCobradores, identified by codcob and carrying the name
''' nomcob. Leer matches either the quoted codcob field or, when an argument other than -1 is
''' passed, that number unquoted. The query still runs only when the codcob field is non-empty, and
''' Leer closes the BD connection through CerrarBD after every call. A successful read or save sets
''' _isondatabase, which makes Grabar update only nomcob instead of inserting a new row. A failed
''' save clears the flag. Borrar deletes only a record marked as stored, and on success clears the
''' flag so the next Grabar inserts again.
''' </summary>
Public Class Cobradores
    Private _codcob As String
    Private _nomcob As String

    Private _bd As BD
    Private _isondatabase As Boolean

    Public Sub New(ByVal strCon As String)
        _bd = New BD(strCon)
    End Sub

    Private Shared Function ValorSql(ByVal valor As String) As String
        Return "'" & Replace(valor, "'", "''") & "'"
    End Function

    Public Property codcob() As String
        Get
            Return _codcob
        End Get
        Set(ByVal Value As String)
            _codcob = Value
        End Set

    End Property

    Public Property nomcob() As String
        Get
            Return _nomcob
        End Get
        Set(ByVal Value As String)
            _nomcob = Value
        End Set

    End Property

    Public Function Leer(Optional ByVal codicob As Integer = -1) As Boolean

        Dim Sql As String = " SELECT * FROM CobCobradores "
        Sql += "WHERE codcob = " & IIf(codicob = -1, ValorSql(_codcob), codicob)
        Dim resp As Boolean
        Dim dr As SqlClient.SqlDataReader

        If _codcob <> "" Then
            dr = _bd.obtenerDatos(Sql, 180)

            If dr.Read() Then
                If Not IsDBNull(dr("codcob")) Then _codcob = dr("codcob")
                If Not IsDBNull(dr("nomcob")) Then _nomcob = dr("nomcob")

                _isondatabase = True
                resp = True
            Else
                _isondatabase = False
                resp = False
            End If

            dr.Close()
        End If
        _bd.CerrarBD()
        Return resp

    End Function

    Public Function Grabar() As Boolean

        Dim query As String

        If _isondatabase Then

            query = " UPDATE cobCobradores "
            query += " SET    nomcob = '" & Replace(_nomcob, "'", "''") & "'"
            query += " WHERE  codcob = " & ValorSql(_codcob)
        Else
            query = " INSERT INTO cobCobradores (codcob "
            query += "                   ,nomcob "
            query += ")"
            query += " VALUES ( " & ValorSql(_codcob)
            query += "         ,'" & Replace(_nomcob, "'", "''") & "'"
            query += " )"
        End If

        If _bd.EjecutarSQL(query, False, True) Then
            _isondatabase = True
            Return True
        Else
            _isondatabase = False
            Return False
        End If

    End Function

    Public Function Borrar() As Boolean

        Dim resp As Boolean
        Dim Query As String

        If _isondatabase Then
            Query = " DELETE cobCobradores "
            Query += " WHERE  codcob = " & ValorSql(_codcob)

            resp = _bd.EjecutarSQL(Query, False, True)
        End If

        If resp Then _isondatabase = False
        Return resp

    End Function

End Class
