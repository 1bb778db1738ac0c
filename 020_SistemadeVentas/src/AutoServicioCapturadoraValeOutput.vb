''' <summary>
''' Carries the scanned barcode text, which the voucher validator checks before looking it up in the
''' database.
''' </summary>
Public Class AutoServicioCapturadoraValeOutput
    Public Property CodigoBarra As String

    Public Sub New(codigoBarra As String)
        Me.CodigoBarra = codigoBarra
    End Sub


End Class
