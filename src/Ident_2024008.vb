' Adds an IgnorarExames bit column to D_HabilitacoesSecundario in the Ident database through the
' inherited CriaCampo helper, with Run forwarding the school key to MotherRun.
Imports InovarMais.Core
Namespace LorroTix
#Region "Directorio-Tecnico"
    Class Ident_2024008 : Inherits IdentHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Ident
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2024, 8, 30, 16, 35, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2024.008"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Other updates pass a raw type string, but here the type comes from the BDs.DataType
            ' constants, so its exact SQL text and nullability are set by that member.
            CriaCampo("IgnorarExames", "D_HabilitacoesSecundario", BDs.DataType.BIT, Nothing)
        End Sub

    End Class
#End Region
End Namespace
