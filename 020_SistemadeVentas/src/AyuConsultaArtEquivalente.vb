' When the form loads, it reads every invArticuloEquivalente row whose codequivalente matches
' MdlVariables.codigobus and lists each one's family, subfamily, search code, two names and cost
' in the dgvAyuda grid.
Imports System.Data.SqlClient
Public Class AyuConsultaArtEquivalente

    Private Sub AyuConsultaArtEquivalente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GeneraGrilla()
    End Sub

    Private Sub GeneraGrilla()
        Dim str As String
        Dim Consulta As SqlConnection
        Consulta = New SqlConnection(MdlVariables.StrCon)
        Consulta.Open()
        str = "select * from invArticuloEquivalente WHERE  codequivalente = @codequivalente "
        Dim ConsultaAdp As SqlDataAdapter = New SqlDataAdapter(str, Consulta)
        ' The value is read from the shared MdlVariables.codigobus at load time, so it must be set
        ' before this form is shown.
        ConsultaAdp.SelectCommand.Parameters.AddWithValue("@codequivalente", MdlVariables.codigobus)
        Dim dts As DataSet
        Dim filas As DataRowCollection
        Dim fil As Integer

        dts = New DataSet()
        Try
            ConsultaAdp.Fill(dts)
        Finally
            ' The connection is disposed even if Fill throws, and the filled DataSet keeps its
            ' rows after disposal.
            Consulta.Dispose()
        End Try
        ' Clearing first keeps earlier rows out of the grid, and with no match the grid stays
        ' empty.
        dgvAyuda.Rows.Clear()
        filas = dts.Tables(0).Rows
        fil = 0


        For Each row1 As DataRow In filas
            Dim Rowx As Integer = dgvAyuda.Rows.Add()
            Dim rowGrilla As DataGridViewRow = New DataGridViewRow()

            rowGrilla = dgvAyuda.Rows(Rowx)
            With rowGrilla
                ' Cells are found by each column's Index, so reordering the grid's columns does
                ' not break this mapping.
                .Cells(ColumnFamilia.Index).Value = row1.Item("codfam")
                .Cells(ColumnSubFamilia.Index).Value = row1.Item("codsub")
                .Cells(ColumnCodbus.Index).Value = row1.Item("codbus")
                .Cells(ColumnNomArt.Index).Value = row1.Item("nomart")
                .Cells(columNomAlt.Index).Value = row1.Item("nomart2")
                .Cells(ColumnCosto.Index).Value = row1.Item("costo")
            End With

        Next

    End Sub
End Class
