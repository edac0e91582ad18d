' Adds an ExameExterno BIT column to D_HabilitacoesSecundarioNotas for the INOVAR_MAIS database,
' passing "0" as CriaCampo's fourth argument where most sibling updates pass Nothing. Run passes
' the school key to the inherited MotherRun, and ChildRun holds the single column call.
Imports InovarMais.Core

Namespace LorroTix
    Class Ident_2014014
        Inherits IdentHelper
        Implements IUpdateBD


        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.INOVAR_MAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2014, 10, 31, 12, 44, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            CriaCampo("ExameExterno", "D_HabilitacoesSecundarioNotas", BDs.DataType.BIT, "0")
        End Sub

        Public Overrides Function Version() As String
            Return "2014.014"
        End Function
    End Class
End Namespace
