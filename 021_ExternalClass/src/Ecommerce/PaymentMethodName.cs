/*
 * Names the two payment methods an ecommerce order can record.
 */
namespace ExternalClass.Ecommerce
{
    public enum PaymentMethodName { TransferenciaBancaria, WebpayPlusWebservices };
}
