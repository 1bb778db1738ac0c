' Lookup dialog that lists user logins and names in a read-only grid; a double-click on a data
' cell writes that row's login into FrmUsuarios.txtLogin and closes the dialog.
Imports VB = Microsoft.VisualBasic
Imports System.Data.SqlClient
Public Class ayuUsuarios

    ''' <summary>
    ''' Uses the same grid styling as the units lookup; the columns are fetched by the aliases given
    ''' in the SELECT, so the query and these names must change together.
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

        With dgvAyuda.Columns("Login")
            .Width = 70
            .HeaderText = "Login"

        End With

        With dgvAyuda.Columns("nombre")
            .Width = 210
            .HeaderText = "Nombre"
        End With

    End Sub

    Private Sub dgvAyuda_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvAyuda.CellDoubleClick
        Dim frm As New FrmUsuarios
        Dim columna As Integer = e.ColumnIndex
        Dim fila As Integer = e.RowIndex
        ' Both indexes are -1 for header cells, so only a click on a data cell selects a user.
        If columna >= 0 And fila >= 0 Then
            Dim nomcliente As String
            ' Cell 0 holds the login, the first column in the SELECT.
            nomcliente = Me.dgvAyuda.Rows(fila).Cells(0).Value()
            ' The login box is set on the default FrmUsuarios instance before this dialog closes.
            FrmUsuarios.txtLogin.Text = nomcliente.ToString()
            Me.Close()
        End If
    End Sub

    Private Sub ayuUsuarios_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim Cn As New ClsConexión
        Cn.BDD_("ventas")
        Dim StrSql As String
        Dim ComSql As SqlCommand
        Dim DaSql As SqlDataAdapter
        Dim DS As DataSet
        Dim sConexion As New SqlConnection(StrCon)
        Try
            sConexion.Open()
            ' The three-part name reads the Usuarios table of the Prixus database, whatever
            ' database the connection opens in; the aliases set the grid column names that
            ' FormatGrid looks up.
            StrSql = "select login as 'Login', nombre as 'Nombre' from Prixus.dbo.Usuarios"
            ComSql = New SqlCommand(StrSql, sConexion)
            DaSql = New SqlDataAdapter()
            DaSql.SelectCommand = ComSql
            DS = New DataSet
            DaSql.Fill(DS)
            dgvAyuda.DataSource = DS.Tables(0)
            FormatGrid()
            sConexion.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            sConexion.Close()
        End Try
    End Sub
End Class
