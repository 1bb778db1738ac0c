' Shows a Stimulsoft report and turns a double-click on a text cell into opening the document
' behind it. The cell's TagValue holds the key, usually fields joined by "@". The report file
' name, compared upper-cased, decides how those pieces are read. Sales-document keys go through
' abrirDocumento, which loads the header and hands it to FrmMenuPrincipal according to its origen.
' Order-note keys either bring forward an open FrmNotaPedido with the same number, or set the
' shared folio and abrirdoc and open a new one.
Imports Stimulsoft.Report
Imports Stimulsoft.Report.Export
Imports Stimulsoft.Report.Forms
Imports Stimulsoft.Report.Dialogs

Public Class FrmVisorStimulsoft


    ''' <summary>
    ''' Closing from the viewer's own close command also closes this host form.
    ''' </summary>
    Private Sub StiViewerControl1_Close(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StiViewerControl1.Close
        Me.Close()
    End Sub

    Private Sub FrmVisorStimulsoft_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub


    Private Sub StiViewerControl1_ClickComponent(sender As Object, e As EventArgs) Handles StiViewerControl1.ClickComponent

    End Sub


    ''' <summary>
    ''' Only StiText cells with a non-null TagValue react; other components and untagged cells are
    ''' ignored. Pieces are converted to Long implicitly, so a non-numeric or absent piece throws
    ''' instead of being skipped.
    ''' </summary>
    Private Sub StiViewerControl1_DoubleClickComponent(sender As Object, e As EventArgs) Handles StiViewerControl1.DoubleClickComponent
        If TypeOf (sender) Is Stimulsoft.Report.Components.StiText Then
            Dim texto As New Stimulsoft.Report.Components.StiText
            texto = sender
            If Not IsNothing(texto.TagValue) Then

                Dim datosSeparados(10) As String
                Dim contenidoTag As String = ""
                contenidoTag = texto.TagValue.ToString
                ' Only the file-name part of ReportFile is compared, so the same report behaves
                ' the same whatever folder it was loaded from.
                Dim nombreArchivoMrt As String = System.IO.Path.GetFileName(texto.Report.ReportFile)

                Select Case nombreArchivoMrt.ToUpper

                    Case ("VenListadePrecios.mrt").ToUpper
                        ' Split always returns at least one piece, so coddoc is always read, while
                        ' a tag without "@" leaves numinv at 0. Example: "5@120" calls
                        ' abrirDocumento with 5, group 10 and number 120.
                        datosSeparados = contenidoTag.Split("@")
                        Dim coddoc As Long
                        Dim numinv As Long
                        If datosSeparados.Length >= 1 Then
                            coddoc = datosSeparados(0)
                        End If
                        If datosSeparados.Length >= 2 Then
                            numinv = datosSeparados(1)
                        End If
                        abrirDocumento(coddoc, 10, numinv)
                    Case ("VenDespachos_NP_Pendientes.mrt").ToUpper
                        datosSeparados = contenidoTag.Split("@")
                        ' The folio is placed in shared state rather than passed to the form's
                        ' constructor.
                        folio = datosSeparados(0)
                        Dim frm As New Form
                        ' An order note already open with the same number is restored and focused
                        ' instead of opening a second copy; Exit Sub then skips creating a new
                        ' form.
                        For Each frm In Application.OpenForms
                            If frm.Name = FrmNotaPedido.Name Then
                                If (CType(frm, FrmNotaPedido).txtNuminv.Text = folio) Then
                                    frm.Show()
                                    frm.WindowState = FormWindowState.Normal
                                    frm.Activate()
                                    Exit Sub
                                End If
                            End If
                        Next
                        frm = New FrmNotaPedido()
                        abrirdoc = True
                        frm.Show()
                        frm.WindowState = FormWindowState.Normal
                    Case ("VenDespachos_NP.mrt").ToUpper
                        datosSeparados = contenidoTag.Split("@")
                        ' A first piece equal to 1 marks an order note, with its number in the
                        ' second piece; for example "1@345" targets note 345.
                        If (datosSeparados(0) = 1) Then
                            folio = datosSeparados(1)
                            datosSeparados = contenidoTag.Split("@")
                            Dim frm2 As New Form
                            For Each frm2 In Application.OpenForms
                                If frm2.Name = FrmNotaPedido.Name Then
                                    If (CType(frm2, FrmNotaPedido).txtNuminv.Text = folio) Then
                                        frm2.Show()
                                        frm2.WindowState = FormWindowState.Normal
                                        frm2.Activate()
                                        Exit Sub
                                    End If
                                End If
                            Next
                            frm2 = New FrmNotaPedido()
                            abrirdoc = True
                            frm2.Show()
                            frm2.WindowState = FormWindowState.Normal
                        Else
                            datosSeparados = contenidoTag.Split("@")
                            Dim coddoc As Long
                            Dim grudoc As Long
                            Dim numinv As Long
                            ' Otherwise the layout is marker@coddoc@grudoc@numinv; for example
                            ' "2@33@1@900" gives coddoc 33, grudoc 1, numinv 900, passed as
                            ' abrirDocumento(1, 33, 900).
                            coddoc = datosSeparados(1)
                            grudoc = datosSeparados(2)
                            numinv = datosSeparados(3)
                            abrirDocumento(grudoc, coddoc, numinv)
                        End If

                    Case ("VenLibro_Venta.mrt").ToUpper, ("VenLibro_VentaExtendido.mrt").ToUpper, ("VenVentasPorFormaPago.mrt").ToUpper, ("VenMargenesVenta.mrt").ToUpper
                        datosSeparados = contenidoTag.Split("@")
                        Dim coddoc As Long
                        Dim grudoc As Long
                        Dim numinv As Long
                        ' These reports tag cells as coddoc@grudoc@numinv, three pieces with no
                        ' leading marker, and fewer pieces throw an index error.
                        coddoc = datosSeparados(0)
                        grudoc = datosSeparados(1)
                        numinv = datosSeparados(2)
                        abrirDocumento(grudoc, coddoc, numinv)


                    Case ("VenPedidosAnalisis.mrt").ToUpper, ("VenPedidosAnalisis-Unineg.mrt").ToUpper, ("VenPedidosUniNeg.mrt").ToUpper, ("VenPedidosUnineg-Analisis.mrt").ToUpper, ("VenPedidosporArticulo.mrt").ToUpper
                        ' Order reports tag cells with the bare note number, so the whole tag
                        ' becomes the folio without splitting.
                        folio = contenidoTag

                        Dim frm As New Form
                        For Each frm In Application.OpenForms
                            If frm.Name = FrmNotaPedido.Name Then
                                If (CType(frm, FrmNotaPedido).txtNuminv.Text = folio) Then
                                    frm.Show()
                                    frm.WindowState = FormWindowState.Normal
                                    frm.Activate()
                                    Exit Sub
                                End If
                            End If
                        Next
                        frm = New FrmNotaPedido()
                        abrirdoc = True
                        frm.Show()
                        frm.WindowState = FormWindowState.Normal
                End Select

            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the header for the given group and number and routes it by origen: 0 or 1 go to
    ''' FrmMenuPrincipal.abrirDocumento, 2 to abrirBoleta using codsii, 3 to AbrirRegistroBoleta.
    ''' The shared codigodoc is set before the read. A failed read or any other origen opens
    ''' nothing.
    ''' </summary>
    Private Sub abrirDocumento(coddoc As String, grudoc As String, numinv As String)
        Dim enc As New ClsEncabezado(StrCon)
        codigodoc = coddoc
        enc.grudoc = grudoc
        enc.numinv = numinv

        If enc.Leer Then

            Select Case enc.origen
                Case 0, 1
                    FrmMenuPrincipal.abrirDocumento(enc.coddoc, enc.grudoc, enc.numinv)
                Case 2
                    FrmMenuPrincipal.abrirBoleta(enc.codsii, enc.grudoc, enc.numinv, "", False, 2)
                Case 3
                    FrmMenuPrincipal.AbrirRegistroBoleta(enc.coddoc, enc.grudoc, enc.numinv)
            End Select


        End If
    End Sub

    Private Sub StiViewerControl1_KeyDown(sender As Object, e As KeyEventArgs) Handles StiViewerControl1.KeyDown

    End Sub

    Private Sub StiViewerControl1_DoubleClick(sender As Object, e As EventArgs) Handles StiViewerControl1.DoubleClick

    End Sub

    Private Sub FrmVisorStimulsoft_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown

    End Sub


End Class
