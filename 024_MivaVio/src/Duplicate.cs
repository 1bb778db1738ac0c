/*
 * Asks the POS for a duplicate voucher of an earlier operation whose id arrives as text. A signed
 * command-109 request is built, then the terminal call runs with the same id and print flag.
 */
using Soltarix.POSIntegrado;
using Soltarix.POSIntegrado.Requests;
using System;

namespace MivaVio
{
    public class Duplicate
    {
        public (bool, string) SendDuplicate(string content, bool printOnPos)
        {
            (bool, string) req = (false, "");
            try
            {
                var duplicateOthersRequest = new DuplicateOthersRequest
                {

                    Command = 109,
                    OperationId = int.Parse(content),
                    PrintOnPos = printOnPos,
                    DateTime = DateTime.Now.ToString()
                };

                var requestJson = Utils.Instance.SignMessage(duplicateOthersRequest);
                req.Item2 = requestJson;

                POSIntegrado.Instance.DuplicateOthers(int.Parse(content), printOnPos);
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
