/*
 * Sends the close command (103) to the POS terminal after signing a request stamped with the local
 * time. Returns (true, signed JSON) on success or (false, error message) on failure.
 */
using Soltarix.POSIntegrado;
using Soltarix.POSIntegrado.Requests;
using System;

namespace MivaVio
{
    public class Close
    {
        public (bool, string) SendClose()
        {
            (bool, string) req = (false, "");
            try
            {
                var closeRequest = new CloseRequest
                {

                    Command = 103, // Comando para cerrar
                    DateTime = DateTime.Now.ToString() // Fecha y hora actual
                };
                var requestJson = Utils.Instance.SignMessage(closeRequest);
                req.Item2 = requestJson;

                // Runs only after signing succeeds. The terminal call takes no arguments, so the
                // signed JSON goes back to the caller only.
                POSIntegrado.Instance.Close();
                req.Item1 = true;
            }
            catch (Exception e)
            {
                req.Item2 = e.Message;
            }

            return req;
        }
    }
}
