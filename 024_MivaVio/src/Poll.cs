/*
 * Polls the POS terminal with command 106 after signing a timestamped request. Returns (true,
 * signed JSON) when the terminal call completes, otherwise (false, exception message).
 */
using Soltarix.POSIntegrado;
using Soltarix.POSIntegrado.Requests;
using System;

namespace MivaVio
{
    public class Poll
    {
        public (bool, string) PollRequest()
        {
            (bool, string) req = (false,"");
            try
            {
                var pollRequest = new PollRequest
                {

                    Command = 106, // Comando de encuesta
                    DateTime = DateTime.Now.ToString() // Fecha y hora actual
                };

                // The signed JSON is only returned to the caller, because Poll() itself takes no
                // arguments.
                var requestJson = Utils.Instance.SignMessage(pollRequest);
                req.Item2 = requestJson;

                POSIntegrado.Instance.Poll();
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
