' Adds an Observacoes column of type VARCHAR_8000 to four enrollment-renewal tables through the
' inherited CriaCampo helper, passing Nothing as the last argument for each. Run forwards the
' school key to MotherRun, and the column additions live in ChildRun.
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Regular_2012220
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.InovarMais
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 7, 10, 13, 5, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Novos campos para o tipo Renovação de Matrícula
        CriaCampo("Observacoes", "M_RenovacaoMatricula", BDs.DataType.VARCHAR_8000, Nothing)
        CriaCampo("Observacoes", "M_RenovacaoMatricula9ano", BDs.DataType.VARCHAR_8000, Nothing)
        CriaCampo("Observacoes", "M_RenovacaoMatricula10ano", BDs.DataType.VARCHAR_8000, Nothing)
        CriaCampo("Observacoes", "M_RenovacaoMatricula12ano", BDs.DataType.VARCHAR_8000, Nothing)
    End Sub

    ''' <summary>
    ''' Returns the same digits as the class name.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.220"
    End Function

End Class
End Namespace
