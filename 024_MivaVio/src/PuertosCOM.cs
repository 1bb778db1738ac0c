using Soltarix.POSIntegrado;
using System;
using System.IO.Ports;

namespace MivaVio
{
    public class PuertosCOM
    {
        public SerialPort serialPort()
        {
            // Returns the library's own port object, so callers act on the live connection.
            return POSIntegrado.Instance.SoltarixSerialPort();
        }

        // Retorna la lista de puertos COM actualizada
        public string[] portsUpdate()
        {
            // A fresh list is requested on every call; nothing is cached here.
            return POSIntegrado.Instance.ListPorts();
        }

        // Parámetro: Puerto a conectar (ej: "COM5")
        // Retorna: bool (éxito/fracaso), string (mensaje descriptivo)
        public (bool, string) ConecctionPort(string port)
        {
            (bool, string) req = (false, "");
            try
            {
                // Configuración para Soltarix USB Virtual
                // Baud Rate: 115200
                POSIntegrado.Instance.UsbConnect(port, 115200, false);

                req.Item2 = "Conexion establecida correctamente con el Puerto " + port + "\n";
                req.Item1 = true;
            }
            catch (Exception e)
            {
                // Item1 is set again explicitly, though it already starts false.
                req.Item2 = "Error al conectar puerto COM: " + e.Message;
                req.Item1 = false;
            }
            return req;
        }

    }
}
