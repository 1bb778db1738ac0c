''' <summary>
''' Diálogo de búsqueda de clientes sobre la tabla conCtacte de la conexión dada. Escribir en la
''' caja de búsqueda filtra por nombre o RUT; Enter o doble clic elige la fila, Escape cierra sin
''' elegir. ShowDialog devuelve el rutcte elegido (0 si no se eligió); Codigo y NumeroLegal quedan
''' con el codcte y el rutcte de la fila ("" si no se eligió).
''' </summary>
Public Class AyuClientes
    Inherits Form

    ''' <summary>Qué cuentas lista el diálogo.</summary>
    Public Enum enumTipoBusqueda
        ''' <summary>Clientes (tipo 1 o 9) que no están bloqueados (status distinto de 1).</summary>
        Clientes = 0
        ''' <summary>Clientes (tipo 1 o 9) activos y bloqueados.</summary>
        Ambos = 1
        ''' <summary>Todas las cuentas de conCtacte, de cualquier tipo.</summary>
        Todos = 2
    End Enum

    Private ReadOnly _conexion As String
    Private ReadOnly _tipo As enumTipoBusqueda
    Private ReadOnly _codigoInicial As String
    Private ReadOnly _propietario As IWin32Window
    Private ReadOnly txtBuscar As New TextBox()
    Private ReadOnly dgvClientes As New DataGridView()

    Public Property Codigo As String = ""
    Public Property NumeroLegal As String = ""

    ''' <param name="conexion">Cadena de conexión a la base de la empresa.</param>
    ''' <param name="filtro">Texto de búsqueda inicial.</param>
    ''' <param name="tipoBusqueda">Qué cuentas se listan.</param>
    ''' <param name="codigoInicial">rutcte de la fila que queda seleccionada al abrir ("0": la primera).</param>
    ''' <param name="propietario">Ventana dueña del diálogo, o Nothing.</param>
    Public Sub New(conexion As String, Optional filtro As String = "", Optional tipoBusqueda As enumTipoBusqueda = enumTipoBusqueda.Clientes,
                   Optional codigoInicial As String = "0", Optional propietario As IWin32Window = Nothing)
        _conexion = conexion
        _tipo = tipoBusqueda
        _codigoInicial = If(codigoInicial, "0")
        _propietario = propietario

        Text = "Búsqueda de clientes"
        StartPosition = FormStartPosition.CenterParent
        Size = New Size(560, 420)
        KeyPreview = True

        txtBuscar.Dock = DockStyle.Top
        txtBuscar.Text = If(filtro, "")
        dgvClientes.Dock = DockStyle.Fill
        dgvClientes.ReadOnly = True
        dgvClientes.AllowUserToAddRows = False
        dgvClientes.AllowUserToDeleteRows = False
        dgvClientes.RowHeadersVisible = False
        dgvClientes.MultiSelect = False
        dgvClientes.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dgvClientes.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Controls.Add(dgvClientes)
        Controls.Add(txtBuscar)

        AddHandler txtBuscar.TextChanged, Sub() Filtrar()
        AddHandler dgvClientes.CellDoubleClick, Sub(s, e) If e.RowIndex >= 0 Then Elegir()
        AddHandler Load, Sub() Filtrar()
    End Sub

    ''' <summary>Muestra el diálogo y devuelve el rutcte elegido, o 0.</summary>
    Public Shadows Function ShowDialog() As Integer
        If _propietario Is Nothing Then MyBase.ShowDialog() Else MyBase.ShowDialog(_propietario)
        Dim rut As Integer
        Integer.TryParse(NumeroLegal, rut)
        Return rut
    End Function

    Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
        If e.KeyCode = Keys.Enter AndAlso dgvClientes.CurrentRow IsNot Nothing Then
            e.Handled = True
            Elegir()
        ElseIf e.KeyCode = Keys.Escape Then
            Close()
        ElseIf e.KeyCode = Keys.Down AndAlso txtBuscar.Focused Then
            dgvClientes.Focus()
        End If
        MyBase.OnKeyDown(e)
    End Sub

    Private Sub Elegir()
        Dim fila = dgvClientes.CurrentRow
        If fila Is Nothing Then Return
        Codigo = Convert.ToString(fila.Cells("codcte").Value).Trim()
        NumeroLegal = Convert.ToString(fila.Cells("rutcte").Value).Trim()
        If Codigo = "" Then Codigo = NumeroLegal
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub Filtrar()
        Dim sql As String = "SELECT rutcte, digcte, codcte, nomcte, status FROM conCtacte WHERE 1 = 1"
        If _tipo <> enumTipoBusqueda.Todos Then sql &= " AND (tipo = 1 OR tipo = 9)"
        If _tipo = enumTipoBusqueda.Clientes Then sql &= " AND status <> 1"
        Dim texto As String = txtBuscar.Text.Trim()
        If texto <> "" Then sql &= " AND (nomcte LIKE @patron OR CAST(rutcte AS varchar(20)) LIKE @patron)"
        sql &= " ORDER BY nomcte"

        Dim tabla As New DataTable()
        Try
            Using cn As New SqlConnection(_conexion), da As New SqlDataAdapter(sql, cn)
                da.SelectCommand.Parameters.AddWithValue("@patron", "%" & texto & "%")
                da.Fill(tabla)
            End Using
        Catch ex As SqlException
            MessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return
        End Try

        dgvClientes.DataSource = tabla
        dgvClientes.Columns("rutcte").HeaderText = "Rut"
        dgvClientes.Columns("digcte").HeaderText = "Dv"
        dgvClientes.Columns("codcte").HeaderText = "Código"
        dgvClientes.Columns("nomcte").HeaderText = "Nombre"
        dgvClientes.Columns("status").Visible = False
        For Each fila As DataGridViewRow In dgvClientes.Rows
            ' status 2: cliente dado de baja, en rojo como en las demás búsquedas.
            If Convert.ToString(fila.Cells("status").Value) = "2" Then fila.DefaultCellStyle.BackColor = Color.Red
            If _codigoInicial <> "0" AndAlso Convert.ToString(fila.Cells("rutcte").Value).Trim() = _codigoInicial Then
                dgvClientes.CurrentCell = fila.Cells("nomcte")
            End If
        Next
    End Sub

End Class
