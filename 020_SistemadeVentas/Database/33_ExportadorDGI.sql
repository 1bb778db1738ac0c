-- Mail server of the central database (ParametrosPrixus.Leer / GrabarSmtp on FrmParametros; the password is
-- stored with ENCRYPTBYPASSPHRASE) and the Panama parameters (ClsPanama, frmInformeDGI).
USE PELDAREX
GO
CREATE TABLE Parametros (
    version varchar(20) NULL,
    Smtp_servidor varchar(100) NULL,
    Smtp_puerto varchar(10) NULL,
    Smtp_usuario varchar(100) NULL,
    Smtp_clave varbinary(256) NULL
)
INSERT INTO Parametros (version, Smtp_servidor, Smtp_puerto, Smtp_usuario) VALUES ('1', 'localhost', '25', 'ventas@demo.cl')
GO
USE Prixus_76123456
GO
-- Names of the person and company identifiers and of the sales tax, for a company of Panama (507).
CREATE TABLE priParametros (
    identificadorUnicoPer varchar(50) NULL,
    identificadorUnicoEmp varchar(50) NULL,
    nombreImpuesto varchar(50) NULL
)
INSERT INTO priParametros (identificadorUnicoPer, identificadorUnicoEmp, nombreImpuesto) VALUES ('CÉDULA', 'RUC', 'ITBMS')
GO
