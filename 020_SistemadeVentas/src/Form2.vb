''' <summary>
''' On each click of Button1, selects the next visible, non-empty cell of the externally assigned
''' grid dgv. The list of such cells is collected once, on the first click, and i advances one per
''' click until the list is exhausted.
''' </summary>
Public Class Form2

    Public dgv As DataGridView
    Private list As List(Of DataGridViewCell) = New List(Of DataGridViewCell)
    Private inicio As Integer
    Private i As Integer
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click


        dgv.MultiSelect = False
        dgv.SelectionMode = DataGridViewSelectionMode.CellSelect

        ' The scan runs only while the list is empty, so later clicks reuse the same cells. If the
        ' first scan finds none, it runs again on the next click.
        If list.Count = 0 Then
            For Each row As DataGridViewRow In dgv.Rows
                For Each c As DataGridViewCell In row.Cells
                    If c.Visible Then
                        If c.Value IsNot Nothing AndAlso c.Value.ToString.Length > 0 Then

                            list.Add(c)
                        End If
                    End If
                Next
            Next
        End If



        If i < list.Count AndAlso list(i).Visible Then
            dgv.CurrentCell = list(i)
            i += 1
        End If

    End Sub
End Class
