<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPromociones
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
        Me.LblTipo = New System.Windows.Forms.Label()
        Me.Cmbtipo = New System.Windows.Forms.ComboBox()
        Me.LblId = New System.Windows.Forms.Label()
        Me.TxtCodBusRango = New System.Windows.Forms.TextBox()
        Me.LblDescripcion = New System.Windows.Forms.Label()
        Me.TxtDescripcion = New System.Windows.Forms.TextBox()
        Me.LblDesde = New System.Windows.Forms.Label()
        Me.DtpFecini = New System.Windows.Forms.DateTimePicker()
        Me.DtpFecfin = New System.Windows.Forms.DateTimePicker()
        Me.LblCantidad = New System.Windows.Forms.Label()
        Me.TxtCantidad = New System.Windows.Forms.TextBox()
        Me.LblPorcentaje = New System.Windows.Forms.Label()
        Me.TxtPorcentaje = New System.Windows.Forms.TextBox()
        Me.LblMonto = New System.Windows.Forms.Label()
        Me.TxtMonto = New System.Windows.Forms.TextBox()
        Me.LblArticulo = New System.Windows.Forms.Label()
        Me.TxtCodbus = New System.Windows.Forms.TextBox()
        Me.ChkActivo = New System.Windows.Forms.CheckBox()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(12, 15)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(110, 18)
        Me.LblTipo.TabIndex = 0
        Me.LblTipo.Text = "Tipo"
        '
        'Cmbtipo
        '
        Me.Cmbtipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmbtipo.Location = New System.Drawing.Point(130, 12)
        Me.Cmbtipo.Name = "Cmbtipo"
        Me.Cmbtipo.Size = New System.Drawing.Size(180, 21)
        Me.Cmbtipo.TabIndex = 1
        '
        'LblId
        '
        Me.LblId.Location = New System.Drawing.Point(12, 41)
        Me.LblId.Name = "LblId"
        Me.LblId.Size = New System.Drawing.Size(110, 18)
        Me.LblId.TabIndex = 2
        Me.LblId.Text = "Código"
        '
        'TxtCodBusRango
        '
        Me.TxtCodBusRango.Location = New System.Drawing.Point(130, 38)
        Me.TxtCodBusRango.Name = "TxtCodBusRango"
        Me.TxtCodBusRango.Size = New System.Drawing.Size(120, 20)
        Me.TxtCodBusRango.TabIndex = 3
        '
        'LblDescripcion
        '
        Me.LblDescripcion.Location = New System.Drawing.Point(12, 67)
        Me.LblDescripcion.Name = "LblDescripcion"
        Me.LblDescripcion.Size = New System.Drawing.Size(110, 18)
        Me.LblDescripcion.TabIndex = 4
        Me.LblDescripcion.Text = "Descripción"
        '
        'TxtDescripcion
        '
        Me.TxtDescripcion.Location = New System.Drawing.Point(130, 64)
        Me.TxtDescripcion.Name = "TxtDescripcion"
        Me.TxtDescripcion.Size = New System.Drawing.Size(300, 20)
        Me.TxtDescripcion.TabIndex = 5
        '
        'LblDesde
        '
        Me.LblDesde.Location = New System.Drawing.Point(12, 93)
        Me.LblDesde.Name = "LblDesde"
        Me.LblDesde.Size = New System.Drawing.Size(110, 18)
        Me.LblDesde.TabIndex = 6
        Me.LblDesde.Text = "Desde / Hasta"
        '
        'DtpFecini
        '
        Me.DtpFecini.Location = New System.Drawing.Point(130, 90)
        Me.DtpFecini.Name = "DtpFecini"
        Me.DtpFecini.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DtpFecini.Size = New System.Drawing.Size(140, 20)
        Me.DtpFecini.TabIndex = 7
        '
        'DtpFecfin
        '
        Me.DtpFecfin.Location = New System.Drawing.Point(280, 90)
        Me.DtpFecfin.Name = "DtpFecfin"
        Me.DtpFecfin.Format = System.Windows.Forms.DateTimePickerFormat.Short
        Me.DtpFecfin.Size = New System.Drawing.Size(140, 20)
        Me.DtpFecfin.TabIndex = 8
        '
        'LblCantidad
        '
        Me.LblCantidad.Location = New System.Drawing.Point(12, 119)
        Me.LblCantidad.Name = "LblCantidad"
        Me.LblCantidad.Size = New System.Drawing.Size(110, 18)
        Me.LblCantidad.TabIndex = 9
        Me.LblCantidad.Text = "Cantidad mínima"
        '
        'TxtCantidad
        '
        Me.TxtCantidad.Location = New System.Drawing.Point(130, 116)
        Me.TxtCantidad.Name = "TxtCantidad"
        Me.TxtCantidad.Size = New System.Drawing.Size(80, 20)
        Me.TxtCantidad.TabIndex = 10
        '
        'LblPorcentaje
        '
        Me.LblPorcentaje.Location = New System.Drawing.Point(12, 145)
        Me.LblPorcentaje.Name = "LblPorcentaje"
        Me.LblPorcentaje.Size = New System.Drawing.Size(110, 18)
        Me.LblPorcentaje.TabIndex = 11
        Me.LblPorcentaje.Text = "% Descuento"
        '
        'TxtPorcentaje
        '
        Me.TxtPorcentaje.Location = New System.Drawing.Point(130, 142)
        Me.TxtPorcentaje.Name = "TxtPorcentaje"
        Me.TxtPorcentaje.Size = New System.Drawing.Size(80, 20)
        Me.TxtPorcentaje.TabIndex = 12
        '
        'LblMonto
        '
        Me.LblMonto.Location = New System.Drawing.Point(220, 145)
        Me.LblMonto.Name = "LblMonto"
        Me.LblMonto.Size = New System.Drawing.Size(90, 18)
        Me.LblMonto.TabIndex = 13
        Me.LblMonto.Text = "Monto"
        '
        'TxtMonto
        '
        Me.TxtMonto.Location = New System.Drawing.Point(310, 142)
        Me.TxtMonto.Name = "TxtMonto"
        Me.TxtMonto.Size = New System.Drawing.Size(120, 20)
        Me.TxtMonto.TabIndex = 14
        '
        'LblArticulo
        '
        Me.LblArticulo.Location = New System.Drawing.Point(12, 171)
        Me.LblArticulo.Name = "LblArticulo"
        Me.LblArticulo.Size = New System.Drawing.Size(110, 18)
        Me.LblArticulo.TabIndex = 15
        Me.LblArticulo.Text = "Artículo"
        '
        'TxtCodbus
        '
        Me.TxtCodbus.Location = New System.Drawing.Point(130, 168)
        Me.TxtCodbus.Name = "TxtCodbus"
        Me.TxtCodbus.Size = New System.Drawing.Size(120, 20)
        Me.TxtCodbus.TabIndex = 16
        '
        'ChkActivo
        '
        Me.ChkActivo.Location = New System.Drawing.Point(260, 168)
        Me.ChkActivo.Name = "ChkActivo"
        Me.ChkActivo.Size = New System.Drawing.Size(120, 20)
        Me.ChkActivo.TabIndex = 17
        Me.ChkActivo.Text = "Activa"
        '
        'BtnGrabar
        '
        Me.BtnGrabar.Location = New System.Drawing.Point(330, 200)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(100, 24)
        Me.BtnGrabar.TabIndex = 18
        Me.BtnGrabar.Text = "Grabar"
        '
        'FrmPromociones
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 236)
        Me.Controls.Add(Me.LblTipo)
        Me.Controls.Add(Me.Cmbtipo)
        Me.Controls.Add(Me.LblId)
        Me.Controls.Add(Me.TxtCodBusRango)
        Me.Controls.Add(Me.LblDescripcion)
        Me.Controls.Add(Me.TxtDescripcion)
        Me.Controls.Add(Me.LblDesde)
        Me.Controls.Add(Me.DtpFecini)
        Me.Controls.Add(Me.DtpFecfin)
        Me.Controls.Add(Me.LblCantidad)
        Me.Controls.Add(Me.TxtCantidad)
        Me.Controls.Add(Me.LblPorcentaje)
        Me.Controls.Add(Me.TxtPorcentaje)
        Me.Controls.Add(Me.LblMonto)
        Me.Controls.Add(Me.TxtMonto)
        Me.Controls.Add(Me.LblArticulo)
        Me.Controls.Add(Me.TxtCodbus)
        Me.Controls.Add(Me.ChkActivo)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Name = "FrmPromociones"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Promoción"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblTipo As System.Windows.Forms.Label
    Friend WithEvents Cmbtipo As System.Windows.Forms.ComboBox
    Friend WithEvents LblId As System.Windows.Forms.Label
    Friend WithEvents TxtCodBusRango As System.Windows.Forms.TextBox
    Friend WithEvents LblDescripcion As System.Windows.Forms.Label
    Friend WithEvents TxtDescripcion As System.Windows.Forms.TextBox
    Friend WithEvents LblDesde As System.Windows.Forms.Label
    Friend WithEvents DtpFecini As System.Windows.Forms.DateTimePicker
    Friend WithEvents DtpFecfin As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblCantidad As System.Windows.Forms.Label
    Friend WithEvents TxtCantidad As System.Windows.Forms.TextBox
    Friend WithEvents LblPorcentaje As System.Windows.Forms.Label
    Friend WithEvents TxtPorcentaje As System.Windows.Forms.TextBox
    Friend WithEvents LblMonto As System.Windows.Forms.Label
    Friend WithEvents TxtMonto As System.Windows.Forms.TextBox
    Friend WithEvents LblArticulo As System.Windows.Forms.Label
    Friend WithEvents TxtCodbus As System.Windows.Forms.TextBox
    Friend WithEvents ChkActivo As System.Windows.Forms.CheckBox
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
End Class
