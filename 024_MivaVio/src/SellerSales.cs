/*
 * Asks the POS for a sales report for one employee, whose id arrives as text, and returns success
 * with either the signed request or the error text.
 */
using System;
using Soltarix.POSIntegrado;
using Soltarix.POSIntegrado.Requests;

namespace MivaVio
{
    public class SellerSales
    {
        public (bool Sent, string MessageSerialized) SendSellerSales(string content, bool printOnPos)
        {
            (bool Sent, string MessageSerialized) result = (false, "");

            try
            {
                // A content that is not an integer throws FormatException before signing, so Sent
                // stays false and the message is the exception text.
                SalesBySellerRequest salesBySellerRequest = new SalesBySellerRequest()
                {
                    Command = 110,
                    EmployeeId = Int32.Parse(content),
                    PrintOnPos = printOnPos,
                    DateTime = DateTime.Now.ToString()
                };
                var signedMessage = Utils.Instance.SignMessage(salesBySellerRequest);
                result.MessageSerialized = signedMessage;
                POSIntegrado.Instance.SalesBySeller(Int32.Parse(content), printOnPos);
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
