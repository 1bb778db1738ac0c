''' <summary>
''' Reads and writes application settings: the SMTP server, port, user and password in PRIXUS
''' Parametros, the logged-in user's email, the server clock, and the ProParametros hours and
''' warehouse values. Leer loads the SMTP fields from the first Parametros row and decrypts the
''' stored password. GrabarSmtp writes those fields back, encrypting the password with the same
''' passphrase, so a value saved by one reads back through the other. On failure most methods return
''' False and leave the exception text in mensaje_ex. _isondatabase records whether the last read or
''' write reached a row.
''' </summary>
Public Class ParametrosPrixus
    Private _bd As BD
    Dim _isondatabase As Boolean
    Private _codbodterminado As Integer
    Private _codbodmerma As Integer

    Public Sub New(strCon As String)

        _bd = New BD(strCon)
    End Sub

    Private _Smtp_Servidor As String = 100
    Property Smtp_Servidor() As String
        Get
            Smtp_Servidor = _Smtp_Servidor
        End Get
        Set(ByVal Value As String)
            _Smtp_Servidor = Value
        End Set
    End Property


    Private _Smtp_Puerto As String = 100
    Property Smtp_Puerto() As String
        Get
            Smtp_Puerto = _Smtp_Puerto
        End Get
        Set(ByVal Value As String)
            _Smtp_Puerto = Value
        End Set
    End Property

    Private _Smtp_Usuario As String = 100
    Property Smtp_Usuario() As String
        Get
            Smtp_Usuario = _Smtp_Usuario
        End Get
        Set(ByVal Value As String)
            _Smtp_Usuario = Value
        End Set
    End Property

    Private _Smtp_Clave As String = 100
    Property Smtp_Clave() As String
        Get
            Smtp_Clave = _Smtp_Clave
        End Get
        Set(ByVal Value As String)
            _Smtp_Clave = Value
        End Set
    End Property

    Private _Horas_Previas As String = 100
    Property Horas_Previas() As String
        Get
            Horas_Previas = _Horas_Previas
        End Get
        Set(ByVal Value As String)
            _Horas_Previas = Value
        End Set
    End Property

    Private _email_usuario As String = 100
    Property email_usuario() As String
        Get
            email_usuario = _email_usuario
        End Get
        Set(ByVal Value As String)
            _email_usuario = Value
        End Set
    End Property
    ''' <summary>
    ''' Only the first Parametros row is used, and a field whose column is NULL keeps its current
    ''' value.
    ''' </summary>
    Function Leer() As Boolean
        Dim dr As SqlClient.SqlDataReader = Nothing
        Leer = False

        Try
            Dim sql = " SELECT version, Smtp_servidor, Smtp_puerto, Smtp_usuario, Smtp_clave"
            sql = sql & ",convert(VARCHAR,DECRYPTBYPASSPHRASE('PASSPHRASE_PLACEHOLDER',smtp_clave)) as clave"
            sql = sql & " From [PRIXUS].[dbo].[Parametros]"
            dr = _bd.obtenerDatos(sql, 180)

            If dr.Read Then

                If Not IsDBNull(dr.Item("Smtp_servidor")) Then _Smtp_Servidor = dr.Item("Smtp_servidor")
                If Not IsDBNull(dr.Item("Smtp_puerto")) Then _Smtp_Puerto = dr.Item("Smtp_puerto")
                If Not IsDBNull(dr.Item("Smtp_usuario")) Then _Smtp_Usuario = dr.Item("Smtp_usuario")
                ' The NULL check is on the stored encrypted column, but the value comes from
                ' clave, the decrypted text aliased in the query.
                If Not IsDBNull(dr.Item("Smtp_clave")) Then _Smtp_Clave = dr.Item("clave")

                _isondatabase = True
                Leer = True
            Else
                _isondatabase = False
                Leer = False
            End If
            dr.Close()
            _bd.CerrarBD()
        Catch ex As Exception
            ' On this path only the reader is closed, and the exception text is kept in
            ' mensaje_ex.
            If dr IsNot Nothing Then dr.Close()
            mensaje_ex = ex.Message
            _isondatabase = False
            Leer = False
        End Try
    End Function
    ''' <summary>
    ''' Stores the mail server that Leer reads back; the password is encrypted with the passphrase Leer
    ''' decrypts it with, as varchar so that Leer's convert(VARCHAR, ...) gives it back.
    ''' </summary>
    Function GrabarSmtp() As Boolean
        Dim msj As String = ""
        Dim sql = " UPDATE [PRIXUS].[dbo].[Parametros] SET Smtp_servidor = @servidor, Smtp_puerto = @puerto, Smtp_usuario = @usuario"
        sql = sql & ", Smtp_clave = ENCRYPTBYPASSPHRASE('PASSPHRASE_PLACEHOLDER', @clave)"
        Dim parametros As New List(Of SqlClient.SqlParameter) From {
            New SqlClient.SqlParameter("@servidor", _Smtp_Servidor),
            New SqlClient.SqlParameter("@puerto", _Smtp_Puerto),
            New SqlClient.SqlParameter("@usuario", _Smtp_Usuario),
            New SqlClient.SqlParameter("@clave", SqlDbType.VarChar) With {.Value = _Smtp_Clave}}
        ' Success is judged only by msj: any text placed there is copied to mensaje_ex and the
        ' method returns False.
        _bd.obtenerValor(sql, parametros, CommandType.Text, msj)
        If msj <> "" Then mensaje_ex = msj
        Return msj = ""
    End Function
    ''' <summary>
    ''' Reads the email of the user in login_id, with single quotes doubled; when no user matches,
    ''' the email keeps its old value and the result is False.
    ''' </summary>
    Function LeerUsuario() As Boolean
        Dim dr As SqlClient.SqlDataReader
        LeerUsuario = False

        Try
            Dim sql = " SELECT email FROM [PRIXUS].[dbo].[Usuarios] "
            sql = sql & " WHERE login = '" & Replace(login_id, "'", "''") & "'"
            dr = _bd.obtenerDatos(sql, 180)

            If dr.Read Then

                If Not IsDBNull(dr.Item("email")) Then _email_usuario = dr.Item("email")

                _isondatabase = True
                LeerUsuario = True
            Else
                _isondatabase = False
                LeerUsuario = False
            End If
            dr.Close()
            _bd.CerrarBD()
        Catch IOEx As System.IndexOutOfRangeException
            mensaje_ex = "Verificar Campo : " & IOEx.Message & " en tabla Parametros"
            Alerta_Msgbox(mensaje_ex, "Alerta")

        Catch ex As Exception
            mensaje_ex = ex.Message
            _isondatabase = False
            LeerUsuario = False
        End Try
    End Function
    ''' <summary>
    ''' Returns the server clock as text in CONVERT style 22, month/day/two-digit year with a
    ''' 12-hour time and AM/PM. When the query fails, returns no row or gives NULL, this machine's
    ''' DateTime.Now is turned into text with the current culture instead.
    ''' </summary>
    Public Function DateTime_Server() As String
        Dim fecha_server As String

        Dim dr As SqlClient.SqlDataReader
        Dim sql As String
        fecha_server = ""
        Try
            sql = "SELECT     CONVERT(varchar, GETDATE(), 22) AS fecha_servidor"
            dr = _bd.obtenerDatos(sql, 180)
            If dr.Read Then
                If Not IsDBNull(dr.Item("fecha_servidor")) Then fecha_server = dr.Item("fecha_servidor")
            Else
                fecha_server = DateTime.Now
            End If
            dr.Close()
        Catch ex As Exception
            fecha_server = DateTime.Now
            Return fecha_server
        End Try
        If fecha_server = "" Then fecha_server = DateTime.Now
        Return fecha_server
    End Function
    ''' <summary>
    ''' Horas_Previas must parse under the invariant culture with only a sign and a decimal point,
    ''' so " -2.5 " writes -2.5, while "1,5" or "1e2" returns False before any SQL runs. The UPDATE
    ''' has no WHERE, so every ProParametros row gets the same three values, and _isondatabase
    ''' becomes True whatever EjecutarSQL returns.
    ''' </summary>
    Function Grabar() As Boolean
        Dim horasPrevias As Decimal
        If Not Decimal.TryParse(Trim(_Horas_Previas), Globalization.NumberStyles.AllowLeadingSign Or Globalization.NumberStyles.AllowDecimalPoint, Globalization.CultureInfo.InvariantCulture, horasPrevias) Then
            Return False
        End If
        Dim sql = " UPDATE ProParametros "
        sql = sql & "SET     horas_previas = " & horasPrevias.ToString(Globalization.CultureInfo.InvariantCulture)
        sql = sql & ",     codbodterminado = " & _codbodterminado
        sql = sql & ",    codbodmerma = " & _codbodmerma
        Grabar = _bd.EjecutarSQL(sql, False, True)
        _isondatabase = True

    End Function
    ''' <summary>
    ''' Looks for the column by setting a ColumnName row filter on the reader's schema table, and
    ''' returns True when any row is left in the view.
    ''' </summary>
    Function ValidarColumna(reader As Data.Common.DbDataReader, nombreColumna As String) As Boolean
        reader.GetSchemaTable().DefaultView.RowFilter = "ColumnName= '" & nombreColumna & "'"
        Return (reader.GetSchemaTable().DefaultView.Count > 0)
    End Function
End Class
