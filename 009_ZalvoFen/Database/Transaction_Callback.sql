-- Klap callbacks stored by KlapCallbackHandler.ProcessCallback (database Klap_Api);
-- read by GetCallbackByTransactionId, 019 KlapVouchersReports and 020 FrmKlapConf.
USE Klap_Api
GO
CREATE TABLE [dbo].[Transaction_Callback] (
    [id] INT IDENTITY(1,1) PRIMARY KEY,
    [id_transaccion] NVARCHAR(100) NULL,
    [id_operador] NVARCHAR(50) NULL,
    [id_terminal] NVARCHAR(50) NULL,
    [origen] INT NULL,
    [monto] BIGINT NULL,
    [metodo_pago] INT NULL,
    [cuotas] INT NULL,
    [monto_cuotas] INT NULL,
    [categoria_pago] INT NULL,
    [entidad_pago] INT NULL,
    [ultimos_digitos] NVARCHAR(10) NULL,
    [codigo_multicaja] NVARCHAR(50) NULL,
    [codigo_autorizacion] NVARCHAR(50) NULL,
    [estado] INT NULL,
    [mensaje] NVARCHAR(500) NULL,
    [voucher] NVARCHAR(MAX) NULL,
    [payload_json] NVARCHAR(MAX) NULL,
    [hash_payload] NVARCHAR(64) NULL,
    [ip_origen] NVARCHAR(50) NULL,
    [request_id] NVARCHAR(100) NULL,
    [fecha_callback] DATETIME NULL,
    [transaction_type] INT NULL,
    [idContrato] INT NULL,
    [idEmpresa] INT NULL
)
GO
