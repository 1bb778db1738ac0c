// Stand-in for the plate-reader (LPR) camera programs that 020 starts from its parking tab ("Lector Entrada" starts
// Estacionamiento/LprEntrada/PeldarexZktecoLprEntrada.exe, "Lector Salida" .../LprSalida/PeldarexZktecoLprSalida.exe).
// The camera and its programs are not here: this window only shows what the program was started with, the one
// argument "company|connection string|config.ini|login id[|gross value]", one field a line.
using System;
using System.IO;
using System.Windows.Forms;

static class Program
{
    static readonly string[] Campos = { "Empresa", "Conexión", "Configuración", "Usuario", "Valor bruto" };

    [STAThread]
    static void Main(string[] args)
    {
        var nombre = Path.GetFileNameWithoutExtension(Application.ExecutablePath);
        var valores = (args.Length > 0 ? args[0] : "").Split('|');
        var texto = "Cámara de patentes no disponible: " + nombre + " iniciado con";
        for (int i = 0; i < valores.Length; i++)
            texto += Environment.NewLine + (i < Campos.Length ? Campos[i] : "Campo " + (i + 1)) + ": " + valores[i];
        var form = new Form { Text = nombre.EndsWith("Salida") ? "LPR Salida" : "LPR Entrada", Width = 700, Height = 220 };
        form.Controls.Add(new Label { Dock = DockStyle.Fill, UseMnemonic = false, Text = texto });
        Application.Run(form);
    }
}
