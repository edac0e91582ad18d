IF OBJECT_ID('{0}', 'P') IS NOT NULL DROP PROCEDURE {0}
GO
CREATE PROCEDURE {0}
AS
BEGIN
    SET NOCOUNT ON
    SET XACT_ABORT ON
    BEGIN TRAN
    UPDATE dbo.FM_Inscricoes SET Nome = dbo.fn_RGPD_Texto('Formando', Pk_Inscricoes), NDocIndentificacao = NULL, Telefone = ''
    UPDATE dbo.FM_AlunosTurmas SET Nome = dbo.fn_RGPD_Texto('Formando', Pk_AlunosTurmas)
    COMMIT
END
GO
