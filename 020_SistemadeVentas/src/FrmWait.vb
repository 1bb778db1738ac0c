' Wait dialog with a transparent background, a circular progress indicator and a caption taken
' from the shared titulo_progress, which callers set before the form loads.
Imports DevComponents.DotNetBar

Public Class FrmWait
    Sub New()
        InitializeComponent()
        ActivarProgresoSinFin.Execute()
        CircularProgress1.IsRunning = True
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.BackColor = Color.Transparent
        CircularProgress1.BackColor = Color.Transparent
        Label1.BackColor = Color.Transparent
    End Sub
    Private Sub ActivarProgresoSinFin_Executed(sender As Object, e As EventArgs) Handles ActivarProgresoSinFin.Executed
        ' Flips Checked and shows "Stop" when the command becomes checked, "Start" when it becomes
        ' unchecked.
        Dim previo As Boolean = Not ActivarProgresoSinFin.Checked
        ActivarProgresoSinFin.Checked = Not ActivarProgresoSinFin.Checked
        If previo Then
            ActivarProgresoSinFin.Text = "Stop"
        Else
            ActivarProgresoSinFin.Text = "Start"
        End If
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Each tick advances the bar by 2 and runs ProgresoDeEjecucion once Maximum is reached.
        CircularProgress1.Value += 2
        If CircularProgress1.Value >= CircularProgress1.Maximum Then
            ProgresoDeEjecucion.Execute()
        End If
    End Sub

    Private Sub CircularProgress1_ValueChanged(sender As Object, e As EventArgs) Handles CircularProgress1.ValueChanged
        ' Every value change flips IsRunning, so spinning alternates with each change.
        CircularProgress1.IsRunning = Not CircularProgress1.IsRunning
    End Sub
    Private Sub FrmWait_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label1.Text = titulo_progress
        ' Resetting the shared title makes the next wait form show the default text unless a
        ' caller sets it again.
        titulo_progress = "Espere un Momento ... "
    End Sub
End Class
