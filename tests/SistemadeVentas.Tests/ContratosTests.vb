Imports System.Windows.Forms

''' <summary>
''' The contract screens (FrmIngresoContrato, FrmFacturarcontratos, FrmDuplicaMasivo) in-process on the
''' demo database, driven through their own controls and methods.
''' </summary>
Public Class ContratosTests

    ''' <summary>
    ''' Searches the whole control tree by name and returns the first match; no match makes the (0)
    ''' index throw IndexOutOfRangeException.
    ''' </summary>
    Private Shared Function Control(ByVal f As Form, ByVal nombre As String) As Object
        Return f.Controls.Find(nombre, True)(0)
    End Function

    ''' <summary>
    ''' Returns the scalar as text: DBNull and Nothing both become an empty string, and counts
    ''' compare as strings such as "2".
    ''' </summary>
    Private Shared Function Valor(ByVal bd As BaseDemo, ByVal sql As String) As String
        Using cn As New SqlClient.SqlConnection(bd.StrCon)
            cn.Open()
            Return Convert.ToString(New SqlClient.SqlCommand(sql, cn).ExecuteScalar())
        End Using
    End Function

    ''' <summary>Enters a contract of client rut with two articles, saved under the number FrmNumeroContrato proposes.</summary>
    Private Shared Function Contrato(ByVal bd As BaseDemo, ByVal avisos As Dialogos, ByVal rut As String) As Form
        ' The form is shown first, so its Load has run before the RUT and lines are entered.
        Dim f As Form = bd.Formulario("FrmIngresoContrato")
        f.Show()
        Control(f, "TxtRut").Text = rut
        ' Object-typed reference for late-bound calls to the form's own AgregarLinea and Grabar.
        Dim c As Object = f
        c.AgregarLinea("0101001")
        c.AgregarLinea("0101002")
        ' While Grabar waits on FrmNumeroContrato, a WinForms timer still ticks through that
        ' window's message loop and clicks Aceptar to take the proposed number.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim numero = Application.OpenForms("FrmNumeroContrato")
                               ' Ticks before the dialog is open and visible do nothing; the timer
                               ' stops before clicking, so Aceptar is pressed once.
                               If numero Is Nothing OrElse Not numero.Visible Then Return
                               t.Stop()
                               CType(Control(numero, "BtnAceptar"), Button).PerformClick()
                           End Sub
        t.Start()
        ' Any messages Dialogos collected become the failure text.
        Assert.True(c.Grabar(), String.Join(" | ", avisos.Textos))
        Return f
    End Function

    <Fact>
    Public Sub Contrato_GrabadoConNumeroPropuestoYReabiertoDesdeLaGrilla()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            ' The demo database holds contracts 1 and 2, so the proposed number is 3.
            Contrato(bd, avisos, "77111222").Close()
            Assert.Equal("2", Valor(bd, "SELECT COUNT(*) FROM cotContratoDetalle WHERE numdoc = 3"))
            Assert.Equal("77111222", Valor(bd, "SELECT rut FROM cotContrato WHERE numdoc = 3"))

            ' As FrmMenuPrincipal.MovimientosCaja DgvListaContratos_CellDoubleClick opens it.
            Dim f As Form = bd.Formulario("FrmIngresoContrato")
            ' The number goes into the Tag as a Long before AbrirDocumento reads that contract,
            ' and the form is shown afterwards.
            Control(f, "txtNuminv").Tag = 3L
            CObj(f).AbrirDocumento()
            f.Show()
            Assert.Equal("FERRETERIA LOS ANDES LTDA", Control(f, "LblNomcte").Text.Trim)
            Assert.Equal(2, CType(Control(f, "DgvDetalle"), DataGridView).Rows.Count)
            Assert.Equal("3", Control(f, "txtNuminv").Text)
        End Using
    End Sub

    <Fact>
    Public Sub BuscarContrato_ElNumeroTecleadoFiltraLaLista()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim ayuda As Form = bd.Formulario("ayuDocumentosContrato")
            ' Tag picks the contract list and is set before Show, which runs Load.
            ayuda.Tag = "CONTRATOS"
            ayuda.Show()
            Dim grilla As DataGridView = Control(ayuda, "dgvAyuda")
            Assert.Equal(2, grilla.Rows.Count)
            ' "2" typed over the number column and searched with Enter: only contract 2 is left.
            grilla.CurrentCell = grilla.Rows(0).Cells("numdoc")
            Dim metodo = Function(nombre As String) ayuda.GetType().GetMethod(nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' "2" typed over the number column starts the search; Enter in txtBuscar applies it.
            metodo("dgvAyuda_KeyPress").Invoke(ayuda, {grilla, New KeyPressEventArgs("2"c)})
            metodo("txtBuscar_KeyPress").Invoke(ayuda, {Nothing, New KeyPressEventArgs(ChrW(13))})
            Assert.Equal(1, grilla.Rows.Count)
            Assert.Equal("2", grilla.Rows(0).Cells("numdoc").Value.ToString())
            Assert.Empty(avisos.Textos)
        End Using
    End Sub

    <Fact>
    Public Sub ContratoSinCliente_RechazadoSinGrabar()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim f As Form = bd.Formulario("FrmIngresoContrato")
            f.Show()
            CObj(f).AgregarLinea("0101001")
            ' Without a RUT, Grabar returns False after one message and the two seeded contracts
            ' stay the only ones.
            Assert.False(CObj(f).Grabar())
            Assert.Single(avisos.Textos)
            Assert.Equal("2", Valor(bd, "SELECT COUNT(*) FROM cotContrato"))
        End Using
    End Sub

    <Fact>
    Public Sub FacturarMes_EmiteElDocumentoDelContratoYLoMarca_LaSegundaVezNoQuedaNada()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim f As Form = bd.Formulario("FrmFacturarcontratos")
            ' The issuing company as the start-up loads it (My.DTE mdlEmpresa.Actualizar).
            f.GetType().Assembly.GetType("Sistema_de_Ventas.My.DTE.Estructuras.Empresa.mdlEmpresa").GetMethod("Actualizar").Invoke(Nothing, {"76123456"})
            f.Show()
            ' Due this month: contract 1 (monthly); contract 2 already has this month's document.
            Assert.Equal(1, CType(Control(f, "DgvContratos"), DataGridView).Rows.Count)
            Dim documentos = "SELECT COUNT(*) FROM venEncabezado WHERE grudoc = 10"
            ' Group-10 documents are counted first, to show that the second run adds none.
            Dim antes = CInt(Valor(bd, documentos))
            Assert.Equal(1, CObj(f).Facturar())
            ' The invoice number comes from this month's row for contract 1 and is then used to
            ' find the document, its total and one DTE row with code 33.
            Dim numinv = Valor(bd, "SELECT numinv FROM cotContratoFacturas WHERE numdoc = 1 AND mes = MONTH(GETDATE()) AND anio = YEAR(GETDATE())")
            Assert.Equal("96555444", Valor(bd, "SELECT rutcte FROM venEncabezado WHERE grudoc = 10 AND coddoc = 1 AND numinv = " & numinv))
            Assert.Equal("77350", Valor(bd, "SELECT CAST(total AS int) FROM cotContratoFacturas WHERE numdoc = 1 AND numinv = " & numinv))
            Assert.Equal("1", Valor(bd, "SELECT COUNT(*) FROM VenDte WHERE codsii = 33 AND numinv = " & numinv))

            ' After invoicing the grid no longer lists contract 1, and a second Facturar finds
            ' nothing to invoice.
            Assert.Equal(0, CType(Control(f, "DgvContratos"), DataGridView).Rows.Count)
            Assert.Equal(0, CObj(f).Facturar())
            Assert.Equal(antes + 1, CInt(Valor(bd, documentos)))
        End Using
    End Sub

    <Fact>
    Public Sub DuplicaMasivo_CopiaElContratoConSusLineasUnPeriodoDespues()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim f As Form = bd.Formulario("FrmDuplicaMasivo")
            f.Show()
            ' The mark is set in the bound DataTable; Select returns the rows whose numdoc is 2.
            CType(CType(Control(f, "DgvContratos"), DataGridView).DataSource, Data.DataTable).Select("numdoc = 2")(0)("duplicar") = True
            Assert.Equal(1, CObj(f).Duplicar())
            ' The copy gets number 3, one detail line and the same client as contract 2.
            Assert.Equal("1", Valor(bd, "SELECT COUNT(*) FROM cotContratoDetalle WHERE numdoc = 3"))
            Assert.Equal("77111222", Valor(bd, "SELECT rut FROM cotContrato WHERE numdoc = 3"))
            ' Contract 2 is quarterly: its copy starts three months later.
            Assert.Equal("3", Valor(bd, "SELECT DATEDIFF(month, (SELECT fecha FROM cotContrato WHERE numdoc = 2), fecha) FROM cotContrato WHERE numdoc = 3"))
        End Using
    End Sub

    <Fact>
    Public Sub DuplicaMasivo_DosContratosMarcadosConClicEnSusCasillas_AmbosDuplicados()
        Using bd As New BaseDemo(), avisos As New Dialogos()
            Dim f As Form = bd.Formulario("FrmDuplicaMasivo")
            f.Show()
            ' Clic works through the grid's duplicar cells in rows 0 and 1 instead of writing the
            ' DataTable.
            GrillasDocumentosTests.Clic(Control(f, "DgvContratos"), "duplicar", 0)
            GrillasDocumentosTests.Clic(Control(f, "DgvContratos"), "duplicar", 1)
            ' Both marked contracts are duplicated, so both clicks reached the data.
            Assert.Equal(2, CObj(f).Duplicar())
        End Using
    End Sub

    <Fact>
    Public Sub DuplicaMasivo_ClienteYTotalCabenEnSusColumnas()
        Using bd As New BaseDemo()
            Dim f As Form = bd.Formulario("FrmDuplicaMasivo")
            f.Show()
            Dim g As DataGridView = Control(f, "DgvContratos")
            For Each fila As DataGridViewRow In g.Rows
                For Each columna In {"nomcte", "Total"}
                    ' PreferredSize is the width the cell's content needs; it must lie between 1
                    ' and the column's width, so the client name and total fit their columns.
                    Assert.InRange(fila.Cells(columna).PreferredSize.Width, 1, g.Columns(columna).Width)
                Next
            Next
        End Using
    End Sub

End Class
