' Carries cash-box movement header data for serialization. DataContract plus DataMember makes
' DataContractSerializer include each marked property, and Serializable allows formatter-based
' serialization of the same class. The class has no logic, so values pass through exactly as
' assigned.
Imports System.Runtime.Serialization
<Serializable()>
<DataContract()>
Public Class MovCajaEncModel

    <DataMember>
    Public Property idContrato As Integer
    <DataMember>
    Public Property idEmpresa As Integer
    <DataMember>
    Public Property correlativo As Long
    <DataMember>
    Public Property tipo As Integer
    <DataMember>
    Public Property tipomovimiento As Integer

    ''' <summary>
    ''' caja, sucursal, cajero and the later members typed Object accept any runtime type. Consumers
    ''' must cast them after deserialization, and non-primitive values need known types declared for
    ''' the serializer.
    ''' </summary>
    <DataMember>
    Public Property caja As Object

    <DataMember>
    Public Property sucursal As Object

    <DataMember>
    Public Property cajero As Object

    <DataMember>
    Public Property fechainicio As DateTime

    <DataMember>
    Public Property montocaja As Decimal

    <DataMember>
    Public Property monto As Decimal

    ''' <summary>
    ''' Unlike fechainicio, this date is a String, so it travels as text in whatever format the
    ''' caller stored.
    ''' </summary>
    <DataMember>
    Public Property fechacierre As String

    <DataMember>
    Public Property correlativocierre As Long

    <DataMember>
    Public Property comentario As String

    <DataMember>
    Public Property estado As Integer

    <DataMember>
    Public Property login_id As Object

    <DataMember>
    Public Property unineg As Object

    <DataMember>
    Public Property tipdoc As Object

    <DataMember>
    Public Property numdoc As Object

    <DataMember>
    Public Property rutCte As Object

    <DataMember>
    Public Property dv As Object

End Class
