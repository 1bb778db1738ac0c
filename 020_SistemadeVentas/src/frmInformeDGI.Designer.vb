<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInformeDGI
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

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
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.DtpDesde = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.DtpHasta = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.BtnGenerar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnExportar = New DevComponents.DotNetBar.ButtonX()
        Me.LblDocumentos = New DevComponents.DotNetBar.LabelX()
        Me.DgvInforme = New DevComponents.DotNetBar.Controls.DataGridViewX()
        CType(Me.DgvInforme, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(12, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(50, 23)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Desde"
        '
        'DtpDesde
        '
        Me.DtpDesde.Format = DevComponents.Editors.eDateTimePickerFormat.[Short]
        Me.DtpDesde.Location = New System.Drawing.Point(68, 12)
        Me.DtpDesde.Name = "DtpDesde"
        Me.DtpDesde.Size = New System.Drawing.Size(110, 20)
        Me.DtpDesde.TabIndex = 1
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(190, 12)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(50, 23)
        Me.LabelX2.TabIndex = 2
        Me.LabelX2.Text = "Hasta"
        '
        'DtpHasta
        '
        Me.DtpHasta.Format = DevComponents.Editors.eDateTimePickerFormat.[Short]
        Me.DtpHasta.Location = New System.Drawing.Point(246, 12)
        Me.DtpHasta.Name = "DtpHasta"
        Me.DtpHasta.Size = New System.Drawing.Size(110, 20)
        Me.DtpHasta.TabIndex = 3
        '
        'BtnGenerar
        '
        Me.BtnGenerar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnGenerar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnGenerar.Location = New System.Drawing.Point(370, 10)
        Me.BtnGenerar.Name = "BtnGenerar"
        Me.BtnGenerar.Size = New System.Drawing.Size(75, 23)
        Me.BtnGenerar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnGenerar.TabIndex = 4
        Me.BtnGenerar.Text = "Generar"
        '
        'BtnExportar
        '
        Me.BtnExportar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnExportar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnExportar.Location = New System.Drawing.Point(451, 10)
        Me.BtnExportar.Name = "BtnExportar"
        Me.BtnExportar.Size = New System.Drawing.Size(75, 23)
        Me.BtnExportar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnExportar.TabIndex = 5
        Me.BtnExportar.Text = "Exportar"
        '
        'LblDocumentos
        '
        Me.LblDocumentos.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblDocumentos.Location = New System.Drawing.Point(540, 12)
        Me.LblDocumentos.Name = "LblDocumentos"
        Me.LblDocumentos.Size = New System.Drawing.Size(200, 23)
        Me.LblDocumentos.TabIndex = 6
        '
        'DgvInforme
        '
        Me.DgvInforme.AllowUserToAddRows = False
        Me.DgvInforme.AllowUserToDeleteRows = False
        Me.DgvInforme.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DgvInforme.Location = New System.Drawing.Point(12, 44)
        Me.DgvInforme.Name = "DgvInforme"
        Me.DgvInforme.ReadOnly = True
        Me.DgvInforme.Size = New System.Drawing.Size(860, 400)
        Me.DgvInforme.TabIndex = 7
        '
        'frmInformeDGI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(884, 456)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.DtpDesde)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.DtpHasta)
        Me.Controls.Add(Me.BtnGenerar)
        Me.Controls.Add(Me.BtnExportar)
        Me.Controls.Add(Me.LblDocumentos)
        Me.Controls.Add(Me.DgvInforme)
        Me.Name = "frmInformeDGI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Informe DGI"
        CType(Me.DgvInforme, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpDesde As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpHasta As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents BtnGenerar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnExportar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LblDocumentos As DevComponents.DotNetBar.LabelX
    Friend WithEvents DgvInforme As DevComponents.DotNetBar.Controls.DataGridViewX
End Class
