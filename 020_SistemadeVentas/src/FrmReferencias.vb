' Shows in a grid the documents that one document references, read from the stored procedure
' sp_venReferencias. The caller sets tipo, coddoc and numdoc before the form loads. The Load
' handler then styles the grid, sets whether the voucher columns are visible, runs the query and
' copies each result row into the grid.
Imports System.Data.SqlClient
Imports Sistema_de_Ventas.MdlVariables

Public Class FrmReferencias
    Public tipo As Long
    Public coddoc As Long
    Public numdoc As Long
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        CargaReferencias()
    End Sub

    Sub CargaReferencias()
        With DGVReferencias
            '
            '------Propiedades de la grilla----------------
            '
            .AllowUserToAddRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.Beige
            .AllowUserToOrderColumns = False
            .AllowUserToResizeRows = False
            .ScrollBars = ScrollBars.Both
            .BackColor = Color.White
            .BorderStyle = BorderStyle.FixedSingle
            .DisplayedRowCount(True)
            .Font = New System.Drawing.Font("Tahoma", 8)
            .MultiSelect = False
            .RowHeadersVisible = False
            .RowsDefaultCellStyle.BackColor = System.Drawing.Color.LightSteelBlue
            .SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
            .BackgroundColor = Color.FromArgb(194, 217, 247)
        End With
        ' The two voucher columns are hidden unless tipo is 3, but their cells are still filled
        ' for every row.
        ColumnVale.Visible = tipo = 3
        ColumnFechaVale.Visible = tipo = 3

        Dim consulta As String = ""
        ' Sent as command text with positional arguments, so their order must match the
        ' procedure's parameter order.
        consulta = "sp_venReferencias "
        consulta &= " @tipo"
        consulta &= " ,@coddoc"
        consulta &= " ,@numdoc"

        Using cn As New SqlConnection(StrCon)
            cn.Open()
            Dim da As New SqlDataAdapter(consulta, cn)
            da.SelectCommand.Parameters.AddWithValue("@tipo", tipo)
            da.SelectCommand.Parameters.AddWithValue("@coddoc", coddoc)
            da.SelectCommand.Parameters.AddWithValue("@numdoc", numdoc)
            Dim tb As New DataTable("Documentos")
            da.Fill(tb)

            Dim fila As Integer
            Dim renglon As DataGridViewRow
            ' Clearing first keeps a reload from appending duplicates. An empty result leaves the
            ' grid empty.
            DGVReferencias.Rows.Clear()
            For Each Dr As DataRow In tb.Rows
                fila = DGVReferencias.Rows.Add()
                renglon = DGVReferencias.Rows(fila)
                ' Each named column must exist in the result, or the lookup throws.
                renglon.Cells(ColumnTipoDocumentoRef.Index).Value = Dr("nomdoc")
                renglon.Cells(ColumnNumeroDocumentoRef.Index).Value = Dr("numdocref")
                renglon.Cells(ColumnFechaDocumento.Index).Value = Dr("fecdocref")
                renglon.Cells(ColumnVale.Index).Value = Dr("vale")
                renglon.Cells(ColumnFechaVale.Index).Value = Dr("fechavale")
            Next
        End Using

    End Sub


End Class
