' Versioned IUpdateBD step that sets one DisciplinasMISI column for a single CodDisc. Run forwards
' pkEscola to the inherited MotherRun, and ChildRun passes the statement to X.
Imports InovarMais.Core.SQL

Namespace LorroTix


Friend Class Misi_2022007
    Inherits MisiHelper
    Implements IUpdateBD
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.REPORTS
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2022.007"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2022, 11, 29, 15, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Assigning the fixed value 'x' makes reruns harmless, because the row just receives the
        ' same value again. If CodDisc 22205 is absent, the update changes nothing.
        Dim Sql As String = "update DisciplinasMISI set Sec_PlanosProprios = 'x' where CodDisc = 22205;"
        X(MISIBD, Sql, EmptyParam)

    End Sub

End Class
End Namespace
