' Adds an INT field Variante to D_HabilitacoesSecundario through the base helper CriaCampo on
' MSSQL. Version gives this step's identifier, and Run forwards to the base MotherRun.
Namespace LorroTix
    Friend Class Ident_2025010
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.MSSQL
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2025, 3, 11, 12, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2025.010"
        End Function

        Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Unlike the CriaCampo call for d_Escola, no extra value follows the type here, and
            ' pkEscola goes unused.
            Me.CriaCampo("Variante", "D_HabilitacoesSecundario", BDs.DataType.INT)

        End Sub
    End Class
End Namespace
