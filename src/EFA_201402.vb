' Adds two c_curso rows, B1+2 - PFOL and AFCB, to the EFA database; unlike the 2014.01 inserts,
' these also set Profissional to 0. The members appear in a different order from the earlier
' updates, but Run still forwards to MotherRun and ChildRun still holds the work.
Imports InovarMais.Core
Namespace LorroTix
Friend Class EFA_201402
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.EFA
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2014, 10, 28, 12, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' As with the other c_curso inserts, no existence check comes first, so a rerun adds these
        ' designations again.
        SQL.X([Shared].BdItem.EFA, "insert into c_curso (designacao, Niveis, Opcoes, NomeDisciplinaExtra, CargaHorariaDisciplinaExtra, Profissional) values ('B1+2 - PFOL','','','',0,0)", SQL.EmptyParam)
        SQL.X([Shared].BdItem.EFA, "insert into c_curso (designacao, Niveis, Opcoes, NomeDisciplinaExtra, CargaHorariaDisciplinaExtra, Profissional) values ('AFCB','','','',0,0)", SQL.EmptyParam)
    End Sub
    Public Overrides Function Version() As String
        Return "2014.02"
    End Function
End Class
End Namespace
