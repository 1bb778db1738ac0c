''' <summary>
''' A document type of VenDocumentos (group grudoc, code coddoc): its name, SII code, number of
''' copies, tax flag and the length of its line descriptions, as the DTE builders (ClsAcepta,
''' ClsSignature, ...) and the article look-ups read them.
''' </summary>
Public Class ClsMDocumentos

    Private Const CAMPOS As String = "grudoc, coddoc, nomdoc, codsii, copias, afecto, largo_descripcion"
    Private ReadOnly _strCon As String

    Public Property Grupo As String = ""
    Public Property coddoc As String = ""
    Public Property Nombre As String = ""
    Public Property CodSII As String = ""
    Public Property copias As Integer
    Public Property afecto As String = ""
    ''' <summary>Characters of an article name on a line of this document (at most 100).</summary>
    Public Property largo_descripcion As Integer = 100

    Public Sub New(ByVal strCon As String)
        _strCon = strCon
    End Sub

    ''' <summary>Loads Grupo/coddoc; False when there is no such document type.</summary>
    Public Function Leer() As Boolean
        Return Cargar("SELECT " & CAMPOS & " FROM VenDocumentos WHERE grudoc = @grudoc AND coddoc = @coddoc",
                      New SqlClient.SqlParameter("@grudoc", Grupo), New SqlClient.SqlParameter("@coddoc", coddoc))
    End Function

    ''' <summary>Loads the first document type with SII code CodSII; False when there is none.</summary>
    Public Function BuscaCodSII() As Boolean
        Return Cargar("SELECT TOP 1 " & CAMPOS & " FROM VenDocumentos WHERE codsii = @codsii ORDER BY grudoc, coddoc",
                      New SqlClient.SqlParameter("@codsii", CodSII))
    End Function

    Private Function Cargar(ByVal sql As String, ParamArray parametros() As SqlClient.SqlParameter) As Boolean
        Using cn As New SqlClient.SqlConnection(_strCon)
            Dim cmd As New SqlClient.SqlCommand(sql, cn)
            cmd.Parameters.AddRange(parametros)
            cn.Open()
            Using dr = cmd.ExecuteReader()
                If Not dr.Read() Then Return False
                Grupo = Trim(dr("grudoc").ToString)
                coddoc = Trim(dr("coddoc").ToString)
                Nombre = Trim(dr("nomdoc").ToString)
                CodSII = Trim(dr("codsii").ToString)
                If Not IsDBNull(dr("copias")) Then copias = dr("copias")
                afecto = Trim(dr("afecto").ToString)
                If Not IsDBNull(dr("largo_descripcion")) Then largo_descripcion = dr("largo_descripcion")
                Return True
            End Using
        End Using
    End Function

End Class
