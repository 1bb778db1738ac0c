' Partial class of the main menu form that holds the handlers for the document grid DgvListaDoc
' and several ribbon buttons. One context menu copies any grid's visible cells to the clipboard as
' tab-separated text. Another menu, built by Columnas, lets the user hide and show grid columns. A
' toggle-guarded button runs GeneraDTEMasivo with the shared desdeDTE flag set. A shared helper
' assigns control properties by name through TypeDescriptor.
Imports System.ComponentModel
Imports System.Reflection
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.SuperGrid
Imports Newtonsoft.Json

Partial Public Class FrmMenuPrincipal
    Inherits Office2007RibbonForm

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        Dim item = CType(sender, ToolStripItem)
        If item IsNot Nothing Then
            ' The item's Owner is the context menu, and its SourceControl is the control the menu
            ' was opened on, so one menu can serve several grids.
            Dim menu = CType(item.Owner, ContextMenuStrip)
            If menu IsNot Nothing Then
                Dim source = menu.SourceControl
                CopyDataGridViewToClipboard(source)
            End If
        End If
    End Sub

    Private Sub CopyDataGridViewToClipboard(ByRef dgv As DataGridView)
        Try
            Dim content = ""
            ' GetFirstColumn and GetNextColumn walk visible columns in display order, so the text
            ' matches what the user sees rather than the underlying column order.
            Dim col = dgv.Columns.GetFirstColumn(DataGridViewElementStates.Visible)
            Do
                content = content & col.HeaderText & vbTab
                col = dgv.Columns.GetNextColumn(col, DataGridViewElementStates.Visible, DataGridViewElementStates.None)
            Loop Until col Is Nothing
            ' Removes the trailing tab; headers "A","B" build "A\tB\t" and become "A\tB".
            content = content.Substring(0, content.Length - 1)
            content = content & Environment.NewLine

            For Each row As DataGridViewRow In dgv.Rows
                col = dgv.Columns.GetFirstColumn(DataGridViewElementStates.Visible)
                Do
                    ' Empty cells still get a tab, so every row keeps the same number of fields as
                    ' the header.
                    If row.Cells(col.Index).Value IsNot Nothing Then
                        content = content & row.Cells(col.Index).Value.ToString()
                    End If

                    content = content & vbTab
                    col = dgv.Columns.GetNextColumn(col, DataGridViewElementStates.Visible, DataGridViewElementStates.None)
                Loop Until col Is Nothing
                content = content.Substring(0, content.Length - 1)
                content = content & Environment.NewLine
            Next

            Dim dataObj = New DataObject()
            dataObj.SetText(content)
            ' Passing True keeps the text on the clipboard after the application exits.
            Clipboard.SetDataObject(dataObj, True)
            Info_Msgbox("Contenido Copiado al Portapales Correctamente", "Información")
        Catch ex As Exception
            ' Any failure while building or copying, such as a grid with no visible columns making
            ' col Nothing, is reported instead of propagating.
            Dim texto = ex.Message
            Alerta_Msgbox(texto, "Alerta")
        End Try

    End Sub

    Private Sub CmbUniNegVales_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CmbUniNegVales.SelectedIndexChanged
        If Not IsNothing(DgvListaBoletas.Tag) Then
        End If
    End Sub


    Private Sub ButtonItem75_Click(sender As Object, e As EventArgs) Handles ButtonItem75.Click
        ' Show followed by Activate brings an already open default instance to the front instead
        ' of creating another.
        FrmVentasPorVendedor.Show()
        FrmVentasPorVendedor.Activate()
    End Sub
    Private Sub Columnas()
        Dim columnMenu = New ContextMenuStrip
        AddHandler columnMenu.Closing, AddressOf CerrandoMenu
        For Each column As DataGridViewColumn In DgvListaDoc.Columns 'Carga las columnas
            If column.Visible Then
                columnMenu.Items.Add(column.HeaderText)
                ' The menu item takes the column's Name so CheckedChanged can look the column up
                ' again.
                columnMenu.Items(columnMenu.Items.Count - 1).Name = column.Name
            End If
        Next
        ' Every item starts checked because only columns visible at build time were added.
        For Each item As ToolStripMenuItem In columnMenu.Items
            item.Checked = True
            item.CheckOnClick = True
            AddHandler item.CheckedChanged, AddressOf CheckedChanged
        Next

        For Each Column As DataGridViewColumn In DgvListaDoc.Columns
            ' One shared menu is attached to every header, hidden columns included.
            Column.HeaderCell.ContextMenuStrip = columnMenu
        Next
    End Sub
    Private Sub CerrandoMenu(sender As Object, e As ToolStripDropDownClosingEventArgs)
        'handler to force the context menu to stay open after a toolstrip item is clicked
        If e.CloseReason = ToolStripDropDownCloseReason.ItemClicked Then
            ' Cancelling an item-click close keeps the menu open so several columns can be toggled
            ' in one visit.
            e.Cancel = True
        End If
    End Sub

    Private Sub CheckedChanged(sender As Object, e As EventArgs)

        Dim item = CType(sender, ToolStripMenuItem)
        If DgvListaDoc.Columns(item.Name) Is Nothing Then Return
        ' Visibility is flipped rather than copied from item.Checked, so it stays in step only
        ' while both start in sync.
        DgvListaDoc.Columns(item.Name).Visible = Not DgvListaDoc.Columns(item.Name).Visible
    End Sub

    Private Sub ButtonItem64_Click(sender As Object, e As EventArgs) Handles BtnItemPosConfig.Click
        FrmParametrosPuntoVenta.Text = "Parametros Punto de Venta"
        FrmParametrosPuntoVenta.Activate()
        FrmParametrosPuntoVenta.Show()
    End Sub

    Private Sub ButtonItem28_Click_1(sender As Object, e As EventArgs) Handles ButtonItem28.Click
        FrmDuplicaMasivo.Show()
        FrmDuplicaMasivo.Activate()
    End Sub

    Private Sub ButtonItem33_Click_1(sender As Object, e As EventArgs) Handles ButtonItem33.Click
        FrmIngresoContrato.Show()
        FrmIngresoContrato.Activate()
    End Sub

    Private Sub ButtonItem39_Click_1(sender As Object, e As EventArgs) Handles ButtonItem39.Click
        FrmFacturarcontratos.Activate()
        FrmFacturarcontratos.Show()
    End Sub

    Private Sub DataerroDgvListaDoc(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DgvListaDoc.DataError
        ' Header cells (index -1) are left to the grid's default handling.
        If e.RowIndex >= 0 And e.ColumnIndex >= 0 Then
            Dim ex As Exception = e.Exception
            Dim grid As DataGridView = DirectCast(sender, DataGridView)
            grid.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = ex.Message
            ' The message is shown as the cell's error icon text and the grid's own error dialog
            ' is suppressed.
            e.ThrowException = False
        End If
    End Sub

    Private Sub DGVCutList_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles DgvListaDoc.CurrentCellDirtyStateChanged
        ' A checkbox edit in the chek column stays pending until the cell loses focus, so
        ' committing here makes CellValueChanged fire on the click itself.
        If DgvListaDoc.CurrentCell.ColumnIndex = chek.Index Then
            If DgvListaDoc.IsCurrentCellDirty Then
                DgvListaDoc.CommitEdit(DataGridViewDataErrorContexts.Commit)
            End If
        End If
    End Sub

    Private Sub DgvListaDoc_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DgvListaDoc.CellValueChanged
    End Sub
    Private Sub BtnEmitirDte_Click(sender As Object, e As EventArgs) Handles BtnEmitirDte.Click
        Try
            ' Tag works as a state flag: 1 means a run is in progress, so a second click marks it
            ' 2, clears desdeDTE and leaves.
            If BtnEmitirDte.Tag = 1 Then
                BtnEmitirDte.Tag = 2
                desdeDTE = False
                Exit Sub
            End If
            desdeDTE = True
            BtnEmitirDte.Tag = 1
            GeneraDTEMasivo()
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        Finally
            ' Finally also runs on the Exit Sub path, so Tag returns to 0 after either branch.
            BtnEmitirDte.Tag = 0
        End Try
        desdeDTE = False
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, _
   ByVal keyData As Keys) As Boolean

    End Function
    Public Shared Sub SetControlProperties(ByVal ctrl As Control, ByVal _
    propertyList As Hashtable)

        ' Properties are found through TypeDescriptor, and names are matched against the Hashtable
        ' keys with its default case-sensitive comparer.
        Dim props As PropertyDescriptorCollection = TypeDescriptor.GetProperties(ctrl)

        For Each prop As PropertyDescriptor In props

            If propertyList.Contains(prop.Name) Then

                Dim value As Object = propertyList.Item(prop.Name)

                Try

                    ' A value the property rejects, for example one of the wrong type, is skipped
                    ' and the remaining properties are still set.
                    prop.SetValue(ctrl, value)

                Catch ex As Exception

                    Exit Try

                End Try

            End If

        Next prop

    End Sub

#Region "boletas"

#End Region

End Class
