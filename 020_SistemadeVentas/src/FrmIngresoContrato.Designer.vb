<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmIngresoContrato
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
        Me.BtnNuevo = New DevComponents.DotNetBar.ButtonX()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnEliminar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnBuscar = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtNuminv = New System.Windows.Forms.TextBox()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.DtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.TxtRut = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnCliente = New DevComponents.DotNetBar.ButtonX()
        Me.LblNomcte = New DevComponents.DotNetBar.LabelX()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.DtpValidez = New System.Windows.Forms.DateTimePicker()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.DtpTermino = New System.Windows.Forms.DateTimePicker()
        Me.ChkIndefinido = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.CmbTipoContrato = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.CmbTipoEmision = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.TxtDia = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.CmbUnineg = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.TxtGrupo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.ClbMeses = New System.Windows.Forms.CheckedListBox()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.TxtCodigo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.DgvDetalle = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.TxtNeto = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.TxtExento = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.TxtIva = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.TxtTotal = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.SuspendLayout()
        '
        'BtnNuevo
        '
        Me.BtnNuevo.Location = New System.Drawing.Point(12, 8)
        Me.BtnNuevo.Name = "BtnNuevo"
        Me.BtnNuevo.Size = New System.Drawing.Size(90, 26)
        Me.BtnNuevo.TabIndex = 0
        Me.BtnNuevo.Text = "Nuevo"
        '
        'BtnGrabar
        '
        Me.BtnGrabar.Location = New System.Drawing.Point(108, 8)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(90, 26)
        Me.BtnGrabar.TabIndex = 1
        Me.BtnGrabar.Text = "Grabar"
        '
        'BtnEliminar
        '
        Me.BtnEliminar.Location = New System.Drawing.Point(204, 8)
        Me.BtnEliminar.Name = "BtnEliminar"
        Me.BtnEliminar.Size = New System.Drawing.Size(90, 26)
        Me.BtnEliminar.TabIndex = 2
        Me.BtnEliminar.Text = "Eliminar"
        '
        'BtnBuscar
        '
        Me.BtnBuscar.Location = New System.Drawing.Point(300, 8)
        Me.BtnBuscar.Name = "BtnBuscar"
        Me.BtnBuscar.Size = New System.Drawing.Size(90, 26)
        Me.BtnBuscar.TabIndex = 3
        Me.BtnBuscar.Text = "Buscar"
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(12, 44)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(80, 20)
        Me.LabelX1.TabIndex = 4
        Me.LabelX1.Text = "Número"
        '
        'txtNuminv
        '
        Me.txtNuminv.Location = New System.Drawing.Point(100, 44)
        Me.txtNuminv.Name = "txtNuminv"
        Me.txtNuminv.Size = New System.Drawing.Size(100, 20)
        Me.txtNuminv.TabIndex = 5
        Me.txtNuminv.ReadOnly = True
        '
        'LabelX2
        '
        Me.LabelX2.Location = New System.Drawing.Point(220, 44)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(80, 20)
        Me.LabelX2.TabIndex = 6
        Me.LabelX2.Text = "Fecha"
        '
        'DtpFecha
        '
        Me.DtpFecha.Location = New System.Drawing.Point(300, 44)
        Me.DtpFecha.Name = "DtpFecha"
        Me.DtpFecha.Size = New System.Drawing.Size(110, 20)
        Me.DtpFecha.TabIndex = 7
        Me.DtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'LabelX3
        '
        Me.LabelX3.Location = New System.Drawing.Point(12, 70)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(80, 20)
        Me.LabelX3.TabIndex = 8
        Me.LabelX3.Text = "Cliente"
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(100, 70)
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(100, 20)
        Me.TxtRut.TabIndex = 9
        '
        'BtnCliente
        '
        Me.BtnCliente.Location = New System.Drawing.Point(204, 70)
        Me.BtnCliente.Name = "BtnCliente"
        Me.BtnCliente.Size = New System.Drawing.Size(26, 20)
        Me.BtnCliente.TabIndex = 10
        Me.BtnCliente.Text = "..."
        '
        'LblNomcte
        '
        Me.LblNomcte.Location = New System.Drawing.Point(236, 70)
        Me.LblNomcte.Name = "LblNomcte"
        Me.LblNomcte.Size = New System.Drawing.Size(380, 20)
        Me.LblNomcte.TabIndex = 11
        Me.LblNomcte.Text = ""
        '
        'LabelX4
        '
        Me.LabelX4.Location = New System.Drawing.Point(12, 96)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(80, 20)
        Me.LabelX4.TabIndex = 12
        Me.LabelX4.Text = "Vigencia"
        '
        'DtpValidez
        '
        Me.DtpValidez.Location = New System.Drawing.Point(100, 96)
        Me.DtpValidez.Name = "DtpValidez"
        Me.DtpValidez.Size = New System.Drawing.Size(110, 20)
        Me.DtpValidez.TabIndex = 13
        Me.DtpValidez.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'LabelX5
        '
        Me.LabelX5.Location = New System.Drawing.Point(220, 96)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(80, 20)
        Me.LabelX5.TabIndex = 14
        Me.LabelX5.Text = "Término"
        '
        'DtpTermino
        '
        Me.DtpTermino.Location = New System.Drawing.Point(300, 96)
        Me.DtpTermino.Name = "DtpTermino"
        Me.DtpTermino.Size = New System.Drawing.Size(110, 20)
        Me.DtpTermino.TabIndex = 15
        Me.DtpTermino.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        '
        'ChkIndefinido
        '
        Me.ChkIndefinido.Location = New System.Drawing.Point(420, 96)
        Me.ChkIndefinido.Name = "ChkIndefinido"
        Me.ChkIndefinido.Size = New System.Drawing.Size(100, 20)
        Me.ChkIndefinido.TabIndex = 16
        Me.ChkIndefinido.Text = "Indefinido"
        '
        'LabelX6
        '
        Me.LabelX6.Location = New System.Drawing.Point(12, 122)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(80, 20)
        Me.LabelX6.TabIndex = 17
        Me.LabelX6.Text = "Tipo"
        '
        'CmbTipoContrato
        '
        Me.CmbTipoContrato.Location = New System.Drawing.Point(100, 122)
        Me.CmbTipoContrato.Name = "CmbTipoContrato"
        Me.CmbTipoContrato.Size = New System.Drawing.Size(110, 20)
        Me.CmbTipoContrato.TabIndex = 18
        Me.CmbTipoContrato.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LabelX7
        '
        Me.LabelX7.Location = New System.Drawing.Point(220, 122)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(80, 20)
        Me.LabelX7.TabIndex = 19
        Me.LabelX7.Text = "Emisión"
        '
        'CmbTipoEmision
        '
        Me.CmbTipoEmision.Location = New System.Drawing.Point(300, 122)
        Me.CmbTipoEmision.Name = "CmbTipoEmision"
        Me.CmbTipoEmision.Size = New System.Drawing.Size(110, 20)
        Me.CmbTipoEmision.TabIndex = 20
        Me.CmbTipoEmision.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LabelX8
        '
        Me.LabelX8.Location = New System.Drawing.Point(420, 122)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(60, 20)
        Me.LabelX8.TabIndex = 21
        Me.LabelX8.Text = "Día"
        '
        'TxtDia
        '
        Me.TxtDia.Location = New System.Drawing.Point(480, 122)
        Me.TxtDia.Name = "TxtDia"
        Me.TxtDia.Size = New System.Drawing.Size(40, 20)
        Me.TxtDia.TabIndex = 22
        '
        'LabelX9
        '
        Me.LabelX9.Location = New System.Drawing.Point(12, 148)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(80, 20)
        Me.LabelX9.TabIndex = 23
        Me.LabelX9.Text = "Unidad"
        '
        'CmbUnineg
        '
        Me.CmbUnineg.Location = New System.Drawing.Point(100, 148)
        Me.CmbUnineg.Name = "CmbUnineg"
        Me.CmbUnineg.Size = New System.Drawing.Size(110, 20)
        Me.CmbUnineg.TabIndex = 24
        Me.CmbUnineg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LabelX10
        '
        Me.LabelX10.Location = New System.Drawing.Point(220, 148)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(80, 20)
        Me.LabelX10.TabIndex = 25
        Me.LabelX10.Text = "Grupo"
        '
        'TxtGrupo
        '
        Me.TxtGrupo.Location = New System.Drawing.Point(300, 148)
        Me.TxtGrupo.Name = "TxtGrupo"
        Me.TxtGrupo.Size = New System.Drawing.Size(220, 20)
        Me.TxtGrupo.TabIndex = 26
        '
        'ClbMeses
        '
        Me.ClbMeses.Location = New System.Drawing.Point(630, 44)
        Me.ClbMeses.Name = "ClbMeses"
        Me.ClbMeses.Size = New System.Drawing.Size(130, 184)
        Me.ClbMeses.TabIndex = 27
        Me.ClbMeses.CheckOnClick = True
        Me.ClbMeses.Items.AddRange(New Object() {"Enero", "Febrero", "Marzo", "Abril", "Mayo", "Junio", "Julio", "Agosto", "Septiembre", "Octubre", "Noviembre", "Diciembre"})
        '
        'LabelX11
        '
        Me.LabelX11.Location = New System.Drawing.Point(12, 180)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(80, 20)
        Me.LabelX11.TabIndex = 28
        Me.LabelX11.Text = "Artículo"
        '
        'TxtCodigo
        '
        Me.TxtCodigo.Location = New System.Drawing.Point(100, 180)
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(140, 20)
        Me.TxtCodigo.TabIndex = 29
        '
        'DgvDetalle
        '
        Me.DgvDetalle.Location = New System.Drawing.Point(12, 236)
        Me.DgvDetalle.Name = "DgvDetalle"
        Me.DgvDetalle.Size = New System.Drawing.Size(748, 200)
        Me.DgvDetalle.TabIndex = 30
        Me.DgvDetalle.AllowUserToAddRows = False
        '
        'LabelX12
        '
        Me.LabelX12.Location = New System.Drawing.Point(12, 446)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(50, 20)
        Me.LabelX12.TabIndex = 31
        Me.LabelX12.Text = "Neto"
        '
        'TxtNeto
        '
        Me.TxtNeto.Location = New System.Drawing.Point(62, 446)
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.Size = New System.Drawing.Size(110, 20)
        Me.TxtNeto.TabIndex = 32
        Me.TxtNeto.ReadOnly = True
        '
        'LabelX13
        '
        Me.LabelX13.Location = New System.Drawing.Point(190, 446)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(50, 20)
        Me.LabelX13.TabIndex = 33
        Me.LabelX13.Text = "Exento"
        '
        'TxtExento
        '
        Me.TxtExento.Location = New System.Drawing.Point(240, 446)
        Me.TxtExento.Name = "TxtExento"
        Me.TxtExento.Size = New System.Drawing.Size(110, 20)
        Me.TxtExento.TabIndex = 34
        Me.TxtExento.ReadOnly = True
        '
        'LabelX14
        '
        Me.LabelX14.Location = New System.Drawing.Point(370, 446)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(50, 20)
        Me.LabelX14.TabIndex = 35
        Me.LabelX14.Text = "IVA"
        '
        'TxtIva
        '
        Me.TxtIva.Location = New System.Drawing.Point(420, 446)
        Me.TxtIva.Name = "TxtIva"
        Me.TxtIva.Size = New System.Drawing.Size(110, 20)
        Me.TxtIva.TabIndex = 36
        Me.TxtIva.ReadOnly = True
        '
        'LabelX15
        '
        Me.LabelX15.Location = New System.Drawing.Point(550, 446)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(50, 20)
        Me.LabelX15.TabIndex = 37
        Me.LabelX15.Text = "Total"
        '
        'TxtTotal
        '
        Me.TxtTotal.Location = New System.Drawing.Point(600, 446)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.Size = New System.Drawing.Size(110, 20)
        Me.TxtTotal.TabIndex = 38
        Me.TxtTotal.ReadOnly = True
        '
        'FrmIngresoContrato
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 478)
        Me.Controls.Add(Me.BtnNuevo)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Controls.Add(Me.BtnEliminar)
        Me.Controls.Add(Me.BtnBuscar)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.txtNuminv)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.DtpFecha)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.TxtRut)
        Me.Controls.Add(Me.BtnCliente)
        Me.Controls.Add(Me.LblNomcte)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.DtpValidez)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.DtpTermino)
        Me.Controls.Add(Me.ChkIndefinido)
        Me.Controls.Add(Me.LabelX6)
        Me.Controls.Add(Me.CmbTipoContrato)
        Me.Controls.Add(Me.LabelX7)
        Me.Controls.Add(Me.CmbTipoEmision)
        Me.Controls.Add(Me.LabelX8)
        Me.Controls.Add(Me.TxtDia)
        Me.Controls.Add(Me.LabelX9)
        Me.Controls.Add(Me.CmbUnineg)
        Me.Controls.Add(Me.LabelX10)
        Me.Controls.Add(Me.TxtGrupo)
        Me.Controls.Add(Me.ClbMeses)
        Me.Controls.Add(Me.LabelX11)
        Me.Controls.Add(Me.TxtCodigo)
        Me.Controls.Add(Me.DgvDetalle)
        Me.Controls.Add(Me.LabelX12)
        Me.Controls.Add(Me.TxtNeto)
        Me.Controls.Add(Me.LabelX13)
        Me.Controls.Add(Me.TxtExento)
        Me.Controls.Add(Me.LabelX14)
        Me.Controls.Add(Me.TxtIva)
        Me.Controls.Add(Me.LabelX15)
        Me.Controls.Add(Me.TxtTotal)
        Me.Name = "FrmIngresoContrato"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contrato"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnNuevo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnEliminar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnBuscar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNuminv As System.Windows.Forms.TextBox
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtRut As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnCliente As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LblNomcte As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpValidez As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpTermino As System.Windows.Forms.DateTimePicker
    Friend WithEvents ChkIndefinido As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbTipoContrato As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbTipoEmision As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtDia As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbUnineg As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtGrupo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ClbMeses As System.Windows.Forms.CheckedListBox
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCodigo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents DgvDetalle As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtNeto As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtExento As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtIva As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtTotal As DevComponents.DotNetBar.Controls.TextBoxX
End Class
