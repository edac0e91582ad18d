' Update step for the regular database that creates an official curriculum for a free course and
' then makes evaluation types available. Run hands the school key to the inherited MotherRun, and
' ChildRun makes its three calls in a fixed order, creating the curriculum first.
Imports LorroTix
Imports InovarMais.Core

Namespace LorroTix
Class Regular_2012489 'ex: Regular_2012204
    Inherits RegularHelper
    Implements IUpdateBD

#Region "Propriedades"
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BdRegular
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.489"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 11, 3, 11, 00, 0)
        End Get
    End Property
#End Region

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola) ' não apagar esta instrução
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCurriculoOficial("Curso Livre", "", 48, 5, 710, False, 0, 0) ' criar no Mais e copiar códigos pk_curso, pk_disciplinas e inserir dados
        ' Both calls reuse the first value 48 given to CriaCurriculoOficial. The second pair
        ' differs only in its second value, 1 instead of 5.
        DisponibilizaTipoDeAvaliacaoPara(48, 5)
        DisponibilizaTipoDeAvaliacaoPara(48, 1)
    End Sub
End Class
End Namespace
