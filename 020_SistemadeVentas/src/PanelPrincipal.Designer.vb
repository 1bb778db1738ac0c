<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PanelPrincipal
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        tlpaRoot = New TableLayoutPanel()
        lblHoraActual = New Label()
        Label1 = New Label()
        lblRazonSocial = New Label()
        paTags = New Panel()
        paHorario = New Panel()
        TableLayoutPanel1 = New TableLayoutPanel()
        lblCalendarioLinea2 = New Label()
        lblCalendarioLinea1 = New Label()
        paLogoHorario = New Panel()
        pbxHorario = New PictureBox()
        paTarifa = New Panel()
        lblTarifa = New Label()
        paLogoTarifa = New Panel()
        pbxTarifa = New PictureBox()
        paDireccion = New Panel()
        lblDireccion = New Label()
        paLogoDireccion = New Panel()
        pbxDireccion = New PictureBox()
        tlpaRoot.SuspendLayout()
        paTags.SuspendLayout()
        paHorario.SuspendLayout()
        TableLayoutPanel1.SuspendLayout()
        paLogoHorario.SuspendLayout()
        CType(pbxHorario, ComponentModel.ISupportInitialize).BeginInit()
        paTarifa.SuspendLayout()
        paLogoTarifa.SuspendLayout()
        CType(pbxTarifa, ComponentModel.ISupportInitialize).BeginInit()
        paDireccion.SuspendLayout()
        paLogoDireccion.SuspendLayout()
        CType(pbxDireccion, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' tlpaRoot
        ' 
        tlpaRoot.BackColor = Color.Transparent
        tlpaRoot.ColumnCount = 1
        tlpaRoot.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100F))
        tlpaRoot.Controls.Add(lblHoraActual, 0, 2)
        tlpaRoot.Controls.Add(Label1, 0, 0)
        tlpaRoot.Controls.Add(lblRazonSocial, 0, 1)
        tlpaRoot.Controls.Add(paTags, 0, 3)
        tlpaRoot.Dock = DockStyle.Fill
        tlpaRoot.Location = New Point(0, 0)
        tlpaRoot.Name = "tlpaRoot"
        tlpaRoot.Padding = New Padding(20)
        tlpaRoot.RowCount = 4
        tlpaRoot.RowStyles.Add(New RowStyle(SizeType.Absolute, 90F))
        tlpaRoot.RowStyles.Add(New RowStyle(SizeType.Absolute, 100F))
        tlpaRoot.RowStyles.Add(New RowStyle(SizeType.Absolute, 200F))
        tlpaRoot.RowStyles.Add(New RowStyle(SizeType.Percent, 100F))
        tlpaRoot.RowStyles.Add(New RowStyle(SizeType.Absolute, 20F))
        tlpaRoot.Size = New Size(1192, 977)
        tlpaRoot.TabIndex = 1
        ' 
        ' lblHoraActual
        ' 
        lblHoraActual.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom
        lblHoraActual.Font = New Font("Roboto Black", 48F, FontStyle.Bold)
        lblHoraActual.Location = New Point(149, 210)
        lblHoraActual.Name = "lblHoraActual"
        lblHoraActual.Size = New Size(894, 200)
        lblHoraActual.TabIndex = 5
        lblHoraActual.Text = "LUN 16:00:00"
        lblHoraActual.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' Label1
        ' 
        Label1.Anchor = AnchorStyles.Top
        Label1.BackColor = Color.Transparent
        Label1.Font = New Font("Roboto Black", 36F, FontStyle.Bold)
        Label1.ForeColor = Color.FromArgb(CByte(28), CByte(28), CByte(28))
        Label1.Location = New Point(149, 20)
        Label1.Name = "Label1"
        Label1.Size = New Size(894, 68)
        Label1.TabIndex = 2
        Label1.Text = "Bienvenido"
        Label1.TextAlign = ContentAlignment.MiddleCenter
        ' 
        ' lblRazonSocial
        ' 
        lblRazonSocial.Anchor = AnchorStyles.Top
        lblRazonSocial.BackColor = Color.Transparent
        lblRazonSocial.Font = New Font("Roboto Black", 48F, FontStyle.Bold)
        lblRazonSocial.ForeColor = Color.FromArgb(CByte(28), CByte(28), CByte(28))
        lblRazonSocial.Location = New Point(148, 110)
        lblRazonSocial.Name = "lblRazonSocial"
        lblRazonSocial.Size = New Size(895, 98)
        lblRazonSocial.TabIndex = 4
        lblRazonSocial.Text = "RAZÓN SOCIAL"
        lblRazonSocial.TextAlign = ContentAlignment.BottomCenter
        ' 
        ' paTags
        ' 
        paTags.Anchor = AnchorStyles.None
        paTags.AutoSizeMode = AutoSizeMode.GrowAndShrink
        paTags.Controls.Add(paHorario)
        paTags.Controls.Add(paTarifa)
        paTags.Controls.Add(paDireccion)
        paTags.Location = New Point(239, 475)
        paTags.Name = "paTags"
        paTags.Size = New Size(714, 417)
        paTags.TabIndex = 6
        ' 
        ' paHorario
        ' 
        paHorario.Controls.Add(TableLayoutPanel1)
        paHorario.Controls.Add(paLogoHorario)
        paHorario.Dock = DockStyle.Top
        paHorario.Location = New Point(0, 280)
        paHorario.Name = "paHorario"
        paHorario.Size = New Size(714, 140)
        paHorario.TabIndex = 4
        ' 
        ' TableLayoutPanel1
        ' 
        TableLayoutPanel1.ColumnCount = 1
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50F))
        TableLayoutPanel1.Controls.Add(lblCalendarioLinea2, 0, 1)
        TableLayoutPanel1.Controls.Add(lblCalendarioLinea1, 0, 0)
        TableLayoutPanel1.Dock = DockStyle.Fill
        TableLayoutPanel1.Location = New Point(152, 0)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 2
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 50F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 50F))
        TableLayoutPanel1.Size = New Size(562, 140)
        TableLayoutPanel1.TabIndex = 2
        ' 
        ' lblCalendarioLinea2
        ' 
        lblCalendarioLinea2.Dock = DockStyle.Fill
        lblCalendarioLinea2.Font = New Font("Roboto", 20F)
        lblCalendarioLinea2.Location = New Point(3, 70)
        lblCalendarioLinea2.Name = "lblCalendarioLinea2"
        lblCalendarioLinea2.Size = New Size(556, 70)
        lblCalendarioLinea2.TabIndex = 1
        lblCalendarioLinea2.Text = "Sab           ─ 9:00 - 16:00 hrs."
        lblCalendarioLinea2.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' lblCalendarioLinea1
        ' 
        lblCalendarioLinea1.Dock = DockStyle.Fill
        lblCalendarioLinea1.Font = New Font("Roboto", 20F)
        lblCalendarioLinea1.Location = New Point(3, 0)
        lblCalendarioLinea1.Name = "lblCalendarioLinea1"
        lblCalendarioLinea1.Size = New Size(556, 70)
        lblCalendarioLinea1.TabIndex = 0
        lblCalendarioLinea1.Text = "Lun a Vie ─ 8:00 - 20:00 hrs."
        lblCalendarioLinea1.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' paLogoHorario
        ' 
        paLogoHorario.Controls.Add(pbxHorario)
        paLogoHorario.Dock = DockStyle.Left
        paLogoHorario.Location = New Point(0, 0)
        paLogoHorario.Name = "paLogoHorario"
        paLogoHorario.Padding = New Padding(15, 15, 30, 15)
        paLogoHorario.Size = New Size(152, 140)
        paLogoHorario.TabIndex = 1
        ' 
        ' pbxHorario
        ' 
        pbxHorario.Dock = DockStyle.Right
        pbxHorario.Image = My.Resources.Resources.Icon_material_access_time
        pbxHorario.Location = New Point(24, 15)
        pbxHorario.Name = "pbxHorario"
        pbxHorario.Size = New Size(98, 110)
        pbxHorario.SizeMode = PictureBoxSizeMode.Zoom
        pbxHorario.TabIndex = 2
        pbxHorario.TabStop = False
        ' 
        ' paTarifa
        ' 
        paTarifa.Controls.Add(lblTarifa)
        paTarifa.Controls.Add(paLogoTarifa)
        paTarifa.Dock = DockStyle.Top
        paTarifa.Location = New Point(0, 140)
        paTarifa.Name = "paTarifa"
        paTarifa.Size = New Size(714, 140)
        paTarifa.TabIndex = 3
        ' 
        ' lblTarifa
        ' 
        lblTarifa.Dock = DockStyle.Fill
        lblTarifa.Font = New Font("Roboto", 30F)
        lblTarifa.Location = New Point(152, 0)
        lblTarifa.Name = "lblTarifa"
        lblTarifa.Size = New Size(562, 140)
        lblTarifa.TabIndex = 2
        lblTarifa.Text = "41 pesos por minuto"
        lblTarifa.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' paLogoTarifa
        ' 
        paLogoTarifa.Controls.Add(pbxTarifa)
        paLogoTarifa.Dock = DockStyle.Left
        paLogoTarifa.Location = New Point(0, 0)
        paLogoTarifa.Name = "paLogoTarifa"
        paLogoTarifa.Padding = New Padding(15, 15, 30, 15)
        paLogoTarifa.Size = New Size(152, 140)
        paLogoTarifa.TabIndex = 1
        ' 
        ' pbxTarifa
        ' 
        pbxTarifa.Dock = DockStyle.Right
        pbxTarifa.Image = My.Resources.Resources.Icon_material_attach_money
        pbxTarifa.Location = New Point(24, 15)
        pbxTarifa.Name = "pbxTarifa"
        pbxTarifa.Size = New Size(98, 110)
        pbxTarifa.SizeMode = PictureBoxSizeMode.Zoom
        pbxTarifa.TabIndex = 1
        pbxTarifa.TabStop = False
        ' 
        ' paDireccion
        ' 
        paDireccion.Controls.Add(lblDireccion)
        paDireccion.Controls.Add(paLogoDireccion)
        paDireccion.Dock = DockStyle.Top
        paDireccion.Location = New Point(0, 0)
        paDireccion.Name = "paDireccion"
        paDireccion.Size = New Size(714, 140)
        paDireccion.TabIndex = 2
        ' 
        ' lblDireccion
        ' 
        lblDireccion.Dock = DockStyle.Fill
        lblDireccion.Font = New Font("Roboto", 30F)
        lblDireccion.Location = New Point(152, 0)
        lblDireccion.Name = "lblDireccion"
        lblDireccion.Size = New Size(562, 140)
        lblDireccion.TabIndex = 1
        lblDireccion.Text = "Calle Ejemplo, 100"
        lblDireccion.TextAlign = ContentAlignment.MiddleLeft
        ' 
        ' paLogoDireccion
        ' 
        paLogoDireccion.Controls.Add(pbxDireccion)
        paLogoDireccion.Dock = DockStyle.Left
        paLogoDireccion.Location = New Point(0, 0)
        paLogoDireccion.Name = "paLogoDireccion"
        paLogoDireccion.Padding = New Padding(15, 15, 30, 15)
        paLogoDireccion.Size = New Size(152, 140)
        paLogoDireccion.TabIndex = 0
        ' 
        ' pbxDireccion
        ' 
        pbxDireccion.Dock = DockStyle.Right
        pbxDireccion.Image = My.Resources.Resources.Icon_ionic_ios_pin
        pbxDireccion.Location = New Point(24, 15)
        pbxDireccion.Name = "pbxDireccion"
        pbxDireccion.Size = New Size(98, 110)
        pbxDireccion.SizeMode = PictureBoxSizeMode.Zoom
        pbxDireccion.TabIndex = 0
        pbxDireccion.TabStop = False
        ' 
        ' PanelPrincipal
        ' 
        AutoScaleDimensions = New SizeF(8F, 16F)
        AutoScaleMode = AutoScaleMode.Font
        Controls.Add(tlpaRoot)
        Name = "PanelPrincipal"
        Size = New Size(1192, 977)
        tlpaRoot.ResumeLayout(False)
        paTags.ResumeLayout(False)
        paHorario.ResumeLayout(False)
        TableLayoutPanel1.ResumeLayout(False)
        paLogoHorario.ResumeLayout(False)
        CType(pbxHorario, ComponentModel.ISupportInitialize).EndInit()
        paTarifa.ResumeLayout(False)
        paLogoTarifa.ResumeLayout(False)
        CType(pbxTarifa, ComponentModel.ISupportInitialize).EndInit()
        paDireccion.ResumeLayout(False)
        paLogoDireccion.ResumeLayout(False)
        CType(pbxDireccion, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents tlpaRoot As TableLayoutPanel
    Friend WithEvents Label1 As Label
    Friend WithEvents lblRazonSocial As Label
    Friend WithEvents lblHoraActual As Label
    Friend WithEvents paTags As Panel
    Friend WithEvents paHorario As Panel
    Friend WithEvents paLogoHorario As Panel
    Friend WithEvents pbxHorario As PictureBox
    Friend WithEvents paTarifa As Panel
    Friend WithEvents lblTarifa As Label
    Friend WithEvents paLogoTarifa As Panel
    Friend WithEvents pbxTarifa As PictureBox
    Friend WithEvents paDireccion As Panel
    Friend WithEvents lblDireccion As Label
    Friend WithEvents paLogoDireccion As Panel
    Friend WithEvents pbxDireccion As PictureBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents lblCalendarioLinea2 As Label
    Friend WithEvents lblCalendarioLinea1 As Label
End Class
