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
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.DgvReferencias, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.TabControl1.Size = New System.Drawing.Size(600, 300)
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
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Text = "Documento"
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.DgvReferencias)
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
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Text = "Exportación"
        '
        'Cmb_TipoDoctoGrupo
        '
        Me.Cmb_TipoDoctoGrupo.Location = New System.Drawing.Point(12, 12)
        Me.Cmb_TipoDoctoGrupo.Name = "Cmb_TipoDoctoGrupo"
        Me.Cmb_TipoDoctoGrupo.Size = New System.Drawing.Size(200, 21)
        Me.Cmb_TipoDoctoGrupo.TabIndex = 6
        '
        'Cmb_TipoDocto
        '
        Me.Cmb_TipoDocto.Location = New System.Drawing.Point(12, 41)
        Me.Cmb_TipoDocto.Name = "Cmb_TipoDocto"
        Me.Cmb_TipoDocto.Size = New System.Drawing.Size(200, 21)
        Me.Cmb_TipoDocto.TabIndex = 7
        '
        'txtNuminv
        '
        Me.txtNuminv.Location = New System.Drawing.Point(12, 70)
        Me.txtNuminv.Name = "txtNuminv"
        Me.txtNuminv.Size = New System.Drawing.Size(200, 20)
        Me.txtNuminv.TabIndex = 8
        '
        'txtRutcte
        '
        Me.txtRutcte.Location = New System.Drawing.Point(12, 98)
        Me.txtRutcte.Name = "txtRutcte"
        Me.txtRutcte.Size = New System.Drawing.Size(200, 20)
        Me.txtRutcte.TabIndex = 9
        '
        'txtDigver
        '
        Me.txtDigver.Location = New System.Drawing.Point(12, 126)
        Me.txtDigver.Name = "txtDigver"
        Me.txtDigver.Size = New System.Drawing.Size(200, 20)
        Me.txtDigver.TabIndex = 10
        '
        'txtNomcte
        '
        Me.txtNomcte.Location = New System.Drawing.Point(12, 154)
        Me.txtNomcte.Name = "txtNomcte"
        Me.txtNomcte.Size = New System.Drawing.Size(200, 20)
        Me.txtNomcte.TabIndex = 11
        '
        'CmbCodSucCliente
        '
        Me.CmbCodSucCliente.Location = New System.Drawing.Point(12, 182)
        Me.CmbCodSucCliente.Name = "CmbCodSucCliente"
        Me.CmbCodSucCliente.Size = New System.Drawing.Size(200, 21)
        Me.CmbCodSucCliente.TabIndex = 12
        '
        'CmbCodlocEmpresa
        '
        Me.CmbCodlocEmpresa.Location = New System.Drawing.Point(12, 211)
        Me.CmbCodlocEmpresa.Name = "CmbCodlocEmpresa"
        Me.CmbCodlocEmpresa.Size = New System.Drawing.Size(200, 21)
        Me.CmbCodlocEmpresa.TabIndex = 13
        '
        'CmbCodlis
        '
        Me.CmbCodlis.Location = New System.Drawing.Point(12, 240)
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
        Me.TxtSubtotal.Location = New System.Drawing.Point(12, 12)
        Me.TxtSubtotal.Name = "TxtSubtotal"
        Me.TxtSubtotal.Size = New System.Drawing.Size(200, 20)
        Me.TxtSubtotal.TabIndex = 19
        '
        'TxtMontoDescuentoGlobal
        '
        Me.TxtMontoDescuentoGlobal.Location = New System.Drawing.Point(12, 40)
        Me.TxtMontoDescuentoGlobal.Name = "TxtMontoDescuentoGlobal"
        Me.TxtMontoDescuentoGlobal.Size = New System.Drawing.Size(200, 20)
        Me.TxtMontoDescuentoGlobal.TabIndex = 20
        '
        'TxtNeto
        '
        Me.TxtNeto.Location = New System.Drawing.Point(12, 68)
        Me.TxtNeto.Name = "TxtNeto"
        Me.TxtNeto.Size = New System.Drawing.Size(200, 20)
        Me.TxtNeto.TabIndex = 21
        '
        'TxtPoriva
        '
        Me.TxtPoriva.Location = New System.Drawing.Point(12, 96)
        Me.TxtPoriva.Name = "TxtPoriva"
        Me.TxtPoriva.Size = New System.Drawing.Size(200, 20)
        Me.TxtPoriva.TabIndex = 22
        '
        'TxtIva
        '
        Me.TxtIva.Location = New System.Drawing.Point(12, 124)
        Me.TxtIva.Name = "TxtIva"
        Me.TxtIva.Size = New System.Drawing.Size(200, 20)
        Me.TxtIva.TabIndex = 23
        '
        'TxtTotal
        '
        Me.TxtTotal.Location = New System.Drawing.Point(12, 152)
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
        'FrmDocumentos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(624, 324)
        Me.Controls.Add(Me.TabControl1)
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
End Class
