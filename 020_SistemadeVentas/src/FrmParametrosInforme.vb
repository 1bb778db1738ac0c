''' <summary>
''' Asks for the fields of a report that FrmMenuPrincipal.Informe names, one row each: a date
''' picker for a date, a check box for a yes/no, a box for a code or number (0 = all, as the
''' reports read it). It starts from the report's own values and, on Aceptar, writes them back.
''' </summary>
Public Class FrmParametrosInforme
    Inherits Form

    Private ReadOnly report As Stimulsoft.Report.StiReport
    Private ReadOnly campos() As String
    Private ReadOnly controles As New List(Of Control)

    Public Sub New(ByVal report As Stimulsoft.Report.StiReport, ByVal titulo As String, ByVal campos() As String)
        Me.report = report
        Me.campos = campos
        Text = titulo
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False

        Dim y As Integer = 12
        For Each campo In campos
            Dim valor = report(campo)
            Controls.Add(New Label With {.Text = Etiqueta(campo), .Left = 12, .Top = y + 3, .Width = 110})
            Dim control As Control
            If TypeOf valor Is Date Then
                ' A date the report leaves unset (DateTime.MinValue) starts at today.
                Dim fecha = If(CDate(valor) < DateTimePicker.MinimumDateTime, Today, CDate(valor))
                control = New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Value = fecha}
            ElseIf TypeOf valor Is Boolean Then
                control = New CheckBox With {.Checked = CBool(valor)}
            Else
                ' A code the report leaves unset (Nothing) starts at 0, all.
                control = New TextBox With {.Text = If(valor Is Nothing, "0", Convert.ToString(valor))}
            End If
            control.SetBounds(130, y, 150, 20)
            Controls.Add(control)
            controles.Add(control)
            y += 28
        Next

        Dim aceptar As New Button With {.Text = "Aceptar", .Left = 124, .Top = y + 8, .Width = 75}
        Dim cancelar As New Button With {.Text = "Cancelar", .Left = 205, .Top = y + 8, .Width = 75, .DialogResult = DialogResult.Cancel}
        AddHandler aceptar.Click, AddressOf Aceptar_Click
        Controls.Add(aceptar)
        Controls.Add(cancelar)
        AcceptButton = aceptar
        CancelButton = cancelar
        ClientSize = New Size(292, y + 42)
    End Sub

    ''' <summary>A value the report's field cannot take keeps the dialog open.</summary>
    Private Sub Aceptar_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            For i = 0 To campos.Length - 1
                Dim control = controles(i)
                If TypeOf control Is DateTimePicker Then
                    report(campos(i)) = CType(control, DateTimePicker).Value.Date
                ElseIf TypeOf control Is CheckBox Then
                    report(campos(i)) = CType(control, CheckBox).Checked
                Else
                    report(campos(i)) = control.Text.Trim
                End If
            Next
            DialogResult = DialogResult.OK
        Catch ex As Exception
            Alerta_Msgbox(ex.Message, Text)
        End Try
    End Sub

    Private Shared Function Etiqueta(ByVal campo As String) As String
        Select Case campo.ToLower
            Case "fecini" : Return "Desde"
            Case "fecfin" : Return "Hasta"
            Case "sucursales", "codsuc" : Return "Sucursal"
            Case "vendedores" : Return "Vendedor"
            Case "cliente" : Return "Cliente (RUT)"
            Case "unidad", "unineg" : Return "U.Negocio"
            Case "analisis" : Return "Análisis"
            Case "npini" : Return "N° NP desde"
            Case "npfin" : Return "N° NP hasta"
            Case "mostrarrotulo" : Return "Mostrar rótulos"
            Case "canti" : Return "Cantidad"
            Case "correlativo" : Return "N° Cierre"
            Case Else : Return campo
        End Select
    End Function

End Class
