' Renames the four '- PFOL' courses in c_curso to the matching '- PLA' designations, so that, for
' example, 'A1 - PFOL' becomes 'A1 - PLA'.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class EFA_202004
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.InovarMais
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 5, 4, 15, 35, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Each update matches the old name exactly and changes every row that has it; when no row
        ' matches, because EFA_202003 never ran or the rename already happened, it changes zero
        ' rows without error, so a rerun leaves the table as it is.
        SQL.X(BdItem.InovarMais, "update c_curso set designacao = 'A1 - PLA' where designacao = 'A1 - PFOL'", SQL.EmptyParam)
        SQL.X(BdItem.InovarMais, "update c_curso set designacao = 'A2 - PLA' where designacao = 'A2 - PFOL'", SQL.EmptyParam)
        SQL.X(BdItem.InovarMais, "update c_curso set designacao = 'B1 - PLA' where designacao = 'B1 - PFOL'", SQL.EmptyParam)
        SQL.X(BdItem.InovarMais, "update c_curso set designacao = 'B2 - PLA' where designacao = 'B2 - PFOL'", SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2020.004"
    End Function

End Class
End Namespace
