<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVentasporArticulo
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
        Me.LblArticulo = New DevComponents.DotNetBar.LabelX()
        Me.TxtArticulo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblFamilia = New DevComponents.DotNetBar.LabelX()
        Me.TxtFamilia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtSubFamilia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblVendedor = New DevComponents.DotNetBar.LabelX()
        Me.TxtVendedor = New DevComponents.DotNetBar.Controls.TextBoxX()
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
        Me.GrpParametros.Controls.Add(Me.LblArticulo)
        Me.GrpParametros.Controls.Add(Me.TxtArticulo)
        Me.GrpParametros.Controls.Add(Me.LblFamilia)
        Me.GrpParametros.Controls.Add(Me.TxtFamilia)
        Me.GrpParametros.Controls.Add(Me.TxtSubFamilia)
        Me.GrpParametros.Controls.Add(Me.LblVendedor)
        Me.GrpParametros.Controls.Add(Me.TxtVendedor)
        Me.GrpParametros.Location = New System.Drawing.Point(12, 12)
        Me.GrpParametros.Name = "GrpParametros"
        Me.GrpParametros.Size = New System.Drawing.Size(376, 190)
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
        'LblArticulo
        '
        Me.LblArticulo.BackColor = System.Drawing.Color.Transparent
        Me.LblArticulo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblArticulo.Location = New System.Drawing.Point(15, 70)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(110, 23)
        Me.LblArticulo.TabIndex = 4
        Me.LblArticulo.Text = "Artículo (F4)"
        '
        'TxtArticulo
        '
        Me.TxtArticulo.Location = New System.Drawing.Point(130, 72)
        Me.TxtArticulo.Name = "TxtArticulo"
        Me.TxtArticulo.Size = New System.Drawing.Size(120, 20)
        Me.TxtArticulo.TabIndex = 5
        '
        'LblFamilia
        '
        Me.LblFamilia.BackColor = System.Drawing.Color.Transparent
        Me.LblFamilia.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblFamilia.Location = New System.Drawing.Point(15, 100)
        Me.LblFamilia.Name = "LblFamilia"
        Me.LblFamilia.Size = New System.Drawing.Size(110, 23)
        Me.LblFamilia.TabIndex = 6
        Me.LblFamilia.Text = "Familia / Sub (F4)"
        '
        'TxtFamilia
        '
        Me.TxtFamilia.Location = New System.Drawing.Point(130, 102)
        Me.TxtFamilia.Name = "TxtFamilia"
        Me.TxtFamilia.Size = New System.Drawing.Size(60, 20)
        Me.TxtFamilia.TabIndex = 7
        '
        'TxtSubFamilia
        '
        Me.TxtSubFamilia.Location = New System.Drawing.Point(195, 102)
        Me.TxtSubFamilia.Name = "TxtSubFamilia"
        Me.TxtSubFamilia.Size = New System.Drawing.Size(60, 20)
        Me.TxtSubFamilia.TabIndex = 8
        '
        'LblVendedor
        '
        Me.LblVendedor.BackColor = System.Drawing.Color.Transparent
        Me.LblVendedor.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblVendedor.Location = New System.Drawing.Point(15, 130)
        Me.LblVendedor.Name = "LblVendedor"
        Me.LblVendedor.Size = New System.Drawing.Size(110, 23)
        Me.LblVendedor.TabIndex = 9
        Me.LblVendedor.Text = "Vendedor (F4)"
        '
        'TxtVendedor
        '
        Me.TxtVendedor.Location = New System.Drawing.Point(130, 132)
        Me.TxtVendedor.Name = "TxtVendedor"
        Me.TxtVendedor.Size = New System.Drawing.Size(60, 20)
        Me.TxtVendedor.TabIndex = 10
        '
        'BtnImprimir
        '
        Me.BtnImprimir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnImprimir.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.BtnImprimir.Location = New System.Drawing.Point(292, 208)
        Me.BtnImprimir.Name = "BtnImprimir"
        Me.BtnImprimir.Size = New System.Drawing.Size(96, 30)
        Me.BtnImprimir.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnImprimir.TabIndex = 1
        Me.BtnImprimir.Text = "Imprimir"
        '
        'FrmVentasporArticulo
        '
        Me.AcceptButton = Me.BtnImprimir
        Me.ClientSize = New System.Drawing.Size(400, 276)
        Me.Controls.Add(Me.BtnImprimir)
        Me.Controls.Add(Me.GrpParametros)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmVentasporArticulo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ventas por Artículo"
        Me.GrpParametros.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GrpParametros As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LblDesde As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblHasta As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblArticulo As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtArticulo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblFamilia As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtFamilia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TxtSubFamilia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblVendedor As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtVendedor As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnImprimir As DevComponents.DotNetBar.ButtonX
End Class
