' Changes the LogValue column of the LogAvaliacoesSecundario table in the Imagens database to
' BDs.DataType.VARCHAR_MAX through AlterarTamanhoCampoNaTabela. Run passes pkEscola to the
' inherited MotherRun.
Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Imagens_2024002
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2024, 6, 11, 11, 55, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2024.002"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' The target table comes from the OrmLite model that Imagens_2023001 creates.
    ''' </summary>
    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        'LogAvaliacoesSecundario (LogValue	varchar(max)
        AlterarTamanhoCampoNaTabela("LogAvaliacoesSecundario", "LogValue", BDs.DataType.VARCHAR_MAX)
    End Sub

End Class
End Namespace
