Imports System.Data.SqlClient
Imports DevComponents.DotNetBar.SuperGrid
Imports DevComponents.DotNetBar
Public Class Bodega
    Dim _codbod As String
    Dim _nombod As String
    Dim _tipo As Integer
    Dim _codSuc As Integer
    ''' <summary>
    ''' Location fields, read and written only by the Ubicacion methods; those methods also use
    ''' _codbod as the warehouse the location belongs to.
    ''' </summary>
    Dim _codUbicacion As String
    Dim _ubicacion As String
    Dim _ubiDesc As String
    Private _bd As BD
    ''' <summary>
    ''' Chooses UPDATE versus INSERT in Grabar and GrabarUbicacion and gates Borrar and
    ''' BorrarUbicacion. The warehouse and location methods share this one flag, so it reflects
    ''' whichever record was read or saved last; call the matching read before saving or deleting.
    ''' </summary>
    Private _isondatabase As Boolean
    Public Sub New(ByVal strCon As String)
        MyBase.New()
        _bd = New BD(strCon)
    End Sub
    Public Property codbod() As String
        Get
            Return _codbod
        End Get
        Set(ByVal value As String)
            _codbod = value
        End Set
    End Property
    Public Property nombod() As String
        Get
            Return _nombod
        End Get
        Set(ByVal value As String)
            _nombod = value
        End Set
    End Property
    Public Property tipo() As Integer
        Get
            Return _tipo
        End Get
        Set(ByVal value As Integer)
            _tipo = value
        End Set
    End Property
    Public Property CodSuc() As Integer
        Get
            Return _codSuc
        End Get
        Set(ByVal value As Integer)
            _codSuc = value
        End Set
    End Property
    Public Property CodUbicacion() As String
        Get
            Return _codUbicacion
        End Get
        Set(ByVal value As String)
            _codUbicacion = value
        End Set
    End Property
    Public Property Ubicacion() As String
        Get
            Return _ubicacion
        End Get
        Set(ByVal value As String)
            _ubicacion = value
        End Set
    End Property
    Public Property UbiDesc() As String
        Get
            Return _ubiDesc
        End Get
        Set(ByVal value As String)
            _ubiDesc = value
        End Set
    End Property
    ''' <summary>
    ''' Loads name, type and branch for the warehouse whose code is in codbod and returns True when
    ''' a row is found. The key is quoted with single quotes doubled, so a code Bod'A is sent as
    ''' 'Bod''A'.
    ''' </summary>
    Public Function Leer() As Boolean
        Dim strsql As String
        Dim dr As System.Data.SqlClient.SqlDataReader
        strsql = " SELECT * FROM InvBodega "
        strsql = strsql & "WHERE codbod = '" & Replace(_codbod, "'", "''") & "'"
        ' An empty code returns False at once, without querying and without changing the database
        ' flag.
        If _codbod = "" Then Exit Function
        dr = _bd.obtenerDatos(strsql, 180)
        ' Only the first row is read; when dr is Nothing or holds no row, the flag is cleared so a
        ' later Grabar inserts.
        If Not IsNothing(dr) AndAlso dr.Read() Then
            _nombod = dr.Item("nombod")
            _tipo = dr.Item("tipo")
            _codSuc = dr.Item("codSuc")
            _isondatabase = True
            Leer = True
        Else
            _isondatabase = False
            Leer = False
        End If
        If Not IsNothing(dr) Then
            dr.Close()
        End If
        _bd.CerrarBD()
    End Function
    ''' <summary>
    ''' Loads a location by its code from invUbicaciones and returns True when a row is found.
    ''' Besides the location's own fields, it overwrites codbod with the warehouse stored on that
    ''' row. An empty code returns False without a query.
    ''' </summary>
    Public Function LeerUbicacion() As Boolean
        Dim strsql As String
        Dim dr As System.Data.SqlClient.SqlDataReader
        strsql = " SELECT * FROM invUbicaciones "
        strsql = strsql & "WHERE codigo = '" & Replace(_codUbicacion, "'", "''") & "'"
        If _codUbicacion = "" Then Exit Function
        dr = _bd.obtenerDatos(strsql, 180)
        If Not IsNothing(dr) AndAlso dr.Read() Then
            _codbod = dr.Item("codbod")
            _ubicacion = dr.Item("ubicacion")
            _ubiDesc = dr.Item("descripcion")
            _isondatabase = True
            LeerUbicacion = True
        Else
            _isondatabase = False
            LeerUbicacion = False
        End If
        If Not IsNothing(dr) Then
            dr.Close()
        End If
        _bd.CerrarBD()
    End Function
    ''' <summary>
    ''' Writes the warehouse fields. When the flag is set it runs an UPDATE keyed on codbod.
    ''' Otherwise it runs an INSERT that fills both the creation and modification columns with the
    ''' same login_id and date. Numeric tipo and codSuc are concatenated unquoted.
    ''' </summary>
    Public Function Grabar() As Boolean
        Dim strsql As String
        If _isondatabase = True Then
            strsql = " UPDATE InvBodega "
            strsql = strsql & " SET    nombod = '" & _nombod.Replace("'", "''") & "'"
            strsql = strsql & ",       tipo = " & _tipo
            strsql = strsql & ",       codSuc = " & _codSuc
            strsql = strsql & ",       logmod = '" & login_id & "'"
            ' Dates are written as text in the current culture's short date format.
            strsql = strsql & ",       fecmod = '" & Now.ToShortDateString & "'"
            strsql = strsql & " WHERE  codbod = '" & Replace(_codbod, "'", "''") & "'"
        Else
            strsql = " INSERT INTO InvBodega (codbod "
            strsql = strsql & "                   ,nombod "
            strsql = strsql & "                   ,tipo "
            strsql = strsql & "                   ,codSuc "
            strsql = strsql & "                   ,loging "
            strsql = strsql & "                   ,fecing "
            strsql = strsql & "                   ,logmod "
            strsql = strsql & "                   ,fecmod "
            strsql = strsql & ")"
            strsql = strsql & " VALUES ( '" & Replace(_codbod, "'", "''") & "'"
            strsql = strsql & "         ,'" & _nombod.Replace("'", "''") & "'"
            strsql = strsql & "         ," & _tipo
            strsql = strsql & "         ," & _codSuc
            strsql = strsql & "         ,'" & login_id & "'"
            strsql = strsql & "         ,'" & Now.ToShortDateString & "'"
            strsql = strsql & "         ,'" & login_id & "'"
            strsql = strsql & "         ,'" & Now.ToShortDateString & "'"
            strsql = strsql & " )"
        End If
        ' A failed statement clears the flag, so after a failed UPDATE the next call tries an
        ' INSERT. Success sets it, so a second call after an INSERT updates the same row.
        If _bd.EjecutarSQL(strsql, False, True) = False Then
            _isondatabase = False
            Grabar = False
        Else
            _isondatabase = True
            Grabar = True
        End If
    End Function
    ''' <summary>
    ''' Same UPDATE-or-INSERT choice as Grabar, keyed on the location code, writing codbod as the
    ''' owning warehouse plus ubicacion and descripcion. It relies on the shared flag, so it should
    ''' follow LeerUbicacion rather than Leer.
    ''' </summary>
    Public Function GrabarUbicacion() As Boolean
        Dim strsql As String
        If _isondatabase = True Then
            strsql = " UPDATE invUbicaciones "
            strsql = strsql & " SET    codBod = '" & Replace(_codbod, "'", "''") & "'"
            strsql = strsql & ",       descripcion = '" & Replace(_ubiDesc, "'", "''") & "'"
            strsql = strsql & ",       ubicacion = '" & Replace(_ubicacion, "'", "''") & "'"
            strsql = strsql & ",       logmod = '" & login_id & "'"
            strsql = strsql & ",       fecmod = '" & Now.ToShortDateString & "'"
            strsql = strsql & " WHERE  codigo = '" & Replace(_codUbicacion, "'", "''") & "'"
        Else
            strsql = " INSERT INTO invUbicaciones (codigo "
            strsql = strsql & "                   ,codbod "
            strsql = strsql & "                   ,ubicacion "
            strsql = strsql & "                   ,descripcion "
            strsql = strsql & "                   ,loging "
            strsql = strsql & "                   ,fecing "
            strsql = strsql & "                   ,logmod "
            strsql = strsql & "                   ,fecmod "
            strsql = strsql & ")"
            strsql = strsql & " VALUES ( '" & Replace(_codUbicacion, "'", "''") & "'"
            strsql = strsql & "         ,'" & Replace(_codbod, "'", "''") & "'"
            strsql = strsql & "         ,'" & Replace(_ubicacion, "'", "''") & "'"
            strsql = strsql & "         ,'" & Replace(_ubiDesc, "'", "''") & "'"
            strsql = strsql & "         ,'" & login_id & "'"
            strsql = strsql & "         ,'" & Now.ToShortDateString & "'"
            strsql = strsql & "         ,'" & login_id & "'"
            strsql = strsql & "         ,'" & Now.ToShortDateString & "'"
            strsql = strsql & " )"
        End If
        If _bd.EjecutarSQL(strsql, False, True) = False Then
            _isondatabase = False
            GrabarUbicacion = False
        Else
            _isondatabase = True
            GrabarUbicacion = True
        End If
    End Function
    ''' <summary>
    ''' Deletes the warehouse row only when the flag is set, and then returns True whatever
    ''' EjecutarSQL reports. When the flag is clear it returns False without a query.
    ''' </summary>
    Public Function Borrar() As Boolean
        Dim strsql As String
        If _isondatabase = True Then
            strsql = " DELETE InvBodega "
            strsql = strsql & " WHERE  codbod = '" & Replace(_codbod, "'", "''") & "'"
            _bd.EjecutarSQL(strsql, False, True)
            Borrar = True
        End If
        ' The flag is cleared in both cases, so a following Grabar inserts.
        _isondatabase = False
    End Function
    ''' <summary>
    ''' Location counterpart of Borrar, deleting from invUbicaciones by location code with the same
    ''' return and flag rules.
    ''' </summary>
    Public Function BorrarUbicacion() As Boolean
        Dim strsql As String
        If _isondatabase = True Then
            strsql = " DELETE invUbicaciones "
            strsql = strsql & " WHERE  codigo = '" & Replace(_codUbicacion, "'", "''") & "'"
            _bd.EjecutarSQL(strsql, False, True)
            BorrarUbicacion = True
        End If
        _isondatabase = False
    End Function
    ''' <summary>
    ''' Builds a text listing which modules reference this warehouse, with one line per module whose
    ''' total is positive. Each line starts with an asterisk and ends in vbCrLf. It returns an empty
    ''' string when no module qualifies or no reader comes back. Only the first row is checked.
    ''' </summary>
    Public Function Uso(codcon As Integer) As String
        Dim strsql As String
        Dim dr As SqlDataReader
        ' The procedure receives the code with a literal 0 in front, so codbod 12 is sent as
        ' '012'.
        strsql = "exec sp_InvBodega_uso '0" & Replace(_codbod, "'", "''") & "'"
        dr = _bd.obtenerDatos(strsql, 180)
        Uso = ""
        If IsNothing(dr) Then Exit Function
        If dr.HasRows Then
            If dr.Read Then
                ' Each of TOTVEN, TOTCOT and TOTINV is converted with CInt and adds its line when
                ' above zero. For example, TOTVEN 3, TOTCOT 0 and TOTINV 1 yield the sales and
                ' inventory lines.
                If CInt(dr.Item("TOTVEN")) > 0 Then
                    Uso += "* Sistema de Ventas" & vbCrLf
                End If
                If CInt(dr.Item("TOTCOT")) > 0 Then
                    Uso += "* Cotizaciones" & vbCrLf
                End If
                If CInt(dr.Item("TOTINV")) > 0 Then
                    Uso += "* Sistema de Inventario" & vbCrLf
                End If
            End If
        End If
        dr.Close()
        _bd.CerrarBD()
    End Function
End Class
