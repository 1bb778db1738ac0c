<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCancelaciones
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
        Me.LblDocumento = New DevComponents.DotNetBar.LabelX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.TxtSaldo = New DevComponents.Editors.DoubleInput()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.TxtCodpag = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.TxtNompag = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.TxtSerie = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.DtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.TxtMonto = New DevComponents.Editors.DoubleInput()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnSalir = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'LblDocumento
        '
        Me.LblDocumento.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblDocumento.Location = New System.Drawing.Point(12, 12)
        Me.LblDocumento.Name = "LblDocumento"
        Me.LblDocumento.Size = New System.Drawing.Size(390, 23)
        Me.LblDocumento.TabIndex = 0
        Me.LblDocumento.Text = ""
        '
        'LabelX1
        '
        Me.LabelX1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX1.Location = New System.Drawing.Point(12, 40)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(100, 23)
        Me.LabelX1.TabIndex = 1
        Me.LabelX1.Text = "Saldo"
        '
        'TxtSaldo
        '
        Me.TxtSaldo.Location = New System.Drawing.Point(120, 40)
        Me.TxtSaldo.Name = "TxtSaldo"
        Me.TxtSaldo.IsInputReadOnly = True
        Me.TxtSaldo.Size = New System.Drawing.Size(120, 20)
        Me.TxtSaldo.TabIndex = 2
        '
        'LabelX2
        '
        Me.LabelX2.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX2.Location = New System.Drawing.Point(12, 68)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(100, 23)
        Me.LabelX2.TabIndex = 3
        Me.LabelX2.Text = "Forma de pago"
        '
        'TxtCodpag
        '
        Me.TxtCodpag.Border.Class = "TextBoxBorder"
        Me.TxtCodpag.Location = New System.Drawing.Point(120, 68)
        Me.TxtCodpag.Name = "TxtCodpag"
        Me.TxtCodpag.ButtonCustom.Visible = True
        Me.TxtCodpag.Size = New System.Drawing.Size(60, 20)
        Me.TxtCodpag.TabIndex = 4
        '
        'TxtNompag
        '
        Me.TxtNompag.Border.Class = "TextBoxBorder"
        Me.TxtNompag.Location = New System.Drawing.Point(186, 68)
        Me.TxtNompag.Name = "TxtNompag"
        Me.TxtNompag.ReadOnly = True
        Me.TxtNompag.Size = New System.Drawing.Size(216, 20)
        Me.TxtNompag.TabIndex = 5
        '
        'LabelX3
        '
        Me.LabelX3.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX3.Location = New System.Drawing.Point(12, 96)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(100, 23)
        Me.LabelX3.TabIndex = 6
        Me.LabelX3.Text = "N° documento"
        '
        'TxtSerie
        '
        Me.TxtSerie.Border.Class = "TextBoxBorder"
        Me.TxtSerie.Location = New System.Drawing.Point(120, 96)
        Me.TxtSerie.Name = "TxtSerie"
        Me.TxtSerie.Size = New System.Drawing.Size(120, 20)
        Me.TxtSerie.TabIndex = 7
        '
        'LabelX4
        '
        Me.LabelX4.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX4.Location = New System.Drawing.Point(12, 124)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(100, 23)
        Me.LabelX4.TabIndex = 8
        Me.LabelX4.Text = "Fecha"
        '
        'DtpFecha
        '
        Me.DtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DtpFecha.Location = New System.Drawing.Point(120, 124)
        Me.DtpFecha.Name = "DtpFecha"
        Me.DtpFecha.Size = New System.Drawing.Size(120, 20)
        Me.DtpFecha.TabIndex = 9
        '
        'LabelX5
        '
        Me.LabelX5.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LabelX5.Location = New System.Drawing.Point(12, 152)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(100, 23)
        Me.LabelX5.TabIndex = 10
        Me.LabelX5.Text = "Monto"
        '
        'TxtMonto
        '
        Me.TxtMonto.Location = New System.Drawing.Point(120, 152)
        Me.TxtMonto.Name = "TxtMonto"
        Me.TxtMonto.Size = New System.Drawing.Size(120, 20)
        Me.TxtMonto.TabIndex = 11
        '
        'BtnGrabar
        '
        Me.BtnGrabar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnGrabar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnGrabar.Location = New System.Drawing.Point(12, 200)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(75, 23)
        Me.BtnGrabar.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnGrabar.TabIndex = 12
        Me.BtnGrabar.Text = "Grabar"
        '
        'BtnSalir
        '
        Me.BtnSalir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnSalir.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnSalir.Location = New System.Drawing.Point(93, 200)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(75, 23)
        Me.BtnSalir.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.BtnSalir.TabIndex = 13
        Me.BtnSalir.Text = "Salir"
        '
        'FrmCancelaciones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(420, 250)
        Me.Controls.Add(Me.BtnSalir)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Controls.Add(Me.TxtMonto)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.DtpFecha)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.TxtSerie)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.TxtNompag)
        Me.Controls.Add(Me.TxtCodpag)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.TxtSaldo)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.LblDocumento)
        Me.EnableGlass = False
        Me.Name = "FrmCancelaciones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cancelaciones"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LblDocumento As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtSaldo As DevComponents.Editors.DoubleInput
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCodpag As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TxtNompag As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtSerie As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtMonto As DevComponents.Editors.DoubleInput
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnSalir As DevComponents.DotNetBar.ButtonX
End Class
