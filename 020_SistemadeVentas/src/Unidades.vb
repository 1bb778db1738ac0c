''' <summary>
''' Keeps one unit-of-measure record from the InvUnidadMedida table in memory and moves it to and
''' from the database through the BD helper built from the connection string. Callers set coduni and
''' call Leer, which loads the other fields and sets a private flag saying whether the row exists.
''' Grabar uses that flag to choose UPDATE or INSERT and sets it after a successful save, and Borrar
''' clears it. CargaCombo fills three unit combos on an article form, and Uso reports which areas
''' still use the unit.
''' </summary>
Public Class Unidades
    'Modelo Operativo
    Private _coduni As String
    Private _nomuni As String
    Private _abruni As String
    Private _decimal As Integer

    Private _bd As BD
    ''' <summary>
    ''' Set by Leer and Grabar and cleared by Borrar, so the object remembers whether its coduni
    ''' already has a row in the table.
    ''' </summary>
    Private _isondatabase As Boolean
    Public Sub New(strCon As String)
        _bd = New BD(strCon)
    End Sub

    ''' <summary>
    ''' Código de unidad (Clave de la Tabla)
    ''' </summary>
    ''' <returns></returns>
    Public Property coduni As String
        Get
            Return _coduni
        End Get
        Set(value As String)
            _coduni = value

        End Set
    End Property

    ''' <summary>
    ''' Abreviatura de la Unidad de Medida
    ''' </summary>
    ''' <returns></returns>
    Public Property abruni As String
        Get
            Return _abruni
        End Get
        Set(value As String)
            _abruni = value
        End Set
    End Property

    ''' <summary>
    ''' Unidad de Medida
    ''' </summary>
    ''' <returns></returns>
    Public Property nomuni As String
        Get
            Return _nomuni
        End Get
        Set(value As String)
            _nomuni = value
        End Set
    End Property
    Public Property [decimal] As Integer
        Get
            Return _decimal
        End Get
        Set(value As Integer)
            _decimal = value
        End Set
    End Property

    ''' <summary>
    ''' Escapa las comillas simples de un valor de texto para la consulta
    ''' </summary>
    ''' <param name="valor"></param>
    ''' <returns></returns>
    Private Shared Function Sql(valor As String) As String
        ' Doubles each single quote so a text value can sit inside a quoted SQL literal, e.g. a'b
        ' becomes a''b.
        Return Replace(valor, "'", "''")
    End Function

    ''' <summary>
    ''' Indica si el valor solo contiene dígitos (0-9)
    ''' </summary>
    ''' <param name="valor"></param>
    ''' <returns></returns>
    Private Shared Function SoloDigitos(valor As String) As Boolean
        ' Nothing, and also an empty string, count as all digits because no character fails the
        ' test.
        If valor Is Nothing Then Return True
        For Each c As Char In valor
            If c < "0"c OrElse c > "9"c Then Return False
        Next
        Return True
    End Function

    ''' <summary>
    ''' Lee la unidad desde Base de Datos
    ''' </summary>
    ''' <returns></returns>
    Public Function Leer() As Boolean
        Dim resultado As Boolean
        Dim Query As String = String.Empty
        Dim Lector As SqlClient.SqlDataReader
        Query = " SELECT * FROM InvUnidadMedida "
        ' The key goes through Sql so a quote inside coduni cannot end the literal early.
        Query += "WHERE coduni = '" & Sql(Me._coduni) & "'"
        Lector = _bd.obtenerDatos(Query, 180)

        If Lector.Read() Then
            Me._nomuni = CStr(Lector("nomuni"))
            Me._abruni = CStr(Lector("abruni"))
            ' The decimal column is read through TryGetValueToString with "0" as the fallback
            ' argument, and the text is then turned into an integer.
            Me._decimal = CInt(Lector.TryGetValueToString("decimal", "0"))
            Me._isondatabase = True
            resultado = True
        Else
            ' When no row matches, only decimal is reset; nomuni and abruni keep whatever they
            ' held before.
            Me._decimal = 0
            Me._isondatabase = False
            resultado = False
        End If
        Lector.Close()
        Return resultado
    End Function

    ''' <summary>
    ''' Carga unidades para ser usados en los combos
    ''' </summary>
    ''' <returns></returns>
    Public Function CargaCombo(Optional ByVal frm As FrmMaestroArticulos = Nothing) As Boolean
        ' With no form passed, the default instance of FrmMaestroArticulos is filled.
        If frm Is Nothing Then frm = FrmMaestroArticulos
        Dim oConn As New ClsConexión
        Dim consulta As String
        Dim conex As New SqlClient.SqlConnection(StrCon)
        conex.Open()
        consulta += " SELECT coduni,nomuni FROM InvUnidadMedida "

        Try
            Dim da As New SqlClient.SqlDataAdapter(consulta, conex)
            Dim dt As New DataTable
            da.Fill(dt)

            With frm.CmbCodUni
                ' Each combo gets its own copy of the table, so choosing a unit in one combo does
                ' not move the selection in the others, as it would if they shared one data
                ' source.
                .DataSource = dt.Copy
                .DisplayMember = "nomuni"
                .ValueMember = "coduni"
            End With
            With frm.CmbMedAlt
                .DataSource = dt.Copy
                .DisplayMember = "nomuni"
                .ValueMember = "coduni"
            End With
            With frm.CmbMedPro
                .DataSource = dt.Copy
                .DisplayMember = "nomuni"
                .ValueMember = "coduni"
            End With
        Catch ex As Exception
            ' Any failure while filling is logged with its stack trace instead of being raised,
            ' and the Finally block still disposes the connection.
            Log(dirdellog, String.Format("ERROR – ‘{0}’", "al cargar combo" & ex.Message), ex.StackTrace.ToString, True, MessageBoxIcon.Warning, "Alerta", False)
        Finally
            conex.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Crea Un Registro en la tabla de Unidad de Medida
    ''' </summary>
    ''' <returns></returns>
    Public Function Grabar() As Boolean
        Dim Query As String = String.Empty

        ' Leer or an earlier successful Grabar must have set the flag for an update to happen;
        ' otherwise a new row is inserted with the same four fields.
        If Me._isondatabase Then
            'Update
            Query = " UPDATE InvUnidadMedida "
            Query += " SET    nomuni      = '" & Sql(Me._nomuni) & "'"
            Query += "        ,abruni      = '" & Sql(Me._abruni) & "'"
            ' The integer is written without quotes, e.g. 2 gives [decimal] = 2.
            Query += "        ,[decimal]   = " & Me._decimal.ToString & ""
            Query += " WHERE  coduni = '" & Sql(Me._coduni) & "'"
        Else
            'Insert 
            Query = " INSERT INTO InvUnidadMedida (coduni, "
            Query += "                      nomuni, "
            Query += "                      abruni, "
            Query += "                      [decimal]"
            Query += ")"
            Query += " VALUES ( '" & Sql(Me._coduni) & "'"
            Query += "         ,'" & Sql(Me._nomuni) & "'"
            Query += "         ,'" & Sql(Me._abruni) & "'"
            Query += "         ," & Me._decimal.ToString & ""
            Query += " )"
        End If

        ' The flag changes only when the statement succeeds, so a failed insert is tried as an
        ' insert again on the next call.
        If Not Me._bd.EjecutarSQL(Query, False, True) Then Return False
        Me._isondatabase = True
        Return True
    End Function

    ''' <summary>
    ''' Borra el Registro de Unidad de Medida
    ''' </summary>
    ''' <returns></returns>
    Public Function Borrar() As Boolean
        Dim Query As String = String.Empty
        Dim deleted As Boolean = False

        ' A delete is only sent for a unit known to be stored; in every case the object is then
        ' marked as not stored.
        If Me._isondatabase Then
            'Delete
            Query = " DELETE InvUnidadMedida "
            Query += " WHERE  coduni = '" & Sql(Me._coduni) & "'"

            Me._bd.EjecutarSQL(Query, False, True)
            deleted = True
        End If

        Me._isondatabase = False
        Return deleted
    End Function

    ''' <summary>
    ''' Valida si la unidad está asignada a registros en otros lados
    ''' </summary>
    ''' <param name="codcon"></param>
    ''' <returns></returns>
    Public Function Uso(codcon As Integer) As String
        ' The key is placed unquoted in an EXEC statement, so anything that is not all digits
        ' returns an empty result without querying.
        If Not SoloDigitos(Me._coduni) Then Return ""
        ' A leading 0 is added before the key, e.g. coduni "12" gives exec sp_InvUnidad_uso 012;
        ' an empty key gives just 0.
        Dim Query As String = "exec sp_InvUnidad_uso 0" & Me._coduni & ""
        Dim Lector As SqlClient.SqlDataReader
        Dim res As String

        Lector = _bd.obtenerDatos(Query, 180)
        res = ""
        If IsNothing(Lector) Then Return res
        ' Only the first row is read; each of the three counters above zero adds one bulleted
        ' line, and an empty string means the unit is not in use.
        If Lector.HasRows Then
            If Lector.Read() Then
                If CInt(Lector("TOTVEN")) > 0 Then
                    res += "* Sistema de Ventas" & vbNewLine
                End If
                If CInt(Lector("TOTCOT")) > 0 Then
                    res += "* Cotizaciones" & vbNewLine
                End If
                If CInt(Lector("TOTINV")) > 0 Then
                    res += "* Sistema de Inventario" & vbNewLine
                End If
            End If
        End If
        Lector.Close()
        Return res
    End Function


End Class
