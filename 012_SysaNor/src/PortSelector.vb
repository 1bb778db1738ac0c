' Shows the serial port names reported by PuertosCOM in a checked list and asks PuertosCOM to
' connect to the one the user checks. Load fills the list, and the refresh button fills it again.
' ItemCheck keeps at most one entry checked and switches which button is enabled.
Imports MivaVio

Public Class PortSelector
    Dim gestorPuertos As New PuertosCOM
    Dim puertoSerie As IO.Ports.SerialPort
    Private Sub PortSelector_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Initialize the serialPort
        puertoSerie = gestorPuertos.serialPort

        'updating the CheckList Port
        ActualizarPuertos()
    End Sub

    Private Sub ActualizarPuertos()

        'Limpiar los puertos que se muestran
        clbPorts.Items.Clear()
        'Actualizacion de los puertos en el serialPort
        Dim ports = gestorPuertos.portsUpdate
        'Mostrar el nuebo cjt de puertos
        For Each portName As String In ports
            clbPorts.Items.Add(portName)
        Next

    End Sub

    Private Sub clbPorts_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles clbPorts.ItemCheck
        For index As Integer = 0 To clbPorts.Items.Count - 1
            If Not index = e.Index Then
                clbPorts.SetItemChecked(index, False)
            End If
        Next

        ' ItemCheck fires before the new state is applied, so this reads the old state. Checked
        ' means the user is unchecking, so connect is disabled and refresh is enabled; otherwise
        ' the reverse.
        If clbPorts.GetItemCheckState(e.Index) = CheckState.Checked Then
            btnConnect.Enabled = False
            btnPortsUpdate.Enabled = True
        Else
            btnConnect.Enabled = True
            btnPortsUpdate.Enabled = False
        End If
    End Sub

    Private Sub btnPortsUpdate_Click(sender As Object, e As EventArgs) Handles btnPortsUpdate.Click
        ActualizarPuertos()

    End Sub

    Private Sub btnConnect_Click(sender As Object, e As EventArgs) Handles btnConnect.Click

        If clbPorts.CheckedItems.Count = 0 Then
            MsgBox("Selecciona un Puerto COM")
            Return
        End If
        ' Item1 of the returned pair decides success, and Item2 is the message shown either way.
        Dim ConnectionStatus = gestorPuertos.ConecctionPort(clbPorts.CheckedItems(0).ToString)

        If Not ConnectionStatus.Item1 Then
            MsgBox(ConnectionStatus.Item2)
            Return
        End If
        MsgBox(ConnectionStatus.Item2)


    End Sub
End Class
