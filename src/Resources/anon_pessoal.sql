IF OBJECT_ID('{0}', 'P') IS NOT NULL DROP PROCEDURE {0}
GO
CREATE PROCEDURE {0}
AS
BEGIN
    SET NOCOUNT ON
    SET XACT_ABORT ON
    BEGIN TRAN
    UPDATE dbo.Pessoal SET NOME = dbo.fn_RGPD_Texto('Funcionario', PK_Pessoal), DATA_NAS = dbo.fn_RGPD_Data(DATA_NAS), MORADA = NULL,
        TELEF = NULL, Telemovel = NULL, EMAIL = NULL, NumeroIdentificacao = NULL, NIB = NULL, IBAN = NULL, CF = NULL,
        EmailInstitucional = NULL, TelemovelInstitucional = NULL
    COMMIT
END
GO
