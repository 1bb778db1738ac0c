''' <summary>
''' Loads and saves three text settings kept in the priParametros table, using a BD helper created
''' from the constructor's connection string. Leer runs an unfiltered SELECT and copies columns from
''' the first row only. Grabar issues an UPDATE with no WHERE clause, so it writes the three values
''' to every row of the table. Both steps close their reader or run their statement through BD and
''' then reset _isondatabase. Callers normally call Leer, change properties, then call Grabar.
''' </summary>
Public Class ClsPanama
    Private _identificadorUnicoPer As String
    Private _identificadorUnicoEmp As String
    Private _nombreImpuesto As String

    Private _bd As BD
    Private _isondatabase As Boolean

    Sub New(strCon As String)
        _bd = New BD(strCon)
    End Sub

    Property IdentificadorUnicoPer As String
        Get
            Return _identificadorUnicoPer
        End Get
        Set
            _identificadorUnicoPer = Value
        End Set
    End Property

    Property IdentificadorUnicoEmp As String
        Get
            Return _identificadorUnicoEmp
        End Get
        Set
            _identificadorUnicoEmp = Value
        End Set
    End Property

    Property NombreImpuesto As String
        Get
            Return _nombreImpuesto
        End Get
        Set
            _nombreImpuesto = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns False when the table is empty. A NULL column leaves the matching field at its
    ''' previous value instead of clearing it.
    ''' </summary>
    Function Leer() As Boolean
        Dim strSQL As String = " SELECT identificadorUnicoPer, identificadorUnicoEmp, nombreImpuesto FROM priParametros "
        Dim resultado As SqlClient.SqlDataReader = _bd.obtenerDatos(strSQL, 180)
        Dim existe As Boolean

        If resultado.Read Then
            If Not IsDBNull(resultado("identificadorUnicoPer")) Then _identificadorUnicoPer = CStr(resultado("identificadorUnicoPer"))
            If Not IsDBNull(resultado("identificadorUnicoEmp")) Then _identificadorUnicoEmp = CStr(resultado("identificadorUnicoEmp"))
            If Not IsDBNull(resultado("nombreImpuesto")) Then _nombreImpuesto = CStr(resultado("nombreImpuesto"))
            _isondatabase = True
            existe = True
        Else
            _isondatabase = False
            existe = False
        End If

        resultado.Close()
        _bd.CerrarBD()

        Return (existe)
    End Function

    ''' <summary>
    ''' Returns True and sets _isondatabase regardless of what EjecutarSQL reports, so a failed
    ''' update cannot be detected from the return value.
    ''' </summary>
    Function Grabar() As Boolean

        Dim strSQL As String
        strSQL = "UPDATE priParametros SET "
        ' Single quotes are doubled so the value stays inside its SQL literal. For example, a'b is
        ' written as 'a''b'.
        strSQL = strSQL & "identificadorUnicoPer = '" & Replace(_identificadorUnicoPer, "'", "''") & "', "
        strSQL = strSQL & "identificadorUnicoEMp = '" & Replace(_identificadorUnicoEmp, "'", "''") & "', "
        strSQL = strSQL & "nombreImpuesto = '" & Replace(_nombreImpuesto, "'", "''") & "'"

        _bd.EjecutarSQL(strSQL, False, True)

        _isondatabase = True

        Return (True)
    End Function
End Class
