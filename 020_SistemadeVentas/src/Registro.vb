''' <summary>
''' The registered company (rutempresa): its name, RUT, address, tax-office resolution and signer,
''' read by sp_Registro_Sel, which joins Prixus.dbo.Empresas with PriComuna. Leer is False when no
''' row comes back, that is when the company is missing or its comuna is not in PriComuna.
''' </summary>
Public Class Registro

    ''' <summary>
    ''' Connection string given to the constructor; Leer, Leer_Sucursal and leer_comuna each open
    ''' their own connection with it, and the Using block closes that connection when the method
    ''' returns.
    ''' </summary>
    Private ReadOnly _strCon As String

    Public Property empresa As String = ""
    Public Property rutemp As String = ""
    Public Property digemp As String = ""
    Public Property diremp As String = ""
    Public Property giremp As String = ""
    Public Property emaemp As String = ""
    ''' <summary>
    ''' Comuna id taken from idcomuna by Leer; leer_comuna looks the comuna name up by this value.
    ''' </summary>
    Public Property comemp As Integer
    Public Property comuna As String = ""
    Public Property ciudad As String = ""
    Public Property codact As String = ""
    Public Property rutrep As String = ""
    Public Property digrep As String = ""
    Public Property oficina_sii As String = ""
    Public Property fecha_resol As String = ""
    Public Property numero_resol As String = ""
    Public Property fecha_resol_bol As String = ""
    Public Property numero_resol_bol As String = ""
    Public Property rut_firmante As String = ""
    Public Property nombrefantasia As String = ""
    Public Property Pais As String = ""
    Public Property NumeroLegal As String = ""

    ''' <summary>Branch chosen by codsuc and read by Leer_Sucursal from PriSucursales.</summary>
    Public Property codsuc As String = ""
    ''' <summary>
    ''' dirsuc, comsuc and codigosii are filled only when Leer_Sucursal returns True; codigosii has
    ''' no initializer, so it stays Nothing, not "", until then.
    ''' </summary>
    Public Property dirsuc As String = ""
    Public Property comsuc As Integer
    Public Property codigosii As String

    Public Sub New(ByVal strCon As String)
        _strCon = strCon
    End Sub

    Public Function Leer() As Boolean
        Using conn As New SqlClient.SqlConnection(_strCon)
            Dim cmd As New SqlClient.SqlCommand("sp_Registro_Sel", conn)
            cmd.CommandType = CommandType.StoredProcedure
            ' Val reads digits up to the first character it cannot parse, so a rutempresa of
            ' "76123456-7" is sent as 76123456, without its check digit.
            cmd.Parameters.AddWithValue("@RutEmpresa", Val(rutempresa))
            conn.Open()
            Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                ' With no row, it returns before assigning anything, so every property keeps its
                ' earlier value.
                If Not dr.Read Then Return False
                empresa = Texto(dr("empresa"))
                rutemp = Texto(dr("rutemp"))
                digemp = Texto(dr("digemp"))
                diremp = Texto(dr("diremp"))
                giremp = Texto(dr("giremp"))
                emaemp = Texto(dr("emaemp"))
                ' A NULL idcomuna becomes "" in Texto, and Val("") gives 0, so comemp is 0.
                comemp = Val(Texto(dr("idcomuna")))
                comuna = Texto(dr("Comuna"))
                ciudad = Texto(dr("ciudad"))
                codact = Texto(dr("codigo_actividad"))
                rutrep = Texto(dr("rut_rep"))
                digrep = Texto(dr("dv_rep"))
                oficina_sii = Texto(dr("oficina_sii"))
                fecha_resol = Texto(dr("fecha_resol"))
                numero_resol = Texto(dr("numero_resol"))
                fecha_resol_bol = Texto(dr("fecha_resol_bol"))
                numero_resol_bol = Texto(dr("numero_resol_bol"))
                rut_firmante = Texto(dr("rut_firmante"))
                nombrefantasia = Texto(dr("nombre_fantasia"))
                Pais = Texto(dr("pais"))
                NumeroLegal = Texto(dr("num_legal"))
                Return True
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Reads the branch codsuc into dirsuc, comsuc and codigosii; False when it does not exist.
    ''' The one caller passes 0.
    ''' </summary>
    Public Function Leer_Sucursal(ByVal opcion As Integer) As Boolean
        Using conn As New SqlClient.SqlConnection(_strCon)
            Dim cmd As New SqlClient.SqlCommand("SELECT dirsuc, comsuc, codigosii FROM PriSucursales WHERE codsuc = @codsuc", conn)
            ' An unset codsuc ("") gives Val 0, so branch 0 is looked up.
            cmd.Parameters.AddWithValue("@codsuc", Val(codsuc))
            conn.Open()
            Using dr As SqlClient.SqlDataReader = cmd.ExecuteReader()
                If Not dr.Read Then Return False
                dirsuc = Texto(dr("dirsuc"))
                ' As with comemp in Leer, a NULL comsuc ends up as 0.
                comsuc = Val(Texto(dr("comsuc")))
                codigosii = Texto(dr("codigosii"))
                Return True
            End Using
        End Using
    End Function

    ''' <summary>Sets comuna to the name of comemp in PriComuna.</summary>
    Public Function leer_comuna() As Boolean
        Using conn As New SqlClient.SqlConnection(_strCon)
            ' UPPER makes comuna upper case here, while Leer stores the Comuna column as it is
            ' stored.
            Dim cmd As New SqlClient.SqlCommand("SELECT UPPER(descripcion) AS comuna FROM PriComuna WHERE idComuna = @id", conn)
            cmd.Parameters.AddWithValue("@id", comemp)
            conn.Open()
            ' ExecuteScalar returns Nothing when no row matches and DBNull when descripcion is
            ' NULL; both return False and leave comuna unchanged.
            Dim nombre = cmd.ExecuteScalar()
            If nombre Is Nothing OrElse IsDBNull(nombre) Then Return False
            comuna = CStr(nombre)
            Return True
        End Using
    End Function

    ''' <summary>
    ''' Turns DBNull into "" and trims other values after CStr, so a padded "Santiago   " is stored
    ''' as "Santiago".
    ''' </summary>
    Private Shared Function Texto(ByVal valor As Object) As String
        If IsDBNull(valor) Then Return ""
        Return Trim(CStr(valor))
    End Function

End Class
