/*
 * Requests the terminal's parameter report (command 114), printed on the POS when printOnPos is
 * true. Signing comes before the terminal call, and if either step throws, the method returns
 * false with the exception message.
 */
using Soltarix.POSIntegrado;
using Soltarix.POSIntegrado.Requests;
using System;

namespace MivaVio
{
    public class ParameterReport
    {
        public (bool, string) SendParameterReport(bool printOnPos)
        {
            (bool, string) req = (false, "");
            try
            {
                var parameterReportRequest = new ParameterReportRequest
                {

                    Command = 114, // Comando de parámetros de reporte
                    PrintOnPos = printOnPos, // Indica si se imprime en POS
                    DateTime = DateTime.Now.ToString() // Fecha y hora actual
                };

                var requestJson = Utils.Instance.SignMessage(parameterReportRequest);
                req.Item2 = requestJson;

                POSIntegrado.Instance.ParameterReport(printOnPos);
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
