<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmNotaPedido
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
        Me.BtnArticulos = New DevComponents.DotNetBar.ButtonX()
        Me.BtnAdicional = New DevComponents.DotNetBar.ButtonX()
        Me.BtnFechas = New DevComponents.DotNetBar.ButtonX()
        Me.BtnCotizacion = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX17 = New DevComponents.DotNetBar.LabelX()
        Me.TxtCodigo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnReferencias = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtNuminv = New System.Windows.Forms.TextBox()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.DtpFecha = New System.Windows.Forms.DateTimePicker()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.DtpEntrega = New System.Windows.Forms.DateTimePicker()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.TxtRut = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnCliente = New DevComponents.DotNetBar.ButtonX()
        Me.LblNomcte = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.CmbCodlis = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.cmbDestino = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.CmbVendedor = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.TxtOrdenCompra = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.TxtPlazo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.TxtDirDes = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.DgvDetalle = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.TxtComentarios = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.DgvImpuestos = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.TxtNeto = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.TxtExento = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.TxtIva = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.TxtImpAdi = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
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
        'BtnArticulos
        '
        Me.BtnArticulos.Location = New System.Drawing.Point(300, 8)
        Me.BtnArticulos.Name = "BtnArticulos"
        Me.BtnArticulos.Size = New System.Drawing.Size(90, 26)
        Me.BtnArticulos.TabIndex = 3
        Me.BtnArticulos.Text = "Artículos"
        '
        'BtnAdicional
        '
        Me.BtnAdicional.Location = New System.Drawing.Point(396, 8)
        Me.BtnAdicional.Name = "BtnAdicional"
        Me.BtnAdicional.Size = New System.Drawing.Size(110, 26)
        Me.BtnAdicional.TabIndex = 4
        Me.BtnAdicional.Text = "Adicional Línea"
        '
        'BtnFechas
        '
        Me.BtnFechas.Location = New System.Drawing.Point(512, 8)
        Me.BtnFechas.Name = "BtnFechas"
        Me.BtnFechas.Size = New System.Drawing.Size(110, 26)
        Me.BtnFechas.TabIndex = 5
        Me.BtnFechas.Text = "Despacho Línea"
        '
        'BtnCotizacion
        '
        Me.BtnCotizacion.Location = New System.Drawing.Point(628, 8)
        Me.BtnCotizacion.Name = "BtnCotizacion"
        Me.BtnCotizacion.Size = New System.Drawing.Size(120, 26)
        Me.BtnCotizacion.TabIndex = 42
        Me.BtnCotizacion.Text = "Desde Cotización"
        '
        'LabelX17
        '
        Me.LabelX17.Location = New System.Drawing.Point(500, 148)
        Me.LabelX17.Name = "LabelX17"
        Me.LabelX17.Size = New System.Drawing.Size(50, 20)
        Me.LabelX17.TabIndex = 43
        Me.LabelX17.Text = "Código"
        '
        'TxtCodigo
        '
        Me.TxtCodigo.Location = New System.Drawing.Point(556, 148)
        Me.TxtCodigo.Name = "TxtCodigo"
        Me.TxtCodigo.Size = New System.Drawing.Size(120, 20)
        Me.TxtCodigo.TabIndex = 44
        '
        'BtnReferencias
        '
        Me.BtnReferencias.Location = New System.Drawing.Point(682, 145)
        Me.BtnReferencias.Name = "BtnReferencias"
        Me.BtnReferencias.Size = New System.Drawing.Size(90, 24)
        Me.BtnReferencias.TabIndex = 45
        Me.BtnReferencias.Text = "Referencias"
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(12, 44)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(90, 20)
        Me.LabelX1.TabIndex = 6
        Me.LabelX1.Text = "N° Pedido"
        '
        'txtNuminv
        '
        Me.txtNuminv.Location = New System.Drawing.Point(108, 44)
        Me.txtNuminv.Name = "txtNuminv"
        Me.txtNuminv.Size = New System.Drawing.Size(100, 20)
        Me.txtNuminv.TabIndex = 7
        Me.txtNuminv.ReadOnly = True
        '
        'LabelX2
        '
        Me.LabelX2.Location = New System.Drawing.Point(230, 44)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(60, 20)
        Me.LabelX2.TabIndex = 8
        Me.LabelX2.Text = "Fecha"
        '
        'DtpFecha
        '
        Me.DtpFecha.Location = New System.Drawing.Point(296, 44)
        Me.DtpFecha.Name = "DtpFecha"
        Me.DtpFecha.Size = New System.Drawing.Size(110, 20)
        Me.DtpFecha.TabIndex = 9
        Me.DtpFecha.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'LabelX3
        '
        Me.LabelX3.Location = New System.Drawing.Point(420, 44)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(80, 20)
        Me.LabelX3.TabIndex = 10
        Me.LabelX3.Text = "Entrega"
        '
        'DtpEntrega
        '
        Me.DtpEntrega.Location = New System.Drawing.Point(506, 44)
        Me.DtpEntrega.Name = "DtpEntrega"
        Me.DtpEntrega.Size = New System.Drawing.Size(110, 20)
        Me.DtpEntrega.TabIndex = 11
        Me.DtpEntrega.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'LabelX4
        '
        Me.LabelX4.Location = New System.Drawing.Point(12, 70)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(90, 20)
        Me.LabelX4.TabIndex = 12
        Me.LabelX4.Text = "Cliente"
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(108, 70)
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(100, 20)
        Me.TxtRut.TabIndex = 13
        '
        'BtnCliente
        '
        Me.BtnCliente.Location = New System.Drawing.Point(212, 70)
        Me.BtnCliente.Name = "BtnCliente"
        Me.BtnCliente.Size = New System.Drawing.Size(26, 20)
        Me.BtnCliente.TabIndex = 14
        Me.BtnCliente.Text = "..."
        '
        'LblNomcte
        '
        Me.LblNomcte.Location = New System.Drawing.Point(244, 70)
        Me.LblNomcte.Name = "LblNomcte"
        Me.LblNomcte.Size = New System.Drawing.Size(372, 20)
        Me.LblNomcte.TabIndex = 15
        Me.LblNomcte.Text = ""
        '
        'LabelX5
        '
        Me.LabelX5.Location = New System.Drawing.Point(12, 96)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(90, 20)
        Me.LabelX5.TabIndex = 16
        Me.LabelX5.Text = "Lista Precio"
        '
        'CmbCodlis
        '
        Me.CmbCodlis.Location = New System.Drawing.Point(108, 96)
        Me.CmbCodlis.Name = "CmbCodlis"
        Me.CmbCodlis.Size = New System.Drawing.Size(180, 21)
        Me.CmbCodlis.TabIndex = 17
        Me.CmbCodlis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LabelX6
        '
        Me.LabelX6.Location = New System.Drawing.Point(300, 96)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(60, 20)
        Me.LabelX6.TabIndex = 18
        Me.LabelX6.Text = "Destino"
        '
        'cmbDestino
        '
        Me.cmbDestino.Location = New System.Drawing.Point(366, 96)
        Me.cmbDestino.Name = "cmbDestino"
        Me.cmbDestino.Size = New System.Drawing.Size(120, 21)
        Me.cmbDestino.TabIndex = 19
        Me.cmbDestino.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LabelX7
        '
        Me.LabelX7.Location = New System.Drawing.Point(12, 122)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(90, 20)
        Me.LabelX7.TabIndex = 20
        Me.LabelX7.Text = "Vendedor"
        '
        'CmbVendedor
        '
        Me.CmbVendedor.Location = New System.Drawing.Point(108, 122)
        Me.CmbVendedor.Name = "CmbVendedor"
        Me.CmbVendedor.Size = New System.Drawing.Size(180, 21)
        Me.CmbVendedor.TabIndex = 21
        Me.CmbVendedor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LabelX8
        '
        Me.LabelX8.Location = New System.Drawing.Point(300, 122)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(60, 20)
        Me.LabelX8.TabIndex = 22
        Me.LabelX8.Text = "O. Compra"
        '
        'TxtOrdenCompra
        '
        Me.TxtOrdenCompra.Location = New System.Drawing.Point(366, 122)
        Me.TxtOrdenCompra.Name = "TxtOrdenCompra"
        Me.TxtOrdenCompra.Size = New System.Drawing.Size(120, 20)
        Me.TxtOrdenCompra.TabIndex = 23
        '
        'LabelX9
        '
        Me.LabelX9.Location = New System.Drawing.Point(500, 122)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(50, 20)
        Me.LabelX9.TabIndex = 24
        Me.LabelX9.Text = "Plazo"
        '
        'TxtPlazo
        '
        Me.TxtPlazo.Location = New System.Drawing.Point(556, 122)
        Me.TxtPlazo.Name = "TxtPlazo"
        Me.TxtPlazo.Size = New System.Drawing.Size(120, 20)
        Me.TxtPlazo.TabIndex = 25
        '
        'LabelX10
        '
        Me.LabelX10.Location = New System.Drawing.Point(12, 148)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(90, 20)
        Me.LabelX10.TabIndex = 26
        Me.LabelX10.Text = "Dir. Despacho"
        '
        'TxtDirDes
        '
        Me.TxtDirDes.Location = New System.Drawing.Point(108, 148)
        Me.TxtDirDes.Name = "TxtDirDes"
        Me.TxtDirDes.Size = New System.Drawing.Size(378, 20)
        Me.TxtDirDes.TabIndex = 27
        '
        'DgvDetalle
        '
        Me.DgvDetalle.Location = New System.Drawing.Point(12, 176)
        Me.DgvDetalle.Name = "DgvDetalle"
        Me.DgvDetalle.Size = New System.Drawing.Size(760, 240)
        Me.DgvDetalle.TabIndex = 28
        Me.DgvDetalle.AllowUserToAddRows = False
        '
        'LabelX11
        '
        Me.LabelX11.Location = New System.Drawing.Point(12, 424)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(90, 20)
        Me.LabelX11.TabIndex = 29
        Me.LabelX11.Text = "Comentarios"
        '
        'TxtComentarios
        '
        Me.TxtComentarios.Location = New System.Drawing.Point(12, 446)
        Me.TxtComentarios.Name = "TxtComentarios"
        Me.TxtComentarios.Size = New System.Drawing.Size(360, 60)
        Me.TxtComentarios.TabIndex = 30
        Me.TxtComentarios.Multiline = True
        '
        'DgvImpuestos
        '
        Me.DgvImpuestos.Location = New System.Drawing.Point(380, 424)
        Me.DgvImpuestos.Name = "DgvImpuestos"
        Me.DgvImpuestos.Size = New System.Drawing.Size(180, 82)
        Me.DgvImpuestos.TabIndex = 31
        Me.DgvImpuestos.ReadOnly = True
        Me.DgvImpuestos.AllowUserToAddRows = False
        Me.DgvImpuestos.RowHeadersVisible = False
        '
        'LabelX12
        '
        Me.LabelX12.Location = New System.Drawing.Point(572, 424)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(80, 20)
        Me.LabelX12.TabIndex = 32
        Me.LabelX12.Text = "Neto"
        '
        'TxtNeto
        '
        Me.TxtNeto.Location = New System.Drawing.Point(652, 424)
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.Size = New System.Drawing.Size(120, 20)
        Me.TxtNeto.TabIndex = 33
        Me.TxtNeto.ReadOnly = True
        Me.TxtNeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX13
        '
        Me.LabelX13.Location = New System.Drawing.Point(572, 446)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(80, 20)
        Me.LabelX13.TabIndex = 34
        Me.LabelX13.Text = "Exento"
        '
        'TxtExento
        '
        Me.TxtExento.Location = New System.Drawing.Point(652, 446)
        Me.TxtExento.Name = "TxtExento"
        Me.TxtExento.Size = New System.Drawing.Size(120, 20)
        Me.TxtExento.TabIndex = 35
        Me.TxtExento.ReadOnly = True
        Me.TxtExento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX14
        '
        Me.LabelX14.Location = New System.Drawing.Point(572, 468)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(80, 20)
        Me.LabelX14.TabIndex = 36
        Me.LabelX14.Text = "IVA"
        '
        'TxtIva
        '
        Me.TxtIva.Location = New System.Drawing.Point(652, 468)
        Me.TxtIva.Name = "TxtIva"
        Me.TxtIva.Size = New System.Drawing.Size(120, 20)
        Me.TxtIva.TabIndex = 37
        Me.TxtIva.ReadOnly = True
        Me.TxtIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX15
        '
        Me.LabelX15.Location = New System.Drawing.Point(572, 490)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(80, 20)
        Me.LabelX15.TabIndex = 38
        Me.LabelX15.Text = "Imp. Adic."
        '
        'TxtImpAdi
        '
        Me.TxtImpAdi.Location = New System.Drawing.Point(652, 490)
        Me.TxtImpAdi.Name = "TxtImpAdi"
        Me.TxtImpAdi.Size = New System.Drawing.Size(120, 20)
        Me.TxtImpAdi.TabIndex = 39
        Me.TxtImpAdi.ReadOnly = True
        Me.TxtImpAdi.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LabelX16
        '
        Me.LabelX16.Location = New System.Drawing.Point(572, 512)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(80, 20)
        Me.LabelX16.TabIndex = 40
        Me.LabelX16.Text = "Total"
        '
        'TxtTotal
        '
        Me.TxtTotal.Location = New System.Drawing.Point(652, 512)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.Size = New System.Drawing.Size(120, 20)
        Me.TxtTotal.TabIndex = 41
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'FrmNotaPedido
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 542)
        Me.Controls.Add(Me.BtnNuevo)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Controls.Add(Me.BtnEliminar)
        Me.Controls.Add(Me.BtnArticulos)
        Me.Controls.Add(Me.BtnAdicional)
        Me.Controls.Add(Me.BtnFechas)
        Me.Controls.Add(Me.BtnCotizacion)
        Me.Controls.Add(Me.LabelX17)
        Me.Controls.Add(Me.TxtCodigo)
        Me.Controls.Add(Me.BtnReferencias)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.txtNuminv)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.DtpFecha)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.DtpEntrega)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.TxtRut)
        Me.Controls.Add(Me.BtnCliente)
        Me.Controls.Add(Me.LblNomcte)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.CmbCodlis)
        Me.Controls.Add(Me.LabelX6)
        Me.Controls.Add(Me.cmbDestino)
        Me.Controls.Add(Me.LabelX7)
        Me.Controls.Add(Me.CmbVendedor)
        Me.Controls.Add(Me.LabelX8)
        Me.Controls.Add(Me.TxtOrdenCompra)
        Me.Controls.Add(Me.LabelX9)
        Me.Controls.Add(Me.TxtPlazo)
        Me.Controls.Add(Me.LabelX10)
        Me.Controls.Add(Me.TxtDirDes)
        Me.Controls.Add(Me.DgvDetalle)
        Me.Controls.Add(Me.LabelX11)
        Me.Controls.Add(Me.TxtComentarios)
        Me.Controls.Add(Me.DgvImpuestos)
        Me.Controls.Add(Me.LabelX12)
        Me.Controls.Add(Me.TxtNeto)
        Me.Controls.Add(Me.LabelX13)
        Me.Controls.Add(Me.TxtExento)
        Me.Controls.Add(Me.LabelX14)
        Me.Controls.Add(Me.TxtIva)
        Me.Controls.Add(Me.LabelX15)
        Me.Controls.Add(Me.TxtImpAdi)
        Me.Controls.Add(Me.LabelX16)
        Me.Controls.Add(Me.TxtTotal)
        Me.Name = "FrmNotaPedido"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nota de Pedido"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnNuevo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnEliminar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnArticulos As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnAdicional As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnFechas As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnCotizacion As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX17 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCodigo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnReferencias As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNuminv As System.Windows.Forms.TextBox
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpFecha As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpEntrega As System.Windows.Forms.DateTimePicker
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtRut As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnCliente As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LblNomcte As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbCodlis As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents cmbDestino As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbVendedor As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtOrdenCompra As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtPlazo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtDirDes As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents DgvDetalle As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtComentarios As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents DgvImpuestos As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtNeto As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtExento As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtIva As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtImpAdi As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtTotal As DevComponents.DotNetBar.Controls.TextBoxX
End Class
