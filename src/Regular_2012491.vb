' Update step for the regular database that removes exam code '724' links for subject 1337 and
' then the ENES subject rows for 1337. Like the previous step, it exits quietly when either table
' is missing. Both deletes run in one SQL batch.
Imports LorroTix
Imports InovarMais.Core

Namespace LorroTix
Class Regular_2012491 'ex: Regular_2012204
    Inherits RegularHelper
    Implements IUpdateBD

#Region "Propriedades"
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BdRegular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.491"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2026, 07, 29, 15, 56, 0)
        End Get
    End Property
#End Region

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola) ' não apagar esta instrução
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Both tables are named in the batch below, so the step skips entirely unless both exist.
        If Not VerificaExisteTabela("M_LigacaoExameDisciplinaENES", "") Then Exit Sub
        If Not VerificaExisteTabela("C_DisciplinaENES", "") Then Exit Sub

        ' The link delete must run first. It finds its rows through an inner join on
        ' C_DisciplinaENES, so once the subject rows are gone that join would match nothing and
        ' the links would stay.
        InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.BdRegular, "delete M_LigacaoExameDisciplinaENES
From M_LigacaoExameDisciplinaENES d
Join C_DisciplinaENES de on  de.Pk_DisciplinaEnes = d.Fk_DisciplinaENES
where CodExame = '724' and FK_Disciplina = 1337;

delete C_DisciplinaENES
From C_DisciplinaENES
where FK_Disciplina = 1337;", InovarMais.Core.SQL.EmptyParam)

    End Sub
End Class
End Namespace
