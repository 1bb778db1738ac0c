<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmParametrosPuntoVenta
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
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.Lbldetallevale1 = New System.Windows.Forms.Label()
        Me.Txtdetallevale1 = New System.Windows.Forms.TextBox()
        Me.Lblmaxdescuento = New System.Windows.Forms.Label()
        Me.Txtmaxdescuento = New System.Windows.Forms.TextBox()
        Me.LblMaxDescuentoLineal = New System.Windows.Forms.Label()
        Me.TxtMaxDescuentoLineal = New System.Windows.Forms.TextBox()
        Me.Lblctadiferenciacaja = New System.Windows.Forms.Label()
        Me.Txtctadiferenciacaja = New System.Windows.Forms.TextBox()
        Me.Lbltipoventa = New System.Windows.Forms.Label()
        Me.Txttipoventa = New System.Windows.Forms.TextBox()
        Me.LblDigitosValidaCantidad = New System.Windows.Forms.Label()
        Me.TxtDigitosValidaCantidad = New System.Windows.Forms.TextBox()
        Me.Chkautosuper = New System.Windows.Forms.CheckBox()
        Me.Chkpreciosautomaticos = New System.Windows.Forms.CheckBox()
        Me.Chkalertaprecio = New System.Windows.Forms.CheckBox()
        Me.Chkalertaarticulo = New System.Windows.Forms.CheckBox()
        Me.ChkocultarDescAdic = New System.Windows.Forms.CheckBox()
        Me.Chkcambiopreciopromo = New System.Windows.Forms.CheckBox()
        Me.ChkMultiBodegas = New System.Windows.Forms.CheckBox()
        Me.ChkDocumentosNVPVT = New System.Windows.Forms.CheckBox()
        Me.ChkSoloBodAutorizadas = New System.Windows.Forms.CheckBox()
        Me.ChkValidaStockVale = New System.Windows.Forms.CheckBox()
        Me.ChkPermitirDevolucionDinero = New System.Windows.Forms.CheckBox()
        Me.ChkOcultarFamilias = New System.Windows.Forms.CheckBox()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
        Me.SuspendLayout()
        '
        'LabelX2
        '
        Me.LabelX2.Location = New System.Drawing.Point(12, 12)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(456, 20)
        Me.LabelX2.TabIndex = 0
        Me.LabelX2.Text = ""
        '
        'Lbldetallevale1
        '
        Me.Lbldetallevale1.Location = New System.Drawing.Point(12, 43)
        Me.Lbldetallevale1.Name = "Lbldetallevale1"
        Me.Lbldetallevale1.Size = New System.Drawing.Size(200, 18)
        Me.Lbldetallevale1.TabIndex = 1
        Me.Lbldetallevale1.Text = "Copias del vale"
        '
        'Txtdetallevale1
        '
        Me.Txtdetallevale1.Location = New System.Drawing.Point(220, 40)
        Me.Txtdetallevale1.Name = "Txtdetallevale1"
        Me.Txtdetallevale1.Size = New System.Drawing.Size(120, 20)
        Me.Txtdetallevale1.TabIndex = 2
        '
        'Lblmaxdescuento
        '
        Me.Lblmaxdescuento.Location = New System.Drawing.Point(12, 69)
        Me.Lblmaxdescuento.Name = "Lblmaxdescuento"
        Me.Lblmaxdescuento.Size = New System.Drawing.Size(200, 18)
        Me.Lblmaxdescuento.TabIndex = 3
        Me.Lblmaxdescuento.Text = "Descuento máximo %"
        '
        'Txtmaxdescuento
        '
        Me.Txtmaxdescuento.Location = New System.Drawing.Point(220, 66)
        Me.Txtmaxdescuento.Name = "Txtmaxdescuento"
        Me.Txtmaxdescuento.Size = New System.Drawing.Size(120, 20)
        Me.Txtmaxdescuento.TabIndex = 4
        '
        'LblMaxDescuentoLineal
        '
        Me.LblMaxDescuentoLineal.Location = New System.Drawing.Point(12, 95)
        Me.LblMaxDescuentoLineal.Name = "LblMaxDescuentoLineal"
        Me.LblMaxDescuentoLineal.Size = New System.Drawing.Size(200, 18)
        Me.LblMaxDescuentoLineal.TabIndex = 5
        Me.LblMaxDescuentoLineal.Text = "Descuento lineal máximo %"
        '
        'TxtMaxDescuentoLineal
        '
        Me.TxtMaxDescuentoLineal.Location = New System.Drawing.Point(220, 92)
        Me.TxtMaxDescuentoLineal.Name = "TxtMaxDescuentoLineal"
        Me.TxtMaxDescuentoLineal.Size = New System.Drawing.Size(120, 20)
        Me.TxtMaxDescuentoLineal.TabIndex = 6
        '
        'Lblctadiferenciacaja
        '
        Me.Lblctadiferenciacaja.Location = New System.Drawing.Point(12, 121)
        Me.Lblctadiferenciacaja.Name = "Lblctadiferenciacaja"
        Me.Lblctadiferenciacaja.Size = New System.Drawing.Size(200, 18)
        Me.Lblctadiferenciacaja.TabIndex = 7
        Me.Lblctadiferenciacaja.Text = "Cuenta diferencia de caja"
        '
        'Txtctadiferenciacaja
        '
        Me.Txtctadiferenciacaja.Location = New System.Drawing.Point(220, 118)
        Me.Txtctadiferenciacaja.Name = "Txtctadiferenciacaja"
        Me.Txtctadiferenciacaja.Size = New System.Drawing.Size(120, 20)
        Me.Txtctadiferenciacaja.TabIndex = 8
        '
        'Lbltipoventa
        '
        Me.Lbltipoventa.Location = New System.Drawing.Point(12, 147)
        Me.Lbltipoventa.Name = "Lbltipoventa"
        Me.Lbltipoventa.Size = New System.Drawing.Size(200, 18)
        Me.Lbltipoventa.TabIndex = 9
        Me.Lbltipoventa.Text = "Tipo de venta"
        '
        'Txttipoventa
        '
        Me.Txttipoventa.Location = New System.Drawing.Point(220, 144)
        Me.Txttipoventa.Name = "Txttipoventa"
        Me.Txttipoventa.Size = New System.Drawing.Size(120, 20)
        Me.Txttipoventa.TabIndex = 10
        '
        'LblDigitosValidaCantidad
        '
        Me.LblDigitosValidaCantidad.Location = New System.Drawing.Point(12, 173)
        Me.LblDigitosValidaCantidad.Name = "LblDigitosValidaCantidad"
        Me.LblDigitosValidaCantidad.Size = New System.Drawing.Size(200, 18)
        Me.LblDigitosValidaCantidad.TabIndex = 11
        Me.LblDigitosValidaCantidad.Text = "Dígitos que valida cantidad"
        '
        'TxtDigitosValidaCantidad
        '
        Me.TxtDigitosValidaCantidad.Location = New System.Drawing.Point(220, 170)
        Me.TxtDigitosValidaCantidad.Name = "TxtDigitosValidaCantidad"
        Me.TxtDigitosValidaCantidad.Size = New System.Drawing.Size(120, 20)
        Me.TxtDigitosValidaCantidad.TabIndex = 12
        '
        'Chkautosuper
        '
        Me.Chkautosuper.Location = New System.Drawing.Point(12, 202)
        Me.Chkautosuper.Name = "Chkautosuper"
        Me.Chkautosuper.Size = New System.Drawing.Size(225, 20)
        Me.Chkautosuper.TabIndex = 13
        Me.Chkautosuper.Text = "Autoriza supervisor"
        '
        'Chkpreciosautomaticos
        '
        Me.Chkpreciosautomaticos.Location = New System.Drawing.Point(242, 202)
        Me.Chkpreciosautomaticos.Name = "Chkpreciosautomaticos"
        Me.Chkpreciosautomaticos.Size = New System.Drawing.Size(225, 20)
        Me.Chkpreciosautomaticos.TabIndex = 14
        Me.Chkpreciosautomaticos.Text = "Precios automáticos"
        '
        'Chkalertaprecio
        '
        Me.Chkalertaprecio.Location = New System.Drawing.Point(12, 226)
        Me.Chkalertaprecio.Name = "Chkalertaprecio"
        Me.Chkalertaprecio.Size = New System.Drawing.Size(225, 20)
        Me.Chkalertaprecio.TabIndex = 15
        Me.Chkalertaprecio.Text = "Alerta de precio"
        '
        'Chkalertaarticulo
        '
        Me.Chkalertaarticulo.Location = New System.Drawing.Point(242, 226)
        Me.Chkalertaarticulo.Name = "Chkalertaarticulo"
        Me.Chkalertaarticulo.Size = New System.Drawing.Size(225, 20)
        Me.Chkalertaarticulo.TabIndex = 16
        Me.Chkalertaarticulo.Text = "Alerta de artículo"
        '
        'ChkocultarDescAdic
        '
        Me.ChkocultarDescAdic.Location = New System.Drawing.Point(12, 250)
        Me.ChkocultarDescAdic.Name = "ChkocultarDescAdic"
        Me.ChkocultarDescAdic.Size = New System.Drawing.Size(225, 20)
        Me.ChkocultarDescAdic.TabIndex = 17
        Me.ChkocultarDescAdic.Text = "Oculta descripción adicional"
        '
        'Chkcambiopreciopromo
        '
        Me.Chkcambiopreciopromo.Location = New System.Drawing.Point(242, 250)
        Me.Chkcambiopreciopromo.Name = "Chkcambiopreciopromo"
        Me.Chkcambiopreciopromo.Size = New System.Drawing.Size(225, 20)
        Me.Chkcambiopreciopromo.TabIndex = 18
        Me.Chkcambiopreciopromo.Text = "Cambio de precio en promoción"
        '
        'ChkMultiBodegas
        '
        Me.ChkMultiBodegas.Location = New System.Drawing.Point(12, 274)
        Me.ChkMultiBodegas.Name = "ChkMultiBodegas"
        Me.ChkMultiBodegas.Size = New System.Drawing.Size(225, 20)
        Me.ChkMultiBodegas.TabIndex = 19
        Me.ChkMultiBodegas.Text = "Multi bodegas"
        '
        'ChkDocumentosNVPVT
        '
        Me.ChkDocumentosNVPVT.Location = New System.Drawing.Point(242, 274)
        Me.ChkDocumentosNVPVT.Name = "ChkDocumentosNVPVT"
        Me.ChkDocumentosNVPVT.Size = New System.Drawing.Size(225, 20)
        Me.ChkDocumentosNVPVT.TabIndex = 20
        Me.ChkDocumentosNVPVT.Text = "Documentos de notas de venta"
        '
        'ChkSoloBodAutorizadas
        '
        Me.ChkSoloBodAutorizadas.Location = New System.Drawing.Point(12, 298)
        Me.ChkSoloBodAutorizadas.Name = "ChkSoloBodAutorizadas"
        Me.ChkSoloBodAutorizadas.Size = New System.Drawing.Size(225, 20)
        Me.ChkSoloBodAutorizadas.TabIndex = 21
        Me.ChkSoloBodAutorizadas.Text = "Sólo bodegas autorizadas"
        '
        'ChkValidaStockVale
        '
        Me.ChkValidaStockVale.Location = New System.Drawing.Point(242, 298)
        Me.ChkValidaStockVale.Name = "ChkValidaStockVale"
        Me.ChkValidaStockVale.Size = New System.Drawing.Size(225, 20)
        Me.ChkValidaStockVale.TabIndex = 22
        Me.ChkValidaStockVale.Text = "Valida stock del vale"
        '
        'ChkPermitirDevolucionDinero
        '
        Me.ChkPermitirDevolucionDinero.Location = New System.Drawing.Point(12, 322)
        Me.ChkPermitirDevolucionDinero.Name = "ChkPermitirDevolucionDinero"
        Me.ChkPermitirDevolucionDinero.Size = New System.Drawing.Size(225, 20)
        Me.ChkPermitirDevolucionDinero.TabIndex = 23
        Me.ChkPermitirDevolucionDinero.Text = "Permite devolución de dinero"
        '
        'ChkOcultarFamilias
        '
        Me.ChkOcultarFamilias.Location = New System.Drawing.Point(242, 322)
        Me.ChkOcultarFamilias.Name = "ChkOcultarFamilias"
        Me.ChkOcultarFamilias.Size = New System.Drawing.Size(225, 20)
        Me.ChkOcultarFamilias.TabIndex = 24
        Me.ChkOcultarFamilias.Text = "Oculta familias"
        '
        'BtnGrabar
        '
        Me.BtnGrabar.Location = New System.Drawing.Point(368, 354)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(100, 24)
        Me.BtnGrabar.TabIndex = 25
        Me.BtnGrabar.Text = "Grabar"
        '
        'FrmParametrosPuntoVenta
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 390)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.Lbldetallevale1)
        Me.Controls.Add(Me.Txtdetallevale1)
        Me.Controls.Add(Me.Lblmaxdescuento)
        Me.Controls.Add(Me.Txtmaxdescuento)
        Me.Controls.Add(Me.LblMaxDescuentoLineal)
        Me.Controls.Add(Me.TxtMaxDescuentoLineal)
        Me.Controls.Add(Me.Lblctadiferenciacaja)
        Me.Controls.Add(Me.Txtctadiferenciacaja)
        Me.Controls.Add(Me.Lbltipoventa)
        Me.Controls.Add(Me.Txttipoventa)
        Me.Controls.Add(Me.LblDigitosValidaCantidad)
        Me.Controls.Add(Me.TxtDigitosValidaCantidad)
        Me.Controls.Add(Me.Chkautosuper)
        Me.Controls.Add(Me.Chkpreciosautomaticos)
        Me.Controls.Add(Me.Chkalertaprecio)
        Me.Controls.Add(Me.Chkalertaarticulo)
        Me.Controls.Add(Me.ChkocultarDescAdic)
        Me.Controls.Add(Me.Chkcambiopreciopromo)
        Me.Controls.Add(Me.ChkMultiBodegas)
        Me.Controls.Add(Me.ChkDocumentosNVPVT)
        Me.Controls.Add(Me.ChkSoloBodAutorizadas)
        Me.Controls.Add(Me.ChkValidaStockVale)
        Me.Controls.Add(Me.ChkPermitirDevolucionDinero)
        Me.Controls.Add(Me.ChkOcultarFamilias)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Name = "FrmParametrosPuntoVenta"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parámetros Punto de Venta"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents Lbldetallevale1 As System.Windows.Forms.Label
    Friend WithEvents Txtdetallevale1 As System.Windows.Forms.TextBox
    Friend WithEvents Lblmaxdescuento As System.Windows.Forms.Label
    Friend WithEvents Txtmaxdescuento As System.Windows.Forms.TextBox
    Friend WithEvents LblMaxDescuentoLineal As System.Windows.Forms.Label
    Friend WithEvents TxtMaxDescuentoLineal As System.Windows.Forms.TextBox
    Friend WithEvents Lblctadiferenciacaja As System.Windows.Forms.Label
    Friend WithEvents Txtctadiferenciacaja As System.Windows.Forms.TextBox
    Friend WithEvents Lbltipoventa As System.Windows.Forms.Label
    Friend WithEvents Txttipoventa As System.Windows.Forms.TextBox
    Friend WithEvents LblDigitosValidaCantidad As System.Windows.Forms.Label
    Friend WithEvents TxtDigitosValidaCantidad As System.Windows.Forms.TextBox
    Friend WithEvents Chkautosuper As System.Windows.Forms.CheckBox
    Friend WithEvents Chkpreciosautomaticos As System.Windows.Forms.CheckBox
    Friend WithEvents Chkalertaprecio As System.Windows.Forms.CheckBox
    Friend WithEvents Chkalertaarticulo As System.Windows.Forms.CheckBox
    Friend WithEvents ChkocultarDescAdic As System.Windows.Forms.CheckBox
    Friend WithEvents Chkcambiopreciopromo As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMultiBodegas As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDocumentosNVPVT As System.Windows.Forms.CheckBox
    Friend WithEvents ChkSoloBodAutorizadas As System.Windows.Forms.CheckBox
    Friend WithEvents ChkValidaStockVale As System.Windows.Forms.CheckBox
    Friend WithEvents ChkPermitirDevolucionDinero As System.Windows.Forms.CheckBox
    Friend WithEvents ChkOcultarFamilias As System.Windows.Forms.CheckBox
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
End Class
