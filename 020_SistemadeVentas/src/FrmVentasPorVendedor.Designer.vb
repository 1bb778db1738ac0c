<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmVentasPorVendedor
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
        Me.TxtVendedorIni = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblVendedorHasta = New DevComponents.DotNetBar.LabelX()
        Me.TxtVendedorFin = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblFamilia = New DevComponents.DotNetBar.LabelX()
        Me.TxtFamilia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtSubFamilia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblTipo = New DevComponents.DotNetBar.LabelX()
        Me.CmbTipo = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.ChkComisionCero = New DevComponents.DotNetBar.Controls.CheckBoxX()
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
        Me.GrpParametros.Controls.Add(Me.TxtVendedorIni)
        Me.GrpParametros.Controls.Add(Me.LblVendedorHasta)
        Me.GrpParametros.Controls.Add(Me.TxtVendedorFin)
        Me.GrpParametros.Controls.Add(Me.LblFamilia)
        Me.GrpParametros.Controls.Add(Me.TxtFamilia)
        Me.GrpParametros.Controls.Add(Me.TxtSubFamilia)
        Me.GrpParametros.Controls.Add(Me.LblTipo)
        Me.GrpParametros.Controls.Add(Me.CmbTipo)
        Me.GrpParametros.Controls.Add(Me.ChkComisionCero)
        Me.GrpParametros.Location = New System.Drawing.Point(12, 12)
        Me.GrpParametros.Name = "GrpParametros"
        Me.GrpParametros.Size = New System.Drawing.Size(376, 220)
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
        'LblVendedor
        '
        Me.LblVendedor.BackColor = System.Drawing.Color.Transparent
        Me.LblVendedor.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblVendedor.Location = New System.Drawing.Point(15, 70)
        Me.LblVendedor.Name = "LblVendedor"
        Me.LblVendedor.Size = New System.Drawing.Size(110, 23)
        Me.LblVendedor.TabIndex = 4
        Me.LblVendedor.Text = "Vendedor (F4)"
        '
        'TxtVendedorIni
        '
        Me.TxtVendedorIni.Location = New System.Drawing.Point(130, 72)
        Me.TxtVendedorIni.Name = "TxtVendedorIni"
        Me.TxtVendedorIni.Size = New System.Drawing.Size(60, 20)
        Me.TxtVendedorIni.TabIndex = 5
        Me.TxtVendedorIni.Text = "0"
        '
        'LblVendedorHasta
        '
        Me.LblVendedorHasta.BackColor = System.Drawing.Color.Transparent
        Me.LblVendedorHasta.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblVendedorHasta.Location = New System.Drawing.Point(195, 70)
        Me.LblVendedorHasta.Name = "LblVendedorHasta"
        Me.LblVendedorHasta.Size = New System.Drawing.Size(40, 23)
        Me.LblVendedorHasta.TabIndex = 6
        Me.LblVendedorHasta.Text = "hasta"
        '
        'TxtVendedorFin
        '
        Me.TxtVendedorFin.Location = New System.Drawing.Point(240, 72)
        Me.TxtVendedorFin.Name = "TxtVendedorFin"
        Me.TxtVendedorFin.Size = New System.Drawing.Size(60, 20)
        Me.TxtVendedorFin.TabIndex = 7
        Me.TxtVendedorFin.Text = "999"
        '
        'LblFamilia
        '
        Me.LblFamilia.BackColor = System.Drawing.Color.Transparent
        Me.LblFamilia.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblFamilia.Location = New System.Drawing.Point(15, 100)
        Me.LblFamilia.Name = "LblFamilia"
        Me.LblFamilia.Size = New System.Drawing.Size(110, 23)
        Me.LblFamilia.TabIndex = 8
        Me.LblFamilia.Text = "Familia / Sub (F4)"
        '
        'TxtFamilia
        '
        Me.TxtFamilia.Location = New System.Drawing.Point(130, 102)
        Me.TxtFamilia.Name = "TxtFamilia"
        Me.TxtFamilia.Size = New System.Drawing.Size(60, 20)
        Me.TxtFamilia.TabIndex = 9
        '
        'TxtSubFamilia
        '
        Me.TxtSubFamilia.Location = New System.Drawing.Point(195, 102)
        Me.TxtSubFamilia.Name = "TxtSubFamilia"
        Me.TxtSubFamilia.Size = New System.Drawing.Size(60, 20)
        Me.TxtSubFamilia.TabIndex = 10
        '
        'LblTipo
        '
        Me.LblTipo.BackColor = System.Drawing.Color.Transparent
        Me.LblTipo.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblTipo.Location = New System.Drawing.Point(15, 130)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(110, 23)
        Me.LblTipo.TabIndex = 11
        Me.LblTipo.Text = "Informe"
        '
        'CmbTipo
        '
        Me.CmbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipo.Location = New System.Drawing.Point(130, 132)
        Me.CmbTipo.Name = "CmbTipo"
        Me.CmbTipo.Size = New System.Drawing.Size(220, 21)
        Me.CmbTipo.TabIndex = 12
        '
        'ChkComisionCero
        '
        Me.ChkComisionCero.Location = New System.Drawing.Point(130, 160)
        Me.ChkComisionCero.Name = "ChkComisionCero"
        Me.ChkComisionCero.Size = New System.Drawing.Size(220, 23)
        Me.ChkComisionCero.TabIndex = 13
        Me.ChkComisionCero.Text = "Incluir artículos sin comisión"
        Me.ChkComisionCero.Checked = True
        '
        'BtnImprimir
        '
        Me.BtnImprimir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnImprimir.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.BtnImprimir.Location = New System.Drawing.Point(292, 238)
        Me.BtnImprimir.Name = "BtnImprimir"
        Me.BtnImprimir.Size = New System.Drawing.Size(96, 30)
        Me.BtnImprimir.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnImprimir.TabIndex = 1
        Me.BtnImprimir.Text = "Imprimir"
        '
        'FrmVentasPorVendedor
        '
        Me.AcceptButton = Me.BtnImprimir
        Me.ClientSize = New System.Drawing.Size(400, 306)
        Me.Controls.Add(Me.BtnImprimir)
        Me.Controls.Add(Me.GrpParametros)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmVentasPorVendedor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ventas por Vendedor"
        Me.GrpParametros.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GrpParametros As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LblDesde As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpDesde As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblHasta As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpHasta As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblVendedor As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtVendedorIni As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblVendedorHasta As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtVendedorFin As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblFamilia As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtFamilia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TxtSubFamilia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblTipo As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbTipo As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents ChkComisionCero As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents BtnImprimir As DevComponents.DotNetBar.ButtonX
End Class
