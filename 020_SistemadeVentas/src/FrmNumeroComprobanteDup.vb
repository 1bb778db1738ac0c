' Lets the user confirm a voucher number for a given type and period, suggesting the next free
' one. The caller passes the type code and period in Tag as a string array. Accepting an unused
' number returns it through retornoInteger and the chosen type in Tag, while cancelling returns 0.
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar
Public Class FrmNumeroComprobanteDup
    Dim oConexion As New ClsConexión
    Dim Comprobante As ClsComprobante
    Dim ParametrosCon As ClsParametrosCon
    Dim periodo As String

    Private Sub FrmNumeroDocto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ParametrosCon = New ClsParametrosCon(StrCon)
        ParametrosCon.Leer()
        CargaComboTiposComprobante()
        RibbonBar1.Text = Me.Text
        Comprobante = New ClsComprobante(StrCon)
        TxtNumDocto.Clear()
        Button2.Select()
        Button2.Focus()

        Dim Parametros(2) As String
        Parametros = DirectCast(Me.Tag, String())
        ' Selecting the type can fire SelectedIndexChanged before periodo is set. The handler's
        ' guard skips that lookup, and the call below does it instead.
        cmbTipoComprobante.SelectedValue = CInt(Parametros(0))
        periodo = Parametros(1)
        BuscaCorrelativo()

    End Sub

    Private Sub CargaComboTiposComprobante()
        Dim oConexion As New ClsConexión
        Dim strSQL As String
        Using con As New SqlConnection(StrCon)
        con.Open()
        strSQL = "SELECT descripcion,codigo FROM conTipoComprobante ORDER BY codigo"
        Dim cmd As New SqlCommand(strSQL, con)
        Dim da As New SqlDataAdapter()
        da.SelectCommand = cmd
        Dim ds As New DataSet()
        da.Fill(ds)
        cmbTipoComprobante.DataSource = ds.Tables(0)

        Try
            Dim da2 As New SqlDataAdapter(strSQL, con)
            Dim dt As New DataTable("TipoComprobante")
            da2.Fill(dt)
            With cmbTipoComprobante
                .DataSource = dt
                .DisplayMember = "descripcion"
                .ValueMember = "codigo"
            End With

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        End Using

    End Sub

    Private Sub BuscaCorrelativo()
        ' When Foliacion is 0, the lookup uses type 0 instead of the selected type. If UltimoDocto
        ' leaves numero at 41, the box shows 42.
        Comprobante.tipo = IIf(ParametrosCon.Foliacion = 0, 0, cmbTipoComprobante.SelectedValue)
        Comprobante.numero = 0
        If Comprobante.UltimoDocto(periodo) Then
            TxtNumDocto.Text = Comprobante.numero + 1
        Else
            retornoInteger = 0
        End If
    End Sub

    Private Sub BtnAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAceptar.Click
        retornoInteger = 0
        ' This parses as (Text = "") = False, so the check runs only for a non-empty number. An
        ' empty box closes with retornoInteger at 0.
        If TxtNumDocto.Text = "" = False Then
            Comprobante.tipo = cmbTipoComprobante.SelectedValue
            If Comprobante.LeerComprobante(Comprobante.tipo, TxtNumDocto.Text, periodo) Then
                ' TopMost is dropped so the alert is not hidden behind this form.
                Me.TopMost = False
                Alerta_Msgbox("Folio en Uso", "Alerta")
                Me.TopMost = True
                BuscaCorrelativo()
                TxtNumDocto.Focus()
            Else
                retornoInteger = TxtNumDocto.Text
                Dim Parametros(2) As String
                Parametros(0) = cmbTipoComprobante.SelectedValue
                Me.Tag = Parametros

                Me.Close()
            End If
        Else
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        TxtNumDocto.Clear()
        retornoInteger = 0
        Me.Close()
    End Sub

    Private Sub cmbTipoComprobante_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbTipoComprobante.SelectedIndexChanged
        ' While the combo is being bound, ValueMember is still empty. Until Load sets periodo it
        ' is Nothing, which equals "" in VB, so this skips the lookup.
        If cmbTipoComprobante.ValueMember <> "" And periodo <> "" Then
            BuscaCorrelativo()
        End If
    End Sub
End Class
