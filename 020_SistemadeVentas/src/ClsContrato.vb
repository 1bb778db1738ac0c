''' <summary>
''' A contract (cotContrato, document code coddoc, number numdoc): its listing for the Contratos
''' grid, the last number used and one contract's header.
''' </summary>
Public Class ClsContrato

    Private ReadOnly _strCon As String

    Public Property coddoc As String = ""
    Public Property numdoc As Long
    Public Property rut As String = ""
    Public Property nomcte As String = ""
    Public Property fecha As Date

    Public Sub New(ByVal strCon As String)
        _strCon = strCon
    End Sub

    ''' <summary>
    ''' The contracts matching the grid's filters: each filter goes to sp_cotContrato_Listado as the
    ''' parameter of the same name; orden, when given, as @orden.
    ''' </summary>
    Public Function Lista_Contratos(ByVal filtros As Dictionary(Of String, String), ByVal orden As String) As DataSet
        Dim ds As New DataSet
        Using cn As New SqlClient.SqlConnection(_strCon)
            Dim cmd As New SqlClient.SqlCommand("sp_cotContrato_Listado", cn) With {.CommandType = CommandType.StoredProcedure}
            For Each filtro In filtros
                cmd.Parameters.AddWithValue("@" & filtro.Key, If(filtro.Value, ""))
            Next
            If orden <> "" Then cmd.Parameters.AddWithValue("@orden", orden)
            Call New SqlClient.SqlDataAdapter(cmd).Fill(ds)
        End Using
        Return ds
    End Function

    ''' <summary>Puts the highest contract number of coddoc in numdoc (0 when there is none).</summary>
    Public Function UltimoDocto() As Boolean
        Using cn As New SqlClient.SqlConnection(_strCon)
            Dim cmd As New SqlClient.SqlCommand("SELECT ISNULL(MAX(numdoc), 0) FROM cotContrato WHERE coddoc = @coddoc", cn)
            cmd.Parameters.AddWithValue("@coddoc", coddoc)
            cn.Open()
            numdoc = CLng(cmd.ExecuteScalar())
            Return True
        End Using
    End Function

    ''' <summary>Loads contract coddoc/numdoc; False when it does not exist.</summary>
    Public Function Leer() As Boolean
        Using cn As New SqlClient.SqlConnection(_strCon)
            Dim cmd As New SqlClient.SqlCommand("SELECT rut, nomcte, fecha FROM cotContrato WHERE coddoc = @coddoc AND numdoc = @numdoc", cn)
            cmd.Parameters.AddWithValue("@coddoc", coddoc)
            cmd.Parameters.AddWithValue("@numdoc", numdoc)
            cn.Open()
            Using dr = cmd.ExecuteReader()
                If Not dr.Read() Then Return False
                rut = dr("rut").ToString
                nomcte = dr("nomcte").ToString
                If Not IsDBNull(dr("fecha")) Then fecha = dr("fecha")
                Return True
            End Using
        End Using
    End Function

End Class
