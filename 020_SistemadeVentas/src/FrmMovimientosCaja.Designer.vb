<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMovimientosCaja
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
        Me.CmbTipo = New System.Windows.Forms.ComboBox()
        Me.TxtConcepto = New System.Windows.Forms.TextBox()
        Me.BtnConcepto = New DevComponents.DotNetBar.ButtonX()
        Me.LblConcepto = New System.Windows.Forms.Label()
        Me.TxtMonto = New System.Windows.Forms.TextBox()
        Me.TxtComentario = New System.Windows.Forms.TextBox()
        Me.BtnGrabar = New DevComponents.DotNetBar.ButtonX()
        Me.DgvMovimientos = New System.Windows.Forms.DataGridView()
        CType(Me.DgvMovimientos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmbTipo
        '
        Me.CmbTipo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTipo.Location = New System.Drawing.Point(12, 12)
        Me.CmbTipo.Name = "CmbTipo"
        Me.CmbTipo.Items.AddRange(New Object() {"ENTRADA", "SALIDA"})
        Me.CmbTipo.Size = New System.Drawing.Size(120, 21)
        Me.CmbTipo.TabIndex = 0
        '
        'TxtConcepto
        '
        Me.TxtConcepto.Location = New System.Drawing.Point(140, 12)
        Me.TxtConcepto.Name = "TxtConcepto"
        Me.TxtConcepto.Size = New System.Drawing.Size(60, 20)
        Me.TxtConcepto.TabIndex = 1
        '
        'BtnConcepto
        '
        Me.BtnConcepto.Location = New System.Drawing.Point(206, 11)
        Me.BtnConcepto.Name = "BtnConcepto"
        Me.BtnConcepto.Size = New System.Drawing.Size(30, 22)
        Me.BtnConcepto.TabIndex = 2
        Me.BtnConcepto.Text = "..."
        '
        'LblConcepto
        '
        Me.LblConcepto.Location = New System.Drawing.Point(244, 14)
        Me.LblConcepto.Name = "LblConcepto"
        Me.LblConcepto.Size = New System.Drawing.Size(340, 18)
        Me.LblConcepto.TabIndex = 3
        '
        'TxtMonto
        '
        Me.TxtMonto.Location = New System.Drawing.Point(12, 42)
        Me.TxtMonto.Name = "TxtMonto"
        Me.TxtMonto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtMonto.Size = New System.Drawing.Size(120, 20)
        Me.TxtMonto.TabIndex = 4
        '
        'TxtComentario
        '
        Me.TxtComentario.Location = New System.Drawing.Point(140, 42)
        Me.TxtComentario.Name = "TxtComentario"
        Me.TxtComentario.Size = New System.Drawing.Size(340, 20)
        Me.TxtComentario.TabIndex = 5
        '
        'BtnGrabar
        '
        Me.BtnGrabar.Location = New System.Drawing.Point(488, 40)
        Me.BtnGrabar.Name = "BtnGrabar"
        Me.BtnGrabar.Size = New System.Drawing.Size(96, 24)
        Me.BtnGrabar.TabIndex = 6
        Me.BtnGrabar.Text = "Grabar"
        '
        'DgvMovimientos
        '
        Me.DgvMovimientos.AllowUserToAddRows = False
        Me.DgvMovimientos.Location = New System.Drawing.Point(12, 74)
        Me.DgvMovimientos.Name = "DgvMovimientos"
        Me.DgvMovimientos.ReadOnly = True
        Me.DgvMovimientos.Size = New System.Drawing.Size(572, 274)
        Me.DgvMovimientos.TabIndex = 7
        '
        'FrmMovimientosCaja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(600, 360)
        Me.Controls.Add(Me.CmbTipo)
        Me.Controls.Add(Me.TxtConcepto)
        Me.Controls.Add(Me.BtnConcepto)
        Me.Controls.Add(Me.LblConcepto)
        Me.Controls.Add(Me.TxtMonto)
        Me.Controls.Add(Me.TxtComentario)
        Me.Controls.Add(Me.BtnGrabar)
        Me.Controls.Add(Me.DgvMovimientos)
        Me.Name = "FrmMovimientosCaja"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Movimientos de Caja"
        CType(Me.DgvMovimientos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmbTipo As System.Windows.Forms.ComboBox
    Friend WithEvents TxtConcepto As System.Windows.Forms.TextBox
    Friend WithEvents BtnConcepto As DevComponents.DotNetBar.ButtonX
    Friend WithEvents LblConcepto As System.Windows.Forms.Label
    Friend WithEvents TxtMonto As System.Windows.Forms.TextBox
    Friend WithEvents TxtComentario As System.Windows.Forms.TextBox
    Friend WithEvents BtnGrabar As DevComponents.DotNetBar.ButtonX
    Friend WithEvents DgvMovimientos As System.Windows.Forms.DataGridView
End Class
