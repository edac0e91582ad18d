' Calls AnonimizadorBDs.UpdateScript for the Ident database as a numbered update. Bd, CreatedOn
' and Version identify the update, and Run forwards the school key to the inherited MotherRun.
Imports InovarMais.Core

Namespace LorroTix
#Region "Directorio-Tecnico"
    Class Ident_2024007 : Inherits IdentHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Ident
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2024, 4, 11, 16, 35, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2024.007"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The database is named here directly instead of being read from the Bd property,
            ' though both give BdItem.Ident. The school key is not passed on.
            Call AnonimizadorBDs.UpdateScript(InovarMais.Core.Shared.BdItem.Ident)
        End Sub

    End Class
#End Region
End Namespace
