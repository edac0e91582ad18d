IF OBJECT_ID('{0}', 'P') IS NOT NULL DROP PROCEDURE {0}
GO
CREATE PROCEDURE {0}
AS
BEGIN
    SET NOCOUNT ON
    SET XACT_ABORT ON
    BEGIN TRAN
    UPDATE dbo.M_RenovacaoMatricula SET NomeEE = NULL, Morada = NULL, Telefone = NULL, Telemovel = NULL, NumIdentificacao = NULL,
        DataNascimento = dbo.fn_RGPD_Data(DataNascimento), NomeIrmao = NULL, Observacoes = NULL
    UPDATE dbo.M_ReuniaoEncarregadoEducacaoHistorico SET Email = NULL
    COMMIT
END
GO
