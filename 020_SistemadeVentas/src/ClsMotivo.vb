''' <summary>
''' Loads, saves and deletes one CotMotivos row keyed by codmot, using the BD object built from the
''' connection string. Leer fills the description from the code and records whether the row exists.
''' Grabar uses that record to choose UPDATE or INSERT, and Borrar deletes only when it is set.
''' Statements are built as text, with the code reduced to a number and quotes in the description
''' doubled.
''' </summary>
Public Class ClsMotivo
    Private _codmotivo As String
    Private _descripcion As String
    Dim _bd As BD
    Private _isondatabase As Boolean

    Public Sub New(ByVal strCon As String)
        _bd = New BD(strCon)
    End Sub

    Public Property codmotivo() As String
        Get
            Return _codmotivo
        End Get
        Set(ByVal value As String)
            _codmotivo = value
        End Set
    End Property
    Public Property descripcion() As String
        Get
            Return _descripcion
        End Get
        Set(ByVal value As String)
            _descripcion = value
        End Set
    End Property

    ''' <summary>
    ''' Parses the code as a Long so only digits reach the SQL text; an empty or non-numeric code
    ''' such as "A1" becomes NULL, and codmot = NULL matches no row.
    ''' </summary>
    Private Function CodigoSql() As String
        Dim numero As Long
        If Long.TryParse(_codmotivo, numero) Then Return numero.ToString()
        Return "NULL"
    End Function

    ''' <summary>
    ''' Doubling single quotes keeps the description inside its SQL literal, so it's is written as
    ''' 'it''s'.
    ''' </summary>
    Private Function DescripcionSql() As String
        Return Replace(_descripcion, "'", "''")
    End Function

    Public Function Leer() As Boolean

        Dim blResultado As Boolean = False
        Dim strSQL As String
        Dim drMotivo As SqlClient.SqlDataReader

        strSQL = " SELECT * FROM CotMotivos "
        ' For code 007 this gives "codmot = 7", which compares equal to 7.
        strSQL &= "WHERE codmot = " & CodigoSql()

        ' An empty code skips the query, so Leer returns False and leaves the description and the
        ' existence flag as they were.
        If _codmotivo <> "" Then
            drMotivo = _bd.obtenerDatos(strSQL, 180)

            If drMotivo.Read Then
                _descripcion = drMotivo("descripcion")

                _isondatabase = True
                blResultado = True
            Else
                _descripcion = ""

                _isondatabase = False
                blResultado = False
            End If

            drMotivo.Close()
        End If
        Return blResultado
    End Function
    Public Function Grabar() As Boolean
        Dim sSQL As String

        ' The flag is set only by Leer or an earlier Grabar, so a fresh object with no Leer call
        ' always inserts.
        If _isondatabase = True Then
            sSQL = " UPDATE CotMotivos "
            sSQL &= " SET    descripcion = '" & DescripcionSql() & "'"
            sSQL &= " WHERE  codmot = " & CodigoSql()
        Else
            sSQL = " INSERT INTO CotMotivos (codmot "
            sSQL &= "                   ,descripcion "
            sSQL &= ")"
            sSQL &= " VALUES ( " & CodigoSql()
            sSQL &= "         ,'" & DescripcionSql() & "'"
            sSQL &= " )"
        End If

        _bd.EjecutarSQL(sSQL, False, True)
        _isondatabase = True

        Return True

    End Function

    Public Function Borrar() As Boolean
        Dim blResultado = False
        Dim sSQL As String

        If _isondatabase = True Then

            sSQL = " DELETE FROM CotMotivos "
            sSQL &= " WHERE  codmot = " & CodigoSql()

            _bd.EjecutarSQL(sSQL, False, True)
            blResultado = True

        End If

        Return blResultado
    End Function

End Class
