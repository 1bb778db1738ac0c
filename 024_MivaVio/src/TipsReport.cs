/*
 * Requests a POS tip report for one employee id given as text, and returns success with either the
 * signed request or the exception text.
 */
using System;
using Soltarix.POSIntegrado;
using Soltarix.POSIntegrado.Requests;

namespace MivaVio
{
    public class TipsReport
    {
        public (bool Sent, string MessageSerialized) SendTipsReport(string content, bool printOnPos)
        {
            (bool Sent, string MessageSerialized) result = (false, "");

            try
            {
                // The signed request reuses the seller-sales request type with a different command
                // number, while the POS call below is the tip report.
                SalesBySellerRequest tipReportRequest = new SalesBySellerRequest()
                {
                    Command = 111,
                    EmployeeId = Int32.Parse(content),
                    PrintOnPos = printOnPos,
                    DateTime = DateTime.Now.ToString()
                };
                var signedMessage = Utils.Instance.SignMessage(tipReportRequest);
                result.MessageSerialized = signedMessage;
                // A failure here overwrites the signature.
                POSIntegrado.Instance.TipReport(Int32.Parse(content), printOnPos);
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
