/*
 * Requests a refund on the POS for an operation id passed as text, and returns whether the call
 * went through along with either the signed request or the error text.
 */
using System;
using Soltarix.POSIntegrado;
using Soltarix.POSIntegrado.Requests;

namespace MivaVio
{
    public class Refund
    {
        public (bool Sent, string MessageSerialized) SendRefund(string content, bool printOnPos)
        {
            (bool Sent, string MessageSerialized) result = (false, "");

            try
            {
                RefundRequest refundRequest = new RefundRequest()
                {
                    Command = 102,
                    OperationId = Int32.Parse(content),
                    PrintOnPos = printOnPos,
                    DateTime = DateTime.Now.ToString()
                };
                var signedMessage = Utils.Instance.SignMessage(refundRequest);
                result.MessageSerialized = signedMessage;
                // If this POS call throws, the exception message replaces the signature already
                // stored, so MessageSerialized holds a signature only when Sent is true.
                POSIntegrado.Instance.Refund(Int32.Parse(content), printOnPos);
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
