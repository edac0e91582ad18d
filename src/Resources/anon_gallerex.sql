IF OBJECT_ID('{0}', 'P') IS NOT NULL DROP PROCEDURE {0}
GO
CREATE PROCEDURE {0}
AS
BEGIN
    SET NOCOUNT ON
    SET XACT_ABORT ON
    BEGIN TRAN
    UPDATE dbo.S_CandidaturasAgregado SET Nome = dbo.fn_RGPD_Texto('Elemento', PK_CandidaturaAgregado)
    UPDATE dbo.S_Candidaturas SET Observacoes = NULL, ObservacoesAlteracao = NULL
    COMMIT
END
GO
