' Shows a picker for choosing the warehouse (bodega) for the article identified by codbus,
' together with the article's stock balance in the chosen warehouse. The caller must set codbus,
' strCon, bodega and controlstock before the form loads, because Load uses them. Load reads the
' article and the point-of-sale parameters, fills the combo, preselects the requested warehouse
' and shows its balance. Each later selection change reloads the balance. Closing sets Tag to 1
' for accept or 0 for cancel, and the choice is read back through the three Obtener functions.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar

Public Class FrmSeleccionarBodegaMulti
    Public codbus As String = ""
    Public strCon As String = ""
    ''' <summary>
    ''' Warehouse code to preselect. It is compared as text against each item's codbod, and if
    ''' nothing matches, the first item is selected.
    ''' </summary>
    Public bodega As Integer = 1
    ''' <summary>
    ''' Only the value 1 makes CargarSaldo look up the balance; any other value shows 0.
    ''' </summary>
    Public controlstock As Integer = 0

    Private unDetalle As ClsDetalle
    Private unArticulo As Articulos
    Private unParametroPVT As ParamPuntoVenta

    ''' <summary>
    ''' Combo items are these structures rather than strings. CmbBodega_Format builds the visible
    ''' text, and every DirectCast of SelectedItem relies on this type.
    ''' </summary>
    Private Structure BodegaData
        Public codbod As String
        Public nombod As String
    End Structure

    Private Sub FrmSeleccionarBodegaMulti_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Me.unDetalle = New ClsDetalle(Me.strCon)
            Me.unArticulo = New Articulos(Me.strCon)
            Me.unParametroPVT = New ParamPuntoVenta(Me.strCon)
            'Cargar datos del artículo
            Me.unArticulo.codbus = Me.codbus
            If Me.unArticulo.Leer(False) Then
                Me.TxtNomart.Text = Me.unArticulo.nomart
            End If
            ' Must run before CargarBodegas, which branches on SoloBodAutorizadas.
            Me.unParametroPVT.Leer()
            Me.TxtCodbus.Text = Me.codbus
            'Cargar bodegas
            Me.CargarBodegas()
            If Me.CmbBodega.Items.Count > 0 Then
                ' For example, bodega = 3 matches an item whose codbod is "3", but not one stored
                ' as "03".
                Dim codbodStr = Me.bodega.ToString()
                For idx As Integer = 0 To Me.CmbBodega.Items.Count - 1
                    Dim bodegaItem = DirectCast(Me.CmbBodega.Items(idx), BodegaData)
                    If bodegaItem.codbod = codbodStr Then
                        Me.CmbBodega.SelectedIndex = idx
                        Exit For
                    End If
                Next
                ' If no item matched, the first warehouse is selected instead.
                If Me.CmbBodega.SelectedIndex = -1 Then
                    Me.CmbBodega.SelectedIndex = 0
                End If

                Me.CargarSaldo()
            End If

            Me.CmbBodega.Focus()
        Catch ex As Exception
            MessageBox.Show("Error al cargar bodegas: " & ex.Message)
        End Try

    End Sub

    Private Sub CargarBodegas()
        Try
            Dim query As String

            ' With 1, only warehouses linked to this article in invBodegasPermitidas are listed;
            ' any other value lists every warehouse.
            If Me.unParametroPVT.SoloBodAutorizadas = 1 Then
                ' SOLO BODEGAS AUTORIZADAS PARA EL ARTÍCULO
                query = "SELECT B.codbod, B.nombod FROM InvBodega B " &
                    "INNER JOIN invBodegasPermitidas BP ON B.codbod = BP.codBod " &
                    "WHERE BP.codbus = @codbus " &
                    "ORDER BY B.codbod"
            Else
                ' TODAS LAS BODEGAS DISPONIBLES
                query = "SELECT B.codbod, B.nombod FROM InvBodega B ORDER BY B.codbod"
            End If

            Dim dsBodegas As New DataSet()

            Using objConexion As New SqlConnection(Me.strCon)
                Dim dataAdapter As New SqlDataAdapter(query, objConexion)
                ' The parameter is added in both branches. The all-warehouses query simply does
                ' not reference it.
                dataAdapter.SelectCommand.Parameters.AddWithValue("@codbus", Me.codbus)
                dataAdapter.Fill(dsBodegas)
            End Using

            ' When no rows come back, the combo stays empty, so Load skips the selection and the
            ' balance.
            Me.CmbBodega.Items.Clear()

            If dsBodegas.Tables.Count > 0 AndAlso dsBodegas.Tables(0).Rows.Count > 0 Then
                For Each row As DataRow In dsBodegas.Tables(0).Rows
                    Dim bodega As New BodegaData()
                    bodega.codbod = row("codbod").ToString()
                    bodega.nombod = row("nombod").ToString()
                    Me.CmbBodega.Items.Add(bodega)
                Next
            Else
                MessageBox.Show("No hay bodegas autorizadas para este artículo")
            End If

        Catch ex As Exception
            MessageBox.Show("Error al cargar datos: " & ex.Message)
        End Try
    End Sub

    Private Sub CargarSaldo()
        Try
            If Me.CmbBodega.SelectedItem Is Nothing Then
                Me.TxtSaldo.Text = "0"
                Exit Sub
            End If

            Dim bodegaSel = DirectCast(Me.CmbBodega.SelectedItem, BodegaData)
            Dim codBodega = bodegaSel.codbod

            If Me.controlstock = 1 Then
                Me.unDetalle.codbus = Me.codbus
                Me.unDetalle.codbod = codBodega

                If Me.unDetalle.Busca_Articulo_Bodega() Then
                    ' N2 uses the current culture. For example, 1234.5 shows as "1,234.50" under
                    ' en-US.
                    Dim saldo = CDbl(Me.unDetalle.saltot)
                    Me.TxtSaldo.Text = saldo.ToString("N2")
                Else
                    Me.TxtSaldo.Text = "0"
                End If
            Else
                Me.TxtSaldo.Text = "0"
            End If

        Catch ex As Exception
            MessageBox.Show("Error al cargar saldo: " & ex.Message)
            Me.TxtSaldo.Text = "0"
        End Try
    End Sub

    Private Sub CmbBodega_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbBodega.SelectedIndexChanged
        Me.CargarSaldo()
    End Sub

    Private Sub ButtonAceptar_Click(sender As Object, e As EventArgs) Handles ButtonAceptar.Click
        If Me.CmbBodega.SelectedItem IsNot Nothing Then
            ' Tag 1 marks acceptance and Tag 0 marks cancellation; this is the form's only result
            ' flag.
            Me.Tag = 1
            Me.Close()
        Else
            MessageBox.Show("Debe seleccionar una bodega")
        End If
    End Sub

    Private Sub ButtonCancelar_Click(sender As Object, e As EventArgs) Handles ButtonCancelar.Click
        Me.Tag = 0
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, keyData As Keys) As Boolean
        Select Case keyData
            Case Keys.Escape
                Me.Tag = 0
                Me.Close()
                Return True
            ' Enter closes with Tag 1 without the selection check that ButtonAceptar makes, so
            ' ObtenerBodegaSeleccionada can then return an empty string.
            Case Keys.Enter
                Me.Tag = 1
                Me.Close()
                Return True
        End Select

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Public Function ObtenerBodegaSeleccionada() As String
        If Me.CmbBodega.SelectedItem IsNot Nothing Then
            Dim bodega = DirectCast(Me.CmbBodega.SelectedItem, BodegaData)
            Return bodega.codbod
        End If
        Return ""
    End Function

    Public Function ObtenerSaldo() As Decimal
        Try
            ' Reads back the N2 text. NumberStyles.Any accepts group separators, so "1,234.50"
            ' becomes 1234.50. Text that fails to parse yields 0.
            If Decimal.TryParse(Me.TxtSaldo.Text, Globalization.NumberStyles.Any, Nothing, Nothing) Then
                Return CDec(Me.TxtSaldo.Text)
            End If
        Catch
        End Try
        Return 0
    End Function

    Public Function ObtenerNombreBodega() As String
        If Me.CmbBodega.SelectedItem IsNot Nothing Then
            Dim bodega = DirectCast(Me.CmbBodega.SelectedItem, BodegaData)
            Return bodega.nombod
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Turns each BodegaData into display text, for example codbod "3" and nombod "Central" become
    ''' "3 - Central".
    ''' </summary>
    Private Sub CmbBodega_Format(sender As Object, e As ListControlConvertEventArgs) Handles CmbBodega.Format
        If e.Value Is Nothing Then Exit Sub
        Dim bodega = DirectCast(e.Value, BodegaData)
        e.Value = bodega.codbod & " - " & bodega.nombod
    End Sub

End Class
