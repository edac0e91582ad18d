' Reshapes D_EquivEscalaoSIGE3 in the Identificacao database. The two existing level columns are
' renamed with a _Regular suffix, and matching _Profissional and _Recorrente column pairs are
' added. The Profissional pair is then filled by copying the Regular values, but only when the
' first CriaCampo call returns true.
Namespace LorroTix

    Class Ident_2019006
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Identificacao
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2019, 5, 13, 11, 30, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2019.006"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' The renames come first because the UPDATE below reads the columns by their new
            ' _Regular names.
            AlteraNomeCampoNaTabela("D_EquivEscalaoSIGE3", "IDEscalaoNormalSIGE3", "IDEscalaoNormalSIGE3_Regular")
            AlteraNomeCampoNaTabela("D_EquivEscalaoSIGE3", "EscalaoNormalSIGE3", "EscalaoNormalSIGE3_Regular")

            Dim create = CriaCampo("IDEscalaoNormalSIGE3_Profissional", "D_EquivEscalaoSIGE3", BDs.DataType.INT, 0)
            CriaCampo("EscalaoNormalSIGE3_Profissional", "D_EquivEscalaoSIGE3", BDs.DataType.VARCHAR_50, Nothing)

            CriaCampo("IDEscalaoNormalSIGE3_Recorrente", "D_EquivEscalaoSIGE3", BDs.DataType.INT, 0)
            CriaCampo("EscalaoNormalSIGE3_Recorrente", "D_EquivEscalaoSIGE3", BDs.DataType.VARCHAR_50, Nothing)

            ' The copy depends only on the first CriaCampo result. If that call returns false, the
            ' Profissional columns keep whatever values they already hold, and the Recorrente
            ' columns are never filled here.
            If create Then
                Dim sql = "UPDATE D_EquivEscalaoSIGE3 SET IDEscalaoNormalSIGE3_Profissional = IDEscalaoNormalSIGE3_Regular, EscalaoNormalSIGE3_Profissional = EscalaoNormalSIGE3_Regular;"
                InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.Identificacao, sql, InovarMais.Core.SQL.EmptyParam)
            End If

        End Sub

    End Class

End Namespace
