''' <summary>
''' The progress of FrmClientes.GridAExcel: one step per cell of the grid sent to Excel.
''' </summary>
Public Class FrmWait2
End Class
