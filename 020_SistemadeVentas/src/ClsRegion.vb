' Looks up, loads and creates region, city and district (comuna) records in SQL Server, holding
' the current selection in string fields that the queries both read and fill. The CargaCombo
' methods open their own connection from StrCon and put the result in Tabla; the search, read and
' create methods go through the BD helper built in the constructor. Filtering is chained: set
' Id_Region before CargaComboCiudad and Id_Ciudad before CargaComboComuna. The lookups read only
' the first matching row and leave a field unchanged when its column is NULL.
Imports System.Data.SqlClient

Public Class ClsRegion
    ''' <summary>
    ''' Identifiers are kept as strings even though CreaCiudad and CreaComuna take integer parent
    ''' ids.
    ''' </summary>
    Private _Id_Region As String
    Private _Id_Ciudad As String
    Private _Id_Comuna As String
    Private _Region As String
    Private _Ciudad As String
    Private _Comuna As String

    Private _bd As BD
    ''' <summary>
    ''' Set only by LeerRegCiuCom: True when the stored procedure returned a row, False when it
    ''' returned none.
    ''' </summary>
    Private _isondatabase As Boolean

    Private oConexión As New ClsConexión


#Region "Metodos Publicos"


    ''' <summary>
    ''' strCon goes only to the BD helper; the CargaCombo methods connect through StrCon instead.
    ''' </summary>
    Public Sub New(ByVal strCon As String)
        _bd = New BD(strCon)

    End Sub

    Public Property Id_Region() As String
        Get
            Return _Id_Region
        End Get
        Set(ByVal Value As String)
            _Id_Region = Value
        End Set
    End Property

    Public Property Id_Ciudad() As String
        Get
            Return _Id_Ciudad
        End Get
        Set(ByVal Value As String)
            _Id_Ciudad = Value
        End Set
    End Property

    Public Property Id_Comuna() As String
        Get
            Return _Id_Comuna
        End Get
        Set(ByVal Value As String)
            _Id_Comuna = Value
        End Set
    End Property

    Public Property Region() As String
        Get
            Return _Region
        End Get
        Set(ByVal Value As String)
            _Region = Value
        End Set
    End Property

    Public Property Ciudad() As String
        Get
            Return _Ciudad
        End Get
        Set(ByVal Value As String)
            _Ciudad = Value
        End Set
    End Property

    Public Property Comuna() As String
        Get
            Return _Comuna
        End Get
        Set(ByVal Value As String)
            _Comuna = Value
        End Set
    End Property

    ''' <summary>The table the last CargaCombo method filled (regions, cities or districts).</summary>
    Public Property Tabla As DataTable

    Public Function CargaComboRegion() As Boolean
        Dim salida As Boolean = True
        ' Runs before every load; Open is outside the Try, so a connection failure propagates to
        ' the caller instead of returning False.
        oConexión.BDD_("alremex")
        Dim dataTableData As DataTable
        Dim StrSql As String

        '-- Conectando a la Base de Datos
        Dim Conn2 As System.Data.SqlClient.SqlConnection
        Conn2 = New System.Data.SqlClient.SqlConnection(StrCon)
        Conn2.Open()

        StrSql = " SELECT * FROM Region "
        Try
            Dim dataAdapter As New System.Data.SqlClient.SqlDataAdapter(StrSql, Conn2)
            '-- llena el DataTable
            dataTableData = New DataTable("Region")
            dataAdapter.Fill(dataTableData)
            ' Tabla is replaced only on success; after a failure it still holds the previously
            ' loaded table.
            Tabla = dataTableData
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            salida = False
        Finally
            Conn2.Close()
        End Try
        Return salida
    End Function


    Public Function CargaComboCiudad() As Boolean
        Dim salida As Boolean = True
        oConexión.BDD_("alremex")
        Dim dataTableData As DataTable
        Dim StrSql As String

        '-- Conectando a la Base de Datos
        Dim Conn2 As System.Data.SqlClient.SqlConnection
        Conn2 = New System.Data.SqlClient.SqlConnection(StrCon)
        Conn2.Open()

        ' Depends on Id_Region having been set, either directly or by BuscarCiudad, BuscarComuna,
        ' BuscarRegion or LeerRegCiuCom.
        StrSql = " SELECT * FROM Ciudad WHERE Id_Region = @Id_Region"
        StrSql &= " ORDER BY ciudad"
        Try
            Dim dataAdapter As New System.Data.SqlClient.SqlDataAdapter(StrSql, Conn2)
            dataAdapter.SelectCommand.Parameters.AddWithValue("@Id_Region", _Id_Region)
            '-- llena el DataTable
            dataTableData = New DataTable("Ciudad")
            dataAdapter.Fill(dataTableData)
            Tabla = dataTableData
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            salida = False
        Finally
            Conn2.Close()
        End Try
        Return salida
    End Function

    Public Function CargaComboComuna() As Boolean
        Dim salida As Boolean = True
        oConexión.BDD_("alremex")
        Dim dataTableData As DataTable
        Dim StrSql As String

        '-- Conectando a la Base de Datos
        Dim Conn2 As System.Data.SqlClient.SqlConnection
        Conn2 = New System.Data.SqlClient.SqlConnection(StrCon)
        Conn2.Open()

        ' Same chaining as CargaComboCiudad, keyed on Id_Ciudad and sorted by district name.
        StrSql = " SELECT * FROM Comuna Where Id_Ciudad = @Id_Ciudad"
        StrSql &= " ORDER BY comuna"
        Try
            Dim dataAdapter As New System.Data.SqlClient.SqlDataAdapter(StrSql, Conn2)
            dataAdapter.SelectCommand.Parameters.AddWithValue("@Id_Ciudad", _Id_Ciudad)
            '-- llena el DataTable
            dataTableData = New DataTable("Comuna")
            dataAdapter.Fill(dataTableData)
            Tabla = dataTableData
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            salida = False
        Finally
            Conn2.Close()
        End Try
        Return salida
    End Function


    Public Function LeerRegCiuCom() As Boolean
        Dim dr As SqlClient.SqlDataReader
        Dim str As String
        Dim salida As Boolean = False

        str = "exec sp_solRegCiuCom_Sel "
        ' Quotes are doubled so the id stays one literal, e.g. a'b is sent as 'a''b'.
        str = str & "'" & Replace(_Id_Comuna, "'", "''") & "'"

        ' An empty Id_Comuna skips the query entirely, returns False and leaves _isondatabase as
        ' it was.
        If _Id_Comuna <> "" Then
            dr = _bd.obtenerDatos(str, 180)
            If dr.Read() Then

                If Not IsDBNull(dr("Id_Region")) Then _Id_Region = dr("Id_Region")
                If Not IsDBNull(dr("Region")) Then _Region = dr("Region")
                If Not IsDBNull(dr("Id_Ciudad")) Then _Id_Ciudad = dr("Id_Ciudad")
                If Not IsDBNull(dr("Ciudad")) Then _Ciudad = dr("Ciudad")
                ' Id_Comuna is rewritten from the row, so it can come back normalized by the
                ' procedure.
                If Not IsDBNull(dr("Id_Comuna")) Then _Id_Comuna = dr("Id_Comuna")
                If Not IsDBNull(dr("Comuna")) Then _Comuna = dr("Comuna")

                _isondatabase = True
                salida = True
            Else
                _isondatabase = False
                salida = False
            End If
            dr.Close()
        End If
        Return salida
    End Function


    ''' <summary>
    ''' Matches the trimmed name exactly against priComuna and priRegion, which are different tables
    ''' from the Comuna and Region tables used by the combo loads and inserts. City fields are not
    ''' touched.
    ''' </summary>
    Public Function BuscarComuna(ByVal comuna As String) As Boolean
        Dim dr As SqlClient.SqlDataReader
        Dim str As String
        Dim resp As Boolean = False


        str = "SELECT     priRegion.idRegion AS Id_Region, priRegion.descripcion AS Region, priComuna.idComuna AS Id_Comuna, priComuna.descripcion AS Comuna"
        str &= " FROM         priRegion INNER JOIN"
        str &= " priComuna ON priRegion.idRegion = priComuna.idRegion"
        str &= " WHERE priComuna.descripcion = "
        str &= "'" & comuna.Trim.Replace("'", "''") & "'"

        ' Only the first row is used when several districts share the name; a False result leaves
        ' every field unchanged.
        dr = _bd.obtenerDatos(str, 180)
        If dr.Read() Then
            If Not IsDBNull(dr("Id_Region")) Then _Id_Region = dr("Id_Region")
            If Not IsDBNull(dr("Region")) Then _Region = dr("Region")
            If Not IsDBNull(dr("Id_Comuna")) Then _Id_Comuna = dr("Id_Comuna")
            If Not IsDBNull(dr("Comuna")) Then _Comuna = dr("Comuna")
            resp = True
        End If
        dr.Close()
        Return resp
    End Function

    Public Function BuscarCiudad(ByVal ciudad As String) As Boolean
        Dim dr As SqlClient.SqlDataReader
        Dim str As String
        Dim resp As Boolean = False


        ' The table's Id column is what ends up in Id_Ciudad, so a found city can feed
        ' CargaComboComuna directly.
        str = "SELECT Id, Id_Region FROM Ciudad WHERE Ciudad = "
        str &= "'" & ciudad.Trim.Replace("'", "''") & "'"

        dr = _bd.obtenerDatos(str, 180)
        If dr.Read() Then
            If Not IsDBNull(dr("Id")) Then _Id_Ciudad = dr("Id")
            If Not IsDBNull(dr("Id_Region")) Then _Id_Region = dr("Id_Region")
            resp = True
        End If
        dr.Close()
        Return resp
    End Function

    Public Function BuscarRegion(ByVal region As String) As Boolean
        Dim dr As SqlClient.SqlDataReader
        Dim str As String
        Dim resp As Boolean = False


        ' Looks in priRegion, not in the Region table that CreaRegion inserts into, so a region
        ' just created there is not found here.
        str = "SELECT Idregion FROM priRegion WHERE Descripcion = "
        str &= "'" & region.Trim.Replace("'", "''") & "'"

        dr = _bd.obtenerDatos(str, 180)
        If dr.Read() Then
            If Not IsDBNull(dr("Idregion")) Then _Id_Region = dr("Idregion")
            resp = True
        End If
        dr.Close()
        Return resp
    End Function

    ''' <summary>
    ''' ciudad is concatenated as a number and the name quote-escaped; Id_UsuarioMod is written as 0
    ''' and FechaMod as the server time.
    ''' </summary>
    Public Function CreaComuna(nombre As String, ciudad As Integer) As Boolean

        Dim strSQL As String

        strSQL = "Insert into Comuna ("
        strSQL &= "Id"
        strSQL &= ", Id_Ciudad"
        strSQL &= ", Comuna"
        strSQL &= ", Id_UsuarioMod"
        strSQL &= ", FechaMod"
        strSQL &= ")"
        strSQL &= "values   ("
        ' The new key is computed in the same statement: with MAX(id) = 41 the row gets Id 42. On
        ' an empty table MAX is NULL, so the inserted Id is NULL.
        strSQL &= " (select MAX(id)+1 from Comuna)"
        strSQL &= ", " & ciudad
        strSQL &= ", '" & Replace(nombre, "'", "''") & "'"
        strSQL &= ",  0"
        strSQL &= ", Getdate()"
        strSQL &= ")"

        ' The result of EjecutarSQL is returned unchanged; no field of this object is updated with
        ' the new row.
        Return _bd.EjecutarSQL(strSQL, False, True)
    End Function

    ''' <summary>
    ''' Same pattern as CreaComuna, with the parent region id in Id_Region and the key taken from
    ''' MAX(id)+1 over Ciudad.
    ''' </summary>
    Public Function CreaCiudad(nombre As String, region As Integer) As Boolean

        Dim strSQL As String

        strSQL = "Insert into Ciudad ("
        strSQL &= "Id"
        strSQL &= ", Id_Region"
        strSQL &= ", Ciudad"
        strSQL &= ", Id_UsuarioMod"
        strSQL &= ", FechaMod"
        strSQL &= ")"
        strSQL &= "values   ("
        strSQL &= " (select MAX(id)+1 from Ciudad)"
        strSQL &= ", " & region
        strSQL &= ", '" & Replace(nombre, "'", "''") & "'"
        strSQL &= ",  0"
        strSQL &= ", Getdate()"
        strSQL &= ")"

        Return _bd.EjecutarSQL(strSQL, False, True)
    End Function

    ''' <summary>
    ''' Region has no parent, so only the name, user 0 and the server date go in alongside the
    ''' MAX(id)+1 key.
    ''' </summary>
    Public Function CreaRegion(nombre As String) As Boolean

        Dim strSQL As String

        strSQL = "Insert into Region ("
        strSQL &= "Id"
        strSQL &= ", Region"
        strSQL &= ", Id_UsuarioMod"
        strSQL &= ", FechaMod"
        strSQL &= ")"
        strSQL &= "values   ("
        strSQL &= " (select MAX(id)+1 from Region)"
        strSQL &= ", '" & Replace(nombre, "'", "''") & "'"
        strSQL &= ",  0"
        strSQL &= ", Getdate()"
        strSQL &= ")"

        Return _bd.EjecutarSQL(strSQL, False, True)
    End Function

    Public Function leer_comuna() As Boolean
        Dim dr As SqlClient.SqlDataReader
        Dim str As String
        Dim salida As Boolean = True

        ' The literal gets a leading zero before the id: Id_Comuna "5" is compared as '05'.
        str = "SELECT UPPER(descripcion) AS COMUNA FROM priComuna WHERE IdComuna='0" & Replace(_Id_Comuna, "'", "''") & "'"
        dr = _bd.obtenerDatos(str, 180)
        If IsDBNull(dr) Then

        Else
            If dr.Read() Then
                ' Assigns through the Comuna property the upper-cased description; if no row comes
                ' back, Comuna keeps its previous value.
                If Not IsDBNull(dr("COMUNA")) Then Comuna = dr("COMUNA")
            End If
            dr.Close()
        End If
        ' salida is never set to False, so the result does not say whether a district was found.
        Return salida
    End Function

#End Region

End Class
