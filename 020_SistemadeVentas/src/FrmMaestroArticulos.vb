Imports System.Data.SqlClient
''' <summary>
''' Article master: the article of family + subfamily + code under its search code (codbus), read, saved and
''' deleted through Articulos, its price in the chosen list through ClsListaPrecio, its additional tax (a code of
''' VenImpuestos, read through ClsImpuestos) and its stock in every warehouse (Articulos.StockGeneral). An article that is in use (Articulos.ArtEnUso) is not deleted.
''' </summary>
Public Class FrmMaestroArticulos

    Private Sub FrmMaestroArticulos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim unidades As New Unidades(StrCon)
        unidades.CargaCombo(Me)
        FrmListaPrecioRangos.CargaListas(CmbLista)
        Dim impuestos As New BD(StrCon)
        impuestos.SetSentencia("SELECT codigo, descripcion FROM VenImpuestos ORDER BY codigo")
        Dim tabla = impuestos.ObtenerDataset().Tables(0)
        Dim sinImpuesto = tabla.NewRow()
        sinImpuesto("codigo") = "0"
        sinImpuesto("descripcion") = "SIN IMPUESTO ADICIONAL"
        tabla.Rows.InsertAt(sinImpuesto, 0)
        CmbImpAdi.DisplayMember = "descripcion"
        CmbImpAdi.ValueMember = "codigo"
        CmbImpAdi.DataSource = tabla
    End Sub

    ''' <summary>Shows the rate of the chosen additional tax.</summary>
    Private Sub CmbImpAdi_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbImpAdi.SelectedIndexChanged
        Dim impuesto As New ClsImpuestos(StrCon)
        impuesto.codigo = CStr(CmbImpAdi.SelectedValue)
        LblValorImp.Text = If(impuesto.Leer(), impuesto.valor & " %", "")
    End Sub

    Public Sub ConsultaFam()
        Dim familia As New Familias(StrCon)
        familia.codfam = TxtCodFam.Text.Trim
        LblNomFam.Text = If(familia.codfam <> "" AndAlso familia.Leer(), familia.nomfam, "")
    End Sub

    Public Sub ConsultaSub()
        Dim subfamilia As New SubFamilias(StrCon)
        subfamilia.codfam = TxtCodFam.Text.Trim
        subfamilia.codsub = TxtCodSub.Text.Trim
        LblNomSub.Text = If(subfamilia.codfam <> "" AndAlso subfamilia.Leer(), subfamilia.nomsub, "")
    End Sub

    ''' <summary>
    ''' Shows the article of that code, barcode or alternative code (with "" the one in codigobus). nuevo clears
    ''' the screen for a new article of the family and subfamily shown, with the next free code.
    ''' </summary>
    Public Sub Consulta(ByVal codbus As String, ByVal nuevo As Boolean)
        Dim art As New Articulos(StrCon)
        If nuevo Then
            Limpiar()
            art.codfam = TxtCodFam.Text.Trim
            art.codsub = TxtCodSub.Text.Trim
            If art.Leer_Max_Articulo() AndAlso IsNumeric(art.codart) Then
                TxtCodArt.Text = (CLng(art.codart) + 1).ToString.PadLeft(art.codart.Length, "0"c)
            Else
                TxtCodArt.Text = "001"
            End If
            TxtCodBus.Text = TxtCodFam.Text.Trim & TxtCodSub.Text.Trim & TxtCodArt.Text
            Exit Sub
        End If
        art.codbus = If(codbus = "", codigobus, codbus)
        If art.codbus = "" OrElse Not art.LeerBus(art.codbus) Then
            Limpiar()
            TxtCodBus.Text = art.codbus
            Exit Sub
        End If
        TxtCodFam.Text = art.codfam
        TxtCodSub.Text = art.codsub
        TxtCodArt.Text = art.codart
        TxtCodBus.Text = art.codbus
        TxtNomArt.Text = art.nomart
        TxtCodBar.Text = art.codbar
        TxtCodAlt.Text = art.codalt
        TxtCosto.Text = CDec(art.costo).ToString("0.##")
        CmbCodUni.SelectedValue = CInt(art.coduni)
        CmbMedAlt.SelectedValue = CInt(art.medalt)
        CmbMedPro.SelectedValue = CInt(art.codunipro)
        CmbImpAdi.SelectedValue = CStr(CInt(Val(art.imp_adi)))
        TxtImpBase.Text = art.impbase
        TxtImpVariable.Text = art.impvariable
        ConsultaFam()
        ConsultaSub()
        ConsultaPrecio()
        art.StockGeneral(0)
        LblStock.Text = art.stogen
        CArgaImagen()
    End Sub

    Private Sub ConsultaPrecio()
        Dim lista As New ClsListaPrecio(StrCon)
        lista.codigo = CStr(CmbLista.SelectedValue)
        lista.CodBus = TxtCodBus.Text.Trim
        TxtPrecio.Text = If(lista.codigo <> "" AndAlso lista.TraerPrecio(), CDec(lista.PreLis).ToString("0.##"), "0")
    End Sub

    Private Sub Limpiar()
        For Each txt In {TxtNomArt, TxtCodBar, TxtCodAlt, TxtCosto, TxtPrecio, TxtImpBase, TxtImpVariable}
            txt.Clear()
        Next
        CmbImpAdi.SelectedValue = "0"
        LblStock.Text = "0"
        PictureBox1.Image = Nothing
        PictureBox1.Tag = Nothing
    End Sub

    ''' <summary>The main image of the article (the one marked principal, else the first).</summary>
    Public Sub CArgaImagen()
        PictureBox1.Image = Nothing
        PictureBox1.Tag = Nothing
        Try
            Using cn As New SqlConnection(StrCon)
                Dim cmd As New SqlCommand("SELECT TOP 1 id, archivo FROM " & bdempresa & "_ARCHIVOS.dbo.invImagenesArticulo WHERE codbus = @codbus ORDER BY principal DESC, idorden", cn)
                cmd.Parameters.AddWithValue("@codbus", TxtCodBus.Text.Trim)
                cn.Open()
                Using lector = cmd.ExecuteReader()
                    If lector.Read() Then
                        PictureBox1.Image = Image.FromStream(New IO.MemoryStream(CType(lector("archivo"), Byte())))
                        PictureBox1.Tag = lector("id")
                    End If
                End Using
            End Using
        Catch ex As Exception
            Log(dirdellog, "ERROR al cargar imagen " & ex.Message, ex.StackTrace, False, MessageBoxIcon.Warning, "Alerta", False)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the article and its price in the chosen list. Refused without a code, name, known family and
    ''' subfamily, or with a barcode of another article. A new article gets its search code after the insert.
    ''' </summary>
    Private Function Grabar() As Boolean
        ConsultaFam()
        ConsultaSub()
        If TxtCodArt.Text.Trim = "" OrElse TxtCodBus.Text.Trim = "" Then
            Alerta_Msgbox("Debe ingresar el código del artículo")
            Return False
        End If
        If LblNomFam.Text = "" OrElse LblNomSub.Text = "" Then
            Alerta_Msgbox("Familia o subfamilia no existe")
            Return False
        End If
        If TxtNomArt.Text.Trim = "" Then
            Alerta_Msgbox("Debe ingresar la descripción del artículo")
            Return False
        End If
        Dim art As New Articulos(StrCon)
        art.codbus = TxtCodBus.Text.Trim
        art.codbar = TxtCodBar.Text.Trim
        If art.codbar <> "" AndAlso art.CodigoBarraenUso() Then
            Alerta_Msgbox("Código de barra asignado a otro artículo")
            Return False
        End If
        Dim existe = art.Leer()
        If Not existe Then
            art.codfam = TxtCodFam.Text.Trim
            art.codsub = TxtCodSub.Text.Trim
            art.codart = TxtCodArt.Text.Trim
            art.activo = 1
            art.fechaing = Format(Now, "yyyy-MM-dd")
        ElseIf art.codfam <> TxtCodFam.Text.Trim OrElse art.codsub <> TxtCodSub.Text.Trim OrElse art.codart <> TxtCodArt.Text.Trim Then
            Alerta_Msgbox("Código de búsqueda asignado a otro artículo")
            Return False
        End If
        art.nomart = TxtNomArt.Text.Trim
        art.codbar = TxtCodBar.Text.Trim
        art.codalt = TxtCodAlt.Text.Trim
        art.coduni = CLng(If(CmbCodUni.SelectedValue, 1))
        art.medalt = CLng(If(CmbMedAlt.SelectedValue, 1))
        art.codunipro = CLng(If(CmbMedPro.SelectedValue, 1))
        art.costo = TxtCosto.Text
        art.precio = TxtPrecio.Text
        art.imp_adi = CStr(If(CmbImpAdi.SelectedValue, "0"))
        art.impbase = CStr(Val(TxtImpBase.Text))
        art.impvariable = CStr(Val(TxtImpVariable.Text))
        art.Grabar()
        If Not existe Then AsignaCodBus(art)
        If CmbLista.SelectedValue IsNot Nothing Then
            Dim lista As New ClsListaPrecio(StrCon)
            lista.codigo = CStr(CmbLista.SelectedValue)
            lista.CodBus = art.codbus
            lista.PreLis = If(IsNumeric(TxtPrecio.Text), CDec(TxtPrecio.Text), 0).ToString(Globalization.CultureInfo.InvariantCulture)
            lista.ActualizaPrecio()
        End If
        Return True
    End Function

    ''' <summary>Articulos.Grabar inserts a new article without its search code: this writes it.</summary>
    Friend Shared Sub AsignaCodBus(ByVal art As Articulos)
        Using cn As New SqlConnection(StrCon)
            Dim cmd As New SqlCommand("UPDATE InvArticulos SET codbus = @codbus WHERE codfam = @codfam AND codsub = @codsub AND codart = @codart", cn)
            cmd.Parameters.AddWithValue("@codbus", art.codbus)
            cmd.Parameters.AddWithValue("@codfam", art.codfam)
            cmd.Parameters.AddWithValue("@codsub", art.codsub)
            cmd.Parameters.AddWithValue("@codart", art.codart)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Deletes the article shown, unless it is in use.</summary>
    Private Function Borrar() As Boolean
        Dim art As New Articulos(StrCon)
        art.codbus = TxtCodBus.Text.Trim
        If art.codbus = "" OrElse Not art.Leer() Then
            Alerta_Msgbox("Artículo no existe")
            Return False
        End If
        If art.ArtEnUso() Then
            Alerta_Msgbox("Artículo en uso, no se puede eliminar")
            Return False
        End If
        art.Borrar()
        Consulta(art.codbus, False)
        Return True
    End Function

    Private Sub BtnGrabar_Click(sender As Object, e As EventArgs) Handles BtnGrabar.Click
        If Grabar() Then Info_Msgbox("Artículo grabado")
    End Sub

    Private Sub BtnBorrar_Click(sender As Object, e As EventArgs) Handles BtnBorrar.Click
        If Borrar() Then Info_Msgbox("Artículo eliminado")
    End Sub

    Private Sub BtnNuevo_Click(sender As Object, e As EventArgs) Handles BtnNuevo.Click
        ConsultaFam()
        ConsultaSub()
        Consulta("", True)
    End Sub

    Private Sub BtnSalir_Click(sender As Object, e As EventArgs) Handles BtnSalir.Click
        Me.Close()
    End Sub

    Private Sub BtnAyuFam_Click(sender As Object, e As EventArgs) Handles BtnAyuFam.Click
        codigofam = ""
        ayuFamilias.ShowDialog()
        If codigofam <> "" Then TxtCodFam.Text = codigofam
        ConsultaFam()
    End Sub

    Private Sub BtnAyuSub_Click(sender As Object, e As EventArgs) Handles BtnAyuSub.Click
        codigosub = ""
        ayuSubFamilias2.ShowDialog()
        If codigosub <> "" Then
            TxtCodFam.Text = codigofam
            TxtCodSub.Text = codigosub
        End If
        ConsultaFam()
        ConsultaSub()
    End Sub

    Private Sub TxtCodBus_KeyDown(sender As Object, e As KeyEventArgs) Handles TxtCodBus.KeyDown
        If e.KeyCode = Keys.Enter Then Consulta(TxtCodBus.Text.Trim, False)
    End Sub

    Private Sub TxtCodFam_Leave(sender As Object, e As EventArgs) Handles TxtCodFam.Leave
        ConsultaFam()
    End Sub

    Private Sub TxtCodSub_Leave(sender As Object, e As EventArgs) Handles TxtCodSub.Leave
        ConsultaSub()
    End Sub

    Private Sub CmbLista_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles CmbLista.SelectionChangeCommitted
        ConsultaPrecio()
    End Sub

    Private Sub BtnImagenes_Click(sender As Object, e As EventArgs) Handles BtnImagenes.Click
        If TxtCodBus.Text.Trim = "" Then Exit Sub
        Imagenes().ShowDialog()
        CArgaImagen()
    End Sub

    Private Function Imagenes() As FormImagenesArticulo
        Return New FormImagenesArticulo With {.Owner = Me, .codigoarticulo = TxtCodBus.Text.Trim,
            .Text = "IMAGENES " & TxtCodBus.Text.Trim & " " & TxtNomArt.Text.Trim}
    End Function

    ''' <summary>Opens the viewer on the article's main image.</summary>
    Private Sub PictureBox1_DoubleClick(sender As Object, e As EventArgs) Handles PictureBox1.DoubleClick
        If PictureBox1.Image Is Nothing Then Exit Sub
        Imagenes().CargaDocumentacion(True, True)
    End Sub

    Private Sub BtnDocumentos_Click(sender As Object, e As EventArgs) Handles BtnDocumentos.Click
        If TxtCodBus.Text.Trim = "" Then Exit Sub
        Dim documentos As New FormDocumentosArticulo
        documentos.codigoarticulo = TxtCodBus.Text.Trim
        documentos.ShowDialog()
    End Sub
End Class
