Imports System.Windows.Forms

''' <summary>
''' The contract screens (FrmIngresoContrato, FrmFacturarcontratos, FrmDuplicaMasivo) in-process on the
''' demo database, driven through their own controls and methods.
''' </summary>
Public Class ContratosTests

    Private Shared Function Control(ByVal f As Form, ByVal nombre As String) As Object
        Return f.Controls.Find(nombre, True)(0)
    End Function

    Private Shared Function Valor(ByVal bd As BaseDemo, ByVal sql As String) As String
        Using cn As New SqlClient.SqlConnection(bd.StrCon)
            cn.Open()
            Return Convert.ToString(New SqlClient.SqlCommand(sql, cn).ExecuteScalar())
        End Using
    End Function

    ''' <summary>Enters a contract of client rut with two articles, saved under the number FrmNumeroContrato proposes.</summary>
    Private Shared Function Contrato(ByVal bd As BaseDemo, ByVal avisos As Dialogos, ByVal rut As String) As Form
        Dim f As Form = bd.Formulario("FrmIngresoContrato")
        f.Show()
        Control(f, "TxtRut").Text = rut
        Dim c As Object = f
        c.AgregarLinea("0101001")
        c.AgregarLinea("0101002")
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim numero = Application.OpenForms("FrmNumeroContrato")
                               If numero Is Nothing OrElse Not numero.Visible Then Return
                               t.Stop()
                               CType(Control(numero, "BtnAceptar"), Button).PerformClick()
                           End Sub
        t.Start()
        Assert.True(c.Grabar(), String.Join(" | ", avisos.Textos))
        Return f
    End Function

    <Fact>
    Public Sub Contrato_GrabadoConNumeroPropuestoYReabiertoDesdeLaGrilla()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Contrato(bd, avisos, "77111222").Close()
            Assert.Equal("2", Valor(bd, "SELECT COUNT(*) FROM cotContratoDetalle WHERE numdoc = 3"))
            Assert.Equal("77111222", Valor(bd, "SELECT rut FROM cotContrato WHERE numdoc = 3"))

            ' As MP.26 DgvListaContratos_CellDoubleClick opens it.
            Dim f As Form = bd.Formulario("FrmIngresoContrato")
            Control(f, "txtNuminv").Tag = 3L
            CObj(f).AbrirDocumento()
            f.Show()
            Assert.Equal("FERRETERIA LOS ANDES LTDA", Control(f, "LblNomcte").Text.Trim)
            Assert.Equal(2, CType(Control(f, "DgvDetalle"), DataGridView).Rows.Count)
            Assert.Equal("3", Control(f, "txtNuminv").Text)
        End Using
    End Sub

    <Fact>
    Public Sub ContratoSinCliente_RechazadoSinGrabar()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim f As Form = bd.Formulario("FrmIngresoContrato")
            f.Show()
            CObj(f).AgregarLinea("0101001")
            Assert.False(CObj(f).Grabar())
            Assert.Single(avisos.Textos)
            Assert.Equal("2", Valor(bd, "SELECT COUNT(*) FROM cotContrato"))
        End Using
    End Sub

End Class
