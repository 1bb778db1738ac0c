/*
 * Holds a signed JSON payload and deserializes it, unchanged, into the fields of a completed sale
 * response.
 */
using System;
using Newtonsoft.Json;

namespace MivaVio
{
    public class SaleModel
    {
        public string JsonSerialized { get; set; }

        public string Sign { get; set; }

        public SaleJsonData GetJsonData()
        {
            // Unlike the status message, no backslash rewriting happens first; JSON properties
            // that are missing keep their defaults, such as 0 for numbers and DateTime.MinValue
            // for dates.
            return JsonConvert.DeserializeObject<SaleJsonData>(JsonSerialized);
        }
    }

    public class SaleJsonData
    {
        public int FunctionCode { get; set; }
        public int ResponseCode { get; set; }
        public string ResponseMessage { get; set; }
        public long CommerceCode { get; set; }
        public string TerminalId { get; set; }
        public string Ticket { get; set; }
        public string AuthorizationCode { get; set; }
        /// <summary>
        /// Amount, SharesAmount and Tip are decimal while Last4Digits is int, so a value such as
        /// 0123 comes back as 123.
        /// </summary>
        public decimal Amount { get; set; }
        public int SharesNumber { get; set; }
        public decimal SharesAmount { get; set; }
        public int Last4Digits { get; set; }
        public int OperationId { get; set; }
        public string CardType { get; set; }
        public DateTime AccountingDate { get; set; }
        public string AccountNumber { get; set; }
        public string CardBrand { get; set; }
        public DateTime RealDate { get; set; }
        public int EmployeeId { get; set; }
        public decimal Tip { get; set; }
        public int SaleType { get; set; }
        public int PosMode { get; set; }
    }
}
