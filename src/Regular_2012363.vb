' Adds a BIT field named PublicarObservacao to the P_ProfessorTeste table as an update step for
' the InovarAlunos database. Run passes the school key to the inherited MotherRun, while the
' ChildRun override makes the change through the inherited CriaCampo helper.
Namespace LorroTix
''' <summary>
'''Create new column PublicarObservacao on P_ProfessorTeste
''' </summary>
Friend Class Regular_2012363
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.InovarAlunos
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.363"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 12, 17, 18, 44, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub


    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("PublicarObservacao", "P_ProfessorTeste", BDs.DataType.BIT, Nothing)

    End Sub


End Class
End Namespace
