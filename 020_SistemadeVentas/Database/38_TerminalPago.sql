-- The Soltarix card terminal of the demo company 76123456: its approved sales as Frm_Soltarix.GrabarVenta stores
-- them (one row per sale, the terminal's reply fields) and FrmMenuSoltaRix's void marks them (AnulacionId, the
-- void's operation; 0 while not voided).
USE Prixus_76123456
GO
CREATE TABLE PvtGnetTrans (
    id int IDENTITY(1,1) PRIMARY KEY, FunctionCode int NOT NULL, ResponseCode int NOT NULL, ResponseMessage varchar(100) NOT NULL,
    CommerceCode bigint NOT NULL, TerminalId varchar(20) NOT NULL, Ticket varchar(20) NOT NULL, AuthorizationCode varchar(20) NOT NULL,
    Amount bigint NOT NULL, SharesNumber int NOT NULL, SharesAmount int NOT NULL, Last4Digits varchar(4) NOT NULL,
    OperationId int NOT NULL, CardType varchar(10) NOT NULL, AccountingDate varchar(30) NOT NULL, AccountNumber varchar(30) NOT NULL,
    CardBrand varchar(10) NOT NULL, RealDate varchar(30) NOT NULL, EmployeeId int NOT NULL, Tip bigint NOT NULL,
    SaleType int NOT NULL, PosMode int NOT NULL, AnulacionId int NOT NULL DEFAULT 0
)
GO
