' Adds an INT column FK_ComunicacaoFalta to the JustificacaoFaltas_Pessoal table of the Imagens
' database. Run passes pkEscola to the inherited MotherRun.
Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Imagens_2020011
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 8, 5, 21, 10, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2020.011"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' This call passes the type as a BDs.DataType value rather than as text, with the string 0
        ' as fourth argument.
        CriaCampo("FK_ComunicacaoFalta", "JustificacaoFaltas_Pessoal", BDs.DataType.INT, "0")
    End Sub

End Class
End Namespace
