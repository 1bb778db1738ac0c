' Dialog for picking a document type in group 10 and entering its number, refusing numbers that
' already exist. Loading binds the combo to VenDocumentos rows with codsii from 30 to 34, ordered
' by name. Leaving the combo suggests the last stored number plus one. Accepting, or opening the
' help dialog, copies the selected code into the shared codigodoc.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient

Public Class FrmNumeroFactura
    Private oConexión As New ClsConexión
    Private unEncabezado As ClsEncabezado
    Private Sub FrmNumeroDocto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        oConexión.BDD_("ventas")
        unEncabezado = New ClsEncabezado(StrCon)
        CargaComboDoctos()
    End Sub

    Private Sub CargaComboDoctos()
        oConexión.BDD_("ventas")
        Using cn As New SqlConnection(StrCon)
        cn.Open()
        Dim sentencia As String
        sentencia = "SELECT * FROM VenDocumentos WHERE codsii >= 30 AND codsii <= 34 ORDER BY nomdoc"
        Dim comando As New SqlCommand(sentencia, cn)
        Dim adaptador As New SqlDataAdapter
        adaptador.SelectCommand = comando
        Dim dts As New DataSet
        adaptador.Fill(dts)
        ' The combo is bound here and then rebound in the Try block to a new table that shows
        ' nomdoc and uses coddoc as the value. The second binding is the one that remains.
        CmbCoddoc.DataSource = dts.Tables(0)

        Try
            Dim dta As New SqlDataAdapter(sentencia, cn)
            Dim dtp As New DataTable("Documentos")
            dta.Fill(dtp)
            With CmbCoddoc
                .DataSource = dtp
                .DisplayMember = "nomdoc"
                .ValueMember = "coddoc"
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        End Using
    End Sub

    Private Sub BuscaCorrelativo()
        ' The group is fixed at 10 here and in BtnAceptar_Click. If UltimoDocto returns False, the
        ' text box keeps its current contents.
        unEncabezado.grudoc = 10
        unEncabezado.coddoc = CmbCoddoc.SelectedValue
        codigodoc = CmbCoddoc.SelectedValue
        If unEncabezado.UltimoDocto Then
            TxtNumDocto.Text = unEncabezado.numinv + 1
        End If
    End Sub

    Private Sub BtnAceptar_Click(sender As Object, e As EventArgs) Handles BtnAceptar.Click

        ' An empty number closes the form without any lookup. An existing number shows a notice
        ' and reloads the suggestion instead of closing.
        If TxtNumDocto.Text <> "" Then
            unEncabezado.grudoc = 10
            unEncabezado.numinv = TxtNumDocto.Text
            unEncabezado.coddoc = CmbCoddoc.SelectedValue
            codigodoc = CmbCoddoc.SelectedValue
            If unEncabezado.Leer Then
                MsgBox("Documento YA Existe", MsgBoxStyle.Information, "Atención")
                BuscaCorrelativo()
                TxtNumDocto.Focus()
            Else
                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The shared codigodoc and grupodoc are set before ayuDocumentos is shown; the dialog does
        ' not open when no code is selected.
        codigodoc = CmbCoddoc.SelectedValue
        grupodoc = 10
        If codigodoc <> "" Then
            ayuDocumentos.ShowDialog()

        End If
    End Sub

    Private Sub CmbCoddoc_Leave(sender As Object, e As EventArgs) Handles CmbCoddoc.Leave
        BuscaCorrelativo()
    End Sub
End Class
