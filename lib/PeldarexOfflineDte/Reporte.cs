using System;
using System.Drawing;
using System.Windows.Forms;

namespace PeldarexOfflineDte
{
    /// <summary>Ventana del reporte de estado del envío offline.</summary>
    public static class Reporte
    {
        private static FrmReporteVentana _ventana;

        /// <summary>
        /// Devuelve la ventana del reporte, la misma mientras siga abierta. obtenerTexto da el
        /// texto que muestra cada Actualizar.
        /// </summary>
        public static FrmReporteVentana ObtenerFrmReporteVentana(Func<string> obtenerTexto)
        {
            if (_ventana == null || _ventana.IsDisposed)
                _ventana = new FrmReporteVentana();
            _ventana.ObtenerTexto = obtenerTexto;
            return _ventana;
        }
    }

    public class FrmReporteVentana : Form
    {
        private readonly TextBox _texto = new TextBox();

        internal Func<string> ObtenerTexto;

        public FrmReporteVentana()
        {
            Text = "Reporte";
            Size = new Size(560, 520);
            _texto.Multiline = true;
            _texto.ReadOnly = true;
            _texto.ScrollBars = ScrollBars.Vertical;
            _texto.Dock = DockStyle.Fill;
            _texto.Font = new Font(FontFamily.GenericMonospace, 9);
            var actualizar = new Button { Text = "Actualizar", Dock = DockStyle.Bottom };
            actualizar.Click += (s, e) => Actualizar();
            Controls.Add(_texto);
            Controls.Add(actualizar);
        }

        /// <summary>Vuelve a pedir el texto del reporte y lo muestra.</summary>
        public void Actualizar()
        {
            _texto.Text = ObtenerTexto?.Invoke() ?? "";
            _texto.SelectionStart = 0;
        }
    }
}
