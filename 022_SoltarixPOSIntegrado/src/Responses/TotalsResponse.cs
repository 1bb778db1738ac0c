/*
 * Carries totals: an overall transaction count and sum, then a count and long sum for each sale
 * kind, each cancellation kind, tips and returns.
 */
namespace Soltarix.POSIntegrado.Responses
{
    public class TotalsResponse
    {
        public int FunctionCode { get; set; }
        public int ResponseCode { get; set; }
        public string ResponseMessage { get; set; }
        /// <summary>
        /// Counts are int and totals long, paired by name, for example CountDebitSales with
        /// TotalDebitSales.
        /// </summary>
        public int TxCount { get; set; }
        /// <summary>
        /// Nothing here ties TxTotal to the per-kind totals; the class does no summing or
        /// cross-checking.
        /// </summary>
        public long TxTotal { get; set; }
        public int CountCreditSales { get; set; }
        public long TotalCreditSales { get; set; }
        public int CountDebitSales { get; set; }
        public long TotalDebitSales { get; set; }
        public int CountPrepaidSales { get; set; }
        public long TotalPrepaidSales { get; set; }
        public int CountQrCreditSales { get; set; }
        public long TotalQrCreditSales { get; set; }
        public int CountQrDebitSales { get; set; }
        public long TotalQrDebitSales { get; set; }
        public int CountQrPrepaidSales { get; set; }
        public long TotalQrPrepaidSales { get; set; }
        public int CountCashSales { get; set; }
        public long TotalCashSales { get; set; }
        /// <summary>
        /// A pair separate from the CashSales pair above; this class does not fold one into the
        /// other.
        /// </summary>
        public int CountCashSalesOff { get; set; }
        public long TotalCashSalesOff { get; set; }
        public int CountCreditAdvances { get; set; }
        public long TotalCreditAdvances { get; set; }
        /// <summary>
        /// Cancellation pairs follow, one for each of the six card and QR sale kinds; cash,
        /// cash-off and credit advances have none.
        /// </summary>
        public int CountCancelCredit { get; set; }
        public long TotalCancelCredit { get; set; }
        public int CountCancelDebit { get; set; }
        public long TotalCancelDebit { get; set; }
        public int CountCancelPrepaid { get; set; }
        public long TotalCancelPrepaid { get; set; }
        public int CountCancelQrCredit { get; set; }
        public long TotalCancelQrCredit { get; set; }
        public int CountCancelQrDebit { get; set; }
        public long TotalCancelQrDebit { get; set; }
        public int CountCancelQrPrepaid { get; set; }
        public long TotalCancelQrPrepaid { get; set; }
        public int CountTips { get; set; }
        public long TotalTips { get; set; }
        public int CountReturns { get; set; }
        public long TotalReturns { get; set; }
    }
}
