<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMaestroArticulos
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
        Me.TxtCodFam = New System.Windows.Forms.TextBox()
        Me.BtnAyuFam = New DevComponents.DotNetBar.ButtonX()
        Me.LblNomFam = New DevComponents.DotNetBar.LabelX()
        Me.LabelX2 = New DevComponents.DotNetBar.LabelX()
        Me.TxtCodSub = New System.Windows.Forms.TextBox()
        Me.BtnAyuSub = New DevComponents.DotNetBar.ButtonX()
        Me.LblNomSub = New DevComponents.DotNetBar.LabelX()
        Me.LabelX3 = New DevComponents.DotNetBar.LabelX()
        Me.TxtCodArt = New System.Windows.Forms.TextBox()
        Me.LabelX4 = New DevComponents.DotNetBar.LabelX()
        Me.TxtCodBus = New System.Windows.Forms.TextBox()
        Me.LabelX5 = New DevComponents.DotNetBar.LabelX()
        Me.TxtNomArt = New System.Windows.Forms.TextBox()
        Me.LabelX6 = New DevComponents.DotNetBar.LabelX()
        Me.TxtCodBar = New System.Windows.Forms.TextBox()
        Me.LabelX7 = New DevComponents.DotNetBar.LabelX()
        Me.TxtCodAlt = New System.Windows.Forms.TextBox()
        Me.LabelX8 = New DevComponents.DotNetBar.LabelX()
        Me.CmbCodUni = New System.Windows.Forms.ComboBox()
        Me.LabelX9 = New DevComponents.DotNetBar.LabelX()
        Me.CmbMedAlt = New System.Windows.Forms.ComboBox()
        Me.LabelX10 = New DevComponents.DotNetBar.LabelX()
        Me.CmbMedPro = New System.Windows.Forms.ComboBox()
        Me.LabelX11 = New DevComponents.DotNetBar.LabelX()
        Me.TxtCosto = New System.Windows.Forms.TextBox()
        Me.LabelX12 = New DevComponents.DotNetBar.LabelX()
        Me.CmbLista = New System.Windows.Forms.ComboBox()
        Me.TxtPrecio = New System.Windows.Forms.TextBox()
        Me.LabelX13 = New DevComponents.DotNetBar.LabelX()
        Me.LblStock = New DevComponents.DotNetBar.LabelX()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.BtnImagenes = New DevComponents.DotNetBar.ButtonX()
        Me.BtnDocumentos = New DevComponents.DotNetBar.ButtonX()
        Me.BtnNuevo = New DevComponents.DotNetBar.ButtonX()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnBorrar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnSalir = New DevComponents.DotNetBar.ButtonX()
        Me.LabelX14 = New DevComponents.DotNetBar.LabelX()
        Me.CmbImpAdi = New System.Windows.Forms.ComboBox()
        Me.LblValorImp = New DevComponents.DotNetBar.LabelX()
        Me.LabelX15 = New DevComponents.DotNetBar.LabelX()
        Me.TxtImpBase = New System.Windows.Forms.TextBox()
        Me.LabelX16 = New DevComponents.DotNetBar.LabelX()
        Me.TxtImpVariable = New System.Windows.Forms.TextBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelX1
        '
        Me.LabelX1.Location = New System.Drawing.Point(12, 12)
        Me.LabelX1.Name = "LabelX1"
        Me.LabelX1.Size = New System.Drawing.Size(90, 20)
        Me.LabelX1.TabIndex = 0
        Me.LabelX1.Text = "Familia"
        '
        'TxtCodFam
        '
        Me.TxtCodFam.Location = New System.Drawing.Point(110, 12)
        Me.TxtCodFam.Name = "TxtCodFam"
        Me.TxtCodFam.Size = New System.Drawing.Size(60, 20)
        Me.TxtCodFam.TabIndex = 1
        '
        'BtnAyuFam
        '
        Me.BtnAyuFam.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnAyuFam.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnAyuFam.Location = New System.Drawing.Point(175, 12)
        Me.BtnAyuFam.Name = "BtnAyuFam"
        Me.BtnAyuFam.Size = New System.Drawing.Size(25, 20)
        Me.BtnAyuFam.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnAyuFam.TabIndex = 2
        Me.BtnAyuFam.Text = "..."
        '
        'LblNomFam
        '
        Me.LblNomFam.Location = New System.Drawing.Point(205, 12)
        Me.LblNomFam.Name = "LblNomFam"
        Me.LblNomFam.Size = New System.Drawing.Size(200, 20)
        Me.LblNomFam.TabIndex = 3
        Me.LblNomFam.Text = ""
        '
        'LabelX2
        '
        Me.LabelX2.Location = New System.Drawing.Point(12, 40)
        Me.LabelX2.Name = "LabelX2"
        Me.LabelX2.Size = New System.Drawing.Size(90, 20)
        Me.LabelX2.TabIndex = 4
        Me.LabelX2.Text = "Subfamilia"
        '
        'TxtCodSub
        '
        Me.TxtCodSub.Location = New System.Drawing.Point(110, 40)
        Me.TxtCodSub.Name = "TxtCodSub"
        Me.TxtCodSub.Size = New System.Drawing.Size(60, 20)
        Me.TxtCodSub.TabIndex = 5
        '
        'BtnAyuSub
        '
        Me.BtnAyuSub.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnAyuSub.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnAyuSub.Location = New System.Drawing.Point(175, 40)
        Me.BtnAyuSub.Name = "BtnAyuSub"
        Me.BtnAyuSub.Size = New System.Drawing.Size(25, 20)
        Me.BtnAyuSub.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnAyuSub.TabIndex = 6
        Me.BtnAyuSub.Text = "..."
        '
        'LblNomSub
        '
        Me.LblNomSub.Location = New System.Drawing.Point(205, 40)
        Me.LblNomSub.Name = "LblNomSub"
        Me.LblNomSub.Size = New System.Drawing.Size(200, 20)
        Me.LblNomSub.TabIndex = 7
        Me.LblNomSub.Text = ""
        '
        'LabelX3
        '
        Me.LabelX3.Location = New System.Drawing.Point(12, 68)
        Me.LabelX3.Name = "LabelX3"
        Me.LabelX3.Size = New System.Drawing.Size(90, 20)
        Me.LabelX3.TabIndex = 8
        Me.LabelX3.Text = "Código"
        '
        'TxtCodArt
        '
        Me.TxtCodArt.Location = New System.Drawing.Point(110, 68)
        Me.TxtCodArt.Name = "TxtCodArt"
        Me.TxtCodArt.Size = New System.Drawing.Size(90, 20)
        Me.TxtCodArt.TabIndex = 9
        '
        'LabelX4
        '
        Me.LabelX4.Location = New System.Drawing.Point(12, 96)
        Me.LabelX4.Name = "LabelX4"
        Me.LabelX4.Size = New System.Drawing.Size(90, 20)
        Me.LabelX4.TabIndex = 10
        Me.LabelX4.Text = "Cód. Búsqueda"
        '
        'TxtCodBus
        '
        Me.TxtCodBus.Location = New System.Drawing.Point(110, 96)
        Me.TxtCodBus.Name = "TxtCodBus"
        Me.TxtCodBus.Size = New System.Drawing.Size(150, 20)
        Me.TxtCodBus.TabIndex = 11
        '
        'LabelX5
        '
        Me.LabelX5.Location = New System.Drawing.Point(12, 124)
        Me.LabelX5.Name = "LabelX5"
        Me.LabelX5.Size = New System.Drawing.Size(90, 20)
        Me.LabelX5.TabIndex = 12
        Me.LabelX5.Text = "Descripción"
        '
        'TxtNomArt
        '
        Me.TxtNomArt.Location = New System.Drawing.Point(110, 124)
        Me.TxtNomArt.Name = "TxtNomArt"
        Me.TxtNomArt.Size = New System.Drawing.Size(300, 20)
        Me.TxtNomArt.TabIndex = 13
        '
        'LabelX6
        '
        Me.LabelX6.Location = New System.Drawing.Point(12, 152)
        Me.LabelX6.Name = "LabelX6"
        Me.LabelX6.Size = New System.Drawing.Size(90, 20)
        Me.LabelX6.TabIndex = 14
        Me.LabelX6.Text = "Cód. Barra"
        '
        'TxtCodBar
        '
        Me.TxtCodBar.Location = New System.Drawing.Point(110, 152)
        Me.TxtCodBar.Name = "TxtCodBar"
        Me.TxtCodBar.Size = New System.Drawing.Size(150, 20)
        Me.TxtCodBar.TabIndex = 15
        '
        'LabelX7
        '
        Me.LabelX7.Location = New System.Drawing.Point(12, 180)
        Me.LabelX7.Name = "LabelX7"
        Me.LabelX7.Size = New System.Drawing.Size(90, 20)
        Me.LabelX7.TabIndex = 16
        Me.LabelX7.Text = "Cód. Alternativo"
        '
        'TxtCodAlt
        '
        Me.TxtCodAlt.Location = New System.Drawing.Point(110, 180)
        Me.TxtCodAlt.Name = "TxtCodAlt"
        Me.TxtCodAlt.Size = New System.Drawing.Size(150, 20)
        Me.TxtCodAlt.TabIndex = 17
        '
        'LabelX8
        '
        Me.LabelX8.Location = New System.Drawing.Point(12, 208)
        Me.LabelX8.Name = "LabelX8"
        Me.LabelX8.Size = New System.Drawing.Size(90, 20)
        Me.LabelX8.TabIndex = 18
        Me.LabelX8.Text = "Unidad"
        '
        'CmbCodUni
        '
        Me.CmbCodUni.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCodUni.Location = New System.Drawing.Point(110, 208)
        Me.CmbCodUni.Name = "CmbCodUni"
        Me.CmbCodUni.Size = New System.Drawing.Size(150, 21)
        Me.CmbCodUni.TabIndex = 19
        '
        'LabelX9
        '
        Me.LabelX9.Location = New System.Drawing.Point(12, 236)
        Me.LabelX9.Name = "LabelX9"
        Me.LabelX9.Size = New System.Drawing.Size(90, 20)
        Me.LabelX9.TabIndex = 20
        Me.LabelX9.Text = "Medida Alt."
        '
        'CmbMedAlt
        '
        Me.CmbMedAlt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMedAlt.Location = New System.Drawing.Point(110, 236)
        Me.CmbMedAlt.Name = "CmbMedAlt"
        Me.CmbMedAlt.Size = New System.Drawing.Size(150, 21)
        Me.CmbMedAlt.TabIndex = 21
        '
        'LabelX10
        '
        Me.LabelX10.Location = New System.Drawing.Point(12, 264)
        Me.LabelX10.Name = "LabelX10"
        Me.LabelX10.Size = New System.Drawing.Size(90, 20)
        Me.LabelX10.TabIndex = 22
        Me.LabelX10.Text = "Unidad Prod."
        '
        'CmbMedPro
        '
        Me.CmbMedPro.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMedPro.Location = New System.Drawing.Point(110, 264)
        Me.CmbMedPro.Name = "CmbMedPro"
        Me.CmbMedPro.Size = New System.Drawing.Size(150, 21)
        Me.CmbMedPro.TabIndex = 23
        '
        'LabelX11
        '
        Me.LabelX11.Location = New System.Drawing.Point(12, 292)
        Me.LabelX11.Name = "LabelX11"
        Me.LabelX11.Size = New System.Drawing.Size(90, 20)
        Me.LabelX11.TabIndex = 24
        Me.LabelX11.Text = "Costo"
        '
        'TxtCosto
        '
        Me.TxtCosto.Location = New System.Drawing.Point(110, 292)
        Me.TxtCosto.Name = "TxtCosto"
        Me.TxtCosto.Size = New System.Drawing.Size(100, 20)
        Me.TxtCosto.TabIndex = 25
        '
        'LabelX12
        '
        Me.LabelX12.Location = New System.Drawing.Point(12, 320)
        Me.LabelX12.Name = "LabelX12"
        Me.LabelX12.Size = New System.Drawing.Size(90, 20)
        Me.LabelX12.TabIndex = 26
        Me.LabelX12.Text = "Lista Precio"
        '
        'CmbLista
        '
        Me.CmbLista.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbLista.Location = New System.Drawing.Point(110, 320)
        Me.CmbLista.Name = "CmbLista"
        Me.CmbLista.Size = New System.Drawing.Size(150, 21)
        Me.CmbLista.TabIndex = 27
        '
        'TxtPrecio
        '
        Me.TxtPrecio.Location = New System.Drawing.Point(265, 320)
        Me.TxtPrecio.Name = "TxtPrecio"
        Me.TxtPrecio.Size = New System.Drawing.Size(100, 20)
        Me.TxtPrecio.TabIndex = 28
        '
        'LabelX13
        '
        Me.LabelX13.Location = New System.Drawing.Point(12, 348)
        Me.LabelX13.Name = "LabelX13"
        Me.LabelX13.Size = New System.Drawing.Size(90, 20)
        Me.LabelX13.TabIndex = 29
        Me.LabelX13.Text = "Stock"
        '
        'LblStock
        '
        Me.LblStock.Location = New System.Drawing.Point(110, 348)
        Me.LblStock.Name = "LblStock"
        Me.LblStock.Size = New System.Drawing.Size(100, 20)
        Me.LblStock.TabIndex = 30
        Me.LblStock.Text = "0"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(420, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(130, 130)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 31
        '
        'BtnImagenes
        '
        Me.BtnImagenes.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnImagenes.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnImagenes.Location = New System.Drawing.Point(420, 150)
        Me.BtnImagenes.Name = "BtnImagenes"
        Me.BtnImagenes.Size = New System.Drawing.Size(130, 23)
        Me.BtnImagenes.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnImagenes.TabIndex = 32
        Me.BtnImagenes.Text = "Imágenes"
        '
        'BtnDocumentos
        '
        Me.BtnDocumentos.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnDocumentos.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnDocumentos.Location = New System.Drawing.Point(420, 178)
        Me.BtnDocumentos.Name = "BtnDocumentos"
        Me.BtnDocumentos.Size = New System.Drawing.Size(130, 23)
        Me.BtnDocumentos.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnDocumentos.TabIndex = 33
        Me.BtnDocumentos.Text = "Documentos"
        '
        'BtnNuevo
        '
        Me.BtnNuevo.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnNuevo.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnNuevo.Location = New System.Drawing.Point(12, 372)
        Me.BtnNuevo.Name = "BtnNuevo"
        Me.BtnNuevo.Size = New System.Drawing.Size(75, 23)
        Me.BtnNuevo.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnNuevo.TabIndex = 34
        Me.BtnNuevo.Text = "Nuevo"
        '
        'BtnGrabar
        '
        Me.BtnGrabar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnGrabar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnGrabar.Location = New System.Drawing.Point(92, 372)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(75, 23)
        Me.BtnGrabar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnGrabar.TabIndex = 35
        Me.BtnGrabar.Text = "Grabar"
        '
        'BtnBorrar
        '
        Me.BtnBorrar.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnBorrar.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnBorrar.Location = New System.Drawing.Point(172, 372)
        Me.BtnBorrar.Name = "BtnBorrar"
        Me.BtnBorrar.Size = New System.Drawing.Size(75, 23)
        Me.BtnBorrar.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnBorrar.TabIndex = 36
        Me.BtnBorrar.Text = "Eliminar"
        '
        'BtnSalir
        '
        Me.BtnSalir.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.BtnSalir.ColorTable = DevComponents.DotNetBar.eButtonColor.OrangeWithBackground
        Me.BtnSalir.Location = New System.Drawing.Point(475, 372)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(75, 23)
        Me.BtnSalir.Style = DevComponents.DotNetBar.eDotNetBarStyle.Office2007
        Me.BtnSalir.TabIndex = 37
        Me.BtnSalir.Text = "Salir"
        '
        'LabelX14
        '
        Me.LabelX14.Location = New System.Drawing.Point(280, 208)
        Me.LabelX14.Name = "LabelX14"
        Me.LabelX14.Size = New System.Drawing.Size(80, 20)
        Me.LabelX14.TabIndex = 38
        Me.LabelX14.Text = "Imp. Adicional"
        '
        'CmbImpAdi
        '
        Me.CmbImpAdi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbImpAdi.Location = New System.Drawing.Point(365, 208)
        Me.CmbImpAdi.Name = "CmbImpAdi"
        Me.CmbImpAdi.Size = New System.Drawing.Size(130, 21)
        Me.CmbImpAdi.TabIndex = 39
        '
        'LblValorImp
        '
        Me.LblValorImp.Location = New System.Drawing.Point(500, 208)
        Me.LblValorImp.Name = "LblValorImp"
        Me.LblValorImp.Size = New System.Drawing.Size(50, 20)
        Me.LblValorImp.TabIndex = 40
        '
        'LabelX15
        '
        Me.LabelX15.Location = New System.Drawing.Point(280, 236)
        Me.LabelX15.Name = "LabelX15"
        Me.LabelX15.Size = New System.Drawing.Size(80, 20)
        Me.LabelX15.TabIndex = 41
        Me.LabelX15.Text = "Imp. Base"
        '
        'TxtImpBase
        '
        Me.TxtImpBase.Location = New System.Drawing.Point(365, 236)
        Me.TxtImpBase.Name = "TxtImpBase"
        Me.TxtImpBase.Size = New System.Drawing.Size(80, 20)
        Me.TxtImpBase.TabIndex = 42
        '
        'LabelX16
        '
        Me.LabelX16.Location = New System.Drawing.Point(280, 264)
        Me.LabelX16.Name = "LabelX16"
        Me.LabelX16.Size = New System.Drawing.Size(80, 20)
        Me.LabelX16.TabIndex = 43
        Me.LabelX16.Text = "Imp. Variable"
        '
        'TxtImpVariable
        '
        Me.TxtImpVariable.Location = New System.Drawing.Point(365, 264)
        Me.TxtImpVariable.Name = "TxtImpVariable"
        Me.TxtImpVariable.Size = New System.Drawing.Size(80, 20)
        Me.TxtImpVariable.TabIndex = 44
        '
        'FrmMaestroArticulos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 400)
        Me.Controls.Add(Me.LabelX1)
        Me.Controls.Add(Me.TxtCodFam)
        Me.Controls.Add(Me.BtnAyuFam)
        Me.Controls.Add(Me.LblNomFam)
        Me.Controls.Add(Me.LabelX2)
        Me.Controls.Add(Me.TxtCodSub)
        Me.Controls.Add(Me.BtnAyuSub)
        Me.Controls.Add(Me.LblNomSub)
        Me.Controls.Add(Me.LabelX3)
        Me.Controls.Add(Me.TxtCodArt)
        Me.Controls.Add(Me.LabelX4)
        Me.Controls.Add(Me.TxtCodBus)
        Me.Controls.Add(Me.LabelX5)
        Me.Controls.Add(Me.TxtNomArt)
        Me.Controls.Add(Me.LabelX6)
        Me.Controls.Add(Me.TxtCodBar)
        Me.Controls.Add(Me.LabelX7)
        Me.Controls.Add(Me.TxtCodAlt)
        Me.Controls.Add(Me.LabelX8)
        Me.Controls.Add(Me.CmbCodUni)
        Me.Controls.Add(Me.LabelX9)
        Me.Controls.Add(Me.CmbMedAlt)
        Me.Controls.Add(Me.LabelX10)
        Me.Controls.Add(Me.CmbMedPro)
        Me.Controls.Add(Me.LabelX11)
        Me.Controls.Add(Me.TxtCosto)
        Me.Controls.Add(Me.LabelX12)
        Me.Controls.Add(Me.CmbLista)
        Me.Controls.Add(Me.TxtPrecio)
        Me.Controls.Add(Me.LabelX13)
        Me.Controls.Add(Me.LblStock)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.BtnImagenes)
        Me.Controls.Add(Me.BtnDocumentos)
        Me.Controls.Add(Me.BtnNuevo)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Controls.Add(Me.BtnBorrar)
        Me.Controls.Add(Me.BtnSalir)
        Me.Controls.Add(Me.LabelX14)
        Me.Controls.Add(Me.CmbImpAdi)
        Me.Controls.Add(Me.LblValorImp)
        Me.Controls.Add(Me.LabelX15)
        Me.Controls.Add(Me.TxtImpBase)
        Me.Controls.Add(Me.LabelX16)
        Me.Controls.Add(Me.TxtImpVariable)
        Me.Name = "FrmMaestroArticulos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Maestro de Artículos"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LabelX1 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCodFam As System.Windows.Forms.TextBox
    Friend WithEvents BtnAyuFam As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LblNomFam As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX2 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCodSub As System.Windows.Forms.TextBox
    Friend WithEvents BtnAyuSub As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LblNomSub As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX3 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCodArt As System.Windows.Forms.TextBox
    Friend WithEvents LabelX4 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCodBus As System.Windows.Forms.TextBox
    Friend WithEvents LabelX5 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtNomArt As System.Windows.Forms.TextBox
    Friend WithEvents LabelX6 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCodBar As System.Windows.Forms.TextBox
    Friend WithEvents LabelX7 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCodAlt As System.Windows.Forms.TextBox
    Friend WithEvents LabelX8 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbCodUni As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX9 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbMedAlt As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX10 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbMedPro As System.Windows.Forms.ComboBox
    Friend WithEvents LabelX11 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtCosto As System.Windows.Forms.TextBox
    Friend WithEvents LabelX12 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbLista As System.Windows.Forms.ComboBox
    Friend WithEvents TxtPrecio As System.Windows.Forms.TextBox
    Friend WithEvents LabelX13 As DevComponents.DotNetBar.LabelX
    Friend WithEvents LblStock As DevComponents.DotNetBar.LabelX
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents BtnImagenes As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnDocumentos As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnNuevo As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnBorrar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnSalir As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LabelX14 As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbImpAdi As System.Windows.Forms.ComboBox
    Friend WithEvents LblValorImp As DevComponents.DotNetBar.LabelX
    Friend WithEvents LabelX15 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtImpBase As System.Windows.Forms.TextBox
    Friend WithEvents LabelX16 As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtImpVariable As System.Windows.Forms.TextBox
End Class
