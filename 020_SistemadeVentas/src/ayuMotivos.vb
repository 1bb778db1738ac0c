' Shows the cotMotivos table in a read-only grid so the user can pick one row, whose first cell is
' handed back through codigobod just before the form closes. Load fills the grid. Typing a
' printable character in the grid opens a search panel seeded with that character and records the
' current column in colum. Pressing Enter in the panel runs FILTRAR, which queries again with a
' LIKE on the column recorded in colum. Every query rebinds the grid, so FormatGrid runs after
' each bind to restyle it and relabel the codmot and descripcion columns.
Imports System.Data.SqlClient
Public Class ayuMotivos
  ''' <summary>
  ''' Must run after DataSource is set, because the lookups by name need the bound codmot and
  ''' descripcion columns to exist.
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
    With dgvAyuda.Columns("codmot")
      .Width = 70
      .HeaderText = "Código"
    End With
    With dgvAyuda.Columns("descripcion")
      .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
      .HeaderText = "Nombre"
    End With
  End Sub
  Private Sub ayuMotivos_Load(sender As Object, e As EventArgs) Handles Me.Load
    Dim ClsConex As New ClsConexión
    Dim strSQL As String
    ' BDD_ is called before StrCon is read into the connection below; keep that order.
    ClsConex.BDD_("Cotizaciones")
    Dim Con As New SqlConnection(StrCon)
    Dim Cmd As SqlCommand
    Dim Adp As SqlDataAdapter
    Dim Ds As DataSet
    Try
      Con.Open()
      strSQL = "SELECT * FROM cotMotivos"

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
      ' Closing again here is allowed by SqlConnection, and it also covers a failed Open or Fill.
      Con.Close()
    End Try
  End Sub
  Private Sub dgvAyuda_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dgvAyuda.KeyPress
    Dim dgF As DataGridViewRow
    dgF = dgvAyuda.CurrentRow
    ' With no current cell, the column remembered from the previous search is used instead.
    Dim dgC As Integer = If(dgvAyuda.CurrentCell Is Nothing, CInt(colum), dgvAyuda.CurrentCell.ColumnIndex)
    Select Case e.KeyChar
      ' Space through tilde covers the printable ASCII characters; Enter, Escape and other control
      ' keys fall through and are left to KeyDown.
      Case " "c To "~"c
        colum = dgC
        Pn_Buscar.Visible = True
        txtBuscar.Text = e.KeyChar
        txtBuscar.Focus()
        ' Places the caret after the seeded character so further typing appends to it, e.g. typing
        ' 'a' then 'b' gives 'ab'.
        txtBuscar.SelectionStart = 1
    End Select
  End Sub
  ''' <summary>
  ''' Column index of the last search, kept as text and compared against 0 and 1 in FILTRAR.
  ''' </summary>
  Dim colum As String
  Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
    ' Double-clicking a column header gives a row index of -1 and is ignored.
    If e.RowIndex < 0 Then Exit Sub
    Dim dgF As DataGridViewRow
    dgF = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
    ' codigobod carries the chosen code to whatever reads it after the form closes.
    codigobod = dgF.Cells(0).Value
    Me.Close()
  End Sub
  Sub FILTRAR()
    Dim ClsConex As New ClsConexión
    Dim strSQL As String
    ClsConex.BDD_("Cotizaciones")
    Dim Con As New SqlConnection(StrCon)
    Dim Cmd As SqlCommand
    Dim Adp As SqlDataAdapter
    Dim Ds As DataSet
    strSQL = ""
    Try
      Con.Open()
      ' Blank or whitespace-only search text reloads the whole table.
      If Trim(txtBuscar.Text) = "" Then
        strSQL = "SELECT * FROM cotMotivos "
      Else
        Select Case colum
          Case 0
            strSQL = "SELECT * FROM cotMotivos "
            strSQL += "WHERE codmot LIKE @buscar"
          Case 1
            strSQL = "SELECT * FROM cotMotivos "
            strSQL += "WHERE descripcion LIKE @buscar"
        End Select
      End If
      Cmd = New SqlCommand(strSQL, Con)
      ' Wrapping the text in % makes a substring match, so searching 'ven' matches any value
      ' containing 'ven'. The parameter is added even when the query has no @buscar.
      Cmd.Parameters.AddWithValue("@buscar", "%" & Trim(txtBuscar.Text) & "%")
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
        ' FILTRAR hides the panel only on success; hiding it here also covers the case where it
        ' showed an error.
        Pn_Buscar.Visible = False
    End Select
  End Sub
  Private Sub dgvAyuda_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAyuda.KeyDown
    ' Escape stores the current row's code before closing, exactly like Enter.
    If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
      If dgvAyuda.CurrentRow IsNot Nothing Then
        Dim dgF As DataGridViewRow
        dgF = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
        codigobod = dgF.Cells(0).Value
      End If
      Me.Close()

    End If
  End Sub
End Class
