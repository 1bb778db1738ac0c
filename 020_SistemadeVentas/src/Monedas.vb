''' <summary>
''' The exchange rate (paridad) of a currency of ConMonedas on a date, kept in ConParidades.
''' </summary>
Public Class Monedas

    Private ReadOnly _strCon As String

    Public Property codmon As Integer
    Public Property fecpar As Date
    ''' <summary>The rate as text with a point as decimal separator, e.g. "950.25".</summary>
    Public Property monpar As String = ""

    Public Sub New(ByVal strCon As String)
        _strCon = strCon
    End Sub

    ''' <summary>Loads monpar of codmon on fecpar; False when none is stored.</summary>
    Public Function LeerParidad() As Boolean
        Using cn As New SqlClient.SqlConnection(_strCon)
            Dim cmd As New SqlClient.SqlCommand("SELECT monpar FROM ConParidades WHERE codmon = @codmon AND fecpar = @fecpar", cn)
            cmd.Parameters.AddWithValue("@codmon", codmon)
            cmd.Parameters.AddWithValue("@fecpar", fecpar.Date)
            cn.Open()
            Dim valor = cmd.ExecuteScalar()
            If valor Is Nothing OrElse IsDBNull(valor) Then Return False
            monpar = CDec(valor).ToString(Globalization.CultureInfo.InvariantCulture)
            Return True
        End Using
    End Function

    ''' <summary>Stores monpar as the rate of codmon on fecpar, replacing the one stored.</summary>
    Public Function GrabarParidad() As Boolean
        Using cn As New SqlClient.SqlConnection(_strCon)
            Dim cmd As New SqlClient.SqlCommand("DELETE FROM ConParidades WHERE codmon = @codmon AND fecpar = @fecpar; INSERT INTO ConParidades (codmon, fecpar, monpar) VALUES (@codmon, @fecpar, @monpar)", cn)
            cmd.Parameters.AddWithValue("@codmon", codmon)
            cmd.Parameters.AddWithValue("@fecpar", fecpar.Date)
            cmd.Parameters.AddWithValue("@monpar", Decimal.Parse(monpar, Globalization.NumberStyles.Number, Globalization.CultureInfo.InvariantCulture))
            cn.Open()
            Return cmd.ExecuteNonQuery() > 0
        End Using
    End Function

End Class
