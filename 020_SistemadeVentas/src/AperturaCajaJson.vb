''' <summary>
''' Holds twenty auto-implemented properties with no logic or validation, so each value is only what
''' a caller assigns; unset numeric members stay zero, unset strings stay Nothing, and an unset
''' fechainicio stays at DateTime.MinValue.
''' </summary>
Public Class AperturaCajaJson
    Public Property idContrato As Integer
    Public Property idEmpresa As Integer
    Public Property correlativo As Long
    Public Property endpointKey As String
    Public Property tipo As Integer
    Public Property sucursal As String
    Public Property caja As String
    Public Property cajero As Integer
    Public Property host As String
    Public Property login_id As String
    Public Property fechainicio As DateTime
    Public Property montocaja As Decimal
    Public Property monto As Decimal
    Public Property correlativocierre As Long
    Public Property comentario As String
    Public Property unineg As String
    Public Property tipdoc As Integer
    Public Property numdoc As Integer
    Public Property rutCte As Integer
    Public Property dv As String
End Class
