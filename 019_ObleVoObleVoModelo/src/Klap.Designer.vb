Namespace Global.ObleVo.Modelo

    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
    Partial Class Klap
        Inherits System.Windows.Forms.Form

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

        Private components As System.ComponentModel.IContainer

        <System.Diagnostics.DebuggerStepThrough()>
        Private Sub InitializeComponent()
            Me.lblTitulo = New System.Windows.Forms.Label()
            Me.lblMonto = New System.Windows.Forms.Label()
            Me.lblEstado = New System.Windows.Forms.Label()
            Me.btnCancelar = New System.Windows.Forms.Button()
            Me.SuspendLayout()
            '
            'lblTitulo
            '
            Me.lblTitulo.AutoSize = True
            Me.lblTitulo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
            Me.lblTitulo.Location = New System.Drawing.Point(12, 12)
            Me.lblTitulo.Name = "lblTitulo"
            Me.lblTitulo.Text = "KLAP"
            '
            'lblMonto
            '
            Me.lblMonto.AutoSize = True
            Me.lblMonto.Location = New System.Drawing.Point(12, 45)
            Me.lblMonto.Name = "lblMonto"
            '
            'lblEstado
            '
            Me.lblEstado.Location = New System.Drawing.Point(12, 70)
            Me.lblEstado.Name = "lblEstado"
            Me.lblEstado.Size = New System.Drawing.Size(360, 40)
            Me.lblEstado.Text = "Enviando a Klap..."
            '
            'btnCancelar
            '
            Me.btnCancelar.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.btnCancelar.Location = New System.Drawing.Point(272, 115)
            Me.btnCancelar.Name = "btnCancelar"
            Me.btnCancelar.Size = New System.Drawing.Size(100, 28)
            Me.btnCancelar.Text = "Cancelar"
            Me.btnCancelar.UseVisualStyleBackColor = True
            '
            'Klap
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.CancelButton = Me.btnCancelar
            Me.ClientSize = New System.Drawing.Size(384, 155)
            Me.Controls.Add(Me.lblTitulo)
            Me.Controls.Add(Me.lblMonto)
            Me.Controls.Add(Me.lblEstado)
            Me.Controls.Add(Me.btnCancelar)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "Klap"
            Me.ShowInTaskbar = False
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = "KLAP"
            Me.TopMost = True
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub

        Friend WithEvents lblTitulo As Label
        Friend WithEvents lblMonto As Label
        Friend WithEvents lblEstado As Label
        Friend WithEvents btnCancelar As Button
    End Class

End Namespace
