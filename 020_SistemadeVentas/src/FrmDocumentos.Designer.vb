<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDocumentos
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.Cmb_TipoDoctoGrupo = New System.Windows.Forms.ComboBox()
        Me.Cmb_TipoDocto = New System.Windows.Forms.ComboBox()
        Me.txtNuminv = New System.Windows.Forms.TextBox()
        Me.txtRutcte = New System.Windows.Forms.TextBox()
        Me.txtDigver = New System.Windows.Forms.TextBox()
        Me.txtNomcte = New System.Windows.Forms.TextBox()
        Me.CmbCodSucCliente = New System.Windows.Forms.ComboBox()
        Me.CmbCodlocEmpresa = New System.Windows.Forms.ComboBox()
        Me.CmbCodlis = New System.Windows.Forms.ComboBox()
        Me.DgvReferencias = New System.Windows.Forms.DataGridView()
        Me.ColumnTipoRef = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnNumRefNuminv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnRefFEcha = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TxtSubtotal = New System.Windows.Forms.TextBox()
        Me.TxtMontoDescuentoGlobal = New System.Windows.Forms.TextBox()
        Me.TxtNeto = New System.Windows.Forms.TextBox()
        Me.TxtPoriva = New System.Windows.Forms.TextBox()
        Me.TxtIva = New System.Windows.Forms.TextBox()
        Me.TxtTotal = New System.Windows.Forms.TextBox()
        Me.TxtComent1 = New System.Windows.Forms.TextBox()
        Me.DtpFecdoc = New DevComponents.Editors.DateTimeAdv.DateTimeInput()
        Me.CmbCodpag = New System.Windows.Forms.ComboBox()
        Me.CmbCodven = New System.Windows.Forms.ComboBox()
        Me.DgvDetalle = New System.Windows.Forms.DataGridView()
        Me.TxtExento = New System.Windows.Forms.TextBox()
        Me.TxtImpAdi = New System.Windows.Forms.TextBox()
        Me.BtnNuevo = New DevComponents.DotNetBar.ButtonX()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnEliminar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnImprimir = New DevComponents.DotNetBar.ButtonX()
        Me.BtnDte = New DevComponents.DotNetBar.ButtonX()
        Me.BtnArticulos = New DevComponents.DotNetBar.ButtonX()
        Me.BtnCliente = New DevComponents.DotNetBar.ButtonX()
        Me.BtnReferencias = New DevComponents.DotNetBar.ButtonX()
        Me.BtnLineasNC = New DevComponents.DotNetBar.ButtonX()
        Me.BtnDatosExportacion = New DevComponents.DotNetBar.ButtonX()
        Me.LblEstado = New DevComponents.DotNetBar.LabelX()
        Me.LblGrupo = New DevComponents.DotNetBar.LabelX()
        Me.LblTipo = New DevComponents.DotNetBar.LabelX()
        Me.LblNumero = New DevComponents.DotNetBar.LabelX()
        Me.LblRut = New DevComponents.DotNetBar.LabelX()
        Me.LblDigito = New DevComponents.DotNetBar.LabelX()
        Me.LblNombre = New DevComponents.DotNetBar.LabelX()
        Me.LblSucursal = New DevComponents.DotNetBar.LabelX()
        Me.LblLocal = New DevComponents.DotNetBar.LabelX()
        Me.LblLista = New DevComponents.DotNetBar.LabelX()
        Me.LblFecha = New DevComponents.DotNetBar.LabelX()
        Me.LblPago = New DevComponents.DotNetBar.LabelX()
        Me.LblVendedor = New DevComponents.DotNetBar.LabelX()
        Me.LblSubtotal = New DevComponents.DotNetBar.LabelX()
        Me.LblDescuento = New DevComponents.DotNetBar.LabelX()
        Me.LblNeto = New DevComponents.DotNetBar.LabelX()
        Me.LblPoriva = New DevComponents.DotNetBar.LabelX()
        Me.LblIva = New DevComponents.DotNetBar.LabelX()
        Me.LblTotal = New DevComponents.DotNetBar.LabelX()
        Me.LblExento = New DevComponents.DotNetBar.LabelX()
        Me.LblImpAdi = New DevComponents.DotNetBar.LabelX()
        Me.CmbMotivo = New System.Windows.Forms.ComboBox()
        Me.LblMotivo = New DevComponents.DotNetBar.LabelX()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.DgvReferencias, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DgvDetalle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(760, 300)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Cmb_TipoDoctoGrupo)
        Me.TabPage1.Controls.Add(Me.Cmb_TipoDocto)
        Me.TabPage1.Controls.Add(Me.txtNuminv)
        Me.TabPage1.Controls.Add(Me.txtRutcte)
        Me.TabPage1.Controls.Add(Me.txtDigver)
        Me.TabPage1.Controls.Add(Me.txtNomcte)
        Me.TabPage1.Controls.Add(Me.CmbCodSucCliente)
        Me.TabPage1.Controls.Add(Me.CmbCodlocEmpresa)
        Me.TabPage1.Controls.Add(Me.CmbCodlis)
        Me.TabPage1.Controls.Add(Me.DtpFecdoc)
        Me.TabPage1.Controls.Add(Me.CmbCodpag)
        Me.TabPage1.Controls.Add(Me.CmbCodven)
        Me.TabPage1.Controls.Add(Me.BtnCliente)
        Me.TabPage1.Controls.Add(Me.LblGrupo)
        Me.TabPage1.Controls.Add(Me.LblTipo)
        Me.TabPage1.Controls.Add(Me.LblNumero)
        Me.TabPage1.Controls.Add(Me.LblRut)
        Me.TabPage1.Controls.Add(Me.LblDigito)
        Me.TabPage1.Controls.Add(Me.LblNombre)
        Me.TabPage1.Controls.Add(Me.LblSucursal)
        Me.TabPage1.Controls.Add(Me.LblLocal)
        Me.TabPage1.Controls.Add(Me.LblLista)
        Me.TabPage1.Controls.Add(Me.LblFecha)
        Me.TabPage1.Controls.Add(Me.LblPago)
        Me.TabPage1.Controls.Add(Me.LblVendedor)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Documento"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DgvReferencias)
        Me.TabPage2.Controls.Add(Me.BtnReferencias)
        Me.TabPage2.Controls.Add(Me.BtnLineasNC)
        Me.TabPage2.Controls.Add(Me.LblMotivo)
        Me.TabPage2.Controls.Add(Me.CmbMotivo)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Text = "Referencias"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.TxtSubtotal)
        Me.TabPage3.Controls.Add(Me.TxtMontoDescuentoGlobal)
        Me.TabPage3.Controls.Add(Me.TxtNeto)
        Me.TabPage3.Controls.Add(Me.TxtPoriva)
        Me.TabPage3.Controls.Add(Me.TxtIva)
        Me.TabPage3.Controls.Add(Me.TxtTotal)
        Me.TabPage3.Controls.Add(Me.TxtExento)
        Me.TabPage3.Controls.Add(Me.TxtImpAdi)
        Me.TabPage3.Controls.Add(Me.LblSubtotal)
        Me.TabPage3.Controls.Add(Me.LblDescuento)
        Me.TabPage3.Controls.Add(Me.LblNeto)
        Me.TabPage3.Controls.Add(Me.LblPoriva)
        Me.TabPage3.Controls.Add(Me.LblIva)
        Me.TabPage3.Controls.Add(Me.LblTotal)
        Me.TabPage3.Controls.Add(Me.LblExento)
        Me.TabPage3.Controls.Add(Me.LblImpAdi)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Text = "Totales"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TxtComent1)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Text = "Observaciones"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.BtnDatosExportacion)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Text = "Exportación"
        '
        'Cmb_TipoDoctoGrupo
        '
        Me.Cmb_TipoDoctoGrupo.Location = New System.Drawing.Point(110, 12)
        Me.Cmb_TipoDoctoGrupo.Name = "Cmb_TipoDoctoGrupo"
        Me.Cmb_TipoDoctoGrupo.Size = New System.Drawing.Size(200, 21)
        Me.Cmb_TipoDoctoGrupo.TabIndex = 6
        '
        'Cmb_TipoDocto
        '
        Me.Cmb_TipoDocto.Location = New System.Drawing.Point(110, 41)
        Me.Cmb_TipoDocto.Name = "Cmb_TipoDocto"
        Me.Cmb_TipoDocto.Size = New System.Drawing.Size(200, 21)
        Me.Cmb_TipoDocto.TabIndex = 7
        '
        'txtNuminv
        '
        Me.txtNuminv.Location = New System.Drawing.Point(110, 70)
        Me.txtNuminv.Name = "txtNuminv"
        Me.txtNuminv.Size = New System.Drawing.Size(200, 20)
        Me.txtNuminv.TabIndex = 8
        '
        'txtRutcte
        '
        Me.txtRutcte.Location = New System.Drawing.Point(110, 98)
        Me.txtRutcte.Name = "txtRutcte"
        Me.txtRutcte.Size = New System.Drawing.Size(200, 20)
        Me.txtRutcte.TabIndex = 9
        '
        'txtDigver
        '
        Me.txtDigver.Location = New System.Drawing.Point(110, 126)
        Me.txtDigver.Name = "txtDigver"
        Me.txtDigver.Size = New System.Drawing.Size(200, 20)
        Me.txtDigver.TabIndex = 10
        '
        'txtNomcte
        '
        Me.txtNomcte.Location = New System.Drawing.Point(110, 154)
        Me.txtNomcte.Name = "txtNomcte"
        Me.txtNomcte.Size = New System.Drawing.Size(200, 20)
        Me.txtNomcte.TabIndex = 11
        '
        'CmbCodSucCliente
        '
        Me.CmbCodSucCliente.Location = New System.Drawing.Point(110, 182)
        Me.CmbCodSucCliente.Name = "CmbCodSucCliente"
        Me.CmbCodSucCliente.Size = New System.Drawing.Size(200, 21)
        Me.CmbCodSucCliente.TabIndex = 12
        '
        'CmbCodlocEmpresa
        '
        Me.CmbCodlocEmpresa.Location = New System.Drawing.Point(110, 211)
        Me.CmbCodlocEmpresa.Name = "CmbCodlocEmpresa"
        Me.CmbCodlocEmpresa.Size = New System.Drawing.Size(200, 21)
        Me.CmbCodlocEmpresa.TabIndex = 13
        '
        'CmbCodlis
        '
        Me.CmbCodlis.Location = New System.Drawing.Point(110, 240)
        Me.CmbCodlis.Name = "CmbCodlis"
        Me.CmbCodlis.Size = New System.Drawing.Size(200, 21)
        Me.CmbCodlis.TabIndex = 14
        '
        'DgvReferencias
        '
        Me.DgvReferencias.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvReferencias.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnTipoRef, Me.ColumnNumRefNuminv, Me.ColumnRefFEcha})
        Me.DgvReferencias.Location = New System.Drawing.Point(12, 12)
        Me.DgvReferencias.Name = "DgvReferencias"
        Me.DgvReferencias.Size = New System.Drawing.Size(560, 150)
        Me.DgvReferencias.TabIndex = 15
        '
        'LblMotivo
        '
        Me.LblMotivo.Location = New System.Drawing.Point(220, 173)
        Me.LblMotivo.Name = "LblMotivo"
        Me.LblMotivo.Size = New System.Drawing.Size(95, 20)
        Me.LblMotivo.Text = "Motivo nota"
        '
        'CmbMotivo
        '
        Me.CmbMotivo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMotivo.Items.AddRange(New Object() {"ANULA DOCUMENTO", "CORRIGE TEXTO", "CORRIGE MONTOS"})
        Me.CmbMotivo.Location = New System.Drawing.Point(320, 172)
        Me.CmbMotivo.Name = "CmbMotivo"
        Me.CmbMotivo.Size = New System.Drawing.Size(200, 21)
        Me.CmbMotivo.TabIndex = 49
        '
        'ColumnTipoRef
        '
        Me.ColumnTipoRef.HeaderText = "Tipo"
        Me.ColumnTipoRef.Name = "ColumnTipoRef"
        '
        'ColumnNumRefNuminv
        '
        Me.ColumnNumRefNuminv.HeaderText = "Número"
        Me.ColumnNumRefNuminv.Name = "ColumnNumRefNuminv"
        '
        'ColumnRefFEcha
        '
        Me.ColumnRefFEcha.HeaderText = "Fecha"
        Me.ColumnRefFEcha.Name = "ColumnRefFEcha"
        '
        'TxtSubtotal
        '
        Me.TxtSubtotal.Location = New System.Drawing.Point(110, 12)
        Me.TxtSubtotal.Name = "TxtSubtotal"
        Me.TxtSubtotal.Size = New System.Drawing.Size(200, 20)
        Me.TxtSubtotal.TabIndex = 19
        '
        'TxtMontoDescuentoGlobal
        '
        Me.TxtMontoDescuentoGlobal.Location = New System.Drawing.Point(110, 40)
        Me.TxtMontoDescuentoGlobal.Name = "TxtMontoDescuentoGlobal"
        Me.TxtMontoDescuentoGlobal.Size = New System.Drawing.Size(200, 20)
        Me.TxtMontoDescuentoGlobal.TabIndex = 20
        '
        'TxtNeto
        '
        Me.TxtNeto.Location = New System.Drawing.Point(110, 68)
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.Size = New System.Drawing.Size(200, 20)
        Me.TxtNeto.TabIndex = 21
        '
        'TxtPoriva
        '
        Me.TxtPoriva.Location = New System.Drawing.Point(110, 96)
        Me.TxtPoriva.Name = "TxtPoriva"
        Me.TxtPoriva.Size = New System.Drawing.Size(200, 20)
        Me.TxtPoriva.TabIndex = 22
        '
        'TxtIva
        '
        Me.TxtIva.Location = New System.Drawing.Point(110, 124)
        Me.TxtIva.Name = "TxtIva"
        Me.TxtIva.Size = New System.Drawing.Size(200, 20)
        Me.TxtIva.TabIndex = 23
        '
        'TxtTotal
        '
        Me.TxtTotal.Location = New System.Drawing.Point(110, 152)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.Size = New System.Drawing.Size(200, 20)
        Me.TxtTotal.TabIndex = 24
        '
        'TxtComent1
        '
        Me.TxtComent1.Location = New System.Drawing.Point(12, 12)
        Me.TxtComent1.Name = "TxtComent1"
        Me.TxtComent1.Size = New System.Drawing.Size(200, 20)
        Me.TxtComent1.TabIndex = 25
        '
        'DtpFecdoc
        '
        Me.DtpFecdoc.Location = New System.Drawing.Point(430, 12)
        Me.DtpFecdoc.Name = "DtpFecdoc"
        Me.DtpFecdoc.Size = New System.Drawing.Size(200, 20)
        Me.DtpFecdoc.TabIndex = 30
        Me.DtpFecdoc.Format = DevComponents.Editors.eDateTimePickerFormat.[Short]
        '
        'CmbCodpag
        '
        Me.CmbCodpag.Location = New System.Drawing.Point(430, 41)
        Me.CmbCodpag.Name = "CmbCodpag"
        Me.CmbCodpag.Size = New System.Drawing.Size(200, 21)
        Me.CmbCodpag.TabIndex = 31
        Me.CmbCodpag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'CmbCodven
        '
        Me.CmbCodven.Location = New System.Drawing.Point(430, 70)
        Me.CmbCodven.Name = "CmbCodven"
        Me.CmbCodven.Size = New System.Drawing.Size(200, 21)
        Me.CmbCodven.TabIndex = 32
        Me.CmbCodven.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'BtnCliente
        '
        Me.BtnCliente.Location = New System.Drawing.Point(430, 96)
        Me.BtnCliente.Name = "BtnCliente"
        Me.BtnCliente.Size = New System.Drawing.Size(90, 26)
        Me.BtnCliente.TabIndex = 33
        Me.BtnCliente.Text = "Cliente..."
        '
        'BtnReferencias
        '
        Me.BtnReferencias.Location = New System.Drawing.Point(12, 170)
        Me.BtnReferencias.Name = "BtnReferencias"
        Me.BtnReferencias.Size = New System.Drawing.Size(90, 26)
        Me.BtnReferencias.TabIndex = 34
        Me.BtnReferencias.Text = "Referencia..."
        '
        'BtnLineasNC
        '
        Me.BtnLineasNC.Location = New System.Drawing.Point(108, 170)
        Me.BtnLineasNC.Name = "BtnLineasNC"
        Me.BtnLineasNC.Size = New System.Drawing.Size(90, 26)
        Me.BtnLineasNC.TabIndex = 48
        Me.BtnLineasNC.Text = "Líneas NC..."
        '
        'BtnDatosExportacion
        '
        Me.BtnDatosExportacion.Location = New System.Drawing.Point(12, 12)
        Me.BtnDatosExportacion.Name = "BtnDatosExportacion"
        Me.BtnDatosExportacion.Size = New System.Drawing.Size(150, 26)
        Me.BtnDatosExportacion.TabIndex = 49
        Me.BtnDatosExportacion.Text = "Datos de exportación..."
        '
        'TxtExento
        '
        Me.TxtExento.Location = New System.Drawing.Point(430, 12)
        Me.TxtExento.Name = "TxtExento"
        Me.TxtExento.Size = New System.Drawing.Size(200, 20)
        Me.TxtExento.TabIndex = 35
        Me.TxtExento.ReadOnly = True
        Me.TxtExento.Text = "0"
        '
        'TxtImpAdi
        '
        Me.TxtImpAdi.Location = New System.Drawing.Point(430, 40)
        Me.TxtImpAdi.Name = "TxtImpAdi"
        Me.TxtImpAdi.Size = New System.Drawing.Size(200, 20)
        Me.TxtImpAdi.TabIndex = 36
        Me.TxtImpAdi.ReadOnly = True
        '
        'DgvDetalle
        '
        Me.DgvDetalle.Location = New System.Drawing.Point(12, 318)
        Me.DgvDetalle.Name = "DgvDetalle"
        Me.DgvDetalle.Size = New System.Drawing.Size(760, 180)
        Me.DgvDetalle.TabIndex = 37
        Me.DgvDetalle.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DgvDetalle.AllowUserToAddRows = False
        '
        'BtnNuevo
        '
        Me.BtnNuevo.Location = New System.Drawing.Point(12, 506)
        Me.BtnNuevo.Name = "BtnNuevo"
        Me.BtnNuevo.Size = New System.Drawing.Size(90, 26)
        Me.BtnNuevo.TabIndex = 40
        Me.BtnNuevo.Text = "Nuevo"
        '
        'BtnArticulos
        '
        Me.BtnArticulos.Location = New System.Drawing.Point(108, 506)
        Me.BtnArticulos.Name = "BtnArticulos"
        Me.BtnArticulos.Size = New System.Drawing.Size(90, 26)
        Me.BtnArticulos.TabIndex = 41
        Me.BtnArticulos.Text = "Artículos..."
        '
        'BtnGrabar
        '
        Me.BtnGrabar.Location = New System.Drawing.Point(204, 506)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(90, 26)
        Me.BtnGrabar.TabIndex = 42
        Me.BtnGrabar.Text = "Grabar"
        '
        'BtnEliminar
        '
        Me.BtnEliminar.Location = New System.Drawing.Point(300, 506)
        Me.BtnEliminar.Name = "BtnEliminar"
        Me.BtnEliminar.Size = New System.Drawing.Size(90, 26)
        Me.BtnEliminar.TabIndex = 43
        Me.BtnEliminar.Text = "Eliminar"
        '
        'BtnImprimir
        '
        Me.BtnImprimir.Location = New System.Drawing.Point(396, 506)
        Me.BtnImprimir.Name = "BtnImprimir"
        Me.BtnImprimir.Size = New System.Drawing.Size(90, 26)
        Me.BtnImprimir.TabIndex = 44
        Me.BtnImprimir.Text = "Imprimir"
        '
        'BtnDte
        '
        Me.BtnDte.Location = New System.Drawing.Point(492, 506)
        Me.BtnDte.Name = "BtnDte"
        Me.BtnDte.Size = New System.Drawing.Size(90, 26)
        Me.BtnDte.TabIndex = 45
        Me.BtnDte.Text = "Emitir DTE"
        '
        'LblEstado
        '
        Me.LblEstado.Location = New System.Drawing.Point(600, 506)
        Me.LblEstado.Name = "LblEstado"
        Me.LblEstado.Size = New System.Drawing.Size(170, 26)
        Me.LblEstado.TabIndex = 47
        '
        'LblGrupo
        '
        Me.LblGrupo.Location = New System.Drawing.Point(12, 12)
        Me.LblGrupo.Name = "LblGrupo"
        Me.LblGrupo.Size = New System.Drawing.Size(95, 20)
        Me.LblGrupo.Text = "Grupo"
        '
        'LblTipo
        '
        Me.LblTipo.Location = New System.Drawing.Point(12, 41)
        Me.LblTipo.Name = "LblTipo"
        Me.LblTipo.Size = New System.Drawing.Size(95, 20)
        Me.LblTipo.Text = "Tipo"
        '
        'LblNumero
        '
        Me.LblNumero.Location = New System.Drawing.Point(12, 70)
        Me.LblNumero.Name = "LblNumero"
        Me.LblNumero.Size = New System.Drawing.Size(95, 20)
        Me.LblNumero.Text = "Número"
        '
        'LblRut
        '
        Me.LblRut.Location = New System.Drawing.Point(12, 98)
        Me.LblRut.Name = "LblRut"
        Me.LblRut.Size = New System.Drawing.Size(95, 20)
        Me.LblRut.Text = "RUT cliente"
        '
        'LblDigito
        '
        Me.LblDigito.Location = New System.Drawing.Point(12, 126)
        Me.LblDigito.Name = "LblDigito"
        Me.LblDigito.Size = New System.Drawing.Size(95, 20)
        Me.LblDigito.Text = "Dígito"
        '
        'LblNombre
        '
        Me.LblNombre.Location = New System.Drawing.Point(12, 154)
        Me.LblNombre.Name = "LblNombre"
        Me.LblNombre.Size = New System.Drawing.Size(95, 20)
        Me.LblNombre.Text = "Nombre"
        '
        'LblSucursal
        '
        Me.LblSucursal.Location = New System.Drawing.Point(12, 182)
        Me.LblSucursal.Name = "LblSucursal"
        Me.LblSucursal.Size = New System.Drawing.Size(95, 20)
        Me.LblSucursal.Text = "Sucursal cliente"
        '
        'LblLocal
        '
        Me.LblLocal.Location = New System.Drawing.Point(12, 211)
        Me.LblLocal.Name = "LblLocal"
        Me.LblLocal.Size = New System.Drawing.Size(95, 20)
        Me.LblLocal.Text = "Local"
        '
        'LblLista
        '
        Me.LblLista.Location = New System.Drawing.Point(12, 240)
        Me.LblLista.Name = "LblLista"
        Me.LblLista.Size = New System.Drawing.Size(95, 20)
        Me.LblLista.Text = "Lista precios"
        '
        'LblFecha
        '
        Me.LblFecha.Location = New System.Drawing.Point(330, 12)
        Me.LblFecha.Name = "LblFecha"
        Me.LblFecha.Size = New System.Drawing.Size(95, 20)
        Me.LblFecha.Text = "Fecha"
        '
        'LblPago
        '
        Me.LblPago.Location = New System.Drawing.Point(330, 41)
        Me.LblPago.Name = "LblPago"
        Me.LblPago.Size = New System.Drawing.Size(95, 20)
        Me.LblPago.Text = "Cond. pago"
        '
        'LblVendedor
        '
        Me.LblVendedor.Location = New System.Drawing.Point(330, 70)
        Me.LblVendedor.Name = "LblVendedor"
        Me.LblVendedor.Size = New System.Drawing.Size(95, 20)
        Me.LblVendedor.Text = "Vendedor"
        '
        'LblSubtotal
        '
        Me.LblSubtotal.Location = New System.Drawing.Point(12, 12)
        Me.LblSubtotal.Name = "LblSubtotal"
        Me.LblSubtotal.Size = New System.Drawing.Size(95, 20)
        Me.LblSubtotal.Text = "Subtotal"
        '
        'LblDescuento
        '
        Me.LblDescuento.Location = New System.Drawing.Point(12, 40)
        Me.LblDescuento.Name = "LblDescuento"
        Me.LblDescuento.Size = New System.Drawing.Size(95, 20)
        Me.LblDescuento.Text = "Descuento"
        '
        'LblNeto
        '
        Me.LblNeto.Location = New System.Drawing.Point(12, 68)
        Me.LblNeto.Name = "LblNeto"
        Me.LblNeto.Size = New System.Drawing.Size(95, 20)
        Me.LblNeto.Text = "Neto"
        '
        'LblPoriva
        '
        Me.LblPoriva.Location = New System.Drawing.Point(12, 96)
        Me.LblPoriva.Name = "LblPoriva"
        Me.LblPoriva.Size = New System.Drawing.Size(95, 20)
        Me.LblPoriva.Text = "% IVA"
        '
        'LblIva
        '
        Me.LblIva.Location = New System.Drawing.Point(12, 124)
        Me.LblIva.Name = "LblIva"
        Me.LblIva.Size = New System.Drawing.Size(95, 20)
        Me.LblIva.Text = "IVA"
        '
        'LblTotal
        '
        Me.LblTotal.Location = New System.Drawing.Point(12, 152)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(95, 20)
        Me.LblTotal.Text = "Total"
        '
        'LblExento
        '
        Me.LblExento.Location = New System.Drawing.Point(330, 12)
        Me.LblExento.Name = "LblExento"
        Me.LblExento.Size = New System.Drawing.Size(95, 20)
        Me.LblExento.Text = "Exento"
        '
        'LblImpAdi
        '
        Me.LblImpAdi.Location = New System.Drawing.Point(330, 40)
        Me.LblImpAdi.Name = "LblImpAdi"
        Me.LblImpAdi.Size = New System.Drawing.Size(95, 20)
        Me.LblImpAdi.Text = "Imp. adicional"
        '
        'FrmDocumentos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 540)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.DgvDetalle)
        Me.Controls.Add(Me.BtnNuevo)
        Me.Controls.Add(Me.BtnArticulos)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Controls.Add(Me.BtnEliminar)
        Me.Controls.Add(Me.BtnImprimir)
        Me.Controls.Add(Me.BtnDte)
        Me.Controls.Add(Me.LblEstado)
        Me.Name = "FrmDocumentos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Documentos"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        CType(Me.DgvReferencias, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DgvDetalle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Cmb_TipoDoctoGrupo As System.Windows.Forms.ComboBox
    Friend WithEvents Cmb_TipoDocto As System.Windows.Forms.ComboBox
    Friend WithEvents txtNuminv As System.Windows.Forms.TextBox
    Friend WithEvents txtRutcte As System.Windows.Forms.TextBox
    Friend WithEvents txtDigver As System.Windows.Forms.TextBox
    Friend WithEvents txtNomcte As System.Windows.Forms.TextBox
    Friend WithEvents CmbCodSucCliente As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCodlocEmpresa As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCodlis As System.Windows.Forms.ComboBox
    Friend WithEvents DgvReferencias As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnTipoRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnNumRefNuminv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnRefFEcha As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TxtSubtotal As System.Windows.Forms.TextBox
    Friend WithEvents TxtMontoDescuentoGlobal As System.Windows.Forms.TextBox
    Friend WithEvents TxtNeto As System.Windows.Forms.TextBox
    Friend WithEvents TxtPoriva As System.Windows.Forms.TextBox
    Friend WithEvents TxtIva As System.Windows.Forms.TextBox
    Friend WithEvents TxtTotal As System.Windows.Forms.TextBox
    Friend WithEvents TxtComent1 As System.Windows.Forms.TextBox
    Friend WithEvents DtpFecdoc As DevComponents.Editors.DateTimeAdv.DateTimeInput
    Friend WithEvents CmbCodpag As System.Windows.Forms.ComboBox
    Friend WithEvents CmbCodven As System.Windows.Forms.ComboBox
    Friend WithEvents DgvDetalle As System.Windows.Forms.DataGridView
    Friend WithEvents TxtExento As System.Windows.Forms.TextBox
    Friend WithEvents TxtImpAdi As System.Windows.Forms.TextBox
    Friend WithEvents BtnNuevo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnEliminar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnImprimir As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnDte As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnArticulos As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnCliente As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnReferencias As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnLineasNC As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnDatosExportacion As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LblEstado As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblGrupo As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblTipo As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblNumero As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblRut As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblDigito As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblNombre As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblSucursal As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblLocal As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblLista As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblFecha As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblPago As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblVendedor As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblSubtotal As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblDescuento As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblNeto As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblPoriva As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblIva As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblTotal As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblExento As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblImpAdi As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbMotivo As System.Windows.Forms.ComboBox
    Friend WithEvents LblMotivo As DevComponents.DotNetBar.LabelX
End Class
