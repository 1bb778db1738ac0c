''' <summary>
''' Shows the entry, exit and summary forms stacked inside three panels of one window. On load each
''' child is made non-top-level so a panel can hold it, then docked to the top. The entry form
''' shrinks to 380×240 with two controls moved up 45 pixels, and the summary is fixed at 380×260.
''' The window becomes the exit form's width plus 25, and the three heights plus 70, placed at the
''' screen's top right.
''' </summary>
Public Class FrmTresUno
    Private frmEntrada As New FrmEstacionamientoEntrada()
    Private frmSalida As New FrmEstacionamientoSalida()
    Private frmSumario As New FrmEstacionamientoGrillaSimple()

    Private Sub FrmTresUno_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        frmEntrada.TopLevel = False
        frmEntrada.Size = New Size(380, 240)
        frmEntrada.Label2.Location = New Point(frmEntrada.Label2.Location.X, frmEntrada.Label2.Location.Y - 45)
        frmEntrada.txtPatente.Location = New Point(frmEntrada.txtPatente.Location.X, frmEntrada.txtPatente.Location.Y - 45)
        paEntrada.Controls.Add(frmEntrada)
        frmSumario.MinimumSize = New Size(380, 260)
        frmSumario.Size = New Size(380, 260)

        Me.Size = New Size(frmSalida.Size.Width + 25, frmEntrada.Height + frmSalida.Height + frmSumario.Height + 70)

        frmSalida.TopLevel = False
        paSalida.Controls.Add(frmSalida)
        frmSumario.TopLevel = False
        paSumario.Controls.Add(frmSumario)
        frmEntrada.Visible = True
        frmEntrada.Dock = DockStyle.Top
        frmSalida.Visible = True
        frmSalida.Dock = DockStyle.Top
        frmSumario.Visible = True
        frmSumario.Dock = DockStyle.Top

        Me.Location = New Point(Screen.PrimaryScreen.WorkingArea.Width - Me.Width, 10)
    End Sub
End Class
