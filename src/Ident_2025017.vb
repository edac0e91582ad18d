' Schema step, declared for the Ident database, that changes the MyBrivozaResultLog table through
' the inherited column helpers in ChildRun.
Namespace LorroTix
Friend Class Ident_2025017
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Ident
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 7, 16, 15, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.017"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Renames IdAluno to IdEntidade in MyBrivozaResultLog before adding the TipoEntidade INT
        ' column. Existing values stay under the new name.
        AlteraNomeCampoNaTabela("MyBrivozaResultLog", "IdAluno", "IdEntidade")

        ' Arguments here are column name first, then table, the reverse of the table-first order
        ' in the rename call above.
        CriaCampo("TipoEntidade", "MyBrivozaResultLog", BDs.DataType.INT, 1)
    End Sub
End Class

End Namespace
