Imports System.Data.SqlClient
Imports PrixusUtiles

Public Class ClsVendedores

    '---------------------------------------------------'
    '--------------- Codigo Inicio----------------'

#Region "Codigo Inicio"

    ''' <summary>
    ''' Connection wrapper; each read method calls CerrarBD when it is done, while Grabar and Borrar
    ''' do not.
    ''' </summary>
    Dim _bd As BD
    ''' <summary>
    ''' Set by Leer, Grabar, Borrar and each box lookup, and cleared by PermisoSuper when it gets no
    ''' value, so any of them can change whether Grabar inserts or updates and whether Borrar
    ''' deletes.
    ''' </summary>
    Dim _isondatabase As Boolean

    Public Sub New(ByVal strCon As String)
        _bd = New BD(strCon)
    End Sub

    ''' <summary>
    ''' Wraps a value in single quotes, doubling embedded apostrophes: 12 becomes '12' and D'ANGELO
    ''' becomes 'D''ANGELO'.
    ''' </summary>
    Private Shared Function LiteralSQL(ByVal valor As String) As String
        Return "'" & Replace(valor, "'", "''") & "'"
    End Function

#End Region

#Region "Codigo Seccion"

    '                     tabla --> [venvendedores]   '
    '---------------------------------------------------'

#Region "Codigo Seccion"

    Private _codigo As String

    Public Property codigo() As String
        Get
            Return _codigo
        End Get
        Set(value As String)
            _codigo = value
        End Set
    End Property

    Private _nombre As String

    Public Property nombre() As String
        Get
            Return _nombre
        End Get
        Set(value As String)
            _nombre = value
        End Set
    End Property

    ''' <summary>
    ''' Commission is kept as text; Grabar sends it trimmed and quoted but, unlike code and name,
    ''' not uppercased.
    ''' </summary>
    Private _Comision As String

    Public Property Comision() As String
        Get
            Return _Comision
        End Get
        Set(value As String)
            _Comision = value
        End Set
    End Property

    Function Leer() As Boolean
        Leer = False
        Dim sqlstr As String
        ' T-SQL runs a procedure named first in a batch without EXEC, which is how the vendor
        ' procedure calls here are written.
        sqlstr = "sp_VenVendedores_Sel '" & Replace(Trim(_codigo), "'", "''") & "'"


        Dim dr As SqlDataReader = _bd.obtenerDatos(sqlstr, 180)
        If dr.Read Then
            ' nomven and comision are always copied; the three flags below are copied only when
            ' non-NULL and otherwise keep their earlier values.
            _nombre = Trim(dr("nomven"))
            _Comision = Trim(dr("comision"))
            If Not IsDBNull(dr("cajero")) Then _cajero = Trim(dr("cajero"))
            If Not IsDBNull(dr("supervisor")) Then _supervisor = Trim(dr("supervisor"))
            If Not IsDBNull(dr("deshabilitado")) Then _deshabilitado = Trim(dr("deshabilitado"))
            _isondatabase = True
            Leer = True
        Else
            _isondatabase = False
            Leer = False
        End If
        dr.Close()
        _bd.CerrarBD()
    End Function

    Function Grabar() As Boolean
        Dim rpta As MsgBoxResult
        Dim sqlstr As String

        Grabar = False
        ' Answering No leaves the database and the flag untouched and returns False.
        rpta = MsgBox("Desea Grabar Vendedor...?", MsgBoxStyle.YesNo)
        If rpta = vbYes Then
            ' The choice rests on _isondatabase, so Leer must run first for an existing vendor;
            ' e.g. Leer on code V01 finding a row makes this call sp_Venvendedores_Up.
            If _isondatabase = False Then
                sqlstr = "sp_Venvendedores_Ins " & LiteralSQL(UCase(Trim(_codigo))) & ", '" & Replace(UCase(Trim(_nombre)), "'", "''") & "', '" & Replace(Trim(_Comision), "'", "''") & "' "
            Else
                sqlstr = "sp_Venvendedores_Up " & LiteralSQL(UCase(Trim(_codigo))) & ", '" & Replace(UCase(Trim(_nombre)), "'", "''") & "', '" & Replace(Trim(_Comision), "'", "''") & "' "
            End If
            _bd.EjecutarSQL(sqlstr, False, True)
            _isondatabase = True
            Grabar = True
        End If
    End Function

    Function Borrar() As Boolean
        Dim sqlstr As String
        Dim rpta As Integer

        Borrar = False
        rpta = MsgBox("Desea Eliminar Local...?", MsgBoxStyle.YesNo)
        If rpta = vbYes Then
            If _isondatabase = True Then
                sqlstr = "sp_Venvendedores_Del " & LiteralSQL(Trim(_codigo))
                _bd.EjecutarSQL(sqlstr, False, True)
                Borrar = True
                MsgBox("Datos Eliminados Correctamente...", MsgBoxStyle.Information)
            End If
            ' Once the user confirms, the flag is cleared even if no delete ran, so a later Grabar
            ' inserts the code again.
            _isondatabase = False
        End If
    End Function

    Public Function leercaja(ByVal idcaja As Integer) As Boolean
        Dim sSQLSTR As String
        ' COALESCE turns a NULL cajero into 0 and a NULL host into an empty string, but only
        ' descripcion is copied out.
        sSQLSTR = "SELECT codigo, descripcion, ultimaoperacion, coalesce(cajero,0) as cajero ,COALESCE(host,'') AS host, loging, fecing, logmod, fecmod"
        sSQLSTR = sSQLSTR & " from pvtCajas  WHERE codigo =" & idcaja
        Dim dr As SqlDataReader = _bd.obtenerDatos(sSQLSTR, 180)
        ' Each box lookup resets codigo to "0" whatever it finds, so a vendor loaded earlier must
        ' be read again before Grabar, Borrar or PermisoSuper.
        codigo = CStr(0)
        If dr.Read Then
            _descripcioncaja = Trim(dr("descripcion"))
            _isondatabase = True
            leercaja = True
        Else
            _isondatabase = False
            leercaja = False
        End If
        dr.Close()
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Reads one box of one branch; the cashier who opened it comes back through cajeroapertura (0
    ''' when the column is NULL), and host, descripcion and cierre are kept in fields.
    ''' </summary>
    Public Function leercajasucursal(ByVal idsucursal As Integer, ByVal idcaja As Integer, ByRef cajeroapertura As Integer) As Boolean
        Dim sSQLSTR As String
        sSQLSTR = "SELECT COALESCE(cajero,0) as cajero ,COALESCE(host,'') AS host,descripcion"
        sSQLSTR = sSQLSTR & ",cierre from PVTCAJAS  WHERE sucursal =" & idsucursal
        sSQLSTR = sSQLSTR & " AND codigo =" & idcaja
        Dim dr As SqlDataReader = _bd.obtenerDatos(sSQLSTR, 180)
        codigo = CStr(0)
        ' Blanked before the read so a missing box leaves host empty rather than holding an
        ' earlier value.
        _host = ""
        If dr.Read Then
            cajeroapertura = CInt(Trim(dr("cajero")))
            _host = Trim(dr("host"))
            _descripcioncaja = Trim(dr("descripcion"))
            _cierre = CLng(Trim(dr("cierre")))
            _isondatabase = True
            leercajasucursal = True
        Else
            _isondatabase = False
            leercajasucursal = False
        End If
        dr.Close()
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Finds an open session (tipo 1, no fechacierre) of the cashier at any box other than the one
    ''' given, and overwrites caja and sucursal with where it is; e.g. cashier 7 at box 2 of branch
    ''' 1 with a session open on box 3 gets True and caja = 3, while a session on box 2 of branch 1
    ''' is excluded.
    ''' </summary>
    Public Function CajeroenUso(ByRef sucursal As String, ByRef caja As String, ByVal idcajero As Integer) As Boolean
        Dim sSQLSTR As String
        ' TOP (1) without ORDER BY, so when several sessions are open only one of them, in no set
        ' order, is reported.
        sSQLSTR = "  SELECT TOP (1) correlativo,caja,sucursal"
        sSQLSTR = sSQLSTR & " FROM pvtMovCajaEnc"
        sSQLSTR = sSQLSTR & " WHERE tipo=1 AND (fechacierre IS NULL)"
        sSQLSTR = sSQLSTR & " AND CAJERO = " & idcajero
        sSQLSTR = sSQLSTR & " AND NOT (caja = " & LiteralSQL(caja) & " AND  SUCURSAL = " & LiteralSQL(sucursal) & ")"
        Dim dr As SqlDataReader = _bd.obtenerDatos(sSQLSTR, 180)
        codigo = CStr(0)
        If dr.Read Then
            caja = Trim(dr("caja"))
            sucursal = Trim(dr("sucursal"))
            _isondatabase = True
            CajeroenUso = True
        Else
            _isondatabase = False
            CajeroenUso = False
        End If
        dr.Close()
        _bd.CerrarBD()
    End Function

    ''' <summary>
    ''' Looks the box up by branch and code; on a hit caja is rewritten with the stored, trimmed
    ''' code, on a miss the result stays at its default False.
    ''' </summary>
    Public Function BuscaCaja(ByRef caja As String, ByRef sucursal As String) As Boolean
        Dim sSQLSTR As String
        sSQLSTR = "SELECT *"
        sSQLSTR = sSQLSTR & " from PVTCAJAS  WHERE sucursal =" & LiteralSQL(sucursal)
        sSQLSTR = sSQLSTR & " AND codigo =" & LiteralSQL(caja)
        Dim dr As SqlDataReader = _bd.obtenerDatos(sSQLSTR, 180)
        codigo = CStr(0)
        If dr.Read Then
            caja = Trim(dr("codigo"))
            _isondatabase = True
            BuscaCaja = True
        Else
            _isondatabase = False
        End If
        dr.Close()
        _bd.CerrarBD()
    End Function

    Private _descripcioncaja As String

    Public Property descripcioncaja() As String
        Get
            Return _descripcioncaja
        End Get
        Set(value As String)
            _descripcioncaja = value
        End Set
    End Property

    Private _ultimaoperacion As String

    Public Property ultimaoperacion() As String
        Get
            Return _ultimaoperacion
        End Get
        Set(value As String)
            _ultimaoperacion = value
        End Set
    End Property

    Private _host As String

    Public Property host() As String
        Get
            Return _host
        End Get
        Set(value As String)
            _host = value
        End Set
    End Property

    Private _cajero As String

    Public Property cajero() As String
        Get
            Return _cajero
        End Get
        Set(value As String)
            _cajero = value
        End Set
    End Property

    Private _supervisor As String

    Public Property supervisor() As String
        Get
            Return _supervisor
        End Get
        Set(value As String)
            _supervisor = value
        End Set
    End Property

    Private _deshabilitado As String

    Public Property Deshabilitado() As String
        Get
            Return _deshabilitado
        End Get
        Set(value As String)
            _deshabilitado = value
        End Set
    End Property

    Function PermisoSuper(ByVal ingreso As String) As Boolean
        Dim sqlstr As String
        PermisoSuper = False
        ' The batch returns one value, TRUE or FALSE; when no vendor row matches, the subquery
        ' yields NULL, the comparison is not true and the ELSE branch returns FALSE.
        sqlstr = "  IF (SELECT HASHBYTES('SHA1', @ingreso)) = (SELECT  keysupervisor FROM VENVENDEDORES WHERE codven=@codigo)"
        sqlstr = sqlstr & " BEGIN"
        sqlstr = sqlstr & " SELECT 'TRUE';"
        sqlstr = sqlstr & " END "
        sqlstr = sqlstr & " ELSE"
        sqlstr = sqlstr & " BEGIN "
        sqlstr = sqlstr & " SELECT 'FALSE';"
        sqlstr = sqlstr & " END"
        ' The key goes as varchar, as the literal did: HASHBYTES hashes its bytes, and the stored keys are
        ' hashes of the single-byte text.
        Dim parametros As New List(Of SqlParameter) From {
            New SqlParameter("@ingreso", SqlDbType.VarChar) With {.Value = ingreso},
            New SqlParameter("@codigo", codigo)}
        Dim valor As Object = _bd.obtenerValor(sqlstr, parametros, CommandType.Text)
        ' Only the exact text TRUE grants the permission; a Nothing result also clears the stored
        ' flag.
        If valor IsNot Nothing Then
            If valor.ToString = "TRUE" Then
                PermisoSuper = True
            End If
        Else
            _isondatabase = False
        End If
        _bd.CerrarBD()
    End Function

#End Region

#End Region

End Class
