<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmParametros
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
        Me.GrpVentas = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LblIva = New DevComponents.DotNetBar.LabelX()
        Me.TxtIva = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.ChkFechaFija = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.LblFecha = New DevComponents.DotNetBar.LabelX()
        Me.TxtFecha = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblDescGlobal = New DevComponents.DotNetBar.LabelX()
        Me.TxtDescGlobal = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblDescLineal = New DevComponents.DotNetBar.LabelX()
        Me.TxtDescLineal = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblComent = New DevComponents.DotNetBar.LabelX()
        Me.TxtComent = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.GrpInventario = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LblLarFam = New DevComponents.DotNetBar.LabelX()
        Me.TxtLarFam = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblLarSub = New DevComponents.DotNetBar.LabelX()
        Me.TxtLarSub = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblLarArt = New DevComponents.DotNetBar.LabelX()
        Me.TxtLarArt = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.ChkManejaSerie = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GrpCotizaciones = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LblDiasVal = New DevComponents.DotNetBar.LabelX()
        Me.TxtDiasVal = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblMaxDescuento = New DevComponents.DotNetBar.LabelX()
        Me.TxtMaxDescuento = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.ChkCotObligatoria = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GrpContabilidad = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LblPeriodoCon = New DevComponents.DotNetBar.LabelX()
        Me.TxtPeriodoCon = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblMesCon = New DevComponents.DotNetBar.LabelX()
        Me.TxtMesCon = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.ChkFechaFijaCon = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.GrpCorreo = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.LblSmtpServidor = New DevComponents.DotNetBar.LabelX()
        Me.TxtSmtpServidor = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblSmtpPuerto = New DevComponents.DotNetBar.LabelX()
        Me.TxtSmtpPuerto = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblSmtpUsuario = New DevComponents.DotNetBar.LabelX()
        Me.TxtSmtpUsuario = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.LblSmtpClave = New DevComponents.DotNetBar.LabelX()
        Me.TxtSmtpClave = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnSalir = New DevComponents.DotNetBar.ButtonX()
        Me.GrpVentas.SuspendLayout()
        Me.GrpInventario.SuspendLayout()
        Me.GrpCotizaciones.SuspendLayout()
        Me.GrpContabilidad.SuspendLayout()
        Me.GrpCorreo.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrpVentas
        '
        Me.GrpVentas.Controls.Add(Me.LblIva)
        Me.GrpVentas.Controls.Add(Me.TxtIva)
        Me.GrpVentas.Controls.Add(Me.ChkFechaFija)
        Me.GrpVentas.Controls.Add(Me.LblFecha)
        Me.GrpVentas.Controls.Add(Me.TxtFecha)
        Me.GrpVentas.Controls.Add(Me.LblDescGlobal)
        Me.GrpVentas.Controls.Add(Me.TxtDescGlobal)
        Me.GrpVentas.Controls.Add(Me.LblDescLineal)
        Me.GrpVentas.Controls.Add(Me.TxtDescLineal)
        Me.GrpVentas.Controls.Add(Me.LblComent)
        Me.GrpVentas.Controls.Add(Me.TxtComent)
        Me.GrpVentas.Location = New System.Drawing.Point(12, 12)
        Me.GrpVentas.Name = "GrpVentas"
        Me.GrpVentas.Size = New System.Drawing.Size(300, 230)
        Me.GrpVentas.TabIndex = 0
        Me.GrpVentas.Text = "Ventas"
        '
        'LblIva
        '
        Me.LblIva.Location = New System.Drawing.Point(10, 24)
        Me.LblIva.Name = "LblIva"
        Me.LblIva.Size = New System.Drawing.Size(140, 20)
        Me.LblIva.TabIndex = 1
        Me.LblIva.Text = "I.V.A. %"
        '
        'TxtIva
        '
        Me.TxtIva.Location = New System.Drawing.Point(160, 24)
        Me.TxtIva.Name = "TxtIva"
        Me.TxtIva.Size = New System.Drawing.Size(120, 20)
        Me.TxtIva.TabIndex = 2
        '
        'ChkFechaFija
        '
        Me.ChkFechaFija.Location = New System.Drawing.Point(10, 54)
        Me.ChkFechaFija.Name = "ChkFechaFija"
        Me.ChkFechaFija.Size = New System.Drawing.Size(270, 20)
        Me.ChkFechaFija.TabIndex = 3
        Me.ChkFechaFija.Text = "Fecha fija"
        '
        'LblFecha
        '
        Me.LblFecha.Location = New System.Drawing.Point(10, 84)
        Me.LblFecha.Name = "LblFecha"
        Me.LblFecha.Size = New System.Drawing.Size(140, 20)
        Me.LblFecha.TabIndex = 4
        Me.LblFecha.Text = "Fecha"
        '
        'TxtFecha
        '
        Me.TxtFecha.Location = New System.Drawing.Point(160, 84)
        Me.TxtFecha.Name = "TxtFecha"
        Me.TxtFecha.Size = New System.Drawing.Size(120, 20)
        Me.TxtFecha.TabIndex = 5
        '
        'LblDescGlobal
        '
        Me.LblDescGlobal.Location = New System.Drawing.Point(10, 114)
        Me.LblDescGlobal.Name = "LblDescGlobal"
        Me.LblDescGlobal.Size = New System.Drawing.Size(140, 20)
        Me.LblDescGlobal.TabIndex = 6
        Me.LblDescGlobal.Text = "Desc. máx. global %"
        '
        'TxtDescGlobal
        '
        Me.TxtDescGlobal.Location = New System.Drawing.Point(160, 114)
        Me.TxtDescGlobal.Name = "TxtDescGlobal"
        Me.TxtDescGlobal.Size = New System.Drawing.Size(120, 20)
        Me.TxtDescGlobal.TabIndex = 7
        '
        'LblDescLineal
        '
        Me.LblDescLineal.Location = New System.Drawing.Point(10, 144)
        Me.LblDescLineal.Name = "LblDescLineal"
        Me.LblDescLineal.Size = New System.Drawing.Size(140, 20)
        Me.LblDescLineal.TabIndex = 8
        Me.LblDescLineal.Text = "Desc. máx. por línea %"
        '
        'TxtDescLineal
        '
        Me.TxtDescLineal.Location = New System.Drawing.Point(160, 144)
        Me.TxtDescLineal.Name = "TxtDescLineal"
        Me.TxtDescLineal.Size = New System.Drawing.Size(120, 20)
        Me.TxtDescLineal.TabIndex = 9
        '
        'LblComent
        '
        Me.LblComent.Location = New System.Drawing.Point(10, 174)
        Me.LblComent.Name = "LblComent"
        Me.LblComent.Size = New System.Drawing.Size(140, 20)
        Me.LblComent.TabIndex = 10
        Me.LblComent.Text = "Comentario"
        '
        'TxtComent
        '
        Me.TxtComent.Location = New System.Drawing.Point(160, 174)
        Me.TxtComent.Name = "TxtComent"
        Me.TxtComent.Size = New System.Drawing.Size(120, 20)
        Me.TxtComent.TabIndex = 11
        '
        'GrpInventario
        '
        Me.GrpInventario.Controls.Add(Me.LblLarFam)
        Me.GrpInventario.Controls.Add(Me.TxtLarFam)
        Me.GrpInventario.Controls.Add(Me.LblLarSub)
        Me.GrpInventario.Controls.Add(Me.TxtLarSub)
        Me.GrpInventario.Controls.Add(Me.LblLarArt)
        Me.GrpInventario.Controls.Add(Me.TxtLarArt)
        Me.GrpInventario.Controls.Add(Me.ChkManejaSerie)
        Me.GrpInventario.Location = New System.Drawing.Point(324, 12)
        Me.GrpInventario.Name = "GrpInventario"
        Me.GrpInventario.Size = New System.Drawing.Size(250, 230)
        Me.GrpInventario.TabIndex = 12
        Me.GrpInventario.Text = "Inventario"
        '
        'LblLarFam
        '
        Me.LblLarFam.Location = New System.Drawing.Point(10, 24)
        Me.LblLarFam.Name = "LblLarFam"
        Me.LblLarFam.Size = New System.Drawing.Size(130, 20)
        Me.LblLarFam.TabIndex = 13
        Me.LblLarFam.Text = "Largo familia"
        '
        'TxtLarFam
        '
        Me.TxtLarFam.Location = New System.Drawing.Point(150, 24)
        Me.TxtLarFam.Name = "TxtLarFam"
        Me.TxtLarFam.Size = New System.Drawing.Size(80, 20)
        Me.TxtLarFam.TabIndex = 14
        '
        'LblLarSub
        '
        Me.LblLarSub.Location = New System.Drawing.Point(10, 54)
        Me.LblLarSub.Name = "LblLarSub"
        Me.LblLarSub.Size = New System.Drawing.Size(130, 20)
        Me.LblLarSub.TabIndex = 15
        Me.LblLarSub.Text = "Largo subfamilia"
        '
        'TxtLarSub
        '
        Me.TxtLarSub.Location = New System.Drawing.Point(150, 54)
        Me.TxtLarSub.Name = "TxtLarSub"
        Me.TxtLarSub.Size = New System.Drawing.Size(80, 20)
        Me.TxtLarSub.TabIndex = 16
        '
        'LblLarArt
        '
        Me.LblLarArt.Location = New System.Drawing.Point(10, 84)
        Me.LblLarArt.Name = "LblLarArt"
        Me.LblLarArt.Size = New System.Drawing.Size(130, 20)
        Me.LblLarArt.TabIndex = 17
        Me.LblLarArt.Text = "Largo artículo"
        '
        'TxtLarArt
        '
        Me.TxtLarArt.Location = New System.Drawing.Point(150, 84)
        Me.TxtLarArt.Name = "TxtLarArt"
        Me.TxtLarArt.Size = New System.Drawing.Size(80, 20)
        Me.TxtLarArt.TabIndex = 18
        '
        'ChkManejaSerie
        '
        Me.ChkManejaSerie.Location = New System.Drawing.Point(10, 114)
        Me.ChkManejaSerie.Name = "ChkManejaSerie"
        Me.ChkManejaSerie.Size = New System.Drawing.Size(220, 20)
        Me.ChkManejaSerie.TabIndex = 19
        Me.ChkManejaSerie.Text = "Maneja series"
        '
        'GrpCotizaciones
        '
        Me.GrpCotizaciones.Controls.Add(Me.LblDiasVal)
        Me.GrpCotizaciones.Controls.Add(Me.TxtDiasVal)
        Me.GrpCotizaciones.Controls.Add(Me.LblMaxDescuento)
        Me.GrpCotizaciones.Controls.Add(Me.TxtMaxDescuento)
        Me.GrpCotizaciones.Controls.Add(Me.ChkCotObligatoria)
        Me.GrpCotizaciones.Location = New System.Drawing.Point(586, 12)
        Me.GrpCotizaciones.Name = "GrpCotizaciones"
        Me.GrpCotizaciones.Size = New System.Drawing.Size(250, 230)
        Me.GrpCotizaciones.TabIndex = 20
        Me.GrpCotizaciones.Text = "Cotizaciones"
        '
        'LblDiasVal
        '
        Me.LblDiasVal.Location = New System.Drawing.Point(10, 24)
        Me.LblDiasVal.Name = "LblDiasVal"
        Me.LblDiasVal.Size = New System.Drawing.Size(130, 20)
        Me.LblDiasVal.TabIndex = 21
        Me.LblDiasVal.Text = "Días de validez"
        '
        'TxtDiasVal
        '
        Me.TxtDiasVal.Location = New System.Drawing.Point(150, 24)
        Me.TxtDiasVal.Name = "TxtDiasVal"
        Me.TxtDiasVal.Size = New System.Drawing.Size(80, 20)
        Me.TxtDiasVal.TabIndex = 22
        '
        'LblMaxDescuento
        '
        Me.LblMaxDescuento.Location = New System.Drawing.Point(10, 54)
        Me.LblMaxDescuento.Name = "LblMaxDescuento"
        Me.LblMaxDescuento.Size = New System.Drawing.Size(130, 20)
        Me.LblMaxDescuento.TabIndex = 23
        Me.LblMaxDescuento.Text = "Desc. máx. %"
        '
        'TxtMaxDescuento
        '
        Me.TxtMaxDescuento.Location = New System.Drawing.Point(150, 54)
        Me.TxtMaxDescuento.Name = "TxtMaxDescuento"
        Me.TxtMaxDescuento.Size = New System.Drawing.Size(80, 20)
        Me.TxtMaxDescuento.TabIndex = 24
        '
        'ChkCotObligatoria
        '
        Me.ChkCotObligatoria.Location = New System.Drawing.Point(10, 84)
        Me.ChkCotObligatoria.Name = "ChkCotObligatoria"
        Me.ChkCotObligatoria.Size = New System.Drawing.Size(220, 20)
        Me.ChkCotObligatoria.TabIndex = 25
        Me.ChkCotObligatoria.Text = "Cotización obligatoria"
        '
        'GrpContabilidad
        '
        Me.GrpContabilidad.Controls.Add(Me.LblPeriodoCon)
        Me.GrpContabilidad.Controls.Add(Me.TxtPeriodoCon)
        Me.GrpContabilidad.Controls.Add(Me.LblMesCon)
        Me.GrpContabilidad.Controls.Add(Me.TxtMesCon)
        Me.GrpContabilidad.Controls.Add(Me.ChkFechaFijaCon)
        Me.GrpContabilidad.Location = New System.Drawing.Point(848, 12)
        Me.GrpContabilidad.Name = "GrpContabilidad"
        Me.GrpContabilidad.Size = New System.Drawing.Size(250, 230)
        Me.GrpContabilidad.TabIndex = 26
        Me.GrpContabilidad.Text = "Contabilidad"
        '
        'LblPeriodoCon
        '
        Me.LblPeriodoCon.Location = New System.Drawing.Point(10, 24)
        Me.LblPeriodoCon.Name = "LblPeriodoCon"
        Me.LblPeriodoCon.Size = New System.Drawing.Size(130, 20)
        Me.LblPeriodoCon.TabIndex = 27
        Me.LblPeriodoCon.Text = "Período"
        '
        'TxtPeriodoCon
        '
        Me.TxtPeriodoCon.Location = New System.Drawing.Point(150, 24)
        Me.TxtPeriodoCon.Name = "TxtPeriodoCon"
        Me.TxtPeriodoCon.Size = New System.Drawing.Size(80, 20)
        Me.TxtPeriodoCon.TabIndex = 28
        '
        'LblMesCon
        '
        Me.LblMesCon.Location = New System.Drawing.Point(10, 54)
        Me.LblMesCon.Name = "LblMesCon"
        Me.LblMesCon.Size = New System.Drawing.Size(130, 20)
        Me.LblMesCon.TabIndex = 29
        Me.LblMesCon.Text = "Mes"
        '
        'TxtMesCon
        '
        Me.TxtMesCon.Location = New System.Drawing.Point(150, 54)
        Me.TxtMesCon.Name = "TxtMesCon"
        Me.TxtMesCon.Size = New System.Drawing.Size(80, 20)
        Me.TxtMesCon.TabIndex = 30
        '
        'ChkFechaFijaCon
        '
        Me.ChkFechaFijaCon.Location = New System.Drawing.Point(10, 84)
        Me.ChkFechaFijaCon.Name = "ChkFechaFijaCon"
        Me.ChkFechaFijaCon.Size = New System.Drawing.Size(220, 20)
        Me.ChkFechaFijaCon.TabIndex = 31
        Me.ChkFechaFijaCon.Text = "Fecha fija"
        '
        'GrpCorreo
        '
        Me.GrpCorreo.Controls.Add(Me.LblSmtpServidor)
        Me.GrpCorreo.Controls.Add(Me.TxtSmtpServidor)
        Me.GrpCorreo.Controls.Add(Me.LblSmtpPuerto)
        Me.GrpCorreo.Controls.Add(Me.TxtSmtpPuerto)
        Me.GrpCorreo.Controls.Add(Me.LblSmtpUsuario)
        Me.GrpCorreo.Controls.Add(Me.TxtSmtpUsuario)
        Me.GrpCorreo.Controls.Add(Me.LblSmtpClave)
        Me.GrpCorreo.Controls.Add(Me.TxtSmtpClave)
        Me.GrpCorreo.Location = New System.Drawing.Point(12, 254)
        Me.GrpCorreo.Name = "GrpCorreo"
        Me.GrpCorreo.Size = New System.Drawing.Size(562, 110)
        Me.GrpCorreo.TabIndex = 34
        Me.GrpCorreo.Text = "Correo"
        '
        'LblSmtpServidor
        '
        Me.LblSmtpServidor.Location = New System.Drawing.Point(10, 24)
        Me.LblSmtpServidor.Name = "LblSmtpServidor"
        Me.LblSmtpServidor.Size = New System.Drawing.Size(100, 20)
        Me.LblSmtpServidor.TabIndex = 35
        Me.LblSmtpServidor.Text = "Servidor SMTP"
        '
        'TxtSmtpServidor
        '
        Me.TxtSmtpServidor.Location = New System.Drawing.Point(110, 24)
        Me.TxtSmtpServidor.Name = "TxtSmtpServidor"
        Me.TxtSmtpServidor.Size = New System.Drawing.Size(150, 20)
        Me.TxtSmtpServidor.TabIndex = 36
        '
        'LblSmtpPuerto
        '
        Me.LblSmtpPuerto.Location = New System.Drawing.Point(290, 24)
        Me.LblSmtpPuerto.Name = "LblSmtpPuerto"
        Me.LblSmtpPuerto.Size = New System.Drawing.Size(100, 20)
        Me.LblSmtpPuerto.TabIndex = 37
        Me.LblSmtpPuerto.Text = "Puerto"
        '
        'TxtSmtpPuerto
        '
        Me.TxtSmtpPuerto.Location = New System.Drawing.Point(390, 24)
        Me.TxtSmtpPuerto.Name = "TxtSmtpPuerto"
        Me.TxtSmtpPuerto.Size = New System.Drawing.Size(150, 20)
        Me.TxtSmtpPuerto.TabIndex = 38
        '
        'LblSmtpUsuario
        '
        Me.LblSmtpUsuario.Location = New System.Drawing.Point(10, 54)
        Me.LblSmtpUsuario.Name = "LblSmtpUsuario"
        Me.LblSmtpUsuario.Size = New System.Drawing.Size(100, 20)
        Me.LblSmtpUsuario.TabIndex = 39
        Me.LblSmtpUsuario.Text = "Usuario"
        '
        'TxtSmtpUsuario
        '
        Me.TxtSmtpUsuario.Location = New System.Drawing.Point(110, 54)
        Me.TxtSmtpUsuario.Name = "TxtSmtpUsuario"
        Me.TxtSmtpUsuario.Size = New System.Drawing.Size(150, 20)
        Me.TxtSmtpUsuario.TabIndex = 40
        '
        'LblSmtpClave
        '
        Me.LblSmtpClave.Location = New System.Drawing.Point(290, 54)
        Me.LblSmtpClave.Name = "LblSmtpClave"
        Me.LblSmtpClave.Size = New System.Drawing.Size(100, 20)
        Me.LblSmtpClave.TabIndex = 41
        Me.LblSmtpClave.Text = "Clave"
        '
        'TxtSmtpClave
        '
        Me.TxtSmtpClave.Location = New System.Drawing.Point(390, 54)
        Me.TxtSmtpClave.Name = "TxtSmtpClave"
        Me.TxtSmtpClave.Size = New System.Drawing.Size(150, 20)
        Me.TxtSmtpClave.TabIndex = 42
        Me.TxtSmtpClave.UseSystemPasswordChar = True
        '
        'BtnGrabar
        '
        Me.BtnGrabar.Location = New System.Drawing.Point(912, 255)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(90, 30)
        Me.BtnGrabar.TabIndex = 32
        Me.BtnGrabar.Text = "Grabar"
        '
        'BtnSalir
        '
        Me.BtnSalir.Location = New System.Drawing.Point(1008, 255)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(90, 30)
        Me.BtnSalir.TabIndex = 33
        Me.BtnSalir.Text = "Salir"
        '
        'FrmParametros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1112, 376)
        Me.Controls.Add(Me.GrpVentas)
        Me.Controls.Add(Me.GrpInventario)
        Me.Controls.Add(Me.GrpCotizaciones)
        Me.Controls.Add(Me.GrpContabilidad)
        Me.Controls.Add(Me.GrpCorreo)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Controls.Add(Me.BtnSalir)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "FrmParametros"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parámetros"
        Me.GrpVentas.ResumeLayout(False)
        Me.GrpInventario.ResumeLayout(False)
        Me.GrpCotizaciones.ResumeLayout(False)
        Me.GrpContabilidad.ResumeLayout(False)
        Me.GrpCorreo.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GrpVentas As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LblIva As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtIva As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ChkFechaFija As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents LblFecha As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtFecha As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblDescGlobal As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtDescGlobal As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblDescLineal As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtDescLineal As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblComent As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtComent As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents GrpInventario As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LblLarFam As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtLarFam As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblLarSub As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtLarSub As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblLarArt As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtLarArt As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ChkManejaSerie As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents GrpCotizaciones As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LblDiasVal As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtDiasVal As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblMaxDescuento As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtMaxDescuento As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ChkCotObligatoria As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents GrpContabilidad As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LblPeriodoCon As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtPeriodoCon As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblMesCon As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtMesCon As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents ChkFechaFijaCon As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnSalir As DevComponents.DotNetBar.ButtonX
    Friend WithEvents GrpCorreo As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents LblSmtpServidor As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtSmtpServidor As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblSmtpPuerto As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtSmtpPuerto As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblSmtpUsuario As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtSmtpUsuario As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents LblSmtpClave As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtSmtpClave As DevComponents.DotNetBar.Controls.TextBoxX
End Class
