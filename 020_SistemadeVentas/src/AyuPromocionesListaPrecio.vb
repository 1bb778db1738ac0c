' Lookup form that lists the promotions whose filters match the codfam, codsub or codbus values
' set before it is shown, and hands back the type and id of the chosen one. Load runs one
' parameterized query that joins each matching filter row to its promotion, then binds the first
' result table and formats it. Double-click, Enter or Escape copy the tipo and idpromocion cells
' of the current row into tipoPromocionBuscar and idPromocionBuscar, then close the form.
Imports System.Data.SqlClient

Public Class AyuPromocionesListaPrecio
    Private colum As String
    Public codbus As String = ""
    Public codfam As String = ""
    Public codsub As String = ""
    Private Sub AyuPromocionesListaPrecio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim cls As New ClsConexión
        cls.BDD_("Inventario")

        Dim str As String

        Dim Cn As New SqlConnection(StrCon)
        Try
            dgvAyuda.DataSource = Nothing
            Cn.Open()

            str = "SELECT pvtPromocionesFiltro.tipo,   "
            ' The CASE has no ELSE, so a type outside 1 to 5 yields NULL and shows as an empty
            ' cell.
            str &= " CASE  pvtPromocionesFiltro.tipo  "
            str &= "  WHEN 1 THEN 'CUPÓN' "
            str &= "  WHEN 2 THEN 'DESCUENTO LINEAL (MANUAL)' "
            str &= "  WHEN 3 THEN 'PROMOCIÓN LINEAL (AUTOMATICO)' "
            str &= "  WHEN 4 THEN 'PROMOCIÓN LINEAL DESDE' "
            str &= "  WHEN 5 THEN 'PROMOCIÓN N X M' "
            str &= " END as tipoDesc, "

            str &= " pvtPromocionesFiltro.idpromocion, "
            str &= " CASE pvtPromociones.activo "
            str &= "  WHEN 0 THEN 'NO ACTIVO' "
            str &= "  WHEN 1 THEN 'ACTIVO' "
            str &= "  END as estado "

            str &= " FROM  pvtPromocionesFiltro  "
            str &= " INNER JOIN pvtPromociones   "
            str &= "  on pvtPromociones.tipo = pvtPromocionesFiltro.tipo   "
            str &= "   AND pvtPromociones.idpromocion = pvtPromocionesFiltro.idpromocion  "

            ' tipofiltro decides how a filter row matches: 1 by codfam alone, 2 by codsub together
            ' with codfam, 3 by codbus. There is no DISTINCT, so a promotion appears once for each
            ' of its matching filter rows.
            str &= " WHERE (pvtPromocionesFiltro.codfam = @codfam AND pvtPromocionesFiltro.tipofiltro = 1)"
            str &= " OR (pvtPromocionesFiltro.codsub = @codsub AND pvtPromocionesFiltro.codfam = @codfam and pvtPromocionesFiltro.tipofiltro = 2)"
            str &= " OR (pvtPromocionesFiltro.codbus = @codbus AND pvtPromocionesFiltro.tipofiltro = 3)"

            Dim comm As New SqlCommand(str, Cn)
            ' If() turns a Nothing field into an empty string, so each parameter always carries a
            ' string value.
            comm.Parameters.AddWithValue("@codfam", If(codfam, ""))
            comm.Parameters.AddWithValue("@codsub", If(codsub, ""))
            comm.Parameters.AddWithValue("@codbus", If(codbus, ""))
            Dim da As New SqlDataAdapter
            da.SelectCommand = comm
            Dim ds As New DataSet()
            da.Fill(ds)

            dgvAyuda.DataSource = ds.Tables(0)
            FormatGrid()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' Runs on success and on error, so the connection is closed either way.
            Cn.Close()
        End Try
    End Sub
    Private Sub FormatGrid()
        With dgvAyuda
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = True
            .AllowUserToResizeRows = False
            .AlternatingRowsDefaultCellStyle.BackColor = Color.Beige
            .BackColor = Color.White
            .BackgroundColor = Color.Lavender
            .BorderStyle = BorderStyle.None
            .ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
            .DisplayedRowCount(True)
            .Dock = DockStyle.Fill
            .Font = New Font("Tahoma", 8)
            .MultiSelect = False
            .ReadOnly = True
            .RowHeadersVisible = False
            .RowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .ShowEditingIcon = False
        End With
        With dgvAyuda.Columns.Item("tipo")
            .Width = 70
            .HeaderText = "Tipo"
        End With
        With dgvAyuda.Columns.Item("tipoDesc")
            .Width = 210
            .HeaderText = "Descripción tipo"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With
        With dgvAyuda.Columns.Item("idpromocion")
            .Width = 70
            .HeaderText = "Id Promoción"
        End With
        With dgvAyuda.Columns.Item("estado")
            .Width = 70
            .HeaderText = "Estado"
        End With

    End Sub

    Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        ' RowIndex below zero means the header was double-clicked, so nothing is returned.
        If e.RowIndex < 0 OrElse dgvAyuda.CurrentRow Is Nothing Then Return
        Dim dr As DataGridViewRow
        dr = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
        ' Cells are read by their position in the SELECT list, which on-screen column reordering
        ' does not change. For example, the row 3, "PROMOCIÓN LINEAL (AUTOMATICO)", 17, "ACTIVO"
        ' returns type 3 and id 17.
        tipoPromocionBuscar = dr.Cells(0).Value
        idPromocionBuscar = dr.Cells(2).Value
        Me.Close()
    End Sub
    Private Sub dgvAyuda_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAyuda.KeyDown
        ' Escape returns the current row as Enter does. With no current row, both values are left
        ' untouched.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            If dgvAyuda.CurrentRow IsNot Nothing Then
                Dim dr As DataGridViewRow
                dr = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                tipoPromocionBuscar = dr.Cells(0).Value
                idPromocionBuscar = dr.Cells(2).Value
            End If
            Me.Close()
        End If
    End Sub

End Class
