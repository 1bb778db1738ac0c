<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAbreCierraMes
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
        Me.LblSistema = New DevComponents.DotNetBar.LabelX()
        Me.CmbSistema = New DevComponents.DotNetBar.Controls.ComboBoxEx()
        Me.LblAño = New DevComponents.DotNetBar.LabelX()
        Me.TxtAño = New DevComponents.DotNetBar.Controls.TextBoxX()
        Me.GrpMeses = New DevComponents.DotNetBar.Controls.GroupPanel()
        Me.ChkMes01 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChkMes02 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChkMes03 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChkMes04 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChkMes05 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChkMes06 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChkMes07 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChkMes08 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChkMes09 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChkMes10 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChkMes11 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.ChkMes12 = New DevComponents.DotNetBar.Controls.CheckBoxX()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
        Me.BtnSalir = New DevComponents.DotNetBar.ButtonX()
        Me.GrpMeses.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblSistema
        '
        Me.LblSistema.Location = New System.Drawing.Point(12, 12)
        Me.LblSistema.Name = "LblSistema"
        Me.LblSistema.Size = New System.Drawing.Size(80, 20)
        Me.LblSistema.TabIndex = 0
        Me.LblSistema.Text = "Sistema"
        '
        'CmbSistema
        '
        Me.CmbSistema.Location = New System.Drawing.Point(100, 12)
        Me.CmbSistema.Name = "CmbSistema"
        Me.CmbSistema.Size = New System.Drawing.Size(150, 21)
        Me.CmbSistema.TabIndex = 1
        Me.CmbSistema.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'LblAño
        '
        Me.LblAño.Location = New System.Drawing.Point(12, 42)
        Me.LblAño.Name = "LblAño"
        Me.LblAño.Size = New System.Drawing.Size(80, 20)
        Me.LblAño.TabIndex = 2
        Me.LblAño.Text = "Año"
        '
        'TxtAño
        '
        Me.TxtAño.Location = New System.Drawing.Point(100, 42)
        Me.TxtAño.Name = "TxtAño"
        Me.TxtAño.Size = New System.Drawing.Size(80, 20)
        Me.TxtAño.TabIndex = 3
        '
        'GrpMeses
        '
        Me.GrpMeses.Controls.Add(Me.ChkMes01)
        Me.GrpMeses.Controls.Add(Me.ChkMes02)
        Me.GrpMeses.Controls.Add(Me.ChkMes03)
        Me.GrpMeses.Controls.Add(Me.ChkMes04)
        Me.GrpMeses.Controls.Add(Me.ChkMes05)
        Me.GrpMeses.Controls.Add(Me.ChkMes06)
        Me.GrpMeses.Controls.Add(Me.ChkMes07)
        Me.GrpMeses.Controls.Add(Me.ChkMes08)
        Me.GrpMeses.Controls.Add(Me.ChkMes09)
        Me.GrpMeses.Controls.Add(Me.ChkMes10)
        Me.GrpMeses.Controls.Add(Me.ChkMes11)
        Me.GrpMeses.Controls.Add(Me.ChkMes12)
        Me.GrpMeses.Location = New System.Drawing.Point(12, 72)
        Me.GrpMeses.Name = "GrpMeses"
        Me.GrpMeses.Size = New System.Drawing.Size(300, 200)
        Me.GrpMeses.TabIndex = 4
        Me.GrpMeses.Text = "Meses cerrados"
        '
        'ChkMes01
        '
        Me.ChkMes01.Location = New System.Drawing.Point(10, 24)
        Me.ChkMes01.Name = "ChkMes01"
        Me.ChkMes01.Size = New System.Drawing.Size(130, 22)
        Me.ChkMes01.TabIndex = 5
        Me.ChkMes01.Text = "Enero"
        '
        'ChkMes02
        '
        Me.ChkMes02.Location = New System.Drawing.Point(10, 52)
        Me.ChkMes02.Name = "ChkMes02"
        Me.ChkMes02.Size = New System.Drawing.Size(130, 22)
        Me.ChkMes02.TabIndex = 6
        Me.ChkMes02.Text = "Febrero"
        '
        'ChkMes03
        '
        Me.ChkMes03.Location = New System.Drawing.Point(10, 80)
        Me.ChkMes03.Name = "ChkMes03"
        Me.ChkMes03.Size = New System.Drawing.Size(130, 22)
        Me.ChkMes03.TabIndex = 7
        Me.ChkMes03.Text = "Marzo"
        '
        'ChkMes04
        '
        Me.ChkMes04.Location = New System.Drawing.Point(10, 108)
        Me.ChkMes04.Name = "ChkMes04"
        Me.ChkMes04.Size = New System.Drawing.Size(130, 22)
        Me.ChkMes04.TabIndex = 8
        Me.ChkMes04.Text = "Abril"
        '
        'ChkMes05
        '
        Me.ChkMes05.Location = New System.Drawing.Point(10, 136)
        Me.ChkMes05.Name = "ChkMes05"
        Me.ChkMes05.Size = New System.Drawing.Size(130, 22)
        Me.ChkMes05.TabIndex = 9
        Me.ChkMes05.Text = "Mayo"
        '
        'ChkMes06
        '
        Me.ChkMes06.Location = New System.Drawing.Point(10, 164)
        Me.ChkMes06.Name = "ChkMes06"
        Me.ChkMes06.Size = New System.Drawing.Size(130, 22)
        Me.ChkMes06.TabIndex = 10
        Me.ChkMes06.Text = "Junio"
        '
        'ChkMes07
        '
        Me.ChkMes07.Location = New System.Drawing.Point(150, 24)
        Me.ChkMes07.Name = "ChkMes07"
        Me.ChkMes07.Size = New System.Drawing.Size(130, 22)
        Me.ChkMes07.TabIndex = 11
        Me.ChkMes07.Text = "Julio"
        '
        'ChkMes08
        '
        Me.ChkMes08.Location = New System.Drawing.Point(150, 52)
        Me.ChkMes08.Name = "ChkMes08"
        Me.ChkMes08.Size = New System.Drawing.Size(130, 22)
        Me.ChkMes08.TabIndex = 12
        Me.ChkMes08.Text = "Agosto"
        '
        'ChkMes09
        '
        Me.ChkMes09.Location = New System.Drawing.Point(150, 80)
        Me.ChkMes09.Name = "ChkMes09"
        Me.ChkMes09.Size = New System.Drawing.Size(130, 22)
        Me.ChkMes09.TabIndex = 13
        Me.ChkMes09.Text = "Septiembre"
        '
        'ChkMes10
        '
        Me.ChkMes10.Location = New System.Drawing.Point(150, 108)
        Me.ChkMes10.Name = "ChkMes10"
        Me.ChkMes10.Size = New System.Drawing.Size(130, 22)
        Me.ChkMes10.TabIndex = 14
        Me.ChkMes10.Text = "Octubre"
        '
        'ChkMes11
        '
        Me.ChkMes11.Location = New System.Drawing.Point(150, 136)
        Me.ChkMes11.Name = "ChkMes11"
        Me.ChkMes11.Size = New System.Drawing.Size(130, 22)
        Me.ChkMes11.TabIndex = 15
        Me.ChkMes11.Text = "Noviembre"
        '
        'ChkMes12
        '
        Me.ChkMes12.Location = New System.Drawing.Point(150, 164)
        Me.ChkMes12.Name = "ChkMes12"
        Me.ChkMes12.Size = New System.Drawing.Size(130, 22)
        Me.ChkMes12.TabIndex = 16
        Me.ChkMes12.Text = "Diciembre"
        '
        'BtnGrabar
        '
        Me.BtnGrabar.Location = New System.Drawing.Point(126, 282)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(90, 30)
        Me.BtnGrabar.TabIndex = 17
        Me.BtnGrabar.Text = "Grabar"
        '
        'BtnSalir
        '
        Me.BtnSalir.Location = New System.Drawing.Point(222, 282)
        Me.BtnSalir.Name = "BtnSalir"
        Me.BtnSalir.Size = New System.Drawing.Size(90, 30)
        Me.BtnSalir.TabIndex = 18
        Me.BtnSalir.Text = "Salir"
        '
        'FrmAbreCierraMes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 324)
        Me.Controls.Add(Me.LblSistema)
        Me.Controls.Add(Me.CmbSistema)
        Me.Controls.Add(Me.LblAño)
        Me.Controls.Add(Me.TxtAño)
        Me.Controls.Add(Me.GrpMeses)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Controls.Add(Me.BtnSalir)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "FrmAbreCierraMes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Abre / Cierra Meses"
        Me.GrpMeses.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblSistema As DevComponents.DotNetBar.LabelX
    Friend WithEvents CmbSistema As DevComponents.DotNetBar.Controls.ComboBoxEx
    Friend WithEvents LblAño As DevComponents.DotNetBar.LabelX
    Friend WithEvents TxtAño As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents GrpMeses As DevComponents.DotNetBar.Controls.GroupPanel
    Friend WithEvents ChkMes01 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ChkMes02 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ChkMes03 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ChkMes04 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ChkMes05 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ChkMes06 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ChkMes07 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ChkMes08 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ChkMes09 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ChkMes10 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ChkMes11 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents ChkMes12 As DevComponents.DotNetBar.Controls.CheckBoxX
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents BtnSalir As DevComponents.DotNetBar.ButtonX
End Class
