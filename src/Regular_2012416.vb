' Schema update step for the EduInfoMaster database. IUpdateBD.Run passes the school key to
' MotherRun, and ChildRun adds a named index on M_Matricula built around FK_Aluno and
' FK_SituacaoDaMatricula.
Option Strict On

Namespace LorroTix
Friend Class Regular_2012416
    Inherits LorroTix.RegularHelper
    Implements IUpdateBD
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.EduInfoMaster
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.416"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 9, 30, 11, 44, 0)
        End Get
    End Property

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' CriaIndex gets the table, the index name and two column arrays, FK_Aluno in the first
        ' and FK_SituacaoDaMatricula in the second. The index name lists both columns.
        CriaIndex("M_Matricula", "idx_M_Matricula_FK_Aluno_FK_SituacaoDaMatricula", New String() {"FK_Aluno"}, New String() {"FK_SituacaoDaMatricula"})
    End Sub

End Class
End Namespace
