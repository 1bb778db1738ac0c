''' <summary>
''' Edits the extra delivery data of one order line, kept in the shared adicional_detalle
''' collection: delivery date, end date and dispatch address. Load reads those values and fills
''' three combos from conDirecciones for the same rutcte, each sorted by dirdes, so row positions
''' line up. Picking an address selects the same row in the comuna and ciudad combos and shows their
''' values in the text boxes. Closing the form writes the values back and asks the owning
''' FrmNotaPedido to refresh its line dates. Set sololectura before the form loads.
''' </summary>
Public Class FrmAdicional_LineaDetallePro
    Private rutcte As Integer
    Private row, porcdescuento, descuento, canalt, pretot As String
    Private oConexión As New ClsConexión
    Private unCentro As UniNeg
    Private unImpAdi As ClsImpuestos
    Private unanalisis As AnalisisVenta
    Private maximo_descuento As Double
    Public sololectura As Boolean
    Private Sub FrmAdicional_LineaDetalle_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' adicional_detalle must already hold fecha_entrega, fecha_termino, rutcte and dirdes, and
        ' rutcte must be read before the combos are filled.
        dtpFecEnt.Value = adicional_detalle("fecha_entrega")
        dtpFecTer.Value = adicional_detalle("fecha_termino")
        rutcte = adicional_detalle("rutcte")
        ' CargaComboComunas runs first because it clears all three data sources.
        ' CargaComboDespachos runs last so that the selection set next finds the comuna and ciudad
        ' rows already loaded for the index sync.
        CargaComboComunas()
        CargaComboCiudades()
        CargaComboDespachos()
        CmbDirdes.SelectedValue = adicional_detalle("dirdes")
        CmbDirdes.Enabled = Not sololectura
        dtpFecEnt.Enabled = Not sololectura
        dtpFecTer.Enabled = Not sololectura
        Button1.Enabled = Not sololectura
    End Sub

    Private Sub FrmAdicional_LineaDetalle_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        CmbDirdes.Focus()
    End Sub

    Private Sub FrmAdicional_LineaDetalle_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        adicional_detalle("fecha_entrega") = dtpFecEnt.Value
        adicional_detalle("fecha_termino") = dtpFecTer.Value
        ' DataSource stays Nothing when loading the addresses failed, and in that case the stored
        ' dirdes is left unchanged.
        If CmbDirdes.DataSource IsNot Nothing Then adicional_detalle("dirdes") = CmbDirdes.SelectedValue
        ' The form must be shown with a FrmNotaPedido as Owner, or this cast fails while the form
        ' is closing.
        CType(Me.Owner, FrmNotaPedido).actualiza_Fechaslinea()
    End Sub

    ''' <summary>
    ''' Escape closes the form, and FormClosing still saves the fields. Enter moves on to the end
    ''' date.
    ''' </summary>
    Private Sub dtpFecEnt_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dtpFecEnt.KeyPress
        If e.KeyChar = ChrW(Keys.Escape) Then
            Me.Close()
            e.Handled = True
        End If
        If e.KeyChar = ChrW(Keys.Enter) Then
            dtpFecTer.Focus()
            e.Handled = True
        End If
    End Sub

    Private Sub dtpFecTer_KeyPress(sender As Object, e As KeyPressEventArgs) Handles dtpFecTer.KeyPress
        ' Both keys close the form, so Enter on the last field confirms and saves.
        If e.KeyChar = ChrW(Keys.Escape) Or e.KeyChar = ChrW(Keys.Enter) Then
            Me.Close()
            e.Handled = True
        End If
    End Sub

    Private Sub CargaComboDespachos()
        ' Llena combo CmbDirdes
        Dim strSql As String
        TxtCiudad.Text = ""
        TxtComuna.Text = ""
        ' The WHERE and ORDER BY match the other two loaders, so row i here is the same address as
        ' row i in CmbComdes and CmbCiudes.
        strSql = "SELECT dirdes From condirecciones WHERE rutcte = " & rutcte & " ORDER BY dirdes"
        Try
            Using cnconsulta1 As New SqlClient.SqlConnection(StrCon)
                cnconsulta1.Open()
                Dim dapt As New SqlClient.SqlDataAdapter(strSql, cnconsulta1)
                Dim productos As New DataTable("Despachos")
                dapt.Fill(productos)
                With CmbDirdes
                    .DataSource = productos
                    .DisplayMember = "dirdes"
                    .ValueMember = "dirdes"
                End With
            End Using

        Catch ex As Exception
            ' On failure the error is logged and the combo keeps no data source.
            Log(dirdellog, String.Format("ERROR – ‘{0}’", "al cargar combo" + ex.Message), Name + " " + ex.StackTrace.ToString, True, MessageBoxIcon.Exclamation, "Alerta", False)
        End Try
    End Sub
    Private Sub CargaComboCiudades()
        ' Llena combo cmbCiudes automáticamente
        Dim strSql As String
        strSql = "SELECT dirdes,ciudes FROM conDirecciones WHERE rutcte = " & rutcte & " ORDER BY dirdes"
        Try
            Using cnconsulta1 As New SqlClient.SqlConnection(StrCon)
                cnconsulta1.Open()
                Dim dapt As New SqlClient.SqlDataAdapter(strSql, cnconsulta1)
                Dim productos As New DataTable("Despachos")
                dapt.Fill(productos)
                With CmbCiudes
                    .DataSource = productos
                    .DisplayMember = "dirdes"
                    .ValueMember = "ciudes"
                End With
            End Using

        Catch ex As Exception
            Log(dirdellog, String.Format("ERROR – ‘{0}’", "al cargar combo" + ex.Message), Name + " " + ex.StackTrace.ToString, True, MessageBoxIcon.Exclamation, "Alerta", False)
        End Try
    End Sub

    Private Sub CargaComboComunas()
        ' Llena combo CmbComdes
        CmbComdes.DataSource = Nothing
        CmbCiudes.DataSource = Nothing
        CmbDirdes.DataSource = Nothing
        Dim strSql As String
        TxtCiudad.Text = ""
        TxtComuna.Text = ""
        strSql = "SELECT dirdes,comdes FROM conDirecciones WHERE rutcte = " & rutcte & " ORDER BY dirdes"
        Try
            Using cnconsulta1 As New SqlClient.SqlConnection(StrCon)
                cnconsulta1.Open()
                Dim dapt As New SqlClient.SqlDataAdapter(strSql, cnconsulta1)
                Dim productos As New DataTable("Despachos")
                dapt.Fill(productos)
                With CmbComdes
                    .DataSource = productos
                    .DisplayMember = "dirdes"
                    .ValueMember = "comdes"
                End With
            End Using

        Catch ex As Exception
            Log(dirdellog, String.Format("ERROR – ‘{0}’", "al cargar combo" + ex.Message), Name + " " + ex.StackTrace.ToString, True, MessageBoxIcon.Exclamation, "Alerta", False)
        End Try
    End Sub

    Private Sub CmbDirdes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbDirdes.SelectedIndexChanged
        If CmbDirdes.SelectedIndex >= 0 Then
            ' The sync works by position only. If the third address (index 2) is picked, row 2 of
            ' each hidden combo is selected, and its ValueMember supplies comdes and ciudes for
            ' the text boxes.
            If CmbComdes.Items.Count > 0 Then CmbComdes.SelectedIndex = IIf(CmbDirdes.SelectedIndex >= 0, CmbDirdes.SelectedIndex, 0)
            If CmbCiudes.Items.Count > 0 Then CmbCiudes.SelectedIndex = IIf(CmbDirdes.SelectedIndex >= 0, CmbDirdes.SelectedIndex, 0)
            TxtCiudad.Text = CmbCiudes.SelectedValue
            TxtComuna.Text = CmbComdes.SelectedValue
        Else
            ' An index of -1, from Button1 or from an empty list, clears both text boxes.
            TxtComuna.Clear()
            TxtCiudad.Clear()
        End If
    End Sub

    Private Sub CmbDirdes_KeyPress(sender As Object, e As KeyPressEventArgs) Handles CmbDirdes.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            dtpFecEnt.Focus()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Clears the address choice, and on close Nothing is written to dirdes.
        CmbDirdes.SelectedIndex = -1
    End Sub
End Class
