Imports System.Data.SqlClient
Imports ClosedXML.Excel
Imports Microsoft.Office.Interop

Public Class ExcelGenerator
    Public Shared Function CreateExcelFromStoredProcedure(connectionString As String, storedProcedureName As String, Parametros As List(Of SqlParameter), nombreArchivo As String) As Boolean

        ' Created outside the Try so the Finally block can release it.
        Dim excelApp As New Excel.Application()

        Try
            ' Crear una nueva instancia de Excel
            Dim libro As Excel.Workbook = excelApp.Workbooks.Add()
            ' Excel collections are 1-based.
            Dim hoja As Excel.Worksheet = libro.Sheets(1)

            ' Conectar a la base de datos y ejecutar el procedimiento almacenado
            Using conexion As New SqlConnection(connectionString)
                conexion.Open()

                Dim cmd As New SqlCommand(storedProcedureName, conexion)
                cmd.CommandType = CommandType.StoredProcedure

                ' A SqlParameter can belong to only one command's collection, so the same list
                ' cannot be added to another command.
                For Each Parametro In Parametros
                    cmd.Parameters.Add(Parametro)
                Next

                Dim reader As SqlDataReader = cmd.ExecuteReader()

                ' Obtener los nombres de las columnas y escribirlos en la hoja de Excel
                Dim numColumnas As Integer = reader.FieldCount
                For i As Integer = 0 To numColumnas - 1
                    ' Row 1 holds the headers. Reader column i goes to sheet column i + 1.
                    hoja.Cells(1, i + 1).Value = reader.GetName(i)
                Next

                ' Escribir los datos de las filas en la hoja de Excel
                Dim rowIndex As Integer = 2
                While reader.Read()
                    For i As Integer = 0 To numColumnas - 1
                        ' Data starts at row 2, one cell assignment per value.
                        hoja.Cells(rowIndex, i + 1).Value = reader.GetValue(i)
                    Next
                    rowIndex += 1
                End While

                ' Cerrar el SqlDataReader
                reader.Close()
            End Using

            ' The dialog appears only after the query finishes and the connection is closed.
            Dim saveFileDialog1 As New SaveFileDialog()
            saveFileDialog1.Filter = "Archivos de Excel (*.xlsx)|*.xlsx"
            saveFileDialog1.FileName = nombreArchivo

            If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                libro.SaveAs(saveFileDialog1.FileName)
            End If

            ' Returns True even when the user cancels the save dialog.
            Return True

        Catch ex As Exception
            ' Manejar errores y mostrar mensaje
            MessageBox.Show("Error al crear el archivo Excel: " & ex.Message)
            ' Errors are shown to the user and reported as False.
            Return False
        Finally
            ' Liberar la referencia al objeto de Excel
            If excelApp IsNot Nothing Then
                excelApp.DisplayAlerts = False
                excelApp.Quit()
                ' Releases the COM reference to Excel whether or not the export succeeded.
                System.Runtime.InteropServices.Marshal.ReleaseComObject(excelApp)
            End If
        End Try

    End Function
End Class
