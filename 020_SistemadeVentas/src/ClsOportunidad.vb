''' <summary>
''' Reads and updates two columns of a single crmOportunidad row chosen by id, through a BD helper
''' built from the connection string given to the constructor. A caller sets id first, then calls
''' LeerEstadoSeguimiento or LeerCotizacion to pull one column into memory, or sets
''' estadoSeguimiento and calls ActualizaEstadoSeguimiento to write it back. Each read opens a
''' reader, closes it and then closes the BD connection before returning. _isondatabase records
''' whether the last read found the row. Of the many private fields, only id, estadoSeguimiento and
''' idCotizacion have properties, and only those three are used in queries.
''' </summary>
Public Class ClsOportunidad
    Private _id As Integer
    Private _nombreContacto As String
    Private _correo As String
    Private _telefono As String
    Private _rut As String
    Private _idEstado As Integer
    Private _idCanal As Integer
    Private _ingreso As Decimal
    Private _probabilidad As Decimal
    Private _idCotizacion As Integer
    Private _fecing As Date
    Private _login As String
    Private _logmod As Date
    Private _fecmod As Date
    Private _vendedor As Integer
    Private _sucursal As Integer
    Private _contactoSucursal As Integer
    Private _estadoSeguimiento As Integer
    Private _bd As BD
    Private _isondatabase As Boolean
    Sub New(strCon As String)
        _bd = New BD(strCon)
    End Sub

    Property id As Integer
        Get
            Return _id
        End Get
        Set
            _id = Value
        End Set
    End Property

    Property estadoSeguimiento As Integer
        Get
            Return _estadoSeguimiento
        End Get
        Set
            _estadoSeguimiento = Value
        End Set
    End Property

    Property idCotizacion As Integer
        Get
            Return _idCotizacion
        End Get
        Set
            _idCotizacion = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns True when a row with the current id exists. If no row matches, or the column is
    ''' NULL, _estadoSeguimiento keeps whatever value it held before.
    ''' </summary>
    Function LeerEstadoSeguimiento() As Boolean
        Dim existe As Boolean
        Dim strSQL As String

        strSQL = "SELECT * FROM crmOportunidad WHERE id = " & _id
        Dim resultado As SqlClient.SqlDataReader = _bd.obtenerDatos(strSQL, 180)

        If resultado.Read Then
            If Not IsDBNull(resultado("estadoSeguimiento")) Then _estadoSeguimiento = CInt(resultado("estadoSeguimiento"))
            _isondatabase = True
            existe = True
        Else
            _isondatabase = False
            existe = False
        End If
        resultado.Close()
        _bd.CerrarBD()

        Return (existe)
    End Function

    ''' <summary>
    ''' The result mirrors EjecutarSQL's return value, so False means the statement failed rather
    ''' than that no row matched.
    ''' </summary>
    Function ActualizaEstadoSeguimiento() As Boolean
        Dim retorno As Boolean = False
        Dim strSQL As String

        strSQL = "UPDATE  crmOportunidad  "
        strSQL = strSQL & " SET estadoSeguimiento = " & _estadoSeguimiento
        ' Setting state 1 also clears the stored quotation link, so id 42 produces an UPDATE that
        ' sets estadoSeguimiento = 1 and idCotizacion = 0 WHERE id = 42. The in-memory
        ' _idCotizacion is not reset, so call LeerCotizacion afterwards to see the stored value.
        If _estadoSeguimiento = 1 Then strSQL = strSQL & ", idCotizacion = 0 "
        strSQL = strSQL & " WHERE  id = " & _id

        If _bd.EjecutarSQL(strSQL, False, True) Then
            retorno = True
        Else
            retorno = False
        End If

        Return retorno
    End Function

    ''' <summary>
    ''' Follows the same pattern as LeerEstadoSeguimiento but loads idCotizacion. A NULL column or a
    ''' missing row leaves the earlier in-memory value in place.
    ''' </summary>
    Function LeerCotizacion() As Boolean
        Dim existe As Boolean
        Dim strSQL As String

        strSQL = "SELECT * FROM crmOportunidad WHERE id = " & _id
        Dim resultado As SqlClient.SqlDataReader = _bd.obtenerDatos(strSQL, 180)

        If resultado.Read Then
            If Not IsDBNull(resultado("idCotizacion")) Then _idCotizacion = CInt(resultado("idCotizacion"))
            _isondatabase = True
            existe = True
        Else
            _isondatabase = False
            existe = False
        End If
        resultado.Close()
        _bd.CerrarBD()

        Return (existe)
    End Function
End Class
