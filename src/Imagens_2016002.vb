' Adds two IMAGE columns and two BIT columns to the table named by
' DALIMAGENS.Schema.LogotiposRelatoriosEnsinoBasico.TableName in the Imagens database. Run hands
' pkEscola to the inherited MotherRun. ChildRun, the base-class override, holds the four CriaCampo
' calls.
Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Imagens_2016002
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 7, 28, 16, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub


    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        CriaCampo("CabecalhoOficio", DALIMAGENS.Schema.LogotiposRelatoriosEnsinoBasico.TableName, "IMAGE")
        CriaCampo("RodapeOficio", DALIMAGENS.Schema.LogotiposRelatoriosEnsinoBasico.TableName, "IMAGE")
        ' Only the BIT columns get a fourth argument, 0. The IMAGE columns above use the
        ' three-argument call.
        CriaCampo("CabecalhoOficioNaImpressao", DALIMAGENS.Schema.LogotiposRelatoriosEnsinoBasico.TableName, "BIT", 0)
        CriaCampo("RodapeOficioNaImpressao", DALIMAGENS.Schema.LogotiposRelatoriosEnsinoBasico.TableName, "BIT", 0)
    End Sub

    Public Overrides Function Version() As String
        Return "2016.002"
    End Function
End Class
End Namespace
