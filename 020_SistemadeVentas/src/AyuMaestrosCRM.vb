' Lookup form that lists the rows of one of three CRM master tables, lets the user narrow the list
' by typing, and returns the code of the chosen row. The caller sets maestro before the form
' loads. Load passes maestro to sp_crmListarMaestros, and FILTRAR later uses it to pick crmEstado,
' crmCanales or crmTipoActividad. Typing in the grid opens Pn_Buscar, and Enter in txtBuscar runs
' FILTRAR. Double-click, Enter or Escape leave the first cell of the current row in retornoInteger
' and close the form.
Imports System.Data.SqlClient

Public Class AyuMaestrosCRM
    Private myBD As BD
    ''' <summary>
    ''' Picks the table in FILTRAR (0, 1 or 2) and is passed unchanged to the stored procedure in
    ''' Load.
    ''' </summary>
    Public maestro As Integer
    ''' <summary>
    ''' Grid column index kept as text, set by the grid's KeyPress: "0" filters by id, "1" by
    ''' descripcion.
    ''' </summary>
    Private colum As String
    ''' <summary>
    ''' Called again after every rebind, because each load or filter replaces the DataSource. It
    ''' finds columns by name, so every result must contain id and descripcion.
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
        With dgvAyuda.Columns.Item("id")
            .Width = 70
            .HeaderText = "Código"
        End With
        With dgvAyuda.Columns.Item("descripcion")
            .Width = 210
            .HeaderText = "Nombre"
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With
    End Sub
    Private Sub AyuMaestrosCRM_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        myBD = New BD(StrCon)
        dgvAyuda.DataSource = Nothing
        ' If the connection check fails, the form closes and Exit Sub keeps the query from
        ' running.
        If validar_coneccion(Me.Text, Me.Name & " " & sender.ToString) = False Then
            Me.Close()
            Exit Sub
        End If
        Try

            Dim dsGrid As DataSet
            Dim sentenciaListarUsuarios As String
            ' maestro is an Integer, so maestro = 1 gives EXEC sp_crmListarMaestros 1.
            sentenciaListarUsuarios = " EXEC sp_crmListarMaestros " & maestro
            myBD.SetSentencia(sentenciaListarUsuarios)
            dsGrid = myBD.ObtenerDataset()
            dgvAyuda.DataSource = dsGrid.Tables(0)
            FormatGrid()
            myBD.CerrarBD()
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub

    Private Sub dgvAyuda_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles dgvAyuda.KeyPress
        Dim dr As DataGridViewRow = dgvAyuda.CurrentRow
        ' After a filter that found no rows there is no current cell; the last searched column
        ' is kept, so typing still opens the search box.
        Dim Col As Integer = Val(colum)
        If dgvAyuda.CurrentCell IsNot Nothing Then Col = dgvAyuda.CurrentCell.ColumnIndex

        ' Only printable ASCII, from space through tilde, opens the search box, so Enter and
        ' Escape still reach KeyDown.
        Select Case AscW(e.KeyChar)
            Case 32 To 126
                colum = Col
                Pn_Buscar.Visible = True
                txtBuscar.Text = e.KeyChar
                txtBuscar.Focus()
                ' The caret goes after the seeded key, so further typing appends to it.
                txtBuscar.SelectionStart = 1
            Case Else
        End Select
    End Sub
    Sub FILTRAR()
        Try

            Dim sql As String
            Select Case maestro
                Case 0 'crmEstado
                    sql = " SELECT * FROM crmEstado "
                Case 1 'crmCanales
                    sql = " SELECT * FROM crmCanales "

                Case 2 'crmTipoActividad
                    sql = " SELECT * FROM crmTipoActividad "


            End Select

            Select Case colum
                Case 0
                    ' Val reads only a leading number: "12abc" gives id = 12, and text with no
                    ' leading digits gives id = 0.
                    sql = sql & " WHERE id = " & CLng(Val(Trim(txtBuscar.Text)))
                Case 1
                    ' Apostrophes are doubled so a name such as O'Neil stays inside the quoted
                    ' literal. The % on both sides matches the text anywhere in descripcion.
                    sql = sql & " WHERE descripcion LIKE '%" & Replace(Trim(txtBuscar.Text), "'", "''") & "%'"
            End Select

            myBD.SetSentencia(sql)
            Dim dsGrid As DataSet
            dsGrid = myBD.ObtenerDataset()
            dgvAyuda.DataSource = dsGrid.Tables(0)
            FormatGrid()

            Pn_Buscar.Visible = False
            dgvAyuda.Focus()
            myBD.CerrarBD()
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        End Try
    End Sub
    Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        Dim dr As DataGridViewRow
        If dgvAyuda.CurrentRow Is Nothing Then Exit Sub
        dr = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
        retornoInteger = dr.Cells(0).Value

        Me.Close()
    End Sub

    Private Sub txtBuscar_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtBuscar.KeyPress
        If e.KeyChar = Chr(13) Then
            FILTRAR()
            ' The panel is hidden again here because FILTRAR skips its own hide when the query
            ' throws.
            Pn_Buscar.Visible = False
        End If
    End Sub

    Private Sub dgvAyuda_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvAyuda.KeyDown
        ' Escape returns the current row just as Enter does. With no current row, the form closes
        ' and retornoInteger keeps its previous value.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Then
            If dgvAyuda.CurrentRow IsNot Nothing Then
                Dim dr As DataGridViewRow
                dr = dgvAyuda.Rows(dgvAyuda.CurrentRow.Index)
                retornoInteger = dr.Cells(0).Value
            End If
            Me.Close()
        End If
    End Sub
End Class
