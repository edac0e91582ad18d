' Adds a BIT field AverbamentoPorDefeitoES to d_Escola through the base helper CriaCampo; Run is
' the interface entry that passes the school key on to the base MotherRun.
Namespace LorroTix
    Friend Class Ident_2025006
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.MSSQL
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2025, 2, 17, 14, 45, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2025.006"
        End Function

        Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The trailing 0 is passed to CriaCampo along with the BIT type; pkEscola is not used
            ' here.
            Me.CriaCampo("AverbamentoPorDefeitoES", "d_Escola", BDs.DataType.BIT, 0)
        End Sub

    End Class
End Namespace
