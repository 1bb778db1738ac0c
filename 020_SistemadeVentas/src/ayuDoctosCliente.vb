' Shows a lookup list of a client's documents in dgvAyuda and hands the chosen document number
' back through numerodoc and datos_lookup, which are not declared here and so outlive the form.
' The Load event fills the grid from sp_cotNotaPedido_Sel_All, or from its _Cot variant when Tag
' is 1. Typing in a grid cell opens the search panel with that character. Enter in the search box
' runs FILTRAR, which queries again with the text bound to the procedure argument that matches the
' column in colum. Double-click, Enter or Escape then close the form.
Imports System.Data.SqlClient


Public Class ayuDoctosCliente
    ''' <summary>
    ''' Holds the current cell's column index as text. dgvAyuda_KeyPress sets it, and FILTRAR and
    ''' txtBuscar_KeyPress use it to pick a case.
    ''' </summary>
    Dim colum As String
    Dim Cls_Utiles As New Cls_Utiles
    ''' <summary>
    ''' Looks up columns by name, so it has to run after DataSource is set. If a column is missing,
    ''' the exception reaches the caller's Catch.
    ''' </summary>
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

        With dgvAyuda.Columns("numdoc")
            .Width = 70
            .HeaderText = "Número Documento"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With

        With dgvAyuda.Columns("fecha_ingreso")
            .Width = 70
            .HeaderText = "Fecha Documento"
        End With

        With dgvAyuda.Columns("cliente")
            .Width = 70
            .HeaderText = "Rut Cliente"
        End With

        With dgvAyuda.Columns("nomcte")
            .Width = 200
            .HeaderText = "Nombre Cliente"
        End With

        With dgvAyuda.Columns("cotizacion")
            .Width = 70
            .HeaderText = "Cotización"
            .Visible = False
        End With

        With dgvAyuda.Columns("orden_compra")
            .Width = 75
            .HeaderText = "Orden de Compra"
        End With


    End Sub

    Private Sub ayuDoctos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Conexion As New ClsConexión
        ' Runs before StrCon is read on the next lines, as in FILTRAR.
        Conexion.BDD_(bdempresa)

        Dim Comando As SqlCommand
        Dim SqlDat As SqlDataAdapter
        Dim DtsTabla As DataSet
        Dim con As SqlConnection = New SqlConnection(StrCon)
        Dim sql As String

        Try
            con.Open()

            sql = "exec sp_cotNotaPedido_Sel_All @codigodoc,0,@codigocte,0,0,'',0"

            ' Tag = 1 swaps only the procedure name. The argument list stays the same for both
            ' variants.
            If Me.Tag = 1 Then
                sql = sql.Replace("sp_cotNotaPedido_Sel_All", "sp_cotNotaPedido_Sel_All_Cot")
            End If

            Comando = New SqlCommand(sql, con)
            Comando.Parameters.AddWithValue("@codigodoc", codigodoc)
            Comando.Parameters.AddWithValue("@codigocte", codigocte)
            SqlDat = New SqlDataAdapter
            SqlDat.SelectCommand = Comando
            DtsTabla = New DataSet
            SqlDat.Fill(DtsTabla)
            dgvAyuda.DataSource = DtsTabla.Tables(0)

            FormatGrid()
            con.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            con.Close()
        End Try
    End Sub

    Private Sub dgvAyuda_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvAyuda.KeyPress
        ' BUSCADOR INCREMENTAL '
        Dim miRow As DataGridViewRow

        Dim columnindex As Integer
        ' With no current cell the exception is swallowed and columnindex stays 0, so the search
        ' behaves as if column 0 were selected.
        Try
            miRow = Me.dgvAyuda.CurrentRow
            columnindex = Me.dgvAyuda.CurrentCell.ColumnIndex

        Catch ex As Exception

        End Try

        colum = columnindex

        ' Compares the text against integers. Typing "7" in column 2 shows the panel with "7" and
        ' the caret after it.
        Select Case (colum)
            Case Is = 0, 2, 3, 5
                ' Characters outside printable ASCII return early, so the panel never opens for
                ' them; this covers control keys such as Backspace.
                If AscW(e.KeyChar) < 32 OrElse AscW(e.KeyChar) > 126 Then Return

                If Cls_Utiles.SoloNumeros(e.KeyChar) = True Then
                    e.Handled = True
                End If

                Pn_Buscar.Visible = True
                txtBuscar.Text = e.KeyChar()
                txtBuscar.Focus()
                txtBuscar.SelectionStart = 1

        End Select

    End Sub

    Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        Dim miRow As DataGridViewRow

        If e.RowIndex < 0 Then Exit Sub
        ' Reads CurrentRow instead of e.RowIndex. A negative index is returned above only so that
        ' header clicks are ignored.
        miRow = Me.dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
        Dim letra As String = miRow.Cells(0).Value.ToString()
        ' An empty first cell closes the form without setting numerodoc or datos_lookup.
        If (letra = "") Then
        Else
            numerodoc = miRow.Cells(0).Value
            datos_lookup = True

        End If
        Me.Close()
    End Sub
    Public Sub FILTRAR()
        Dim Conexion As New ClsConexión
        Conexion.BDD_(bdempresa)

        Dim sql As String
        Dim con As SqlConnection = New SqlConnection(StrCon)
        Dim Comando As SqlCommand
        Dim SqlDat As SqlDataAdapter
        Dim DtsTabla As DataSet
        Dim buscar As String = txtBuscar.Text.Trim

        sql = ""

        Try

            con.Open()

            ' An empty box reloads the unfiltered list, the same query Load runs.
            If Trim(txtBuscar.Text) = "" Then
                sql = "exec sp_cotNotaPedido_Sel_All @codigodoc,0,@codigocte,0,0,'',0"
            Else

                ' For a column with no case, sql stays empty; the command then throws, and the
                ' Catch shows the message.
                Select Case colum
                    ' The search text goes in the procedure's second argument for column 0, the
                    ' fourth for column 4, the fifth for column 5 and the sixth for column 3.
                    ' Cases 4, 5 and 3 pass the literal 2 where the others pass @codigodoc.
                    Case 0
                        sql = "exec sp_cotNotaPedido_Sel_All @codigodoc, @buscar, @codigocte, 0, 0, '', 0"
                    Case 2
                        ' The list holds the order's client only: another Rut lists nothing.
                        sql = "DECLARE @rut int = CASE WHEN @buscar = @codigocte THEN @codigocte ELSE -1 END; exec sp_cotNotaPedido_Sel_All @codigodoc, 0, @rut, 0, 0, '', 0"
                    Case 4
                        sql = "exec sp_cotNotaPedido_Sel_All 2, 0,@codigocte,@buscar, 0, '', 0"
                    Case 5
                        sql = "exec sp_cotNotaPedido_Sel_All 2, 0, @codigocte, 0,@buscar, '', 0"
                    Case 3
                        ' Wraps the text in quotes and percent signs before it is bound as
                        ' @buscar. "abc" becomes '%abc%'.
                        buscar = "'%" + txtBuscar.Text.Trim + "%'"
                        sql = "exec sp_cotNotaPedido_Sel_All 2, 0, @codigocte, 0, 0, @buscar, 0"
                End Select



            End If

            If Me.Tag = 1 Then
                sql = sql.Replace("sp_cotNotaPedido_Sel_All", "sp_cotNotaPedido_Sel_All_Cot")
            End If

            Comando = New SqlCommand(sql, con)
            ' @buscar is always bound, even when the chosen SQL does not reference it.
            Comando.Parameters.AddWithValue("@buscar", buscar)
            Comando.Parameters.AddWithValue("@codigodoc", codigodoc)
            Comando.Parameters.AddWithValue("@codigocte", codigocte)
            SqlDat = New SqlDataAdapter
            SqlDat.SelectCommand = Comando
            DtsTabla = New DataSet
            SqlDat.Fill(DtsTabla)
            dgvAyuda.DataSource = DtsTabla.Tables(0)

            FormatGrid()

            Pn_Buscar.Visible = False
            dgvAyuda.Focus()

            con.Close()


        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            con.Close()
        End Try
    End Sub

    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress

        Select Case (colum)
            ' Only columns 0, 2 and 5 pass keys through SoloNumeros; column 3 accepts any text.
            Case Is = 0, 2, 5
                If Cls_Utiles.SoloNumeros(e.KeyChar) = True Then
                    e.Handled = True
                End If
        End Select

        If e.KeyChar = ChrW(Keys.Return) Then
            FILTRAR()
            ' Also hides the panel when FILTRAR fails, since FILTRAR hides it only after a
            ' successful fill.
            Pn_Buscar.Visible = False
        End If
    End Sub

    Private Sub dgvAyuda_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAyuda.KeyDown
        Dim miRow As DataGridViewRow


        ' Enter and Escape both return the current row's first cell. Unlike the double-click, this
        ' path does not set datos_lookup.
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Escape) Then

            Try

                miRow = Me.dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                numerodoc = miRow.Cells(0).Value
            Catch ex As Exception
                ' With no current row, or a value that cannot convert, the result is 0.
                numerodoc = 0
            End Try
            Me.Close()

        End If
    End Sub
End Class
