/*
 * Requests a return on the POS for an authorization code and an amount given as text, and returns
 * success with either the signed request or the error text.
 */
using System;
using Soltarix.POSIntegrado;
using Soltarix.POSIntegrado.Requests;

namespace MivaVio
{
    public class ReturnR
    {
        public (bool Sent, string MessageSerialized) SendReturn(string content, string amount,bool printOnPos)
        {
            (bool Sent, string MessageSerialized) result = (false, "");

            try
            {

                // The amount must parse as a 32-bit integer before it is widened, so "3000000000"
                // throws OverflowException, leaving Sent false and the exception text as the
                // message.
                ReturnRequest returnRequest = new ReturnRequest()
                {
                    Command = 108,
                    AuthorizationCode = content,
                    Amount = (Int64)Int32.Parse(amount),
                    PrintOnPos = printOnPos,
                    DateTime = DateTime.Now.ToString()
                };
                var signedMessage = Utils.Instance.SignMessage(returnRequest);
                result.MessageSerialized = signedMessage;
                POSIntegrado.Instance.Return(content, (Int64)Int32.Parse(amount),printOnPos);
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
