''' <summary>
''' Holds one lot or serial detail line of an inventory document, identified by document code,
''' number, line and warehouse. Grabar_Lotes saves the line through sp_invGrabarDetalleLotes. The
''' other methods delete, read or test the invDetalleLotes rows of a codDoc/numDoc pair. Each method
''' opens its own SqlConnection from the shared StrCon and closes it before returning. The read
''' methods only report whether rows exist and do not return the data they load. Functions declared
''' without a return type return Object.
''' </summary>
Public Class ClsLotes
    Private _tipo As Integer
    Private _codBus As String
    Private _serie As String
    Private _lote As String
    Private _fechaVencimiento As String
    Private _idLinea As String
    Private _cantidad As Integer
    Private _codDoc As Integer
    Private _numDoc As Integer
    Private _numlinDoc As Integer
    Private _codBod As Integer
    Property tipo() As Integer
        Get
            Return _tipo
        End Get
        Set(ByVal value As Integer)
            _tipo = value
        End Set
    End Property
    Property codBus() As String
        Get
            Return _codBus
        End Get
        Set(ByVal value As String)
            _codBus = value
        End Set
    End Property
    Property serie() As String
        Get
            Return _serie
        End Get
        Set(ByVal value As String)
            _serie = value
        End Set
    End Property
    Property lote() As String
        Get
            Return _lote
        End Get
        Set(ByVal value As String)
            _lote = value
        End Set
    End Property
    Property fechaVencimiento() As String
        Get
            Return _fechaVencimiento
        End Get
        Set(ByVal value As String)
            _fechaVencimiento = value
        End Set
    End Property
    Property idLinea() As String
        Get
            Return _idLinea
        End Get
        Set(ByVal value As String)
            _idLinea = value
        End Set
    End Property
    Property cantidad() As Integer
        Get
            Return _cantidad
        End Get
        Set(ByVal value As Integer)
            _cantidad = value
        End Set
    End Property

    Property codDoc() As Integer
        Get
            Return _codDoc
        End Get
        Set(ByVal value As Integer)
            _codDoc = value
        End Set
    End Property
    Property numDoc() As Integer
        Get
            Return _numDoc
        End Get
        Set(ByVal value As Integer)
            _numDoc = value
        End Set
    End Property
    Property NumlinDoc() As Integer
        Get
            Return _numlinDoc
        End Get
        Set(ByVal value As Integer)
            _numlinDoc = value
        End Set
    End Property
    Property CodBod() As Integer
        Get
            Return _codBod
        End Get
        Set(ByVal value As Integer)
            _codBod = value
        End Set
    End Property

    ''' <summary>
    ''' The integer fields go into the command text as literals and the string fields go in as
    ''' parameters. Returns True only when ExecuteNonQuery reports more than zero affected rows. If
    ''' the procedure reports no counts, ExecuteNonQuery returns -1 and the result is False.
    ''' </summary>
    Public Function Grabar_Lotes()
        Dim cnn As New SqlClient.SqlConnection(StrCon)
        cnn.Open()
        Try
        Dim Str As String

        ' Arguments are positional, so this order must match the procedure: tipo, codBus, serie,
        ' lote, fechaVencimiento, idLinea, cantidad, codDoc, numDoc, numlinDoc, codBod.
        Str = "Exec sp_invGrabarDetalleLotes " & _tipo
        Str &= ", @codBus"
        Str &= ", @serie"
        Str &= ", @lote"
        Str &= ", @fechaVencimiento"
        Str &= ", @idLinea"
        Str &= ", " & _cantidad
        Str &= ", " & _codDoc
        Str &= ", " & _numDoc
        Str &= ", " & _numlinDoc
        Str &= ", " & _codBod
        Dim cmd As New SqlClient.SqlCommand(Str, cnn)
        ' If(x, "") sends an unset field as an empty string instead of Nothing.
        cmd.Parameters.AddWithValue("@codBus", If(_codBus, ""))
        cmd.Parameters.AddWithValue("@serie", If(_serie, ""))
        cmd.Parameters.AddWithValue("@lote", If(_lote, ""))
        cmd.Parameters.AddWithValue("@fechaVencimiento", If(_fechaVencimiento, ""))
        cmd.Parameters.AddWithValue("@idLinea", If(_idLinea, ""))
        If cmd.ExecuteNonQuery > 0 Then
            Grabar_Lotes = True
        Else
            Grabar_Lotes = False
        End If
        Finally
            cnn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Removes every lot row of the document pair. No return value is assigned, so the function
    ''' returns Nothing.
    ''' </summary>
    Public Function Eliminar_Lotes(codDoc As Integer, numDoc As Integer)
        Dim cnn As New SqlClient.SqlConnection(StrCon)
        cnn.Open()
        Dim Str As String

        Str = "DELETE FROM invDetalleLotes WHERE codDoc = " & codDoc
        Str &= " AND numDoc = " & numDoc
        Dim cmd As New SqlClient.SqlCommand(Str, cnn)
        cmd.ExecuteNonQuery()

        cnn.Close()
    End Function
    ''' <summary>
    ''' Fills a local DataSet and returns True when the first table has at least one row. The rows
    ''' themselves are dropped when the method ends.
    ''' </summary>
    Public Function LeerSeriesLotes(codDoc As Integer, numDoc As Integer)
        Dim cnn As New SqlClient.SqlConnection(StrCon)
        cnn.Open()
        Try
        Dim Str As String
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As DataSet


        Str = " SELECT codbus, cantidad, serie, lote, fechaVencimiento, idlinea AS idLinea FROM invDetalleLotes WHERE codDoc = " & codDoc
        Str &= " AND numDoc = " & numDoc
        Dim cmd As New SqlClient.SqlCommand(Str, cnn)
        da = New SqlClient.SqlDataAdapter
        da.SelectCommand = cmd
        ds = New DataSet
        da.Fill(ds)

        If ds.Tables(0).Rows.Count > 0 Then
            LeerSeriesLotes = True
        Else
            LeerSeriesLotes = False
        End If

        Finally
            cnn.Close()
        End Try
    End Function
    ''' <summary>
    ''' Uses the same pattern as LeerSeriesLotes, but reads the first result set returned by
    ''' sp_invLotesSeries for one codBus. A Nothing code is sent as an empty string.
    ''' </summary>
    Public Function LeerSaldoLotes(codBus As String)
        Dim cnn As New SqlClient.SqlConnection(StrCon)
        cnn.Open()
        Dim Str As String
        Dim da As SqlClient.SqlDataAdapter
        Dim ds As DataSet

        Str = "EXEC sp_invLotesSeries @codBus"

        Dim cmd As New SqlClient.SqlCommand(Str, cnn)
        cmd.Parameters.AddWithValue("@codBus", If(codBus, ""))
        da = New SqlClient.SqlDataAdapter
        da.SelectCommand = cmd
        ds = New DataSet
        da.Fill(ds)

        If ds.Tables(0).Rows.Count > 0 Then
            LeerSaldoLotes = True
        Else
            LeerSaldoLotes = False
        End If

        cnn.Close()
    End Function
    ''' <summary>
    ''' Returns True as soon as the reader yields one row for the codDoc/numDoc pair.
    ''' </summary>
    Public Function ValidarExiste(coddoc As Integer, numDoc As Integer) As Boolean
        Dim cnn As New SqlClient.SqlConnection(StrCon)
        cnn.Open()
        Dim Str As String
        Dim dr As SqlClient.SqlDataReader

        Str = " SELECT * FROM invDetalleLotes WHERE codDoc = " & coddoc
        Str &= "AND numDoc = " & numDoc

        Dim cmd As New SqlClient.SqlCommand(Str, cnn)
        dr = cmd.ExecuteReader
        If dr.Read Then
            ValidarExiste = True
        Else
            ValidarExiste = False
        End If
        ' Closing the connection also releases the reader that is still open on it.
        cnn.Close()
    End Function

    Public Sub New()

    End Sub

End Class
