' Adds a nullable IgnoraSincronizacao bit column to D_EncarregadoEducacao in the Ident database
' through the inherited CriaCampo helper. Run only forwards the school key to MotherRun.
Imports InovarMais.Core
Namespace LorroTix
#Region "Directorio-Tecnico"
    Class Ident_2024005 : Inherits IdentHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Ident
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2024, 3, 6, 14, 35, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2024.005"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The column name comes first, the table second, then a raw SQL type string. BIT NULL
            ' lets existing rows keep no value, and the last argument is Nothing.
            CriaCampo("IgnoraSincronizacao", "D_EncarregadoEducacao", "BIT NULL", Nothing)
        End Sub

    End Class
#End Region
End Namespace
