/*
 * Requests a POS report that takes only a print flag, and returns success with either the signed
 * request or the exception text.
 */
using System;
using Soltarix.POSIntegrado;
using Soltarix.POSIntegrado.Requests;

namespace MivaVio
{
    public class SimReport
    {
        public (bool Sent, string MessageSerialized) SendSimReport(bool printOnPos)
        {
            (bool Sent, string MessageSerialized) result = (false, "");

            try
            {
                // DateTime.Now.ToString() follows the current culture, so the signed timestamp
                // text differs between machines with different regional settings.
                SimReportRequest simReportRequest = new SimReportRequest()
                {
                    Command = 115,
                    PrintOnPos = printOnPos,
                    DateTime = DateTime.Now.ToString()
                };
                var signedMessage = Utils.Instance.SignMessage(simReportRequest);
                result.MessageSerialized = signedMessage;
                // An exception here replaces the stored signature.
                POSIntegrado.Instance.SimReport(printOnPos);
                result.Sent = true;
            }
            catch (Exception e)
            {
                result.MessageSerialized = e.Message;
            }
            return result;
        }
    }
}
