' Changes the Grupo column in two Ident tables, D_DepartamentoGrupo and A_Atas, to a nullable
' VARCHAR(500) through the inherited AlteraTipoDeCampo helper. This runs inside the same pattern,
' where Run forwards to MotherRun.
Imports InovarMais.Core
Namespace LorroTix
#Region "Directorio-Tecnico"
    Class Ident_2024006 : Inherits IdentHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Ident
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2024, 3, 15, 16, 10, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2024.006"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Each call targets one table. The same column name and type string are repeated so
            ' both tables end up with matching definitions of Grupo.
            AlteraTipoDeCampo("D_DepartamentoGrupo", "Grupo", "VARCHAR(500) NULL")
            AlteraTipoDeCampo("A_Atas", "Grupo", "VARCHAR(500) NULL")

        End Sub

    End Class
#End Region
End Namespace
