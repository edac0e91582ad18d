' Adds two rows to c_modulo under level key 4 and discipline key 11, as one versioned update for
' the InovarMais database. Run hands off to the inherited MotherRun, and ChildRun, which overrides
' the base hook, holds this update's own statements.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class EFA_201802
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.InovarMais
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 3, 6, 15, 35, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Both inserts run unconditionally, so a second run of ChildRun adds duplicate rows with
        ' the same codigodesignativo values.
        SQL.X(BdItem.InovarMais, "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, cargahoraria, designacao) values (4, 11, 'CLC_LEI_Alemao', 50, 'LE Alemão - Iniciação')", SQL.EmptyParam)
        SQL.X(BdItem.InovarMais, "insert into c_modulo (fk_nivel, fk_disciplina, codigodesignativo, cargahoraria, designacao) values (4, 11, 'CLC_LEC_Alemao', 50, 'LE Alemão - Continuação')", SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2018.002"
    End Function

End Class
End Namespace
