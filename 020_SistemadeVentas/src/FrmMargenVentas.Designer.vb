<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMargenVentas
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
        Me.LblCalculo = New DevComponents.DotNetBar.LabelX()
        Me.CmbCalculo = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LblTipo = New DevComponents.DotNetBar.LabelX()
        Me.CmbTipo = New DevComponents.DotNetBar.Controls.ComboBoxEx()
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
        Me.GrpParametros.Controls.Add(Me.LblCalculo)
        Me.GrpParametros.Controls.Add(Me.CmbCalculo)
        Me.GrpParametros.Controls.Add(Me.LblTipo)
        Me.GrpParametros.Controls.Add(Me.CmbTipo)
        Me.GrpParametros.Location = New System.Drawing.Point(12, 12)
        Me.GrpParametros.Name = "GrpParametros"
        Me.GrpParametros.Size = New System.Drawing.Size(336, 140)
        Me.GrpParametros.TabIndex = 0
        Me.GrpParametros.Text = "Parametros del Informe"
        '
        'LblDesde
        '
        Me.LblDesde.BackColor = System.Drawing.Color.Transparent
        Me.LblDesde.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblDesde.Location = New System.Drawing.Point(15, 10)
        Me.LblDesde.Name = "LblDesde"
        Me.LblDesde.Size = New System.Drawing.Size(100, 23)
        Me.LblDesde.TabIndex = 0
        Me.LblDesde.Text = "Desde"
        '
        'DtpDesde
        '
        Me.DtpDesde.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpDesde.Location = New System.Drawing.Point(130, 12)
        Me.DtpDesde.Name = "DtpDesde"
        Me.DtpDesde.Size = New System.Drawing.Size(110, 20)
        Me.DtpDesde.TabIndex = 1
        '
        'LblHasta
        '
        Me.LblHasta.BackColor = System.Drawing.Color.Transparent
        Me.LblHasta.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblHasta.Location = New System.Drawing.Point(15, 40)
        Me.LblHasta.Name = "LblHasta"
        Me.LblHasta.Size = New System.Drawing.Size(100, 23)
        Me.LblHasta.TabIndex = 2
        Me.LblHasta.Text = "Hasta"
        '
        'DtpHasta
        '
        Me.DtpHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpHasta.Location = New System.Drawing.Point(130, 42)
        Me.DtpHasta.Name = "DtpHasta"
        Me.DtpHasta.Size = New System.Drawing.Size(110, 20)
        Me.DtpHasta.TabIndex = 3
        '
        'LblCalculo
        '
        Me.LblCalculo.BackColor = System.Drawing.Color.Transparent
        Me.LblCalculo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblCalculo.Location = New System.Drawing.Point(15, 70)
        Me.LblCalculo.Name = "LblCalculo"
        Me.LblCalculo.Size = New System.Drawing.Size(110, 23)
        Me.LblCalculo.TabIndex = 4
        Me.LblCalculo.Text = "Margen sobre"
        '
        'CmbCalculo
        '
        Me.CmbCalculo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCalculo.Location = New System.Drawing.Point(130, 72)
        Me.CmbCalculo.Name = "CmbCalculo"
        Me.CmbCalculo.Size = New System.Drawing.Size(150, 21)
        Me.CmbCalculo.TabIndex = 5
        '
        'LblTipo
        '
        Me.LblTipo.BackColor = System.Drawing.Color.Transparent
        Me.LblTipo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblTipo.Location = New System.Drawing.Point(15, 100)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(110, 23)
        Me.LblTipo.TabIndex = 6
        Me.LblTipo.Text = "Margen por"
        '
        'CmbTipo
        '
        Me.CmbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipo.Location = New System.Drawing.Point(130, 102)
        Me.CmbTipo.Name = "CmbTipo"
        Me.CmbTipo.Size = New System.Drawing.Size(150, 21)
        Me.CmbTipo.TabIndex = 7
        '
        'BtnImprimir
        '
        Me.BtnImprimir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnImprimir.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.BtnImprimir.Location = New System.Drawing.Point(252, 158)
        Me.BtnImprimir.Name = "BtnImprimir"
        Me.BtnImprimir.Size = New System.Drawing.Size(96, 30)
        Me.BtnImprimir.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnImprimir.TabIndex = 1
        Me.BtnImprimir.Text = "Imprimir"
        '
        'FrmMargenVentas
        '
        Me.AcceptButton = Me.BtnImprimir
        Me.ClientSize = New System.Drawing.Size(360, 226)
        Me.Controls.Add(Me.BtnImprimir)
        Me.Controls.Add(Me.GrpParametros)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmMargenVentas"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Margen de Ventas"
        Me.GrpParametros.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GrpParametros As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LblDesde As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblHasta As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblCalculo As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbCalculo As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LblTipo As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbTipo As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents BtnImprimir As DevComponents.DotNetBar.ButtonX
End Class
