' An update step that sets the hour load (cargahoraria) of three modules, each found by its exact
' designation.
Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class EFA_201803
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.InovarMais
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 3, 23, 15, 35, 0)
        End Get
    End Property

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Every c_modulo row with a matching designation is updated, not only the first.
        Core.SQL.X(BdItem.InovarMais, "update c_modulo set cargahoraria = 4 where designacao = 'Integração'")
        Core.SQL.X(BdItem.InovarMais, "update c_modulo set cargahoraria = 20 where designacao = 'Relacionamento Interpessoal'")
        Core.SQL.X(BdItem.InovarMais, "update c_modulo set cargahoraria = 16 where designacao = 'Aprender a Aprender'")
    End Sub

    Public Overrides Function Version() As String
        Return "2018.003"
    End Function

End Class
End Namespace
