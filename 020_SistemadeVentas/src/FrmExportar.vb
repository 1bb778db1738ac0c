' Writes the visible columns of a DataGridView to a semicolon-separated text file the user picks,
' with a row progress bar and a cancel button. The caller sets dgv and archivo before the form
' loads. Load asks for the file name and then runs ToCsV, which writes a header line and then one
' line per grid row. Clicking ButtonX1 sets its Tag to 1, and both write loops check that flag.
' Afterwards the user is offered to open the file or told the export was cancelled, and the form
' closes.
Imports System.IO
Imports System.Data
Public Class FrmExportar
    Public dgv As DataGridView
    Public archivo As String
    Dim cancelado As Boolean
    Private Sub FrmExportar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SaveFileDialog1.FileName = archivo
        SaveFileDialog1.DefaultExt = "csv"
        SaveFileDialog1.Filter = "Csv files (*.csv)|*.csv|Text files (*.txt)|*.txt"
        Dim nombrecomp As String = ""
        If nombrecomp = "" Then
            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                nombrecomp = SaveFileDialog1.FileName
            End If
        End If
        ' If the save dialog is dismissed, nothing is exported and the form closes.
        If nombrecomp = "" Then
            Me.Close()
            Exit Sub
        End If

        ' Showing the form and calling DoEvents lets the form and progress bar paint, because the
        ' whole export runs inside Load.
        Me.Show()
        Me.Activate()
        ProgressBar1.ProgressType = DevComponents.DotNetBar.eProgressItemType.Standard
        Application.DoEvents()
        ProgressBar1.TextVisible = True
        ToCsV(dgv, nombrecomp)
    End Sub
    Private Sub FrmWait3_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Label1.Text = "Generando Reporte, Espere un Momento..."
    End Sub

    Private Sub ToCsV(ByVal dGV As DataGridView, ByVal filename As String)
        cancelado = False
        Dim stOutput As StreamWriter
        Try
            ' The path written to is the dialog's FileName, whatever value was passed in.
            filename = SaveFileDialog1.FileName
            Dim arrColumnHeaders As New List(Of DataGridViewColumn)

            For Each oColumn As DataGridViewColumn In dGV.Columns
                If oColumn.Visible Then
                    arrColumnHeaders.Add(oColumn)
                End If
            Next

            ' Columns are written in on-screen DisplayIndex order, not collection order, and
            ' hidden columns are left out.
            arrColumnHeaders = arrColumnHeaders.OrderBy(Function(c) c.DisplayIndex).ToList
            stOutput = File.CreateText(filename)
            stOutput.AutoFlush = True

            Dim separador As String = ";"
            Dim colCount As Integer = dGV.Columns.Count - 1
            Dim textoLinea As String = ""
            Dim z As Integer

            For Each oColumn As DataGridViewColumn In arrColumnHeaders
                If ButtonX1.Tag = 1 Then
                    cancelado = True
                    Exit For
                End If
                z = z + 1
                If oColumn.Visible Then
                    ' z counts columns from 1, so a separator follows every column but the last;
                    ' three columns A, B, C give "A;B;C".
                    If z < arrColumnHeaders.Count Then
                        textoLinea = textoLinea & oColumn.HeaderText & separador
                    Else
                        textoLinea = textoLinea & oColumn.HeaderText
                    End If
                End If
            Next

            stOutput.WriteLine(textoLinea)
            ProgressBar1.Maximum = dGV.Rows.Count
            For j As Integer = 0 To dGV.Rows.Count - 1
                ' Application.DoEvents below lets a click on ButtonX1 run between rows, so a
                ' cancel stops the export before the next row and keeps the rows already written.
                If ButtonX1.Tag = 1 Then
                    cancelado = True
                    Exit For
                End If
                ProgressBar1.Value = j + 1
                ProgressBar1.Text = ProgressBar1.Value.ToString & " de " & ProgressBar1.Maximum
                Application.DoEvents()
                textoLinea = ""
                ' z restarts at 1 for each row so the last-column test lines up with the header.
                z = 1
                For Each oColumn As DataGridViewColumn In arrColumnHeaders
                    If oColumn.Visible Then
                        ' Empty cells are written as "", and the grid keeps its own value.
                        Dim colValue As String = ""
                        If Not IsDBNull(dGV.Rows(j).Cells(oColumn.Index).Value) AndAlso Not IsNothing(dGV.Rows(j).Cells(oColumn.Index).Value) Then colValue = dGV.Rows(j).Cells(oColumn.Index).Value
                        ' Semicolons inside a value become "&" so they do not split the field;
                        ' "a;b" is written as "a&b".
                        colValue = colValue.ToString.Replace(";", "&")
                        If z < arrColumnHeaders.Count Then
                            textoLinea = textoLinea & colValue & separador
                        Else
                            textoLinea = textoLinea & colValue
                        End If
                    End If
                    z = z + 1
                Next
                stOutput.WriteLine(textoLinea)

            Next
            stOutput.Close()
            Me.Hide()
            If Not cancelado Then
                Dim pregunta As Integer = PreguntaSimple_Msgbox("Archivo Creado Correctamente ,¿ Desea Abrir ?" & vbCrLf & filename, "Confirmación", MessageBoxIcon.Warning)
                If pregunta = DialogResult.Yes Then
                    Try
                        Dim Proceso As Process = Process.Start(filename)
                    Catch ex As Exception
                        Alerta_Msgbox(ex.StackTrace, "Alerta")
                    End Try
                End If
            End If

            If cancelado Then
                Me.Hide()
                Alerta_Msgbox("Proceso Cancelado", "Alerta")
            End If

        Catch ex As Exception
            Alerta_Msgbox(ex.Message, "Alerta")
        Finally
            ' Errors from closing the writer a second time, or from a writer that was never
            ' created, are swallowed so the form still closes.
            Try
                stOutput.Close()
                stOutput.Flush()
            Catch ex As Exception

            End Try
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Setting Tag to 1 is the cancel flag that both loops in ToCsV read.
    ''' </summary>
    Private Sub ButtonX1_Click(sender As Object, e As EventArgs) Handles ButtonX1.Click
        ButtonX1.Tag = 1
    End Sub
End Class
