' Keeps one business-unit row of the conUnidadNegocio table in memory and moves it to and from the
' database through the BD helper, which is built from the given connection string. Leer loads the
' row named by codcen and records whether it exists. Grabar reads that flag to choose between
' UPDATE and INSERT, and Borrar deletes only when the flag is set. Uso asks a stored procedure
' which modules still refer to the unit, and Carga_Combo binds every unit to a combo box. All SQL
' is built as text, with string values quoted like ComoLiteral does.
Imports System.Data.SqlClient

Public Class UniNeg
    Private _codcen As String
    Private _nomcen As String
    Private _coment As String
    Private _activo As String
    Private _ctacontable As Integer

    Public Overridable Property ctacontable As Integer
        Get
            Return _ctacontable
        End Get
        Set(value As Integer)
            _ctacontable = value
        End Set
    End Property

    Private _bd As BD
    ''' <summary>
    ''' Starts False, so a fresh object inserts on its first Grabar. Set True when Leer finds the
    ''' row or Grabar succeeds, and set False when Leer misses or Borrar runs.
    ''' </summary>
    Private _isondatabase As Boolean


    Public Sub New(ByVal strCon As String)
        _bd = New BD(strCon)
    End Sub

    Public Property codcen As String
        Get
            Return _codcen
        End Get
        Set(ByVal value As String)
            _codcen = value
        End Set
    End Property
    Public Property nomcen As String
        Get
            Return _nomcen
        End Get
        Set(ByVal value As String)
            _nomcen = value
        End Set
    End Property
    Public Property coment As String
        Get
            Return _coment
        End Get
        Set(ByVal value As String)
            _coment = value
        End Set
    End Property


    Public Property activo As String
        Get
            Return _activo
        End Get
        Set(ByVal value As String)
            _activo = value
        End Set
    End Property

    ''' <summary>
    ''' The query text is built first but runs only when codcen is not empty. With an empty code the
    ''' function returns False and leaves the fields and the flag untouched. A NULL column keeps
    ''' whatever the matching field already held.
    ''' </summary>
    Public Function Leer() As Boolean

        Dim Consulta As String = " SELECT * FROM conUnidadNegocio "

        ' A code such as A'1 becomes 'A''1', so the quote cannot end the literal.
        Consulta = Consulta & "WHERE idunineg = " & ComoLiteral(_codcen)

        If _codcen <> "" Then
            Dim dr As SqlDataReader = _bd.obtenerDatos(Consulta, EnumConexiones.AdministraElvotro)
            If dr.Read Then
                If IsDBNull(dr.Item("descripcion")) = False Then _nomcen = dr.Item("descripcion")
                If IsDBNull(dr.Item("comentario")) = False Then _coment = dr.Item("comentario")
                If IsDBNull(dr.Item("activo")) = False Then _activo = dr.Item("activo")
                    If IsDBNull(dr.Item("ctacontable")) = False Then _ctacontable = dr.Item("ctacontable")
                    _isondatabase = True
                Leer = True

            Else
                _isondatabase = False
                Leer = False
            End If
            dr.Close()
        End If

    End Function

    ''' <summary>
    ''' UPDATE when the row is known to exist, INSERT otherwise. Both stamp login_id as the user.
    ''' Only a successful EjecutarSQL sets the flag, so the next call updates instead of inserting
    ''' again. On failure the flag keeps its prior value.
    ''' </summary>
    Public Function Grabar() As Boolean

        Dim Consulta As String

        If _isondatabase Then

            Consulta = " UPDATE conUnidadNegocio "

            ' descripcion and comentario double embedded quotes inline, the same way ComoLiteral
            ' does, while ctacontable is appended as a bare number.
            Consulta = Consulta & " SET    descripcion  = '" & Replace(_nomcen, "'", "''") & "'"
            Consulta = Consulta & "       ,comentario  = '" & Replace(_coment, "'", "''") & "'"
            Consulta = Consulta & ",       activo = " & ComoLiteral(_activo)
                Consulta = Consulta & ",       ctacontable = " & _ctacontable
                Consulta = Consulta & "       ,logmod  = '" & login_id & "'"
            Consulta = Consulta & "       ,fecmod = GETDATE()"


            Consulta = Consulta & " WHERE  idunineg  = " & ComoLiteral(_codcen)

        Else

            Consulta = " INSERT INTO conUnidadNegocio (idunineg "
            Consulta = Consulta & "                   ,descripcion "
            Consulta = Consulta & "                   ,comentario "
            Consulta = Consulta & "                   ,activo "
                Consulta = Consulta & "                   ,ctacontable "
                Consulta = Consulta & "                   ,loging "
                Consulta = Consulta & "                   ,logmod "
                Consulta = Consulta & ")"
            Consulta = Consulta & " VALUES ( " & ComoLiteral(_codcen)
            Consulta = Consulta & "        ,'" & Replace(_nomcen, "'", "''") & "'"
            Consulta = Consulta & "        ,'" & Replace(_coment, "'", "''") & "'"
            Consulta = Consulta & "         ," & ComoLiteral(_activo)

            Consulta = Consulta & "         ," & _ctacontable

            Consulta = Consulta & "        ,'" & login_id & "'"
                Consulta = Consulta & "        ,'" & login_id & "'"
                Consulta = Consulta & " )"


        End If

        If _bd.EjecutarSQL(Consulta, False, True) Then
            Grabar = True
            _isondatabase = True
        Else
            Grabar = False
        End If

    End Function

    ''' <summary>
    ''' Returns True once the DELETE has been sent for a row marked as existing. It clears the flag
    ''' in every case, so a later Grabar on the same object inserts.
    ''' </summary>
    Public Function Borrar() As Boolean

        Dim Consulta As String
        Borrar = False

        If _isondatabase Then

            Consulta = " DELETE conUnidadNegocio "
            Consulta = Consulta & " WHERE  idunineg = " & ComoLiteral(_codcen)

            _bd.EjecutarSQL(Consulta, False, True)
            Borrar = True

        End If

        _isondatabase = False

    End Function

    Public Function Uso() As String

        Dim Consulta As String
        Dim dr As SqlDataReader

        ' The code is prefixed with "0" before quoting, so code 12 is sent as '012'.
        Consulta = "exec sp_conUnidadNegocio_uso " & ComoLiteral("0" & _codcen)
        dr = _bd.obtenerDatos(Consulta, EnumConexiones.AdministraElvotro)

        ' Stays empty when no reader comes back, the result has no rows, or all three totals are
        ' zero. Otherwise it gets one bulleted line per module whose total is positive, each
        ' ending in CRLF.
        Uso = ""

        If IsNothing(dr) Then
        Else
            If dr.HasRows Then
                If dr.Read Then
                    If CInt(dr("TOTVEN")) > 0 Then
                        Uso = Uso & "* Sistema de Ventas" & vbCrLf
                    End If
                    If CInt(dr("TOTCOT")) > 0 Then
                        Uso = Uso & "* Cotizaciones" & vbCrLf
                    End If
                    If CInt(dr("TOTINV")) > 0 Then
                        Uso = Uso & "* Sistema de Inventario" & vbCrLf
                    End If
                End If
            End If
            dr.Close()
        End If

    End Function

    ''' <summary>
    ''' Shows descripcion and stores idunineg as the selected value, ordered by code. The combo is
    ''' left unchanged when the dataset holds no table.
    ''' </summary>
    Public Function Carga_Combo(ByVal cmb As System.Windows.Forms.ComboBox) As Boolean

        Dim Consulta As String
        Dim dtsC As DataSet


        Consulta = "SELECT idunineg,descripcion FROM [conUnidadNegocio] ORDER BY idunineg"
        _bd.SetSentencia(Consulta)
        dtsC = _bd.ObtenerDataset()

        If dtsC.Tables.Count >= 1 Then
            With cmb
                .DataSource = dtsC.Tables(0)
                .DisplayMember = "descripcion"
                .ValueMember = "idunineg"
            End With
        End If

    End Function

    ''' <summary>
    ''' Wraps the value in single quotes and doubles any inner quote, so O'Neil becomes 'O''Neil'.
    ''' </summary>
    Private Function ComoLiteral(ByVal valor As String) As String
        Return "'" & Replace(valor, "'", "''") & "'"
    End Function

End Class
