/*
 * Sends a sale to the POS and returns whether it went through, together with the signed request
 * or, on failure, the exception message.
 */
using System;
using Soltarix.POSIntegrado;
using Soltarix.POSIntegrado.POSCommands;
using Soltarix.POSIntegrado.Requests;

namespace MivaVio
{
    public class Sale
    {
        public (bool Sent, string MessageSerialized) SendSale(long amount, string ticketNumber, bool printOnPos, int saleType, bool sendMessage, int employedId)
        {
            (bool Sent, string MessageSerialized) result = (false, "");

            try
            {
                // The employee id is not part of the signed request; it only reaches the POS call
                // below, where saleType is cast to the SaleType enum.
                SaleRequest saleRequest = new SaleRequest()
                {
                    Command = 100,
                    Amount = amount,
                    TicketNumber = ticketNumber,
                    PrintOnPos = printOnPos,
                    SaleType = saleType,
                    SendMessage = sendMessage,
                    DateTime = DateTime.Now.ToString(),
                };
                var signedMessage = Utils.Instance.SignMessage(saleRequest);
                result.MessageSerialized = signedMessage;
                // Any exception here overwrites the stored signature with its message.
                POSIntegrado.Instance.Sale(amount, ticketNumber, printOnPos,(SaleType)saleType ,sendMessage,employedId);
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
