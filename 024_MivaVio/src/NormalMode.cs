/*
 * Switches the POS terminal back to normal mode with command 107. A timestamped request is signed,
 * then the terminal call runs, and the tuple returns (true, signed JSON) or (false, message).
 */
using Soltarix.POSIntegrado;
using Soltarix.POSIntegrado.Requests;
using System;

namespace MivaVio
{
    public class NormalMode
    {
        public (bool, string) SendSetNomalMode()
        {
            (bool, string) req = (false, "");
            try
            {
                var setNormalModeRequest = new SetNormalModeRequest
                {

                    Command = 107, // Comando de POS
                    DateTime = DateTime.Now.ToString() // Fecha y hora actual
                };

                // If signing throws here, the terminal call is skipped entirely.
                var requestJson = Utils.Instance.SignMessage(setNormalModeRequest);
                req.Item2 = requestJson;

                POSIntegrado.Instance.SetNormalMode();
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
