Imports PrixusUtiles.DefaultValuesExtensions

''' <summary>
''' Holds one picking row of CotNpPicking in its fields, and runs each query against that table
''' through _bd using the field values as they are when the method is called.
''' </summary>
Public Class ClsPicking

    Private _idPicking As String
    Private _idlinea As String
    Private _codbus As String
    Private _cantidad As Decimal
    Private _despachado As Integer
    Private _fecha As Date
    Private _bd As BD

    Public Sub New(strCon As String)
        _bd = New BD(strCon)
    End Sub
    Public Property fecha() As Date
        Get
            Return _fecha
        End Get
        Set(ByVal Value As Date)
            _fecha = Value
        End Set
    End Property
    Public Property idPicking() As String
        Get
            Return _idPicking
        End Get
        Set(ByVal Value As String)
            _idPicking = Value
        End Set
    End Property

    Public Property idlinea() As String
        Get
            Return _idlinea
        End Get
        Set(ByVal Value As String)
            _idlinea = Value
        End Set
    End Property

    Public Property codbus() As String
        Get
            Return _codbus
        End Get
        Set(ByVal Value As String)
            _codbus = Value
        End Set
    End Property

    Public Property cantidad() As Decimal
        Get
            Return _cantidad
        End Get
        Set(ByVal Value As Decimal)
            _cantidad = Value
        End Set
    End Property
    Public Property despachado() As Integer
        Get
            Return _despachado
        End Get
        Set(ByVal Value As Integer)
            _despachado = Value
        End Set
    End Property
    ''' <summary>
    ''' Puts the highest id of CotNpPicking into _idPicking and returns True whenever the query
    ''' yields a row; MAX over an empty table still gives one row holding NULL, so the result is
    ''' then True while _idPicking keeps its old value.
    ''' </summary>
    Function ultimoPicking()
        Dim existe As Boolean
        Dim dr As SqlClient.SqlDataReader

        Dim sql = "SELECT MAX(id) as id"
        sql = sql & " FROM CotNpPicking "
        dr = _bd.obtenerDatos(sql, 180)
        If dr.Read Then
            If Not IsDBNull(dr.Item("id")) Then _idPicking = dr.Item("id")
            existe = True
        Else
            existe = False
        End If
        dr.Close()
        _bd.CerrarBD()
        Return existe
    End Function
    ''' <summary>
    ''' Calls sp_cotPicking_Ins with positional arguments in the order id, line, bar code, quantity,
    ''' date, login_id; text values are trimmed, quoted and have single quotes doubled, so idlinea
    ''' A'1 goes in as 'A''1', while the id is placed unquoted. Any exception becomes False.
    ''' </summary>
    Function guardarPicking() As Boolean
        Try
            Dim sql = "sp_cotPicking_Ins "
            sql = sql & Trim(_idPicking)
            sql = sql & ", '" & Replace(Trim(_idlinea), "'", "''") & "'"
            sql = sql & ", '" & Replace(Trim(_codbus), "'", "''") & "'"
            sql = sql & ", " & _cantidad.F2_FormattedValue
            ' The yyyyMMdd HH:mm:ss form under the invariant culture gives SQL Server date text
            ' that it reads the same under any language setting.
            sql = sql & ", '" & _fecha.ToString("yyyyMMdd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture) & "'"
            sql = sql & ", '" & Replace(Trim(login_id), "'", "''") & "'"
            _bd.EjecutarSQL(sql, False, True)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Sums cantidad over the rows of this idlinea still at despachado = 0 and stores it in
    ''' _cantidad; isnull turns a line with no pending rows into 0, so a row always comes back and
    ''' the result is True.
    ''' </summary>
    Function cantidadPicking()
        Dim existe As Boolean
        Dim dr As SqlClient.SqlDataReader

        Dim sql = "SELECT isnull(sum(cantidad),0) as cantidad"
        sql = sql & " FROM CotNpPicking "
        sql = sql & " WHERE idlinea = '" & Replace(idlinea, "'", "''") & "'"
        sql = sql & " AND despachado = 0 "
        dr = _bd.obtenerDatos(sql, 180)
        If dr.Read Then
            If Not IsDBNull(dr.Item("cantidad")) Then _cantidad = dr.Item("cantidad")
            existe = True
        Else
            existe = False
        End If
        dr.Close()
        _bd.CerrarBD()
        Return existe
    End Function
    ''' <summary>
    ''' Sets despachado = 1 on every row of the idlinea, so a later cantidadPicking for that line
    ''' reads 0; the result is whatever EjecutarSQL reports.
    ''' </summary>
    Public Function ActualizaEstadoPicking() As Boolean
        Dim retValue As Boolean = False
        Dim sql As String
        sql = "UPDATE  CotNpPicking  "
        sql = sql & " SET despachado =  1"
        sql = sql & " WHERE  idlinea = '" & Replace(idlinea, "'", "''") & "'"
        If _bd.EjecutarSQL(sql, False, True) Then
            retValue = True
        Else
            retValue = False
        End If
        Return retValue
    End Function
End Class
