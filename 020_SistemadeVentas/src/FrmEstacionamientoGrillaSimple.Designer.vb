<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmEstacionamientoGrillaSimple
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
        Me.components = New System.ComponentModel.Container()
        Me.DgvSumario = New DevComponents.DotNetBar.Controls.DataGridViewX()
        Me.LblPendientes = New DevComponents.DotNetBar.LabelX()
        Me.TmrRefrescar = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'DgvSumario
        '
        Me.DgvSumario.AllowUserToAddRows = False
        Me.DgvSumario.AllowUserToDeleteRows = False
        Me.DgvSumario.Anchor = CType(System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DgvSumario.Location = New System.Drawing.Point(6, 30)
        Me.DgvSumario.Name = "DgvSumario"
        Me.DgvSumario.ReadOnly = True
        Me.DgvSumario.Size = New System.Drawing.Size(368, 200)
        Me.DgvSumario.TabIndex = 1
        '
        'LblPendientes
        '
        Me.LblPendientes.BackColor = System.Drawing.Color.Transparent
        Me.LblPendientes.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.LblPendientes.Location = New System.Drawing.Point(6, 4)
        Me.LblPendientes.Name = "LblPendientes"
        Me.LblPendientes.Size = New System.Drawing.Size(200, 23)
        Me.LblPendientes.TabIndex = 0
        '
        'TmrRefrescar
        '
        Me.TmrRefrescar.Interval = 5000
        '
        'FrmEstacionamientoGrillaSimple
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(380, 236)
        Me.Controls.Add(Me.DgvSumario)
        Me.Controls.Add(Me.LblPendientes)
        Me.Name = "FrmEstacionamientoGrillaSimple"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Resumen Estacionamiento"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DgvSumario As DevComponents.DotNetBar.Controls.DataGridViewX
    Friend WithEvents LblPendientes As DevComponents.DotNetBar.LabelX
    Friend WithEvents TmrRefrescar As System.Windows.Forms.Timer
End Class
