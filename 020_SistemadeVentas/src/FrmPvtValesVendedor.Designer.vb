<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPvtValesVendedor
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
        Me.LblEstado = New DevComponents.DotNetBar.LabelX()
        Me.CmbEstado = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.DgvVales = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.BtnExcel = New DevComponents.DotNetBar.ButtonX()
        Me.BtnBuscar = New DevComponents.DotNetBar.ButtonX()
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
        Me.GrpParametros.Controls.Add(Me.LblEstado)
        Me.GrpParametros.Controls.Add(Me.CmbEstado)
        Me.GrpParametros.Controls.Add(Me.DgvVales)
        Me.GrpParametros.Controls.Add(Me.BtnExcel)
        Me.GrpParametros.Location = New System.Drawing.Point(12, 12)
        Me.GrpParametros.Name = "GrpParametros"
        Me.GrpParametros.Size = New System.Drawing.Size(616, 330)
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
        'LblVendedor
        '
        Me.LblVendedor.BackColor = System.Drawing.Color.Transparent
        Me.LblVendedor.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblVendedor.Location = New System.Drawing.Point(15, 40)
        Me.LblVendedor.Name = "LblVendedor"
        Me.LblVendedor.Size = New System.Drawing.Size(100, 23)
        Me.LblVendedor.TabIndex = 4
        Me.LblVendedor.Text = "Vendedor (F4)"
        '
        'TxtVendedor
        '
        Me.TxtVendedor.Location = New System.Drawing.Point(120, 42)
        Me.TxtVendedor.Name = "TxtVendedor"
        Me.TxtVendedor.Size = New System.Drawing.Size(60, 20)
        Me.TxtVendedor.TabIndex = 5
        '
        'LblEstado
        '
        Me.LblEstado.BackColor = System.Drawing.Color.Transparent
        Me.LblEstado.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblEstado.Location = New System.Drawing.Point(195, 40)
        Me.LblEstado.Name = "LblEstado"
        Me.LblEstado.Size = New System.Drawing.Size(50, 23)
        Me.LblEstado.TabIndex = 6
        Me.LblEstado.Text = "Estado"
        '
        'CmbEstado
        '
        Me.CmbEstado.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbEstado.Location = New System.Drawing.Point(250, 42)
        Me.CmbEstado.Name = "CmbEstado"
        Me.CmbEstado.Size = New System.Drawing.Size(120, 21)
        Me.CmbEstado.TabIndex = 7
        '
        'DgvVales
        '
        Me.DgvVales.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvVales.Location = New System.Drawing.Point(15, 72)
        Me.DgvVales.Name = "DgvVales"
        Me.DgvVales.Size = New System.Drawing.Size(585, 200)
        Me.DgvVales.TabIndex = 8
        Me.DgvVales.ReadOnly = True
        Me.DgvVales.AllowUserToAddRows = False
        '
        'BtnExcel
        '
        Me.BtnExcel.Location = New System.Drawing.Point(500, 280)
        Me.BtnExcel.Name = "BtnExcel"
        Me.BtnExcel.Size = New System.Drawing.Size(100, 28)
        Me.BtnExcel.TabIndex = 9
        Me.BtnExcel.Text = "Excel"
        '
        'BtnBuscar
        '
        Me.BtnBuscar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnBuscar.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.BtnBuscar.Location = New System.Drawing.Point(532, 348)
        Me.BtnBuscar.Name = "BtnBuscar"
        Me.BtnBuscar.Size = New System.Drawing.Size(96, 30)
        Me.BtnBuscar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnBuscar.TabIndex = 1
        Me.BtnBuscar.Text = "Buscar"
        '
        'FrmPvtValesVendedor
        '
        Me.AcceptButton = Me.BtnBuscar
        Me.ClientSize = New System.Drawing.Size(640, 416)
        Me.Controls.Add(Me.BtnBuscar)
        Me.Controls.Add(Me.GrpParametros)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPvtValesVendedor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Vales por Vendedor"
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
    Friend WithEvents LblEstado As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbEstado As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents DgvVales As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents BtnExcel As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnBuscar As DevComponents.DotNetBar.ButtonX
End Class
