''' <summary>
''' Keeps one row of the ConItem table, keyed by codigo, in memory and writes it back. Leer loads
''' the row and sets _isondatabase, which Grabar uses to choose between UPDATE and INSERT, and which
''' Borrar requires before it deletes anything. Callers therefore set coditem and call Leer first,
''' unless they mean to insert a new code. Uso checks whether conComprobantes still references the
''' code. Every text value passes through TextoSql before it is placed in the SQL.
''' </summary>
Public Class ClsItem
    Private _bd As BD
    Public Sub New(strCon As String)
        _bd = New BD(strCon)
    End Sub
    Private _coditem As String
    Private _nomitem As String
    Private _ctaitem As String
    Private _activo As String
    Private _isondatabase As Boolean
    Public Property coditem() As String
        Get
            Return _coditem
        End Get
        Set(ByVal value As String)
            _coditem = value
        End Set
    End Property
    Public Property nomitem() As String
        Get
            Return _nomitem
        End Get
        Set(ByVal value As String)
            _nomitem = value
        End Set
    End Property
    Public Property ctaitem() As String
        Get
            Return _ctaitem
        End Get
        Set(ByVal value As String)
            _ctaitem = value
        End Set
    End Property
    Public Property activo() As String
        Get
            Return _activo
        End Get
        Set(ByVal value As String)
            _activo = value
        End Set
    End Property
    ''' <summary>
    ''' When the row is found, each column that is NULL leaves its field with its previous value,
    ''' and only the first row read is used. Returns True and sets _isondatabase when a row exists.
    ''' </summary>
    Public Function Leer() As Boolean
        Dim Str As String
        Str = " SELECT * FROM ConItem "
        Str &= " WHERE codigo = '" & TextoSql(_coditem) & "'"
        Dim Rs As SqlClient.SqlDataReader
        Rs = _bd.obtenerDatos(Str)
        If Rs.Read = True Then
            If Not IsDBNull(Rs("descripcion")) Then
                _nomitem = Rs("descripcion")
            End If
            If Not IsDBNull(Rs("cuenta")) Then
                _ctaitem = Rs("cuenta")
            End If
            If Not IsDBNull(Rs("activo")) Then
                _activo = Rs("activo")
            End If


            _isondatabase = True
            Leer = True
        Else
            _isondatabase = False
            Leer = False
        End If
        Rs.Close()
    End Function
    ''' <summary>
    ''' Grabar takes its result from EjecutarSQL and also stores it in _isondatabase. After a
    ''' successful INSERT, the next call therefore runs an UPDATE. A failed UPDATE makes the next
    ''' call try an INSERT.
    ''' </summary>
    Public Function Grabar(Optional sincod As Boolean = False) As Boolean
        Dim Str As String

        If _isondatabase = True Then
            Str = " UPDATE conItem "
            Str &= " SET    descripcion = '" & TextoSql(_nomitem) & "'"
            Str &= ",       cuenta = '" & TextoSql(_ctaitem) & "'"
            ' activo is concatenated without quotes, so it must already hold a numeric literal
            ' such as 1 or 0.
            Str &= ",       activo = " & _activo
            Str &= ",       logmod = '" & TextoSql(login_id) & "'"
            Str &= ",       fecmod = GETDATE()"
            Str &= " WHERE   codigo = '" & TextoSql(_coditem) & "'"
        Else
            Str = " INSERT INTO conitem (codigo,descripcion "
            Str &= "                   ,cuenta"
            Str &= "                   ,activo"
            Str &= "                   ,loging"
            Str &= "                   ,logmod"
            Str &= ")"
            Str &= " VALUES ( '" & TextoSql(_coditem) & "'"
            Str &= "         ,'" & TextoSql(_nomitem) & "'"
            Str &= "         ,'" & TextoSql(_ctaitem) & "'"
            Str &= "         ," & _activo
            Str &= "         ,'" & TextoSql(login_id) & "'"
            Str &= "         ,'" & TextoSql(login_id) & "'"
            Str &= " )"
        End If
        Grabar = _bd.EjecutarSQL(Str, False, True)

        _isondatabase = Grabar
    End Function
    ''' <summary>
    ''' Turns Nothing into an empty string and doubles each single quote, so a'b becomes a''b inside
    ''' the quoted literal.
    ''' </summary>
    Private Shared Function TextoSql(valor As String) As String
        If valor Is Nothing Then
            Return ""
        End If
        Return valor.Replace("'", "''")
    End Function
    ''' <summary>
    ''' If the object was not read from or saved to the database, no statement runs and Borrar keeps
    ''' its default of False.
    ''' </summary>
    Public Function Borrar() As Boolean
        Dim Str As String
        If _isondatabase = True Then
            Str = " DELETE conitem "
            Str &= " WHERE  codigo = '" & TextoSql(_coditem) & "'"
            Borrar = _bd.EjecutarSQL(Str, False, True)
        End If
        ' Clears the flag only after a successful delete: True AndAlso Not True gives False, while
        ' a failed delete leaves it True.
        _isondatabase = _isondatabase AndAlso Not Borrar
    End Function
    ''' <summary>
    ''' Returns True only when the COUNT over conComprobantes rows whose item equals this code is
    ''' above zero. A Nothing reader or a zero count gives False.
    ''' </summary>
    Public Function Uso() As Boolean
        Dim Str As String
        Dim Rs As SqlClient.SqlDataReader
        Uso = False
        Str = " select COUNT(numero) as Total from conComprobantes"
        Str &= " WHERE item = '" & TextoSql(_coditem) & "'"


        Rs = _bd.obtenerDatos(Str)

        Uso = False
        If IsNothing(Rs) Then
            Exit Function
        End If

        If Rs.HasRows Then
            If Rs.Read Then
                If Rs("Total") > 0 Then
                    Uso = True
                    Rs.Close()
                    Exit Function
                End If
            End If
        End If
        Rs.Close()
    End Function
End Class
