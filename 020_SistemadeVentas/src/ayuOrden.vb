' Lists document headers returned by stored procedures in a read-only grid so the user can pick
' one, whose first cell is returned through numerodoc when the form closes. Load calls
' sp_InvEncabezado with fixed arguments. Typing a printable character while in one of the first
' three columns opens a search panel. Enter in that panel runs FILTRAR, which calls
' Invsp_Encabezado with codigodoc and puts the search text in the argument slot that matches the
' column. FormatGrid runs after each bind to style the grid, set the named columns' widths and
' headers, and trim the fourth column's values.
Imports System.Data.SqlClient
Public Class ayuOrden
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
    ' The lookups by name require these columns in the result sets of both procedures.
    With dgvAyuda.Columns("numinv")
      .Width = 70
      .HeaderText = "Número Documento"
    End With
    With dgvAyuda.Columns("fecdoc")
      .Width = 70
      .HeaderText = "Fecha Documento"
    End With
    With dgvAyuda.Columns("rutcte")
      .Width = 70
      .HeaderText = "Rut Cliente"
    End With
    With dgvAyuda.Columns("nomcte")
      .Width = 250
      .HeaderText = "Nombre Cliente"
    End With
    ' Trims padding from every row's fourth cell, repeated after each bind.
    For Each Fila As DataGridViewRow In dgvAyuda.Rows
      Fila.Cells(3).Value = Fila.Cells(3).Value.ToString().Trim()
    Next
  End Sub
  Private Sub ayuOrden_Load(sender As Object, e As EventArgs) Handles Me.Load
    Dim ClsConex As New ClsConexión
    Dim strSQL As String
    Dim Con As New SqlConnection(StrCon)
    Dim Cmd As SqlCommand
    Dim Adp As SqlDataAdapter
    Dim Ds As DataSet
    Try
      Con.Open()
      ' Unlike FILTRAR, this makes no BDD_ call and passes a fixed first argument of 6.
      strSQL = "sp_InvEncabezado 6,0,0,0"
      Cmd = New SqlCommand(strSQL, Con)
      Adp = New SqlDataAdapter()
      Adp.SelectCommand = Cmd
      Ds = New DataSet()
      Adp.Fill(Ds)
      dgvAyuda.DataSource = Ds.Tables(0)
      FormatGrid()
      Con.Close()
    Catch ex As Exception
      MsgBox(ex.Message)
    Finally
      Con.Close()
    End Try
  End Sub
  Private Sub dgvAyuda_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvAyuda.KeyPress
    Dim dgF As DataGridViewRow
    dgF = dgvAyuda.CurrentRow
    ' Falls back to the remembered column when there is no current cell.
    Dim dgC As Integer = If(dgvAyuda.CurrentCell Is Nothing, CInt(colum), dgvAyuda.CurrentCell.ColumnIndex)
    ' colum is updated on every keypress, even when no search opens, so FILTRAR filters by the
    ' column the user last typed in.
    colum = dgC
    Select Case colum
      ' Only the first three columns open a search, matching the three argument slots FILTRAR can
      ' fill; typing in any other column does nothing.
      Case 0 To 2
        Select Case e.KeyChar
          Case " "c To "~"c
            Pn_Buscar.Visible = True
            txtBuscar.Text = e.KeyChar
            txtBuscar.Focus()
            txtBuscar.SelectionStart = 1
        End Select
    End Select
  End Sub
  Dim colum As String
  Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
    Dim Columna As Integer = e.ColumnIndex
    Dim fila As Integer = e.RowIndex
    If Columna >= 0 And fila >= 0 Then
      If Columna >= 0 And fila >= 0 Then
        ' The cell is converted to Integer before ToString, so a value such as 123 reaches
        ' numerodoc as "123".
        numerodoc = CType(dgvAyuda.Rows(fila).Cells(0).Value, Integer).ToString
        Me.Close()
      End If
    End If
  End Sub
  Sub FILTRAR()
    Dim ClsConex As New ClsConexión
    Dim strSQL As String
    ClsConex.BDD_("Inventario")
    Dim Con As New SqlConnection(StrCon)
    Dim Cmd As SqlCommand
    Dim Adp As SqlDataAdapter
    Dim Ds As DataSet
    strSQL = ""
    Try
      Con.Open()
      If Trim(txtBuscar.Text) = "" Then
        ' codigodoc is concatenated as the first procedure argument; the three zeros that follow
        ' mean no filter.
        strSQL = "Invsp_Encabezado " & codigodoc & ",0,0,0"
      Else
        ' The search goes into the argument slot of the chosen column, with zeros in the other
        ' two. For example, colum 1 and text ' 15 ' give Invsp_Encabezado <codigodoc>,0,@buscar,0
        ' with @buscar set to '15'.
        Select Case colum
          Case 0
            strSQL = "Invsp_Encabezado " & codigodoc & ",@buscar,0,0"
          Case 1
            strSQL = "Invsp_Encabezado " & codigodoc & ",0,@buscar,0"
          Case 2
            strSQL = "Invsp_Encabezado " & codigodoc & ",0,0,@buscar"
        End Select
      End If
      Cmd = New SqlCommand(strSQL, Con)
      ' The text is passed trimmed but without % wildcards, so any pattern matching is left to the
      ' procedure.
      Cmd.Parameters.AddWithValue("@buscar", txtBuscar.Text.Trim())
      Adp = New SqlDataAdapter()
      Adp.SelectCommand = Cmd
      Ds = New DataSet()
      Adp.Fill(Ds)
      dgvAyuda.DataSource = Ds.Tables(0)
      FormatGrid()
      Pn_Buscar.Visible = False
      dgvAyuda.Focus()
      Con.Close()
    Catch ex As Exception
      MsgBox(ex.Message)
    Finally
      Con.Close()
    End Try
  End Sub
  Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
    Select Case e.KeyChar
      Case Chr(13)
        FILTRAR()
        Pn_Buscar.Visible = False
    End Select
  End Sub
  Private Sub dgvAyuda_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAyuda.KeyDown
    ' Escape returns the current row exactly as Enter does.
    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
      Try
        Dim dgF As DataGridViewRow
        ' With no current row this throws, and the Catch sets numerodoc to 0 so the form still
        ' closes.
        dgF = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
        numerodoc = CType(dgF.Cells(0).Value, String)
      Catch ex As Exception
        numerodoc = 0
      End Try
      Me.Close()
    End If
  End Sub

End Class
