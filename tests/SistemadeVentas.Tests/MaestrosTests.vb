Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' The master screens on the demo database (BaseDemo): each one adds, edits and deletes through its own
''' buttons and its first-commit class, and refuses what its code refuses (an empty field, a code in use).
''' </summary>
Public Class MaestrosTests

    ''' <summary>
    ''' Runs the form's handler of the button named, answering every message box it opens with the box's
    ''' first button (Sí / Aceptar); returns the texts of the boxes, one a line.
    ''' </summary>
    Private Shared Function Pulsar(ByVal form As Form, ByVal boton As String) As String
        Dim textos As New Text.StringBuilder()
        Dim reloj As New Timer With {.Interval = 50}
        AddHandler reloj.Tick, Sub()
                                   For Each caja In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                       textos.AppendLine(CStr(caja.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(caja)))
                                       caja.Controls.OfType(Of Button)().OrderBy(Function(b) b.Left).First().PerformClick()
                                   Next
                               End Sub
        reloj.Start()
        Try
            form.GetType().GetMethod(boton & "_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {Nothing, EventArgs.Empty})
        Finally
            reloj.Stop()
        End Try
        Return textos.ToString()
    End Function

    Private Shared Function Abrir(ByVal bd As BaseDemo, ByVal nombre As String) As Form
        Dim form = CType(bd.Formulario(nombre), Form)
        form.Show()
        Return form
    End Function

    <Fact>
    Public Sub Familias_AltaEdicionBajaYEnUso()
        Using bd As New BaseDemo()
            Dim form = Abrir(bd, "FrmFamilia")
            Dim familia = bd.Nuevo("Familias")
            Assert.Contains("código y nombre", Pulsar(form, "BtnGrabar"))
            form.Controls("TxtCodigo").Text = "02" : form.Controls("TxtNombre").Text = "PINTURAS"
            Pulsar(form, "BtnGrabar")
            form.Controls("TxtCodigo").Text = "02" : form.Controls("TxtNombre").Text = "PINTURAS Y BARNICES"
            CType(form.Controls("ChkExento"), CheckBox).Checked = True
            Pulsar(form, "BtnGrabar")
            familia.codfam = "02"
            Assert.True(familia.Leer())
            Assert.Equal("PINTURAS Y BARNICES", familia.nomfam)
            Assert.Equal(1L, familia.exento)
            form.Controls("TxtCodigo").Text = "01"
            Assert.Contains("no se puede eliminar", Pulsar(form, "BtnEliminar"))
            form.Controls("TxtCodigo").Text = "02"
            Pulsar(form, "BtnEliminar")
            Assert.False(familia.Leer())
            familia.codfam = "01"
            Assert.True(familia.Leer())
            form.Close()
        End Using
    End Sub

End Class
