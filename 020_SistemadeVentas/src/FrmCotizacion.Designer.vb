<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmCotizacion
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
        Me.BtnImprimir = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX1 = New DevComponents.DotNetBar.LabelX()
        Me.txtNuminv = New System.Windows.Forms.TextBox()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.DtpFecha = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.DtpValidez = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.TxtRut = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnCliente = New DevComponents.DotNetBar.ButtonX()
        Me.LblNomcte = New DevComponents.DotNetBar.LabelX()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.TxtSucursal = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnSucursal = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.CmbCodlis = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.TxtPlazo = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.TxtComentarios = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnArticulo = New DevComponents.DotNetBar.ButtonX()
        Me.BtnAdicional = New DevComponents.DotNetBar.ButtonX()
        Me.BtnGlosa = New DevComponents.DotNetBar.ButtonX()
        Me.BtnQuitar = New DevComponents.DotNetBar.ButtonX()
        Me.DgvDetalle = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.TxtNeto = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.TxtExento = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.TxtIva = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.TxtTotal = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.SuspendLayout()
        '
        'BtnNuevo
        '
        Me.BtnNuevo.Location = New System.Drawing.Point(12, 12)
        Me.BtnNuevo.Name = "BtnNuevo"
        Me.BtnNuevo.Size = New System.Drawing.Size(80, 28)
        Me.BtnNuevo.TabIndex = 0
        Me.BtnNuevo.Text = "Nuevo"
        '
        'BtnGrabar
        '
        Me.BtnGrabar.Location = New System.Drawing.Point(98, 12)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(80, 28)
        Me.BtnGrabar.TabIndex = 1
        Me.BtnGrabar.Text = "Grabar"
        '
        'BtnEliminar
        '
        Me.BtnEliminar.Location = New System.Drawing.Point(184, 12)
        Me.BtnEliminar.Name = "BtnEliminar"
        Me.BtnEliminar.Size = New System.Drawing.Size(80, 28)
        Me.BtnEliminar.TabIndex = 2
        Me.BtnEliminar.Text = "Eliminar"
        '
        'BtnImprimir
        '
        Me.BtnImprimir.Location = New System.Drawing.Point(270, 12)
        Me.BtnImprimir.Name = "BtnImprimir"
        Me.BtnImprimir.Size = New System.Drawing.Size(80, 28)
        Me.BtnImprimir.TabIndex = 3
        Me.BtnImprimir.Text = "Imprimir"
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(12, 52)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(80, 20)
        Me.LabelX1.TabIndex = 4
        Me.LabelX1.Text = "Folio"
        '
        'txtNuminv
        '
        Me.txtNuminv.Location = New System.Drawing.Point(98, 52)
        Me.txtNuminv.Name = "txtNuminv"
        Me.txtNuminv.Size = New System.Drawing.Size(100, 20)
        Me.txtNuminv.TabIndex = 5
        '
        'LabelX2
        '
        Me.LabelX2.Location = New System.Drawing.Point(214, 52)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(60, 20)
        Me.LabelX2.TabIndex = 6
        Me.LabelX2.Text = "Fecha"
        '
        'DtpFecha
        '
        Me.DtpFecha.Format = DevComponents.Editors.eDateTimePickerFormat.Short
        Me.DtpFecha.Location = New System.Drawing.Point(280, 52)
        Me.DtpFecha.Name = "DtpFecha"
        Me.DtpFecha.Size = New System.Drawing.Size(110, 20)
        Me.DtpFecha.TabIndex = 7
        '
        'LabelX3
        '
        Me.LabelX3.Location = New System.Drawing.Point(400, 52)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(80, 20)
        Me.LabelX3.TabIndex = 8
        Me.LabelX3.Text = "Válida hasta"
        '
        'DtpValidez
        '
        Me.DtpValidez.Format = DevComponents.Editors.eDateTimePickerFormat.Short
        Me.DtpValidez.Location = New System.Drawing.Point(486, 52)
        Me.DtpValidez.Name = "DtpValidez"
        Me.DtpValidez.Size = New System.Drawing.Size(110, 20)
        Me.DtpValidez.TabIndex = 9
        '
        'LabelX4
        '
        Me.LabelX4.Location = New System.Drawing.Point(12, 80)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(80, 20)
        Me.LabelX4.TabIndex = 10
        Me.LabelX4.Text = "Cliente"
        '
        'TxtRut
        '
        Me.TxtRut.Location = New System.Drawing.Point(98, 80)
        Me.TxtRut.Name = "TxtRut"
        Me.TxtRut.Size = New System.Drawing.Size(100, 20)
        Me.TxtRut.TabIndex = 11
        '
        'BtnCliente
        '
        Me.BtnCliente.Location = New System.Drawing.Point(204, 80)
        Me.BtnCliente.Name = "BtnCliente"
        Me.BtnCliente.Size = New System.Drawing.Size(26, 20)
        Me.BtnCliente.TabIndex = 12
        Me.BtnCliente.Text = "..."
        '
        'LblNomcte
        '
        Me.LblNomcte.Location = New System.Drawing.Point(236, 80)
        Me.LblNomcte.Name = "LblNomcte"
        Me.LblNomcte.Size = New System.Drawing.Size(360, 20)
        Me.LblNomcte.TabIndex = 13
        Me.LblNomcte.Text = ""
        '
        'LabelX5
        '
        Me.LabelX5.Location = New System.Drawing.Point(12, 108)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(80, 20)
        Me.LabelX5.TabIndex = 14
        Me.LabelX5.Text = "Sucursal"
        '
        'TxtSucursal
        '
        Me.TxtSucursal.Location = New System.Drawing.Point(98, 108)
        Me.TxtSucursal.Name = "TxtSucursal"
        Me.TxtSucursal.Size = New System.Drawing.Size(100, 20)
        Me.TxtSucursal.TabIndex = 15
        '
        'BtnSucursal
        '
        Me.BtnSucursal.Location = New System.Drawing.Point(204, 108)
        Me.BtnSucursal.Name = "BtnSucursal"
        Me.BtnSucursal.Size = New System.Drawing.Size(26, 20)
        Me.BtnSucursal.TabIndex = 16
        Me.BtnSucursal.Text = "..."
        '
        'LabelX6
        '
        Me.LabelX6.Location = New System.Drawing.Point(236, 108)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(100, 20)
        Me.LabelX6.TabIndex = 17
        Me.LabelX6.Text = "Lista de precios"
        '
        'CmbCodlis
        '
        Me.CmbCodlis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodlis.Location = New System.Drawing.Point(342, 108)
        Me.CmbCodlis.Name = "CmbCodlis"
        Me.CmbCodlis.Size = New System.Drawing.Size(254, 20)
        Me.CmbCodlis.TabIndex = 18
        '
        'LabelX7
        '
        Me.LabelX7.Location = New System.Drawing.Point(12, 136)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(80, 20)
        Me.LabelX7.TabIndex = 19
        Me.LabelX7.Text = "Plazo entrega"
        '
        'TxtPlazo
        '
        Me.TxtPlazo.Location = New System.Drawing.Point(98, 136)
        Me.TxtPlazo.Name = "TxtPlazo"
        Me.TxtPlazo.Size = New System.Drawing.Size(132, 20)
        Me.TxtPlazo.TabIndex = 20
        '
        'LabelX8
        '
        Me.LabelX8.Location = New System.Drawing.Point(236, 136)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(100, 20)
        Me.LabelX8.TabIndex = 21
        Me.LabelX8.Text = "Comentarios"
        '
        'TxtComentarios
        '
        Me.TxtComentarios.Location = New System.Drawing.Point(342, 136)
        Me.TxtComentarios.Name = "TxtComentarios"
        Me.TxtComentarios.Size = New System.Drawing.Size(254, 20)
        Me.TxtComentarios.TabIndex = 22
        '
        'BtnArticulo
        '
        Me.BtnArticulo.Location = New System.Drawing.Point(12, 164)
        Me.BtnArticulo.Name = "BtnArticulo"
        Me.BtnArticulo.Size = New System.Drawing.Size(120, 24)
        Me.BtnArticulo.TabIndex = 23
        Me.BtnArticulo.Text = "Agregar artículo"
        '
        'BtnAdicional
        '
        Me.BtnAdicional.Location = New System.Drawing.Point(138, 164)
        Me.BtnAdicional.Name = "BtnAdicional"
        Me.BtnAdicional.Size = New System.Drawing.Size(120, 24)
        Me.BtnAdicional.TabIndex = 24
        Me.BtnAdicional.Text = "Adicional línea"
        '
        'BtnGlosa
        '
        Me.BtnGlosa.Location = New System.Drawing.Point(264, 164)
        Me.BtnGlosa.Name = "BtnGlosa"
        Me.BtnGlosa.Size = New System.Drawing.Size(120, 24)
        Me.BtnGlosa.TabIndex = 25
        Me.BtnGlosa.Text = "Glosa línea"
        '
        'BtnQuitar
        '
        Me.BtnQuitar.Location = New System.Drawing.Point(390, 164)
        Me.BtnQuitar.Name = "BtnQuitar"
        Me.BtnQuitar.Size = New System.Drawing.Size(120, 24)
        Me.BtnQuitar.TabIndex = 26
        Me.BtnQuitar.Text = "Quitar línea"
        '
        'DgvDetalle
        '
        Me.DgvDetalle.AllowUserToAddRows = False
        Me.DgvDetalle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DgvDetalle.Location = New System.Drawing.Point(12, 194)
        Me.DgvDetalle.Name = "DgvDetalle"
        Me.DgvDetalle.Size = New System.Drawing.Size(584, 200)
        Me.DgvDetalle.TabIndex = 27
        '
        'LabelX9
        '
        Me.LabelX9.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LabelX9.Location = New System.Drawing.Point(356, 402)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(110, 20)
        Me.LabelX9.TabIndex = 28
        Me.LabelX9.Text = "Neto"
        '
        'TxtNeto
        '
        Me.TxtNeto.ReadOnly = True
        Me.TxtNeto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtNeto.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TxtNeto.Location = New System.Drawing.Point(472, 402)
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.Size = New System.Drawing.Size(124, 20)
        Me.TxtNeto.TabIndex = 29
        '
        'LabelX10
        '
        Me.LabelX10.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LabelX10.Location = New System.Drawing.Point(356, 428)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(110, 20)
        Me.LabelX10.TabIndex = 30
        Me.LabelX10.Text = "Exento"
        '
        'TxtExento
        '
        Me.TxtExento.ReadOnly = True
        Me.TxtExento.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtExento.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TxtExento.Location = New System.Drawing.Point(472, 428)
        Me.TxtExento.Name = "TxtExento"
        Me.TxtExento.Size = New System.Drawing.Size(124, 20)
        Me.TxtExento.TabIndex = 31
        '
        'LabelX11
        '
        Me.LabelX11.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LabelX11.Location = New System.Drawing.Point(356, 454)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(110, 20)
        Me.LabelX11.TabIndex = 32
        Me.LabelX11.Text = "IVA"
        '
        'TxtIva
        '
        Me.TxtIva.ReadOnly = True
        Me.TxtIva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtIva.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TxtIva.Location = New System.Drawing.Point(472, 454)
        Me.TxtIva.Name = "TxtIva"
        Me.TxtIva.Size = New System.Drawing.Size(124, 20)
        Me.TxtIva.TabIndex = 33
        '
        'LabelX12
        '
        Me.LabelX12.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LabelX12.Location = New System.Drawing.Point(356, 480)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(110, 20)
        Me.LabelX12.TabIndex = 34
        Me.LabelX12.Text = "Total"
        '
        'TxtTotal
        '
        Me.TxtTotal.ReadOnly = True
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtTotal.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TxtTotal.Location = New System.Drawing.Point(472, 480)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.Size = New System.Drawing.Size(124, 20)
        Me.TxtTotal.TabIndex = 35
        '
        'FrmCotizacion
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(608, 512)
        Me.Controls.Add(Me.BtnNuevo)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Controls.Add(Me.BtnEliminar)
        Me.Controls.Add(Me.BtnImprimir)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.txtNuminv)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.DtpFecha)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.DtpValidez)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.TxtRut)
        Me.Controls.Add(Me.BtnCliente)
        Me.Controls.Add(Me.LblNomcte)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.TxtSucursal)
        Me.Controls.Add(Me.BtnSucursal)
        Me.Controls.Add(Me.LabelX6)
        Me.Controls.Add(Me.CmbCodlis)
        Me.Controls.Add(Me.LabelX7)
        Me.Controls.Add(Me.TxtPlazo)
        Me.Controls.Add(Me.LabelX8)
        Me.Controls.Add(Me.TxtComentarios)
        Me.Controls.Add(Me.BtnArticulo)
        Me.Controls.Add(Me.BtnAdicional)
        Me.Controls.Add(Me.BtnGlosa)
        Me.Controls.Add(Me.BtnQuitar)
        Me.Controls.Add(Me.DgvDetalle)
        Me.Controls.Add(Me.LabelX9)
        Me.Controls.Add(Me.TxtNeto)
        Me.Controls.Add(Me.LabelX10)
        Me.Controls.Add(Me.TxtExento)
        Me.Controls.Add(Me.LabelX11)
        Me.Controls.Add(Me.TxtIva)
        Me.Controls.Add(Me.LabelX12)
        Me.Controls.Add(Me.TxtTotal)
        Me.Name = "FrmCotizacion"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Cotización"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnNuevo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnEliminar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnImprimir As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents txtNuminv As System.Windows.Forms.TextBox
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpFecha As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents DtpValidez As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtRut As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnCliente As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LblNomcte As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtSucursal As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnSucursal As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbCodlis As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtPlazo As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtComentarios As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents BtnArticulo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnAdicional As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnGlosa As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnQuitar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DgvDetalle As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtNeto As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtExento As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtIva As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtTotal As DevComponents.DotNetBar.Controls.TextBoxX
End Class
