IF OBJECT_ID('{0}', 'P') IS NOT NULL DROP PROCEDURE {0}
GO
CREATE PROCEDURE {0}
AS
BEGIN
    SET NOCOUNT ON
    SET XACT_ABORT ON
    BEGIN TRAN
    UPDATE dbo.I_IdentAluno SET NOME = dbo.fn_RGPD_Texto('Aluno', PK_IdentAluno), RESIDENCIA = NULL, TELEFONE1 = NULL, FAX = NULL,
        Telemovel = NULL, NFiscal = NULL, MoradaPai = NULL, MoradaMae = NULL,
        DataNascimento_Pai = dbo.fn_RGPD_Data(DataNascimento_Pai), DataNascimento_Mae = dbo.fn_RGPD_Data(DataNascimento_Mae)
    UPDATE dbo.D_EncarregadoEducacao SET Nome = dbo.fn_RGPD_Texto('Encarregado', PK_EncarregadoEducacao), Residencia = NULL,
        Residencia2 = NULL, Telefone = NULL, Telemovel = NULL, Fax = NULL, Email = NULL, EmailInstitucional = NULL, NIF = NULL,
        DocIdent = NULL, Niss = NULL, Sns = NULL, DataNascimento = dbo.fn_RGPD_Data(DataNascimento)
    COMMIT
END
GO
