''' <summary>
''' Duplicates the checked contracts (ClsContrato.Lista_Contratos): each copy, lines included, takes the
''' next contract number and its dates moved forward by one period of its type.
''' </summary>
Public Class FrmDuplicaMasivo

    Private Sub FrmDuplicaMasivo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cargar()
    End Sub

    ''' <summary>Lists all the contracts, none checked.</summary>
    Public Sub Cargar()
        Dim dt = New ClsContrato(StrCon).Lista_Contratos(New Dictionary(Of String, String), "").Tables(0)
        dt.Columns.Add("duplicar", GetType(Boolean)).DefaultValue = False
        For Each fila As DataRow In dt.Rows
            fila("duplicar") = False
        Next
        DgvContratos.DataSource = dt
        For Each col As DataGridViewColumn In DgvContratos.Columns
            col.Visible = {"duplicar", "numdoc", "fecha_ingreso", "fecha_termino", "RutCliente", "nomcte", "tipocontratodesc", "Total"}.Contains(col.Name)
            col.ReadOnly = col.Name <> "duplicar"
        Next
        DgvContratos.Columns("duplicar").HeaderText = "Duplicar"
        DgvContratos.Columns("numdoc").HeaderText = "Contrato"
        DgvContratos.Columns("fecha_ingreso").HeaderText = "Fecha"
        DgvContratos.Columns("fecha_termino").HeaderText = "Término"
        DgvContratos.Columns("RutCliente").HeaderText = "Rut"
        DgvContratos.Columns("nomcte").HeaderText = "Cliente"
        DgvContratos.Columns("tipocontratodesc").HeaderText = "Tipo"
    End Sub

    Private Sub BtnDuplicar_Click(sender As Object, e As EventArgs) Handles BtnDuplicar.Click
        Info_Msgbox(Duplicar() & " contratos duplicados", "Duplicación Masiva de Contratos")
    End Sub

    ''' <summary>Duplicates the checked contracts and lists them again; returns how many were copied.</summary>
    Public Function Duplicar() As Integer
        DgvContratos.EndEdit()
        Dim copiados As New List(Of String)
        For Each fila As DataRow In CType(DgvContratos.DataSource, DataTable).Rows
            If Not CBool(fila("duplicar")) Then Continue For
            Dim contrato As New ClsContrato(StrCon) With {.coddoc = "1", .numdoc = CLng(fila("numdoc"))}
            If Not contrato.Leer() OrElse Not contrato.UltimoDocto() Then Continue For
            Dim meses = contrato.MesesPeriodo
            contrato.numdoc += 1
            contrato.fecha = contrato.fecha.AddMonths(meses)
            contrato.fecha_validez = contrato.fecha_validez.AddMonths(meses)
            contrato.fecha_termino = contrato.fecha_termino.AddMonths(meses)
            contrato.login = login_id
            If contrato.Grabar() Then copiados.Add(contrato.numdoc)
        Next
        Cargar()
        LblInfo.Text = If(copiados.Count = 0, "", "Contratos creados: " & String.Join(", ", copiados))
        Return copiados.Count
    End Function

    ''' <summary>Commits the check box at once, so the click counts without leaving the cell.</summary>
    Private Sub DgvContratos_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DgvContratos.CurrentCellDirtyStateChanged
        If DgvContratos.IsCurrentCellDirty Then DgvContratos.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub
End Class
