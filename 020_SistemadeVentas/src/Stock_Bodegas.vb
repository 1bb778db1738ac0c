' Shows how much stock each warehouse or sales room holds for the article whose search code is in
' MdlVariables.codigobus. On load, consulta checks the connection, confirms through Articulos.Leer
' that the article exists, then runs one parameterized join of Bodega, Stock and Articulos and
' binds the result to DgvConsulta. FormatGrid runs only after that binding, because it looks up
' the grid's columns by the query's field names. Any key pressed on the form or the grid closes
' it.
Imports System.Data
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports System.Diagnostics.Process
Imports System.ComponentModel.DataAnnotations

Public Class Stock_Bodegas

    Dim oConexion As New ClsConexión

    Dim Documentos As ClsMDocumentos
    Dim unArticulo As Articulos
    Dim ListaPrecio As ClsListaPrecio

    ''' <summary>
    ''' Must run after DataSource is set: the named columns only exist once the query result is
    ''' bound, and a missing name would return Nothing and make its With block throw.
    ''' </summary>
    Private Sub FormatGrid()

        With Me.DgvConsulta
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
            .Font = New Font("Tahoma", 9)
            .MultiSelect = False
            .ReadOnly = True
            .RowHeadersVisible = False
            .RowsDefaultCellStyle.BackColor = Color.LightSteelBlue
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .ShowEditingIcon = False

        End With

        With Me.DgvConsulta.Columns("nombod")
            .Width = 300
            .HeaderText = "BODEGA O SALA DE VENTA"
        End With

        With Me.DgvConsulta.Columns("saltot")
            .Width = 50
            .HeaderText = "STOCK"
        End With

        With Me.DgvConsulta.Columns("stogen")
            .Width = 50
            .HeaderText = "General"
            ' stogen comes from the Articulos row, not from each warehouse, so it is loaded but
            ' kept hidden.
            .Visible = False
        End With

    End Sub

    Private Sub consulta()
        If ConexionOK(True) Then
            Dim unPuerto As ClsConexión
            unPuerto = New ClsConexión
            unArticulo = New Articulos(StrCon)
            unArticulo.codbus = MdlVariables.codigobus
            ' An unknown article stops here with a message, before any stock query, so the grid
            ' stays empty.
            If Not unArticulo.Leer() Then
                MsgBox("Articulo NO Existe en Maestro", MsgBoxStyle.Information, "Error Articulo")
                Exit Sub
            End If

            Dim sql As String
            Dim cn As SqlClient.SqlConnection _
                = New SqlClient.SqlConnection(MdlVariables.StrCon)

            sql = "  SELECT     Bodega.nombod, Stock.saltot, Articulos.stogen "
            sql = sql + " FROM         Bodega INNER JOIN"
            sql = sql + " Stock ON Bodega.codbod = Stock.codbod INNER JOIN"
            sql = sql + " Articulos ON Stock.codbus = Articulos.codbus"
            ' The one parameter is compared with both codbus and codbar, so either the search code
            ' or a barcode held in codigobus finds the rows.
            sql = sql + " WHERE Articulos.codbus = @codbus"
            sql = sql + " OR  codbar = @codbus"

            Try
                cn.Open()
                Dim cmd As SqlClient.SqlCommand = _
                    New SqlClient.SqlCommand(sql, cn)
                ' A Nothing codigobus becomes an empty string, so the parameter always carries a
                ' value.
                cmd.Parameters.AddWithValue("@codbus", If(MdlVariables.codigobus, String.Empty))

                Dim da As New SqlClient.SqlDataAdapter
                da.SelectCommand = cmd

                Dim dt As New DataSet
                da.Fill(dt)

                Me.DgvConsulta.DataSource = dt.Tables(0)
                FormatGrid()
                cn.Close()
            Catch ex As Exception
                ' Failures are logged and shown with the SQL text, and Finally disposes the
                ' connection whether or not the query worked.
                Log(dirdellog, String.Format("Error – ‘{0}’", Me.Name & " " & ex.Message), sql, True, MessageBoxIcon.Exclamation, "Error Grilla")
            Finally
                cn.Dispose()
            End Try

        Else
            Log(dirdellog, String.Format("Error – ‘{0}’", "Sin Conexión " & Me.Name.ToString), Nothing, True, MessageBoxIcon.Exclamation, "Error al Conectar")
        End If
    End Sub

    Private Sub Stock_Bodegas_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        consulta()
    End Sub

    Private Sub Stock_Bodegas_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Me.Close()
    End Sub

    ''' <summary>
    ''' The grid normally has focus, so this handler is what closes the form on any key.
    ''' </summary>
    Private Sub DgvConsulta_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles DgvConsulta.KeyDown
        Me.Close()
        Me.Dispose()
    End Sub

End Class
