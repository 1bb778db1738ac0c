<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmListadoControl
    Inherits DevComponents.DotNetBar.Office2007Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GrpParametros = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LblDesde = New DevComponents.DotNetBar.LabelX()
        Me.DtpDesde = New System.Windows.Forms.DateTimePicker()
        Me.LblHasta = New DevComponents.DotNetBar.LabelX()
        Me.DtpHasta = New System.Windows.Forms.DateTimePicker()
        Me.LblRut = New DevComponents.DotNetBar.LabelX()
        Me.TxtRutIni = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblRutHasta = New DevComponents.DotNetBar.LabelX()
        Me.TxtRutFin = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.CrvListado = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.BtnImprimir = New DevComponents.DotNetBar.ButtonX()
        Me.GrpParametros.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrpParametros
        '
        Me.GrpParametros.CanvasColor = System.Drawing.SystemColors.Control
        Me.GrpParametros.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.GrpParametros.Controls.Add(Me.LblDesde)
        Me.GrpParametros.Controls.Add(Me.DtpDesde)
        Me.GrpParametros.Controls.Add(Me.LblHasta)
        Me.GrpParametros.Controls.Add(Me.DtpHasta)
        Me.GrpParametros.Controls.Add(Me.LblRut)
        Me.GrpParametros.Controls.Add(Me.TxtRutIni)
        Me.GrpParametros.Controls.Add(Me.LblRutHasta)
        Me.GrpParametros.Controls.Add(Me.TxtRutFin)
        Me.GrpParametros.Controls.Add(Me.CrvListado)
        Me.GrpParametros.Location = New System.Drawing.Point(12, 12)
        Me.GrpParametros.Name = "GrpParametros"
        Me.GrpParametros.Size = New System.Drawing.Size(736, 330)
        Me.GrpParametros.TabIndex = 0
        Me.GrpParametros.Text = "Parametros del Informe"
        '
        'LblDesde
        '
        Me.LblDesde.BackColor = System.Drawing.Color.Transparent
        Me.LblDesde.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblDesde.Location = New System.Drawing.Point(15, 10)
        Me.LblDesde.Name = "LblDesde"
        Me.LblDesde.Size = New System.Drawing.Size(60, 23)
        Me.LblDesde.TabIndex = 0
        Me.LblDesde.Text = "Desde"
        '
        'DtpDesde
        '
        Me.DtpDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDesde.Location = New System.Drawing.Point(80, 12)
        Me.DtpDesde.Name = "DtpDesde"
        Me.DtpDesde.Size = New System.Drawing.Size(100, 20)
        Me.DtpDesde.TabIndex = 1
        '
        'LblHasta
        '
        Me.LblHasta.BackColor = System.Drawing.Color.Transparent
        Me.LblHasta.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblHasta.Location = New System.Drawing.Point(195, 10)
        Me.LblHasta.Name = "LblHasta"
        Me.LblHasta.Size = New System.Drawing.Size(50, 23)
        Me.LblHasta.TabIndex = 2
        Me.LblHasta.Text = "Hasta"
        '
        'DtpHasta
        '
        Me.DtpHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpHasta.Location = New System.Drawing.Point(250, 12)
        Me.DtpHasta.Name = "DtpHasta"
        Me.DtpHasta.Size = New System.Drawing.Size(100, 20)
        Me.DtpHasta.TabIndex = 3
        '
        'LblRut
        '
        Me.LblRut.BackColor = System.Drawing.Color.Transparent
        Me.LblRut.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblRut.Location = New System.Drawing.Point(15, 40)
        Me.LblRut.Name = "LblRut"
        Me.LblRut.Size = New System.Drawing.Size(100, 23)
        Me.LblRut.TabIndex = 4
        Me.LblRut.Text = "RUT cliente desde"
        '
        'TxtRutIni
        '
        Me.TxtRutIni.Location = New System.Drawing.Point(120, 42)
        Me.TxtRutIni.Name = "TxtRutIni"
        Me.TxtRutIni.Size = New System.Drawing.Size(90, 20)
        Me.TxtRutIni.TabIndex = 5
        Me.TxtRutIni.Text = "0"
        '
        'LblRutHasta
        '
        Me.LblRutHasta.BackColor = System.Drawing.Color.Transparent
        Me.LblRutHasta.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblRutHasta.Location = New System.Drawing.Point(215, 40)
        Me.LblRutHasta.Name = "LblRutHasta"
        Me.LblRutHasta.Size = New System.Drawing.Size(40, 23)
        Me.LblRutHasta.TabIndex = 6
        Me.LblRutHasta.Text = "hasta"
        '
        'TxtRutFin
        '
        Me.TxtRutFin.Location = New System.Drawing.Point(260, 42)
        Me.TxtRutFin.Name = "TxtRutFin"
        Me.TxtRutFin.Size = New System.Drawing.Size(90, 20)
        Me.TxtRutFin.TabIndex = 7
        Me.TxtRutFin.Text = "999999999"
        '
        'CrvListado
        '
        Me.CrvListado.Location = New System.Drawing.Point(15, 72)
        Me.CrvListado.Name = "CrvListado"
        Me.CrvListado.Size = New System.Drawing.Size(705, 230)
        Me.CrvListado.TabIndex = 8
        '
        'BtnImprimir
        '
        Me.BtnImprimir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnImprimir.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.BtnImprimir.Location = New System.Drawing.Point(652, 348)
        Me.BtnImprimir.Name = "BtnImprimir"
        Me.BtnImprimir.Size = New System.Drawing.Size(96, 30)
        Me.BtnImprimir.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnImprimir.TabIndex = 1
        Me.BtnImprimir.Text = "Imprimir"
        '
        'FrmListadoControl
        '
        Me.AcceptButton = Me.BtnImprimir
        Me.ClientSize = New System.Drawing.Size(760, 416)
        Me.Controls.Add(Me.BtnImprimir)
        Me.Controls.Add(Me.GrpParametros)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmListadoControl"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Listado de Control"
        Me.GrpParametros.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GrpParametros As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LblDesde As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblHasta As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblRut As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtRutIni As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblRutHasta As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtRutFin As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents CrvListado As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents BtnImprimir As DevComponents.DotNetBar.ButtonX
End Class
