' Registers update 2025.003 for the Identidade database. Its Run hands the school key straight to
' the inherited MotherRun, and the class defines no ChildRun of its own.
Imports LorroTix.DataAcessFactorys
Imports LorroTix.IdentOrmModel
Imports InovarMais.Avaliacoes.Model
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Namespace LorroTix

    Friend Class Ident_2025003
        Inherits IdentHelper
        Implements IUpdateBD

        ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Identidade
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2025, 01, 09, 13, 00, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2025.003"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

    End Class
End Namespace
