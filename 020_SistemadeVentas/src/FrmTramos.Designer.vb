<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTramos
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
        Me.LblVendedor = New DevComponents.DotNetBar.LabelX()
        Me.TxtVendedor = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblTramos = New DevComponents.DotNetBar.LabelX()
        Me.DgvTramos = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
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
        Me.GrpParametros.Controls.Add(Me.LblVendedor)
        Me.GrpParametros.Controls.Add(Me.TxtVendedor)
        Me.GrpParametros.Controls.Add(Me.LblTramos)
        Me.GrpParametros.Controls.Add(Me.DgvTramos)
        Me.GrpParametros.Controls.Add(Me.BtnGrabar)
        Me.GrpParametros.Location = New System.Drawing.Point(12, 12)
        Me.GrpParametros.Name = "GrpParametros"
        Me.GrpParametros.Size = New System.Drawing.Size(496, 290)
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
        Me.LblHasta.Location = New System.Drawing.Point(260, 10)
        Me.LblHasta.Name = "LblHasta"
        Me.LblHasta.Size = New System.Drawing.Size(60, 23)
        Me.LblHasta.TabIndex = 2
        Me.LblHasta.Text = "Hasta"
        '
        'DtpHasta
        '
        Me.DtpHasta.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DtpHasta.Location = New System.Drawing.Point(330, 12)
        Me.DtpHasta.Name = "DtpHasta"
        Me.DtpHasta.Size = New System.Drawing.Size(110, 20)
        Me.DtpHasta.TabIndex = 3
        '
        'LblVendedor
        '
        Me.LblVendedor.BackColor = System.Drawing.Color.Transparent
        Me.LblVendedor.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblVendedor.Location = New System.Drawing.Point(15, 40)
        Me.LblVendedor.Name = "LblVendedor"
        Me.LblVendedor.Size = New System.Drawing.Size(110, 23)
        Me.LblVendedor.TabIndex = 4
        Me.LblVendedor.Text = "Vendedor (F4)"
        '
        'TxtVendedor
        '
        Me.TxtVendedor.Location = New System.Drawing.Point(130, 42)
        Me.TxtVendedor.Name = "TxtVendedor"
        Me.TxtVendedor.Size = New System.Drawing.Size(60, 20)
        Me.TxtVendedor.TabIndex = 5
        '
        'LblTramos
        '
        Me.LblTramos.BackColor = System.Drawing.Color.Transparent
        Me.LblTramos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblTramos.Location = New System.Drawing.Point(15, 70)
        Me.LblTramos.Name = "LblTramos"
        Me.LblTramos.Size = New System.Drawing.Size(300, 23)
        Me.LblTramos.TabIndex = 6
        Me.LblTramos.Text = "Tramos de comisión por monto del pedido"
        '
        'DgvTramos
        '
        Me.DgvTramos.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvTramos.Location = New System.Drawing.Point(15, 95)
        Me.DgvTramos.Name = "DgvTramos"
        Me.DgvTramos.Size = New System.Drawing.Size(465, 130)
        Me.DgvTramos.TabIndex = 7
        '
        'BtnGrabar
        '
        Me.BtnGrabar.Location = New System.Drawing.Point(380, 232)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(100, 28)
        Me.BtnGrabar.TabIndex = 8
        Me.BtnGrabar.Text = "Grabar tramos"
        '
        'BtnImprimir
        '
        Me.BtnImprimir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnImprimir.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.BtnImprimir.Location = New System.Drawing.Point(412, 308)
        Me.BtnImprimir.Name = "BtnImprimir"
        Me.BtnImprimir.Size = New System.Drawing.Size(96, 30)
        Me.BtnImprimir.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnImprimir.TabIndex = 1
        Me.BtnImprimir.Text = "Imprimir"
        '
        'FrmTramos
        '
        Me.AcceptButton = Me.BtnImprimir
        Me.ClientSize = New System.Drawing.Size(520, 376)
        Me.Controls.Add(Me.BtnImprimir)
        Me.Controls.Add(Me.GrpParametros)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTramos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ventas por Tramos"
        Me.GrpParametros.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GrpParametros As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LblDesde As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblHasta As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblVendedor As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtVendedor As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblTramos As DevComponents.DotNetBar.LabelX
    Friend WithEvents DgvTramos As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnImprimir As DevComponents.DotNetBar.ButtonX
End Class
